Imports Microsoft.Win32

''' <summary>
''' Spaltennummern der Rezeptliste (List1, grdTabelle und die Datenbank) und Variablen und
''' Hilfsroutinen, die im ganzen Programm benötigt werden.
''' </summary>
Module Gobale_Variablen

#Region "Spalten der Rezeptliste"
    Public Const Nr As Integer = 0
    Public Const Foto As Integer = 1
    Public Const Bezeichnung As Integer = 2
    Public Const Kategorie As Integer = 3
    Public Const LandRegion As Integer = 4
    Public Const Portionen As Integer = 5
    Public Const Schwierigkeit As Integer = 6
    Public Const ZeitAufwand As Integer = 7
    Public Const Preiskategorie As Integer = 8
    Public Const Internet As Integer = 9
    Public Const Kalorien As Integer = 10
    Public Const Fett As Integer = 11
    Public Const Zucker As Integer = 12
    Public Const Kohlehydrate As Integer = 13
    Public Const Eiweiss As Integer = 14
    Public Const Ampel As Integer = 15
    Public Const AmpelZ As Integer = 16
    Public Const Einkaufszettel As Integer = 17
    Public Const PfadZutaten As Integer = 18
    Public Const PfadBeschreibung As Integer = 19
    Public Const PfadFoto As Integer = 20
    Public Const Kennung As Integer = 21
    Public Const Zutaten As Integer = 22
    Public Const Zubereitung As Integer = 23
    Public Const Frei1 As Integer = 24
    Public Const Frei2 As Integer = 25
    Public Const Frei3 As Integer = 26
    Public Const Frei4 As Integer = 27
    Public Const Frei5 As Integer = 28
    Public Const Frei6 As Integer = 29
    ' Die Beschriftungen der freien Felder stehen in Zeile 1 dieser Spalten.
    Public Const lbl1 As Integer = 30
    Public Const lbl2 As Integer = 31
    Public Const lbl3 As Integer = 32
    Public Const lbl4 As Integer = 33
    Public Const lbl5 As Integer = 34
    Public Const lbl6 As Integer = 35
#End Region

#Region "Pfade"
    Public ProgPfad As String = ""          'Programmordner
    Public PfadDaten As String = ""         'Grundordner der Daten (Optionen, Links)
    Public PfadUser As String = ""          'Ordner Daten
    Public sPfad As String = ""             'Ordner der Datenbanken (*.dat)
    Public PfadFotos As String = ""
    Public PfadDocs As String = ""          'RTF-Dokumente Zutaten und Zubereitung
    Public PfadHtml As String = ""
    Public PfadFotosHtml As String = ""
    Public datBank As String = ""           'Datenbank, zuerst nur der Dateiname
    Public pSicherung As String = ""        'Ordner der Sicherung
#End Region

    Public pfoto As String = ""             'Foto des Rezeptes
    Public NewFoto As String = ""           'neues Foto mit vollem Pfad
    Public FilterName As String = ""
    Public PfadToTxt As String = ""         'Dokument für frmTextverarbeitung
    Public TabColor As String = "Lavender"
    Public fName As String = "Arial"        'Schrift der Liste
    Public fList As Single = 9
    Public fBold As Integer = 0
    Public frmW As Integer = 1024, frmH As Integer = 700, frmT As Integer = 0, frmL As Integer = 0, frmState As Integer = 0
    Public actColor As Color = Color.Lavender
    Public lbl() As String                  'Links und Beschreibungen in frmExtras
    Public WertKcal As Integer              'Kalorien je 100 g aus frmTabelleKalorien
    Public nLines As Integer                'Zeilen des Einkaufszettels für frmDruckSeite

    Public NoRowColChange As Boolean
    Public NoSave As Boolean
    Public NoSplash As Boolean
    Public RezeptUebernommen As Boolean
    Public ShowTab As Boolean
    Public Filter As Boolean
    Public EditDoc As Boolean
    Public ZutatenToTxt As Boolean
    Public ZubereitungToTxt As Boolean
    Public TabelleKalorien As Boolean

    ''' <summary>Die linken n Zeichen des Textes.</summary>
    Public Function Links(ByVal text As String, ByVal n As Integer) As String
        Return Strings.Left(text, n)
    End Function

    ''' <summary>
    ''' Kopiert die Dateien eines Ordners in den Zielordner, mit subFolders auch alle Unterordner.
    ''' </summary>
    Public Sub CopyFolder(ByVal source As String, ByVal target As String, ByVal overwrite As Boolean, ByVal subFolders As Boolean)
        If Not target.EndsWith("\") Then target &= "\"
        IO.Directory.CreateDirectory(target)
        For Each datei As String In IO.Directory.GetFiles(source)
            IO.File.Copy(datei, target & IO.Path.GetFileName(datei), overwrite)
        Next
        If subFolders Then
            For Each ordner As String In IO.Directory.GetDirectories(source)
                CopyFolder(ordner, target & IO.Path.GetFileName(ordner), overwrite, True)
            Next
        End If
    End Sub

    ''' <summary>Leert die Eingabefelder (nicht die schreibgeschützten Beschriftungen) des Containers.</summary>
    Public Sub ResetTextBox(ByVal oContainer As Control, ByVal bSubContainerAlso As Boolean)
        For Each c As Control In oContainer.Controls
            If TypeOf c Is TextBox AndAlso Not DirectCast(c, TextBox).ReadOnly Then
                c.Text = ""
            ElseIf bSubContainerAlso AndAlso c.HasChildren Then
                ResetTextBox(c, True)
            End If
        Next
    End Sub

    ''' <summary>Ein Bild aus der Datei, ohne die Datei zu sperren.</summary>
    Public Function LadeBild(ByVal pfad As String) As Image
        Using fs As New IO.FileStream(pfad, IO.FileMode.Open, IO.FileAccess.Read)
            Using bild As Image = Image.FromStream(fs)
                Return New Bitmap(bild)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Speichert eine verkleinerte Kopie des Bildes in der Breite width und im Format unter target
    ''' (für den HTML-Export); True, wenn sie geschrieben wurde.
    ''' </summary>
    Public Function ConvertImage(ByVal source As String, ByVal width As Integer, ByVal format As Imaging.ImageFormat, ByVal target As String) As Boolean
        Try
            Using original As Image = LadeBild(source)
                Using kopie As New Bitmap(original, width, CInt(original.Height * width / original.Width))
                    Using fs As New IO.FileStream(target, IO.FileMode.Create)
                        kopie.Save(fs, format)
                    End Using
                End Using
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Legt eine Verknüpfung (link) auf das Programm target an, über WScript.Shell.</summary>
    Public Sub CreateShortcut(ByVal link As String, ByVal target As String, ByVal arguments As String, ByVal folder As String, ByVal icon As String)
        Dim shell As Object = CreateObject("WScript.Shell")
        Dim verknuepfung As Object = shell.CreateShortcut(link)
        verknuepfung.TargetPath = target
        verknuepfung.Arguments = arguments
        verknuepfung.WorkingDirectory = folder
        If icon <> "" Then verknuepfung.IconLocation = icon
        verknuepfung.Save()
    End Sub

    ''' <summary>Das Programm, das für den Dateityp der Datei eingetragen ist, "" wenn keines.</summary>
    Public Function GetExecApp(ByVal file As String) As String
        Try
            Using typ As RegistryKey = Registry.ClassesRoot.OpenSubKey(IO.Path.GetExtension(file))
                Dim progId As String = If(typ Is Nothing, "", If(CStr(typ.GetValue("")), ""))
                If String.IsNullOrEmpty(progId) Then Return ""
                Using befehl As RegistryKey = Registry.ClassesRoot.OpenSubKey(progId & "\shell\open\command")
                    Return If(befehl Is Nothing, "", If(CStr(befehl.GetValue("")), ""))

                End Using
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Module

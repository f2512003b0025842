''' <summary>
''' Variablen und Hilfsroutinen, die im ganzen Programm benötigt werden.
''' </summary>
Module Gobale_Variablen

    Public PfadUser As String = ""          'Datenordner
    Public pfadEKZ As String = ""           'Datenordner mit "\" am Ende
    Public pfLebensm As String = ""         'Datei der Artikelliste
    Public pSicherung As String = ""        'Ordner der Sicherung
    Public fav As String = ""               'Name der Favoriten aus frmSaveFavorit
    Public NoRowColChange As Boolean        'Kein Editor, solange der Code die Tabelle bewegt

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

End Module

Imports System.IO
Imports C1.Win.C1FlexGrid

Partial Public Class frmKochrezepte
    Inherits System.Windows.Forms.Form

    ''' <summary>Die Schriftgrößen der Felder bei 1024 x 700, Grundlage von FontAnpassen.</summary>
    Private ReadOnly FontGroessen As New Dictionary(Of Control, Single)

#Region "Liste und Optionen"

    ''' <summary>
    ''' Die 36 Spalten der Rezeptliste: nur Bezeichnung und Kategorie sind zu sehen, die Fotos nur
    ''' auf Wunsch (imgPicTab); die Typen wie in frmTabelle.
    ''' </summary>
    Private Sub TabListeEinrichten()
        With List1
            .Cols.Count = 36
            For i As Integer = 1 To .Cols.Count - 1
                .Cols(i).DataType = GetType(String)
                .Cols(i).Visible = (i = Bezeichnung Or i = Kategorie)
            Next
            .Cols(Nr).DataType = GetType(Integer)
            .Cols(Preiskategorie).DataType = GetType(Decimal)
            .Cols(Foto).Caption = "Foto"
            .Cols(Bezeichnung).Caption = "Bezeichnung"
            .Cols(Kategorie).Caption = "Kategorie"
        End With
    End Sub

    Private Function OptionenDatei() As String
        Dim s As String = PfadDaten
        If Not s.EndsWith("\") Then s &= "\"
        s &= "Optionen"
        If Not My.Computer.FileSystem.DirectoryExists(s) Then My.Computer.FileSystem.CreateDirectory(s)
        Return s & "\Optionen.dat"
    End Function

    ''' <summary>
    ''' Liest Fenstergröße, -lage und -zustand, Farbe und Schrift der Liste und die Option
    ''' Startfenster. Beim ersten Start gelten 1024 x 700 und das Startfenster wird gezeigt.
    ''' </summary>
    Private Sub LadeOptionen()
        Dim s As String = OptionenDatei()
        Dim fnr As Integer = FreeFile()
        frmW = 1024
        frmH = 700
        NoSplash = False
        If Not My.Computer.FileSystem.FileExists(s) Then Exit Sub
        Try
            FileOpen(fnr, s, OpenMode.Input)
            Input(fnr, frmW)
            Input(fnr, frmH)
            Input(fnr, frmT)
            Input(fnr, frmL)
            Input(fnr, frmState)
            Input(fnr, TabColor)
            Input(fnr, fName)
            Input(fnr, fList)
            Input(fnr, fBold)
            Input(fnr, NoSplash)
            FileClose(fnr)
        Catch ex As Exception
            FileClose(fnr)
            MessageBox.Show("Fehler beim Lesen der Datei Optionen.dat")
        End Try
    End Sub

    Private Sub SaveOptionen()
        Dim s As String = OptionenDatei()
        Dim fnr As Integer = FreeFile()
        Try
            FileOpen(fnr, s, OpenMode.Output)
            WriteLine(fnr, frmW, frmH, frmT, frmL, frmState, TabColor, fName, fList, fBold, NoSplash)
            FileClose(fnr)
        Catch ex As Exception
            FileClose(fnr)
            MessageBox.Show("Fehler beim Schreiben der Datei Optionen.dat")
        End Try
    End Sub

    ''' <summary>
    ''' Passt die Schrift der Felder (Textfelder, Listen, Beschriftungen) an die Fenstergröße an:
    ''' die Größe bei 1024 x 700 mal SizeFaktor.
    ''' </summary>
    Private Sub FontAnpassen(ByVal oContainer As Object, Optional ByVal bSubContainerAlso As Boolean = True)
        For Each c As Control In DirectCast(oContainer, Control).Controls
            If TypeOf c Is TextBox OrElse TypeOf c Is ComboBox OrElse TypeOf c Is Label Then
                If Not FontGroessen.ContainsKey(c) Then FontGroessen(c) = c.Font.Size
                c.Font = New Font(c.Font.FontFamily, FontGroessen(c) * SizeFaktor, c.Font.Style)
            ElseIf bSubContainerAlso AndAlso c.HasChildren AndAlso Not TypeOf c Is C1FlexGrid Then
                FontAnpassen(c, True)
            End If
        Next
    End Sub

#End Region

#Region "Fotos"

    ''' <summary>Setzt das Foto mit seinen Proportionen so groß wie möglich mitten in PanelFoto.</summary>
    Private Sub FotoResize()
        If Image1.Image Is Nothing Then Exit Sub
        Dim faktor As Double = Math.Min(PanelFoto.Width / Image1.Image.Width, PanelFoto.Height / Image1.Image.Height)
        Image1.SizeMode = PictureBoxSizeMode.StretchImage
        Image1.Width = CInt(Image1.Image.Width * faktor)
        Image1.Height = CInt(Image1.Image.Height * faktor)
        Image1.Left = (PanelFoto.Width - Image1.Width) \ 2
        Image1.Top = (PanelFoto.Height - Image1.Height) \ 2
    End Sub

    ''' <summary>Kopiert das Foto NewFoto in den Ordner Fotos und trägt seinen Namen beim Rezept ein.</summary>
    Private Sub FotosAnpassen()
        If NewFoto = "" Or List1.Row < 1 Then Exit Sub
        pfoto = Path.GetFileName(NewFoto)
        Dim ziel As String = PfadFotos & pfoto
        Dim gleich As Func(Of String, String) = Function(p) Path.GetFullPath(p.Replace("\"c, Path.DirectorySeparatorChar))
        If Not String.Equals(gleich(NewFoto), gleich(ziel), StringComparison.OrdinalIgnoreCase) Then File.Copy(NewFoto, ziel, True)
        List1.SetData(List1.Row, PfadFoto, pfoto)
    End Sub

    Private Sub mnuScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuScan.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Bilder (*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif|Alle Dateien (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            NewFoto = OpenFileDialog1.FileName
            PfadNewFoto = Path.GetDirectoryName(NewFoto)
            Image1.Image = LadeBild(NewFoto)
            FotosAnpassen()
            FotoResize()
        Catch ex As Exception
            MessageBox.Show("Das Foto konnte nicht geladen werden." & vbCrLf & ex.Message, "Foto", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

#End Region

#Region "Rezepte"

    ''' <summary>
    ''' Legt ein neues Rezept mit eigener Kennung an; frmNeu fragt Bezeichnung, Kategorie und
    ''' Land/Region ab. Wird frmNeu abgebrochen, wird die neue Zeile wieder entfernt.
    ''' </summary>
    Private Sub NeuesRezept()
        Dim Dn() As String = New String(6) {Now.Year, Now.Month, Now.Day, Now.Hour, Now.Minute, Now.Second, Now.Millisecond}
        Dim nKenn As String = String.Concat(Dn)
        Dim newRow As Integer
        NoRowColChange = True
        List1.Rows.Count += 1
        newRow = List1.Rows.Count - 1
        List1.SetData(newRow, Nr, newRow)
        List1.SetData(newRow, Kennung, nKenn)
        List1.Row = newRow
        NoRowColChange = False
        RezeptUebernommen = False
        Dim neu As New frmNeu()
        neu.ShowDialog()
        neu.Dispose()
        If RezeptUebernommen Then
            RezeptUebernommen = False
            List1.SetData(newRow, Bezeichnung, txtBezeichnung.Text)
            List1.SetData(newRow, Kategorie, cboKategorie.Text)
            List1.SetData(newRow, LandRegion, txtLandRegion.Text)
            List1.Sort(SortFlags.Ascending, Bezeichnung)
            NoRowColChange = True
            List1.Row = List1.FindRow(nKenn, 1, Kennung, True, True, False)
            List1.RowSel = List1.Row
            NoRowColChange = False
        ElseIf newRow < List1.Rows.Count Then
            List1.RemoveItem(newRow)
        End If
        FelderLaden()
    End Sub

    ''' <summary>
    ''' The recipe's title as part of its RTF file names: the characters that no file name may hold
    ''' become "_", so "Pizza 1/2" gives "Pizza 1_2" and the file stays in PfadDocs.
    ''' </summary>
    Private Function DateiTitel() As String
        Dim s As String = txtBezeichnung.Text
        For Each c As Char In "\/:*?""<>|"
            s = s.Replace(c, "_"c)
        Next
        Return s
    End Function

    Private Sub SaveZutaten()
        txTextZutaten.Save(PfadDocs & DateiTitel() & "-Zutaten-" & txtKennung.Text & ".rtf", TXTextControl.StreamType.RichTextFormat)
    End Sub

    Private Sub SaveZubereitung()
        txTextZubereitung.Save(PfadDocs & DateiTitel() & "-Zubereitung-" & txtKennung.Text & ".rtf", TXTextControl.StreamType.RichTextFormat)
    End Sub

    ''' <summary>Druckt das aktuelle Rezept: Titel, Foto, Zutaten und Zubereitung.</summary>
    Private Sub mnuRezeptPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRezeptPrint.Click
        Dim doc As Printing.PrintDocument = frmDruckSeite.RezeptDokument(False)
        PrintDialog1.Document = doc
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then doc.Print()
    End Sub

    Private Sub mnuTextverarbeitung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTextverarbeitung.Click
        If oForm Is Nothing OrElse oForm.IsDisposed Then oForm = New frmTextverarbeitung()
        oForm.Show()
        oForm.Activate()
    End Sub

#End Region

    ''' <summary>
    ''' Sichert den Datenordner in einen Ordner mit dem Namen des Wochentages unter dem gewählten
    ''' Ordner, wie im Einkaufszettel.
    ''' </summary>
    Public Sub AlleDatenSichern()
        Dim Wochentag As String = Now.DayOfWeek.ToString
        Select Case Wochentag
            Case "Saturday" : Wochentag = "Samstag"
            Case "Sunday" : Wochentag = "Sonntag"
            Case "Monday" : Wochentag = "Montag"
            Case "Tuesday" : Wochentag = "Dienstag"
            Case "Wednesday" : Wochentag = "Mittwoch"
            Case "Thursday" : Wochentag = "Donnerstag"
            Case "Friday" : Wochentag = "Freitag"
        End Select
        Dim folder As New FolderBrowserDialog
        With folder
            .Description = "Legen Sie einen Speicherort für Daten und Einstellungen fest."
            .ShowNewFolderButton = True
            .SelectedPath = "C:\"
        End With
        If folder.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        MessageBox.Show("Ihre Auswahl: " & folder.SelectedPath)
        pSicherung = folder.SelectedPath
        folder.Dispose()
        ' The chosen folder is compared with the data folder before the weekday is appended,
        ' as the same folder whatever its separators.
        Dim gleich As Boolean = Path.GetFullPath(pSicherung.Replace("\", "/")).TrimEnd("/"c, "\"c) = Path.GetFullPath(PfadDaten.Replace("\", "/")).TrimEnd("/"c, "\"c)
        If Not pSicherung.EndsWith("\") Then pSicherung &= "\"
        pSicherung = pSicherung & Wochentag & "\"
        If gleich Then
            MessageBox.Show("Quellpfad und Zielpfad sind identisch!" & vbNewLine & _
                        "Der Ordner kann nicht auf sich selbst kopiert werden.", "Rezept-Verwaltung sichern.", _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Savelist1()
        Me.Cursor = Cursors.WaitCursor
        Try
            CopyFolder(PfadDaten, pSicherung, True, True)
        Catch ex As Exception
            MessageBox.Show("Fehler beim Kopieren des Ordners" & PfadDaten & vbNewLine & _
                            ex.Message, "Fehler beim kopieren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        MessageBox.Show("Sicherung wurde unter  [" & pSicherung & "]  erstellt!", "Rezept-Verwaltung sichern.", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class

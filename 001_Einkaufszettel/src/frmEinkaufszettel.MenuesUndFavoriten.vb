' Handles the menu and toolbar commands of the shopping-list form: it resets the selection and
' favourite checkboxes in grid columns 7 and 8, deletes one or all articles, reloads the grid
' after an import, changes the alternate row colour, and backs up or restores the user data
' folder. Named favourite sets are kept in Favoriten.dat under pfadEKZ, with one record per set: a
' name followed by 30 order numbers taken from column 9. SaveFavoriten appends a record,
' LadeCboFavoriten fills the combo box with every record name, and LadeFavoriten ticks the rows of
' the record chosen in the combo. Row 0 of TabLebensmittel is the header, so loops over articles
' start at row 1, and most changes end with SaveGridEkz. Toolbar buttons reuse the menu handlers
' by calling them with Nothing arguments.
Imports System.Text
Imports System.IO
Imports C1.Win.C1FlexGrid
Partial Public Class frmEinkaufszettel
    Inherits System.Windows.Forms.Form

#Region "Ereignis Click()"

    Private Sub mnuResetAusw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles mnuResetAusw.Click
        Dim row As Integer
        ' A count of 1 means only the header row is left, so there is nothing to reset and no
        ' question is asked.
        If TabLebensmittel.Rows.Count = 1 Then
            'Tabelle enthält keine Einträge
        Else
            If MessageBox.Show("Sollen wirklich alle Checkboxen [Auswahl] zurückgesetzt werden?", _
                               "Reset Artikel", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, _
                               MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                ' Column 7 holds the selection checkbox. All rows are cleared only after the user
                ' confirms, and the grid is saved once after the loop.
                For row = 1 To (TabLebensmittel.Rows.Count - 1)
                    TabLebensmittel.SetData(row, 7, False)
                Next
                SaveGridEkz()
            End If
        End If
    End Sub
    'RESET Favoriten 
    Private Sub mnuResetFav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles mnuResetFav.Click
        Dim row As Integer
        If TabLebensmittel.Rows.Count = 1 Then
            'Tabelle enthält keine Einträge
        Else
            If MessageBox.Show("Sollen wirklich alle Checkboxen [Favoriten] zurückgesetzt werden?", _
                               "Reset Favoriten", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, _
                               MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                ' Works like the selection reset but on the favourite checkbox in column 8. The
                ' favourite records already stored in Favoriten.dat are not touched.
                For row = 1 To (TabLebensmittel.Rows.Count - 1)
                    TabLebensmittel.SetData(row, 8, False)
                Next
                SaveGridEkz()
            End If
        End If
    End Sub

    Private Sub mnuImportCSV_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuImportCSV.Click
        ' NoRowColChange stays raised while the grid is rebuilt from file and is lowered only
        ' after LoadGrid returns.
        NoRowColChange = True
        ' The form is dimmed while the modal import dialog is open. The grid is reloaded
        ' afterwards from the file pfLebensm, not from the rows already in memory.
        Opacity = 0.8
        My.Forms.frmImportKunden.ShowDialog()
        Opacity = 1
        ' The file is read as tab-separated Unicode text and replaces all rows, so column widths
        ' and the sort order are set again after it.
        TabLebensmittel.LoadGrid(pfLebensm, FileFormatEnum.TextTab, FileFlags.None, Encoding.Unicode)
        NoRowColChange = False
        SpaltenBreiteAnpassen()
        ' Sort by the order number in column 9, ascending: the manual order.
        TabLebensmittel.Sort(SortFlags.Ascending, 9)
    End Sub

    'FARBE
    Private Sub mnuBlau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles mnuBlau.Click
        ' Each colour choice sets the alternate-row background and stores a code in ekzFarbe (1
        ' lavender, 2 light yellow, 3 mint cream, 4 white), which SaveOptionenEkz saves with the
        ' options.
        TabLebensmittel.Styles.Alternate.BackColor = Color.Lavender
        ekzFarbe = 1
        SaveOptionenEkz()
    End Sub

    Private Sub mnuGelb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles mnuGelb.Click
        TabLebensmittel.Styles.Alternate.BackColor = Color.LightYellow
        ekzFarbe = 2
        SaveOptionenEkz()
    End Sub

    Private Sub mnuGreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles mnuGreen.Click
        TabLebensmittel.Styles.Alternate.BackColor = Color.MintCream
        ekzFarbe = 3
        SaveOptionenEkz()
    End Sub

    Private Sub mnuOhneFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles mnuOhneFarbe.Click
        TabLebensmittel.Styles.Alternate.BackColor = Color.White
        ekzFarbe = 4
        SaveOptionenEkz()
    End Sub


    Private Sub mnuDelArtikel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles mnuDelArtikel.Click
        With TabLebensmittel
            ' The current row must be a data row, because row 0 is the header.
            If .Rows.Count < 1 Then Exit Sub
            If .Row < 1 Then Exit Sub
            ' The row must be marked through the row selector at the far left, not only hold the
            ' current cell; otherwise the user gets a hint instead. The confirmation names the
            ' article from column 3.
            If .Rows.Item(.Row).Selected = True Then
                If MessageBox.Show("Soll der Artikel " & .GetData(.Row, 3) & vbNewLine & " wirklich gelöscht werden?",
                   "Löschen Artikel", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation,
                   MessageBoxDefaultButton.Button1) = DialogResult.No Then
                    Exit Sub
                End If
                .RemoveItem(.Row)
                ' After the row is removed, the total and both checkbox counts are recalculated
                ' before the grid is saved, so the labels match the stored file.
                SummeAlle()
                SumCheckBoxFavoriten()
                SumCheckBoxAuswahl()
                SaveGridEkz()
            Else
                MessageBox.Show("Sie müssen zuerst einen Artikel (Zeile in Tabelle) über die Selektoren auswählen!" & vbNewLine & _
                                "Die Selektoren befinden sich in der äußerst linken Spalte der Tabelle. (Siehe auch Menü [?] / [Hilfe]",
                                "Artikel löschen", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If
        End With
    End Sub


    Private Sub tlbDelArtikel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tlbDelArtikel.Click
        ' The toolbar button shares the menu logic; sender and e are not used there.
        mnuDelArtikel_Click(Nothing, Nothing)
    End Sub

    Private Sub tlbSaveFav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tlbSaveFav.Click
        ' frmSaveFavorit leaves the entered name in fav. An empty fav after the dialog closes
        ' means no name was given, so nothing is added.
        My.Forms.frmSaveFavorit.ShowDialog()
        If fav <> "" Then
            cboFav.Items.Add(fav)
            cboFav.Text = fav
            ' SaveFavoriten writes the record under cboFav.Text, which was just set to the new
            ' name. fav is cleared afterwards so a later empty dialog does not reuse the old name.
            SaveFavoriten()
            fav = ""
        End If
    End Sub

    'FAVORITEN  speichern
    Private Sub SaveFavoriten()
        Dim i As Integer
        Dim x As Integer
        Dim anz As Integer = 0
        ' Slots 0 to 31 start as "0". Only slots 1 to 30 are written, so unticked slots are stored
        ' as "0" and a record holds at most 30 favourites; more are counted, not stored, and the
        ' user is told.
        Dim zeile(31) As String
        Dim file As String
        For i = 0 To 31
            zeile(i) = 0
        Next
        file = pfadEKZ & "Favoriten.dat"

        ' Column 8 is the favourite checkbox. Column 9 holds the order number that is stored for
        ' it.
        anz = 0            'Anzahl Checkboxen
        ' Rows are scanned top to bottom, so when more than 30 are ticked, the first 30 in grid
        ' order are kept. Example: ticks on rows with order numbers 4, 9 and 12 give slots 1 to 3
        ' = 4, 9, 12 and slots 4 to 30 = "0".
        For i = 1 To (TabLebensmittel.Rows.Count - 1) 'Schleife über alle Zeilen
            If TabLebensmittel.GetData(i, 8) = True Then
                anz = anz + 1
                'Benamsung in zeile(anz) abspeichern
                If anz <= 30 Then zeile(anz) = TabLebensmittel.GetData(i, 9)
            End If
        Next
        If anz > 30 Then MessageBox.Show("Es werden nur die ersten 30 Favoriten gespeichert.", "Favoriten speichern", _
                                         MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' An existing file is appended to, so each save adds a new record even when a set of the
        ' same name already exists; LadeFavoriten then applies the first record with that name.
        ' WriteLine writes the 31 fields separated by commas, with strings quoted, which is the
        ' form Input reads back field by field.
        fnr = FreeFile()
        Try
            If My.Computer.FileSystem.FileExists(file) = True Then
                'APPEND
                FileOpen(fnr, file, OpenMode.Append)
                If cboFav.Text <> "" Then WriteLine(fnr, cboFav.Text, zeile(1), zeile(2), zeile(3), zeile(4), zeile(5), zeile(6), zeile(7), zeile(8), _
                    zeile(9), zeile(10), zeile(11), zeile(12), zeile(13), zeile(14), zeile(15), zeile(16), zeile(17), zeile(18), zeile(19), zeile(20), _
                    zeile(21), zeile(22), zeile(23), zeile(24), zeile(25), zeile(26), zeile(27), zeile(28), zeile(29), zeile(30))
            Else
                ' Output mode creates the missing file. With an empty combo text, the file is
                ' created but no record is written.
                FileOpen(fnr, file, OpenMode.Output)
                If cboFav.Text <> "" Then WriteLine(fnr, cboFav.Text, zeile(1), zeile(2), zeile(3), zeile(4), zeile(5), zeile(6), zeile(7), zeile(8), _
                    zeile(9), zeile(10), zeile(11), zeile(12), zeile(13), zeile(14), zeile(15), zeile(16), zeile(17), zeile(18), zeile(19), zeile(20), _
                    zeile(21), zeile(22), zeile(23), zeile(24), zeile(25), zeile(26), zeile(27), zeile(28), zeile(29), zeile(30))
            End If
            FileClose(fnr)

        Catch ex As Exception
            MessageBox.Show("Fehler beim Schreiben der Datei " & _
                            Favorit & "-Favorit.dat")
        End Try
    End Sub

    Private Sub LadeFavoriten()
        'Liest die Favoriten ein
        Dim anz As Short = cboFav.Items.Count - 1
        Dim i As Integer
        Dim j As Integer
        Dim FName As String = ""
        Dim zeile(31) As String
        Dim file As String
        file = pfadEKZ & "Favoriten.dat"
        Try
            fnr = FreeFile()
            If My.Computer.FileSystem.FileExists(file) = True Then
                'Alle Checkboxen von Favoriten löschen.
                For i = 1 To (TabLebensmittel.Rows.Count - 1)
                    TabLebensmittel.SetData(i, 8, False)
                Next
                FileOpen(fnr, file, OpenMode.Input)
                ' Each record is read as 31 fields: the name, then 30 slots. Records with other
                ' names are skipped by reading their 30 slots, which keeps the read position on
                ' the next name.
                Do Until EOF(fnr) = True      'Solange Textende nicht erreicht
                    Input(fnr, FName)               'FavName als String einlesen
                    ' The name is compared with SelectedItem, not with the text. The first record
                    ' with a matching name is applied, and the outer loop stops there.
                    If FName = cboFav.SelectedItem Then     'wenn im Aufruf zutreffende Favoriten gefunden
                        For i = 1 To 30
                            Input(fnr, zeile(i)) 'weitere 30 Strings eingelesen und in zeile(30) abgelegt
                        Next i
                        j = 0
                        For i = 1 To (TabLebensmittel.Rows.Count - 1)
                            ' j runs over slots 1 to 30, and the loop ends when j reaches 31.
                            ' Example: a row with order number 9, checked against slots 4, 9, 12,
                            ' matches at j = 2 and is ticked.
                            j = 1
                            Do
                                ' A row is ticked when its order number equals any of the 30 stored
                                ' slots. The "0" filler slots only match a row whose number is "0".
                                If TabLebensmittel.GetData(i, 9) = zeile(j) Then  'Bezeichnung gefunden
                                    TabLebensmittel.SetData(i, 8, True)
                                    ' foundFav tells cboFav_DropDownClosed that at least one row
                                    ' was ticked. It is set on each match and cleared only by that
                                    ' handler.
                                    foundFav = True
                                    Exit Do
                                End If
                                j = j + 1
                            Loop Until j = 31  'sobald zeile(30) durchprobiert ist
                        Next i
                        Exit Do
                    Else
                        For i = 1 To 30   'es wurde nicht der Suchbegriff [FavName] gefunden, schleife über weitere 30 Strings in Gruppe
                            Input(fnr, zeile(i))
                        Next i
                    End If
                Loop
                FileClose(fnr)
            End If

        Catch ex As Exception
            ' The file is closed on any read error and the message is shown, for example when a
            ' record has fewer fields and Input reads past the end.
            FileClose(fnr)
            MessageBox.Show(ex.Message)
        End Try
    End Sub

   
    Private Sub LadeCboFavoriten()
        Dim n As Integer
        Dim file As String
        Dim FName As String = ""
        Dim zeile(31) As String
        file = pfadEKZ & "Favoriten.dat"

        Try
            ' Every record name is added to the combo box in file order, repeated names included.
            ' The 30 slots are read only to reach the next name.
            fnr = FreeFile()
            If My.Computer.FileSystem.FileExists(file) = True Then
                FileOpen(fnr, file, OpenMode.Input)
                Do Until EOF(fnr) = True
                    Input(fnr, FName)   'Textbox Favorit
                    For n = 1 To 30
                        Input(fnr, zeile(n))
                    Next n
                    cboFav.Items.Add(FName)
                Loop
                FileClose(fnr)
            End If

        Catch ex As Exception
            ' Read errors are not reported, and names added before the error stay in the list.
            FileClose(fnr)
        End Try
    End Sub

    Private Sub cboFav_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboFav.DropDownClosed
        ' The chosen name is kept in fav, while LadeFavoriten takes the record to tick from the
        ' selected item.
        fav = cboFav.Text
        LadeFavoriten()
        ' btnFavoriten_Click runs only when at least one row was ticked. The flag is reset first
        ' so the next selection starts clear.
        If foundFav = True Then
            foundFav = False
            btnFavoriten_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cboFav_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles cboFav.KeyPress
        ' Replacing the key with Chr(0) discards typed characters, so the combo text changes only
        ' by picking an existing favourite or through code.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub tlbResetAusw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbResetAusw.Click
        mnuResetAusw_Click(Nothing, Nothing)
    End Sub

    Private Sub tlbResetFav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbResetFav.Click
        mnuResetFav_Click(Nothing, Nothing)
    End Sub


    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        My.Forms.frmHilfe.ShowDialog()
    End Sub

    Private Sub mnuDelAlle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelAlle.Click
        Dim i As Integer
        Dim AnzZl As Integer = 0
        If MessageBox.Show("Sollen wirklich alle Artikel in der Tabelle gelöscht werden?", "ACHTUNG !",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
            ' Example: with the header and three articles, AnzZl is 3 and i runs 3, 2, 1. Each
            ' pass removes the last row while Count exceeds i (4>3, 3>2, 2>1), leaving only the
            ' header.
            AnzZl = TabLebensmittel.Rows.Count - 1 'wegen Zeile 0
            If AnzZl > 0 Then
                For i = (TabLebensmittel.Rows.Count - 1) To 1 Step -1 'Rowindex von unten --(-1)--> hoch
                    If TabLebensmittel.Rows.Count = 1 Then Exit For
                    If TabLebensmittel.Rows.Count > i Then
                        TabLebensmittel.RemoveItem(TabLebensmittel.Rows.Count - 1)
                    Else
                        Exit For
                    End If
                Next
            End If
            ' The total label is set directly because no rows are left to sum. The empty grid is
            ' saved before NeueZeile runs, and the message that follows tells the user that a new
            ' empty row is ready.
            lblSumAll.Text = "0,00"
            SaveGridEkz()
            NeueZeile()
            MessageBox.Show("Eine neue, leere Zeile wurde hinzugefügt" & vbNewLine & _
                            "Geben Sie jetzt Daten für einen Artikel ein!", "Artikel eingeben", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If
    End Sub

#End Region

#Region "Buttons der Toolbar"

    Private Sub tlbAlle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbAlle.Click
        btnAlle_Click(Nothing, Nothing)
    End Sub

    Private Sub tlbEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbEnd.Click, BeendenToolStripMenuItem.Click

        Me.Close()
    End Sub

    Private Sub tlbHilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbHilfe.Click
        My.Forms.frmHilfe.ShowDialog()
    End Sub

#End Region


    Private Sub mnuSicherung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSicherung.Click
        AlleDatenSichern()
    End Sub

    Public Sub AlleDatenSichern()
        ' DayOfWeek.ToString gives the English day name, which is mapped here to the German folder
        ' name. Each weekday therefore has its own backup folder, and backups on the same weekday
        ' go to the same folder. Example: choosing D:\Sicherung on a Monday gives
        ' D:\Sicherung\Montag\.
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
        Dim gleich As Boolean
        ' With the data folder as the current directory, GetFullPath below resolves any relative
        ' path against PfadUser.
        Directory.SetCurrentDirectory(PfadUser)
        With folder
            .Description = "Legen Sie einen Speicherort für Daten und Einstellungen fest."
            .ShowNewFolderButton = True
            .SelectedPath = "C:\"
        End With

        ' Cancelling the folder dialog leaves the method without any change.
        If folder.ShowDialog = DialogResult.OK Then
            MessageBox.Show("Ihre Auswahl: " & folder.SelectedPath)
            pSicherung = folder.SelectedPath
            folder.Dispose()
            ' The chosen folder is compared with the data folder before the weekday is appended,
            ' as the same folder whatever its separators; then no weekday folder is made.
            gleich = Path.GetFullPath(pSicherung.Replace("\", "/")).TrimEnd("/"c, "\"c) = Path.GetFullPath(PfadUser.Replace("\", "/")).TrimEnd("/"c, "\"c)
            ' A trailing backslash is ensured before the weekday name and its own closing
            ' backslash are added.
            If pSicherung.EndsWith("\") = False Then
                pSicherung &= "\"
            End If
            pSicherung = pSicherung & Wochentag & "\"
            If Not gleich AndAlso Directory.Exists(pSicherung) = False Then
                Directory.CreateDirectory(pSicherung)
            End If
        Else
            Exit Sub
        End If
        ' When source and target are the same folder, nothing is copied and only a warning is
        ' shown.
        If gleich Then
            MessageBox.Show("Quellpfad und Zielpfad sind identisch!" & vbNewLine & _
                        "Der Ordner kann nicht auf sich selbst kopiert werden.", "Einkaufszettel sichern.", _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' The wait cursor is reset both after a failed copy and after a successful one.
            Me.Cursor = Cursors.WaitCursor
            Try
                CopyFolder(PfadUser, pSicherung, True, True)
            Catch ex As Exception
                MessageBox.Show("Fehler beim Kopieren des Ordners" & PfadUser & vbNewLine & _
                                ex.Message, "Fehler beim kopieren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Cursor = Cursors.Default
                Exit Sub
            End Try
            Me.Cursor = Cursors.Default

            MessageBox.Show("Sicherung wurde unter  [" & pSicherung & "]  erstellt!", "Einkaufszettel sichern.", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub


    Private Sub mnuWiederherstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles mnuWiederherstellen.Click

        Dim folder As New FolderBrowserDialog
        Dim txt As String
        ' The data folder becomes the current directory, as in AlleDatenSichern.
        Directory.SetCurrentDirectory(PfadUser)
        With folder
            .Description = "Ordner der Sicherung auswählen."
            .ShowNewFolderButton = True
            .SelectedPath = "C:\"
        End With
        ' Before the folder dialog, the user is told that the backup folder carries a weekday
        ' name, as AlleDatenSichern creates it, and how to restore by hand instead.
        txt = "Wählen Sie im folgendem Fenster ihr Sicherungs-Verzeichnis aus!" & vbNewLine
        txt = txt & "Der Ordner trägt den Namen eines Wochentages wie z.B.: [Mittwoch]" & vbNewLine
        txt = txt & "Alternativ können Sie die Sicherung auch von Hand im Explorer wiederherstellen." & vbNewLine
        txt = txt & "Kopieren Sie dafür den Inhalt der Sicherung in den Ordner VR-Einkaufszettel auf Ihrem USB-Stick. " & vbNewLine
        txt = txt & "Bei Verwendung des Programmes auf einem PC befindet sich der Ordner mit den Daten unter: " & vbNewLine
        txt = txt & "C:\Benutzer\(Ihr Benutzername)\Dokumente\VR-Einkaufszettel\.." & vbNewLine
        txt = txt & "Starten Sie den Einkaufszettel anschließend neu."

        MessageBox.Show(txt, "Einkaufszettel wiederherstellen.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        If folder.ShowDialog = Windows.Forms.DialogResult.OK Then
            MessageBox.Show("Ihre Auswahl: " & folder.SelectedPath)
            pSicherung = folder.SelectedPath
            folder.Dispose()
            ' The trailing backslash makes pSicherung end the same way as after a backup.
            If pSicherung.EndsWith("\") = False Then
                pSicherung &= "\"
            End If
        Else
            Exit Sub
        End If
        ' Nothing is copied until the user confirms that files of the same name in PfadUser will
        ' be overwritten.
        If MessageBox.Show("Achtung! Vorhandene Datenbanken mit gleichen Dateinamen werden überschrieben" & vbNewLine & _
                "Sind Sie sicher, dass die vorhandenen Daten überschrieben werden sollen?.", "Daten wiederherstellen.", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            Try
                ' Copying runs from the chosen backup into PfadUser, the reverse of
                ' AlleDatenSichern. If it fails, the program keeps running with its current data.
                CopyFolder(pSicherung, PfadUser, True, True)
            Catch ex As Exception
                MessageBox.Show("Fehler beim Kopieren des Ordners" & PfadUser & vbNewLine & _
                                ex.Message, "Fehler beim kopieren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End Try
            MessageBox.Show("Sicherungskopie wurde unter  [" & PfadUser & "]  wiederhergestellt!" & vbNewLine & _
                            "Das Programm wird jetzt beendet.", "Rezept-Verwaltung wiederherstellen.", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' NoSave is raised before Close, and the message above tells the user the program ends
            ' now, so the restored files are read on the next start.
            NoSave = True
            Me.Close()
        End If
    End Sub
End Class

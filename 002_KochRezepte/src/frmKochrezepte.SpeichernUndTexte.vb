' Handles the recipe form's menu, toolbar and editor events: restoring a backup, opening help and
' extras dialogs, printing, and keeping the recipe grid List1 in step with the two rich-text
' editors and the shopping-list box. Edits flow from the editors into cells of the current List1
' row, and SaveZutaten or SaveZubereitung run after clipboard, undo and redo actions. The shared
' flag feldEd is raised by keystrokes and image events and consumed in TextChanged or LostFocus,
' so text changed by code alone is not copied back. Savelist1 writes the whole grid plus RTF
' copies of both texts to disk.
Imports System.DBNull
Imports System.IO
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid

Partial Public Class frmKochrezepte
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores a backup folder over the data folder and then ends the process. Nothing is copied
    ''' unless the user picks a folder and confirms the overwrite warning.
    ''' </summary>
    Private Sub mnuWiederherst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWiederherst.Click
        Dim MyFolderBrowserDialog As Windows.Forms.FolderBrowserDialog
        Dim message As String
        Dim err As Exception
        MyFolderBrowserDialog = New Windows.Forms.FolderBrowserDialog

        ' Changes the process-wide current directory to the data folder before the dialogs open.
        System.IO.Directory.SetCurrentDirectory(PfadDaten)
        ' Set dialog window title
        With MyFolderBrowserDialog
            .Description = "Ordner der Sicherung auswählen."
            ' Select the button that allows the user to create a new 
            ' directory while browsing
            .ShowNewFolderButton = True
            ' Set the initial directory
            .SelectedPath = "C:\"
        End With
        ' Builds the instruction text line by line; it is shown before the folder dialog so the
        ' user knows which folder to pick.
        message = "Wählen Sie im folgendem Fenster ihr Sicherungs-Verzeichnis aus!" & vbNewLine
        message = message & "Der Ordner trägt den Namen eines Wochentages wie z.B.: [Mittwoch]" + vbNewLine
        message = message & "Alternativ können Sie die Sicherung auch von Hand im Explorer wiederherstellen." & vbNewLine
        message = message & "Kopieren Sie dafür den Inhalt der Sicherung in den Ordner VR-Rezept-Verwaltung auf Ihrem USB-Stick. " & vbNewLine
        message = message & "Bei Verwendung des Programmes auf einem PC befindet sich der Ordner mit den Daten unter: " & vbNewLine
        message = message & "C:\Benutzer\(Ihr Benutzername)\Dokumente\VR-Rezept-Verwaltung\.."
        MessageBox.Show(message, "Rezept-Verwaltung wiederherstellen.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Only OK continues; cancelling the dialog leaves everything untouched.
        If MyFolderBrowserDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            MessageBox.Show("Ihre Auswahl: " & MyFolderBrowserDialog.SelectedPath)
            pSicherung = MyFolderBrowserDialog.SelectedPath
            MyFolderBrowserDialog.Dispose()
            ' A trailing backslash is ensured, so a pick of "D:\Mittwoch" becomes "D:\Mittwoch\"
            ' and later path joins stay correct.
            If Not pSicherung.EndsWith("\") Then pSicherung = pSicherung & "\"
        Else
            Exit Sub
        End If
        If MessageBox.Show("Achtung! Vorhandene Datenbanken mit gleichen Dateinamen werden überschrieben" & vbNewLine & "Sind Sie sicher, dass die vorhandenen Daten überschrieben werden sollen?.", "Daten wiederherstellen.", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Yes Then
            'Bilder leeren
            Me.Image1.Image = Nothing
            ' Both picture boxes are emptied and repainted before the copy overwrites files in the
            ' data folder.
            Me.Picture1.Image = Nothing
            Me.Image1.Refresh()
            Me.Picture1.Refresh()
            Me.Refresh()
            Try
                ' A failed copy is reported with the data path and the routine returns without
                ' ending the program, so a partly copied folder may remain.
                CopyFolder(pSicherung, PfadDaten, True, True)
            Catch err
                MessageBox.Show("Fehler beim Kopieren des Ordners" & PfadDaten & vbNewLine & err.Message, "Fehler beim kopieren", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End Try
            MessageBox.Show("Sicherungskopie wurde unter  [" & PfadDaten & "]  wiederhergestellt!" & vbNewLine & "Das Programm wird jetzt beendet.", "Rezept-Verwaltung wiederherstellen.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' NoSave is set just before End, which stops the program at once without returning to
            ' the form.
            NoSave = True
            End
        End If
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        ' Application.Restart closes this instance and starts a new one, which loads its data
        ' again from disk.
        System.Windows.Forms.Application.Restart()
    End Sub

    Private Sub mnuHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHelp.Click
        ' The form is dimmed while the modal help window is open; ShowDialog blocks until it
        ' closes, then full opacity returns.
        Me.Opacity = 0.6
        frmHilfe.ShowDialog()
        Me.Opacity = 1
    End Sub

    Private Sub mnuHilfeListe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHilfeListe.Click
        Me.Opacity = 0.6
        frmHilfeTabelle.ShowDialog()
        Me.Opacity = 1
    End Sub

    Private Sub mnuHilfeFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHilfeFoto.Click
        Me.Opacity = 0.6
        frmHilfeFotos.ShowDialog()
        Me.Opacity = 1
    End Sub

    Private Sub tlbDuplizieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbDuplizieren.Click
        ' Reuses the duplicate-record menu handler; passing Nothing works because that handler is
        ' called without sender or event data here.
        mnuDatCopy_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInfo.Click
        Me.Opacity = 0.6
        frmInfo.ShowDialog()
        Me.Opacity = 1
    End Sub

    Private Sub btnDelFoto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelFoto.Click
        ' Only the photo path in the current row's PfadFoto cell is blanked; the image file itself
        ' is left on disk.
        List1.SetData(List1.Row, PfadFoto, "")
        Me.Image1.Image = Nothing
        Me.Picture1.Image = Nothing
    End Sub

    Private Sub mnuFotoLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFotoLoeschen.Click
        ' Same effect as the delete-photo button: the current row loses its photo path and both
        ' picture boxes are cleared.
        List1.SetData(List1.Row, PfadFoto, "")
        Me.Image1.Image = Nothing
        Me.Picture1.Image = Nothing
    End Sub
    ' Löschen
    Private Sub tlbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbDelete.Click
        Loeschen()
    End Sub

    Private Sub picDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picDelete.MouseClick
        Loeschen()
    End Sub

    Private Sub tlbRezeptDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbRezeptDrucken.Click
        ' Savelist1 runs first so the grid file and RTF texts on disk match the screen before the
        ' recipe print handler runs.
        Savelist1()
        mnuRezeptPrint_Click(Nothing, Nothing)
    End Sub

    Private Sub tlbListeDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbListeDrucken.Click
        mnuListeDrucken_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuFontListe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFontListe.Click
        ' Toggles the grid font between bold and regular, keeping face fName and size fList; fBold
        ' records the new state as 1 for bold and 0 for regular.
        If List1.Font.Bold Then
            fBold = 0
            List1.Font = New Font(fName, fList, FontStyle.Regular)
        Else
            fBold = 1
            List1.Font = New Font(fName, fList, FontStyle.Bold)
        End If
    End Sub
    ''' <summary>
    ''' Saves the grid to datBank as Unicode tab-separated text exactly as displayed. Any empty
    ''' label cell in row 1 (columns lbl1 to lbl6) first gets a placeholder, e.g. an empty lbl3
    ''' becomes "Frei 3".
    ''' </summary>
    Sub Savelist1()
        Dim pfad As String
        If List1.GetData(1, lbl1) = "" Then List1.SetData(1, lbl1, "Frei 1")
        If List1.GetData(1, lbl2) = "" Then List1.SetData(1, lbl2, "Frei 2")
        If List1.GetData(1, lbl3) = "" Then List1.SetData(1, lbl3, "Frei 3")
        If List1.GetData(1, lbl4) = "" Then List1.SetData(1, lbl4, "Frei 4")
        If List1.GetData(1, lbl5) = "" Then List1.SetData(1, lbl5, "Frei 5")
        If List1.GetData(1, lbl6) = "" Then List1.SetData(1, lbl6, "Frei 6")
        List1.SaveGrid(datBank, FileFormatEnum.TextTab, FileFlags.AsDisplayed, System.Text.Encoding.Unicode)

        ' An RTF file is written only for a non-empty text, so emptying a text leaves its earlier
        ' file on disk. Names are built as PfadDocs & DateiTitel() & "-Zutaten-" & Kennung &
        ' ".rtf", for example "Suppe-Zutaten-17.rtf". Changing the name writes a new file beside
        ' the old one.
        pfad = ""
        If txTextZutaten.Text <> "" Then
            pfad = PfadDocs & DateiTitel() & "-Zutaten-" & txtKennung.Text & ".rtf"
            txTextZutaten.Save(pfad, TXTextControl.StreamType.RichTextFormat)
        End If
        If txTextZubereitung.Text <> "" Then
            pfad = PfadDocs & DateiTitel() & "-Zubereitung-" & txtKennung.Text & ".rtf"
            txTextZubereitung.Save(pfad, TXTextControl.StreamType.RichTextFormat)
        End If
    End Sub
    ''' <summary>
    ''' Exports both texts as one RTF file. The ingredients editor is briefly filled with
    ''' "Zutaten:", its own text, a blank line, "Zubereitung:" and the preparation text, saved to
    ''' the chosen file, then its earlier plain text is put back, even when the dialog is cancelled.
    ''' </summary>
    Private Sub mnuSaveZutaten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveZutaten.Click

        Dim filenam As String
        Dim Save As String
        ' The suggested name is "Rezept " plus the recipe title, e.g. "Rezept Apfelkuchen".
        filenam = "Rezept " & txtBezeichnung.Text
        Save = txTextZutaten.Text
        txTextZutaten.Text = "Zutaten: " & vbNewLine & txTextZutaten.Text & vbNewLine & vbNewLine & "Zubereitung:" & vbNewLine & txTextZubereitung.Text
        SaveFileDialog1.Filter = "Rich Text Format (*.rtf)|*.rtf"
        SaveFileDialog1.InitialDirectory = PfadDocs
        SaveFileDialog1.FileName = filenam
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txTextZutaten.Save(SaveFileDialog1.FileName, TXTextControl.StreamType.RichTextFormat)
        End If
        txTextZutaten.Text = Save
    End Sub
    Private Sub txtEinkaufszettel_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEinkaufszettel.KeyDown
        ' Keystrokes raise feldEd so the following TextChanged knows the change came from typing.
        feldEd = True
    End Sub
    Private Sub txtEinkaufszettel_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtEinkaufszettel.KeyPress
        feldEd = True
    End Sub

    Private Sub txtEinkaufszettel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEinkaufszettel.TextChanged
        ' The flag is cleared before the write, so each keystroke copies the whole text into the
        ' Einkaufszettel column of the current row once.
        If feldEd Then
            feldEd = False
            List1.SetData(List1.Row, Einkaufszettel, txtEinkaufszettel.Text)
        End If
    End Sub

    Private Sub txtEinkaufszettel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtEinkaufszettel.MouseDown
        ' On right-button press the current text is stored in Tag; the release handler compares
        ' against it to detect changes made through the context menu.
        If e.Button = MouseButtons.Right Then txtEinkaufszettel.Tag = txtEinkaufszettel.Text
    End Sub
    Private Sub txtEinkaufszettel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtEinkaufszettel.MouseUp
        If e.Button = MouseButtons.Right Then
            ' Only a differing text is written, so a right-click without an edit leaves the grid
            ' cell untouched.
            If txtEinkaufszettel.Text <> txtEinkaufszettel.Tag Then
                List1.SetData(List1.Row, Einkaufszettel, txtEinkaufszettel.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prints the shopping list through the helper grid grdPrint, one grid row per text line.
    ''' </summary>
    Private Sub cmdDruckAnm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDruckAnm.Click
        Dim myDoc As System.Drawing.Printing.PrintDocument
        Dim I As Integer
        Dim List() As String
        With grdPrint
            ' Resetting to one row discards lines from an earlier print; row 0 stays as the first
            ' row and list lines go below it.
            .Rows.Count = 1
            .Cols(0).Width = 580
            .Styles.Normal.WordWrap = True
            .ScrollBars = ScrollBars.None
            .ExtendLastCol = True       'Breite automatisch
            .BorderStyle = Util.BaseControls.BorderStyleEnum.None
            List = txtEinkaufszettel.Lines
            ' Each line adds a row and fills column 0, so a three-line list ends with Rows.Count =
            ' 4 and lines in rows 1 to 3.
            For I = 0 To List.Length - 1
                .Rows.Count = grdPrint.Rows.Count + 1
                .Row = grdPrint.Rows.Count - 1
                grdPrint.SetData(.Row, 0, List(I))
            Next
        End With
        myDoc = grdPrint.PrintParameters.PrintDocument
        ' Cancelling the first print dialog aborts; otherwise its printer settings are copied into
        ' the grid's print document.
        If PrintDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub
        myDoc.PrinterSettings = PrintDialog1.PrinterSettings
        With myDoc.DefaultPageSettings
            .Landscape = False
            ' Page margins are in hundredths of an inch, so 250 gives a 2.5 inch left margin.
            .Margins.Left = 250
        End With
        grdPrint.PrintParameters.PrintPreviewDialog.PrintPreviewControl.AutoZoom = True
        ' PrintGrid shows its own print and page-setup dialogs and scales the grid to the page
        ' width, with "Einkaufszettel" as document name.
        grdPrint.PrintGrid("Einkaufszettel", PrintGridFlags.ShowPrintDialog Or PrintGridFlags.ShowPageSetupDialog Or PrintGridFlags.FitToPageWidth, "", "")

    End Sub

    Private Sub mnuEmailSenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmailSenden.Click
        Me.Opacity = 0.7
        ' frmExtras reads nothing from this form but its Tag, which is set before ShowDialog;
        ' "Email" here, "Links" in the programs menu.
        frmExtras.Tag = "Email"
        frmExtras.ShowDialog()
        Me.Opacity = 1
    End Sub

    Private Sub mnuProgramme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProgramme.Click
        frmExtras.Tag = "Links"
        Me.Opacity = 0.6
        frmExtras.ShowDialog()
        Me.Opacity = 1
    End Sub

    Private Sub txTextZutaten_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txTextZutaten.GotFocus
        ' ToolStrip2 is enabled only while one of the two rich-text editors has focus; each
        ' LostFocus handler disables it again.
        ToolStrip2.Enabled = True
    End Sub

    Private Sub txTextZutaten_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txTextZutaten.KeyDown
        tlbUndo.Enabled = True
        ' Any keystroke enables undo and marks the text as edited for the LostFocus handler.
        feldEd = True
    End Sub

    Private Sub txTextZutaten_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txTextZutaten.KeyPress
        tlbUndo.Enabled = True
        feldEd = True
    End Sub
    ' === Nachfragen +++++++++++++++++++++++++++++++++++
    Private Sub txTextZutaten_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txTextZutaten.MouseDown
        ' Snapshot of the text at right-button press, compared on release to catch context-menu
        ' edits.
        If e.Button = MouseButtons.Right Then txTextZutaten.Tag = txTextZutaten.Text
    End Sub
    Private Sub txTextZutaten_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txTextZutaten.MouseUp
        Dim cleanedText As System.Text.StringBuilder
        If e.Button = MouseButtons.Right Then
            ' On a change, the text passes through the helper TextBox1 so blank lines can be
            ' dropped before it goes into the Zutaten cell.
            If txTextZutaten.Text <> txTextZutaten.Tag Then
                TextBox1.Text = txTextZutaten.Text
                cleanedText = New System.Text.StringBuilder()
                For Each line As String In TextBox1.Lines
                    ' Lines holding only spaces are dropped too; AppendLine ends each kept line
                    ' with a line break, so "Mehl", "", "  ", "Zucker" becomes "Mehl" and
                    ' "Zucker", each followed by a newline.
                    If line.Trim().Length > 0 Then
                        cleanedText.AppendLine(line)
                    End If
                Next
                TextBox1.Text = cleanedText.ToString()
                List1.SetData(List1.Row, Zutaten, TextBox1.Text)
                ' TextBox1 is emptied afterwards, so it holds text only during this conversion.
                TextBox1.Text = ""
                SaveZutaten()
            End If
        End If
    End Sub
    Private Sub txTextZutaten_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txTextZutaten.LostFocus
        Dim cleanedText As System.Text.StringBuilder
        ' Only typed edits trigger the save; the flag is cleared first so a second focus loss
        ' without typing does nothing.
        If feldEd Then
            feldEd = False
            ' Here the editor is saved before the grid cell is written, while the right-click path
            ' writes the cell first.
            SaveZutaten()
            TextBox1.Text = txTextZutaten.Text
            cleanedText = New System.Text.StringBuilder()
            For Each line As String In TextBox1.Lines
                If line.Trim().Length > 0 Then
                    cleanedText.AppendLine(line)
                End If
            Next
            TextBox1.Text = cleanedText.ToString()
            List1.SetData(List1.Row, Zutaten, TextBox1.Text)
            TextBox1.Text = ""
        End If
        ToolStrip2.Enabled = False
    End Sub
    '===================================================
    Private Sub txTextZubereitung_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txTextZubereitung.GotFocus
        ToolStrip2.Enabled = True
    End Sub

    ''' <summary>
    ''' Image delete, move and resize events mark the preparation text as edited like keystrokes do.
    ''' </summary>
    Private Sub txTextZubereitung_ImageDeleted(ByVal sender As System.Object, ByVal e As TXTextControl.ImageEventArgs) Handles txTextZubereitung.ImageDeleted
        feldEd = True
    End Sub

    Private Sub txTextZubereitung_ImageMoved(ByVal sender As System.Object, ByVal e As TXTextControl.ImageEventArgs) Handles txTextZubereitung.ImageMoved
        feldEd = True
    End Sub

    Private Sub txTextZubereitung_ImageSized(ByVal sender As System.Object, ByVal e As TXTextControl.ImageEventArgs) Handles txTextZubereitung.ImageSized
        feldEd = True
    End Sub

    Private Sub txTextZubereitung_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txTextZubereitung.KeyDown
        tlbUndo.Enabled = True
        feldEd = True
    End Sub
    Private Sub txTextZubereitung_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txTextZubereitung.KeyPress
        tlbUndo.Enabled = True
        feldEd = True
    End Sub
    ''' <summary>
    ''' On focus loss after an edit, saves the preparation text and writes a filtered copy into the
    ''' Zubereitung cell of the current row.
    ''' </summary>
    Private Sub txTextZubereitung_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txTextZubereitung.LostFocus
        Dim str As String
        Dim ch As Char
        Dim i As Integer
        Dim hasLetters As Boolean

        If feldEd Then
            feldEd = False
            SaveZubereitung()
            str = ""
            ' Walks line indices 1 to Count - 1 and keeps a line only if it holds at least one
            ' letter: "1." or "---" is dropped, "Ofen vorheizen" is kept.
            For i = 1 To txTextZubereitung.Lines.Count - 1
                hasLetters = False
                For Each ch In txTextZubereitung.Lines(i).Text
                    If Char.IsLetter(ch) Then
                        hasLetters = True
                        Exit For
                    End If
                Next
                If hasLetters Then
                    ' Kept lines are joined with no separator added between them.
                    str &= txTextZubereitung.Lines(i).Text
                End If
            Next
            List1.SetData(List1.Row, Zubereitung, str)
        End If
        ToolStrip2.Enabled = False
    End Sub

    Private Sub txTextZubereitung_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txTextZubereitung.MouseDown
        If e.Button = MouseButtons.Right Then txTextZubereitung.Tag = txTextZubereitung.Text
    End Sub

    Private Sub txTextZubereitung_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txTextZubereitung.MouseUp
        If e.Button = MouseButtons.Right Then
            ' Unlike the focus-loss path, the right-click path writes the editor's full text into
            ' the cell without filtering lines.
            If txTextZubereitung.Text <> txTextZubereitung.Tag Then
                List1.SetData(List1.Row, Zubereitung, txTextZubereitung.Text)
                SaveZubereitung()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the photo viewer for the current row's picture; pfoto is reset first so it stays empty
    ''' whenever no viewer opens.
    ''' </summary>
    Private Sub Image1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Image1.Click
        Dim row As Integer
        Dim frmbildnew As frmZeigeBild

        pfoto = ""
        row = List1.Row
        ' Row 0 or less means no data row is selected.
        If row <= 0 Then Exit Sub
        If List1.GetData(row, PfadFoto) = "" Then Exit Sub
        If Not IsNothing(List1.GetData(row, PfadFoto)) Then
            pfoto = List1.GetData(row, PfadFoto)
            ' The trailing backslash is added to the shared PfadFotos itself, so it stays on later
            ' uses.
            If Not PfadFotos.EndsWith("\") Then PfadFotos &= "\"
            If My.Computer.FileSystem.FileExists(PfadFotos & pfoto) Then
                ' The viewer receives no arguments; pfoto, now the full path such as PfadFotos &
                ' "kuchen.jpg", is the only value set here before it opens.
                If pfoto <> "" Then pfoto = PfadFotos & pfoto
                frmbildnew = New frmZeigeBild

                frmbildnew.ShowDialog()
                frmbildnew.Close()
            End If
        End If
    End Sub

    Private Sub cboKategorie_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKategorie.SelectedIndexChanged
        ' Every selection change writes the combo text into the Kategorie column of the current
        ' row.
        List1.SetData(List1.Row, Kategorie, cboKategorie.Text)
    End Sub

    Private Sub _mnuItem_contextMenu_Text_Cut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnuItem_contextMenu_Text_Cut.Click
        ' Context-menu actions apply to whichever editor has focus; afterwards undo is enabled and
        ' that editor is saved.
        If txTextZutaten.Focused Then
            txTextZutaten.Cut()
            tlbUndo.Enabled = True
            SaveZutaten()
        ElseIf txTextZubereitung.Focused Then
            txTextZubereitung.Cut()
            tlbUndo.Enabled = True
            SaveZubereitung()
        End If
    End Sub
    Private Sub _mnuItem_contextMenu_Text_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnuItem_contextMenu_Text_Copy.Click
        If txTextZutaten.Focused Then
            txTextZutaten.Copy()
            tlbUndo.Enabled = True
            ' Copy does not change the text, yet the focused editor is still saved and undo
            ' enabled like cut and paste.
            SaveZutaten()
        ElseIf txTextZubereitung.Focused Then
            txTextZubereitung.Copy()
            tlbUndo.Enabled = True
            SaveZubereitung()
        End If
    End Sub
    Private Sub _mnuItem_contextMenu_Text_Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnuItem_contextMenu_Text_Paste.Click
        If txTextZutaten.Focused Then
            txTextZutaten.Paste()
            tlbUndo.Enabled = True
            SaveZutaten()
        ElseIf txTextZubereitung.Focused Then
            txTextZubereitung.Paste()
            tlbUndo.Enabled = True
            SaveZubereitung()
        End If
    End Sub
    Private Sub tlbUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbUndo.Click
        ' Undo and redo errors are caught and ignored, leaving text and buttons as they were.
        Try
            If txTextZutaten.Focused Then
                txTextZutaten.Undo()
                ' A successful undo enables redo, and redo in turn enables undo; neither button is
                ' disabled here.
                tlbRedo.Enabled = True
                SaveZutaten()
            ElseIf txTextZubereitung.Focused Then
                txTextZubereitung.Undo()
                tlbRedo.Enabled = True
                SaveZubereitung()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub tlbRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbRedo.Click
        Try
            If txTextZutaten.Focused Then
                txTextZutaten.Redo()
                tlbUndo.Enabled = True
                SaveZutaten()
            ElseIf txTextZubereitung.Focused Then
                txTextZubereitung.Redo()
                tlbUndo.Enabled = True
                SaveZubereitung()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub tlbCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbCut.Click
        If txTextZutaten.Focused Then
            txTextZutaten.Cut()
            tlbUndo.Enabled = True
            SaveZutaten()
        ElseIf txTextZubereitung.Focused Then
            txTextZubereitung.Cut()
            tlbUndo.Enabled = True
            SaveZubereitung()
        End If
    End Sub
    Private Sub tlbCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbCopy.Click
        ' The toolbar copy only copies; unlike the context-menu copy it neither enables undo nor
        ' saves.
        If txTextZutaten.Focused Then txTextZutaten.Copy()
        If txTextZubereitung.Focused Then txTextZubereitung.Copy()
    End Sub
    Private Sub tlbPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbPaste.Click
        If txTextZutaten.Focused Then
            txTextZutaten.Paste()
            tlbUndo.Enabled = True
            SaveZutaten()
        ElseIf txTextZubereitung.Focused Then
            txTextZubereitung.Paste()
            tlbUndo.Enabled = True
            SaveZubereitung()
        End If
    End Sub

    Private Sub cmdEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEmail.Click
        ' Same as the e-mail menu item: the form dims while frmExtras runs in e-mail mode.
        Me.Opacity = 0.7
        frmExtras.Tag = "Email"
        frmExtras.ShowDialog()
        Me.Opacity = 1
    End Sub

    Private Sub GesamtenTextLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GesamtenTextLöschenToolStripMenuItem.Click
        ' Two separate checks are used, but only the focused editor is cleared, with undo enabled
        ' and its text saved afterwards.
        If txTextZutaten.Focused Then
            txTextZutaten.SelectAll()
            txTextZutaten.Clear()
            tlbUndo.Enabled = True
            SaveZutaten()
        End If
        If txTextZubereitung.Focused Then
            txTextZubereitung.SelectAll()
            txTextZubereitung.Clear()
            tlbUndo.Enabled = True
            SaveZubereitung()
        End If

    End Sub

End Class

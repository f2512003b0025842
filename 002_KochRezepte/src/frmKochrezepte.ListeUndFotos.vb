' Handles the recipe list and photo side of the main form: menu and toolbar clicks, dropping a
' photo file onto the image box, letter-tab filtering and text search over the List1 grid,
' building grid thumbnails, the category filter combo, printing the list and deleting a recipe.
' Most handlers read or change List1's rows and current row. A change of the current row leads to
' FelderLaden reloading the detail fields unless NoRowColChange is set. Handlers share form state
' such as actColor, which keeps the alternate row color while a filter or printing overrides it,
' and PfadFotos, the folder prefix joined to each row's stored photo name.
Imports System.IO
Imports C1.Win.C1FlexGrid

Partial Public Class frmKochrezepte
    Inherits System.Windows.Forms.Form

#Region "Liste, Fotos und Menüs"

    ''' <summary>
    ''' Stores the inverse of the menu's check state in NoSplash and persists it at once through
    ''' SaveOptionen, so a checked entry means the start window is shown.
    ''' </summary>
    Private Sub mnuAnzStart_Click(sender As Object, e As EventArgs) Handles mnuAnzStart.Click
        If mnuAnzStart.Checked Then
            NoSplash = False
        Else
            NoSplash = True
        End If
        SaveOptionen()
    End Sub

    Private Sub mnuNewDB_Click(sender As Object, e As EventArgs) Handles mnuNewDB.Click

        ' Cancel leaves everything unchanged; OK forces the start window on for the next launch,
        ' because the message sends the user there to create the database.
        If MessageBox.Show("Das Programm wird jetzt geschlossen." & vbCrLf & "Starten Sie das Programm anschließend neu." & vbCrLf & "Benutzen Sie im Startfenster die Schaltfläche [ANLEGEN]", "Datenbank anlegen", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        mnuAnzStart.Checked = True
        NoSplash = False
        SaveOptionen()
        ' After the form closes, the End statement ends the whole process, so no code after this
        ' handler runs.
        Me.Close()
        End

    End Sub

    Private Sub mnuNeuesRezept_Click(sender As Object, e As EventArgs) Handles mnuNeuesRezept.Click
        NeuesRezept()
    End Sub

    Private Sub tlbNew_Click(sender As Object, e As EventArgs) Handles tlbNew.Click
        NeuesRezept()
    End Sub

    Private Sub Image1_DragDrop(sender As Object, e As DragEventArgs) Handles Image1.DragDrop

        ' Only the first dropped file is used; a failure while loading or refitting sets the drop
        ' effect to None instead of showing a message.
        Dim files As Object = e.Data.GetData(DataFormats.FileDrop)
        Dim file As String = files(0)
        Try
            Image1.Image = LadeBild(file)
            ' NewFoto keeps the full source path and PfadNewFoto its folder; both are set before
            ' FotosAnpassen and FotoResize run.
            NewFoto = file
            PfadNewFoto = Path.GetDirectoryName(file)
            FotosAnpassen()

            FotoResize()

        Catch ex As Exception
            e.Effect = DragDropEffects.None
        End Try
    End Sub

    Private Sub Image1_DragEnter(sender As Object, e As DragEventArgs) Handles Image1.DragEnter
        ' Only file drops get the Copy effect; any other data leaves the effect unchanged here.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub mnuTabellenansicht_Click(sender As Object, e As EventArgs) Handles mnuTabellenansicht.Click
        ' The list is saved through Savelist1 before the modal table view opens; the form is
        ' dimmed and ShowTab is true only while that dialog is open.
        Savelist1()
        Me.Opacity = 0.7
        ShowTab = True
        frmTabelle.ShowDialog()
        Me.Opacity = 1
        ShowTab = False
        List1.Focus()
    End Sub

    Private Sub tlbTabelle_Click(sender As Object, e As EventArgs) Handles tlbTabelle.Click
        mnuTabellenansicht_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Rebuilds the photo column: for each data row whose stored photo name, prefixed with
    ''' PfadFotos, names an existing file, the image is loaded, its aspect ratio sets the row
    ''' height, and the column widens to the widest thumbnail. Example: a 1600x1200 photo on a form
    ''' wider than 1260 gives ratio 1.33, row height 75 and width 100; a 1200x1600 photo gives width
    ''' 75 and height 100.
    ''' </summary>
    Private Sub ResizePicture()
        Dim ratio As Single
        Dim ZeilenHoehe As Long
        Dim SpaltenBreite As Long
        Dim r As Integer = 0
        pfoto = ""
        Picture1.Image = Nothing
        Cursor = Cursors.WaitCursor
        Try
            With List1
                ' Start values only: the column begins 45 wide and row 1 45 high; rows with images
                ' then get their own height and the column only grows.
                .Cols(Foto).WidthDisplay = 45
                .Rows(1).HeightDisplay = 45
                .Cols(Foto).ImageAlign = ImageAlignEnum.Scale

                For r = 1 To .Rows.Count - 1
                    pfoto = CStr(List1.GetData(r, PfadFoto))

                    ' An empty stored name stays empty, so File.Exists fails and the row is
                    ' skipped.
                    If pfoto <> "" Then pfoto = PfadFotos & pfoto

                    If File.Exists(pfoto) Then
                        ' Picture1 is used to read the image size; its previous image is disposed
                        ' before the next one is loaded.
                        If Picture1.Image IsNot Nothing Then Picture1.Image.Dispose()
                        ' Backslashes in the stored path are turned into the platform's directory
                        ' separator before loading.
                        Picture1.Image = LadeBild(pfoto.Replace("\"c, IO.Path.DirectorySeparatorChar))

                        If Picture1.Image IsNot Nothing Then
                            'Seitenverhältnis
                            ratio = (Picture1.Image.Width / Picture1.Image.Height)

                            'Formatwahl
                            If Width > 1260 Then
                                ' Wide forms use 75-pixel thumbnails and show picMinus; narrower
                                ' forms use 40 pixels and show picPlus.
                                picMinus.Visible = True
                                If ratio > 1 Then
                                    ZeilenHoehe = 75
                                    SpaltenBreite = CLng(75 * ratio)
                                Else
                                    SpaltenBreite = 75
                                    ZeilenHoehe = CLng(75 / ratio)
                                End If
                            Else
                                picPlus.Visible = True
                                If ratio > 1 Then
                                    ZeilenHoehe = 40
                                    SpaltenBreite = CLng(40 * ratio)
                                Else
                                    SpaltenBreite = 40
                                    ZeilenHoehe = CLng(40 / ratio)
                                End If
                            End If

                            ' The cell image is loaded again through LadeBild rather than taken
                            ' from Picture1.
                            .SetCellImage(r, Foto, LadeBild(pfoto.Replace("\"c, IO.Path.DirectorySeparatorChar)))
                            .Rows(r).HeightDisplay = CInt(ZeilenHoehe)

                            If SpaltenBreite > .Cols(Foto).WidthDisplay Then .Cols(Foto).WidthDisplay = CInt(SpaltenBreite)
                        End If
                    End If
                Next
            End With
        Catch ex As Exception
            ' An error ends the loop at the failing row; rows already handled keep their images
            ' and heights.
            Cursor = Cursors.Default
            MessageBox.Show("Fehler beim Erstellen der Images!" & vbCrLf & ex.Message, "Fotos anzeigen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds a mailto URI from the recipient, with subject and body percent-encoded by
    ''' Uri.EscapeDataString and appended as a query, and hands it to the shell. Example: subject
    ''' "Kuchen Rezept" adds "?subject=Kuchen%20Rezept".
    ''' </summary>
    Private Sub NeueNachricht(sRecipient As String, Optional sSubject As String = "", Optional sBody As String = "")
        Dim sAllParam As String = ""

        If sSubject.Length > 0 Then AddMailParam(sAllParam, "subject=" & Uri.EscapeDataString(sSubject))
        If sBody.Length > 0 Then AddMailParam(sAllParam, "body=" & Uri.EscapeDataString(sBody))

        System.Diagnostics.Process.Start("mailto: " & sRecipient & sAllParam)
    End Sub

    ''' <summary>
    ''' The first parameter starts the query with "?" and later ones are joined with "&amp;";
    ''' subject then body gives "?subject=a&amp;body=b".
    ''' </summary>
    Private Sub AddMailParam(ByRef sAllParam As String, sParam As String)
        If sAllParam = String.Empty Then
            sAllParam = "?" & sParam
        Else
            sAllParam = sAllParam & "&" & sParam
        End If
    End Sub

    Private Sub List1_AfterRowColChange(sender As Object, e As C1.Win.C1FlexGrid.RangeEventArgs) Handles List1.AfterRowColChange
        ' NoRowColChange lets code move the current row without reloading the detail fields; row 0
        ' is the header row and is ignored.
        If NoRowColChange Then Exit Sub

        With List1

            If .Rows.Count = 0 Then Exit Sub
            If .Row <= 0 Then Exit Sub

            FelderLaden()

        End With
    End Sub

    ''' <summary>
    ''' Each letter tab's text is compared with the upper-cased first character of Bezeichnung. Only
    ''' the "Alle" tab skips this and shows every row.
    ''' </summary>
    Private Sub TabControl1_MouseClick(sender As Object, e As MouseEventArgs) Handles TabControl1.MouseClick

        Dim filterTxt As String = ""
        Dim r As Integer = 0
        Dim SelTab As String = TabControl1.SelectedTab.Text
        Dim NewFilter As Boolean = False
        Dim lnkRow As Integer = 0

        With List1
            .Visible = False

            ' "Alle" shows every row again, restores actColor and moves to row 1.
            If SelTab = "Alle" Then
                For r = 1 To .Rows.Count - 1
                    .Rows(r).Visible = True
                Next
                mnuListShowAlle.Enabled = False
                List1.Styles.Alternate.BackColor = actColor

                NewFilter = True
                lnkRow = 0
                List1.TopRow = 1
                List1.Row = 1
                List1.RowSel = 1

            Else
                For r = 1 To .Rows.Count - 1

                    filterTxt = CStr(.GetData(r, Bezeichnung))
                    ' Only the first character is compared; an empty name stays empty and never
                    ' matches a letter tab.
                    If filterTxt <> "" Then filterTxt = filterTxt.Substring(0, 1)
                    filterTxt = UCase(filterTxt)

                    If SelTab = filterTxt Then

                        ' lnkRow keeps only the first matching row, so the grid scrolls to the top
                        ' of the filtered block.
                        If Not NewFilter Then
                            lnkRow = r
                        End If
                        NewFilter = True
                        .Rows(r).Visible = True

                    Else
                        .Rows(r).Visible = False
                    End If
                Next
                mnuListShowAlle.Enabled = True
                ' The alternate color in use is saved in actColor so that showing all rows can
                ' restore it.
                actColor = List1.Styles.Alternate.BackColor
            End If

            ' With no match, all rows are shown again, the user is told, and tab index 26 is
            ' selected, the same index txtFind_GotFocus selects after showing all rows.
            If Not NewFilter Then
                For r = 1 To .Rows.Count - 1
                    .Rows(r).Visible = True
                Next
                mnuListShowAlle.Enabled = False
                List1.Styles.Alternate.BackColor = actColor
                MessageBox.Show("Kein Rezept mit " & SelTab & " vorhanden.", "Rezepte filtern", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TabControl1.SelectTab(26)
            Else
                If lnkRow > 0 Then
                    List1.TopRow = lnkRow
                    List1.Row = lnkRow
                    List1.RowSel = lnkRow
                End If
            End If

            .Visible = True

        End With
        List1.Sort(SortFlags.Ascending, Bezeichnung)
    End Sub

    Private Sub mnuDelAlleFelder_Click(sender As Object, e As EventArgs) Handles mnuDelAlleFelder.Click

        If MessageBox.Show("Wollen Sie wirklich die Inhalte aller Felder von " & vbCrLf & _
                           List1.GetData(List1.Row, Kategorie) & " " & List1.GetData(List1.Row, Bezeichnung) & vbCrLf & "löschen?", _
                           "Alle Eingabefelder leeren", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then

            ' After ResetTextBox, the numeric fields get fixed defaults: zero values, price "0,00"
            ' and one portion, while txtFettGramm and txtZuckerGramm stay empty.
            Call ResetTextBox(Me, True)

            txtKalorienKcal.Text = "0"
            txtFettGramm.Text = ""
            txtFrei6.Text = "0"
            txtZuckerGramm.Text = ""
            txtKohlehydrate.Text = "0"
            txtEiweiss.Text = "0"
            txtPreiskategorie.Text = "0,00"
            txtPortionen.Text = "1"

            ' Text set here writes nothing by itself: the cleared fields become the recipe's values
            ' (its Kennung and the captions of the free fields stay).
            If List1.Rows.Count() > 1 Then
                ' Each listed field is written to its grid column found by FeldSpalte;
                ' txtEinkaufszettel goes to the Einkaufszettel column directly.
                For Each feld As Control In {txtBezeichnung, txtLandRegion, txtPortionen, txtZeitAufwand, txtPreiskategorie, txtInternet, txtKalorienKcal,
                                             txtFettGramm, txtZuckerGramm, txtKohlehydrate, txtEiweiss, txtFrei1, txtFrei2, txtFrei3, txtFrei4, txtFrei5, txtFrei6}
                    List1.SetData(List1.Row, FeldSpalte(feld), feld.Text)
                Next
                List1.SetData(List1.Row, Einkaufszettel, txtEinkaufszettel.Text)
            End If

            ' With only the header row left there is no recipe to clear, so NeuesRezept is called
            ' instead.
            If List1.Rows.Count() < 2 Then NeuesRezept()

        End If

    End Sub

    Private Sub imgPicTab_Click(sender As Object, e As EventArgs) Handles imgPicTab.Click
        Dim r As Integer = 0

        ' Showing the column rebuilds all thumbnails through ResizePicture; hiding it sets every
        ' data row back to the header row's height and hides both size buttons.
        If Not List1.Cols(Foto).Visible Then
            '***Fotos soll angezeigt werden
            List1.Cols(Foto).Visible = True
            ResizePicture()
        Else
            '***Fotos keine Anzeige gewünscht
            List1.Cols(Foto).Visible = False

            For r = 1 To List1.Rows.Count - 1
                List1.Rows(r).HeightDisplay = List1.Rows(0).HeightDisplay
            Next
            picPlus.Visible = False
            picMinus.Visible = False
        End If

    End Sub

    Private Sub tlbFoto_Click(sender As Object, e As EventArgs) Handles tlbFoto.Click
        mnuScan_Click(Nothing, Nothing)
    End Sub

    Private Sub cboFilterKategorien_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboFilterKategorien.KeyPress
        ' Each typed character is replaced by the null character, so typing does not set the
        ' filter text.
        e.KeyChar = vbNullChar
    End Sub

    ''' <summary>
    ''' Fills cboFilterKategorien with the Kategorie of every data row, then rebuilds it without
    ''' duplicates in first-seen order and appends each distinct value to cboKategorie. Example:
    ''' Suppe, Kuchen, Suppe becomes Suppe, Kuchen.
    ''' </summary>
    Private Sub cboKategorie_Read()
        Dim r As Integer = 0
        Dim txt As String = ""

        With cboFilterKategorien
            Try
                .Items.Clear()
                For r = 1 To List1.Rows.Count - 1
                    txt = CStr(List1.GetData(r, Kategorie))
                    .Items.Add(txt)
                Next
            Catch ex As Exception
                MessageBox.Show("Fehler beim Lesen der Liste [Filter Kategorie]")
            End Try
        End With

        ' The items are copied to an array so the combo can be cleared and refilled while Contains
        ' checks what has already been added back.
        Dim stemp As String() = New String(cboFilterKategorien.Items.Count - 1) {}
        cboFilterKategorien.Items.CopyTo(stemp, 0)
        cboFilterKategorien.Items.Clear()

        For r = 0 To stemp.Length - 1
            If Not cboFilterKategorien.Items.Contains(stemp(r)) Then
                cboFilterKategorien.Items.Add(stemp(r))
                cboKategorie.Items.Add(stemp(r))
            End If
        Next

    End Sub

    Private Sub cmdInternet_Click(sender As Object, e As EventArgs) Handles cmdInternet.Click
        If txtInternet.Text = "" Then Exit Sub

        ' Late-bound COM automation: the object is created by ProgID, made visible and sent to the
        ' address in txtInternet; an empty field does nothing and a failure shows a message.
        Dim IE As Object = Nothing
        Try
            IE = CreateObject("InternetExplorer.Application")
            IE.Visible = True
            IE.Navigate2(txtInternet.Text)
        Catch ex As Exception
            MessageBox.Show("Fehler beim Aufruf der URL!" & vbCrLf & ex.Message, "Aufruf Internetseite", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Only this reference is dropped; the opened window stays open.
            If Not IsNothing(IE) Then
                IE = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Each color label sets the alternate row color and records a name in TabColor; the stored
    ''' strings differ in language and case, such as "gelb" beside "Cyan".
    ''' </summary>
    Private Sub lblLavender_Click(sender As Object, e As EventArgs) Handles lblLavender.Click
        List1.Styles.Alternate.BackColor = lblLavender.BackColor
        TabColor = "Lavender"
    End Sub

    Private Sub lblCyan_MouseClick(sender As Object, e As MouseEventArgs) Handles lblCyan.MouseClick
        List1.Styles.Alternate.BackColor = lblCyan.BackColor
        TabColor = "Cyan"
    End Sub

    Private Sub lblYellow_MouseClick(sender As Object, e As MouseEventArgs) Handles lblYellow.MouseClick
        List1.Styles.Alternate.BackColor = lblYellow.BackColor
        TabColor = "gelb"
    End Sub

    Private Sub lblWithe_MouseClick(sender As Object, e As MouseEventArgs) Handles lblWithe.MouseClick
        List1.Styles.Alternate.BackColor = Color.White
        TabColor = "White"
    End Sub

    ''' <summary>
    ''' Removes only the selected entry from the filter list, not the category from any recipe, then
    ''' puts the placeholder text back.
    ''' </summary>
    Private Sub delKategorie_Click(sender As Object, e As EventArgs) Handles delKategorie.Click
        With cboFilterKategorien
            If .SelectedIndex <> -1 Then
                .Text = ""
                .Items.RemoveAt(.SelectedIndex)
                .Text = "Filter Kategorie"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Entering the search box selects its text and shows all rows again, undoing a letter filter
    ''' so the search covers the whole list.
    ''' </summary>
    Private Sub txtFind_GotFocus(sender As Object, e As EventArgs) Handles txtFind.GotFocus
        txtFind.SelectionStart = 0
        txtFind.SelectionLength = txtFind.TextLength
        Dim r As Integer

        For r = 1 To List1.Rows.Count - 1
            List1.Rows(r).Visible = True
        Next

        TabControl1.SelectTab(26)
    End Sub

    Private Sub txtFind_MouseClick(sender As Object, e As MouseEventArgs) Handles txtFind.MouseClick
        txtFind.SelectionStart = 0
        txtFind.SelectionLength = txtFind.TextLength
    End Sub

    Private Sub txtFind_TextChanged(sender As Object, e As EventArgs) Handles txtFind.TextChanged
        ' The first change while formLoad is set is ignored and clears the flag.
        If formLoad Then
            formLoad = False
            Exit Sub
        End If
        ' Searches Bezeichnung from row 1 with case ignored, without requiring a full match and
        ' without wrapping, so "kuch" can find "Kuchen"; a negative result means no match.
        Dim FindRow As Integer = List1.FindRow(txtFind.Text, 1, Bezeichnung, False, False, False)
        If FindRow > 0 Then
            List1.TopRow = FindRow
            List1.Row = FindRow
            List1.RowSel = FindRow
            mnuListShowAlle.Enabled = True
        Else
            mnuListShowAlle.Enabled = False
        End If
        cmdFind.Visible = True
    End Sub

    Private Sub mnuListeDrucken_Click(sender As Object, e As EventArgs) Handles mnuListeDrucken.Click
        ' actColor keeps the alternate color so it is restored both after a cancelled print dialog
        ' and after printing.
        actColor = List1.Styles.Alternate.BackColor
        Dim doc As System.Drawing.Printing.PrintDocument = List1.PrintParameters.PrintDocument

        If MessageBox.Show("Ohne Farbe drucken?", "Drucken Liste Rezepzte", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then List1.Styles.Alternate.BackColor = Color.White

        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            List1.Styles.Alternate.BackColor = actColor
            Exit Sub
        End If
        ' The printer chosen in PrintDialog1 is copied into the grid's own print document.
        doc.PrinterSettings = PrintDialog1.PrinterSettings

        With doc.DefaultPageSettings
            .Landscape = False
            .Margins.Left = 150
        End With
        'stellt Schriftarten für alle Drucker zur Verfügung
        List1.PrintParameters.HeaderFont = New Font("Arial", 12, FontStyle.Regular)
        ' In the header and footer strings passed to PrintGrid, tabs split left, center and right
        ' parts, and {0} and {1} become page number and page count.
        List1.PrintParameters.FooterFont = New Font("Arial Narrow", 8, FontStyle.Italic)

        'zum Zoomen auf die gesamte Breite muss AutoZoom auf true
        List1.PrintParameters.PrintPreviewDialog.PrintPreviewControl.AutoZoom = True

        'Drucken in passende Breite
        List1.PrintGrid("Liste Rezepte", PrintGridFlags.FitToPageWidth Or PrintGridFlags.ShowPreviewDialog Or PrintGridFlags.ShowPrintDialog, "Liste Rezepte" & vbTab & vbTab & Format(Date.Now, "d"), vbTab & vbTab & "Seite {0} von {1}")
        List1.Styles.Alternate.BackColor = actColor
    End Sub

    Private Sub mnuRezeptDelete_Click(sender As Object, e As EventArgs) Handles mnuRezeptDelete.Click
        Loeschen()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, removes the current row, selects the row now at the same index or the
    ''' one before it, reloads the detail fields, then handles the photo file.
    ''' </summary>
    Private Sub Loeschen()

        If MessageBox.Show("Das aktuelle Rezept " & _
                            List1.GetData(List1.Row, Bezeichnung) & " " & _
                            List1.GetData(List1.Row, Kategorie) & " wird gelöscht !!!", _
                            "Rezept löschen", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> Windows.Forms.DialogResult.OK Then Exit Sub

        txTextZutaten.Text = ""
        txTextZubereitung.Text = ""
        ' The row index and photo name are read before removal, because the row is gone
        ' afterwards.
        Dim l As Integer = List1.Row
        Dim foto As String = CStr(List1.GetData(List1.Row, PfadFoto))

        'löschen des Datensatzes
        List1.Redraw = False
        List1.RemoveItem(List1.Row)
        List1.Redraw = True

        If l > 0 Then
            ' Example: with rows 0 to 5, deleting row 5 leaves Rows.Count 5, so row 4 is selected;
            ' deleting row 3 keeps index 3, now the next recipe.
            If l >= List1.Rows.Count Then
                List1.Row = (l - 1)
                List1.Rows(l - 1).Selected = True
            Else
                List1.Row = l
                List1.Rows(l).Selected = True
            End If

        End If

        'neuladen der Felder
        FelderLaden()

        'löschen der Photos
        If foto <> "" Then
            ' The photo file in the Fotos folder is deleted only after the record is removed, only
            ' if the file exists, and not while a copy of the recipe still shows it.
            If File.Exists(PfadFotos & foto) AndAlso List1.FindRow(foto, 1, PfadFoto, False, True, False) < 0 Then
                Kill(PfadFotos & foto)
            End If
        End If

    End Sub

#End Region

End Class

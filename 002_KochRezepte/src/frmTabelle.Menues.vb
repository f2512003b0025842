Imports C1.Win.C1FlexGrid

Partial Public Class frmTabelle
    Inherits System.Windows.Forms.Form

#Region "Spalten ein- und ausblenden"

    ''' <summary>Die Menüs der Spalten und die Spalten, die sie ein- und ausblenden.</summary>
    Private Function SpaltenMenues() As Dictionary(Of ToolStripMenuItem, Integer)
        ' Builds a new dictionary on each call that pairs every column menu entry with the grid
        ' column it controls. mnuAlleSpalten is not a key, so the click handler recognises it only
        ' by comparing it with the sender.
        Return New Dictionary(Of ToolStripMenuItem, Integer) From {
            {mnuLandRegion, LandRegion}, {mnuPortionen, Portionen}, {mnuSchwierigkeit, Schwierigkeit}, {mnuZeitaufwand, ZeitAufwand},
            {mnuPreiskategorie, Preiskategorie}, {mnuInternet, Internet}, {mnuKalorienKcal, Kalorien}, {mnuFettGramm, Fett},
            {mnuZuckerGramm, Zucker}, {mnuKohlehydrate, Kohlehydrate}, {mnuEiweiss, Eiweiss}, {mnuAmpel, Ampel}, {mnuAmpelZ, AmpelZ},
            {mnuFrei1, Frei1}, {mnuFrei2, Frei2}, {mnuFrei3, Frei3}, {mnuFrei4, Frei4}, {mnuFrei5, Frei5}, {mnuFrei6, Frei6},
            {mnuZutaten, Zutaten}, {mnuZubereitung, Zubereitung}, {mnuEinkaufszettel, Gobale_Variablen.Einkaufszettel}}
    End Function

    ''' <summary>
    ''' Handles every column entry and also mnuAlleSpalten. A single entry toggles only its own
    ''' column, while mnuAlleSpalten makes every listed column visible. Afterwards each touched
    ''' entry's checkmark is copied from the grid, so the menu and the columns stay in step.
    ''' </summary>
    Private Sub mnuSpalte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        mnuLandRegion.Click, mnuPortionen.Click, mnuSchwierigkeit.Click, mnuZeitaufwand.Click, mnuPreiskategorie.Click, mnuInternet.Click,
        mnuKalorienKcal.Click, mnuFettGramm.Click, mnuZuckerGramm.Click, mnuKohlehydrate.Click, mnuEiweiss.Click, mnuAmpel.Click, mnuAmpelZ.Click,
        mnuFrei1.Click, mnuFrei2.Click, mnuFrei3.Click, mnuFrei4.Click, mnuFrei5.Click, mnuFrei6.Click, mnuZutaten.Click, mnuZubereitung.Click,
        mnuEinkaufszettel.Click, mnuAlleSpalten.Click
        For Each m As KeyValuePair(Of ToolStripMenuItem, Integer) In SpaltenMenues()
            ' Skips every pair except the clicked entry, unless the "all columns" entry was
            ' clicked, in which case no pair is skipped.
            If m.Key IsNot sender AndAlso sender IsNot mnuAlleSpalten Then Continue For
            With grdTabelle.Cols(m.Value)
                ' With mnuAlleSpalten the result is always True. With mnuFettGramm, a visible Fett
                ' column becomes hidden and a hidden one becomes visible.
                .Visible = sender Is mnuAlleSpalten OrElse Not .Visible
                ' Eine auf einen Punkt schmal gezogene Spalte bekommt wieder ihre Breite.
                If .Visible AndAlso .Width <= 1 Then grdTabelle.AutoSizeCol(m.Value)
                ' The checkmark is set from the column's final state, so it also covers a column
                ' that was already visible when "all columns" was chosen.
                m.Key.Checked = .Visible
            End With
        Next
    End Sub

#End Region

#Region "Schrift, Breite, Fotos, Filter"

    ''' <summary>
    ''' The font is rebuilt from the shared fields tName, tSize and tBold. Toggling bold keeps the
    ''' last chosen size, and choosing a size keeps the bold state.
    ''' </summary>
    Private Sub mnuSchrift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu8.Click, mnu9.Click, mnu10.Click, mnu12.Click, mnuFontGruppe.Click
        If sender Is mnuFontGruppe Then
            tBold = Not tBold
        Else
            ' mnu8 gives 8.25, mnu9 gives 9 and mnu10 gives 10. mnuFontGruppe took the other
            ' branch, so only mnu12 reaches the final value of 12.
            tSize = If(sender Is mnu8, 8.25F, If(sender Is mnu9, 9, If(sender Is mnu10, 10, 12)))
        End If
        grdTabelle.Font = New Font(tName, tSize, If(tBold, FontStyle.Bold, FontStyle.Regular))
        ' Visible columns are refitted, because their text width changed with the new font.
        AutoSizeTabelle()
    End Sub

    Private Sub mnuColWith_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuColWith.Click, btnAutosize.Click
        AutoSizeTabelle()
    End Sub

    ''' <summary>Zeigt nach einem Filter wieder alle Rezepte.</summary>
    Private Sub mnuTabShowAlle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTabShowAlle.Click
        ' Starts at 1 because row 0 is the header row.
        For r As Integer = 1 To grdTabelle.Rows.Count - 1
            grdTabelle.Rows(r).Visible = True
        Next
        ' Restores the alternate row colour that a filter saved in actColor before painting it
        ' white.
        grdTabelle.Styles.Alternate.BackColor = actColor
        cboKategorie.Text = "Filter Kategorie"
        ' Show All stays disabled until a filter hides rows again. Both filters read this state to
        ' decide whether actColor still needs to be saved.
        mnuTabShowAlle.Enabled = False
    End Sub

    Private Sub mnuBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBack.Click
        Me.Close()
    End Sub

    ''' <summary>Eine Auswahl in den Listen Filter und Kategorie wird erst beim Schließen der Liste ausgeführt.</summary>
    Private Sub cboFilter_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilter.SelectionChangeCommitted, cboKategorie.SelectionChangeCommitted
        ' grpAusw is cleared again by the DropDownClosed handlers. Closing a list without
        ' committing a choice therefore filters nothing.
        grpAusw = True
    End Sub

    ''' <summary>Die Rezepte der gewählten Kategorie; "Alle anzeigen" zeigt alle.</summary>
    Private Sub cboKategorie_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboKategorie.DropDownClosed
        ' Acts only once per committed selection; an empty selection is ignored.
        If Not grpAusw OrElse cboKategorie.SelectedItem Is Nothing Then Exit Sub
        grpAusw = False
        Dim auswahl As String = cboKategorie.SelectedItem.ToString
        If auswahl = "Alle anzeigen" Then
            mnuTabShowAlle_Click(Nothing, Nothing)
            Exit Sub
        End If
        Dim gefunden As Boolean = False
        For r As Integer = 1 To grdTabelle.Rows.Count - 1
            ' Compares the whole Kategorie cell with the chosen text, so a row is shown only on an
            ' exact match.
            grdTabelle.Rows(r).Visible = (CStr(grdTabelle.GetData(r, Kategorie)) = auswahl)
            ' Becomes True as soon as any row matches and then stays True.
            gefunden = gefunden Or grdTabelle.Rows(r).Visible
        Next
        If gefunden Then
            ' Saves the original colour only while no filter is active. Otherwise a second filter
            ' would save the white set by the first one.
            If Not mnuTabShowAlle.Enabled Then actColor = grdTabelle.Styles.Alternate.BackColor
            grdTabelle.Styles.Alternate.BackColor = Color.White
            mnuTabShowAlle.Enabled = True
        Else
            ' When no row matched, all rows are shown again before the message appears, so the
            ' table is never left empty.
            mnuTabShowAlle_Click(Nothing, Nothing)
            MessageBox.Show("Keine Daten mit dem Kriterium [" & vbNewLine & auswahl & "] gefunden.", "Filtern", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region "Suchen"

    ''' <summary>
    ''' Selects the whole text on focus or click, so typing replaces the previous search.
    ''' </summary>
    Private Sub txtFind_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.GotFocus, txtFind.MouseClick
        txtFind.SelectionStart = 0
        txtFind.SelectionLength = txtFind.TextLength
    End Sub

    ''' <summary>Geht zum ersten Rezept, dessen Bezeichnung mit dem Text beginnt.</summary>
    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.TextChanged
        ' Runs on every keystroke and searches the Bezeichnung column from row 1, ignoring case.
        ' FindRow returns -1 when nothing is found, and then the selection is left unchanged.
        Dim r As Integer = grdTabelle.FindRow(txtFind.Text, 1, Bezeichnung, False, False, False)
        If r > 0 Then
            grdTabelle.TopRow = r
            grdTabelle.Row = r
            grdTabelle.RowSel = r
        End If
        ' The button for searching inside names appears once the search text has changed.
        cmdFind.Visible = True
    End Sub

    ''' <summary>Sucht das nächste Rezept, dessen Bezeichnung den Text enthält, wie im Hauptfenster.</summary>
    Private Sub cmdFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        ' Each click starts again from the first data row.
        Dim r As Integer = 1
        Do
            ' InStr with CompareMethod.Text finds the text anywhere in the name and ignores case,
            ' so "nudel" matches "Bandnudeln". A result of 0 means not found.
            Do While r < grdTabelle.Rows.Count AndAlso InStr(1, CStr(grdTabelle.GetData(r, Bezeichnung)), txtFind.Text, CompareMethod.Text) = 0
                r += 1
            Loop
            ' Running past the last row ends the search without a message.
            If r >= grdTabelle.Rows.Count Then Exit Do
            grdTabelle.TopRow = r
            grdTabelle.Row = r
            grdTabelle.RowSel = r
            ' Any answer other than Yes stops the search. Yes continues from the row after the
            ' current hit.
            If MessageBox.Show("Weitersuchen ?", "Suchen", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Do
            r += 1
        Loop
    End Sub

#End Region

#Region "Export, Drucken, Hilfe"

    ''' <summary>
    ''' The suggested name joins day, month and year without padding or separators. An existing file
    ''' is deleted first; if that fails, for example because the file is open, the export stops.
    ''' IncludeFixedCells also writes the header row. Explorer then opens with the new file
    ''' selected.
    ''' </summary>
    Private Sub mnuExcel7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExcel7.Click
        Using dlg As New SaveFileDialog With {.DefaultExt = "xlsx", .Filter = "Excel Datei (*.xlsx)|*.xlsx",
                                              .FileName = "Rezept-Verwaltung Tabelle Excel-" & Now.Day & Now.Month & Now.Year,
                                              .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments}
            If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            Try
                If My.Computer.FileSystem.FileExists(dlg.FileName) Then Kill(dlg.FileName)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Export Rezept-Verwaltung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End Try
            grdTabelle.SaveGrid(dlg.FileName, FileFormatEnum.Excel, FileFlags.IncludeFixedCells Or FileFlags.OpenXml)
            MessageBox.Show("Rezepte wurden exportiert nach:" & vbNewLine & dlg.FileName, "Export Rezept-Verwaltung", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Process.Start("explorer", "/e,/select," & dlg.FileName)
        End Using
    End Sub

    ''' <summary>Druckt die Tabelle als Liste: alle Rezepte, oder mit mnuAuswDruckListe nur die gezeigten.</summary>
    Private Sub mnuSortDruck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSortDruck.Click, _Toolbar1_Button13.Click, mnuAuswDruckListe.Click
        ' For the full list, rows hidden by a filter are noted and shown for the print. For
        ' mnuAuswDruckListe the list stays empty, so only the shown rows are printed.
        Dim versteckt As New List(Of Integer)
        For r As Integer = 1 To grdTabelle.Rows.Count - 1
            If sender IsNot mnuAuswDruckListe AndAlso Not grdTabelle.Rows(r).Visible Then versteckt.Add(r)
        Next
        For Each r As Integer In versteckt
            grdTabelle.Rows(r).Visible = True
        Next
        grdTabelle.PrintParameters.HeaderFont = New Font("Arial", 12, FontStyle.Regular)
        grdTabelle.PrintParameters.FooterFont = New Font("Arial", 8, FontStyle.Italic)
        grdTabelle.PrintParameters.PrintPreviewDialog.PrintPreviewControl.AutoZoom = True
        grdTabelle.PrintGrid("Liste Rezepte", PrintGridFlags.FitToPageWidth Or PrintGridFlags.ShowPreviewDialog Or PrintGridFlags.ShowPrintDialog,
                             "Liste Rezepte" & vbTab & vbTab & Format(Date.Now, "d"), vbTab & vbTab & "Seite {0} von {1}")
        ' Hides the noted rows again so the filter survives printing.
        For Each r As Integer In versteckt
            grdTabelle.Rows(r).Visible = False
        Next
    End Sub

    ''' <summary>Druckt das Rezept der aktuellen Zeile mit seinen Feldern und seinem Foto.</summary>
    Private Sub _Toolbar1_Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Toolbar1_Button12.Click
        ' Row is below 1 when the header row or no row is current, so there is no recipe to print.
        If grdTabelle.Row < 1 Then Exit Sub
        With frmKochrezepte.List1
            ' Selects the same recipe in List1 by its Kennung before the print document is built.
            ' The two grids can be sorted differently, so row numbers do not match.
            .Row = .FindRow(CStr(grdTabelle.GetData(grdTabelle.Row, Kennung)), 1, Kennung, True, True, False)
        End With
        Dim doc As Printing.PrintDocument = frmDruckSeite.RezeptDokument(True)
        Using dlg As New PrintDialog With {.Document = doc}
            ' Prints only when the dialog is confirmed with OK.
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then doc.Print()
        End Using
    End Sub

    Private Sub mnuHilfeListe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHilfeListe.Click
        frmHilfeTabelle.ShowDialog()
    End Sub

#End Region

End Class

Partial Public Class frmKochrezepte
    Inherits System.Windows.Forms.Form

#Region " Felder des Rezeptes "

    ''' <summary>Die Spalte der Rezeptliste, in die ein Feld schreibt.</summary>
    Private Function FeldSpalte(ByVal feld As Object) As Integer
        ' felder and spalten are parallel, 19 entries each: felder(i) writes to column spalten(i)
        ' of List1, so a new field needs an entry in both at the same index.
        Dim felder() As Control = {txtBezeichnung, cboKategorie, txtLandRegion, txtPortionen, txtSchwierigkeit, txtZeitAufwand, txtPreiskategorie, txtInternet,
                                   txtKalorienKcal, txtFettGramm, txtZuckerGramm, txtKohlehydrate, txtEiweiss, txtFrei1, txtFrei2, txtFrei3, txtFrei4, txtFrei5, txtFrei6}
        Dim spalten() As Integer = {Bezeichnung, Kategorie, LandRegion, Portionen, Schwierigkeit, ZeitAufwand, Preiskategorie, Internet,
                                    Kalorien, Fett, Zucker, Kohlehydrate, Eiweiss, Frei1, Frei2, Frei3, Frei4, Frei5, Frei6}
        ' For example txtPortionen is at index 3 and maps to Portionen. A control missing from
        ' felder gives index -1, and spalten(-1) throws an IndexOutOfRangeException.
        Return spalten(Array.IndexOf(felder, feld))
    End Function

    ''' <summary>
    ''' Wie beim Einkaufszettel: eine Taste markiert das Feld als bearbeitet, TextChanged schreibt
    ''' den Text dann in die Spalte des aktuellen Rezeptes. Text aus dem Code (FelderLaden) schreibt nichts.
    ''' </summary>
    Private Sub Feld_Taste(ByVal sender As Object, ByVal e As EventArgs) Handles _
        txtBezeichnung.KeyDown, txtBezeichnung.KeyPress, cboKategorie.KeyDown, cboKategorie.KeyPress, txtLandRegion.KeyDown, txtLandRegion.KeyPress,
        txtPortionen.KeyDown, txtPortionen.KeyPress, txtSchwierigkeit.KeyDown, txtSchwierigkeit.KeyPress, txtZeitAufwand.KeyDown, txtZeitAufwand.KeyPress,
        txtPreiskategorie.KeyDown, txtPreiskategorie.KeyPress, txtInternet.KeyDown, txtInternet.KeyPress, txtKalorienKcal.KeyDown, txtKalorienKcal.KeyPress,
        txtFettGramm.KeyDown, txtFettGramm.KeyPress, txtZuckerGramm.KeyDown, txtZuckerGramm.KeyPress, txtKohlehydrate.KeyDown, txtKohlehydrate.KeyPress,
        txtEiweiss.KeyDown, txtEiweiss.KeyPress, txtFrei1.KeyDown, txtFrei1.KeyPress, txtFrei2.KeyDown, txtFrei2.KeyPress, txtFrei3.KeyDown, txtFrei3.KeyPress,
        txtFrei4.KeyDown, txtFrei4.KeyPress, txtFrei5.KeyDown, txtFrei5.KeyPress, txtFrei6.KeyDown, txtFrei6.KeyPress
        ' KeyDown and KeyPress both set feldEd, so keys that produce no character, such as Delete,
        ' also count as an edit.
        feldEd = True
    End Sub

    Private Sub Feld_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
        txtBezeichnung.TextChanged, cboKategorie.TextChanged, txtLandRegion.TextChanged, txtPortionen.TextChanged, txtSchwierigkeit.TextChanged,
        txtZeitAufwand.TextChanged, txtPreiskategorie.TextChanged, txtInternet.TextChanged, txtKalorienKcal.TextChanged, txtFettGramm.TextChanged,
        txtZuckerGramm.TextChanged, txtKohlehydrate.TextChanged, txtEiweiss.TextChanged, txtFrei1.TextChanged, txtFrei2.TextChanged,
        txtFrei3.TextChanged, txtFrei4.TextChanged, txtFrei5.TextChanged, txtFrei6.TextChanged
        If feldEd Then
            ' Clearing the flag first means a keystroke leads to at most one write; the first text
            ' change after a key is the one written.
            feldEd = False
            ' sender is late-bound here; the text goes into the current row List1.Row at the
            ' field's column.
            List1.SetData(List1.Row, FeldSpalte(sender), sender.Text)
        End If
    End Sub

    ''' <summary>Ausschneiden oder Einfügen über das Kontextmenü ändert den Text ohne Taste.</summary>
    Private Sub Feld_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _
        txtBezeichnung.MouseDown, cboKategorie.MouseDown, txtLandRegion.MouseDown, txtPortionen.MouseDown, txtSchwierigkeit.MouseDown,
        txtZeitAufwand.MouseDown, txtPreiskategorie.MouseDown, txtInternet.MouseDown, txtKalorienKcal.MouseDown, txtFettGramm.MouseDown,
        txtZuckerGramm.MouseDown, txtKohlehydrate.MouseDown, txtEiweiss.MouseDown, txtFrei1.MouseDown, txtFrei2.MouseDown,
        txtFrei3.MouseDown, txtFrei4.MouseDown, txtFrei5.MouseDown, txtFrei6.MouseDown
        ' Tag keeps the text as it was when the right button went down; Feld_MouseUp compares
        ' against it to notice a change made without a key.
        If e.Button = MouseButtons.Right Then sender.Tag = sender.Text
    End Sub

    Private Sub Feld_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _
        txtBezeichnung.MouseUp, cboKategorie.MouseUp, txtLandRegion.MouseUp, txtPortionen.MouseUp, txtSchwierigkeit.MouseUp,
        txtZeitAufwand.MouseUp, txtPreiskategorie.MouseUp, txtInternet.MouseUp, txtKalorienKcal.MouseUp, txtFettGramm.MouseUp,
        txtZuckerGramm.MouseUp, txtKohlehydrate.MouseUp, txtEiweiss.MouseUp, txtFrei1.MouseUp, txtFrei2.MouseUp,
        txtFrei3.MouseUp, txtFrei4.MouseUp, txtFrei5.MouseUp, txtFrei6.MouseUp
        ' Writes only when the text differs from the Tag saved in Feld_MouseDown; a right-click
        ' that changes nothing leaves the list alone.
        If e.Button = MouseButtons.Right AndAlso sender.Text <> sender.Tag Then List1.SetData(List1.Row, FeldSpalte(sender), sender.Text)
    End Sub

    Private Sub txtPreiskategorie_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPreiskategorie.LostFocus
        ' Standard is the named numeric format with thousands separators and two decimal places.
        ' Setting Text raises Feld_TextChanged, which writes to the list only while feldEd is
        ' still set.
        txtPreiskategorie.Text = Format(txtPreiskategorie.Text, "Standard")
    End Sub

    ''' <summary>Ein Schwierigkeitsgrad aus der Liste kommt ohne Taste.</summary>
    Private Sub txtSchwierigkeit_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchwierigkeit.DropDownClosed
        ' Written directly instead of through feldEd, since picking from the list raises no key
        ' event.
        List1.SetData(List1.Row, Schwierigkeit, txtSchwierigkeit.Text)
    End Sub

    ''' <summary>Die Beschriftungen der freien Felder stehen in Zeile 1, Spalten lbl1 bis lbl6.</summary>
    Private Sub lblFrei_Taste(ByVal sender As Object, ByVal e As EventArgs) Handles _
        lblFrei1.KeyDown, lblFrei1.KeyPress, lblFrei2.KeyDown, lblFrei2.KeyPress, lblFrei3.KeyDown, lblFrei3.KeyPress,
        lblFrei4.KeyDown, lblFrei4.KeyPress, lblFrei5.KeyDown, lblFrei5.KeyPress, lblFrei6.KeyDown, lblFrei6.KeyPress
        ' edLbl is kept apart from feldEd, so a pending label edit and a pending field edit do not
        ' consume each other's flag.
        edLbl = True
    End Sub

    Private Sub lblFrei_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
        lblFrei1.TextChanged, lblFrei2.TextChanged, lblFrei3.TextChanged, lblFrei4.TextChanged, lblFrei5.TextChanged, lblFrei6.TextChanged
        If edLbl Then
            edLbl = False
            ' The label's index in the array is added to lbl1, so lblFrei3 writes to column lbl1 +
            ' 2.
            List1.SetData(1, lbl1 + Array.IndexOf({lblFrei1, lblFrei2, lblFrei3, lblFrei4, lblFrei5, lblFrei6}, sender), sender.Text)
        End If
    End Sub

#End Region

#Region " Blättern "

    ''' <summary>Geht zum ersten, vorigen, nächsten oder letzten Rezept der Liste, wie sie gezeigt wird.</summary>
    Private Sub imgBlaettern_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles imgFirst.MouseClick, imgPrev.MouseClick, imgNext.MouseClick, imgLast.MouseClick
        ' Only visible rows are collected, starting at row 1 past the header, so paging follows
        ' the filtered list in its current order.
        Dim sichtbar As New List(Of Integer)
        For r As Integer = 1 To List1.Rows.Count - 1
            If List1.Rows(r).Visible Then sichtbar.Add(r)
        Next
        ' With every row hidden there is nothing to move to.
        If sichtbar.Count = 0 Then Exit Sub
        ' If the current row is hidden, IndexOf gives -1: first and last still work, prev gives
        ' Max(0, -2) = 0 and next gives Min(Count - 1, 0) = 0, so both land on the first visible
        ' row.
        Dim i As Integer = sichtbar.IndexOf(List1.Row)
        If sender Is imgFirst Then
            i = 0
        ElseIf sender Is imgLast Then
            i = sichtbar.Count - 1
        ElseIf sender Is imgPrev Then
            i = Math.Max(0, i - 1)
        Else
            i = Math.Min(sichtbar.Count - 1, i + 1)
        End If
        ' TopRow scrolls the row into view; Row and RowSel together make it the current row with a
        ' one-row selection.
        List1.TopRow = sichtbar(i)
        List1.Row = sichtbar(i)
        List1.RowSel = sichtbar(i)
    End Sub

    Private Sub imgNew_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles imgNew.MouseClick
        NeuesRezept()
    End Sub

    ''' <summary>Zeigt nach einem Filter wieder alle Rezepte.</summary>
    Private Sub btnAlle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlle.Click, mnuListShowAlle.Click
        For r As Integer = 1 To List1.Rows.Count - 1
            List1.Rows(r).Visible = True
        Next
        ' actColor holds the alternate colour that cboFilterKategorien_DropDownClosed saved before
        ' switching it to white.
        List1.Styles.Alternate.BackColor = actColor
        ' The menu entry and the button are reset to the unfiltered state, and the combo shows its
        ' placeholder text again.
        mnuListShowAlle.Enabled = False
        btnAlle.Visible = False
        cboFilterKategorien.Text = "Filter Kategorie"
        TabControl1.SelectTab(26)
    End Sub

    Private Sub mnuEnde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnde.Click, tlbEnde.Click
        Close()
    End Sub

#End Region

#Region " Text-Toolbar und Menüs Zutaten, Zubereitung "

    ''' <summary>Das Textfeld mit dem Fokus; Nothing, wenn keines ihn hat.</summary>
    Private Function AktiverText() As TXTextControl.TextControl
        ' Only these two text controls count; each handler that calls this exits when it returns
        ' Nothing.
        If txTextZutaten.Focused Then Return txTextZutaten
        If txTextZubereitung.Focused Then Return txTextZubereitung
        Return Nothing
    End Function

    Private Sub TextSpeichern(ByVal text As TXTextControl.TextControl)
        ' Any change enables the undo button; any control other than txTextZutaten is saved as
        ' Zubereitung, so callers pass one of the two controls.
        tlbUndo.Enabled = True
        If text Is txTextZutaten Then SaveZutaten() Else SaveZubereitung()
    End Sub

    Private Sub tlbFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbFont.Click
        Dim text As TXTextControl.TextControl = AktiverText()
        If text Is Nothing Then Exit Sub
        ' The dialog starts from the current selection's font; cancelling exits before
        ' TextSpeichern, so nothing is saved.
        Using dlg As New FontDialog With {.Font = text.SelectionFont}
            If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            text.SelectionFont = dlg.Font
        End Using
        TextSpeichern(text)
    End Sub

    Private Sub tlbSchriftFarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbSchriftFarbe.Click, tlbForColor.Click
        Dim text As TXTextControl.TextControl = AktiverText()
        If text Is Nothing Then Exit Sub
        ' One handler serves both buttons: tlbForColor edits the selection's background colour,
        ' tlbSchriftFarbe its text colour.
        ColorDialog1.Color = If(sender Is tlbForColor, text.SelectionBackColor, text.SelectionColor)
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        If sender Is tlbForColor Then text.SelectionBackColor = ColorDialog1.Color Else text.SelectionColor = ColorDialog1.Color
        TextSpeichern(text)
    End Sub

    Private Sub tlbAufz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbAufz.Click
        Dim text As TXTextControl.TextControl = AktiverText()
        If text Is Nothing Then Exit Sub
        text.ToggleBullets()
        TextSpeichern(text)
    End Sub

    Private Sub tlbHoleFoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbHoleFoto.Click
        Dim text As TXTextControl.TextControl = AktiverText()
        If text Is Nothing Then Exit Sub
        ' Clearing FileName keeps the previous pick from being preset in the dialog.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Bilder (*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif|Alle Dateien (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        text.InsertImage(OpenFileDialog1.FileName)
        TextSpeichern(text)
    End Sub

    ''' <summary>Tabelle einfügen, Reihe unten oder oben, Zellen verbinden, Tabelle einstellen.</summary>
    Private Sub tlbTabelleEinfuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        tlbTabelleEinfuegen.Click, tlbReiheUnten.Click, btnReiheOben.Click, tlbZellenVerbinden.Click, btnTableEinstellen.Click
        Dim text As TXTextControl.TextControl = AktiverText()
        If text Is Nothing Then Exit Sub
        If sender Is tlbTabelleEinfuegen Then
            text.InsertTable(3, 3)
        ElseIf sender Is tlbZellenVerbinden Then
            text.MergeCells()
        ElseIf sender Is btnTableEinstellen Then
            ' Einstellen: die Schrift der ganzen Tabelle.
            text.SelectTable()
            ' After SelectTable the dialog starts from the selection font, and the chosen font
            ' applies to the whole table; cancelling leaves the table selected and saves nothing.
            Using dlg As New FontDialog With {.Font = text.SelectionFont}
                If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
                text.SelectionFont = dlg.Font
            End Using
        Else
            ' The two row buttons share this call: it receives True for tlbReiheUnten and False
            ' for btnReiheOben.
            text.InsertTableRow(sender Is tlbReiheUnten)
        End If
        TextSpeichern(text)
    End Sub

    Private Sub AuswahlLöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuswahlLöschenToolStripMenuItem.Click
        Dim text As TXTextControl.TextControl = AktiverText()
        If text Is Nothing Then Exit Sub
        ' Replacing the selection with an empty string deletes it.
        text.SelectedText = ""
        TextSpeichern(text)
    End Sub

    ''' <summary>Grundschrift und Hintergrund von Zutaten und Zubereitung.</summary>
    Private Sub mnuFontText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFontZutaten.Click, mnuFontZubereitung.Click
        ' Chosen by the clicked menu item rather than by focus, so it works while neither text has
        ' the focus.
        Dim text As TXTextControl.TextControl = If(sender Is mnuFontZutaten, txTextZutaten, txTextZubereitung)
        Using dlg As New FontDialog With {.Font = text.Font}
            If dlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            text.Font = dlg.Font
        End Using
        TextSpeichern(text)
    End Sub

    Private Sub mnuHintergrundText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHintgrundZutaten.Click, mnuHintergrungZubereitung.Click
        Dim text As TXTextControl.TextControl = If(sender Is mnuHintgrundZutaten, txTextZutaten, txTextZubereitung)
        ColorDialog1.Color = text.BackColor
        If ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' Only BackColor is set; unlike the other handlers, TextSpeichern is not called here.
        text.BackColor = ColorDialog1.Color
    End Sub

#End Region

End Class

' Saves and restores which columns of the recipe table grdTabelle are shown, and handles hiding,
' sorting, filtering and picking rows in that table. SaveMenuSpalten copies column visibility into
' the shared mnu array and writes its first 32 entries to SpaltenOnOff.dat under
' PfadDaten\Optionen. LadeMenuSpalten reads the same 32 entries back in the same order, applies
' them to the columns and then sets the matching menu checkmarks. Shrinking a column to width 1
' hides it and clears its menu item, so the menu state follows the grid. The sort and filter
' combos choose their grid column by list position, and a double click hands the chosen recipe
' back to frmKochrezepte.List1 and closes the form.
Imports C1.Win.C1FlexGrid

Partial Public Class frmTabelle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the current column visibility so that LadeMenuSpalten can restore it. The two methods
    ''' must agree on path, entry count and order, because the file holds bare values with no column
    ''' names.
    ''' </summary>
    Private Sub SaveMenuSpalten()
        Dim datName As String = "", f As Integer, i As Short
        Dim fehler As Exception

        ' The path is built the same way in both methods. A backslash is added only when PfadDaten
        ' lacks one, so values with and without a trailing backslash both end in
        ' ...\Optionen\SpaltenOnOff.dat. The Optionen folder is created when it is missing.
        datName = PfadDaten
        If Not datName.EndsWith("\") Then datName = datName & "\"
        datName = datName & "Optionen"
        If Not My.Computer.FileSystem.DirectoryExists(datName) Then My.Computer.FileSystem.CreateDirectory(datName)
        datName = datName & "\SpaltenOnOff.dat"
        '-----------------------------------------------------------------
        If My.Computer.FileSystem.FileExists(datName) Then Kill(datName)
        ' Each visibility flag is stored at mnu(its column constant), so the array slot and the
        ' column number are the same. Slots of columns not listed here, such as Bezeichnung or
        ' Kategorie, keep whatever mnu already held.
        With grdTabelle
            mnu(Gobale_Variablen.LandRegion) = .Cols.Item(Gobale_Variablen.LandRegion).Visible
            mnu(Gobale_Variablen.Portionen) = .Cols.Item(Gobale_Variablen.Portionen).Visible
            mnu(Gobale_Variablen.Schwierigkeit) = .Cols.Item(Gobale_Variablen.Schwierigkeit).Visible
            mnu(Gobale_Variablen.ZeitAufwand) = .Cols.Item(Gobale_Variablen.ZeitAufwand).Visible
            mnu(Gobale_Variablen.Preiskategorie) = .Cols.Item(Gobale_Variablen.Preiskategorie).Visible
            mnu(Gobale_Variablen.Internet) = .Cols.Item(Gobale_Variablen.Internet).Visible
            mnu(Gobale_Variablen.Kalorien) = .Cols.Item(Gobale_Variablen.Kalorien).Visible
            mnu(Gobale_Variablen.Fett) = .Cols.Item(Gobale_Variablen.Fett).Visible
            mnu(Gobale_Variablen.Zucker) = .Cols.Item(Gobale_Variablen.Zucker).Visible
            mnu(Gobale_Variablen.Kohlehydrate) = .Cols.Item(Gobale_Variablen.Kohlehydrate).Visible
            mnu(Gobale_Variablen.Eiweiss) = .Cols.Item(Gobale_Variablen.Eiweiss).Visible
            mnu(Gobale_Variablen.Ampel) = .Cols.Item(Gobale_Variablen.Ampel).Visible
            mnu(Gobale_Variablen.AmpelZ) = .Cols.Item(Gobale_Variablen.AmpelZ).Visible
            mnu(Gobale_Variablen.Einkaufszettel) = .Cols.Item(Gobale_Variablen.Einkaufszettel).Visible

            mnu(Gobale_Variablen.Zutaten) = .Cols.Item(Gobale_Variablen.Zutaten).Visible
            mnu(Gobale_Variablen.Zubereitung) = .Cols.Item(Gobale_Variablen.Zubereitung).Visible

            mnu(Gobale_Variablen.Frei1) = .Cols.Item(Gobale_Variablen.Frei1).Visible
            mnu(Gobale_Variablen.Frei2) = .Cols.Item(Gobale_Variablen.Frei2).Visible
            mnu(Gobale_Variablen.Frei3) = .Cols.Item(Gobale_Variablen.Frei3).Visible
            mnu(Gobale_Variablen.Frei4) = .Cols.Item(Gobale_Variablen.Frei4).Visible
            mnu(Gobale_Variablen.Frei5) = .Cols.Item(Gobale_Variablen.Frei5).Visible
            mnu(Gobale_Variablen.Frei6) = .Cols.Item(Gobale_Variablen.Frei6).Visible
        End With
        '-----------------------------------------------------------------
        f = FreeFile()
        i = 0
        Try
            FileOpen(f, datName, OpenMode.Output)
            ' Slots 0 to 31 are written, one value per line. A column constant above 31 would be
            ' set in mnu above but would not be saved.
            For i = 0 To 31
                WriteLine(f, mnu(i))
            Next i
            FileClose(f)
        Catch fehler
            ' On a write error the file number is released and a message is shown. The method then
            ' returns normally, so callers cannot tell that the save failed.
            FileClose(f)
            MessageBox.Show("Fehler beim schreiben in Label.dat")
        End Try
    End Sub

    ''' <summary>
    ''' Restores column visibility and menu checkmarks from SpaltenOnOff.dat. When the file does not
    ''' exist, nothing is changed and the grid keeps its current visibility.
    ''' </summary>
    Private Sub LadeMenuSpalten()
        Dim datName As String = "", f As Integer, i As Short
        Dim fehler As Exception

        datName = PfadDaten
        If Not datName.EndsWith("\") Then datName = datName & "\"
        datName = datName & "Optionen"
        If Not My.Computer.FileSystem.DirectoryExists(datName) Then My.Computer.FileSystem.CreateDirectory(datName)
        datName = datName & "\SpaltenOnOff.dat"
        '-----------------------------------------------------------------
        f = FreeFile()
        i = 0
        If My.Computer.FileSystem.FileExists(datName) Then
            Try
                f = FreeFile()
                FileOpen(f, datName, OpenMode.Input)
                For i = 0 To 31
                    ' Input reads the values in the order WriteLine wrote them, starting with slot
                    ' 0, so slot n of mnu again belongs to column n.
                    Input(f, mnu(i))
                Next i
                FileClose(f)
            Catch fehler
                ' After a read error, execution still continues into the With block below. The
                ' columns then receive whatever mnu holds: slots read before the error have the
                ' file's values, and the rest keep their earlier values.
                FileClose(f)
                MessageBox.Show("Fehler beim lesen in Label.dat")
            End Try
            With grdTabelle
                .Cols.Item(Gobale_Variablen.LandRegion).Visible = mnu(Gobale_Variablen.LandRegion)
                .Cols.Item(Gobale_Variablen.Portionen).Visible = mnu(Gobale_Variablen.Portionen)
                .Cols.Item(Gobale_Variablen.Schwierigkeit).Visible = mnu(Gobale_Variablen.Schwierigkeit)
                .Cols.Item(Gobale_Variablen.ZeitAufwand).Visible = mnu(Gobale_Variablen.ZeitAufwand)
                .Cols.Item(Gobale_Variablen.Preiskategorie).Visible = mnu(Gobale_Variablen.Preiskategorie)
                .Cols.Item(Gobale_Variablen.Internet).Visible = mnu(Gobale_Variablen.Internet)
                .Cols.Item(Gobale_Variablen.Kalorien).Visible = mnu(Gobale_Variablen.Kalorien)
                .Cols.Item(Gobale_Variablen.Fett).Visible = mnu(Gobale_Variablen.Fett)
                .Cols.Item(Gobale_Variablen.Zucker).Visible = mnu(Gobale_Variablen.Zucker)
                .Cols.Item(Gobale_Variablen.Kohlehydrate).Visible = mnu(Gobale_Variablen.Kohlehydrate)
                .Cols.Item(Gobale_Variablen.Eiweiss).Visible = mnu(Gobale_Variablen.Eiweiss)
                .Cols.Item(Gobale_Variablen.Ampel).Visible = mnu(Gobale_Variablen.Ampel)
                .Cols.Item(Gobale_Variablen.AmpelZ).Visible = mnu(Gobale_Variablen.AmpelZ)
                .Cols.Item(Gobale_Variablen.Einkaufszettel).Visible = mnu(Gobale_Variablen.Einkaufszettel)

                .Cols.Item(Gobale_Variablen.Zutaten).Visible = mnu(Gobale_Variablen.Zutaten)
                .Cols.Item(Gobale_Variablen.Zubereitung).Visible = mnu(Gobale_Variablen.Zubereitung)

                .Cols.Item(Gobale_Variablen.Frei1).Visible = mnu(Gobale_Variablen.Frei1)
                .Cols.Item(Gobale_Variablen.Frei2).Visible = mnu(Gobale_Variablen.Frei2)
                .Cols.Item(Gobale_Variablen.Frei3).Visible = mnu(Gobale_Variablen.Frei3)
                .Cols.Item(Gobale_Variablen.Frei4).Visible = mnu(Gobale_Variablen.Frei4)
                .Cols.Item(Gobale_Variablen.Frei5).Visible = mnu(Gobale_Variablen.Frei5)
                .Cols.Item(Gobale_Variablen.Frei6).Visible = mnu(Gobale_Variablen.Frei6)

                ' Checkmarks are taken from the columns rather than from mnu, so each menu item
                ' matches what the grid actually shows after the assignments above.
                mnuLandRegion.Checked = .Cols.Item(Gobale_Variablen.LandRegion).Visible
                mnuPortionen.Checked = .Cols.Item(Gobale_Variablen.Portionen).Visible
                mnuSchwierigkeit.Checked = .Cols.Item(Gobale_Variablen.Schwierigkeit).Visible
                mnuZeitaufwand.Checked = .Cols.Item(Gobale_Variablen.ZeitAufwand).Visible
                mnuPreiskategorie.Checked = .Cols.Item(Gobale_Variablen.Preiskategorie).Visible
                mnuInternet.Checked = .Cols.Item(Gobale_Variablen.Internet).Visible
                mnuKalorienKcal.Checked = .Cols.Item(Gobale_Variablen.Kalorien).Visible
                mnuFettGramm.Checked = .Cols.Item(Gobale_Variablen.Fett).Visible
                mnuFrei6.Checked = .Cols.Item(Gobale_Variablen.Frei6).Visible
                mnuZuckerGramm.Checked = .Cols.Item(Gobale_Variablen.Zucker).Visible
                mnuKohlehydrate.Checked = .Cols.Item(Gobale_Variablen.Kohlehydrate).Visible
                mnuEiweiss.Checked = .Cols.Item(Gobale_Variablen.Eiweiss).Visible
                mnuAmpel.Checked = .Cols.Item(Gobale_Variablen.Ampel).Visible
                mnuAmpelZ.Checked = .Cols.Item(Gobale_Variablen.AmpelZ).Visible
                mnuEinkaufszettel.Checked = .Cols.Item(Gobale_Variablen.Einkaufszettel).Visible

                mnuZutaten.Checked = .Cols.Item(Gobale_Variablen.Zutaten).Visible
                mnuZubereitung.Checked = .Cols.Item(Gobale_Variablen.Zubereitung).Visible

                mnuFrei1.Checked = .Cols.Item(Gobale_Variablen.Frei1).Visible
                mnuFrei2.Checked = .Cols.Item(Gobale_Variablen.Frei2).Visible
                mnuFrei3.Checked = .Cols.Item(Gobale_Variablen.Frei3).Visible
                mnuFrei4.Checked = .Cols.Item(Gobale_Variablen.Frei4).Visible
                mnuFrei5.Checked = .Cols.Item(Gobale_Variablen.Frei5).Visible

            End With

        End If
    End Sub

    ''' <summary>
    ''' Lets the user hide a column by dragging it down to exactly width 1; any other width changes
    ''' nothing here. The matching menu item is unchecked so that menu toggles and SaveMenuSpalten
    ''' see the same state. A column not listed in the Select is still hidden, but no menu item
    ''' changes.
    ''' </summary>
    Private Sub grdTabelle_AfterResizeColumn(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdTabelle.AfterResizeColumn
        If grdTabelle.Cols.Item(e.Col).Width = 1 Then
            grdTabelle.Cols.Item(e.Col).Visible = False
            Select Case e.Col
                Case Gobale_Variablen.Internet
                    mnuInternet.Checked = False
                Case Gobale_Variablen.Einkaufszettel
                    mnuEinkaufszettel.Checked = False
                Case Gobale_Variablen.Kohlehydrate
                    mnuKohlehydrate.Checked = False
                Case Gobale_Variablen.Frei6
                    mnuFrei6.Checked = False
                Case Gobale_Variablen.Zubereitung
                    mnuZubereitung.Checked = False
                Case Gobale_Variablen.Kalorien
                    mnuKalorienKcal.Checked = False
                Case Gobale_Variablen.Preiskategorie
                    mnuPreiskategorie.Checked = False
                Case Gobale_Variablen.Eiweiss
                    mnuEiweiss.Checked = False
                Case Gobale_Variablen.Zucker
                    mnuZuckerGramm.Checked = False
                Case Gobale_Variablen.Fett
                    mnuFettGramm.Checked = False
                Case Gobale_Variablen.Portionen
                    mnuPortionen.Checked = False
                Case Gobale_Variablen.Ampel
                    mnuAmpel.Checked = False
                Case Gobale_Variablen.AmpelZ
                    mnuAmpelZ.Checked = False
                Case Gobale_Variablen.ZeitAufwand
                    mnuZeitaufwand.Checked = False
                Case Gobale_Variablen.Schwierigkeit
                    mnuSchwierigkeit.Checked = False
                Case Gobale_Variablen.LandRegion
                    mnuLandRegion.Checked = False

                Case Gobale_Variablen.Zutaten
                    mnuZutaten.Checked = False

                Case Gobale_Variablen.Frei1
                    mnuFrei1.Checked = False
                Case Gobale_Variablen.Frei2
                    mnuFrei2.Checked = False
                Case Gobale_Variablen.Frei3
                    mnuFrei3.Checked = False
                Case Gobale_Variablen.Frei4
                    mnuFrei4.Checked = False
                Case Gobale_Variablen.Frei5
                    mnuFrei5.Checked = False

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Searches frmKochrezepte.List1 from row 1 in column Kennung for an exact, case-sensitive
    ''' match without wrapping. It then selects just that row by setting Row and RowSel to the same
    ''' value, and closes this form.
    ''' </summary>
    Private Sub grdTabelle_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdTabelle.MouseDoubleClick
        ' The recipe is found in List1 by its Kennung: the table may be sorted otherwise.
        Dim r As Integer = frmKochrezepte.List1.FindRow(CStr(grdTabelle.GetData(grdTabelle.Row, Kennung)), 1, Kennung, True, True, False)
        frmKochrezepte.List1.Row = r
        frmKochrezepte.List1.RowSel = r
        Me.Close()

    End Sub

    ''' <summary>
    ''' Handles both DropDownClosed and SelectionChangeCommitted, so one choice can sort twice. This
    ''' gives the same order both times, because the same sort is applied.
    ''' </summary>
    Private Sub cboSortieren_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSortieren.DropDownClosed, cboSortieren.SelectionChangeCommitted
        Dim i As Integer = 0
        Dim sort As SortFlags = SortFlags.Ascending
        i = cboSortieren.SelectedIndex
        ' Maps the combo position to a grid column. Item 0 sorts column Bezeichnung, item 1 the
        ' next column, and so on. The item order must follow the column order. Any index that
        ' matches none of the branches below sorts nothing.
        i = i + Bezeichnung
        If i = Gobale_Variablen.Bezeichnung Then
            grdTabelle.Cols(i).Sort = SortFlags.Ascending
            ' With Bezeichnung = 2, item 0 gives i = 2 and lands here. Sort with two column
            ' numbers uses the columns from Bezeichnung through Kategorie as keys, so the later
            ' columns break ties. Kategorie is sorted alone by passing it as both ends of the
            ' range.
            grdTabelle.Sort(sort, Gobale_Variablen.Bezeichnung, Gobale_Variablen.Kategorie)
        ElseIf i = Gobale_Variablen.Kategorie Then
            grdTabelle.Cols(Gobale_Variablen.Kategorie).Sort = SortFlags.Ascending
            grdTabelle.Sort(sort, Gobale_Variablen.Kategorie, Gobale_Variablen.Kategorie)
        ElseIf i = Gobale_Variablen.LandRegion Then
            grdTabelle.Cols(i).Sort = SortFlags.Ascending
            grdTabelle.Sort(sort, Gobale_Variablen.LandRegion)
        End If

    End Sub
    ''' <summary>
    ''' Shows only rows whose cell in the chosen column equals a text the user enters, ignoring
    ''' case. grpAusw must be True for a close to have any effect. It is cleared at once, so further
    ''' closes do nothing until it is set True again elsewhere.
    ''' </summary>
    Private Sub cboFilter_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFilter.DropDownClosed
        Dim c As Integer = 0, s As Integer, gef As Boolean, rowText As String
        If Not grpAusw Then Exit Sub    ' es kam schon eine Auswahl
        grpAusw = False
        c = 0
        FilterName = cboFilter.SelectedItem.ToString
        With grdTabelle
            ' The texts "Filter" and empty end the handler without touching any rows, although
            ' grpAusw has already been cleared.
            If FilterName = "Filter" Or FilterName = "" Then Exit Sub
            If FilterName = "Alle anzeigen" Then
                ' All loops here start at row 1 and leave row 0 untouched.
                For c = 1 To .Rows.Count - 1
                    .Rows(c).Visible = True
                Next
                cboKategorie.Text = "Filter Kategorie"
                mnuTabShowAlle_Click(Nothing, Nothing)
            Else
                Filter = True
                ' Filter is True only while frmUmbenennen is shown. If the dialog is not confirmed
                ' with OK, FilterName keeps the combo item's own text, and rows are then matched
                ' against that text.
                If frmUmbenennen.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    FilterName = frmUmbenennen.txtBenutzer.Text
                End If
                Filter = False
                frmUmbenennen.Close()
                If FilterName = "" Then
                    Exit Sub
                End If
                ' Filter combo item n filters grid column n + 1. For example, item 2 filters
                ' column 3. This offset differs from the sort combo, which adds Bezeichnung (2).
                s = cboFilter.SelectedIndex + 1
                rowText = ""
                gef = False
                ' Each row's visibility is set again from its own cell, so a new filter replaces
                ' an earlier one instead of narrowing it. The whole cell must match, in any case:
                ' filtering for "italien" shows "Italien" and "ITALIEN" but hides "Italien Nord".
                For c = 1 To .Rows.Count - 1
                    rowText = .GetData(c, s)
                    rowText = UCase(rowText)
                    If rowText = UCase(FilterName) Then
                        .Rows(c).Visible = True
                        gef = True
                    Else
                        .Rows(c).Visible = False
                    End If
                Next
                ' When no row matched, every row is shown again, so the grid ends fully visible
                ' even if an earlier filter had hidden rows. The alternate colour and
                ' mnuTabShowAlle stay as they were.
                If gef = False Then
                    For c = 1 To .Rows.Count - 1
                        .Rows(c).Visible = True
                    Next
                    MessageBox.Show("Keine Daten mit dem Kriterium [" & vbCrLf & FilterName & "] gefunden.", "Filtern", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ' The current alternate colour is kept in actColor before it is overwritten
                    ' with white, so it can be restored later; a second filter keeps the first
                    ' one's colour. "Show all" is enabled only once a filter has actually hidden rows.
                    If Not mnuTabShowAlle.Enabled Then actColor = grdTabelle.Styles.Alternate.BackColor
                    .Styles.Alternate.BackColor = Color.White
                    mnuTabShowAlle.Enabled = True
                End If
            End If
        End With
    End Sub
End Class

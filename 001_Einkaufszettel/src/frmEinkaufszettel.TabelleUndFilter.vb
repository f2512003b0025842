Imports C1.Win.C1FlexGrid                                  'Ein paar Imports damit es mit weniger Code geht

Partial Public Class frmEinkaufszettel
    Inherits System.Windows.Forms.Form

#Region "Events von Grid TabLebensmittel"

    Private Sub TabLebensmittel_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles TabLebensmittel.AfterRowColChange
        ' While this flag is set during loading, the handler does nothing, so grid changes made
        ' while filling the form open no editor.
        If OnLoadNoWork Then Exit Sub
        If NoRowColChange Then Exit Sub                    'falls ein Eintrag über Code erfolgt kein Fokuswechsel
        Dim CellRow As Integer = -1
        Dim CellCol As Integer = -1
        Dim MengeTxt As String                             'String nimmt den Text aus Spalte 1 auf
        Dim ArtikelTxt As String                           'String nimmt den Text aus Spalte 3 auf
        Dim PreisTxt As String                             'String nimmt den Text aus Spalte 5 auf
        Try
            With TabLebensmittel

                CellRow = .Row                             'Zeile wird ermittelt 
                CellCol = .Col                             'Spalte wird ermittelt 
                ' Row 0 is the header row, so header clicks never start an edit.
                If CellRow > 0 Then                        'Wird eine Zelle angeklickt, erhält sie den Textcursor (Edit) und ist nur fokussiert, wenn CellRow > 0
                    Select Case CellCol
                        Case 1                             'Spalte 1
                            .SelectionMode = SelectionModeEnum.Cell
                            .Select(CellRow, CellCol)
                            .StartEditing(CellRow, CellCol)
                            MengeTxt = CType(.GetData(CellRow, 1), String)
                            editorTxt.SelectionStart = 0
                            ' An empty cell gives Nothing, so .Length throws and the Catch below
                            ' shows the message.
                            editorTxt.SelectionLength = MengeTxt.Length
                        Case 2                             'Spalte 2 Combobox
                            .SelectionMode = SelectionModeEnum.Cell
                            .Select(CellRow, CellCol)
                            .StartEditing(CellRow, CellCol)
                        Case 3                             'Spalte 3
                            .SelectionMode = SelectionModeEnum.Cell
                            .Select(CellRow, CellCol)
                            .StartEditing(CellRow, CellCol)
                            ArtikelTxt = CType(.GetData(CellRow, 3), String)
                            editorTxt.SelectionStart = 0
                            editorTxt.SelectionLength = ArtikelTxt.Length
                        Case 4                             'Spalte 4 Combobox
                            .SelectionMode = SelectionModeEnum.Cell
                            .Select(CellRow, CellCol)
                            .StartEditing(CellRow, CellCol)
                        Case 5                             'Spalte 5
                            .SelectionMode = SelectionModeEnum.Cell
                            .Select(CellRow, CellCol)
                            .StartEditing(CellRow, CellCol)
                            PreisTxt = CType(.GetData(CellRow, 5), String)
                            editorTxt.SelectionStart = 0
                            editorTxt.SelectionLength = PreisTxt.Length
                        Case 6                             'Spalte 6
                        Case 7                             'Spalte 7
                        Case 8                             'Spalte 8
                    End Select
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TabLebensmittel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TabLebensmittel.KeyDown
        edEkz = True
        ' Tab in the last column (8) moves down one row. On the last row the cursor stays put.
        If e.KeyCode = Keys.Tab And TabLebensmittel.Col = 8 Then      'Taste Tab wurde gedrückt
            If TabLebensmittel.Rows.Count - 1 > TabLebensmittel.Row Then TabLebensmittel.Row += 1

        End If
    End Sub

    Private Sub TabLebensmittel_KeyPressEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles TabLebensmittel.KeyPressEdit
        edEkz = True
        ' Only columns 5 and 6 are limited to digits, comma, period, Backspace and Enter. Any
        ' other key is swallowed by setting Handled.
        If e.Col > 4 And e.Col < 7 Then                         'Nur Zahlen und Punkt und Kommata zulassen
            Select Case e.KeyChar
                Case "0"c To "9"c
                Case ","c, "."c, ControlChars.Back              'Backspace, wird benötigt, damit die Zahlen gelöscht werden können
                Case Chr(Keys.Return)
                Case Else
                    e.Handled = True
            End Select
        End If
    End Sub

#End Region

#Region "Button NewRow"
    Private Sub btnNewRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewRow.Click
        NeueZeile()
    End Sub
    Private Sub NeueZeile()
        ' This blocks AfterRowColChange while the code moves the cursor, so it does not start a
        ' second edit. Errors are caught inside, so the reset at the end is always reached.
        NoRowColChange = True
        Dim RowNewRow As Int32 = 0
        Dim MengeTxt As String
        With TabLebensmittel
            If chkAlphabet.Checked Then                         'Ist Alphabetische Sortierung ausgewählt, wird die Sortierung aufgehoben, damit der Neue Eintrag an der letzten Stell der Liste erscheint.
                ' Sorting by column 9 puts the rows back in insertion order before a row is added,
                ' so the new row stays last once alphabetical mode is off.
                .Sort(SortFlags.Ascending, 9)
                chkAlphabet.Checked = False
                chkAlphabet.Text = "Sortierung alphabetisch"
            End If
            Try
                ' A last row with an empty column 3 is treated as an unused new row and reused, so
                ' repeated clicks leave only one blank row. With only the header row present, the
                ' header text is read and a row is added.
                If .GetData(.Rows.Count - 1, 3) <> "" Then      'prüfen, ist eine leere neue Zeile schon vorhanden
                    TabLebensmittel.Rows.Count += 1
                End If

                If TabLebensmittel.Rows.Count > 0 Then
                    RowNewRow = TabLebensmittel.Rows.Count - 1  'Letzte Zeile = Neue Zeile
                    TabLebensmittel.SetData(RowNewRow, 1, 1)
                    TabLebensmittel.SetData(RowNewRow, 2, "Stck")
                    TabLebensmittel.SetData(RowNewRow, 3, "")
                    TabLebensmittel.SetData(RowNewRow, 4, "")
                    TabLebensmittel.SetData(RowNewRow, 5, 0)
                    TabLebensmittel.SetData(RowNewRow, 6, 0)
                    TabLebensmittel.SetData(RowNewRow, 7, False)
                    TabLebensmittel.SetData(RowNewRow, 8, False)
                    ' Column 9 stores the row count at creation, and the manual sort orders by it.
                    ' Example: a header and 3 rows give Rows.Count 5 after the add, so the new row
                    ' 4 gets 5. After a deletion an older row may hold that number already, so the
                    ' new row gets one more than the highest and still sorts last.
                    Dim Nr As Integer = TabLebensmittel.Rows.Count
                    For i As Integer = 1 To RowNewRow - 1
                        Nr = Math.Max(Nr, CInt(Val(CStr(TabLebensmittel.GetData(i, 9)))) + 1)
                    Next
                    TabLebensmittel.SetData(RowNewRow, 9, Nr)
                End If
                If TabLebensmittel.Rows.Count > 1 Then      'ist mehr als 1 Zeile vorhanden
                    TabLebensmittel.Row = TabLebensmittel.Rows.Count - 1   'Zeile setzen
                End If
                .Col = 1
                .SelectionMode = SelectionModeEnum.Cell
                .Select(.Row, .Col)
                .StartEditing(.Row, .Col)               'ist sehr wichtig, sonst kommt man nicht direkt in die Edit Länge, es braucht erst ein erneutes klicken bis die Spalte bearbeit werden kann.
                MengeTxt = CType(TabLebensmittel.GetData(.Row, .Col), String)
                editorTxt.SelectionStart = 0
                editorTxt.SelectionLength = MengeTxt.Length
            Catch ex As Exception
                MessageBox.Show("Fehler in Modul [neue Zeile] " & ex.Message)
            End Try
        End With
        NoRowColChange = False
    End Sub                          'erstellen einer neuen Zeile
#End Region

#Region "Button & Divers"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
#End Region

#Region "Öffnen Combobox, Einträge, Filtern des Grids"
    Private Sub SummeAlle()
        ' Int16 limits this to 32767 rows; the CType overflows beyond that. With no data rows the
        ' sum stays 0.
        Dim RowNummer As Int16 = CType(TabLebensmittel.Rows.Count - 1, Int16)
        Dim Summe As Decimal
        If RowNummer > 0 Then
            Summe = TabLebensmittel.Aggregate(AggregateEnum.Sum, 1, 6, RowNummer, 6)
        End If
        ' "Standard" gives two decimals with group separators in the current culture, e.g. 1234.5
        ' shows as "1,234.50" under English settings.
        lblSumAll.Text = Format(Summe, "Standard")
    End Sub
    Private Sub SummeAuswahl()
        Dim Summe As Decimal
        If TabLebensmittel.Rows.Count > 1 Then
            For RowNummer As Integer = 1 To TabLebensmittel.Rows.Count - 1
                If TabLebensmittel.Rows(RowNummer).Visible Then
                    ' Hidden rows are skipped, so this totals only what the current filter shows.
                    ' An empty cell (Nothing) counts as 0.
                    Summe += CType(TabLebensmittel.GetData(RowNummer, 6), Decimal)
                End If
            Next
        End If
        lblSumAusw.Text = Format(Summe, "Standard")
    End Sub
    Private Sub SumCheckBoxAuswahl()
        Dim Summe As Decimal
        If TabLebensmittel.Rows.Count > 1 Then
            For RowNummer As Integer = 1 To TabLebensmittel.Rows.Count - 1
                ' Only rows that are both visible and ticked in column 7 are added. And does not
                ' short-circuit, so column 7 is read for hidden rows too.
                If (TabLebensmittel.Rows(RowNummer).Visible And (TabLebensmittel.GetData(RowNummer, 7) = True)) Then
                    Summe += CType(TabLebensmittel.GetData(RowNummer, 6), Decimal)
                End If
            Next
        End If
        lblSumAusw.Text = Format(Summe, "Standard")
    End Sub

    Private Sub SumCheckBoxFavoriten()
        Dim Summe As Decimal
        If TabLebensmittel.Rows.Count > 1 Then
            For RowNummer As Integer = 1 To TabLebensmittel.Rows.Count - 1
                If (TabLebensmittel.Rows(RowNummer).Visible And (TabLebensmittel.GetData(RowNummer, 8) = True)) Then
                    Summe += CType(TabLebensmittel.GetData(RowNummer, 6), Decimal)
                End If
            Next
        End If
        lblSumFav.Text = Format(Summe, "Standard")
    End Sub

#End Region

#Region "Sortieren der Liste, über click auf checkprot. -   Versuch, Rückmeldung in Cbox wenn radio aktiviert ist."
    ''' <summary>
    ''' When MouseClick fires, Checked already holds the new state. Toggling with the keyboard
    ''' raises no MouseClick, so only mouse clicks re-sort.
    ''' </summary>
    Private Sub chkAlphabet_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkAlphabet.MouseClick
        If chkAlphabet.Checked Then                     'Checkbox wird als Schalter benutzt, wenn angeklickt Tabelle nach zweiter Spalte Sortieren
            TabLebensmittel.Sort(SortFlags.Ascending, 3)
            chkAlphabet.Text = "Sortierung manuell"
        Else
            TabLebensmittel.Sort(SortFlags.Ascending, 9)
            chkAlphabet.Text = "Sortierung alphabetisch"
        End If
    End Sub

    ''' <summary>
    ''' Every non-empty shop from column 4 is collected, then three fixed names are added, and
    ''' duplicates are removed afterwards.
    ''' </summary>
    Private Sub ComboMarkt_Read()
        Dim i As Int16
        With TabLebensmittel
            If .Rows.Count > 1 Then
                For i = 1 To CType(.Rows.Count - 1, Int16)
                    If .GetData(i, 4) <> "" Then            'Wenn spalte 5 für die Zeile nicht leer
                        cboMarkt.Items.Add(.GetData(i, 4))
                    End If
                Next
            End If
        End With
        cboMarkt.Items.Add("Markt")
        cboMarkt.Items.Add("Bäcker")
        cboMarkt.Items.Add("Metzger")
        ' This also copies the result into editorMrkt, so the cell editor offers the same shops as
        ' the filter box.
        DoppelEintragEntf()
    End Sub
    Private Sub ComboEinheit_Read()         'Die ComboBox wird über "cboEinheit.item" gefüllt. Werden diese Einträge auch im GRID dargestellt
        With TabLebensmittel                'muss diese Funktion nicht aufgerufen werden.
            If .Rows.Count > 1 Then
                For i As Int16 = 1 To CType(.Rows.Count - 1, Int16)
                    If .GetData(i, 2) <> "" Then            'Wenn spalte 3 für die Zeile nicht leer
                        cboEinheit.Items.Add(.GetData(i, 2))
                    End If
                Next
            End If
        End With
        With cboEinheit.Items
            .Add("Stck")
            .Add("Kg")
            .Add("Gramm")
            .Add("Pfund")
            .Add("Liter")
            .Add("Dose")
            .Add("Dosen")
            .Add("Flasche")
            .Add("Flaschen")
            .Add("Glas")
            .Add("Gläser")
            .Add("Packung")
            .Add("Tafel")
            .Add("Schachtel")
            .Add("Kasten")
            .Add("Becher")
        End With
        DoppEintrEntfEinh()
    End Sub


    Private Sub DoppEintrEntfEinh()         'Hier nochmal die Einträge aus Cbox Editor überprüfen auf doppelte einträge und diese werden entfernt.

        With cboEinheit.Items
            ' hole die Items in einem Array ab
            Dim arr(.Count - 1) As String
            ' The items are copied out and the list is rebuilt. The first occurrence of each item
            ' is kept and the order is preserved. Contains compares strings by case, so "kg" and
            ' "Kg" both stay.
            .CopyTo(arr, 0)
            ' Liste löschen
            .Clear()

            For n As Integer = 0 To arr.Length - 1
                ' nun nur die Items hinzufügen welche noch nicht vorhanden sind
                If Not .Contains(arr(n)) Then
                    .Add(arr(n))
                End If
            Next
        End With
        ' The editor list is cleared before it is refilled, so it mirrors cboEinheit exactly and
        ' never collects old entries.
        editorEinheit.Items.Clear()                                 'eliminate editor Cell_1 Datenkatase
        For i1 As Integer = 0 To cboEinheit.Items.Count - 1         'fill with Listbox .items
            editorEinheit.Items.Add(cboEinheit.Items.Item(i1))
        Next
    End Sub
    Private Sub DoppelEintragEntf()             'Überprüfen der Einträge doppelte werden entfernt
        With cboMarkt.Items
            Dim arr(.Count - 1) As String       ' hole die Items in einem Array ab
            .CopyTo(arr, 0)
            .Clear()                            ' Liste löschen
            For n As Integer = 0 To arr.Length - 1
                If Not .Contains(arr(n)) Then   ' nun nur die Items hinzufügen welche noch nicht vorhanden sind
                    .Add(arr(n))
                End If
            Next
        End With
        editorMrkt.Items.Clear()
        For i2 As Integer = 0 To cboMarkt.Items.Count - 1          'fill with Listbox .items
            editorMrkt.Items.Add(cboMarkt.Items.Item(i2))
        Next
    End Sub
    Private Sub cboMarkt_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMarkt.DropDownClosed
        ' Only SelectionChangeCommitted sets this flag, so closing the list without choosing
        ' leaves the filter as it is. The flag is cleared at once, so the next plain close does
        ' nothing.
        If AuswMarkt = False Then Exit Sub
        AuswMarkt = False
        Dim rowNummer As Int32 = 0                                 'Die Routine filtert die Zeilen im Grid nur für die Selektierte ComboBox.
        Dim ItemCode As String = ""
        Dim foundItemMarkt As Boolean

        ItemCode = cboMarkt.SelectedItem.ToString

        ' "Gruppenfilter" and an empty choice apply no filter, and row visibility stays as it was.
        If ItemCode = "Gruppenfilter" Or ItemCode = "" Then     'Hier nur das Grid Filtern nach der Auswahl im Cbox1
            Exit Sub
        Else
            foundItemMarkt = False
            ' Every data row is shown or hidden here, so nothing is left over from an earlier
            ' filter.
            For rowNummer = 1 To (TabLebensmittel.Rows.Count - 1)   'In der ComboBox gibt es Items, die in der Combo jedoch nicht im GRID vorhanden sind.
                If TabLebensmittel.GetData(rowNummer, 4) = ItemCode Then    'Anzeigen nur wenn vorhanden
                    TabLebensmittel.Rows(rowNummer).Visible = True             ' Zeile Anzeigen
                    foundItemMarkt = True
                Else
                    TabLebensmittel.Rows(rowNummer).Visible = False            'Zeilen verbergen
                End If
            Next
        End If
        ' If no row matches, all rows are shown again, so the grid never ends up empty. The fixed
        ' shop names can have no rows at all.
        If Not foundItemMarkt Then
            For rowNummer = 1 To (TabLebensmittel.Rows.Count - 1)   'In der ComboBox gibt es Items, die in der Combo jedoch nicht im GRID vorhanden sind.
                TabLebensmittel.Rows(rowNummer).Visible = True             ' Zeile Anzeigen
            Next
            MessageBox.Show("Keine Artikel mit Einkaufsort  [" & vbCrLf & ItemCode & "] gefunden.", "Filtern", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            TabLebensmittel.Styles.Alternate.BackColor = Color.White    'Der Hintergrund des Grid wird auf White zurück gesetzt.
            ' Deleting stays disabled while a shop filter is active. Only btnAlle enables it
            ' again.
            mnuDelArtikel.Enabled = False
        End If
        SummeAuswahl()
        SumCheckBoxFavoriten()
        SumCheckBoxAuswahl()
        btnAlle.Enabled = True

    End Sub

    Private Sub cboMarkt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMarkt.KeyPress
        ' Replacing each typed character with Chr(0) blocks typing, so a shop can only be picked
        ' from the list.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboMarkt_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles cboMarkt.SelectionChangeCommitted
        AuswMarkt = True
    End Sub
#End Region

#Region "Auswähler befüllen"
    Private Sub btnAlle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlle.Click  'Zeigt alle Listen an.
        For rowNummer = 1 To (TabLebensmittel.Rows.Count - 1)    'Sichtbar machen.
            If TabLebensmittel.Rows(rowNummer).Visible = False Then TabLebensmittel.Rows(rowNummer).Visible = True
        Next
        OptionFarbe()
        SummeAlle()
        SumCheckBoxFavoriten()
        SumCheckBoxAuswahl()
        mnuDelArtikel.Enabled = True

        ' Auswahl records the active view, and the disabled button marks it.
        Auswahl = "alle"
        btnAlle.Enabled = False
        btnFavoriten.Enabled = True
        btnOnlyAuswahl.Enabled = True
    End Sub

    Private Sub btnOnlyAuswahl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOnlyAuswahl.Click 'Zeigt die gewählten Artikel an
        Dim RowCurrent As Int32 = 0
        With TabLebensmittel
            For RowCurrent = 1 To .Rows.Count - 1
                ' An unticked or empty column 7 hides the row.
                If .GetData(RowCurrent, 7) = True Then
                    .Rows(RowCurrent).Visible = True
                Else
                    .Rows(RowCurrent).Visible = False
                End If
            Next
            .Styles.Alternate.BackColor = Color.White
        End With
        SummeAlle()
        SumCheckBoxFavoriten()
        SumCheckBoxAuswahl()
        Auswahl = "auswahl"
        btnAlle.Enabled = True
        btnFavoriten.Enabled = True
        btnOnlyAuswahl.Enabled = False
    End Sub
#End Region

#Region "Exportieren des Grids in eine Excel Datei."
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim FolderDialog As New System.Windows.Forms.FolderBrowserDialog  'Legt fest welchen Ordner (Folder) man mit welchem namen (Dialog) öffnen möchte. 
        With FolderDialog
            .Description = "Legen Sie einen Speicherort für den Export fest."
            .ShowNewFolderButton = True
            'Die Schaltfläche Neuen Ordner erstellen hinzufügen
            .RootFolder = System.Environment.SpecialFolder.MyComputer
            'Das Stammverzeichnis des Ordnerdialogs festlegen
        End With

        If FolderDialog.ShowDialog() = DialogResult.OK Then
            MessageBox.Show("Ihre Auswahl: " & FolderDialog.SelectedPath)
        Else
            FolderDialog.Dispose()
            Exit Sub
        End If
        FolderDialog.Dispose()

        Dim Verzeichnis As String = FolderDialog.SelectedPath                    'Pfad für Dok. zurückgeben 
        ' The backslash is added before the file name is appended. A drive root such as "C:\"
        ' already ends with one.
        If Not Verzeichnis.EndsWith("\") Then Verzeichnis &= "\"

        Dim Tabelle As String = "Einkaufszettel"
        ' The name holds only the unpadded day, month and year, so there is one file per day.
        Dim Datei As String = Verzeichnis & "Einkaufszettel " & Now.Day & " " & Now.Month & " " & Now.Year & ".xls"
        ' The alternate and frozen backgrounds are set to white before saving. OptionFarbe is
        ' called once the file is written.
        With TabLebensmittel.Styles
            .Alternate.BackColor = Color.White
            .Frozen.BackColor = Color.White
        End With

        ' An existing file of the same name is deleted first, so a second export on the same day
        ' replaces it. If the file is locked, the error is shown and nothing is exported.
        Try
            If My.Computer.FileSystem.FileExists(Datei) Then
                Kill(Datei)
            End If

            ' IncludeFixedCells writes the header row as well.
            TabLebensmittel.SaveExcel(Datei, Tabelle, FileFlags.IncludeFixedCells)
        Catch ex As Exception
            MessageBox.Show("Fehler beim Schreiben der Datei " & Datei & vbNewLine & ex.Message, "Einkaufszettel exportieren", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            OptionFarbe()
            Exit Sub
        End Try

        MessageBox.Show("Einkaufszettel wurde unter  " & Datei & " gespeichert.",
                    "Einkaufszettel exportieren",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Information,
                    MessageBoxDefaultButton.Button1)
        OptionFarbe()
        ' The path is quoted because the file name always contains spaces. /select opens the
        ' folder with the file highlighted.
        Process.Start("explorer", "/e,/select,""" & Datei & """")
    End Sub

#End Region

    Private Sub TabLebensmittel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabLebensmittel.MouseMove

        Dim ttext As String = ""
        With TabLebensmittel
            If .MouseCol = 8 Then
                ttext = "Auswahl Favoriten"
            ElseIf .MouseCol = 7 Then
                ttext = "Auswahl zum Einkauf"

            End If
            ' MouseMove fires constantly, so the tooltip is only set when its text changes.
            ' Columns other than 7 and 8 set it to empty.
            If ttext <> ToolTip1.GetToolTip(TabLebensmittel) Then
                ToolTip1.SetToolTip(TabLebensmittel, ttext)
            End If
        End With

    End Sub

    Private Sub TabLebensmittel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabLebensmittel.MouseUp
        ' The cursor follows the clicked cell, and the flag keeps AfterRowColChange from opening
        ' an editor for this move.
        NoRowColChange = True
        With TabLebensmittel            'Damit Select nicht blockt wenn man auf Checkbox klickt, Mouse up bewirkt Row und Col Selection

            .Row = .MouseRow
            .Col = .MouseCol

            ' A click in column 0 selects the whole row in ListBox mode instead of a cell.
            If .Col = 0 Then
                .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
                .Rows(.Row).Selected = True
                .RowSel = -1
            End If
        End With
        NoRowColChange = False
    End Sub

    Private Sub txtFind_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFind.GotFocus
        txtFind.SelectionStart = 0
        txtFind.SelectionLength = txtFind.TextLength
        ' Focusing the search box removes any filter and shows all rows. The handler does not use
        ' its arguments, so Nothing is passed.
        btnAlle_Click(Nothing, Nothing)
    End Sub

    Private Sub txtFind_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFind.KeyDown
        cmdFind.Text = "Suchen"
        wSuch = False
    End Sub

    Private Sub txtFind_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFind.MouseClick
        txtFind.SelectionStart = 0
        txtFind.SelectionLength = txtFind.TextLength
    End Sub

End Class

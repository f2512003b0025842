' Keeps the shopping-list form's window geometry and its item grid on disk. Load picks a data
' folder, makes it the current directory, restores the saved window size and position, copies a
' template item file into the folder if none is there, sets up the grid, then fills it and
' recomputes the totals. Grid edits recompute row and overall sums, feed new units and markets
' into their combo boxes, and save the grid when edEkz is set. Closing writes the geometry back,
' saves the grid unless NoSave is set, and then ends the application.
Imports Microsoft
Imports System.IO
Imports System.IO.Directory
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Util
Imports System.Math


Partial Public Class frmEinkaufszettel
    Inherits System.Windows.Forms.Form

    Private Sub frmEinkaufszettel_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' OnLoadNoWork is set True at the start of Load and cleared on each activation, so it
        ' stays True only until the form is first shown.
        OnLoadNoWork = False
    End Sub

    Private Sub frmEinkaufszettel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The geometry goes into the shared fields w, h, t, l, and Load reads them back in this
        ' same order: width, height, top, left.
        w = Me.Width
        h = Me.Height
        t = Me.Top
        l = Me.Left
        Dim pfadInfo As String = PfadUser
        If Not pfadInfo.EndsWith("\") Then
            pfadInfo &= "\"
        End If
        pfadInfo &= "EinkzSizeInfo.dat"

        If My.Computer.FileSystem.FileExists(pfadInfo) Then Kill(pfadInfo)
        fnr = FreeFile()
        Try
            FileSystem.FileOpen(fnr, pfadInfo, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)
            ' WriteLine puts the four values comma-separated on one line, which the four Input
            ' calls in Load read back one field at a time.
            WriteLine(fnr, w, h, t, l)
            FileSystem.FileClose(fnr)
        Catch ex As Exception
            ' A write error closes the handle and shows a message, but closing carries on.
            FileSystem.FileClose(fnr)
            MessageBox.Show("Fehler beim schreiben in EinkzSizeInfo.dat")
        End Try

        ' The End statement that follows stops the whole process at once, so this save is the last
        ' step before exit.
        If Not NoSave Then SaveGridEkz()
        End
    End Sub

    Private Sub frmEinkaufszettel_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F3 Then NeueZeile()
    End Sub

    Private Sub frmEinkaufszettel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        OnLoadNoWork = True
        'Drive feststellen auf welchem wir laufen
        pDrive = My.Application.Info.DirectoryPath
        pDrive = Links(pDrive, 3)

        'wenn Drivetype 2 dann haben wir kein Admin Recht
        lw = My.Computer.FileSystem.GetDriveInfo(pDrive).DriveType
        ' On a removable drive the data lives in a Daten folder beside the program, created
        ' further down.
        If lw = IO.DriveType.Removable Then
            PfadUser = My.Application.Info.DirectoryPath
            If Not PfadUser.EndsWith("\") Then PfadUser &= "\"
            PfadUser &= "Daten"
            If Not PfadUser.EndsWith("\") Then PfadUser &= "\"
        Else
            ' On any other drive type the data goes to Documents\LORDETRA-Einkaufszettel\Daten,
            ' creating each level in turn.
            PfadUser = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            If Not PfadUser.EndsWith("\") Then PfadUser &= "\"
            PfadUser &= "LORDETRA-Einkaufszettel"
            If Not IO.Directory.Exists(PfadUser) Then
                IO.Directory.CreateDirectory(PfadUser)
            End If

            If Not PfadUser.EndsWith("\") Then PfadUser &= "\"
            PfadUser &= "Daten"
            If Not IO.Directory.Exists(PfadUser) Then
                IO.Directory.CreateDirectory(PfadUser)
            End If
        End If
        Me.Text = PfadUser

        ' In the removable-drive branch the Daten folder has not been created yet, so this is
        ' where it is made.
        If Not IO.Directory.Exists(PfadUser) Then
            IO.Directory.CreateDirectory(PfadUser)
        End If
        If My.Computer.FileSystem.DirectoryExists(PfadUser) Then
            ' Relative file paths used later resolve against this folder.
            IO.Directory.SetCurrentDirectory(PfadUser)
        End If

        Dim pfadInfo As String = PfadUser
        If Not pfadInfo.EndsWith("\") Then
            pfadInfo &= "\"
        End If
        pfadInfo &= "EinkzSizeInfo.dat"

        Dim fn As Integer
        Dim scHeight As Integer
        Dim scWidth As Integer
        Try
            If My.Computer.FileSystem.FileExists(pfadInfo) Then
                fn = FreeFile()
                FileSystem.FileOpen(fn, pfadInfo, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
                FileSystem.Input(fn, w)
                FileSystem.Input(fn, h)
                FileSystem.Input(fn, t)
                FileSystem.Input(fn, l)
                FileSystem.FileClose(fn)
                scWidth = Screen.PrimaryScreen.Bounds.Width
                scHeight = Screen.PrimaryScreen.Bounds.Height
                ' Saved values are clamped before use: top 2000 on a 1080-pixel-high screen is
                ' over 1080-300=780 and becomes 0, and width 500 is raised to 800.
                If t < 0 Then t = 0
                If l < 0 Then l = 0
                If t > scHeight - 300 Then t = 0
                If l > scWidth - 300 Then l = 0
                If w < 800 Then w = 800
                If h < 600 Then h = 600
                Me.Width = w
                Me.Height = h
                Me.Top = t
                Me.Left = l
            End If
        Catch ex As Exception
            ' Any read error closes the handle and shows the message, and the form keeps its
            ' current size and position because the values are only applied after all four are
            ' read.
            FileSystem.FileClose(fn)
            MessageBox.Show("Fehler bei Erstellung von EinkzSizeInfo.dat")
        End Try

        pfadEKZ = PfadUser

        If Not IO.Directory.Exists(pfadEKZ) Then
            IO.Directory.CreateDirectory(pfadEKZ)
        End If
        If Not pfadEKZ.EndsWith("\") Then
            pfadEKZ &= "\"
        End If
        pfLebensm = pfadEKZ & "TabelleLebensmittel.dat"

        ' On first run the template item file beside the program is copied in; the overwrite flag
        ' never matters because this only runs when the target is missing.
        If Not My.Computer.FileSystem.FileExists(pfLebensm) Then
            Dim fp As String
            fp = My.Application.Info.DirectoryPath
            If Not fp.EndsWith("\") Then fp &= "\"
            fp &= "TabelleLebensmittel.dat"
            If My.Computer.FileSystem.FileExists(fp) Then
                File.Copy(fp, pfLebensm, True)
            End If
        End If

        ' The columns, editors and types must be set up before LoadGrid fills the grid.
        TabLebensmittelEinrichten()

        'ein Zeile mit Datum Uhrzeit
        btnNewRow_Click(Nothing, Nothing)
        If System.IO.File.Exists(pfLebensm) Then
            ' Tab-separated Unicode text is the same format SaveGridEkz writes, so the file
            ' round-trips, including hidden column 9.
            TabLebensmittel.LoadGrid(pfLebensm, FileFormatEnum.TextTab, FileFlags.None, System.Text.Encoding.Unicode)
            SummeAlle()
            SumCheckBoxFavoriten()
            SumCheckBoxAuswahl()
            TabLebensmittel.AutoSearch = AutoSearchEnum.None
        End If
        ComboEinheit_Read()
        ComboMarkt_Read()
        LadeCboFavoriten()
        FontAnpassen(Me, True)

    End Sub


    ''' <summary>
    ''' Sets up ten columns, with quantity, unit, item, market, price and row total in 1 to 6, the
    ''' two checkboxes in 7 and 8, and a hidden order number in 9. Sorting ascending on column 9
    ''' restores the row order saved by AfterDragRow.
    ''' </summary>
    Private Sub TabLebensmittelEinrichten()
        With TabLebensmittel
            .Cols.Count = 10
            .KeyActionTab = KeyActionEnum.MoveAcross
            .BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
            .FocusRect = FocusRectEnum.Light
            .Styles.Alternate.BackColor = Color.Lavender
            .SelectionMode = SelectionModeEnum.Cell
            .HighLight = HighLightEnum.Always
            .Cols(9).Visible = False            'Reinfolge speichern
            .AllowDragging = AllowDraggingEnum.Rows

            .Cols(1).DataType = GetType(Single)                     'Menge
            .Cols(2).DataType = GetType(String)                     'Einheit
            .Cols(3).DataType = GetType(String)                     'Artikel
            .Cols(4).DataType = GetType(String)                     'Markt
            .Cols(5).DataType = GetType(Decimal)                    'Preis
            .Cols(5).Format = "#,##0.00"
            .Cols(5).TextAlign = TextAlignEnum.RightCenter
            .Cols(6).DataType = GetType(Decimal)                    'Summe Preis
            .Cols(6).Format = "#,##0.00"
            .Cols(6).AllowEditing = False
            .Cols(6).StyleDisplay.BackColor = Color.GhostWhite      'und Farbe

            .Cols(7).TextAlign = TextAlignEnum.RightCenter          'Checkbox Auswahl
            .Cols(7).DataType = GetType(Boolean)

            .Cols(8).TextAlign = TextAlignEnum.RightCenter          'Checkbox Favoriten
            .Cols(8).DataType = GetType(Boolean)

            .Cols(2).Editor = Me.editorEinheit                      'Eigener Editor für die Einheiten
            Me.editorEinheit.AutoCompleteMode = AutoCompleteMode.Append
            Me.editorEinheit.AutoCompleteSource = AutoCompleteSource.ListItems

            .Cols(4).Editor = Me.editorMrkt                         'Eigener Editor für die Märkte
            Me.editorMrkt.AutoCompleteMode = AutoCompleteMode.Append
            Me.editorMrkt.AutoCompleteSource = AutoCompleteSource.ListItems
            Me.editorMrkt.Sorted = True

            editorTxt.BorderStyle = BorderStyle.None                ' Eigener Editor für Menge, Artikel und Preis
            Me.TabLebensmittel.Cols(1).Editor = Me.editorTxt
            Me.TabLebensmittel.Cols(3).Editor = Me.editorTxt
            Me.TabLebensmittel.Cols(5).Editor = Me.editorTxt

            .AutoSizeCols(1, 9, 0)                                 ' Spaltenbreite anpassen
            ' OptionFarbe runs after the defaults above, so its colour choice replaces the
            ' Lavender set earlier.
            OptionFarbe()
            SpaltenBreiteAnpassen()
            .Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, 9)
        End With
    End Sub

    ''' <summary>
    ''' Loads the options, then picks the alternate row colour from ekzFarbe 1 to 4; any other value
    ''' leaves the existing colour in place.
    ''' </summary>
    Private Sub OptionFarbe()

        LadeOptionenEkz()

        Select Case ekzFarbe
            Case Is = 1
                With TabLebensmittel
                    .Styles.Alternate.BackColor = Color.Lavender
                    .BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
                End With
            Case Is = 2
                With TabLebensmittel
                    .Styles.Alternate.BackColor = Color.LightYellow
                    .BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
                End With
            Case Is = 3
                With TabLebensmittel
                    .Styles.Alternate.BackColor = Color.MintCream
                    .BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
                End With
            Case Is = 4
                With TabLebensmittel
                    .Styles.Alternate.BackColor = Color.White
                    .BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.XpThemes
                End With
        End Select
    End Sub

    ''' <summary>
    ''' After a manual drag, column 9 is renumbered 1..n from the current row order so the next
    ''' load's sort reproduces it. This is skipped while chkAlphabet is checked, which leaves the
    ''' stored order unchanged.
    ''' </summary>
    Private Sub TabLebensmittel_AfterDragRow(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.DragRowColEventArgs) Handles TabLebensmittel.AfterDragRow

        If chkAlphabet.Checked Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        For i As Int16 = 1 To TabLebensmittel.Rows.Count - 1
            TabLebensmittel.Item(i, 9) = i
        Next
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Recalculates and bookkeeps after each cell edit, chosen by the edited column. Any conversion
    ''' or other exception ends in the catch and is shown as a message box.
    ''' </summary>
    Private Sub TabLebensmittel_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles TabLebensmittel.AfterEdit

        'Summenberechnung pro Zeile im AfterEdit
        Dim r As Integer
        Dim c As Integer
        r = e.Row
        c = e.Col
        Dim summ As Decimal = 0

        Try
            With TabLebensmittel
                Dim Preis As Decimal = CType(.GetData(r, 5), Decimal)
                Dim Menge As Single = CType(.GetData(r, 1), Single)
                ' A quantity of 0 is written back as 1 and used as 1, so a price of 2.50 with
                ' quantity 0 gives a row total of 2.50.
                If Menge = 0 Then
                    .SetData(r, 1, 1)
                    Menge = 1
                End If

                ' Editing quantity (1) or price (5) sets column 6 to quantity times price, for
                ' example 3 × 1.20 = 3.60, then refreshes the overall and checkbox sums.
                Select Case c
                    Case Is = 1
                        summ = CType(Menge * Preis, Decimal)
                        .SetData(r, 6, summ)                          'Summe pro Reihe
                        SummeAlle()
                        SumCheckBoxFavoriten()
                        SumCheckBoxAuswahl()
                    Case Is = 2
                        Dim txt2 As String = .GetData(r, c)
                        ' A non-empty unit is added to cboEinheit and DoppEintrEntfEinh is then
                        ' run on that list.
                        If txt2 <> "" Then cboEinheit.Items.Add(txt2)
                        DoppEintrEntfEinh()

                    Case Is = 5
                        summ = CType(Menge * Preis, Decimal)
                        .SetData(r, 6, summ)                          'Summe pro Reihe
                        SummeAlle()
                        SumCheckBoxFavoriten()
                        SumCheckBoxAuswahl()
                    Case Is = 4

                        Dim txt4 As String = .GetData(r, c)
                        ' A non-empty market is added to cboMarkt, followed by DoppelEintragEntf.
                        If txt4 <> "" Then cboMarkt.Items.Add(txt4)
                        DoppelEintragEntf()

                    ' Ticking a checkbox only changes its own column's sum, so the row total is
                    ' not recalculated.
                    Case Is = 7
                        SumCheckBoxAuswahl()
                    Case Is = 8
                        SumCheckBoxFavoriten()
                End Select

                ' With edEkz set, the grid is saved after every edit; otherwise saving happens
                ' only on closing.
                If edEkz Then SaveGridEkz()

            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the whole grid, hidden column 9 included, to pfLebensm in the tab-separated Unicode
    ''' format that Load reads.
    ''' </summary>
    Private Sub SaveGridEkz()
        TabLebensmittel.SaveGrid(pfLebensm, FileFormatEnum.TextTab, FileFlags.None, System.Text.Encoding.Unicode)
    End Sub

End Class

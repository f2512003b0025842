' Shows a per-100-gram calorie table and totals a recipe's calories from the gram amounts the user
' types. On load the form takes the main recipe form's bounds, fills the cal array, copies it into
' the grid's first two columns and hides each row whose food name is not found in the main form's
' ingredient text. Editing a cell recomputes that row's kcal, then the totals, the per-100-gram
' figure and the per-portion figure; the per-portion figure divides by xPo, which only the load
' step sets. The search box stays disabled until a show-all button has made every row visible.
Imports C1.Win.C1FlexGrid
Imports System.Text.RegularExpressions
Public Class frmTabelleKalorien
    ''' <summary>
    ''' Row i holds a food name in column 0 and its kcal per 100 g in column 1, both as strings;
    ''' LadeVariablen fills indices 1 to 127, which map one to one onto grid rows 1 to 127.
    ''' </summary>
    Public cal(128, 2) As String
    ''' <summary>
    ''' Portion count from the main form, set only when that count is above 1; AfterEdit divides the
    ''' kcal sum by it.
    ''' </summary>
    Private xPo As Integer
    ''' <summary>
    ''' Kcal per 100 g of the whole weighed mix, recomputed after each edit.
    ''' </summary>
    Private calje100 As Integer

    Private Sub frmTabelleKalorien_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form opens over the main recipe form with the same size and position.
        Me.Height = frmKochrezepte.Height
        Me.Width = frmKochrezepte.Width
        Me.Top = frmKochrezepte.Top
        Me.Left = frmKochrezepte.Left

        ' The table must be filled before the loop below copies it into the grid.
        LadeVariablen()

        With grdTabelle
            ' Row 0 is the header, so 128 rows give data rows 1 to 127, one per cal entry; columns
            ' 2 and 3 start empty and are filled by gram input and AfterEdit.
            .Rows.Count = 128
            .HighLight = HighLightEnum.Always
            .KeyActionTab = KeyActionEnum.MoveDown
            .KeyActionEnter = KeyActionEnum.MoveDown
            .FocusRect = FocusRectEnum.Light

            For irows As Integer = 1 To 127
                .SetData(irows, 0, cal(irows, 0))
                .SetData(irows, 1, cal(irows, 1))
            Next

            .ExtendLastCol = True
        End With

        ' The portion count is read as a number with Val: an empty or wordy text gives no
        ' per-portion figure.
        If Val(frmKochrezepte.txtPortionen.Text) > 1 Then
            txtKcalJePortion.Visible = True
            lblKcalJePortion.Visible = True
            ' Val reads only the leading number, so "4 Personen" gives 4.
            xPo = Val(frmKochrezepte.txtPortionen.Text)
        Else
            txtKcalJePortion.Visible = False
            lblKcalJePortion.Visible = False
        End If

        ' Search stays off while the grid is filtered to the recipe's ingredients; cmdAlle turns
        ' it on.
        txtSuchen.Enabled = False
        txtZutaten.Text = frmKochrezepte.txTextZutaten.Text
        Dim sBuild As New Text.StringBuilder
        Dim sline As String

        ' Blank and whitespace-only lines are dropped so the copy lists one ingredient per line;
        ' the filter below still searches the main form's own text, not this copy.
        For Each sline In txtZutaten.Lines
            If sline.Trim.Length > 0 Then
                sBuild.AppendLine(sline)
            End If
        Next
        txtZutaten.Text = sBuild.ToString

        ' Must run after the grid rows are filled, because it reads the food names back from
        ' column 0.
        ZutatenHolen()

        lblMeldung.Text = "In Spalte [Eingabe Gramm] geben Sie ein, wieviel Gramm Sie von den Zutaten benötigen." & vbCrLf & "Bestätigen Sie Ihre Eingaben mit [ENTER]"
    End Sub

    Friend Sub LadeVariablen()
        cal(1, 0) = "Ananas" : cal(1, 1) = 95
        cal(2, 0) = "Äpfel" : cal(2, 1) = 50
        cal(3, 0) = "Apfelsinen" : cal(3, 1) = 44
        cal(4, 0) = "Aprikosen" : cal(4, 1) = 47
        cal(5, 0) = "Artischocken" : cal(5, 1) = 49
        cal(6, 0) = "Auberginen" : cal(6, 1) = 21
        cal(7, 0) = "Avocados" : cal(7, 1) = 223
        cal(8, 0) = "Bambussprossen" : cal(8, 1) = 33
        cal(9, 0) = "Bananen" : cal(9, 1) = 81
        cal(10, 0) = "Barsch" : cal(10, 1) = 81
        cal(11, 0) = "Birnen" : cal(11, 1) = 46
        cal(12, 0) = "Blumenkohl" : cal(12, 1) = 23
        cal(13, 0) = "Bohnen" : cal(13, 1) = 27
        cal(14, 0) = "Broccoli" : cal(14, 1) = 24
        cal(15, 0) = "Brombeeren" : cal(15, 1) = 49
        cal(16, 0) = "Butter" : cal(16, 1) = 754
        cal(17, 0) = "Champignons" : cal(17, 1) = 15
        cal(18, 0) = "Chicorée" : cal(18, 1) = 11
        cal(19, 0) = "Distelöl" : cal(19, 1) = 899
        cal(20, 0) = "Erbsen" : cal(20, 1) = 56
        cal(21, 0) = "Erdbeeren" : cal(21, 1) = 33
        cal(22, 0) = "Erdnüsse" : cal(22, 1) = 586
        cal(23, 0) = "Feldsalat" : cal(23, 1) = 12
        cal(24, 0) = "Forelle" : cal(24, 1) = 102
        cal(25, 0) = "Fritten" : cal(25, 1) = 264
        cal(26, 0) = "Gerste" : cal(26, 1) = 350
        cal(27, 0) = "Grünkohl" : cal(27, 1) = 28
        cal(28, 0) = "Gurken" : cal(28, 1) = 13
        cal(29, 0) = "Hackfleisch" : cal(29, 1) = 216
        cal(30, 0) = "Haferflocken" : cal(30, 1) = 363
        cal(31, 0) = "Hagebutten" : cal(31, 1) = 92
        cal(32, 0) = "Heidelbeeren" : cal(32, 1) = 87
        cal(33, 0) = "Heilbutt" : cal(33, 1) = 101
        cal(34, 0) = "Hering" : cal(34, 1) = 210
        cal(35, 0) = "Himbeeren" : cal(35, 1) = 32
        cal(36, 0) = "Honig" : cal(36, 1) = 325
        cal(37, 0) = "Hummer" : cal(37, 1) = 81
        cal(38, 0) = "Johannisbeeren" : cal(38, 1) = 38
        cal(39, 0) = "Kabeljau" : cal(39, 1) = 73
        cal(40, 0) = "Kakaopulver" : cal(40, 1) = 272
        cal(41, 0) = "Kalbfleisch" : cal(41, 1) = 95
        cal(42, 0) = "Karotten" : cal(42, 1) = 27
        cal(43, 0) = "Karpfen" : cal(43, 1) = 115
        cal(44, 0) = "Kartoffeln" : cal(44, 1) = 70
        cal(45, 0) = "Kiwis" : cal(45, 1) = 50
        cal(46, 0) = "Kohlrabi" : cal(46, 1) = 25
        cal(47, 0) = "Kokosnuss" : cal(47, 1) = 342
        cal(48, 0) = "Kopfsalat" : cal(48, 1) = 10
        cal(49, 0) = "Krabben" : cal(49, 1) = 92
        cal(50, 0) = "Kürbis" : cal(50, 1) = 25
        cal(51, 0) = "Lachs" : cal(51, 1) = 170
        cal(52, 0) = "Lauch" : cal(52, 1) = 24
        cal(53, 0) = "Mais" : cal(53, 1) = 110
        cal(54, 0) = "Mandarinen" : cal(54, 1) = 45
        cal(55, 0) = "Mandeln" : cal(55, 1) = 599
        cal(56, 0) = "Margarine" : cal(56, 1) = 722
        cal(57, 0) = "Marmelade" : cal(57, 1) = 266
        cal(58, 0) = "Mayonnaise" : cal(58, 1) = 727
        cal(59, 0) = "Meerrettich" : cal(59, 1) = 61
        cal(60, 0) = "Mehl" : cal(60, 1) = 339
        cal(61, 0) = "Melonen" : cal(61, 1) = 25
        cal(62, 0) = "Möhren" : cal(62, 1) = 27
        cal(63, 0) = "Nektarinen" : cal(63, 1) = 53
        cal(64, 0) = "Olivenöl" : cal(64, 1) = 899
        cal(65, 0) = "Paprika" : cal(65, 1) = 20
        cal(66, 0) = "Pfifferlinge" : cal(66, 1) = 23
        cal(67, 0) = "Pfirsiche" : cal(67, 1) = 39
        cal(68, 0) = "Pflaumen" : cal(68, 1) = 51
        cal(69, 0) = "Pizzateig" : cal(69, 1) = 258
        cal(70, 0) = "Radieschen" : cal(70, 1) = 13
        cal(71, 0) = "Reis" : cal(71, 1) = 106
        cal(72, 0) = "Rettich" : cal(72, 1) = 10
        cal(73, 0) = "Rhabarber" : cal(73, 1) = 11
        cal(74, 0) = "Rindfleisch" : cal(74, 1) = 223
        cal(75, 0) = "Rosenkohl" : cal(75, 1) = 30
        cal(76, 0) = "Rosinen" : cal(76, 1) = 267
        cal(77, 0) = "Rotbarsch" : cal(77, 1) = 105
        cal(78, 0) = "Rotkohl" : cal(78, 1) = 21
        cal(79, 0) = "Rotwein" : cal(79, 1) = 64
        cal(80, 0) = "Sahne" : cal(80, 1) = 309
        cal(81, 0) = "Sauerkraut" : cal(81, 1) = 16
        cal(82, 0) = "Schellfisch" : cal(82, 1) = 73
        cal(83, 0) = "Schlagsahne" : cal(83, 1) = 309
        cal(84, 0) = "Schnitzel" : cal(84, 1) = 156
        cal(85, 0) = "Schokolade" : cal(85, 1) = 526
        cal(86, 0) = "Scholle" : cal(86, 1) = 76
        cal(87, 0) = "Schweinefleisch" : cal(87, 1) = 274
        cal(88, 0) = "Seezunge" : cal(88, 1) = 83
        cal(89, 0) = "Sellerie" : cal(89, 1) = 22
        cal(90, 0) = "Sonnenblumenöl" : cal(90, 1) = 898
        cal(91, 0) = "Spaghetti" : cal(91, 1) = 362
        cal(92, 0) = "Spargel" : cal(92, 1) = 13
        cal(93, 0) = "Spinat" : cal(93, 1) = 12
        cal(94, 0) = "Stachelbeeren" : cal(94, 1) = 47
        cal(95, 0) = "Thunfisch" : cal(95, 1) = 283
        cal(96, 0) = "Tintenfisch" : cal(96, 1) = 68
        cal(97, 0) = "Tomaten" : cal(97, 1) = 17
        cal(98, 0) = "Tomatenmark" : cal(98, 1) = 50
        cal(99, 0) = "Trinkmilch" : cal(99, 1) = 64
        cal(100, 0) = "Weintrauben" : cal(100, 1) = 73
        cal(101, 0) = "Weißkohl" : cal(101, 1) = 22
        cal(102, 0) = "Weißwein" : cal(102, 1) = 68
        cal(103, 0) = "Weizenmehl" : cal(103, 1) = 339
        cal(104, 0) = "Zander" : cal(104, 1) = 83
        cal(105, 0) = "Zitronen" : cal(105, 1) = 40
        cal(106, 0) = "Zucker" : cal(106, 1) = 400
        cal(107, 0) = "Zwiebeln" : cal(107, 1) = 33
        cal(108, 0) = "Huhn" : cal(108, 1) = 166
        cal(109, 0) = "Geflügel" : cal(109, 1) = 166
        cal(110, 0) = "Pute" : cal(110, 1) = 216
        cal(111, 0) = "Poularde" : cal(111, 1) = 240
        cal(112, 0) = "Putenbrust" : cal(112, 1) = 107
        cal(113, 0) = "Brathähnchen" : cal(113, 1) = 166
        cal(114, 0) = "Ente" : cal(114, 1) = 225
        cal(115, 0) = "Gans" : cal(115, 1) = 279
        cal(116, 0) = "Hähnchen" : cal(116, 1) = 166
        cal(117, 0) = "Hühnerbrust" : cal(117, 1) = 166
        cal(118, 0) = "Broccoli" : cal(118, 1) = 113
        cal(119, 0) = "Gänsebraten" : cal(119, 1) = 279
        cal(120, 0) = "Suppenhuhn" : cal(120, 1) = 257
        cal(121, 0) = "Ei" : cal(121, 1) = 154
        cal(122, 0) = "Eier" : cal(122, 1) = 154
        cal(123, 0) = "Lamm" : cal(123, 1) = 270
        cal(124, 0) = "Kaninchen" : cal(124, 1) = 148
        cal(125, 0) = "Pferdefleisch" : cal(125, 1) = 115
        cal(126, 0) = "Ziege" : cal(126, 1) = 149
        cal(127, 0) = "Brokkoli" : cal(127, 1) = 113

    End Sub

    ''' <summary>
    ''' Hides each grid row whose food name is not found in the main form's ingredient text and
    ''' counts the rows left visible. Find returns -1 for a miss; a name inside a longer word also
    ''' counts as a hit, so "Ei" keeps its row when the text names "Eier" or "Reis". Foods listed
    ''' twice, such as Broccoli, show in both rows. If no name matches at all, every row is made
    ''' visible again, so the table is never left empty.
    ''' </summary>
    Private Sub ZutatenHolen()
        Dim i, idx, iFound As Integer

        idx = 0
        iFound = 0

        For i = 1 To grdTabelle.Rows.Count - 1
            Dim sCheck As String = grdTabelle.GetData(i, 0)

            ' Rows with no name are neither hidden nor counted.
            If Not sCheck Is Nothing Then
                idx = frmKochrezepte.txTextZutaten.Find(sCheck, 0, 16) ' case insensitive

                If idx = -1 Then
                    grdTabelle.Rows(i).Visible = False
                Else
                    grdTabelle.Rows(i).Visible = True
                    iFound = iFound + 1
                End If
            End If
        Next

        If iFound = 0 Then
            MessageBox.Show("Keine gespeicherten Kalorien - Werte zu den Zutaten gefunden")

            For i = 1 To grdTabelle.Rows.Count - 1
                grdTabelle.Rows(i).Visible = True
            Next
        End If

    End Sub
    ''' <summary>
    ''' Splits text into runs of word characters (letters, digits, underscore), dropping spaces and
    ''' punctuation; "200 g Mehl, gesiebt" gives 200, g, Mehl and gesiebt. Empty text gives an empty
    ''' list.
    ''' </summary>
    Public Function GetStringWords(ByVal Text As String) As List(Of String)
        Dim mMatch As Match

        Dim lstWords As New List(Of String)
        For Each mMatch In Regex.Matches(Text, "\w{1,}")
            lstWords.Add(mMatch.ToString)
        Next
        Return lstWords
    End Function

    ''' <summary>
    ''' Recomputes the edited row's kcal and all totals after any cell edit. The row's kcal is kcal
    ''' per 100 g divided by 100, times grams, rounded into an Integer: 339 kcal/100 g with 250 g
    ''' gives 847.5, stored as 848.
    ''' </summary>
    Private Sub grdTabelle_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grdTabelle.AfterEdit

        Dim iKcalJe100g, iGramm, iBerechnet, isumKcal, isumGramm As Integer

        With grdTabelle
            ' Both cells are converted to Integer on assignment; an empty grams cell comes back as
            ' Nothing and counts as 0.
            iKcalJe100g = .GetData(e.Row, 1)
            iGramm = .GetData(e.Row, 2)
            iBerechnet = iKcalJe100g / 100 * iGramm
            .SetData(e.Row, 3, iBerechnet)

            ' The sums run over every data row, column 2 for grams and column 3 for kcal.
            isumGramm = .Aggregate(C1.Win.C1FlexGrid.AggregateEnum.Sum, 1, 2, (.Rows.Count - 1), 2) ' iSpalte = 2
            isumKcal = .Aggregate(C1.Win.C1FlexGrid.AggregateEnum.Sum, 1, 3, (.Rows.Count - 1), 3) ' iSpalte = 3
            If isumGramm <> 0 Then
                ' Example: 848 kcal over 250 g gives 339.2, stored as 339; the zero check keeps an
                ' all-empty grams column from dividing by zero.
                calje100 = (isumKcal / isumGramm) * 100   ' in Gramm umrechnen
            Else
                calje100 = 0
            End If
            txtSumKcal.Text = isumKcal
            txtBerechnet.Text = txtSumKcal.Text & " kcal"
            txtBerechnet100g.Text = calje100 & " kcal/100g"
            ' Int truncates: 848 kcal over 4 portions gives 212. The box showing it is hidden when
            ' the portion count is 1 or less.
            txtKcalJePortion.Text = Int(isumKcal / xPo)
            WertKcal = calje100   '  für die Übernahme in das Hauptformular  
        End With
    End Sub

    ''' <summary>
    ''' Undoes the ingredient filter by showing every row, shades alternate rows and enables the
    ''' search box; the button then disables itself.
    ''' </summary>
    Private Sub cmdAlle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlle.Click
        Dim ir As Integer
        For ir = 1 To grdTabelle.Rows.Count - 1
            grdTabelle.Rows(ir).Visible = True
        Next ir
        grdTabelle.Styles.Alternate.BackColor = Color.LightYellow
        cmdAlle.Enabled = False
        txtSuchen.Enabled = True
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub


    Private Sub cmdAlle2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlle2.Click
        ' Passing Nothing works because cmdAlle_Click never reads sender or e; the shared handler
        ' also disables cmdAlle, so both buttons end up disabled.
        cmdAlle_Click(Nothing, Nothing)
        cmdAlle2.Enabled = False
    End Sub

    Private Sub grdTabelle_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles grdTabelle.AfterRowColChange
        Dim iRow As Integer = -1
        Dim iCol As Integer = -1

        With grdTabelle

            iRow = .Row
            iCol = .Col

            If iCol = 11 Then Exit Sub
            If iCol = 12 Then Exit Sub

            ' Entering the grams column on a data row opens the cell editor at once, so amounts
            ' can be typed row after row; Tab and Enter move down, as set in Load.
            If iRow > 0 And iCol = 2 Then
                .Select(iRow, iCol)
                .StartEditing(iRow, iCol)
            End If
        End With

    End Sub

    Private Sub txtSuchen_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSuchen.GotFocus
        ' Selecting all text on focus and on click lets a new search term replace the old one.
        txtSuchen.SelectionStart = 0
        txtSuchen.SelectionLength = txtSuchen.TextLength
    End Sub

    Private Sub txtSuchen_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSuchen.MouseClick
        txtSuchen.SelectionStart = 0
        txtSuchen.SelectionLength = txtSuchen.TextLength
    End Sub

    Private Sub txtSuchen_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSuchen.TextChanged
        ' Changes are ignored while search is disabled, that is, before cmdAlle has shown all
        ' rows.
        If txtSuchen.Enabled = False Then Exit Sub

        Dim iRowZeigen As Integer

        ' Looks in column 0 from row 1 for a case-insensitive partial match without wrapping;
        ' FindRow returns -1 when nothing matches, so only a hit moves the grid.
        iRowZeigen = grdTabelle.FindRow(txtSuchen.Text, 1, 0, False, False, False)

        If iRowZeigen > 0 Then
            ' The hit becomes both the top visible row and the selected row.
            grdTabelle.TopRow = iRowZeigen
            grdTabelle.Row = iRowZeigen
            grdTabelle.RowSel = iRowZeigen
        End If
    End Sub
End Class

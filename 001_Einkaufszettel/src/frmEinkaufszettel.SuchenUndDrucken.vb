' Event handlers of the shopping-list form, all working on the TabLebensmittel grid. They search
' column 3 with a continue mode, filter rows by the favourite flag in column 8 or the shopping
' place in column 4, scale the grid font on resize and stretch column 3 to fill the width, print
' the all, selection and favourites views, and load and save the colour option file. The string
' Auswahl names the current view ("alle", "auswahl" or "favoriten"). The print handlers save it,
' switch views by calling the matching button handler, and restore it at the end. NoRowColChange
' is raised while search and printing move rows or the selection.
Imports System
Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid








Partial Public Class frmEinkaufszettel
    Inherits System.Windows.Forms.Form

#Region "Suchen"

    ''' <summary>
    ''' Finds the first row from the start row onward whose column 3 contains txtFind.Text, ignoring
    ''' case because of CompareMethod.Text. The first click starts at row 1, below the header row.
    ''' After a hit, wSuch and LastRow make later clicks resume on the row after it.
    ''' </summary>
    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click

        Dim a As Integer
        Dim r As Integer
        Dim b As String = ""
        a = -1
        NoRowColChange = True

        With TabLebensmittel

            If wSuch = True Then
                ' When there is no hit, the For loop leaves r at .Rows.Count, so nothing is
                ' selected and LastRow is not changed. If LastRow is already past the end, the
                ' loop does not run at all and r equals LastRow.
                For r = LastRow To .Rows.Count - 1
                    b = CStr(.GetData(r, 3))
                    a = InStr(1, b, txtFind.Text, CompareMethod.Text)
                    If a > 0 Then Exit For
                    If r >= .Rows.Count Then
                        Exit Sub
                    End If

                Next
            Else
                For r = 1 To (.Rows.Count - 1)
                    b = CStr(.GetData(r, 3))
                    a = InStr(1, b, txtFind.Text, CompareMethod.Text)
                    If a > 0 Then Exit For
                Next
            End If

            ' A hit in row 0 only occurs when LastRow is 0 in continue mode, and it is not
            ' selected.
            If r = 0 Then

            ElseIf r < .Rows.Count Then
                .TopRow = r
                .Row = r
                .RowSel = r
            End If

            ' Example with 10 rows and a hit in row 4: LastRow becomes 5, the next search starts
            ' at row 5, and the button switches to "Weitersuchen".
            If r < .Rows.Count Then
                LastRow = r + 1
                ' When the hit is the last row, this returns before wSuch and the button text
                ' are updated; NoRowColChange is reset first.
                If LastRow >= .Rows.Count Then
                    NoRowColChange = False
                    Exit Sub
                End If
                wSuch = True

            End If
        End With
        cmdFind.Text = "Weitersuchen"
        NoRowColChange = False
    End Sub

#End Region

#Region "neuen Artikel eingeben"


    Private Sub btnArtikelEingeben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArtikelEingeben.Click
        NeueZeile()
    End Sub


#End Region

#Region "nur Favoriten"

    ''' <summary>
    ''' Shows only the rows whose column 8 is True and hides all others. It then recalculates the
    ''' totals and records the favourites view. Its own button is disabled so the filter is not
    ''' applied twice, while the other two view buttons are enabled.
    ''' </summary>
    Private Sub btnFavoriten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFavoriten.Click
        Dim r As Integer = 0

        With TabLebensmittel
            For r = 1 To (.Rows.Count - 1)
                If .GetData(r, 8) = True Then

                    .Rows(r).Visible = True

                Else
                    .Rows(r).Visible = False

                End If

            Next
            ' Alternate-row colouring is turned off because, with hidden rows, the stripes would
            ' no longer alternate visibly.
            .Styles.Alternate.BackColor = Color.White
        End With
        SummeAlle()

        SumCheckBoxFavoriten()

        SumCheckBoxAuswahl()
        Auswahl = "favoriten"
        btnAlle.Enabled = True
        btnFavoriten.Enabled = False
        btnOnlyAuswahl.Enabled = True
    End Sub


#End Region

#Region "Schrift anpassen"

    ''' <summary>
    ''' Both stored sizes are divisors in FontAnpassen, so nothing is scaled until they are set.
    ''' </summary>
    Private Sub frmEinkaufszettel_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If AlteBreite = 0 Then Exit Sub
        If AlteHoehe = 0 Then Exit Sub
        FontAnpassen(Me)
    End Sub


    ''' <summary>
    ''' The font size is 9 times the smaller of the width and height growth. Example: stored size
    ''' 800x600, form 1200x700: the factors are 1.5 and about 1.167, so SizeFaktor is about 1.167
    ''' and the font is 10.5 pt.
    ''' </summary>
    Private Sub FontAnpassen(ByVal oContainer As Object, Optional ByVal bSubContainerAlso As Boolean = True)

        Const SourceFontSize As Single = 9
        Dim FaktorW As Single
        Dim FaktorH As Single


        FaktorW = Me.Width / AlteBreite
        FaktorH = Me.Height / AlteHoehe

        If FaktorW <= FaktorH Then
            SizeFaktor = FaktorW
        Else
            SizeFaktor = FaktorH
        End If
        ' If the computed size is not a valid font size, the Font constructor throws, and the
        ' error is shown instead of being raised.
        Try
            TabLebensmittel.Font = New Font(TabLebensmittel.Font.Name, SourceFontSize * SizeFaktor, FontStyle.Regular)
        Catch ex As Exception
            MessageBox.Show("Fehler, " & vbNewLine & ex.Message)
        End Try
        ' The column widths are fitted again because the text width changes with the font.
        SpaltenBreiteAnpassen()

    End Sub




#End Region

#Region "Drucken"
    ''' <summary>
    ''' Prints every row. It switches to the "alle" view if needed, sorts by shopping place, whitens
    ''' the styles for paper, shows the preview and print dialogs, and then restores the saved view
    ''' by calling its button handler again.
    ''' </summary>
    Private Sub btnPrintAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintAll.Click
        Dim alteauswahl As String = Auswahl

        NoRowColChange = True

        With TabLebensmittel
            If Auswahl <> "alle" Then


                btnAlle_Click(Nothing, Nothing)

            End If


            ' Column 0 is hidden only for the printout and shown again after PrintGrid returns.
            .Cols(0).Visible = False
            TabLebensmittel.Sort(SortFlags.Ascending, 4)
            ' Both sort checkboxes are cleared because the grid is now sorted by column 4, not by
            ' the order either box stands for.
            chkAlphabet.Checked = False
            chkEinkaufsort.Checked = False
            Dim pdl As PrintDocument = .PrintParameters.PrintDocument
            .Styles.Fixed.BackColor = Color.White
            .BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
            .Styles.Alternate.BackColor = Color.White

            .Cols(6).StyleDisplay.BackColor = Color.White

            Dim psp As PageSettings = pdl.DefaultPageSettings
            ' PageSettings margins are in hundredths of an inch, so 200 gives two-inch left and
            ' top margins.
            psp.Margins.Left = 200
            psp.Margins.Top = 200
            .Font = New Font(.Font.Name, 11, FontStyle.Regular)
            .PrintParameters.HeaderFont = New Font("Arial", 12, FontStyle.Regular)
            .PrintParameters.FooterFont = New Font("Arial", 10, FontStyle.Italic)
            .PrintParameters.PrintPreviewDialog.PrintPreviewControl.AutoZoom = True
            ' The footer's {0} and {1} are filled with the page number and page count. The header
            ' carries the current text of the total label.
            .PrintGrid("Einkaufszettel", _
                       C1.Win.C1FlexGrid.PrintGridFlags.ShowPreviewDialog Or _
                       C1.Win.C1FlexGrid.PrintGridFlags.ShowPrintDialog, _
                       "Einkaufszettel Alle Artikel  " & lblSumAll.Text, _
                       vbTab & vbTab & "Seite {0} of {1}")

            ' OptionFarbe runs right after printing and again after the With block.
            OptionFarbe()
            .Cols(0).Visible = True

            SpaltenBreiteAnpassen()


            .Refresh()


        End With

        OptionFarbe()
        NoRowColChange = False

        ' Calling the view handler again re-applies the row filter and the button states that were
        ' active before printing.
        Select Case alteauswahl
            Case "alle"
                btnAlle_Click(Nothing, Nothing)
            Case "auswahl"
                btnOnlyAuswahl_Click(Nothing, Nothing)
            Case "favoriten"
                btnFavoriten_Click(Nothing, Nothing)
        End Select
    End Sub


    ''' <summary>
    ''' Same sequence as btnPrintAll_Click, but for the selection view. It also hides columns 7 and
    ''' 8 while printing.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim alteauswahl As String = Auswahl
        NoRowColChange = True


        With TabLebensmittel



            If Auswahl <> "auswahl" Then
                btnOnlyAuswahl_Click(Nothing, Nothing)

            End If


            .Cols(0).Visible = False
            .Cols(7).Visible = False
            .Cols(8).Visible = False
            TabLebensmittel.Sort(SortFlags.Ascending, 4)
            chkAlphabet.Checked = False
            chkEinkaufsort.Checked = False
            Dim pdl As PrintDocument = .PrintParameters.PrintDocument
            .Styles.Fixed.BackColor = Color.White
            .BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
            .Styles.Alternate.BackColor = Color.White

            .Cols(6).StyleDisplay.BackColor = Color.White

            Dim psp As PageSettings = pdl.DefaultPageSettings
            psp.Margins.Left = 200
            psp.Margins.Top = 200
            .Font = New Font(.Font.Name, 11, FontStyle.Regular)
            .PrintParameters.HeaderFont = New Font("Arial", 12, FontStyle.Regular)
            .PrintParameters.FooterFont = New Font("Arial", 10, FontStyle.Italic)
            .PrintParameters.PrintPreviewDialog.PrintPreviewControl.AutoZoom = True
            .PrintGrid("Einkaufszettel", _
                       C1.Win.C1FlexGrid.PrintGridFlags.ShowPreviewDialog Or _
                       C1.Win.C1FlexGrid.PrintGridFlags.ShowPrintDialog, _
                       "Einkaufszettel ausgewählte Artikel  " & lblSumAusw.Text, _
                       vbTab & vbTab & "Seite {0} of {1}")

            OptionFarbe()

            .Cols(0).Visible = True
            .Cols(7).Visible = True
            .Cols(8).Visible = True
            SpaltenBreiteAnpassen()

            .Refresh()


        End With
        OptionFarbe()

        NoRowColChange = False
        Select Case alteauswahl
            Case "alle"
                btnAlle_Click(Nothing, Nothing)
            Case "auswahl"
                btnOnlyAuswahl_Click(Nothing, Nothing)
            Case "favoriten"
                btnFavoriten_Click(Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Same sequence as btnPrint_Click, but for the favourites view, with the favourites total in
    ''' the header.
    ''' </summary>
    Private Sub btnPrintFavoriten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintFavoriten.Click
        Dim alteauswahl As String = Auswahl
        NoRowColChange = True


        With TabLebensmittel

            If Auswahl <> "favoriten" Then
                btnFavoriten_Click(Nothing, Nothing)

            End If

            .Cols(0).Visible = False
            .Cols(7).Visible = False
            .Cols(8).Visible = False
            TabLebensmittel.Sort(SortFlags.Ascending, 4)
            chkAlphabet.Checked = False
            chkEinkaufsort.Checked = False
            Dim pdl As PrintDocument = .PrintParameters.PrintDocument
            .Styles.Fixed.BackColor = Color.White
            .BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
            .Styles.Alternate.BackColor = Color.White

            .Cols(6).StyleDisplay.BackColor = Color.White

            Dim psp As PageSettings = pdl.DefaultPageSettings
            psp.Margins.Left = 200
            psp.Margins.Top = 200
            .Font = New Font(.Font.Name, 11, FontStyle.Regular)
            .PrintParameters.HeaderFont = New Font("Arial", 12, FontStyle.Regular)
            .PrintParameters.FooterFont = New Font("Arial", 10, FontStyle.Italic)
            .PrintParameters.PrintPreviewDialog.PrintPreviewControl.AutoZoom = True
            .PrintGrid("Einkaufszettel", _
                       C1.Win.C1FlexGrid.PrintGridFlags.ShowPreviewDialog Or _
                       C1.Win.C1FlexGrid.PrintGridFlags.ShowPrintDialog, _
                       "Einkaufszettel ausgewählte Favoriten  " & lblSumFav.Text, _
                       vbTab & vbTab & "Seite {0} of {1}")

            OptionFarbe()

            .Cols(0).Visible = True
            .Cols(7).Visible = True
            .Cols(8).Visible = True
            SpaltenBreiteAnpassen()

            .Refresh()


        End With
        OptionFarbe()

        NoRowColChange = False
        Select Case alteauswahl
            Case "alle"
                btnAlle_Click(Nothing, Nothing)
            Case "auswahl"
                btnOnlyAuswahl_Click(Nothing, Nothing)
            Case "favoriten"
                btnFavoriten_Click(Nothing, Nothing)
        End Select
    End Sub



    ''' <summary>
    ''' Shows only the rows whose column 4 equals "Markt", using exact string equality. Auswahl is
    ''' not changed here, so the print handlers still see the previous view name.
    ''' </summary>
    Private Sub tlbWochenmarkt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbWochenmarkt.Click
        Dim r As Integer = 0
        Dim found As Boolean

        With TabLebensmittel
            found = False
            For r = 1 To (.Rows.Count - 1)
                If .GetData(r, 4) = "Markt" Then


                    .Rows(r).Visible = True
                    found = True
                Else
                    .Rows(r).Visible = False

                End If

            Next

            ' When no row matches, every row is shown again so the grid is not left empty, and the
            ' user is told.
            If found = False Then
                For r = 1 To (.Rows.Count - 1)
                    .Rows(r).Visible = True

                Next
                MessageBox.Show("Keine Artikel mit Einkaufsort " & vbNewLine & "[Markt] gefunden.", "Filtern", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                ' On a match, striping is turned off and deleting articles is disabled while the
                ' filter is active.
                .Styles.Alternate.BackColor = Color.White
                mnuDelArtikel.Enabled = False

            End If
        End With

        SummeAuswahl()

        SumCheckBoxFavoriten()

        SumCheckBoxAuswahl()
        btnAlle.Enabled = True
    End Sub

    ''' <summary>
    ''' Same filter pattern as tlbWochenmarkt_Click, with the shopping place "Metzger".
    ''' </summary>
    Private Sub tlbMetzger_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbMetzger.Click
        Dim r As Integer = 0
        Dim found As Boolean

        With TabLebensmittel
            found = False
            For r = 1 To (.Rows.Count - 1)
                If .GetData(r, 4) = "Metzger" Then

                    .Rows(r).Visible = True
                    found = True
                Else
                    .Rows(r).Visible = False

                End If

            Next


            If found = False Then
                For r = 1 To (.Rows.Count - 1)
                    .Rows(r).Visible = True

                Next
                MessageBox.Show("Keine Artikel mit Einkaufsort " & vbNewLine & "[Metzger] gefunden.", "Filtern", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                .Styles.Alternate.BackColor = Color.White
                mnuDelArtikel.Enabled = False

            End If
        End With

        SummeAuswahl()

        SumCheckBoxFavoriten()

        SumCheckBoxAuswahl()
        btnAlle.Enabled = True
    End Sub

    ''' <summary>
    ''' Same filter pattern as tlbWochenmarkt_Click, with the shopping place "Bäcker".
    ''' </summary>
    Private Sub tlbBaecker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbBaecker.Click

        Dim r As Integer = 0
        Dim found As Boolean

        With TabLebensmittel
            found = False
            For r = 1 To (.Rows.Count - 1)
                If .GetData(r, 4) = "Bäcker" Then

                    .Rows(r).Visible = True
                    found = True
                Else
                    .Rows(r).Visible = False

                End If

            Next

            If found = False Then
                For r = 1 To (.Rows.Count - 1)
                    .Rows(r).Visible = True

                Next
                MessageBox.Show("Keine Artikel mit Einkaufsort " & vbNewLine & "[Bäcker] gefunden.", "Filtern", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Else
                .Styles.Alternate.BackColor = Color.White
                mnuDelArtikel.Enabled = False

            End If

        End With

        SummeAuswahl()

        SumCheckBoxFavoriten()

        SumCheckBoxAuswahl()
        btnAlle.Enabled = True
    End Sub

#End Region

#Region "Spaltenbreite anpassen"
    ''' <summary>
    ''' Fits columns 1 to 9 to their content and then gives column 3 whatever width is left over, so
    ''' the columns exactly fill the grid.
    ''' </summary>
    Private Sub SpaltenBreiteAnpassen()


        With TabLebensmittel


            .AutoSizeCols(1, 9, 0)

            Dim v As Long = 0L

            ' 15 pixels are reserved for a visible scroll bar.
            If .ScrollBarsVisible <> ScrollBars.None Then
                v += 15
            End If

            For r As Integer = 0 To .Cols.Count - 1
                v += .Cols(r).WidthDisplay
            Next

            ' Example: grid width 600, column sum 520 plus 15 for the scroll bar gives v = 65, so
            ' column 3 grows by 65. A negative v shrinks column 3 instead.
            v = .Width - v
            .Cols(3).WidthDisplay += v

        End With
    End Sub

#End Region

#Region "Optionen "

    ''' <summary>
    ''' Writes ekzFarbe in the format of WriteLine to OptionenEkz.dat in the PfadUser folder, adding
    ''' a backslash to the path if it has none. LadeOptionenEkz reads it back with Input.
    ''' </summary>
    Private Sub SaveOptionenEkz()
        Dim s As String = PfadUser

        If s.EndsWith("\") = False Then
            s = s & "\"
        End If

        s = s & "OptionenEkz.dat"

        ' Any existing file is deleted first, so the file holds only the current value.
        If My.Computer.FileSystem.FileExists(s) = True Then
            Kill(s)
        End If
        ' fnr is a form field, so the file number stays shared with the other file routines.
        fnr = FreeFile()
        Try
            FileOpen(fnr, s, OpenMode.Output)
            WriteLine(fnr, ekzFarbe)

            FileClose(fnr)
        Catch ex As Exception
            MessageBox.Show("Fehler beim Schreiben der Datei OptionenEkz.dat")
        End Try
    End Sub

    ''' <summary>
    ''' Reads ekzFarbe from OptionenEkz.dat. If the file is missing, the value is set to 1 and the
    ''' file is created with that value.
    ''' </summary>
    Private Sub LadeOptionenEkz()

        Dim s As String = PfadUser
        If s.EndsWith("\") = False Then
            s = s & "\"
        End If

        s = s & "OptionenEkz.dat"
        Try
            fnr = FreeFile()
            If My.Computer.FileSystem.FileExists(s) = True Then
                FileOpen(fnr, s, OpenMode.Input)

                Input(fnr, ekzFarbe)

                FileClose(fnr)
            Else
                ekzFarbe = 1
                FileOpen(fnr, s, OpenMode.Output)
                WriteLine(fnr, ekzFarbe)
                FileClose(fnr)
            End If



        Catch ex As Exception
            ' Unreadable content, for example a value Input cannot convert, resets the colour to
            ' 1. The file is then closed and rewritten, so the next start reads a valid value.
            ekzFarbe = 1

            FileClose(fnr)
            ' When the file cannot be written either, the colour stays at 1 for this run.
            Try
                FileOpen(fnr, s, OpenMode.Output)
                WriteLine(fnr, ekzFarbe)

                FileClose(fnr)
            Catch
                FileClose(fnr)
                MessageBox.Show("Fehler beim Schreiben der Datei OptionenEkz.dat")
            End Try
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Sorts by shopping place on any mouse click, whatever the checked state, and clears
    ''' chkAlphabet so only one sort option appears selected.
    ''' </summary>
    Private Sub chkEinkaufsort_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkEinkaufsort.MouseClick
        TabLebensmittel.Sort(SortFlags.Ascending, 4)
        chkAlphabet.Checked = False

    End Sub

    ''' <summary>
    ''' The toolbar button adds a new row in the same way as btnArtikelEingeben.
    ''' </summary>
    Private Sub tlbNewLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlbNewLine.Click
        NeueZeile()
    End Sub
End Class

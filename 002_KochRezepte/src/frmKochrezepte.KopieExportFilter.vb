' Handles the recipe form's commands that work on the grid List1: copying a recipe, printing,
' resizing photo rows, exporting to Excel or HTML, filtering by category, changing the list font
' and backing up. Every handler reads or writes List1 through shared column indices such as
' Kennung, Bezeichnung, Foto, PfadFoto and Kategorie. The category filter runs in two steps:
' SelectionChangeCommitted sets the shared flag grpAusw, and DropDownClosed acts only when that
' flag is set. BildW must be set before ExportHtml is called, because ExportHtml uses it to size
' the photo.
Imports C1.Win.C1FlexGrid

Partial Public Class frmKochrezepte
    Inherits System.Windows.Forms.Form

	Private Sub mnuDatCopy_Click(sender As System.Object, e As System.EventArgs) Handles mnuDatCopy.Click

		Dim sNewfilename As String
		Dim sFilename As String
		Dim actRow As Integer = List1.Row
		Dim sData As String = ""
		Dim newrow As Integer = 0
		Dim nM As Integer

		' The new identifier is the current date and time parts joined with no padding or
		' separators, so month 3 adds "3" and not "03".
		Dim Dn() As String = New String(6) {Now.Year, Now.Month, Now.Day, Now.Hour, Now.Minute, Now.Second, Now.Millisecond}
		Dim nKenn As String = String.Concat(Dn)

		'Zutaten
		If txTextZutaten.Text <> "" Then
			'SaveDocument for backup puropse
			sFilename = PfadDocs & DateiTitel() & "-Zutaten-" & txtKennung.Text & ".rtf"
			' The copy is named with nKenn instead of the current txtKennung, so the copied
			' documents belong to the new row that receives nKenn at the Kennung column below.
			sNewfilename = PfadDocs & DateiTitel() & "-Zutaten-" & nKenn & ".rtf"
			Try
				' Existing targets are overwritten. If the copy fails, a message is shown and the
				' grid row is still added.
				IO.File.Copy(sFilename, sNewfilename, True)
			Catch err As Exception
				MessageBox.Show("Fehler beim Kopieren von Datei " & sFilename & vbCrLf & err.Message, "Fehler beim kopieren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			End Try
		End If
		If txTextZubereitung.Text <> "" Then
			'SaveDocument for backup puropse
			sFilename = PfadDocs & DateiTitel() & "-Zubereitung-" & txtKennung.Text & ".rtf"
			sNewfilename = PfadDocs & DateiTitel() & "-Zubereitung-" & nKenn & ".rtf"
			Try
				IO.File.Copy(sFilename, sNewfilename, True)
			Catch err As Exception
				MessageBox.Show("Fehler beim Kopieren von Datei " & sFilename & vbCrLf & err.Message, "Fehler beim kopieren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			End Try
		End If

		With List1
			' Sorting is switched off while the row is appended and filled. It is switched back on
			' and sorted by Bezeichnung afterwards, which can move the new row away from the last
			' position.
			.AllowSorting = AllowSortingEnum.None
			.Rows.Count += 1
			newrow = List1.Rows.Count - 1

			' The Nr column of the new row gets its own grid index.
			.SetData(newrow, Nr, newrow)

			' Copies every column from index 1 of the selected row. Cells that return Nothing are
			' left empty.
			For nM = 1 To List1.Cols.Count - 1
				sData = List1.GetData(actRow, nM)
				If Not sData Is Nothing Then
					.SetData(newrow, nM, sData)
				End If
			Next
			' Overwrites the Kennung that the loop copied from the original, so the new row can be
			' told apart from it.
			List1.SetData(newrow, Kennung, nKenn)
			.AllowSorting = AllowSortingEnum.MultiColumn
			.Sort(SortFlags.Ascending, Bezeichnung)
		End With

		' The sort may have moved the new row, so it is located again by its unique Kennung,
		' searching from row 1.
		Dim rfind As Integer = List1.FindRow(nKenn, 1, Kennung, True, False, True)
		' A result of 0 would be the header row, and a miss returns a negative value, so only data
		' rows get selected.
		If rfind > 0 Then
			List1.Row = rfind
			List1.Rows(rfind).Selected = True
		End If
	End Sub

	Private Sub mnuSeiteDrucken_Click(sender As System.Object, e As System.EventArgs) Handles mnuSeiteDrucken.Click
		Dim ErsteSeite As frmDruckSeite

		If txtEinkaufszettel.Text <> "" Then
			' nLines is set only when the shopping list has text. Otherwise it keeps its previous
			' value.
			nLines = txtEinkaufszettel.Lines.Length
		End If
		Savelist1()
		ErsteSeite = New frmDruckSeite()
		' ShowDialog blocks until the print form is closed, and the form is then closed and
		' disposed.
		ErsteSeite.ShowDialog()
		ErsteSeite.Close()
		ErsteSeite.Dispose()

	End Sub

    Private Sub picPlus_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picPlus.MouseClick
        ' Does nothing while the photo column is hidden. Afterwards the plus picture is swapped
        ' for the minus picture, so the two handlers alternate.
        If List1.Cols(Foto).Visible = True Then
            Dim i As Integer = 0
            pfoto = ""
            Me.Cursor = Cursors.WaitCursor
            Try
                With List1
                    ' Row 0 is the header, so only data rows are resized.
                    For i = 1 To .Rows.Count - 1
                        If .GetData(i, PfadFoto) <> "" Then
                            ' Only rows that have a photo path get the larger height, and the Foto
                            ' column widens along with them. picMinus uses 40 for both.
                            .Cols(Foto).WidthDisplay = 72
                            .Rows(i).HeightDisplay = 72
                        End If
                    Next
                End With
            Catch ex As Exception
                ' The cursor is reset before the message so it does not stay busy while the dialog
                ' is open. The buttons are still swapped after an error.
                Me.Cursor = Cursors.Default
                MessageBox.Show("Fehler beim Erstellen der Images!" & vbCrLf & ex.Message, "Fotos anzeigen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            Me.Cursor = Cursors.Default
            picPlus.Visible = False
            picMinus.Visible = True
        End If
    End Sub

	''' <summary>
	''' Counterpart of picPlus: shrinks rows that have a photo, and the photo column, back to 40 and
	''' swaps the buttons back.
	''' </summary>
	Private Sub picMinus_MouseClick(sender As Object, e As MouseEventArgs) Handles picMinus.MouseClick
        If List1.Cols(Foto).Visible = True Then
            Dim i As Integer = 0
            pfoto = ""
            Me.Cursor = Cursors.WaitCursor
            Try
                With List1
                    For i = 1 To .Rows.Count - 1
                        If .GetData(i, PfadFoto) <> "" Then
                            .Cols(Foto).WidthDisplay = 40
                            .Rows(i).HeightDisplay = 40
                        End If
                    Next
                End With
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MessageBox.Show("Fehler beim Erstellen der Images!" & vbCrLf & ex.Message, "Fotos anzeigen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
            Me.Cursor = Cursors.Default
            picPlus.Visible = True
            picMinus.Visible = False
        End If
    End Sub

	Private Sub mnuExcel7_Click(sender As System.Object, e As System.EventArgs) Handles mnuExcel7.Click
		Dim Filename As String
		Filename = ""
		Dim dlg As New SaveFileDialog()
		Dim sColor As String
		dlg.DefaultExt = "xlsx"
		dlg.Filter = "Excel Datei (*.xlsx)|*.xlsx"
		' The suggested name appends day, month and year without padding or separators.
		dlg.FileName = "Rezept-Verwaltung Export Excel-" & Now.Day & Now.Month & Now.Year
        dlg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments

		If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			Filename = dlg.FileName

			If My.Computer.FileSystem.FileExists(Filename) Then
				' The file is deleted first so SaveGrid always writes a new file. A file that is
				' still open elsewhere is reported, and nothing is exported.
				Try
					Kill(Filename)
				Catch ex As Exception
					MessageBox.Show(ex.Message, "Export Rezept-Verwaltung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
					Exit Sub
				End Try
			End If
			' The alternate-row color is white only while SaveGrid runs. Afterwards it is restored
			' from TabColor by the Select Case below.
			If Gobale_Variablen.TabColor <> "White" Then
				List1.Styles.Alternate.BackColor = Color.White
			End If
			' IncludeFixedCells writes the header row too, and OpenXml produces the xlsx format
			' chosen in the dialog.
			List1.SaveGrid(Filename, FileFormatEnum.Excel, FileFlags.IncludeFixedCells Or FileFlags.OpenXml)

			sColor = Gobale_Variablen.TabColor
			' Maps the stored color name to a sample label's color. Any other value, including
			' "White", falls back to lblWithe.
			Select Case sColor
				Case "Lavender"
					List1.Styles.Alternate.BackColor = lblLavender.BackColor
				Case "Cyan"
					List1.Styles.Alternate.BackColor = lblCyan.BackColor
				Case "gelb"
					List1.Styles.Alternate.BackColor = lblYellow.BackColor
				Case Else
					List1.Styles.Alternate.BackColor = lblWithe.BackColor
			End Select
			MessageBox.Show("Rezepte wurden exportiert nach:" & vbNewLine & Filename, "Export Rezept-Verwaltung", MessageBoxButtons.OK, MessageBoxIcon.Information)
			' shows a Windows Explorer window with the exported file selected (highlighted)
			Process.Start("explorer", "/e,/select," & Filename)
		End If
	End Sub

	Private Sub mnuHTML_Click(sender As System.Object, e As System.EventArgs) Handles mnuHTML.Click
		' Photo width in pixels used by ExportHtml for the image tag and the converted copy.
		BildW = 200
		ExportHtml()
	End Sub

	Private Sub ExportHtml() 'export.htm
		Dim sAddAusgabe As String
		Dim i As Integer
		Dim datafile As String
		Dim sLines() As String
		Dim oSucheFotos As System.Diagnostics.Process
		Dim breite As Single
		Dim hoehe As Integer
		Dim createB As Boolean
		Dim sFilename As String
		Dim fnr As Integer

		Dim sopen As String = lblTitel.Text


		' Indexes 1 to 20 hold the page parts in output order, and index 0 is never written. Unset
		' parts are Nothing, which concatenates as an empty string, so they appear as blank lines.
		ReDim sLines(21)
		sLines(1) = "<html>"
		sLines(2) = "<head>"
		sLines(3) = "<title>Rezept</title>"
		sLines(4) = "</head>"
		' fn is the source photo and fnhtml the target under the HTML photo folder that
		' ConvertImage writes at BildW width as JPEG.
		Dim fn As String = PfadFotos & List1.GetData(List1.Row, PfadFoto)
		Dim fnhtml As String = PfadFotosHtml & List1.GetData(List1.Row, PfadFoto)
		If List1.GetData(List1.Row, PfadFoto) = "" Then
			sLines(5) = "<body>"
		Else
			' breite is the width-to-height ratio of the shown image, and the height keeps that
			' ratio. For example, 400x300 gives 1.333, and 200 / 1.333 gives a height of 150.
			breite = (Image1.Width / Image1.Height)
			hoehe = BildW / breite
			createB = ConvertImage(fn, BildW, Imaging.ImageFormat.Jpeg, fnhtml)
			' The relative "Fotos\" path means the page only shows the photo next to a Fotos
			' folder, as the message below tells the user.
			sFilename = "Fotos\" & List1.GetData(List1.Row, PfadFoto)

			Try
				sLines(5) = "<body><img border=""0"" src=""" & sFilename & """ width=""" & BildW & """ height=""" & hoehe & """><p>&nbsp;</p><p>""   """ & "</p>"
			Catch err As Exception
				MessageBox.Show("Fehler beim Kopieren von Datei " & fn & vbCrLf & err.Message, "Fehler beim kopieren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			End Try

		End If
		Try
			sLines(6) = "<p><font face=""Verdana"" size=""4"">" & sopen & "</font></p>"
			sLines(7) = "<font face=""Verdana"">Zutaten:</font>"
			sLines(8) = "<font face=""Verdana"">"
			sLines(9) = "<font style=""font-size: 11pt"">"

			Dim sLinesM As String
			sLinesM = txTextZutaten.Lines.Count - 1
			Dim mTXlines(CInt(sLinesM)) As String 'dim for txt lines maxIndex
			' The heading for the description, sLines(12) to sLines(14), is only written when
			' there are ingredients.
			If txTextZutaten.Text <> "" Then
				For i = 1 To sLinesM - 1
					mTXlines(i) = txTextZutaten.Lines(i).Text & "<br>"
					sLines(10) = sLines(10) & mTXlines(i)
				Next
				sLines(11) = txTextZutaten.Lines(CInt(sLinesM)).Text & "</font><br>"
				sLines(12) = "<p>&nbsp;</p>"
				sLines(13) = "<p><font face=""Verdana""size=""3"">Beschreibung:</font></p>"
				sLines(14) = "<p><font face=""Verdana"" style=""font-size: 11pt"">"
			End If

			If txTextZubereitung.Text <> "" Then
				Dim sLinesMzu As String
				' Same split as for the ingredients: all lines but the last go into sLines(15),
				' and the last closes the font in sLines(16).
				sLinesMzu = txTextZubereitung.Lines.Count - 1
				Dim mTXZlines(CInt(sLinesMzu)) As String 'dim for txt lines maxIndex
				For i = 1 To sLinesMzu - 1
					mTXZlines(i) = txTextZubereitung.Lines(i).Text & "<br>"
					sLines(15) = sLines(15) & mTXZlines(i)
				Next
				sLines(16) = txTextZubereitung.Lines(CInt(sLinesMzu)).Text & "</font><br>"

			End If
			sLines(17) = "<p>&nbsp;</p>"
			sLines(18) = "</table>"
			sLines(19) = "</body>"
			sLines(20) = "</html>"
			Dim readable As String = ""
			' Joins parts 1 to 20 with line breaks into the text written to disk.
			For i = 1 To 20
				readable = readable & sLines(i) & vbNewLine
			Next

			datafile = PfadHtml & "Rezept " & lblTitel.Text & ".htm"
			fnr = FreeFile()
			' Output mode replaces an existing file of the same recipe title.
			FileOpen(fnr, datafile, OpenMode.Output)
			Print(fnr, readable)
			FileClose(fnr)
			' Show that it worked!
			sAddAusgabe = "HTML - Datei wurde unter: " & vbCrLf & datafile & vbCrLf & "erstellt" & vbCrLf
			sAddAusgabe = sAddAusgabe & "HINWEIS:" & vbCrLf & "Wenn Sie die Datei ins Internet stellen wollen, müssen sie den zugehörigen Ordner [Fotos] mit übertragen!"
			Call MessageBox.Show(sAddAusgabe, "Export HTML", MessageBoxButtons.OK, MessageBoxIcon.Information)
			If IO.File.Exists(datafile) = True Then
				' Opens the written page with the program associated with .htm files.
				oSucheFotos = Process.Start(datafile)
			End If

		Catch ex As System.Exception
			' Releases the file number if an error occurs after the file was opened.
			FileClose(fnr)
			MessageBox.Show("Fehler beim schreiben Export.Htm   " & ex.Message)
		End Try
	End Sub

    Private Sub cboFilterKategorien_DropDownClosed(sender As System.Object, e As System.EventArgs) Handles cboFilterKategorien.DropDownClosed
        ' grpAusw is set only by SelectionChangeCommitted, so closing the list without picking an
        ' entry does nothing. It is cleared at once so each choice filters only once.
        If Not grpAusw Then
            Exit Sub
        End If
        Dim cRow As Integer = 0
        Dim auswahl As String = ""
        Dim nV As Boolean
        Dim FirstRow As Integer = 0
        grpAusw = False
        auswahl = cboFilterKategorien.SelectedItem.ToString
        With List1

            ' The placeholder entry or an empty choice leaves the current rows unchanged.
            If auswahl = "Filter Kategorien" Or auswahl = "" Then
                Exit Sub
            End If
            nV = False
            ' Hides every data row whose Kategorie differs. nV records whether at least one row
            ' matched.
            For cRow = 1 To .Rows.Count - 1
                If .GetData(cRow, Kategorie) = auswahl Then
                    .Rows(cRow).Visible = True
                    nV = True
                Else
                    .Rows(cRow).Visible = False
                End If
            Next
            ' With no match, all rows are shown again and the "show all" button is hidden.
            If nV = False Then
                For cRow = 1 To .Rows.Count - 1
                    .Rows(cRow).Visible = True
                Next
                MessageBox.Show("Keine Daten mit dem Kriterium [" & vbNewLine & auswahl & "] gefunden.", "Filtern", MessageBoxButtons.OK, MessageBoxIcon.Information)
                btnAlle.Visible = False
            Else
                ' The current alternate color is kept in actColor before the filtered view turns
                ' it white.
                actColor = List1.Styles.Alternate.BackColor
                .Styles.Alternate.BackColor = Color.White
                mnuListShowAlle.Enabled = True
                ' Moves to the first visible row and loads its fields through FelderLaden, so the
                ' detail fields match the filtered list.
                For cRow = 1 To .Rows.Count - 1
                    If .Rows(cRow).Visible = True Then
                        FirstRow = cRow
                        Exit For
                    End If
                Next
                List1.TopRow = FirstRow
                List1.Row = FirstRow
                List1.RowSel = FirstRow
                FelderLaden()
                btnAlle.Visible = True
            End If
        End With
    End Sub

    Private Sub cboFilterKategorien_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboFilterKategorien.SelectionChangeCommitted
		grpAusw = True
	End Sub

    Private Sub mnu12_Click(sender As System.Object, e As System.EventArgs) Handles mnu12.Click
		' Each size item stores its point size in fList and rebuilds the list font with the shared
		' font name fName.
		fList = 12
		List1.Font = New System.Drawing.Font(fName, fList, System.Drawing.FontStyle.Regular)
	End Sub

	Private Sub mnu10_Click(sender As System.Object, e As System.EventArgs) Handles mnu10.Click
		fList = 10
		List1.Font = New System.Drawing.Font(fName, fList, System.Drawing.FontStyle.Regular)
	End Sub

	Private Sub mnu9_Click(sender As System.Object, e As System.EventArgs) Handles mnu9.Click
		fList = 9
		List1.Font = New System.Drawing.Font(fName, fList, System.Drawing.FontStyle.Regular)
	End Sub

	Private Sub mnu8_Click(sender As System.Object, e As System.EventArgs) Handles mnu8.Click
		' 8.25 is the smallest size offered in these menus.
		fList = 8.25
		List1.Font = New System.Drawing.Font(fName, fList, System.Drawing.FontStyle.Regular)
	End Sub

    Private Sub mnuSicherung_Click(sender As System.Object, e As System.EventArgs) Handles mnuSicherung.Click
        AlleDatenSichern()
    End Sub
End Class

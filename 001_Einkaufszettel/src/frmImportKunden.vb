Imports C1.Win.C1FlexGrid

''' <summary>
''' Importiert Artikel aus einer CSV-Datei (Menge;Einheit;Artikel;Markt;Preis, ein Artikel je
''' Zeile) in die Liste pfLebensm, im Format von SaveGridEkz.
''' </summary>
Public Class frmImportKunden

    Private Sub btnDatei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatei.Click
        ' The path is taken over only on OK, so Cancel keeps whatever is in txtDatei, and a path
        ' typed by hand is used as well.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then txtDatei.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        ' Without this check, ReadAllLines would throw on a missing file.
        If Not IO.File.Exists(txtDatei.Text) Then
            MessageBox.Show("Die Datei [" & txtDatei.Text & "] wurde nicht gefunden.", "Import CSV", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Die Liste wird mit denselben Spalten wie TabLebensmittel gelesen, ergänzt und wieder gespeichert.
        Dim liste As New C1FlexGrid()
        ' Column types are set before LoadGrid so that the loaded text is read back as numbers and
        ' Booleans.
        liste.Cols.Count = 10
        liste.Cols(1).DataType = GetType(Single)
        liste.Cols(5).DataType = GetType(Decimal)
        liste.Cols(6).DataType = GetType(Decimal)
        liste.Cols(7).DataType = GetType(Boolean)
        liste.Cols(8).DataType = GetType(Boolean)
        ' Existing articles are loaded first, so the import appends to the list; if there is no
        ' file yet, SaveGrid creates it.
        If IO.File.Exists(pfLebensm) Then liste.LoadGrid(pfLebensm, FileFormatEnum.TextTab, FileFlags.None, System.Text.Encoding.Unicode)
        Dim anzahl As Integer = 0
        ' Encoding.Default reads the CSV in the system's ANSI code page, so umlauts such as the ä
        ' in "Bäcker" only come out right in a file saved that way.
        For Each zeile As String In IO.File.ReadAllLines(txtDatei.Text, System.Text.Encoding.Default)
            Dim felder() As String = zeile.Split(";"c)
            ' Zeilen ohne Artikel und eine Kopfzeile werden übersprungen.
            If felder.Length < 3 OrElse felder(2).Trim() = "" OrElse felder(0).Trim() = "Menge" Then Continue For
            ' The new row index r is the old row count, and the row is added at the end.
            Dim r As Integer = liste.Rows.Count
            liste.Rows.Count += 1
            ' An empty Menge becomes 1 and an empty price becomes 0, so the product in column 6
            ' always has two values.
            liste.SetData(r, 1, If(felder(0).Trim() = "", "1", felder(0).Trim()))
            liste.SetData(r, 2, felder(1).Trim())
            liste.SetData(r, 3, felder(2).Trim())
            liste.SetData(r, 4, If(felder.Length > 3, felder(3).Trim(), ""))
            liste.SetData(r, 5, If(felder.Length > 4 AndAlso felder(4).Trim() <> "", felder(4).Trim(), "0"))
            ' For "2;Stck;Brot;Bäcker;2,50", the sum is 2 × 2,50 = 5,00.
            liste.SetData(r, 6, CType(CType(liste.GetData(r, 1), Single) * CType(liste.GetData(r, 5), Decimal), Decimal))
            liste.SetData(r, 7, False)
            liste.SetData(r, 8, False)
            ' Column 9 gets one more than r; for example, with 5 rows before, the new row 5 gets
            ' 6.
            liste.SetData(r, 9, liste.Rows.Count)
            anzahl += 1
        Next
        ' The file is written only once, after all lines, so an exception inside the loop leaves
        ' it unchanged.
        liste.SaveGrid(pfLebensm, FileFormatEnum.TextTab, FileFlags.None, System.Text.Encoding.Unicode)
        liste.Dispose()
        MessageBox.Show(anzahl & " Artikel wurden importiert.", "Import CSV", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

End Class

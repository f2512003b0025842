' Stand-in for C1.Win.C1FlexGrid (see C1FlexGrid.vb): the grid's files. Text files hold one
' line per row, cells separated by tabs; a cell holding a tab, a line break or a quote is written
' in double quotes with inner quotes doubled. Excel files are written through NPOI.
Imports System.IO
Imports System.Text
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Partial Public Class C1FlexGrid

    Public Sub SaveGrid(fileName As String, format As FileFormatEnum, flags As FileFlags)
        SaveGrid(fileName, format, flags, Encoding.UTF8)
    End Sub

    Public Sub SaveGrid(fileName As String, format As FileFormatEnum, flags As FileFlags, encoding As Encoding)
        FinishEditing(False)
        If format = FileFormatEnum.Excel Then
            WriteWorkbook(If((flags And FileFlags.OpenXml) <> 0, DirectCast(New XSSFWorkbook(), IWorkbook), New HSSFWorkbook()), fileName, "Sheet1", flags)
            Return
        End If
        Dim include As Boolean = (flags And FileFlags.IncludeFixedCells) <> 0
        Using w As New StreamWriter(fileName, False, encoding)
            For r As Integer = If(include, 0, Rows.Fixed) To Rows.Count - 1
                Dim cells As New List(Of String)
                For c As Integer = If(include, 0, Cols.Fixed) To Cols.Count - 1
                    Dim v As Object = GetData(r, c)
                    Dim s As String = If((flags And FileFlags.AsDisplayed) <> 0, DisplayText(r, c), If(v Is Nothing, "", v.ToString()))
                    If s.IndexOfAny({ControlChars.Tab, ControlChars.Cr, ControlChars.Lf, """"c}) >= 0 Then s = """" & s.Replace("""", """""") & """"
                    cells.Add(s)
                Next
                w.Write(String.Join(ControlChars.Tab, cells) & ControlChars.CrLf)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Replaces the scrollable rows (and with IncludeFixedCells the fixed ones) by the lines of the
    ''' file, widening Cols.Count when a line holds more cells.
    ''' </summary>
    Public Sub LoadGrid(fileName As String, format As FileFormatEnum, flags As FileFlags, encoding As Encoding)
        ' The format argument is ignored, so every file is read as tab-separated text, even with
        ' FileFormatEnum.Excel, whereas C1FlexGrid's LoadGrid reads that format as a workbook.
        FinishEditing(False)
        Dim records As List(Of List(Of String))
        Using rd As New StreamReader(fileName, encoding, True)
            records = ParseRecords(rd.ReadToEnd())
        End Using
        Dim include As Boolean = (flags And FileFlags.IncludeFixedCells) <> 0
        Dim r0 As Integer = If(include, 0, Rows.Fixed), c0 As Integer = If(include, 0, Cols.Fixed)
        Dim kept As List(Of GridRow) = Rows.List.GetRange(0, Math.Min(r0, Rows.Count))
        Rows.List.Clear()
        Rows.List.AddRange(kept)
        Do While Rows.List.Count < r0
            Rows.List.Add(Rows.NewRow())
        Loop
        For Each rec As List(Of String) In records
            If c0 + rec.Count > Cols.Count Then Cols.Count = c0 + rec.Count
            Dim r As Integer = Rows.List.Count
            Rows.List.Add(Rows.NewRow())
            For i As Integer = 0 To rec.Count - 1
                SetData(r, c0 + i, rec(i))
            Next
        Next
        RowsChanged()
    End Sub

    ''' <summary>Splits tab-separated text into records of cells, honouring quoted cells.</summary>
    Friend Shared Function ParseRecords(text As String) As List(Of List(Of String))
        Dim records As New List(Of List(Of String))
        Dim rec As New List(Of String)
        Dim cell As New StringBuilder()
        Dim i As Integer = 0
        Do While i < text.Length
            Dim ch As Char = text(i)
            If ch = """"c AndAlso cell.Length = 0 Then
                i += 1
                Do While i < text.Length
                    If text(i) = """"c Then
                        If i + 1 < text.Length AndAlso text(i + 1) = """"c Then
                            cell.Append(""""c)
                            i += 1
                        Else
                            Exit Do
                        End If
                    Else
                        cell.Append(text(i))
                    End If
                    i += 1
                Loop
            ElseIf ch = ControlChars.Tab Then
                rec.Add(cell.ToString())
                cell.Clear()
            ElseIf ch = ControlChars.Cr OrElse ch = ControlChars.Lf Then
                If ch = ControlChars.Cr AndAlso i + 1 < text.Length AndAlso text(i + 1) = ControlChars.Lf Then i += 1
                rec.Add(cell.ToString())
                cell.Clear()
                records.Add(rec)
                rec = New List(Of String)
            Else
                cell.Append(ch)
            End If
            i += 1
        Loop
        If cell.Length > 0 OrElse rec.Count > 0 Then
            rec.Add(cell.ToString())
            records.Add(rec)
        End If
        Return records
    End Function

    ''' <summary>Writes the grid into an .xls workbook.</summary>
    Public Sub SaveExcel(fileName As String, sheetName As String, flags As FileFlags)
        FinishEditing(False)
        WriteWorkbook(If((flags And FileFlags.OpenXml) <> 0, DirectCast(New XSSFWorkbook(), IWorkbook), New HSSFWorkbook()), fileName, sheetName, flags)
    End Sub

    Private Sub WriteWorkbook(book As IWorkbook, fileName As String, sheetName As String, flags As FileFlags)
        Dim include As Boolean = (flags And FileFlags.IncludeFixedCells) <> 0
        Dim r0 As Integer = If(include, 0, Rows.Fixed), c0 As Integer = If(include, 0, Cols.Fixed)
        Dim sheet As ISheet = book.CreateSheet(sheetName)
        For r As Integer = r0 To Rows.Count - 1
            Dim line As IRow = sheet.CreateRow(r - r0)
            For c As Integer = c0 To Cols.Count - 1
                Dim v As Object = GetData(r, c)
                If v Is Nothing Then Continue For
                Dim cell As ICell = line.CreateCell(c - c0)
                Dim d As Double
                If TypeOf v Is Boolean Then
                    cell.SetCellValue(CBool(v))
                ElseIf Not TypeOf v Is String AndAlso ToNumber(v, d) Then
                    cell.SetCellValue(d)
                Else
                    cell.SetCellValue(v.ToString())
                End If
            Next
        Next
        Using fs As New FileStream(fileName, FileMode.Create, FileAccess.Write)
            book.Write(fs)
        End Using
    End Sub

End Class

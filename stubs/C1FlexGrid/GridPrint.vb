' Stand-in for C1.Win.C1FlexGrid (see C1FlexGrid.vb): printing. PrintGrid prints the shown rows
' and columns on as many pages as they need, with header and footer on each page.
Imports System.Drawing.Printing

''' <summary>The print settings of a grid: document, header and footer fonts and preview dialog.</summary>
Public Class GridPrinter
    Public ReadOnly Property PrintDocument As New PrintDocument()
    Public Property HeaderFont As Font = New Font("Arial", 10)
    Public Property FooterFont As Font = New Font("Arial", 8)
    Public ReadOnly Property PrintPreviewDialog As New PrintPreviewDialog()

    Public Sub New()
        ' The print button of Mono's preview prints nothing; under Mono the document is printed here.
        Dim bar As ToolBar = PrintPreviewDialog.Controls.OfType(Of ToolBar)().FirstOrDefault()
        If bar Is Nothing OrElse Type.GetType("Mono.Runtime") Is Nothing Then Return
        AddHandler bar.ButtonClick, Sub(sender As Object, e As ToolBarButtonClickEventArgs)
                                        If bar.Buttons.IndexOf(e.Button) <> 0 Then Return
                                        PrintDocument.PrintController = New StandardPrintController()
                                        PrintDocument.Print()
                                    End Sub
    End Sub
End Class

Partial Public Class C1FlexGrid

    Public ReadOnly Property PrintParameters As New GridPrinter()

    Private _printHeader, _printFooter As String
    Private _printFit As Boolean
    Private _printRows, _printCols As List(Of Integer)
    Private _pageStarts As List(Of Integer)
    Private _colGroups As List(Of List(Of Integer))
    Private _page As Integer

    Private Sub InitPrinting()
        AddHandler PrintParameters.PrintDocument.BeginPrint, AddressOf PrintBegin
        AddHandler PrintParameters.PrintDocument.PrintPage, AddressOf PrintPage
    End Sub

    ''' <summary>
    ''' Prints the grid with the dialogs the flags ask for. Header and footer hold left, centre and
    ''' right parts separated by tabs; {0} is the page number and {1} the page count.
    ''' </summary>
    Public Sub PrintGrid(docName As String, flags As PrintGridFlags, header As String, footer As String)
        FinishEditing(False)
        Dim doc As PrintDocument = PrintParameters.PrintDocument
        doc.DocumentName = docName
        _printHeader = header
        _printFooter = footer
        _printFit = (flags And PrintGridFlags.FitToPageWidth) <> 0
        If (flags And PrintGridFlags.ShowPageSetupDialog) <> 0 Then
            Using dlg As New PageSetupDialog With {.Document = doc}
                If dlg.ShowDialog() <> DialogResult.OK Then Return
            End Using
        End If
        If (flags And PrintGridFlags.ShowPrintDialog) <> 0 Then
            Using dlg As New PrintDialog With {.Document = doc}
                If dlg.ShowDialog() <> DialogResult.OK Then Return
            End Using
        End If
        If (flags And PrintGridFlags.ShowPreviewDialog) <> 0 Then
            ' With a preview controller of its own, Mono's preview renders the pages without the
            ' status dialog that otherwise stops it after a few pages.
            doc.PrintController = New PreviewPrintController()
            PrintParameters.PrintPreviewDialog.Document = doc

            PrintParameters.PrintPreviewDialog.ShowDialog()
        Else
            doc.Print()
        End If
    End Sub

    ''' <summary>Hundredths of an inch per screen pixel, times the fit-to-width factor.</summary>
    Private Function PrintScale(bounds As Rectangle) As Single
        Dim width As Integer = 0
        For Each c As Integer In _printCols
            width += Cols(c).WidthDisplay
        Next
        Dim s As Single = 100.0F / 96.0F
        If _printFit AndAlso width * s > bounds.Width Then s = CSng(bounds.Width / width)
        Return s
    End Function

    Private Function BodyBounds(bounds As Rectangle) As Rectangle
        Dim top As Integer = PrintParameters.HeaderFont.Height * 2
        Dim bottom As Integer = PrintParameters.FooterFont.Height * 2
        Return New Rectangle(bounds.X, bounds.Y + top, bounds.Width, bounds.Height - top - bottom)
    End Function

    ''' <summary>
    ''' Splits the shown rows into pages, and the columns into groups of a page width (each with
    ''' the fixed columns), before the first page is printed.
    ''' </summary>
    Private Sub PrintBegin(sender As Object, e As PrintEventArgs)
        _printRows = New List(Of Integer)
        _printCols = New List(Of Integer)
        For r As Integer = Rows.Fixed To Rows.Count - 1
            If Rows(r).Visible Then _printRows.Add(r)
        Next
        For c As Integer = 0 To Cols.Count - 1
            If Cols(c).Visible Then _printCols.Add(c)
        Next
        Dim ps As PageSettings = PrintParameters.PrintDocument.DefaultPageSettings
        ' Mono's PageSettings.Bounds lies within the margins already: the page is the paper size.
        Dim paper As Size = If(ps.Landscape, New Size(ps.PaperSize.Height, ps.PaperSize.Width), New Size(ps.PaperSize.Width, ps.PaperSize.Height))
        Dim bounds As Rectangle = BodyBounds(New Rectangle(ps.Margins.Left, ps.Margins.Top,
            paper.Width - ps.Margins.Left - ps.Margins.Right, paper.Height - ps.Margins.Top - ps.Margins.Bottom))

        Dim scale As Single = PrintScale(bounds)
        Dim room As Single = bounds.Height - FixedHeight() * scale
        _pageStarts = New List(Of Integer) From {0}
        Dim used As Single = 0
        For i As Integer = 0 To _printRows.Count - 1
            Dim h As Single = Rows(_printRows(i)).HeightDisplay * scale
            If used + h > room AndAlso used > 0 Then
                _pageStarts.Add(i)
                used = 0
            End If
            used += h
        Next
        _colGroups = New List(Of List(Of Integer))
        Dim fixedCols As List(Of Integer) = _printCols.FindAll(Function(c) c < Cols.Fixed)
        Dim group As New List(Of Integer)(fixedCols)
        Dim width As Single = fixedCols.Sum(Function(c) Cols(c).WidthDisplay * scale)
        For Each c As Integer In _printCols.FindAll(Function(k) k >= Cols.Fixed)
            ' A hundredth of an inch is left for the rounding of a list fitted to the page width.
            If width + Cols(c).WidthDisplay * scale > bounds.Width + 1 AndAlso group.Count > fixedCols.Count Then
                _colGroups.Add(group)
                group = New List(Of Integer)(fixedCols)
                width = fixedCols.Sum(Function(k) Cols(k).WidthDisplay * scale)
            End If
            group.Add(c)
            width += Cols(c).WidthDisplay * scale
        Next
        _colGroups.Add(group)
        _page = 0
    End Sub

    Private Sub PrintPage(sender As Object, e As PrintPageEventArgs)
        Dim body As Rectangle = BodyBounds(e.MarginBounds)
        Dim scale As Single = PrintScale(body)
        Dim g As Graphics = e.Graphics
        Dim count As Integer = _pageStarts.Count * _colGroups.Count
        Dim chunk As Integer = _page \ _colGroups.Count
        PrintHeaderFooter(g, _printHeader, PrintParameters.HeaderFont, New RectangleF(e.MarginBounds.X, e.MarginBounds.Y, e.MarginBounds.Width, PrintParameters.HeaderFont.Height * 2), count)
        PrintHeaderFooter(g, _printFooter, PrintParameters.FooterFont, New RectangleF(e.MarginBounds.X, body.Bottom, e.MarginBounds.Width, PrintParameters.FooterFont.Height * 2), count)
        Dim lines As New List(Of Integer)
        For r As Integer = 0 To Rows.Fixed - 1
            If Rows(r).Visible Then lines.Add(r)
        Next
        Dim last As Integer = If(chunk + 1 < _pageStarts.Count, _pageStarts(chunk + 1), _printRows.Count)
        For i As Integer = _pageStarts(chunk) To last - 1
            lines.Add(_printRows(i))
        Next
        Using font As New Font(Me.Font.FontFamily, Me.Font.Size * scale * 96.0F / 100.0F, Me.Font.Style),
              fixedFont As New Font(If(Styles.Fixed.Font, Me.Font).FontFamily, If(Styles.Fixed.Font, Me.Font).Size * scale * 96.0F / 100.0F, If(Styles.Fixed.Font, Me.Font).Style)
            Dim y As Single = body.Y
            For Each r As Integer In lines
                Dim h As Single = Rows(r).HeightDisplay * scale
                Dim x As Single = body.X
                For Each c As Integer In _colGroups(_page Mod _colGroups.Count)
                    Dim w As Single = Cols(c).WidthDisplay * scale

                    PrintCell(g, r, c, New RectangleF(x, y, w, h), If(r < Rows.Fixed OrElse c < Cols.Fixed, fixedFont, font))
                    x += w
                Next
                y += h
            Next
        End Using
        _page += 1
        e.HasMorePages = _page < count
    End Sub

    Private Sub PrintCell(g As Graphics, r As Integer, c As Integer, rect As RectangleF, font As Font)
        Dim fixedCell As Boolean = r < Rows.Fixed OrElse c < Cols.Fixed
        Dim back As Color = If(fixedCell, Styles.Fixed.BackColor, Styles.Normal.BackColor)
        If Not fixedCell AndAlso Cols(c).StyleDisplay.BackColor <> Color.Empty Then back = Cols(c).StyleDisplay.BackColor
        Using b As New SolidBrush(back)
            g.FillRectangle(b, rect)
        End Using
        g.DrawRectangle(Pens.Gray, rect.X, rect.Y, rect.Width, rect.Height)
        Dim img As Image = Nothing
        If Rows(r).Images.TryGetValue(c, img) AndAlso img IsNot Nothing Then
            g.DrawImage(img, FitInto(img.Size, Rectangle.Round(RectangleF.Inflate(rect, -2, -2))))
        End If
        Dim text As String = DisplayText(r, c)
        If Not fixedCell AndAlso Cols(c).DataType Is GetType(Boolean) Then text = If(CBool(If(GetData(r, c), False)), "X", "")
        Dim flags As TextFormatFlags = TextFlags(r, c, False)
        Dim align As StringAlignment = If((flags And TextFormatFlags.Right) <> 0, StringAlignment.Far, If((flags And TextFormatFlags.HorizontalCenter) <> 0, StringAlignment.Center, StringAlignment.Near))
        PrintText(g, text, font, RectangleF.Inflate(rect, -2, 0), align)
    End Sub

    ''' <summary>
    ''' Draws the lines of the text that fit into the rectangle (hundredths of an inch), each cut to
    ''' its width. Mono's printing leaves out text drawn into a layout rectangle and misplaces text
    ''' drawn at a point in hundredths of an inch, so the text is drawn at points measured in points.
    ''' Mono draws and measures text in device units whatever the page unit, its font in 96-dpi
    ''' pixels with the letters' advances rounded: there the text is drawn four times as large and
    ''' scaled down to the device, a point on the printer and a hundredth of an inch in the preview.
    ''' </summary>
    Private Sub PrintText(g As Graphics, text As String, font As Font, rect As RectangleF, align As StringAlignment)
        Dim unit As GraphicsUnit = g.PageUnit
        g.PageUnit = GraphicsUnit.Point
        rect = New RectangleF(rect.X * 0.72F, rect.Y * 0.72F, rect.Width * 0.72F, rect.Height * 0.72F)
        Dim lines() As String = text.Replace(ControlChars.CrLf, ControlChars.Lf).Split(ControlChars.Lf)
        Dim lineHeight As Single = font.GetHeight(g)
        Dim shown As Integer = Math.Max(1, Math.Min(lines.Length, CInt(Math.Floor(rect.Height / lineHeight))))
        Dim y As Single = rect.Y + (rect.Height - shown * lineHeight) / 2
        Dim mono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
        Dim perPoint As Single = If(mono, 4.0F * 96.0F / 72.0F, 1.0F)
        Dim drawn As New Font(font.FontFamily, font.Size * If(mono, 4.0F, 1.0F), font.Style, font.Unit)
        Dim world As Drawing2D.Matrix = g.Transform
        Dim device As Single = If(PrintParameters.PrintDocument.PrintController.IsPreview, 100.0F / 72.0F, 1.0F)
        If mono Then g.ScaleTransform(device / perPoint, device / perPoint)
        Dim measure As Func(Of String, Single) = Function(s) g.MeasureString(s, drawn, PointF.Empty, StringFormat.GenericTypographic).Width / perPoint
        For i As Integer = 0 To shown - 1
            Dim line As String = lines(i)
            Do While line.Length > 1 AndAlso measure(line) > rect.Width
                line = line.Substring(0, line.Length - 2) & "…"
            Loop
            Dim w As Single = measure(line)
            Dim x As Single = If(align = StringAlignment.Far, rect.Right - w, If(align = StringAlignment.Center, rect.X + (rect.Width - w) / 2, rect.X))
            g.DrawString(line, drawn, Brushes.Black, x * perPoint, (y + i * lineHeight) * perPoint)
        Next
        g.Transform = world
        drawn.Dispose()
        g.PageUnit = unit
    End Sub

    Private Sub PrintHeaderFooter(g As Graphics, text As String, font As Font, rect As RectangleF, count As Integer)
        If String.IsNullOrEmpty(text) Then Return
        Dim parts() As String = text.Replace("{0}", CStr(_page + 1)).Replace("{1}", CStr(count)).Split(ControlChars.Tab)
        Dim aligns() As StringAlignment = {StringAlignment.Near, StringAlignment.Center, StringAlignment.Far}
        For i As Integer = 0 To Math.Min(parts.Length, 3) - 1
            PrintText(g, parts(i), font, rect, aligns(i))
        Next
    End Sub

End Class

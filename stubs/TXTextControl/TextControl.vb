' Stand-in for the commercial word-processing control TX Text Control, which no registry serves.
' It is a whole editor, so this is a plain stand-in: a RichTextBox with the members that
' Rezept-Verwaltung calls, each doing the plain version of its work on the text.
Imports System.Drawing.Printing

Public Enum StreamType
    RichTextFormat
End Enum

Public Enum ViewMode
    Normal
End Enum

''' <summary>The page margins of the document (kept, the stand-in prints with the document's margins).</summary>
Public Class PageMargins
    Public Property Top As Double
    Public Property Bottom As Double
    Public Property Left As Double
    Public Property Right As Double
End Class

Public Class ImageEventArgs
    Inherits EventArgs
End Class

''' <summary>One line of the text.</summary>
Public Class Line
    Public ReadOnly Property Text As String

    Friend Sub New(text As String)
        Me.Text = text
    End Sub
End Class

''' <summary>
''' The lines of the text, numbered from 1; Count is one more than the number of lines, so that
''' "For i = 1 To Lines.Count - 1" reaches every line.
''' </summary>
Public Class LineCollection
    Private ReadOnly _lines() As String

    Friend Sub New(text As String)
        _lines = text.Replace(ControlChars.Cr, "").Split(ControlChars.Lf)
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return _lines.Length + 1
        End Get
    End Property

    Default Public ReadOnly Property Item(number As Integer) As Line
        Get
            Return New Line(_lines(number - 1))
        End Get
    End Property
End Class

Public Class TextControl
    Inherits RichTextBox

    Public Property AllowDrag As Boolean
    Public Property ViewMode As ViewMode
    Public ReadOnly Property PageMargins As New PageMargins()

    ' Raised by the real control when an image in the text is moved, sized or deleted; the
    ' stand-in shows no images.
    Public Event ImageMoved(ByVal sender As Object, ByVal e As ImageEventArgs)
    Public Event ImageSized(ByVal sender As Object, ByVal e As ImageEventArgs)
    Public Event ImageDeleted(ByVal sender As Object, ByVal e As ImageEventArgs)

    Private _printLines As Queue(Of String)
    Private ReadOnly _undo As New Stack(Of String), _redo As New Stack(Of String)
    Private _lastRtf As String, _restoring As Boolean

    ''' <summary>
    ''' Loads an RTF file. Mono's RichTextBox reads the closing paragraph mark of the last line as
    ''' one more line, so that line break is taken off again and loading what was saved gives the
    ''' same text.
    ''' </summary>
    Public Sub Load(path As String, type As StreamType)
        LoadFile(path, RichTextBoxStreamType.RichText)
        TakeOffLastBreak()
        _undo.Clear()
        _redo.Clear()
    End Sub

    ''' <summary>
    ''' Undo and Redo go back and forth between the texts before and after each change (Mono's own
    ''' undo leaves out pasted text and mixes up some changes).
    ''' </summary>
    Protected Overrides Sub OnTextChanged(e As EventArgs)
        If Not _restoring Then
            _undo.Push(_lastRtf)
            _redo.Clear()
        End If
        _lastRtf = Rtf
        MyBase.OnTextChanged(e)
    End Sub

    Public Shadows Sub Undo()
        If _undo.Count > 0 Then Restore(_undo.Pop(), _redo)
    End Sub

    Public Shadows Sub Redo()
        If _redo.Count > 0 Then Restore(_redo.Pop(), _undo)
    End Sub

    Private Sub Restore(rtfText As String, other As Stack(Of String))
        other.Push(_lastRtf)
        _restoring = True
        If rtfText Is Nothing Then Text = "" Else Rtf = rtfText
        TakeOffLastBreak()
        _restoring = False
        _lastRtf = Rtf
    End Sub

    ''' <summary>Mono reads the closing paragraph mark of RTF as one more line break; it goes again.</summary>
    Private Sub TakeOffLastBreak()
        If Not Text.EndsWith(ControlChars.Lf) Then Return
        [Select](TextLength - 1, 1)
        SelectedText = ""
        [Select](0, 0)
    End Sub

    Public Sub Save(path As String, type As StreamType)
        SaveFile(path, RichTextBoxStreamType.RichText)
    End Sub

    Public Shadows ReadOnly Property Lines As LineCollection
        Get
            Return New LineCollection(Text)
        End Get
    End Property

#Region "Plain versions of the editing commands"

    ' The lines here are the paragraphs of the text, ended by line feeds (a RichTextBox keeps no CR).
    Private Function LineOf(index As Integer) As Integer
        Return Text.Substring(0, Math.Min(index, TextLength)).Count(Function(c) c = ControlChars.Lf)
    End Function

    Private Function LineStart(line As Integer) As Integer
        Dim start As Integer = 0
        For i As Integer = 1 To line
            start = Text.IndexOf(ControlChars.Lf, start) + 1
        Next
        Return start
    End Function

    Private Function LineText(line As Integer) As String
        Return Text.Split(ControlChars.Lf)(line)
    End Function

    ''' <summary>Replaces the lines first to last (line breaks excluded) by the new lines.</summary>
    Private Sub ReplaceLines(first As Integer, last As Integer, lines() As String)
        Dim start As Integer = LineStart(first)
        [Select](start, LineStart(last) + LineText(last).Length - start)
        SelectedText = String.Join(ControlChars.Lf, lines)
    End Sub

    ''' <summary>Bullets: each selected line begins with "· ", or loses it when all have one.</summary>
    Public Sub ToggleBullets()
        Dim first As Integer = LineOf(SelectionStart), last As Integer = LineOf(SelectionStart + SelectionLength)
        Dim lines As New List(Of String)
        For i As Integer = first To last
            lines.Add(LineText(i))
        Next
        Dim all As Boolean = lines.TrueForAll(Function(l) l.StartsWith("· "))
        ReplaceLines(first, last, lines.Select(Function(l) If(all, l.Substring(2), "· " & l)).ToArray())
    End Sub

    ''' <summary>A picture, which the stand-in cannot show: its file name in brackets at the cursor.</summary>
    Public Sub InsertImage(path As String)
        SelectedText = "[Bild: " & IO.Path.GetFileName(path) & "]"
    End Sub

    ''' <summary>A table as lines of tab-separated cells, inserted at the cursor on lines of its own.</summary>
    Public Sub InsertTable(rows As Integer, columns As Integer)
        Dim line As String = New String(ControlChars.Tab, columns - 1)
        SelectedText = ControlChars.Lf & String.Join(ControlChars.Lf, Enumerable.Repeat(line, rows)) & ControlChars.Lf
    End Sub

    ''' <summary>A table row with the cells of the current line, below or above it.</summary>
    Public Sub InsertTableRow(below As Boolean)
        Dim line As Integer = LineOf(SelectionStart)
        Dim row As String = New String(ControlChars.Tab, LineText(line).Count(Function(c) c = ControlChars.Tab))
        ReplaceLines(line, line, If(below, {LineText(line), row}, {row, LineText(line)}))
    End Sub

    ''' <summary>Merges the cell at the cursor with the next one: the tab between them goes.</summary>
    Public Sub MergeCells()
        Dim line As Integer = LineOf(SelectionStart)
        Dim tab As Integer = LineText(line).IndexOf(ControlChars.Tab, SelectionStart - LineStart(line))
        If tab < 0 Then Return
        [Select](LineStart(line) + tab, 1)
        SelectedText = ""
    End Sub

    ''' <summary>Selects the table at the cursor: the lines around it that hold tabs.</summary>
    Public Sub SelectTable()
        Dim first As Integer = LineOf(SelectionStart), last As Integer = first
        If Not LineText(first).Contains(ControlChars.Tab) Then Return
        Dim count As Integer = Text.Split(ControlChars.Lf).Length
        Do While first > 0 AndAlso LineText(first - 1).Contains(ControlChars.Tab)
            first -= 1
        Loop
        Do While last + 1 < count AndAlso LineText(last + 1).Contains(ControlChars.Tab)
            last += 1
        Loop
        [Select](LineStart(first), LineStart(last) + LineText(last).Length - LineStart(first))
    End Sub

#End Region

    ''' <summary>The position of the text from start on, ignoring case; -1 when it is not there.</summary>
    Public Overloads Function Find(text As String, start As Integer, options As Integer) As Integer
        If start > Me.Text.Length Then Return -1
        Return Me.Text.IndexOf(text, start, StringComparison.CurrentCultureIgnoreCase)
    End Function

    ''' <summary>Prints the text on the document's printer, over as many pages as it needs.</summary>
    Public Sub Print(document As PrintDocument)
        _printLines = Nothing
        AddHandler document.PrintPage, AddressOf PrintPage
        Try
            document.Print()
        Finally
            RemoveHandler document.PrintPage, AddressOf PrintPage
        End Try
    End Sub

    ''' <summary>
    ''' Prints the lines, wrapped at the margins, that fit on the page. Mono's printing misplaces
    ''' text drawn in hundredths of an inch, so the page is drawn in points.
    ''' </summary>
    Private Sub PrintPage(sender As Object, e As PrintPageEventArgs)
        Dim g As Graphics = e.Graphics
        g.PageUnit = GraphicsUnit.Point
        Dim area As New RectangleF(e.MarginBounds.X * 0.72F, e.MarginBounds.Y * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
        If _printLines Is Nothing Then _printLines = New Queue(Of String)(Wrap(g, area.Width))
        Dim y As Single = area.Y
        Dim lineHeight As Single = Font.GetHeight(g)
        Do While _printLines.Count > 0 AndAlso y + lineHeight <= area.Bottom
            g.DrawString(_printLines.Dequeue(), Font, Brushes.Black, area.X, y)
            y += lineHeight
        Loop
        e.HasMorePages = _printLines.Count > 0
    End Sub

    ''' <summary>The lines of the text, each broken between words into lines of the width.</summary>
    Private Function Wrap(g As Graphics, width As Single) As List(Of String)
        Dim result As New List(Of String)
        For Each paragraph As String In Text.Split(ControlChars.Lf)
            Dim line As String = ""
            For Each word As String In paragraph.Split(" "c)
                Dim candidate As String = If(line = "", word, line & " " & word)
                If line <> "" AndAlso g.MeasureString(candidate, Font).Width > width Then
                    result.Add(line)
                    line = word
                Else
                    line = candidate
                End If
            Next
            result.Add(line)
        Next
        Return result
    End Function

End Class

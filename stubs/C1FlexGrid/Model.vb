' Stand-in for the commercial grid control C1.Win.C1FlexGrid, which no registry serves: the
' enums, rows, columns, styles and event arguments that the two programs call, written from
' their callers. The control itself is in C1FlexGrid.vb.

Public Enum FileFormatEnum
    TextTab
    Excel
End Enum

<Flags()>
Public Enum FileFlags
    None = 0
    IncludeFixedCells = 1
    AsDisplayed = 2
    OpenXml = 4
End Enum

<Flags()>
Public Enum SortFlags
    None = 0
    Ascending = 1
    Descending = 2
End Enum

Public Enum AggregateEnum
    Sum
End Enum

Public Enum KeyActionEnum
    None
    MoveDown
    MoveAcross
End Enum

Public Enum FocusRectEnum
    None
    Light
End Enum

Public Enum SelectionModeEnum
    Cell
    ListBox
End Enum

Public Enum HighLightEnum
    Never
    Always
End Enum

Public Enum AllowDraggingEnum
    None
    Rows
End Enum

Public Enum AllowSortingEnum
    None
    MultiColumn
End Enum

Public Enum AllowResizingEnum
    None
    Both
End Enum

Public Enum AutoSearchEnum
    None
End Enum

Public Enum TextAlignEnum
    General
    LeftCenter
    CenterCenter
    RightCenter
End Enum

Public Enum ImageAlignEnum
    LeftCenter
    Scale
End Enum

<Flags()>
Public Enum PrintGridFlags
    None = 0
    FitToPageWidth = 1
    ShowPreviewDialog = 2
    ShowPrintDialog = 4
    ShowPageSetupDialog = 8
End Enum

<Flags()>
Public Enum EditFlags
    None = 0
    AutoSearch = 1
    CycleOnDoubleClick = 2
    UseNumericEditor = 4
    ExitOnLeftRightKeys = 8
End Enum

Namespace Util.BaseControls
    Public Enum BorderStyleEnum
        None
        FixedSingle
        XpThemes
    End Enum
End Namespace

''' <summary>
''' Colours, font and word wrap of a group of cells. Empty colours and a font of Nothing leave the
''' grid's own values in place.
''' </summary>
Public Class CellStyle
    Friend Grid As C1FlexGrid
    Private _backColor As Color = Color.Empty
    Private _font As Font
    Private _wordWrap As Boolean

    Public Property BackColor As Color
        Get
            Return _backColor
        End Get
        Set(value As Color)
            _backColor = value
            If Grid IsNot Nothing Then Grid.Invalidate()
        End Set
    End Property

    Public Property Font As Font
        Get
            Return _font
        End Get
        Set(value As Font)
            _font = value
            If Grid IsNot Nothing Then Grid.Invalidate()
        End Set
    End Property

    Public Property WordWrap As Boolean
        Get
            Return _wordWrap
        End Get
        Set(value As Boolean)
            _wordWrap = value
            If Grid IsNot Nothing Then Grid.Invalidate()
        End Set
    End Property
End Class

Public Class CellStyleCollection
    Public ReadOnly Normal, Alternate, Fixed, Frozen As CellStyle

    Friend Sub New(grid As C1FlexGrid)
        Normal = New CellStyle With {.Grid = grid, .BackColor = SystemColors.Window}
        Alternate = New CellStyle With {.Grid = grid}
        Fixed = New CellStyle With {.Grid = grid, .BackColor = SystemColors.Control}
        Frozen = New CellStyle With {.Grid = grid}
    End Sub

    Default Public ReadOnly Property Item(name As String) As CellStyle
        Get
            Select Case name
                Case "Alternate" : Return Alternate
                Case "Fixed" : Return Fixed
                Case "Frozen" : Return Frozen
                Case Else : Return Normal
            End Select
        End Get
    End Property
End Class

''' <summary>What a row and a column share: visibility, selection, data type, format and editing.</summary>
Public Class RowCol
    Friend Grid As C1FlexGrid
    Private _visible As Boolean = True
    Private _styleDisplay As CellStyle
    Public Property Selected As Boolean
    Public Property DataType As Type
    Public Property Format As String
    Public Property TextAlign As TextAlignEnum
    Public Property TextAlignFixed As TextAlignEnum
    Public Property AllowEditing As Boolean = True
    Public Property Editor As Control
    Public Property ImageAlign As ImageAlignEnum
    Public Property Sort As SortFlags

    Public Property Visible As Boolean
        Get
            Return _visible
        End Get
        Set(value As Boolean)
            _visible = value
            Grid.Changed()
        End Set
    End Property

    Public ReadOnly Property StyleDisplay As CellStyle
        Get
            If _styleDisplay Is Nothing Then _styleDisplay = New CellStyle With {.Grid = Grid}
            Return _styleDisplay
        End Get
    End Property

    Public ReadOnly Property StyleNew As CellStyle
        Get
            Return StyleDisplay
        End Get
    End Property
End Class

Public Class GridRow
    Inherits RowCol
    Friend Cells As New Dictionary(Of Integer, Object)
    Friend Images As New Dictionary(Of Integer, Image)
    Private _height As Integer = -1

    Public Property HeightDisplay As Integer
        Get
            If Not Visible Then Return 0
            Return If(_height < 0, Grid.DefaultRowHeight, _height)
        End Get
        Set(value As Integer)
            _height = Math.Max(1, value)
            Grid.Changed()
        End Set
    End Property
End Class

Public Class GridColumn
    Inherits RowCol
    Private _width As Integer = -1
    Private _caption As String

    ''' <summary>The width set or the default width (narrow for fixed columns), also while the column is hidden.</summary>
    Public Property Width As Integer
        Get
            If _width >= 0 Then Return _width
            Return If(Grid.Cols.IndexOf(Me) < Grid.Cols.Fixed, 17, Grid.Cols.DefaultSize)
        End Get

        Set(value As Integer)
            ' Values below 1 are raised to 1, so setting -1 leaves a one-pixel column here,
            ' whereas C1FlexGrid takes a width of -1 to mean that the column goes back to the
            ' default width.
            _width = Math.Max(1, value)
            Grid.Changed()
        End Set
    End Property

    ''' <summary>The width on screen: 0 while the column is hidden.</summary>
    Public Property WidthDisplay As Integer
        Get
            Return If(Visible, Width, 0)
        End Get
        Set(value As Integer)
            Width = value
        End Set
    End Property

    ''' <summary>The text of the column in the first fixed row.</summary>
    Public Property Caption As String
        Get
            If Grid.Rows.Fixed > 0 AndAlso Grid.Rows.Count > 0 Then Return CStr(Grid.GetData(0, Grid.Cols.IndexOf(Me)))
            Return _caption
        End Get
        Set(value As String)
            _caption = value
            If Grid.Rows.Fixed > 0 AndAlso Grid.Rows.Count > 0 Then Grid.SetData(0, Grid.Cols.IndexOf(Me), value)
        End Set
    End Property
End Class

Public Class RowCollection
    Private ReadOnly Grid As C1FlexGrid
    Friend ReadOnly List As New List(Of GridRow)
    Private _fixed As Integer = 1
    Private _defaultSize As Integer = 18

    Friend Sub New(grid As C1FlexGrid)
        Me.Grid = grid
    End Sub

    Friend Function NewRow() As GridRow
        Return New GridRow With {.Grid = Grid}
    End Function

    Public Property Count As Integer
        Get
            Return List.Count
        End Get
        Set(value As Integer)
            Do While List.Count < value
                List.Add(NewRow())
            Loop
            If List.Count > value Then List.RemoveRange(value, List.Count - value)
            Grid.RowsChanged()
        End Set
    End Property

    Public Property Fixed As Integer
        Get
            Return _fixed
        End Get
        Set(value As Integer)
            _fixed = value
            Grid.RowsChanged()
        End Set
    End Property

    Public Property DefaultSize As Integer
        Get
            Return _defaultSize
        End Get
        Set(value As Integer)
            _defaultSize = value
            Grid.Changed()
        End Set
    End Property

    Default Public ReadOnly Property Item(index As Integer) As GridRow
        Get
            Return List(index)
        End Get
    End Property
End Class

Public Class ColumnCollection
    Private ReadOnly Grid As C1FlexGrid
    Friend ReadOnly List As New List(Of GridColumn)
    Public Property Fixed As Integer = 1
    Public Property DefaultSize As Integer = 75

    Friend Sub New(grid As C1FlexGrid)
        Me.Grid = grid
    End Sub

    Public Property Count As Integer
        Get
            Return List.Count
        End Get
        Set(value As Integer)
            Do While List.Count < value
                List.Add(New GridColumn With {.Grid = Grid})
            Loop
            If List.Count > value Then
                List.RemoveRange(value, List.Count - value)
                For Each r As GridRow In Grid.Rows.List
                    For Each c As Integer In New List(Of Integer)(r.Cells.Keys)
                        If c >= value Then r.Cells.Remove(c) : r.Images.Remove(c)
                    Next
                Next
            End If
            Grid.Changed()
        End Set
    End Property

    Default Public ReadOnly Property Item(index As Integer) As GridColumn
        Get
            Return List(index)
        End Get
    End Property

    Public Function IndexOf(col As GridColumn) As Integer
        Return List.IndexOf(col)
    End Function
End Class

Public Class RowColEventArgs
    Inherits EventArgs
    Public ReadOnly Row, Col As Integer

    Public Sub New(row As Integer, col As Integer)
        Me.Row = row
        Me.Col = col
    End Sub
End Class

Public Class RangeEventArgs
    Inherits EventArgs
End Class

Public Class DragRowColEventArgs
    Inherits EventArgs
    Public ReadOnly Row, Position As Integer

    Public Sub New(row As Integer, position As Integer)
        Me.Row = row
        Me.Position = position
    End Sub
End Class

Public Class KeyPressEditEventArgs
    Inherits KeyPressEventArgs
    Public ReadOnly Row, Col As Integer

    Public Sub New(row As Integer, col As Integer, keyChar As Char)
        MyBase.New(keyChar)
        Me.Row = row
        Me.Col = col
    End Sub
End Class

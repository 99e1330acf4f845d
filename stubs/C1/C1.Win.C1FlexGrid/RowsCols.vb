' Small stand-in for the commercial grid control (C1.Win.C1FlexGrid), written from the project's callers:
' rows, columns, their collections and the outline (tree) nodes.
Namespace C1.Win.C1FlexGrid

    Public Class Row
        Friend Grid As C1FlexGrid
        Friend ReadOnly Cells As New Dictionary(Of Integer, Object)
        Friend ReadOnly Styles As New Dictionary(Of Integer, CellStyle)
        Friend ReadOnly Images As New Dictionary(Of Integer, Image)
        Private _visible As Boolean = True
        Private _height As Integer = -1
        Private _isNode As Boolean
        Private _node As Node

        Friend Sub New(grid As C1FlexGrid)
            Me.Grid = grid
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return Grid.Rows.IndexOf(Me)
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Grid.Changed()
            End Set
        End Property

        ' -1: the collection's DefaultSize.
        Public Property Height As Integer
            Get
                Return _height
            End Get
            Set(value As Integer)
                _height = value
                Grid.Changed()
            End Set
        End Property

        Friend ReadOnly Property HeightDisplay As Integer
            Get
                If _height < 0 Then Return Grid.Rows.DefaultSize
                Return _height
            End Get
        End Property

        Public Property IsNode As Boolean
            Get
                Return _isNode
            End Get
            Set(value As Boolean)
                _isNode = value
                If value AndAlso _node Is Nothing Then _node = New Node(Me)
                Grid.Changed()
            End Set
        End Property

        Public ReadOnly Property Node As Node
            Get
                If Not _isNode Then Return Nothing
                Return _node
            End Get
        End Property
    End Class

    Public Class Column
        Friend Grid As C1FlexGrid
        Friend CaptionText As String = ""
        Private _width As Integer = -1
        Private _visible As Boolean = True
        Private _align As TextAlignEnum = TextAlignEnum.GeneralCenter
        Private _dataType As Type
        Private _format As String = ""

        Friend Sub New(grid As C1FlexGrid)
            Me.Grid = grid
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return Grid.Cols.IndexOf(Me)
            End Get
        End Property

        ' Shown in fixed row 0.
        Public Property Caption As String
            Get
                If Grid.Rows.Count > 0 AndAlso Grid.Rows.Fixed > 0 AndAlso Grid.Rows(0).Cells.ContainsKey(Index) Then Return CStr(Grid.Rows(0).Cells(Index))
                Return CaptionText
            End Get
            Set(value As String)
                CaptionText = value
                If Grid.Rows.Count > 0 AndAlso Grid.Rows.Fixed > 0 Then Grid.Rows(0).Cells(Index) = value
                Grid.Changed()
            End Set
        End Property

        ' -1: the default width.
        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                Grid.Changed()
            End Set
        End Property

        Friend ReadOnly Property WidthDisplay As Integer
            Get
                ' A column with no width of its own is laid out 75 wide here, a fixed value,
                ' whereas the real grid takes that width from the column collection's DefaultSize,
                ' which this stub's ColumnCollection does not have.
                If _width < 0 Then Return 75
                Return _width
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Grid.Changed()
            End Set
        End Property

        Public Property TextAlign As TextAlignEnum
            Get
                Return _align
            End Get
            Set(value As TextAlignEnum)
                _align = value
                Grid.Changed()
            End Set
        End Property

        ' Nothing: any value (Object).
        Public Property DataType As Type
            Get
                Return _dataType
            End Get
            Set(value As Type)
                _dataType = value
                Grid.Changed()
            End Set
        End Property

        Public Property Format As String
            Get
                Return _format
            End Get
            Set(value As String)
                _format = If(value, "")
                Grid.Changed()
            End Set
        End Property
    End Class

    Public Class RowCollection
        Private ReadOnly _grid As C1FlexGrid
        Friend ReadOnly List As New List(Of Row)
        Private _fixed As Integer = 1
        Private _defaultSize As Integer = 19

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return List(index)
            End Get
        End Property

        Friend Function IndexOf(r As Row) As Integer
            Return List.IndexOf(r)
        End Function

        Public Property Count As Integer
            Get
                Return List.Count
            End Get
            Set(value As Integer)
                If value < 0 Then value = 0
                While List.Count < value
                    List.Add(New Row(_grid))
                    If List.Count = 1 Then _grid.ShowCaptions()
                End While
                If List.Count > value Then List.RemoveRange(value, List.Count - value)
                _grid.CountsChanged()
            End Set
        End Property

        Public Property Fixed As Integer
            Get
                Return _fixed
            End Get
            Set(value As Integer)
                _fixed = Math.Max(0, value)
                If Count < _fixed Then Count = _fixed
                _grid.ShowCaptions()
                _grid.Changed()
            End Set
        End Property

        Public Property DefaultSize As Integer
            Get
                Return _defaultSize
            End Get
            Set(value As Integer)
                _defaultSize = value
                _grid.Changed()
            End Set
        End Property
    End Class

    Public Class ColumnCollection
        Private ReadOnly _grid As C1FlexGrid
        Friend ReadOnly List As New List(Of Column)
        Private _fixed As Integer = 1

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return List(index)
            End Get
        End Property

        Friend Function IndexOf(c As Column) As Integer
            Return List.IndexOf(c)
        End Function

        Public Property Count As Integer
            Get
                Return List.Count
            End Get
            Set(value As Integer)
                If value < 0 Then value = 0
                While List.Count < value
                    List.Add(New Column(_grid))
                End While
                If List.Count > value Then
                    List.RemoveRange(value, List.Count - value)
                    For Each r As Row In _grid.Rows.List
                        For Each c As Integer In New List(Of Integer)(r.Cells.Keys)
                            If c >= value Then r.Cells.Remove(c)
                        Next
                        For Each c As Integer In New List(Of Integer)(r.Styles.Keys)
                            If c >= value Then r.Styles.Remove(c)
                        Next
                        For Each c As Integer In New List(Of Integer)(r.Images.Keys)
                            If c >= value Then r.Images.Remove(c)
                        Next
                    Next
                End If
                _grid.CountsChanged()
            End Set
        End Property

        Public Property Fixed As Integer
            Get
                Return _fixed
            End Get
            Set(value As Integer)
                _fixed = Math.Max(0, value)
                If Count < _fixed Then Count = _fixed
                _grid.Changed()
            End Set
        End Property
    End Class

    ' A row of the outline. Its level is its depth (1: top); its parent is the nearest node row above
    ' with a smaller level; collapsing it hides the rows below it up to the next row of its level or less.
    Public Class Node
        Private ReadOnly _row As Row
        Private _level As Integer = 1
        Private _collapsed As Boolean

        Friend Sub New(row As Row)
            _row = row
        End Sub

        Public Property Level As Integer
            Get
                Return _level
            End Get
            Set(value As Integer)
                _level = value
                _row.Grid.Changed()
            End Set
        End Property

        Public Property Collapsed As Boolean
            Get
                Return _collapsed
            End Get
            Set(value As Boolean)
                _collapsed = value
                _row.Grid.Changed()
            End Set
        End Property

        ' The value in the tree column of the node's row.
        Public Property Data As Object
            Get
                Return _row.Grid(_row.Index, Math.Max(0, _row.Grid.Tree.Column))
            End Get
            Set(value As Object)
                _row.Grid(_row.Index, Math.Max(0, _row.Grid.Tree.Column)) = value
            End Set
        End Property

        ''' <summary>
        ''' The argument is ignored: the parent node, or Nothing, is returned whatever is passed,
        ''' whereas the real method returns the related node that the value names (first or last
        ''' child, next or previous sibling and so on).
        ''' </summary>
        Public Function GetNode(which As NodeTypeEnum) As Node
            Dim rows As RowCollection = _row.Grid.Rows
            For r As Integer = _row.Index - 1 To rows.Fixed Step -1
                If rows(r).IsNode AndAlso rows(r).Node.Level < _level Then Return rows(r).Node
            Next
            Return Nothing
        End Function

        ' Takes the node's row out of the grid, with its children: the rows below it up to the next node of its level or less.
        Public Sub RemoveNode()
            Dim rows As RowCollection = _row.Grid.Rows
            Dim last As Integer = _row.Index
            While last + 1 < rows.Count AndAlso Not (rows(last + 1).IsNode AndAlso rows(last + 1).Node.Level <= _level)
                last += 1
            End While
            For r As Integer = last To _row.Index Step -1
                _row.Grid.RemoveItem(r)
            Next
        End Sub
    End Class

    Public Class GridTree
        Private ReadOnly _grid As C1FlexGrid
        Private _column As Integer = -1
        Private _style As TreeStyleFlags = TreeStyleFlags.Complete
        Private _lineColor As Color = Color.DarkGray
        Private _lineStyle As Drawing2D.DashStyle = Drawing2D.DashStyle.Dot

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub

        ' -1: no outline.
        Public Property Column As Integer
            Get
                Return _column
            End Get
            Set(value As Integer)
                _column = value
                _grid.Changed()
            End Set
        End Property

        Public Property Style As TreeStyleFlags
            Get
                Return _style
            End Get
            Set(value As TreeStyleFlags)
                _style = value
                _grid.Changed()
            End Set
        End Property

        Public Property LineColor As Color
            Get
                Return _lineColor
            End Get
            Set(value As Color)
                _lineColor = value
                _grid.Changed()
            End Set
        End Property

        Public Property LineStyle As Drawing2D.DashStyle
            Get
                Return _lineStyle
            End Get
            Set(value As Drawing2D.DashStyle)
                _lineStyle = value
                _grid.Changed()
            End Set
        End Property

        ' Expands the nodes above the given level and collapses those at it and below.
        Public Sub Show(level As Integer)
            For Each r As Row In _grid.Rows.List
                If r.IsNode Then r.Node.Collapsed = (r.Node.Level >= level)
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Holds only the column and the order; the real arguments also let a handler cancel the sort
    ''' or mark it as handled.
    ''' </summary>
    Public Class SortColEventArgs
        Inherits EventArgs
        Private ReadOnly _col As Integer
        Private ReadOnly _order As SortFlags

        Public Sub New(col As Integer, order As SortFlags)
            _col = col
            _order = order
        End Sub

        Public ReadOnly Property Col As Integer
            Get
                Return _col
            End Get
        End Property

        Public ReadOnly Property Order As SortFlags
            Get
                Return _order
            End Get
        End Property
    End Class

    Public Delegate Sub SortColEventHandler(sender As Object, e As SortColEventArgs)

End Namespace

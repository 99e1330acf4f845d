' Small stand-in for the commercial grid control (C1.Win.C1FlexGrid), written from the project's callers:
' cell styles, the grid's style list and cell ranges.
Namespace C1.Win.C1FlexGrid

    Public Class CellStyle
        Friend Grid As C1FlexGrid
        Private _name As String
        Private _back As Color = Color.Empty
        Private _fore As Color = Color.Empty
        Private _font As Font

        Friend Sub New(grid As C1FlexGrid, name As String)
            Me.Grid = grid
            _name = name
        End Sub

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(value As Color)
                _back = value
                Grid.Changed()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(value As Color)
                _fore = value
                Grid.Changed()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                Grid.Changed()
            End Set
        End Property
    End Class

    ' Styles 0 to 19 are the grid's own (CellStyleEnum); those added by name come from 20 on.
    Public Class CellStyleCollection
        Private ReadOnly _grid As C1FlexGrid
        Private ReadOnly _list As New List(Of CellStyle)

        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
            For i As Integer = 0 To CInt(CellStyleEnum.FirstCustomStyle) - 1
                _list.Add(New CellStyle(grid, [Enum].GetName(GetType(CellStyleEnum), i)))
            Next
            _list(CellStyleEnum.Normal).BackColor = SystemColors.Window
            _list(CellStyleEnum.Normal).ForeColor = SystemColors.WindowText
            _list(CellStyleEnum.Fixed).BackColor = SystemColors.Control
            _list(CellStyleEnum.Fixed).ForeColor = SystemColors.ControlText
            _list(CellStyleEnum.Highlight).BackColor = SystemColors.Highlight
            _list(CellStyleEnum.Highlight).ForeColor = SystemColors.HighlightText
            _list(CellStyleEnum.EmptyArea).BackColor = SystemColors.AppWorkspace
            _list(CellStyleEnum.Subtotal1).BackColor = Color.PaleGreen
        End Sub

        Default Public ReadOnly Property Item(style As CellStyleEnum) As CellStyle
            Get
                While _list.Count <= CInt(style)
                    _list.Add(New CellStyle(_grid, "Style" & _list.Count))
                End While
                Return _list(CInt(style))
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As CellStyle
            Get
                For Each s As CellStyle In _list
                    If String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase) Then Return s
                Next
                Return Nothing
            End Get
        End Property

        Public Function Add(name As String) As CellStyle
            Return Add(name, CType(Nothing, CellStyle))
        End Function

        ' basedOn: the name (or number) of the style whose colours and font the new one starts from.
        Public Function Add(name As String, basedOn As String) As CellStyle
            Dim b As CellStyle = Nothing
            If basedOn <> "" Then
                If IsNumeric(basedOn) AndAlso CInt(basedOn) >= 0 AndAlso CInt(basedOn) < _list.Count Then b = _list(CInt(basedOn)) Else b = Item(basedOn)
            End If
            Return Add(name, b)
        End Function

        Public Function Add(name As String, basedOn As CellStyle) As CellStyle
            Dim s As New CellStyle(_grid, name)
            If basedOn IsNot Nothing Then
                ' Only the back colour, fore colour and font are copied from the base style; the
                ' real grid's Add copies all of the base style's settings, such as alignment and
                ' borders.
                s.BackColor = basedOn.BackColor
                s.ForeColor = basedOn.ForeColor
                s.Font = basedOn.Font
            End If
            _list.Add(s)
            Return s
        End Function

        Public ReadOnly Property EmptyArea As CellStyle
            Get
                Return _list(CellStyleEnum.EmptyArea)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A class here, where the real cell range is a structure, so assigning one range variable to
    ''' another here shares the same corners instead of copying them.
    ''' </summary>
    Public Class CellRange
        Private ReadOnly _grid As C1FlexGrid
        Public r1 As Integer
        Public c1 As Integer
        Public r2 As Integer
        Public c2 As Integer

        Friend Sub New(grid As C1FlexGrid, row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer)
            _grid = grid
            ' The corners are put in order on creation, so r1 <= r2 and c1 <= c2 always hold here;
            ' the real range keeps its corners as given and offers Normalize for this.
            r1 = Math.Min(row1, row2) : r2 = Math.Max(row1, row2)
            c1 = Math.Min(col1, col2) : c2 = Math.Max(col1, col2)
        End Sub

        ' The style of the range's first cell; setting it gives every cell of the range that style
        ' (Nothing: back to the grid's normal look).
        Public Property Style As CellStyle
            Get
                Return _grid.GetCellStyle(r1, c1)
            End Get
            Set(value As CellStyle)
                For r As Integer = r1 To r2
                    For c As Integer = c1 To c2
                        _grid.SetCellStyle(r, c, value)
                    Next
                Next
            End Set
        End Property
    End Class

End Namespace

' Small stand-in for the commercial grid control (C1.Win.C1FlexGrid), written from the project's callers:
' the enumerations its forms name.
Namespace C1.Win.C1FlexGrid

    ''' <summary>
    ''' Only a few of the real enumeration's alignments are listed here; the real one also has top
    ''' and bottom alignments for each position.
    ''' </summary>
    Public Enum TextAlignEnum
        GeneralCenter
        LeftCenter
        CenterCenter
        RightCenter
    End Enum

    Public Enum AutoSearchEnum
        None
        FromTop
        FromCursor
    End Enum

    Public Enum AllowDraggingEnum
        None
        Columns
    End Enum

    Public Enum AllowSortingEnum
        None
        SingleColumn
    End Enum

    Public Enum AllowResizingEnum
        None
        Both
    End Enum

    Public Enum AllowMergingEnum
        None
    End Enum

    Public Enum SelectionModeEnum
        [Default]
        Cell
        Row
        ColumnRange
    End Enum

    Public Enum SortFlags
        None = 0
        Ascending = 1
        Descending = 2
    End Enum

    Public Enum CellStyleEnum
        Normal = 0
        Fixed = 2
        Highlight = 3
        EmptyArea = 9
        Subtotal1 = 14
        FirstCustomStyle = 20
    End Enum

    Public Enum ShowThemedHeadersEnum
        None
        All
    End Enum

    Public Enum ShowSortPositionEnum
        None
        Auto
    End Enum

    Public Enum VisualStyle
        Custom
        Office2010Blue
        Office2010Silver
    End Enum

    Public Enum PrintGridFlags
        None = 0
        ShowPreviewDialog = 1
    End Enum

    <Flags>
    Public Enum TreeStyleFlags
        None = 0
        Lines = 1
        Symbols = 2
        Complete = 3
    End Enum

    Public Enum NodeTypeEnum
        Parent
    End Enum

End Namespace

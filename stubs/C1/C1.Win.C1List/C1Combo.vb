' Small stand-in for the commercial combo control (C1.Win.C1List), written from the project's callers:
' a drop-down list whose items have columns (the first one is the item's text).
Imports System.ComponentModel

Namespace C1.Win.C1List

    Public Enum LineStyleEnum
        None
        [Single]
    End Enum

    Public Enum GradientModeEnum
        None
        Vertical
    End Enum

    Public Enum DataModeEnum
        Normal
        AddItem
    End Enum

    Public Enum ComboStyleEnum
        DropdownCombo
        DropdownList
    End Enum

    Public Enum DropdownPositionEnum
        [Default]
        FlushRight
    End Enum

    Public Enum MatchEntryEnum
        None
        Extended
    End Enum

    ' Named by an Imports line of the project; holds nothing.
    Public NotInheritable Class DropDownList
        Private Sub New()
        End Sub
    End Class

    Public Class RowDivider
        Public Property Style As LineStyleEnum = LineStyleEnum.None
    End Class

    Public Class Style
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property GradientMode As GradientModeEnum = GradientModeEnum.None
    End Class

    Public Class StyleCollection
        Private ReadOnly _styles As New Dictionary(Of String, Style)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(name As String) As Style
            Get
                If Not _styles.ContainsKey(name) Then _styles(name) = New Style()
                Return _styles(name)
            End Get
        End Property
    End Class

    Public Class C1Combo
        Inherits ComboBox
        Implements ISupportInitialize

        ' Raised when the drop-down list closes.
        Public Event Close As EventHandler

        Private ReadOnly _rowDivider As New RowDivider()
        Private ReadOnly _headingStyle As New Style()
        Private ReadOnly _style As New Style()
        Private ReadOnly _selectedStyle As New Style()
        Private ReadOnly _styles As New StyleCollection()
        Private ReadOnly _images As New List(Of Image)

        ' An item: its column values.
        Private Class ComboRow
            Public Cols() As String
            Public Overrides Function ToString() As String
                Return Cols(0)
            End Function
        End Class

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawFixed
            ' DropDownStyle stays DropDown whatever ComboStyle is set to, so text can be typed
            ' even with DropdownList, which in the real control allows only picking an item.
            DropDownStyle = ComboBoxStyle.DropDown
        End Sub

        Public Property AddItemSeparator As Char = ";"c
        Public Property AddItemCols As Integer = 1
        ''' <summary>
        ''' DataMode is only stored: items come only from AddItem, and setting it to Normal binds to
        ''' no data source, as it would in the real control.
        ''' </summary>
        Public Property DataMode As DataModeEnum = DataModeEnum.AddItem
        Public Property ComboStyle As ComboStyleEnum = ComboStyleEnum.DropdownCombo
        Public Property ColumnHeaders As Boolean
        Public Property Caption As String = ""
        Public Property ScrollTrack As Boolean = True
        ''' <summary>
        ''' LimitToList, AutoCompletion, MatchEntry, CharacterCasing and the look settings below are
        ''' only stored and never read here, so typed text is neither limited to the list nor
        ''' completed from it, as the real control does when these are set.
        ''' </summary>
        Public Property LimitToList As Boolean
        Public Property ExtendRightColumn As Boolean
        Public Property DropdownPosition As DropdownPositionEnum = DropdownPositionEnum.Default
        Public Property AutoCompletion As Boolean
        Public Property MatchEntry As MatchEntryEnum = MatchEntryEnum.None
        ' Width of each column in the list; 0: the list's width shared between the columns.
        Public Property ColumnWidth As Integer
        Public Property MatchEntryTimeout As Long = 2000
        Public Property MouseCursor As Cursor = Cursors.Default
        Public Property EditorHeight As Integer = 15
        Public Property EditorForeColor As Color = SystemColors.WindowText
        Public Property EditorFont As Font
        Public Property EditorBackColor As Color = SystemColors.Window
        Public Property DeadAreaBackColor As Color = Color.Empty
        Public Property ContentHeight As Integer = 15
        Public Property ColumnFooterHeight As Integer = 17
        Public Property ColumnCaptionHeight As Integer = 17
        Public Property CharacterCasing As CharacterCasing = CharacterCasing.Normal
        Public Property CaptionHeight As Integer = 17
        Public Property RowSubDividerColor As Color = Color.DarkGray
        ' Designer layout data: kept, not read.
        Public Property PropBag As String = ""

        Public ReadOnly Property RowDivider As RowDivider
            Get
                Return _rowDivider
            End Get
        End Property

        Public ReadOnly Property HeadingStyle As Style
            Get
                Return _headingStyle
            End Get
        End Property

        Public ReadOnly Property Style As Style
            Get
                Return _style
            End Get
        End Property

        Public ReadOnly Property SelectedStyle As Style
            Get
                Return _selectedStyle
            End Get
        End Property

        Public ReadOnly Property Styles As StyleCollection
            Get
                Return _styles
            End Get
        End Property

        Public ReadOnly Property Images As List(Of Image)
            Get
                Return _images
            End Get
        End Property

        ''' <summary>
        ''' BeginInit and EndInit do nothing here; settings made between them take effect at once.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' Adds an item from its column values joined by AddItemSeparator.
        Public Sub AddItem(text As String)
            Items.Add(New ComboRow With {.Cols = If(text, "").Split(AddItemSeparator)})
        End Sub

        ' The column captions: this list shows no header line, so they are not kept.
        Public Sub AddItemTitles(titles As String)
        End Sub

        Public Sub ClearItems()
            Items.Clear()
        End Sub

        ' Setting the text selects the item whose first column it is (no item when none is).
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                Dim found As Integer = -1
                For i As Integer = 0 To Items.Count - 1
                    If String.Equals(Items(i).ToString(), value, StringComparison.OrdinalIgnoreCase) Then found = i : Exit For
                Next
                If found >= 0 Then
                    SelectedIndex = found
                Else
                    SelectedIndex = -1
                    MyBase.Text = value
                End If
            End Set
        End Property

        ' Typed text that is an item's first column selects that item before LostFocus is raised.
        Protected Overrides Sub OnLostFocus(e As EventArgs)
            If SelectedIndex < 0 OrElse Not String.Equals(Items(SelectedIndex).ToString(), MyBase.Text, StringComparison.OrdinalIgnoreCase) Then Text = MyBase.Text
            MyBase.OnLostFocus(e)
        End Sub

        Protected Overrides Sub OnDropDownClosed(e As EventArgs)
            MyBase.OnDropDownClosed(e)
            RaiseEvent Close(Me, EventArgs.Empty)
        End Sub

        ' In the list, an item's columns side by side.
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                Dim it As Object = Items(e.Index)
                Dim cols() As String = If(TypeOf it Is ComboRow, DirectCast(it, ComboRow).Cols, New String() {Convert.ToString(it)})
                Dim n As Integer = Math.Max(1, Math.Max(AddItemCols, cols.Length))
                Dim w As Integer = If(ColumnWidth > 0, ColumnWidth, e.Bounds.Width \ n)
                Dim listing As Boolean = (e.State And DrawItemState.ComboBoxEdit) = 0
                Dim x As Integer = e.Bounds.Left
                For i As Integer = 0 To cols.Length - 1
                    Dim cw As Integer = If(i = cols.Length - 1 OrElse Not listing, e.Bounds.Right - x, w)
                    TextRenderer.DrawText(e.Graphics, cols(i), e.Font, New Rectangle(x + 2, e.Bounds.Top, Math.Max(0, cw - 4), e.Bounds.Height), e.ForeColor,
                                          TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix Or TextFormatFlags.SingleLine)
                    If Not listing Then Exit For
                    x += w
                Next
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub

    End Class

End Namespace

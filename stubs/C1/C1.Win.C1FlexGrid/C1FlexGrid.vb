' Small stand-in for the commercial grid control (C1.Win.C1FlexGrid), written from the project's callers:
' an owner-drawn grid of cells with fixed header rows/columns, selection, sorting, a text editor,
' check boxes, an outline, copy and print.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Globalization

Namespace C1.Win.C1FlexGrid

    Public Class C1FlexGrid
        Inherits Control
        Implements ISupportInitialize

        Public Event SelChange As EventHandler
        Public Event AfterSort As SortColEventHandler

        Private ReadOnly _rows As RowCollection
        Private ReadOnly _cols As ColumnCollection
        Private ReadOnly _styles As CellStyleCollection
        Private ReadOnly _tree As GridTree
        Private ReadOnly _vbar As New VScrollBar()
        Private ReadOnly _hbar As New HScrollBar()
        Private _editor As TextBox

        Private _row As Integer = -1, _col As Integer = -1, _rowSel As Integer = -1, _colSel As Integer = -1
        Private _mouseRow As Integer = -1, _mouseCol As Integer = -1
        Private _redraw As Boolean = True
        Private _initializing As Boolean
        Private _ready As Boolean
        Private _dragging As Boolean
        Private _sortDownCol As Integer = -1
        Private _sortCol As Integer = -1
        Private _sortOrder As SortFlags = SortFlags.None
        Private _searchText As String = ""
        Private _searchTime As DateTime

        ' Layout: top (content coordinates) of each row/column, -1 when hidden; display widths of columns.
        Private _rowTop() As Integer = {}
        Private _colLeft() As Integer = {}
        Private _colW() As Integer = {}
        Private _fixedH, _fixedW, _totalH, _totalW As Integer
        Private _layoutDirty As Boolean = True

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            _rows = New RowCollection(Me)
            _cols = New ColumnCollection(Me)
            _styles = New CellStyleCollection(Me)
            _tree = New GridTree(Me)
            _cols.Count = 10
            _rows.Count = 50
            _vbar.Visible = False
            _hbar.Visible = False
            AddHandler _vbar.ValueChanged, AddressOf ScrollChanged
            AddHandler _hbar.ValueChanged, AddressOf ScrollChanged
            Controls.Add(_vbar)
            Controls.Add(_hbar)
            TabStop = True
            _ready = True
            CountsChanged()
        End Sub

#Region "Plain settings"
        Public Property AutoSearch As AutoSearchEnum = AutoSearchEnum.None
        Public Property ExtendLastCol As Boolean
        ''' <summary>
        ''' AutoResize, AllowDragging, AllowResizing, AllowMergingFixed, VisualStyle,
        ''' ShowThemedHeaders and ShowSortPosition are only stored, and nothing in this stub reads
        ''' them. So there is no automatic sizing, no moving or resizing of columns with the mouse,
        ''' no merged headers, no themed look and no sort glyph, all of which the library provides
        ''' for these settings.
        ''' </summary>
        Public Property AutoResize As Boolean
        Public Property AllowDragging As AllowDraggingEnum = AllowDraggingEnum.Columns
        Public Property AllowSorting As AllowSortingEnum = AllowSortingEnum.SingleColumn
        Public Property AllowResizing As AllowResizingEnum = AllowResizingEnum.None
        Public Property AllowMergingFixed As AllowMergingEnum = AllowMergingEnum.None
        Public Property AllowEditing As Boolean = True
        Public Property AutoGenerateColumns As Boolean = True
        Public Property VisualStyle As VisualStyle = VisualStyle.Custom
        Public Property ShowThemedHeaders As ShowThemedHeadersEnum = ShowThemedHeadersEnum.None
        Public Property ShowSortPosition As ShowSortPositionEnum = ShowSortPositionEnum.Auto
        ' Kept as given; this grid takes its look from Styles.
        Public Property StyleInfo As String = ""

        Public Property SelectionMode As SelectionModeEnum
            Get
                Return _selMode
            End Get
            Set(value As SelectionModeEnum)
                _selMode = value
                Changed()
            End Set
        End Property
        Private _selMode As SelectionModeEnum = SelectionModeEnum.Default

        Public ReadOnly Property Rows As RowCollection
            Get
                Return _rows
            End Get
        End Property

        Public ReadOnly Property Cols As ColumnCollection
            Get
                Return _cols
            End Get
        End Property

        Public ReadOnly Property Styles As CellStyleCollection
            Get
                Return _styles
            End Get
        End Property

        Public ReadOnly Property Tree As GridTree
            Get
                Return _tree
            End Get
        End Property

        ' False: changes are not painted until it is set back to True.
        Public Property Redraw As Boolean
            Get
                Return _redraw
            End Get
            Set(value As Boolean)
                ' While this is False, only Changed skips repainting; selection changes and
                ' scrolling call Invalidate directly and still repaint. The library holds all
                ' painting until Redraw is True again.
                _redraw = value
                Changed()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            Changed()
        End Sub
#End Region

#Region "ColumnInfo"
        ' "<Cols>,<FixedCols>,<Rows>,<FixedRows>" then, for each column, "|<Caption>;<Width>;<DataType>;<Format>;<Visible>".
        ' A header of another shape sets only the column count and fixed columns.
        Public Property ColumnInfo As String
            Get
                Dim sb As New System.Text.StringBuilder()
                sb.Append(_cols.Count & "," & _cols.Fixed & "," & _rows.Count & "," & _rows.Fixed)
                For Each c As Column In _cols.List
                    Dim tn As String = ""
                    If c.DataType IsNot Nothing AndAlso c.DataType IsNot GetType(Object) Then tn = c.DataType.Name
                    sb.Append("|" & c.Caption & ";" & If(c.Width < 0, "", CStr(c.Width)) & ";" & tn & ";" & c.Format & ";" & If(c.Visible, "1", "0"))
                Next
                Return sb.ToString()
            End Get
            Set(value As String)
                If value Is Nothing Then Return
                Dim parts() As String = value.Split("|"c)
                Dim head() As String = parts(0).Split(","c)
                Dim n As Integer
                If head.Length >= 1 AndAlso Integer.TryParse(head(0).Trim(), n) Then _cols.Count = n
                If head.Length >= 2 AndAlso Integer.TryParse(head(1).Trim(), n) Then _cols.Fixed = n
                If head.Length = 4 Then
                    If Integer.TryParse(head(2).Trim(), n) Then _rows.Count = n
                    If Integer.TryParse(head(3).Trim(), n) Then _rows.Fixed = n
                End If
                For i As Integer = 1 To parts.Length - 1
                    If i - 1 >= _cols.Count Then Exit For
                    Dim f() As String = parts(i).Split(";"c)
                    Dim c As Column = _cols(i - 1)
                    c.Caption = f(0)
                    If f.Length > 1 AndAlso Integer.TryParse(f(1).Trim(), n) Then c.Width = n Else c.Width = -1
                    c.DataType = If(f.Length > 2, TypeFromName(f(2).Trim()), Nothing)
                    c.Format = If(f.Length > 3, f(3), "")
                    c.Visible = Not (f.Length > 4 AndAlso f(4).Trim() = "0")
                Next
                Changed()
            End Set
        End Property

        Private Shared Function TypeFromName(n As String) As Type
            Select Case n
                Case "String" : Return GetType(String)
                Case "Boolean" : Return GetType(Boolean)
                Case "Int16" : Return GetType(Short)
                Case "Int32" : Return GetType(Integer)
                Case "Int64" : Return GetType(Long)
                Case "Decimal" : Return GetType(Decimal)
                Case "Double" : Return GetType(Double)
                Case "Single" : Return GetType(Single)
                Case "DateTime" : Return GetType(DateTime)
                Case Else : Return Nothing
            End Select
        End Function
#End Region

#Region "Cells"
        Default Public Property Item(row As Integer, col As Integer) As Object
            Get
                CheckCell(row, col)
                Dim v As Object = Nothing
                _rows(row).Cells.TryGetValue(col, v)
                Return v
            End Get
            Set(value As Object)
                CheckCell(row, col)
                _rows(row).Cells(col) = Coerce(value, col, row)
                Changed()
            End Set
        End Property

        Private Sub CheckCell(row As Integer, col As Integer)
            If row < 0 OrElse row >= _rows.Count Then Throw New ArgumentOutOfRangeException("row", "Invalid row index: " & row)
            If col < 0 OrElse col >= _cols.Count Then Throw New ArgumentOutOfRangeException("col", "Invalid column index: " & col)
        End Sub

        ' A value put in a typed column takes the column's type when it can; otherwise it is kept as given.
        Private Function Coerce(value As Object, col As Integer, row As Integer) As Object
            Dim t As Type = _cols(col).DataType
            If row < _rows.Fixed OrElse t Is Nothing OrElse t Is GetType(Object) OrElse value Is Nothing OrElse TypeOf value Is DBNull Then Return value
            If t.IsInstanceOfType(value) Then Return value
            Dim s As String = TryCast(value, String)
            If t Is GetType(String) Then Return Convert.ToString(value, CultureInfo.CurrentCulture)
            If t Is GetType(Boolean) Then
                If s IsNot Nothing Then
                    Dim b As Boolean
                    If s.Trim() = "" Then Return False
                    If Boolean.TryParse(s.Trim(), b) Then Return b
                    If IsNumeric(s) Then Return CDbl(s) <> 0
                    Return value
                End If
                Try
                    Return Convert.ToBoolean(value)
                Catch
                    Return value
                End Try
            End If
            If s IsNot Nothing AndAlso s.Trim() = "" Then Return Nothing
            If t Is GetType(DateTime) AndAlso s IsNot Nothing Then
                Dim d As DateTime
                If _cols(col).Format <> "" AndAlso DateTime.TryParseExact(s.Trim(), _cols(col).Format, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return d
                If DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return d
                Return value
            End If
            Try
                Return Convert.ChangeType(value, t, CultureInfo.CurrentCulture)
            Catch
                Try
                    Return Convert.ChangeType(value, t, CultureInfo.InvariantCulture)
                Catch
                    Return value
                End Try
            End Try
        End Function

        ' The cell's text as shown (the column's Format applied).
        Public Function GetDataDisplay(row As Integer, col As Integer) As String
            Dim v As Object = Item(row, col)
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            Dim fmt As String = _cols(col).Format
            If row >= _rows.Fixed AndAlso fmt <> "" AndAlso TypeOf v Is IFormattable AndAlso Not TypeOf v Is String Then
                Return DirectCast(v, IFormattable).ToString(fmt, CultureInfo.CurrentCulture)
            End If
            Return Convert.ToString(v, CultureInfo.CurrentCulture)
        End Function

        Friend Function GetCellStyle(row As Integer, col As Integer) As CellStyle
            Dim s As CellStyle = Nothing
            _rows(row).Styles.TryGetValue(col, s)
            Return s
        End Function

        Friend Sub SetCellStyle(row As Integer, col As Integer, style As CellStyle)
            If style Is Nothing OrElse style Is _styles(CellStyleEnum.Normal) Then
                _rows(row).Styles.Remove(col)
            Else
                _rows(row).Styles(col) = style
            End If
            Changed()
        End Sub

        Public Sub SetCellImage(row As Integer, col As Integer, image As Image)
            CheckCell(row, col)
            If image Is Nothing Then _rows(row).Images.Remove(col) Else _rows(row).Images(col) = image
            Changed()
        End Sub

        Public Function GetCellRange(row As Integer, col As Integer) As CellRange
            Return New CellRange(Me, row, col, row, col)
        End Function

        Public Function GetCellRange(row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer) As CellRange
            Return New CellRange(Me, row1, col1, row2, col2)
        End Function

        ' Adds a row from tab-separated values (column 0 first), at the end or at the given index.
        Public Function AddItem(item As String) As Row
            Return AddItem(item, _rows.Count)
        End Function

        Public Function AddItem(item As String, index As Integer) As Row
            Dim r As New Row(Me)
            _rows.List.Insert(index, r)
            If _row >= index Then _row += 1
            If _rowSel >= index Then _rowSel += 1
            Dim vals() As String = If(item, "").Split(ControlChars.Tab)
            For c As Integer = 0 To Math.Min(vals.Length, _cols.Count) - 1
                r.Cells(c) = Coerce(vals(c), c, index)
            Next
            CountsChanged()
            Return r
        End Function

        Public Sub RemoveItem(index As Integer)
            _rows.List.RemoveAt(index)
            If _row > index Then _row -= 1
            If _rowSel > index Then _rowSel -= 1
            CountsChanged()
        End Sub

        ' The first row from rowStart whose cell in col shows the value (then from the top when wrap).
        Public Function FindRow(value As Object, rowStart As Integer, col As Integer, wrap As Boolean) As Integer
            Return FindRow(value, rowStart, col, False, True, wrap)
        End Function

        Public Function FindRow(value As Object, rowStart As Integer, col As Integer, caseSensitive As Boolean, fullMatch As Boolean, wrap As Boolean) As Integer
            Dim s As String = Convert.ToString(value, CultureInfo.CurrentCulture)
            Dim cmp As StringComparison = If(caseSensitive, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim n As Integer = _rows.Count
            For k As Integer = 0 To n - 1
                Dim r As Integer = rowStart + k
                If r >= n Then
                    If Not wrap Then Exit For
                    r = _rows.Fixed + (r - n)
                    If r >= rowStart Then Exit For
                End If
                If r < 0 OrElse col < 0 OrElse col >= _cols.Count Then Continue For
                For Each t As String In {Convert.ToString(Item(r, col), CultureInfo.CurrentCulture), GetDataDisplay(r, col)}
                    If fullMatch AndAlso String.Equals(t, s, cmp) Then Return r
                    If Not fullMatch AndAlso t.StartsWith(s, cmp) Then Return r
                Next
            Next
            Return -1
        End Function
#End Region

#Region "Selection"
        Public Property Row As Integer
            Get
                Return _row
            End Get
            Set(value As Integer)
                SetSel(value, _col, value, _col)
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return _col
            End Get
            Set(value As Integer)
                SetSel(_row, value, _row, value)
            End Set
        End Property

        Public Property RowSel As Integer
            Get
                Return _rowSel
            End Get
            Set(value As Integer)
                SetSel(_row, _col, value, _colSel)
            End Set
        End Property

        Public Property ColSel As Integer
            Get
                Return _colSel
            End Get
            Set(value As Integer)
                SetSel(_row, _col, _rowSel, value)
            End Set
        End Property

        Public ReadOnly Property MouseRow As Integer
            Get
                Return _mouseRow
            End Get
        End Property

        Public ReadOnly Property MouseCol As Integer
            Get
                Return _mouseCol
            End Get
        End Property

        ' The selected block, as the selection mode extends it.
        Public ReadOnly Property Selection As CellRange
            Get
                Dim rg As New CellRange(Me, _row, _col, _rowSel, _colSel)
                ' Only Cell, Row and ColumnRange reshape the block here; any other mode gives the
                ' plain rectangle from Row/Col to RowSel/ColSel. The library's ListBox mode, which
                ' picks separate rows, is not reproduced.
                Select Case _selMode
                    Case SelectionModeEnum.Cell
                        rg = New CellRange(Me, _row, _col, _row, _col)
                    Case SelectionModeEnum.Row
                        rg.c1 = _cols.Fixed : rg.c2 = _cols.Count - 1
                    Case SelectionModeEnum.ColumnRange
                        rg.r1 = _rows.Fixed : rg.r2 = _rows.Count - 1
                End Select
                Return rg
            End Get
        End Property

        Public Overloads Sub [Select](row As Integer, col As Integer)
            SetSel(row, col, row, col)
            ShowCell(row, col)
        End Sub

        Private Sub SetSel(row As Integer, col As Integer, rowSel As Integer, colSel As Integer)
            row = Clamp(row, _rows.Count) : rowSel = Clamp(rowSel, _rows.Count)
            col = Clamp(col, _cols.Count) : colSel = Clamp(colSel, _cols.Count)
            If _selMode = SelectionModeEnum.Cell Then rowSel = row : colSel = col
            If row = _row AndAlso col = _col AndAlso rowSel = _rowSel AndAlso colSel = _colSel Then Return
            EndEdit(True)
            _row = row : _col = col : _rowSel = rowSel : _colSel = colSel
            Invalidate()
            RaiseEvent SelChange(Me, EventArgs.Empty)
        End Sub

        Private Shared Function Clamp(v As Integer, count As Integer) As Integer
            If v >= count Then v = count - 1
            If v < -1 Then v = -1
            Return v
        End Function

        Private Function IsSelected(r As Integer, c As Integer) As Boolean
            If r < _rows.Fixed OrElse c < _cols.Fixed OrElse _row < 0 Then Return False
            Dim rg As CellRange = Selection
            If _selMode = SelectionModeEnum.Row Then Return r >= rg.r1 AndAlso r <= rg.r2
            If _col < 0 Then Return False
            Return r >= rg.r1 AndAlso r <= rg.r2 AndAlso c >= rg.c1 AndAlso c <= rg.c2
        End Function

        ' Scrolls so that the cell is in view.
        Public Sub ShowCell(row As Integer, col As Integer)
            DoLayout()
            If row >= _rows.Fixed AndAlso row < _rows.Count AndAlso _rowTop(row) >= 0 Then
                Dim top As Integer = _rowTop(row), bottom As Integer = top + _rows(row).HeightDisplay
                Dim vh As Integer = ViewHeight()
                If top - _vbar.Value < _fixedH Then
                    SetScroll(_vbar, top - _fixedH)
                ElseIf bottom - _vbar.Value > vh Then
                    SetScroll(_vbar, bottom - vh)
                End If
            End If
            If col >= _cols.Fixed AndAlso col < _cols.Count AndAlso _colLeft(col) >= 0 Then
                Dim l As Integer = _colLeft(col), r As Integer = l + _colW(col)
                Dim vw As Integer = ViewWidth()
                If l - _hbar.Value < _fixedW Then
                    SetScroll(_hbar, l - _fixedW)
                ElseIf r - _hbar.Value > vw Then
                    SetScroll(_hbar, Math.Min(r - vw, l - _fixedW))
                End If
            End If
        End Sub

        Private Shared Sub SetScroll(bar As ScrollBar, v As Integer)
            If Not bar.Visible Then Return
            bar.Value = Math.Max(bar.Minimum, Math.Min(v, bar.Maximum - bar.LargeChange + 1))
        End Sub
#End Region

#Region "Sizing"
        Public Sub AutoSizeCols()
            Using g As Graphics = CreateGraphics()
                For c As Integer = 0 To _cols.Count - 1
                    If Not _cols(c).Visible Then Continue For
                    Dim w As Integer = 20
                    For r As Integer = 0 To _rows.Count - 1
                        Dim cw As Integer = TextRenderer.MeasureText(g, GetDataDisplay(r, c), CellFont(r, c)).Width + 8
                        If _rows(r).Images.ContainsKey(c) Then cw += _rows(r).Images(c).Width + 2
                        If c = _tree.Column AndAlso _rows(r).IsNode Then cw += _rows(r).Node.Level * 14
                        If IsCheckCell(r, c) Then cw = Math.Max(cw, 20)
                        w = Math.Max(w, cw)
                    Next
                    _cols(c).Width = w
                Next
            End Using
        End Sub

        Public Sub AutoSizeRows()
            For r As Integer = 0 To _rows.Count - 1
                Dim lines As Integer = 1
                For c As Integer = 0 To _cols.Count - 1
                    lines = Math.Max(lines, GetDataDisplay(r, c).Split(ControlChars.Lf).Length)
                Next
                ' Heights here come from counting line feeds in the displayed text, so long text
                ' that would wrap keeps the default height, whereas the library measures the text.
                _rows(r).Height = If(lines > 1, lines * Font.Height + 4, -1)
            Next
        End Sub
#End Region

#Region "Sorting"
        Public Sub Sort(order As SortFlags, col As Integer)
            If col < 0 OrElse col >= _cols.Count OrElse _rows.Count - _rows.Fixed < 2 Then Return
            Dim data As List(Of Row) = _rows.List.GetRange(_rows.Fixed, _rows.Count - _rows.Fixed)
            Dim keyed As New List(Of KeyValuePair(Of Integer, Row))
            For i As Integer = 0 To data.Count - 1
                keyed.Add(New KeyValuePair(Of Integer, Row)(i, data(i)))
            Next
            ' Only a value equal to SortFlags.Descending reverses the order, so Descending
            ' combined with other flags sorts ascending, and CompareValues always ignores case.
            ' The library reads SortFlags as bit flags.
            Dim sign As Integer = If(order = SortFlags.Descending, -1, 1)
            keyed.Sort(Function(a, b)
                           Dim va As Object = Nothing, vb As Object = Nothing
                           a.Value.Cells.TryGetValue(col, va)
                           b.Value.Cells.TryGetValue(col, vb)
                           Dim k As Integer = CompareValues(va, vb) * sign
                           If k = 0 Then k = a.Key.CompareTo(b.Key)
                           Return k
                       End Function)
            For i As Integer = 0 To keyed.Count - 1
                _rows.List(_rows.Fixed + i) = keyed(i).Value
            Next
            _sortCol = col : _sortOrder = order
            Changed()
        End Sub

        Private Shared Function CompareValues(a As Object, b As Object) As Integer
            Dim na As Boolean = a Is Nothing OrElse TypeOf a Is DBNull OrElse (TypeOf a Is String AndAlso CStr(a) = "")
            Dim nb As Boolean = b Is Nothing OrElse TypeOf b Is DBNull OrElse (TypeOf b Is String AndAlso CStr(b) = "")
            If na OrElse nb Then Return If(na, 0, 1) - If(nb, 0, 1)
            If TypeOf a Is DateTime AndAlso TypeOf b Is DateTime Then Return DateTime.Compare(CDate(a), CDate(b))
            If TypeOf a Is Boolean AndAlso TypeOf b Is Boolean Then Return CBool(a).CompareTo(CBool(b))
            Dim da As Double, db As Double
            If Double.TryParse(Convert.ToString(a, CultureInfo.CurrentCulture), NumberStyles.Any, CultureInfo.CurrentCulture, da) AndAlso
               Double.TryParse(Convert.ToString(b, CultureInfo.CurrentCulture), NumberStyles.Any, CultureInfo.CurrentCulture, db) Then Return da.CompareTo(db)
            Dim ta As DateTime, tb As DateTime
            If TypeOf a Is String AndAlso TypeOf b Is String AndAlso DateTime.TryParse(CStr(a), ta) AndAlso DateTime.TryParse(CStr(b), tb) Then Return DateTime.Compare(ta, tb)
            Return String.Compare(Convert.ToString(a, CultureInfo.CurrentCulture), Convert.ToString(b, CultureInfo.CurrentCulture), StringComparison.CurrentCultureIgnoreCase)
        End Function

        Private Sub SortByHeader(col As Integer)
            Dim order As SortFlags = If(col = _sortCol AndAlso _sortOrder = SortFlags.Ascending, SortFlags.Descending, SortFlags.Ascending)
            Sort(order, col)
            RaiseEvent AfterSort(Me, New SortColEventArgs(col, order))
        End Sub
#End Region

#Region "Copy and print"
        ' Puts the selected cells on the clipboard as tab-separated lines.
        Public Sub Copy()
            Dim rg As CellRange = Selection
            If rg.r1 < 0 OrElse rg.c1 < 0 Then Return
            Dim sb As New System.Text.StringBuilder()
            For r As Integer = rg.r1 To rg.r2
                Dim vals As New List(Of String)
                For c As Integer = rg.c1 To rg.c2
                    If _cols(c).Visible Then vals.Add(GetDataDisplay(r, c))
                Next
                sb.Append(String.Join(vbTab, vals.ToArray())).Append(vbCrLf)
            Next
            If sb.Length > 0 Then Clipboard.SetText(sb.ToString())
        End Sub

        ' Prints the grid under a title, on as many pages as it needs, down and across (the columns past a page's width
        ' go on the next pages, before the next rows); with ShowPreviewDialog, in a preview window.
        ' With no printer installed, the pages are shown in a plain window instead.
        Public Sub PrintGrid(docName As String, flags As PrintGridFlags)
            If PrinterSettings.InstalledPrinters.Count = 0 Then
                ShowPages(docName)
                Return
            End If
            Dim doc As New PrintDocument()
            doc.DocumentName = docName
            Dim nextRow As Integer = 0, nextCol As Integer = 0
            AddHandler doc.BeginPrint, Sub(s, e)
                                           nextRow = _rows.Fixed : nextCol = _cols.Fixed
                                       End Sub
            AddHandler doc.PrintPage, Sub(s, e)
                                          nextRow = PrintPage(e.Graphics, e.MarginBounds, docName, nextRow, nextCol)
                                          e.HasMorePages = nextRow < _rows.Count OrElse nextCol > _cols.Fixed
                                      End Sub
            ' Only ShowPreviewDialog is tested; every other PrintGridFlags value is ignored here,
            ' while the library acts on them (its page-setup and print dialogs, fit-to-page
            ' sizing).
            If (flags And PrintGridFlags.ShowPreviewDialog) <> 0 Then
                Using dlg As New PrintPreviewDialog()
                    dlg.Document = doc
                    dlg.Text = docName
                    dlg.ShowDialog(FindForm())
                End Using
            Else
                doc.Print()
            End If
        End Sub

        ' The pages drawn on A4-sized images, one under the other in a window.
        Private Sub ShowPages(title As String)
            Using frm As New Form() With {.Text = title, .Width = 880, .Height = 700, .StartPosition = FormStartPosition.CenterParent}
                Dim pnl As New Panel() With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = SystemColors.AppWorkspace}
                frm.Controls.Add(pnl)
                Dim nextRow As Integer = _rows.Fixed, nextCol As Integer = _cols.Fixed, top As Integer = 10
                Do
                    Dim bmp As New Bitmap(827, 1169)
                    Using g As Graphics = Graphics.FromImage(bmp)
                        g.Clear(Color.White)
                        nextRow = PrintPage(g, New Rectangle(60, 60, 707, 1049), title, nextRow, nextCol)
                    End Using
                    pnl.Controls.Add(New PictureBox() With {.Image = bmp, .Size = bmp.Size, .Location = New Point(10, top)})
                    top += bmp.Height + 10
                Loop While nextRow < _rows.Count OrElse nextCol > _cols.Fixed
                frm.ShowDialog(FindForm())
            End Using
        End Sub

        ' Draws the fixed columns and those from firstCol that fit; firstCol becomes the next column to print (the first
        ' scrollable one once the rows' last columns are drawn). Returns the next row (firstRow while columns remain).
        Private Function PrintPage(g As Graphics, m As Rectangle, title As String, firstRow As Integer, ByRef firstCol As Integer) As Integer
            Dim y As Integer = m.Top
            Using tf As New Font(Font.FontFamily, Font.Size + 4, FontStyle.Bold)
                g.DrawString(title, tf, Brushes.Black, m.Left, y)
                y += CInt(tf.GetHeight(g)) + 6
            End Using
            DoLayout()
            Dim cols As New List(Of Integer)
            Dim x As Integer = m.Left, nextCol As Integer = _cols.Count
            For c As Integer = 0 To _cols.Count - 1
                If _colLeft(c) < 0 OrElse c >= _cols.Fixed AndAlso c < firstCol Then Continue For
                ' Each page takes at least one column past the fixed ones, even one wider than the page.
                If x + _colW(c) > m.Right AndAlso c > firstCol Then nextCol = c : Exit For
                cols.Add(c) : x += _colW(c)
            Next
            Dim drawRow As Action(Of Integer, Brush) = Sub(r As Integer, back As Brush)
                              Dim cx As Integer = m.Left
                              Dim h As Integer = _rows(r).HeightDisplay
                              For Each c As Integer In cols
                                  Dim rc As New Rectangle(cx, y, _colW(c), h)
                                  If back IsNot Nothing Then g.FillRectangle(back, rc)
                                  g.DrawRectangle(Pens.Gray, rc)
                                  Dim txt As String = If(IsCheckCell(r, c), If(CBoolSafe(Item(r, c)), "X", ""), GetDataDisplay(r, c))
                                  TextRenderer.DrawText(g, txt, CellFont(r, c), Rectangle.Inflate(rc, -2, 0), Color.Black, TextFlags(r, c))
                                  cx += _colW(c)
                              Next
                              y += h
                          End Sub
            For r As Integer = 0 To _rows.Fixed - 1
                If _rowTop(r) >= 0 Then drawRow(r, Brushes.LightGray)
            Next
            Dim rr As Integer = firstRow, drawn As Integer = 0
            While rr < _rows.Count
                If _rowTop(rr) >= 0 Then
                    ' Each page takes at least one row, even one taller than the page.
                    If y + _rows(rr).HeightDisplay > m.Bottom AndAlso drawn > 0 Then Exit While
                    drawRow(rr, Nothing)
                    drawn += 1
                End If
                rr += 1
            End While
            If nextCol < _cols.Count Then firstCol = nextCol : Return firstRow
            firstCol = _cols.Fixed
            Return rr
        End Function
#End Region

#Region "Layout"
        ' Layout is worked out again when next needed (painting, hit testing, scrolling to a cell).
        Friend Sub Changed()
            _layoutDirty = True
            If Not _ready OrElse _initializing OrElse Not _redraw Then Return
            Invalidate()
        End Sub

        ' Row or column count changed: keep the cursor on an existing cell.
        Friend Sub CountsChanged()
            If Not _ready Then Return
            _row = FixCursor(_row, _rows.Count, _rows.Fixed)
            _rowSel = FixCursor(_rowSel, _rows.Count, _rows.Fixed)
            _col = FixCursor(_col, _cols.Count, _cols.Fixed)
            _colSel = FixCursor(_colSel, _cols.Count, _cols.Fixed)
            Changed()
        End Sub

        Private Shared Function FixCursor(v As Integer, count As Integer, fixedCount As Integer) As Integer
            If v >= count Then v = count - 1
            If v < fixedCount Then v = If(count > fixedCount, fixedCount, -1)
            Return v
        End Function

        ' Writes the columns' captions into fixed row 0 when it appears.
        Friend Sub ShowCaptions()
            If Not _ready OrElse _rows.Count = 0 OrElse _rows.Fixed = 0 Then Return
            For c As Integer = 0 To _cols.Count - 1
                If Not _rows(0).Cells.ContainsKey(c) AndAlso _cols(c).CaptionText <> "" Then _rows(0).Cells(c) = _cols(c).CaptionText
            Next
        End Sub

        ' Rows hidden because a node above them is collapsed.
        Private Function TreeHidden() As Boolean()
            Dim hidden(_rows.Count - 1) As Boolean
            Dim hideBelow As Integer = -1
            For r As Integer = _rows.Fixed To _rows.Count - 1
                Dim rw As Row = _rows(r)
                If hideBelow >= 0 Then
                    If rw.IsNode AndAlso rw.Node.Level <= hideBelow Then
                        hideBelow = -1
                    Else
                        hidden(r) = True
                        Continue For
                    End If
                End If
                If rw.IsNode AndAlso rw.Node.Collapsed Then hideBelow = rw.Node.Level
            Next
            Return hidden
        End Function

        Private Sub DoLayout()
            If Not _layoutDirty Then Return
            _layoutDirty = False
            Dim hidden() As Boolean = TreeHidden()
            ReDim _rowTop(_rows.Count - 1)
            Dim y As Integer = 0
            For r As Integer = 0 To _rows.Count - 1
                If r = _rows.Fixed Then _fixedH = y
                If _rows(r).Visible AndAlso Not hidden(r) Then
                    _rowTop(r) = y : y += _rows(r).HeightDisplay
                Else
                    _rowTop(r) = -1
                End If
            Next
            If _rows.Fixed >= _rows.Count Then _fixedH = y
            _totalH = y
            ReDim _colLeft(_cols.Count - 1)
            ReDim _colW(_cols.Count - 1)
            Dim x As Integer = 0, last As Integer = -1
            For c As Integer = 0 To _cols.Count - 1
                If c = _cols.Fixed Then _fixedW = x
                If _cols(c).Visible Then
                    _colLeft(c) = x : _colW(c) = _cols(c).WidthDisplay : x += _colW(c) : last = c
                Else
                    _colLeft(c) = -1
                End If
            Next
            If _cols.Fixed >= _cols.Count Then _fixedW = x
            _totalW = x
            ' Scroll bars, then the last column stretched to the view's width.
            Dim needV As Boolean = _totalH > ClientSize.Height
            Dim needH As Boolean = _totalW > ClientSize.Width - If(needV, _vbar.Width, 0)
            If needH AndAlso Not needV Then needV = _totalH > ClientSize.Height - _hbar.Height
            _vbar.Visible = needV : _hbar.Visible = needH
            If ExtendLastCol AndAlso last >= 0 AndAlso _totalW < ViewWidth() Then
                _colW(last) += ViewWidth() - _totalW : _totalW = ViewWidth()
            End If
            Dim vw As Integer = ViewWidth(), vh As Integer = ViewHeight()
            _vbar.SetBounds(ClientSize.Width - _vbar.Width, 0, _vbar.Width, vh)
            _hbar.SetBounds(0, ClientSize.Height - _hbar.Height, vw, _hbar.Height)
            SetBar(_vbar, _totalH, vh, _fixedH, _rows.DefaultSize)
            SetBar(_hbar, _totalW, vw, _fixedW, 20)
        End Sub

        Private Function ViewWidth() As Integer
            Return ClientSize.Width - If(_vbar.Visible, _vbar.Width, 0)
        End Function

        Private Function ViewHeight() As Integer
            Return ClientSize.Height - If(_hbar.Visible, _hbar.Height, 0)
        End Function

        Private Shared Sub SetBar(bar As ScrollBar, total As Integer, view As Integer, fixedSize As Integer, small As Integer)
            If Not bar.Visible Then
                bar.Value = 0
                Return
            End If
            bar.Minimum = 0
            bar.Maximum = Math.Max(0, total - fixedSize - 1)
            bar.LargeChange = Math.Max(1, view - fixedSize)
            bar.SmallChange = Math.Max(1, small)
            If bar.Value > Math.Max(0, total - view) Then bar.Value = Math.Max(0, total - view)
        End Sub

        Private Sub ScrollChanged(sender As Object, e As EventArgs)
            EndEdit(True)
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Changed()
        End Sub

        ' Display rectangle of a cell (Nothing when hidden).
        Private Function CellRect(r As Integer, c As Integer) As Rectangle
            DoLayout()
            If _rowTop(r) < 0 OrElse _colLeft(c) < 0 Then Return Rectangle.Empty
            Dim x As Integer = _colLeft(c) - If(c >= _cols.Fixed, _hbar.Value, 0)
            Dim y As Integer = _rowTop(r) - If(r >= _rows.Fixed, _vbar.Value, 0)
            Return New Rectangle(x, y, _colW(c), _rows(r).HeightDisplay)
        End Function

        Private Sub HitTest(p As Point, ByRef row As Integer, ByRef col As Integer)
            DoLayout()
            row = -1 : col = -1
            If p.X >= ViewWidth() OrElse p.Y >= ViewHeight() Then Return
            For r As Integer = 0 To _rows.Count - 1
                If _rowTop(r) < 0 Then Continue For
                If r >= _rows.Fixed AndAlso p.Y < _fixedH Then Exit For
                Dim y As Integer = _rowTop(r) - If(r >= _rows.Fixed, _vbar.Value, 0)
                If p.Y >= y AndAlso p.Y < y + _rows(r).HeightDisplay Then row = r : Exit For
            Next
            For c As Integer = 0 To _cols.Count - 1
                If _colLeft(c) < 0 Then Continue For
                If c >= _cols.Fixed AndAlso p.X < _fixedW Then Exit For
                Dim x As Integer = _colLeft(c) - If(c >= _cols.Fixed, _hbar.Value, 0)
                If p.X >= x AndAlso p.X < x + _colW(c) Then col = c : Exit For
            Next
        End Sub
#End Region

#Region "Painting"
        Private Function IsCheckCell(r As Integer, c As Integer) As Boolean
            If r < _rows.Fixed Then Return False
            Return _cols(c).DataType Is GetType(Boolean) OrElse TypeOf Item(r, c) Is Boolean
        End Function

        Private Shared Function CBoolSafe(v As Object) As Boolean
            Try
                Return v IsNot Nothing AndAlso Not TypeOf v Is DBNull AndAlso CBool(v)
            Catch
                Return False
            End Try
        End Function

        Private Function CellFont(r As Integer, c As Integer) As Font
            Dim s As CellStyle = GetCellStyle(r, c)
            If s IsNot Nothing AndAlso s.Font IsNot Nothing Then Return s.Font
            Return Font
        End Function

        Private Function TextFlags(r As Integer, c As Integer) As TextFormatFlags
            Dim f As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix Or TextFormatFlags.SingleLine
            Dim a As TextAlignEnum = _cols(c).TextAlign
            If a = TextAlignEnum.GeneralCenter Then
                Dim v As Object = Item(r, c)
                a = If(r >= _rows.Fixed AndAlso v IsNot Nothing AndAlso (IsNumericType(v) OrElse TypeOf v Is DateTime), TextAlignEnum.RightCenter, TextAlignEnum.LeftCenter)
            End If
            If a = TextAlignEnum.RightCenter Then f = f Or TextFormatFlags.Right
            If a = TextAlignEnum.CenterCenter Then f = f Or TextFormatFlags.HorizontalCenter
            If _rows(r).HeightDisplay > Font.Height * 2 Then f = f And Not TextFormatFlags.SingleLine Or TextFormatFlags.WordBreak
            Return f
        End Function

        Private Shared Function IsNumericType(v As Object) As Boolean
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Decimal, TypeCode.Double, TypeCode.Single
                    Return True
            End Select
            Return False
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            DoLayout()
            Dim g As Graphics = e.Graphics
            Dim empty As Color = _styles.EmptyArea.BackColor
            If empty.A = 0 Then empty = If(Parent IsNot Nothing, Parent.BackColor, SystemColors.Control)
            g.Clear(empty)
            Dim vw As Integer = ViewWidth(), vh As Integer = ViewHeight()
            ' Scrolling cells first, then the fixed bands over them.
            PaintBand(g, _rows.Fixed, _rows.Count - 1, _cols.Fixed, _cols.Count - 1, New Rectangle(_fixedW, _fixedH, vw - _fixedW, vh - _fixedH))
            PaintBand(g, 0, _rows.Fixed - 1, _cols.Fixed, _cols.Count - 1, New Rectangle(_fixedW, 0, vw - _fixedW, _fixedH))
            PaintBand(g, _rows.Fixed, _rows.Count - 1, 0, _cols.Fixed - 1, New Rectangle(0, _fixedH, _fixedW, vh - _fixedH))
            PaintBand(g, 0, _rows.Fixed - 1, 0, _cols.Fixed - 1, New Rectangle(0, 0, _fixedW, _fixedH))
            If Focused AndAlso _row >= 0 AndAlso _col >= 0 AndAlso _selMode <> SelectionModeEnum.Row Then
                Dim rc As Rectangle = CellRect(_row, _col)
                If Not rc.IsEmpty Then ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(rc, -1, -1))
            End If
            MyBase.OnPaint(e)
        End Sub

        Private Sub PaintBand(g As Graphics, r1 As Integer, r2 As Integer, c1 As Integer, c2 As Integer, clip As Rectangle)
            If clip.Width <= 0 OrElse clip.Height <= 0 OrElse r2 < r1 OrElse c2 < c1 Then Return
            Dim state As Drawing2D.GraphicsState = g.Save()
            g.SetClip(clip)
            For r As Integer = r1 To r2
                If _rowTop(r) < 0 Then Continue For
                Dim top As Integer = _rowTop(r) - If(r >= _rows.Fixed, _vbar.Value, 0)
                If top >= clip.Bottom Then Exit For
                If top + _rows(r).HeightDisplay <= clip.Top Then Continue For
                For c As Integer = c1 To c2
                    If _colLeft(c) < 0 Then Continue For
                    Dim rc As Rectangle = CellRect(r, c)
                    If rc.Left >= clip.Right Then Exit For
                    If rc.Right > clip.Left Then PaintCell(g, r, c, rc)
                Next
            Next
            g.Restore(state)
        End Sub

        Private Sub PaintCell(g As Graphics, r As Integer, c As Integer, rc As Rectangle)
            Dim isFixed As Boolean = r < _rows.Fixed OrElse c < _cols.Fixed
            Dim st As CellStyle = If(isFixed, _styles(CellStyleEnum.Fixed), _styles(CellStyleEnum.Normal))
            Dim back As Color = st.BackColor, fore As Color = st.ForeColor
            Dim own As CellStyle = GetCellStyle(r, c)
            If own IsNot Nothing Then
                If Not own.BackColor.IsEmpty Then back = own.BackColor
                If Not own.ForeColor.IsEmpty Then fore = own.ForeColor
            End If
            If IsSelected(r, c) Then
                back = _styles(CellStyleEnum.Highlight).BackColor : fore = _styles(CellStyleEnum.Highlight).ForeColor
            End If
            If back.A = 0 Then back = SystemColors.Window
            Using b As New SolidBrush(back)
                g.FillRectangle(b, rc)
            End Using
            Using p As New Pen(If(isFixed, SystemColors.ControlDark, Color.Gainsboro))
                g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
                g.DrawLine(p, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
            End Using
            Dim inner As Rectangle = Rectangle.Inflate(rc, -2, 0)
            If c = _tree.Column AndAlso r >= _rows.Fixed AndAlso _rows(r).IsNode Then
                Dim box As Rectangle = NodeBox(r, rc)
                If HasChildren(r) Then
                    Using p As New Pen(_tree.LineColor)
                        g.FillRectangle(Brushes.White, box)
                        g.DrawRectangle(p, box)
                        g.DrawLine(p, box.Left + 2, box.Top + 4, box.Right - 2, box.Top + 4)
                        If _rows(r).Node.Collapsed Then g.DrawLine(p, box.Left + 4, box.Top + 2, box.Left + 4, box.Bottom - 2)
                    End Using
                End If
                inner = New Rectangle(box.Right + 3, rc.Top, Math.Max(0, rc.Right - box.Right - 5), rc.Height)
            End If
            Dim img As Image = Nothing
            If _rows(r).Images.TryGetValue(c, img) Then
                g.DrawImage(img, inner.Left, rc.Top + (rc.Height - img.Height) \ 2, img.Width, img.Height)
                inner = New Rectangle(inner.Left + img.Width + 2, inner.Top, Math.Max(0, inner.Width - img.Width - 2), inner.Height)
            End If
            If IsCheckCell(r, c) Then
                Dim sz As Integer = Math.Min(13, rc.Height - 2)
                Dim cb As New Rectangle(rc.Left + (rc.Width - sz) \ 2, rc.Top + (rc.Height - sz) \ 2, sz, sz)
                ControlPaint.DrawCheckBox(g, cb, If(CBoolSafe(Item(r, c)), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
            Else
                TextRenderer.DrawText(g, GetDataDisplay(r, c), CellFont(r, c), inner, fore, TextFlags(r, c))
            End If
        End Sub

        Private Function NodeBox(r As Integer, rc As Rectangle) As Rectangle
            Dim indent As Integer = (Math.Max(1, _rows(r).Node.Level) - 1) * 14
            Return New Rectangle(rc.Left + 3 + indent, rc.Top + (rc.Height - 9) \ 2, 9, 9)
        End Function

        Private Function HasChildren(r As Integer) As Boolean
            If r + 1 >= _rows.Count Then Return False
            Dim nx As Row = _rows(r + 1)
            Return Not nx.IsNode OrElse nx.Node.Level > _rows(r).Node.Level
        End Function
#End Region

#Region "Mouse and keyboard"
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            EndEdit(True)
            If CanFocus Then Focus()
            Dim r, c As Integer
            HitTest(e.Location, r, c)
            _mouseRow = r : _mouseCol = c
            _sortDownCol = -1
            If r >= 0 AndAlso c >= 0 Then
                If r < _rows.Fixed Then
                    ' Any AllowSorting value but None sorts by the one clicked column alone, and
                    ' SortByHeader only flips direction on that same column; the library's
                    ' multi-column sorting is not reproduced.
                    If e.Button = MouseButtons.Left AndAlso AllowSorting <> AllowSortingEnum.None Then _sortDownCol = c
                    If e.Button = MouseButtons.Left AndAlso _selMode = SelectionModeEnum.ColumnRange AndAlso c >= _cols.Fixed Then
                        If (ModifierKeys And Keys.Shift) <> 0 Then SetSel(_row, _col, _rowSel, c) Else SetSel(_rows.Fixed, c, _rows.Fixed, c)
                    End If
                Else
                    Dim cc As Integer = Math.Max(c, Math.Min(_cols.Fixed, _cols.Count - 1))
                    If c = _tree.Column AndAlso _rows(r).IsNode AndAlso HasChildren(r) AndAlso NodeBox(r, CellRect(r, c)).Contains(e.Location) Then
                        _rows(r).Node.Collapsed = Not _rows(r).Node.Collapsed
                    End If
                    If e.Button = MouseButtons.Left AndAlso (ModifierKeys And Keys.Shift) <> 0 Then
                        SetSel(_row, _col, r, cc)
                    ElseIf e.Button = MouseButtons.Left OrElse e.Button = MouseButtons.Right Then
                        SetSel(r, cc, r, cc)
                    End If
                    If e.Button = MouseButtons.Left Then
                        _dragging = True
                        If AllowEditing AndAlso c >= _cols.Fixed AndAlso IsCheckCell(r, c) Then Item(r, c) = Not CBoolSafe(Item(r, c))
                    End If
                End If
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            Dim r, c As Integer
            HitTest(e.Location, r, c)
            _mouseRow = r : _mouseCol = c
            If _dragging AndAlso r >= _rows.Fixed AndAlso c >= _cols.Fixed AndAlso _selMode <> SelectionModeEnum.Cell Then SetSel(_row, _col, r, c)
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            Dim r, c As Integer
            HitTest(e.Location, r, c)
            _mouseRow = r : _mouseCol = c
            _dragging = False
            If _sortDownCol >= 0 AndAlso c = _sortDownCol AndAlso r >= 0 AndAlso r < _rows.Fixed Then SortByHeader(c)
            _sortDownCol = -1
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            If _vbar.Visible Then SetScroll(_vbar, _vbar.Value - Math.Sign(e.Delta) * 3 * _rows.DefaultSize)
            MyBase.OnMouseWheel(e)
        End Sub

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled Then Return
            If e.KeyCode = Keys.F2 AndAlso AllowEditing Then
                StartEdit(Nothing) : e.Handled = True : Return
            End If
            Dim r As Integer = If(e.Shift, _rowSel, _row), c As Integer = If(e.Shift, _colSel, _col)
            Dim page As Integer = Math.Max(1, (ViewHeight() - _fixedH) \ Math.Max(1, _rows.DefaultSize) - 1)
            Select Case e.KeyCode
                Case Keys.Up : r = NextVisibleRow(r, -1)
                Case Keys.Down : r = NextVisibleRow(r, 1)
                Case Keys.PageUp : r = NextVisibleRow(r, -page)
                Case Keys.PageDown : r = NextVisibleRow(r, page)
                Case Keys.Left : c = NextVisibleCol(c, -1)
                Case Keys.Right : c = NextVisibleCol(c, 1)
                Case Keys.Home : If e.Control Then r = NextVisibleRow(_rows.Fixed - 1, 1) Else c = NextVisibleCol(_cols.Fixed - 1, 1)
                Case Keys.End : If e.Control Then r = NextVisibleRow(_rows.Count, -1) Else c = NextVisibleCol(_cols.Count, -1)
                Case Else : Return
            End Select
            If r < _rows.Fixed OrElse c < _cols.Fixed Then Return
            If e.Shift AndAlso _selMode <> SelectionModeEnum.Cell Then SetSel(_row, _col, r, c) Else SetSel(r, c, r, c)
            ShowCell(r, c)
            e.Handled = True
        End Sub

        ' The row steps visible rows away (stopping at the first/last).
        Private Function NextVisibleRow(r As Integer, steps As Integer) As Integer
            DoLayout()
            Dim dir As Integer = Math.Sign(steps), best As Integer = r
            Dim i As Integer = r
            For k As Integer = 1 To Math.Abs(steps)
                Do
                    i += dir
                Loop While i >= _rows.Fixed AndAlso i < _rows.Count AndAlso _rowTop(i) < 0
                If i < _rows.Fixed OrElse i >= _rows.Count Then Exit For
                best = i
            Next
            Return best
        End Function

        Private Function NextVisibleCol(c As Integer, dir As Integer) As Integer
            DoLayout()
            Dim i As Integer = c + dir
            While i >= _cols.Fixed AndAlso i < _cols.Count AndAlso _colLeft(i) < 0
                i += dir
            End While
            If i < _cols.Fixed OrElse i >= _cols.Count Then Return c
            Return i
        End Function

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse _row < _rows.Fixed OrElse _col < _cols.Fixed Then Return
            If AllowEditing Then
                If IsCheckCell(_row, _col) Then
                    If e.KeyChar = " "c Then Item(_row, _col) = Not CBoolSafe(Item(_row, _col)) : e.Handled = True
                ElseIf e.KeyChar >= " "c Then
                    StartEdit(e.KeyChar.ToString()) : e.Handled = True
                End If
            ElseIf AutoSearch <> AutoSearchEnum.None AndAlso e.KeyChar >= " "c Then
                If (DateTime.Now - _searchTime).TotalSeconds > 1 Then _searchText = ""
                _searchTime = DateTime.Now
                _searchText &= e.KeyChar
                Dim start As Integer = If(AutoSearch = AutoSearchEnum.FromTop, _rows.Fixed, _row)
                Dim found As Integer = FindRow(_searchText, start, _col, False, False, True)
                If found >= 0 Then [Select](found, _col)
                e.Handled = True
            End If
        End Sub
#End Region

#Region "Editing"
        Private Sub StartEdit(initial As String)
            If _row < _rows.Fixed OrElse _col < _cols.Fixed OrElse IsCheckCell(_row, _col) Then Return
            ShowCell(_row, _col)
            Dim rc As Rectangle = CellRect(_row, _col)
            If rc.IsEmpty Then Return
            If _editor Is Nothing Then
                _editor = New TextBox() With {.BorderStyle = BorderStyle.None, .Visible = False}
                AddHandler _editor.KeyDown, AddressOf EditorKeyDown
                AddHandler _editor.Leave, Sub(s, e) EndEdit(True)
                Controls.Add(_editor)
            End If
            _editor.Font = CellFont(_row, _col)
            _editor.Bounds = New Rectangle(rc.Left + 1, rc.Top + Math.Max(0, (rc.Height - _editor.PreferredHeight) \ 2), rc.Width - 2, Math.Min(rc.Height, _editor.PreferredHeight))
            _editor.Text = If(initial, GetDataDisplay(_row, _col))
            _editor.Tag = New Point(_col, _row)
            _editor.Visible = True
            _editor.Focus()
            If initial Is Nothing Then _editor.SelectAll() Else _editor.SelectionStart = _editor.Text.Length
        End Sub

        Private Sub EditorKeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then
                EndEdit(True) : Focus() : e.Handled = True : e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.Escape Then
                EndEdit(False) : Focus() : e.Handled = True : e.SuppressKeyPress = True
            End If
        End Sub

        Private Sub EndEdit(commit As Boolean)
            If _editor Is Nothing OrElse Not _editor.Visible Then Return
            Dim p As Point = CType(_editor.Tag, Point)
            _editor.Visible = False
            If commit AndAlso p.Y < _rows.Count AndAlso p.X < _cols.Count Then Item(p.Y, p.X) = _editor.Text
        End Sub
#End Region

    End Class

End Namespace

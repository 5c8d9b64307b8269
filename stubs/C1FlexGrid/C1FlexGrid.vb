' Stand-in for the grid control library C1.Win.C1FlexGrid: the grid control C1FlexGrid, with the members OATS uses.
' Cells hold values and are painted with the designer's ColumnInfo/StyleInfo styles; fixed rows and columns are
' headers; OwnerDrawCell is raised for each painted cell; selection follows the mouse and the keyboard.

Namespace C1.Win.C1FlexGrid

    Partial Public Class C1FlexGrid
        Inherits Control
        Implements ISupportInitialize

        Public Event OwnerDrawCell(sender As Object, e As OwnerDrawCellEventArgs)
        Public Event BeforeEdit(sender As Object, e As RowColEventArgs)
        Public Event ValidateEdit(sender As Object, e As ValidateEditEventArgs)
        Public Event AfterDragColumn(sender As Object, e As DragRowColEventArgs)

        Private ReadOnly _rows As RowCollection
        Private ReadOnly _cols As New ColumnCollection()
        Private ReadOnly _styles As CellStyleCollection
        Private ReadOnly _printer As New GridPrinter()
        ''' <summary>
        ''' This stub has only a vertical scroll bar, so columns wider than the control are clipped
        ''' at CellWidth rather than scrolled. The library also scrolls horizontally when ScrollBars
        ''' includes Horizontal.
        ''' </summary>
        Private ReadOnly _vs As New VScrollBar() With {.Dock = DockStyle.Right, .Visible = False}
        Private ReadOnly _edit As New TextBox() With {.Visible = False, .BorderStyle = Windows.Forms.BorderStyle.None}
        Private _columnInfo, _styleInfo As String
        Private _redraw As Boolean = True
        Private _initializing As Boolean
        Private _topRow, _maxTop As Integer
        Private _rowSel As Integer = -1
        Private _colSel, _mouseRow, _mouseCol As Integer
        Private _dragCol As Integer = -1
        Private _editRow, _editCol As Integer
        Private _scrollBars As ScrollBars = ScrollBars.Both
        Private _scrollOptions As ScrollFlags
        Private _highLight As HighLightEnum = HighLightEnum.Always
        Private _selectionMode As SelectionModeEnum
        Private _drawMode As DrawModeEnum
        Private _allowMerging As AllowMergingEnum
        Private _borderStyle As Util.BaseControls.BorderStyleEnum

        Public Sub New()
            _rows = New RowCollection(Me)
            _styles = New CellStyleCollection(Me)
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            MyBase.BackColor = SystemColors.Window
            Controls.Add(_vs)
            Controls.Add(_edit)
            AddHandler _vs.Scroll, AddressOf vs_Scroll
            AddHandler _edit.KeyDown, AddressOf edit_KeyDown
            AddHandler _edit.Leave, Sub() FinishEdit(True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            Relayout()
        End Sub

#Region "Cells, rows, columns and styles"

        Default Public Property Item(row As Integer, col As Integer) As Object
            Get
                Return _rows(row)(col)
            End Get
            Set(value As Object)
                _rows(row)(col) = value
            End Set
        End Property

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

        ''' <summary>
        ''' The column layout: "count,fixedCols,0,0,0,defaultWidth,Columns:" and then TAB-separated entries
        ''' "index{Width:80;Caption:"Text";Style:"TextAlign:CenterCenter;";…}".
        ''' </summary>
        Public Property ColumnInfo As String
            Get
                Return _columnInfo
            End Get
            Set(value As String)
                _columnInfo = value
                Dim k As Integer = value.IndexOf("Columns:")
                Dim head() As String = If(k < 0, value, value.Substring(0, k)).Split(","c)
                _cols.List.Clear()
                For i As Integer = 1 To CInt(head(0))
                    _cols.List.Add(New Column(Me))
                Next
                If head.Length > 1 Then _cols.Fixed = CInt(head(1))
                If head.Length > 5 AndAlso head(5) <> "" Then _cols.DefaultSize = CInt(head(5))
                _colSel = _cols.Fixed
                If k >= 0 Then
                    For Each entry As String In value.Substring(k + 8).Split(ChrW(9))
                        Dim b As Integer = entry.IndexOf("{"c)
                        If b <= 0 Then Continue For
                        Dim col As Column = _cols(CInt(entry.Substring(0, b)))
                        For Each p As KeyValuePair(Of String, String) In Pairs(entry.Substring(b + 1, entry.LastIndexOf("}"c) - b - 1))
                            Select Case p.Key
                                Case "Width" : col.Width = CInt(p.Value)
                                Case "Visible" : col.Visible = CBool(p.Value)
                                Case "AllowEditing" : col.AllowEditing = CBool(p.Value)
                                Case "AllowDragging" : col.AllowDragging = CBool(p.Value)
                                Case "Caption" : If _rows.Fixed > 0 Then _rows(0)(_cols.List.IndexOf(col)) = p.Value
                                Case "Style"
                                    col.Style = New CellStyle(Me, Nothing, _styles.Normal)
                                    col.Style.Parse(p.Value)
                                Case "StyleFixed"
                                    col.StyleFixed = New CellStyle(Me, Nothing, _styles.Normal)
                                    col.StyleFixed.Parse(p.Value)
                            End Select
                        Next
                    Next
                End If
                Relayout()
            End Set
        End Property

        ' "Key:Value;Key:"quoted;value";…" as key/value pairs.
        Private Shared Function Pairs(body As String) As List(Of KeyValuePair(Of String, String))
            Dim result As New List(Of KeyValuePair(Of String, String))
            Dim i As Integer = 0
            While i < body.Length
                Dim colon As Integer = body.IndexOf(":"c, i)
                If colon < 0 Then Exit While
                Dim key As String = body.Substring(i, colon - i).Trim()
                Dim j As Integer = colon + 1, value As String
                If j < body.Length AndAlso body(j) = """"c Then
                    Dim q As Integer = body.IndexOf(""""c, j + 1)
                    value = body.Substring(j + 1, q - j - 1)
                    i = body.IndexOf(";"c, q) + 1
                    If i = 0 Then i = body.Length
                Else
                    Dim semi As Integer = body.IndexOf(";"c, j)
                    If semi < 0 Then semi = body.Length
                    value = body.Substring(j, semi - j)
                    i = semi + 1
                End If
                result.Add(New KeyValuePair(Of String, String)(key, value))
            End While
            Return result
        End Function

        ''' <summary>The named styles: TAB-separated entries "Name{BackColor:Window;ForeColor:Red;Font:Arial, 9pt;…}".</summary>
        Public Property StyleInfo As String
            Get
                Return _styleInfo
            End Get
            Set(value As String)
                _styleInfo = value
                _styles.Reset()
                For Each entry As String In value.Split(ChrW(9))
                    Dim b As Integer = entry.IndexOf("{"c)
                    If b <= 0 Then Continue For
                    Dim s As CellStyle = _styles.GetOrAdd(entry.Substring(0, b).Trim())
                    s.Clear()
                    s.Parse(entry.Substring(b + 1, entry.LastIndexOf("}"c) - b - 1))
                Next
                Repaint()
            End Set
        End Property

        Public Function GetCellRange(r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer) As CellRange
            Return New CellRange(Me, r1, c1, r2, c2)
        End Function

        ''' <summary>Checked where a Boolean cell holds True, otherwise Unchecked.</summary>
        Public Function GetCellCheck(row As Integer, col As Integer) As CheckEnum
            Dim v As Object = Me(row, col)
            ' Any cell not holding Boolean True gives Unchecked, even one with no check box at
            ' all. The library returns None for cells that show no check box.
            Return If(TypeOf v Is Boolean AndAlso CBool(v), CheckEnum.Checked, CheckEnum.Unchecked)
        End Function

#End Region

#Region "Settings"

        ''' <summary>While False, changes are stored but not painted; setting True paints them.</summary>
        Public Property Redraw As Boolean
            Get
                Return _redraw
            End Get
            Set(value As Boolean)
                _redraw = value
                If value Then Relayout()
            End Set
        End Property

        Public Property AllowEditing As Boolean = True
        ' 0, the default, lets the fixed row's headers be dragged to move columns.
        Public Property AllowDragging As AllowDraggingEnum
        ''' <summary>
        ''' AllowResizing, AllowSorting, FocusRect, ShowButtons and ShowSort are only stored in this
        ''' stub. Clicking a header never sorts and dragging a column edge never resizes, whereas
        ''' the library does both when these settings allow it.
        ''' </summary>
        Public Property AllowResizing As AllowResizingEnum
        Public Property AllowSorting As AllowSortingEnum
        Public Property FocusRect As FocusRectEnum
        Public Property ShowButtons As ShowButtonsEnum
        Public Property ShowSort As Boolean

        Public Property AllowMerging As AllowMergingEnum
            Get
                Return _allowMerging
            End Get
            Set(value As AllowMergingEnum)
                _allowMerging = value
                Repaint()
            End Set
        End Property

        Public Property BorderStyle As Util.BaseControls.BorderStyleEnum
            Get
                Return _borderStyle
            End Get
            Set(value As Util.BaseControls.BorderStyleEnum)
                _borderStyle = value
                Repaint()
            End Set
        End Property

        Public Property DrawMode As DrawModeEnum
            Get
                Return _drawMode
            End Get
            Set(value As DrawModeEnum)
                _drawMode = value
                Repaint()
            End Set
        End Property

        Public Property HighLight As HighLightEnum
            Get
                Return _highLight
            End Get
            Set(value As HighLightEnum)
                _highLight = value
                Repaint()
            End Set
        End Property

        Public Property SelectionMode As SelectionModeEnum
            Get
                Return _selectionMode
            End Get
            Set(value As SelectionModeEnum)
                _selectionMode = value
                Repaint()
            End Set
        End Property

        Public Property ScrollBars As ScrollBars
            Get
                Return _scrollBars
            End Get
            Set(value As ScrollBars)
                _scrollBars = value
                Relayout()
            End Set
        End Property

        Public Property ScrollOptions As ScrollFlags
            Get
                Return _scrollOptions
            End Get
            Set(value As ScrollFlags)
                _scrollOptions = value
                Relayout()
            End Set
        End Property

        Public ReadOnly Property PrintParameters As GridPrinter
            Get
                Return _printer
            End Get
        End Property

#End Region

#Region "Selection"

        ''' <summary>The selected row (the cursor row); 0 or -1 selects none.</summary>
        Public Property RowSel As Integer
            Get
                Return _rowSel
            End Get
            Set(value As Integer)
                ' Setting RowSel moves the cursor row here. In the library, RowSel is the far end
                ' of the selection range, and the cursor row is set through Row.
                _rowSel = value
                Repaint()
            End Set
        End Property

        ''' <summary>
        ''' ColSel and Col both return the one selected column here. In the library, Col is the
        ''' cursor column and ColSel the far end of the selection, and the two can differ.
        ''' </summary>
        Public ReadOnly Property ColSel As Integer
            Get
                Return _colSel
            End Get
        End Property

        Public ReadOnly Property Col As Integer
            Get
                Return _colSel
            End Get
        End Property

        ''' <summary>The row under the mouse, or -1.</summary>
        Public ReadOnly Property MouseRow As Integer
            Get
                Return _mouseRow
            End Get
        End Property

        Private Sub SelectCell(r As Integer, c As Integer)
            r = Math.Max(_rows.Fixed, Math.Min(r, _rows.Count - 1))
            c = Math.Max(_cols.Fixed, Math.Min(c, _cols.Count - 1))
            If r < _rows.Fixed OrElse c < _cols.Fixed Then Return
            _rowSel = r : _colSel = c
            EnsureVisible(r)
            Repaint()
        End Sub

        Private Function IsHighlighted(r As Integer, c As Integer) As Boolean
            If _highLight = HighLightEnum.Never OrElse (_highLight = HighLightEnum.WithFocus AndAlso Not Focused) Then Return False
            If r <> _rowSel OrElse r < _rows.Fixed Then Return False
            Return _selectionMode = SelectionModeEnum.Row OrElse c = _colSel
        End Function

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            _mouseRow = RowAt(e.Y) : _mouseCol = ColAt(e.X)
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            _mouseRow = -1 : _mouseCol = -1
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            FinishEdit(True)
            If CanFocus Then Focus()
            _mouseRow = RowAt(e.Y) : _mouseCol = ColAt(e.X)
            Dim r As Integer = _mouseRow, c As Integer = _mouseCol
            If e.Button = MouseButtons.Left AndAlso r >= 0 AndAlso c >= 0 Then
                If r < _rows.Fixed Then
                    If AllowDragging <> AllowDraggingEnum.None AndAlso c >= _cols.Fixed AndAlso _cols(c).AllowDragging Then _dragCol = c
                ElseIf c >= _cols.Fixed Then
                    SelectCell(r, c)
                End If
            End If
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left AndAlso r >= _rows.Fixed AndAlso c >= 0 AndAlso _cols(c).DataType Is GetType(Boolean) Then StartEdit(r, c)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            If _dragCol >= 0 Then
                Dim target As Integer = ColAt(e.X), from As Integer = _dragCol
                _dragCol = -1
                If target >= _cols.Fixed AndAlso target <> from Then
                    Dim moved As Column = _cols(from)
                    _cols.List.RemoveAt(from)
                    _cols.List.Insert(target, moved)
                    Relayout()
                    RaiseEvent AfterDragColumn(Me, New DragRowColEventArgs(from, target))
                End If
            End If
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            If _mouseRow >= _rows.Fixed AndAlso _mouseCol >= 0 Then StartEdit(_mouseRow, _mouseCol)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            ScrollTo(_topRow - Math.Sign(e.Delta) * 3)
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
            Dim page As Integer = Math.Max(1, _vs.LargeChange)
            Select Case e.KeyCode
                Case Keys.Up : SelectCell(_rowSel - 1, _colSel)
                Case Keys.Down : SelectCell(If(_rowSel < _rows.Fixed, _rows.Fixed, _rowSel + 1), _colSel)
                Case Keys.Left : SelectCell(_rowSel, NextVisibleCol(_colSel, -1))
                Case Keys.Right : SelectCell(_rowSel, NextVisibleCol(_colSel, 1))
                Case Keys.PageUp : SelectCell(_rowSel - page, _colSel)
                Case Keys.PageDown : SelectCell(_rowSel + page, _colSel)
                Case Keys.Home : SelectCell(_rows.Fixed, _colSel)
                Case Keys.End : SelectCell(_rows.Count - 1, _colSel)
                Case Keys.F2, Keys.Space : If _rowSel >= _rows.Fixed Then StartEdit(_rowSel, _colSel)
            End Select
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If Not e.Handled AndAlso Not Char.IsControl(e.KeyChar) AndAlso e.KeyChar <> " "c AndAlso _rowSel >= _rows.Fixed AndAlso
               _cols(_colSel).DataType IsNot GetType(Boolean) Then
                StartEdit(_rowSel, _colSel, e.KeyChar.ToString())
            End If
        End Sub

        Private Function NextVisibleCol(c As Integer, dir As Integer) As Integer
            Dim i As Integer = c + dir
            While i >= _cols.Fixed AndAlso i < _cols.Count
                If _cols(i).Visible Then Return i
                i += dir
            End While
            Return c
        End Function

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Repaint()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            Repaint()
        End Sub

#End Region

#Region "Editing"

        ' Where the grid, the column and BeforeEdit allow it, a Boolean cell toggles (after ValidateEdit) and
        ' any other cell opens a text box whose text is stored when ValidateEdit does not cancel.
        Private Sub StartEdit(r As Integer, c As Integer, Optional typed As String = Nothing)
            If Not AllowEditing OrElse r < _rows.Fixed OrElse r >= _rows.Count OrElse c < _cols.Fixed OrElse c >= _cols.Count OrElse Not _cols(c).AllowEditing Then Return
            Dim before As New RowColEventArgs(r, c)
            RaiseEvent BeforeEdit(Me, before)
            If before.Cancel Then Return
            If _cols(c).DataType Is GetType(Boolean) Then
                Dim v As New ValidateEditEventArgs(r, c)
                RaiseEvent ValidateEdit(Me, v)
                If Not v.Cancel Then Me(r, c) = GetCellCheck(r, c) <> CheckEnum.Checked
                Return
            End If
            Dim bounds As Rectangle = CellBounds(r, c)
            If bounds.IsEmpty Then Return
            _editRow = r : _editCol = c
            _edit.Font = Look(r, c, False).Font
            _edit.Bounds = bounds
            _edit.Text = If(typed, Convert.ToString(Me(r, c)))
            _edit.Visible = True
            _edit.Focus()
            _edit.SelectionStart = _edit.Text.Length
        End Sub

        Private Sub FinishEdit(keep As Boolean)
            If Not _edit.Visible Then Return
            _edit.Visible = False
            ' If ValidateEdit cancels, the editor is already hidden and the typed text is dropped.
            ' Otherwise the text is stored as a String whatever the column's DataType. The library
            ' keeps the editor open when validation is cancelled and converts the text to the
            ' column's DataType.
            If keep AndAlso _editRow < _rows.Count AndAlso _editCol < _cols.Count Then
                Dim v As New ValidateEditEventArgs(_editRow, _editCol)
                RaiseEvent ValidateEdit(Me, v)
                If Not v.Cancel Then Me(_editRow, _editCol) = _edit.Text
            End If
            If CanFocus Then Focus()
        End Sub

        Private Sub edit_KeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then FinishEdit(True) : e.Handled = True
            If e.KeyCode = Keys.Escape Then FinishEdit(False) : e.Handled = True
        End Sub

#End Region

#Region "Layout and scrolling"

        ' Fixed rows stay at the top; the other rows start at _topRow.
        Private Iterator Function ShownRows() As IEnumerable(Of Integer)
            For r As Integer = 0 To Math.Min(_rows.Fixed, _rows.Count) - 1
                Yield r
            Next
            For r As Integer = Math.Max(_topRow, _rows.Fixed) To _rows.Count - 1
                Yield r
            Next
        End Function

        Private Function CellWidth() As Integer
            Return ClientSize.Width - If(_vs.Visible, _vs.Width, 0)
        End Function

        ' The row at y, or -1.
        Private Function RowAt(y As Integer) As Integer
            Dim top As Integer = 0
            For Each r As Integer In ShownRows()
                If top > ClientSize.Height Then Exit For
                If y >= top AndAlso y < top + _rows(r).Height Then Return r
                top += _rows(r).Height
            Next
            Return -1
        End Function

        ' The column at x, or -1.
        Private Function ColAt(x As Integer) As Integer
            Dim left As Integer = 0
            For c As Integer = 0 To _cols.Count - 1
                If Not _cols(c).Visible Then Continue For
                If x >= left AndAlso x < left + _cols(c).Width AndAlso x < CellWidth() Then Return c
                left += _cols(c).Width
            Next
            Return -1
        End Function

        Private Function CellBounds(r As Integer, c As Integer) As Rectangle
            Dim top As Integer = 0, left As Integer = 0
            For Each sr As Integer In ShownRows()
                If sr = r Then Exit For
                top += _rows(sr).Height
                If top > ClientSize.Height Then Return Rectangle.Empty
            Next
            For i As Integer = 0 To c - 1
                If _cols(i).Visible Then left += _cols(i).Width
            Next
            If r >= _rows.Fixed AndAlso r < _topRow Then Return Rectangle.Empty
            Return New Rectangle(left, top, _cols(c).Width, _rows(r).Height)
        End Function

        Friend Sub Repaint()
            If _redraw AndAlso Not _initializing Then Invalidate()
        End Sub

        ' After a change of rows, sizes or scroll settings: the scroll bar, the selection, then a repaint.
        Friend Sub Relayout()
            If Not _redraw OrElse _initializing Then Return
            If _rowSel >= _rows.Count Then _rowSel = If(_rows.Count > _rows.Fixed, _rows.Count - 1, -1)
            If _rowSel = -1 AndAlso _rows.Count > _rows.Fixed Then _rowSel = _rows.Fixed
            Dim first As Integer = _rows.Fixed, n As Integer = Math.Max(0, _rows.Count - first)
            Dim avail As Integer = ClientSize.Height
            For r As Integer = 0 To Math.Min(first, _rows.Count) - 1
                avail -= _rows(r).Height
            Next
            Dim fit As Integer = 0, used As Integer = 0
            For r As Integer = _rows.Count - 1 To first Step -1
                used += _rows(r).Height
                If used > avail Then Exit For
                fit += 1
            Next
            Dim need As Boolean = fit < n
            _maxTop = first + n - fit
            _topRow = Math.Max(first, Math.Min(_topRow, _maxTop))
            _vs.Visible = (_scrollBars And ScrollBars.Vertical) <> 0 AndAlso (need OrElse (_scrollOptions And ScrollFlags.AlwaysVisible) <> 0)
            _vs.Enabled = need
            _vs.Maximum = Math.Max(0, n - 1)
            _vs.LargeChange = Math.Max(1, fit)
            _vs.Value = Math.Min(_topRow - first, Math.Max(0, _vs.Maximum - _vs.LargeChange + 1))
            Invalidate()
        End Sub

        Private Sub ScrollTo(top As Integer)
            top = Math.Max(_rows.Fixed, Math.Min(top, _maxTop))
            If top = _topRow Then Return
            _topRow = top
            _vs.Value = Math.Min(_topRow - _rows.Fixed, Math.Max(0, _vs.Maximum - _vs.LargeChange + 1))
            Repaint()
        End Sub

        Private Sub EnsureVisible(r As Integer)
            If r < _rows.Fixed Then Return
            If r < _topRow Then ScrollTo(r) : Return
            Dim avail As Integer = ClientSize.Height
            For i As Integer = 0 To _rows.Fixed - 1
                avail -= _rows(i).Height
            Next
            Dim top As Integer = r, used As Integer = _rows(r).Height
            While top - 1 >= _topRow AndAlso used + _rows(top - 1).Height <= avail
                top -= 1
                used += _rows(top).Height
            End While
            If top > _topRow Then ScrollTo(top)
        End Sub

        Private Sub vs_Scroll(sender As Object, e As ScrollEventArgs)
            If (_scrollOptions And ScrollFlags.DelayedScroll) <> 0 AndAlso e.Type = ScrollEventType.ThumbTrack Then Return
            _topRow = _rows.Fixed + e.NewValue
            Repaint()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Relayout()
        End Sub

#End Region

    End Class

End Namespace

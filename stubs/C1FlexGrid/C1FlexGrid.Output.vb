' Stand-in for the grid control library C1.Win.C1FlexGrid: how C1FlexGrid paints, sorts, saves and prints its cells.

Namespace C1.Win.C1FlexGrid

    Partial Public Class C1FlexGrid

        Friend Class CellLook
            Public Back, Fore, Border As Color
            Public Font As Font
            Public Align As TextAlignEnum?
        End Class

        ' The styles of a cell from the bottom up: fixed or alternate-row style, column, row, cell, highlight.
        Private Function Layers(r As Integer, c As Integer, printing As Boolean) As List(Of CellStyle)
            Dim list As New List(Of CellStyle)
            Dim row As Row = _rows(r), col As Column = _cols(c)
            Dim cs As CellStyle = Nothing
            If r < _rows.Fixed OrElse c < _cols.Fixed Then
                list.Add(_styles.Fixed)
                list.Add(col.StyleFixed)
            Else
                If (r - _rows.Fixed) Mod 2 = 1 Then list.Add(_styles("Alternate"))
                list.Add(col.Style)
                list.Add(row.Style)
            End If
            If row.CellStyles.TryGetValue(col, cs) Then list.Add(cs)
            If Not printing AndAlso IsHighlighted(r, c) Then list.Add(_styles.Highlight)
            list.RemoveAll(Function(s) s Is Nothing)
            Return list
        End Function

        ' Each property comes from the topmost layer that sets it, else from Normal and the grid.
        Private Function Look(layers As List(Of CellStyle)) As CellLook
            Dim n As CellStyle = _styles.Normal
            Dim l As New CellLook With {.Back = n.BackColor, .Fore = If(n.Fore, ForeColor), .Font = If(n.StyleFont, Font),
                                        .Border = If(n.Border, SystemColors.ControlDark), .Align = n.Align}
            For Each s As CellStyle In layers
                If s.Back.HasValue Then l.Back = s.Back.Value
                If s.Fore.HasValue Then l.Fore = s.Fore.Value
                If s.Border.HasValue Then l.Border = s.Border.Value
                If s.StyleFont IsNot Nothing Then l.Font = s.StyleFont
                If s.Align.HasValue Then l.Align = s.Align
            Next
            Return l
        End Function

        Friend Function Look(r As Integer, c As Integer, printing As Boolean) As CellLook
            Return Look(Layers(r, c, printing))
        End Function

        Private Function CellText(r As Integer, c As Integer) As String
            Return Convert.ToString(Me(r, c))
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim empty As CellStyle = _styles("EmptyArea")
            g.Clear(If(empty Is Nothing, SystemColors.AppWorkspace, empty.BackColor))
            Dim width As Integer = CellWidth()
            g.SetClip(New Rectangle(0, 0, width, ClientSize.Height))
            Dim top As Integer = 0
            For Each r As Integer In ShownRows()
                If top >= ClientSize.Height Then Exit For
                DrawRow(g, r, top, width, False)
                top += _rows(r).Height
            Next
            g.ResetClip()
            If _borderStyle = Util.BaseControls.BorderStyleEnum.FixedSingle Then
                ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDarkDark, ButtonBorderStyle.Solid)
            End If
            MyBase.OnPaint(e)
        End Sub

        ' Draws one row at y; where merging is on for the row, neighbouring cells with the same text are one cell.
        Private Sub DrawRow(g As Graphics, r As Integer, y As Integer, width As Integer, printing As Boolean)
            Dim h As Integer = _rows(r).Height
            ' Only Free and FixedOnly merge in this stub, and only across a row. The library has
            ' further modes such as Spill and RestrictRows, and can also merge cells down a column
            ' where that column allows merging.
            Dim merge As Boolean = _rows(r).AllowMerging AndAlso (_allowMerging = AllowMergingEnum.Free OrElse
                                   (_allowMerging = AllowMergingEnum.FixedOnly AndAlso r < _rows.Fixed))
            Dim x As Integer = 0, c As Integer = 0
            While c < _cols.Count AndAlso x < width
                If Not _cols(c).Visible Then c += 1 : Continue While
                Dim w As Integer = _cols(c).Width, last As Integer = c
                Dim text As String = CellText(r, c)
                If merge AndAlso text <> "" Then
                    Dim nxt As Integer = last + 1
                    While nxt < _cols.Count AndAlso (Not _cols(nxt).Visible OrElse CellText(r, nxt) = text)
                        If _cols(nxt).Visible Then w += _cols(nxt).Width : last = nxt
                        nxt += 1
                    End While
                End If
                DrawCell(g, r, c, New Rectangle(x, y, w, h), printing)
                x += w
                c = last + 1
            End While
        End Sub

        Private Sub DrawCell(g As Graphics, r As Integer, c As Integer, rc As Rectangle, printing As Boolean)
            Dim layers As List(Of CellStyle) = Me.Layers(r, c, printing)
            If _drawMode = DrawModeEnum.OwnerDraw Then
                Dim top As CellStyle = If(layers.Count > 0, layers(layers.Count - 1), _styles.Normal)
                Dim e As New OwnerDrawCellEventArgs(r, c, top)
                RaiseEvent OwnerDrawCell(Me, e)
                ' Only e.Style is read back from the handler. The library also lets the handler
                ' change the text or image, or set Handled to draw the cell itself, and none of
                ' that is honoured here.
                If e.Style IsNot Nothing AndAlso e.Style IsNot top Then layers.Add(e.Style)
            End If
            Dim l As CellLook = Look(layers)
            Using b As New SolidBrush(l.Back)
                g.FillRectangle(b, rc)
            End Using
            Dim v As Object = Me(r, c)
            If r >= _rows.Fixed AndAlso _cols(c).DataType Is GetType(Boolean) Then
                Dim box As New Rectangle(rc.X + (rc.Width - 13) \ 2, rc.Y + (rc.Height - 13) \ 2, 13, 13)
                ControlPaint.DrawCheckBox(g, box, If(GetCellCheck(r, c) = CheckEnum.Checked, ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
            ElseIf v IsNot Nothing Then
                Dim align As TextAlignEnum = If(l.Align, If(TypeOf v Is String OrElse TypeOf v Is Boolean OrElse Not TypeOf v Is IConvertible OrElse TypeOf v Is Date,
                                                           TextAlignEnum.LeftCenter, TextAlignEnum.RightCenter))
                Using sf As New StringFormat(StringFormatFlags.NoWrap), fb As New SolidBrush(l.Fore)
                    sf.LineAlignment = StringAlignment.Center
                    sf.Alignment = If(align = TextAlignEnum.CenterCenter, StringAlignment.Center, If(align = TextAlignEnum.RightCenter, StringAlignment.Far, StringAlignment.Near))
                    g.DrawString(Convert.ToString(v), l.Font, fb, New RectangleF(rc.X + 2, rc.Y, rc.Width - 4, rc.Height), sf)
                End Using
            End If
            Using p As New Pen(l.Border)
                g.DrawLine(p, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
                g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
            End Using
        End Sub

        ''' <summary>Sorts the rows below the fixed rows by columns col1 to col2 (stable).</summary>
        Public Sub Sort(flags As SortFlags, col1 As Integer, col2 As Integer)
            Dim lo As Integer = Math.Min(col1, col2), hi As Integer = Math.Max(col1, col2)
            ' Only a flags value of exactly Descending reverses the order. Other SortFlags, such
            ' as IgnoreCase, are not applied here.
            Dim sign As Integer = If(flags = SortFlags.Descending, -1, 1)
            Dim cmp As Comparison(Of Row) = Function(a, b)
                                                For c As Integer = lo To hi
                                                    Dim d As Integer = CompareValues(a(c), b(c))
                                                    If d <> 0 Then Return sign * d
                                                Next
                                                Return 0
                                            End Function
            Dim first As Integer = Math.Min(_rows.Fixed, _rows.Count)
            Dim sorted As List(Of Row) = _rows.List.Skip(first).OrderBy(Function(x) x, Comparer(Of Row).Create(cmp)).ToList()
            _rows.List.RemoveRange(first, sorted.Count)
            _rows.List.AddRange(sorted)
            Repaint()
        End Sub

        ' Empty cells first; numbers by value, other values of one type by their own order, else as text.
        Private Shared Function CompareValues(a As Object, b As Object) As Integer
            If a Is Nothing OrElse b Is Nothing Then Return If(a Is Nothing, If(b Is Nothing, 0, -1), 1)
            If IsNumber(a) AndAlso IsNumber(b) Then Return Convert.ToDouble(a).CompareTo(Convert.ToDouble(b))
            If a.GetType() Is b.GetType() AndAlso TypeOf a Is IComparable Then Return CType(a, IComparable).CompareTo(b)
            Return String.Compare(Convert.ToString(a), Convert.ToString(b))
        End Function

        Private Shared Function IsNumber(v As Object) As Boolean
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function

        ' The columns written or printed: from the first non-fixed one unless fixed cells are wanted, hidden ones skipped where asked.
        Private Function OutputCols(withFixed As Boolean, visibleOnly As Boolean) As List(Of Integer)
            Dim list As New List(Of Integer)
            For c As Integer = If(withFixed, 0, _cols.Fixed) To _cols.Count - 1
                If Not visibleOnly OrElse _cols(c).Visible Then list.Add(c)
            Next
            Return list
        End Function

        ''' <summary>Writes the cells to the file, one line a row, in the given encoding.</summary>
        Public Sub SaveGrid(fileName As String, format As FileFormatEnum, flags As FileFlags, encoding As Text.Encoding)
            Dim withFixed As Boolean = (flags And FileFlags.IncludeFixedCells) <> 0
            Dim cols As List(Of Integer) = OutputCols(withFixed, (flags And FileFlags.VisibleOnly) <> 0)
            ' The format argument is never read, so every format is written as comma-separated
            ' text. The library writes tab-separated text for TextTab and a workbook for Excel.
            Using w As New IO.StreamWriter(fileName, False, encoding)
                For r As Integer = If(withFixed, 0, _rows.Fixed) To _rows.Count - 1
                    Dim cells As New List(Of String)
                    For Each c As Integer In cols
                        Dim s As String = CellText(r, c)
                        If s.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then s = """" & s.Replace("""", """""") & """"
                        cells.Add(s)
                    Next
                    w.WriteLine(String.Join(",", cells))
                Next
            End Using
        End Sub

        ''' <summary>Sets each visible column's width to its widest text.</summary>
        Public Sub AutoSizeCols()
            Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
                For c As Integer = 0 To _cols.Count - 1
                    If Not _cols(c).Visible Then Continue For
                    Dim w As Single = If(_cols(c).DataType Is GetType(Boolean), 16, 0)
                    For r As Integer = 0 To _rows.Count - 1
                        Dim s As String = CellText(r, c)
                        If s <> "" Then w = Math.Max(w, g.MeasureString(s, Look(r, c, True).Font).Width)
                    Next
                    _cols(c).Width = CInt(Math.Ceiling(w)) + 6
                Next
            End Using
        End Sub

        Private _printRow As Integer
        Private _printHeader, _printFooter As String

        ''' <summary>
        ''' Prints the cells through PrintParameters.PrintDocument: the header above and the footer below each page,
        ''' the fixed rows at the top of each page, the columns scaled down to the page width where wider.
        ''' </summary>
        Public Sub PrintGrid(docName As String, flags As Integer, header As String, footer As String)
            ' The flags argument is ignored. In the library it picks options such as fitting the
            ' grid to the page width or showing a print or preview dialog first.
            Dim doc As PagePrinter = _printer.PrintDocument
            doc.DocumentName = docName
            _printHeader = header : _printFooter = footer
            _printRow = _rows.Fixed
            AddHandler doc.PrintPage, AddressOf PrintPage
            Try
                doc.Print()
            Finally
                RemoveHandler doc.PrintPage, AddressOf PrintPage
            End Try
        End Sub

        Private Sub PrintPage(sender As Object, e As PrintPageEventArgs)
            Dim g As Graphics = e.Graphics, area As Rectangle = e.MarginBounds
            Dim f As Font = Look(New List(Of CellStyle)).Font
            Dim lineH As Single = f.GetHeight(g)
            ' The header and footer are each drawn as one left-aligned string. The library splits
            ' them at tab characters into left, centre and right parts.
            g.DrawString(_printHeader, f, Brushes.Black, area.Left, area.Top)
            g.DrawString(_printFooter, f, Brushes.Black, area.Left, area.Bottom - lineH)
            Dim total As Integer = 0
            For Each c As Integer In OutputCols(True, True)
                total += _cols(c).Width
            Next
            Dim scale As Single = If(total > area.Width, CSng(area.Width / total), 1.0F)
            Dim state = g.Save()
            g.TranslateTransform(area.Left, area.Top + lineH * 1.5F)
            g.ScaleTransform(scale, scale)
            Dim room As Single = (area.Height - lineH * 3) / scale
            Dim y As Integer = 0
            For r As Integer = 0 To Math.Min(_rows.Fixed, _rows.Count) - 1
                DrawRow(g, r, y, total, True)
                y += _rows(r).Height
            Next
            Dim printed As Integer = 0
            While _printRow < _rows.Count AndAlso (printed = 0 OrElse y + _rows(_printRow).Height <= room)
                DrawRow(g, _printRow, y, total, True)
                y += _rows(_printRow).Height
                _printRow += 1 : printed += 1
            End While
            g.Restore(state)
            e.HasMorePages = _printRow < _rows.Count
        End Sub

    End Class

End Namespace

' Stand-in for the grid control library C1.Win.C1FlexGrid: rows, columns, cell styles and ranges of the grid.
Namespace C1.Win.C1FlexGrid

    Public Class Row
        Friend ReadOnly Grid As C1FlexGrid
        Friend ReadOnly Values As New Dictionary(Of Column, Object)
        Friend ReadOnly CellStyles As New Dictionary(Of Column, CellStyle)
        Private _style As CellStyle
        Private _height As Integer = -1
        Private _allowMerging As Boolean

        Friend Sub New(grid As C1FlexGrid)
            Me.Grid = grid
        End Sub

        ''' <summary>The value in column col of this row.</summary>
        Default Public Property Item(col As Integer) As Object
            Get
                Dim v As Object = Nothing
                Values.TryGetValue(Grid.Cols(col), v)
                Return v
            End Get
            Set(value As Object)
                Dim c As Column = Grid.Cols(col)
                ' Cells below the fixed rows take the column's DataType.
                If value IsNot Nothing AndAlso c.DataType IsNot Nothing AndAlso Not c.DataType.IsInstanceOfType(value) AndAlso
                   Grid.Rows.List.IndexOf(Me) >= Grid.Rows.Fixed Then
                    value = If(c.DataType Is GetType(Boolean), CBool(value), Convert.ChangeType(value, c.DataType))
                End If
                Values(c) = value
                Grid.Repaint()
            End Set
        End Property

        Public Sub Clear(flags As ClearFlags)
            If (flags And ClearFlags.Content) <> 0 Then Values.Clear()
            Grid.Repaint()
        End Sub

        ''' <summary>The row's height in pixels; -1 leaves it at Rows.DefaultSize.</summary>
        Public Property Height As Integer
            Get
                ' The library's Row.Height returns -1 for a row left at the default size and gives
                ' the drawn height through HeightDisplay; this stub returns Rows.DefaultSize
                ' instead, so a check for -1 never matches here.
                Return If(_height < 0, Grid.Rows.DefaultSize, _height)
            End Get
            Set(value As Integer)
                _height = value
                Grid.Relayout()
            End Set
        End Property

        Public Property AllowMerging As Boolean
            Get
                Return _allowMerging
            End Get
            Set(value As Boolean)
                _allowMerging = value
                Grid.Repaint()
            End Set
        End Property

        Public Property Style As CellStyle
            Get
                Return _style
            End Get
            Set(value As CellStyle)
                _style = value
                Grid.Repaint()
            End Set
        End Property

        ''' <summary>The row's own style, made on first use from the style it had.</summary>
        Public ReadOnly Property StyleNew As CellStyle
            Get
                If _style Is Nothing OrElse _style.Name IsNot Nothing Then
                    Dim s As New CellStyle(Grid, Nothing, Grid.Styles.Normal)
                    If _style IsNot Nothing Then s.CopyOwn(_style)
                    _style = s
                End If
                Return _style
            End Get
        End Property
    End Class

    Public Class RowCollection
        Private ReadOnly grid As C1FlexGrid
        Friend ReadOnly List As New List(Of Row)
        Private _fixed As Integer = 1
        Private _defaultSize As Integer = 17

        Friend Sub New(grid As C1FlexGrid)
            Me.grid = grid
            List.Add(New Row(grid))
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return List(index)
            End Get
        End Property

        Public Property Count As Integer
            Get
                Return List.Count
            End Get
            Set(value As Integer)
                If value < 0 Then Throw New ArgumentOutOfRangeException("value")
                If value < List.Count Then List.RemoveRange(value, List.Count - value)
                While List.Count < value
                    List.Add(New Row(grid))
                End While
                grid.Relayout()
            End Set
        End Property

        Public Property Fixed As Integer
            Get
                Return _fixed
            End Get
            Set(value As Integer)
                _fixed = value
                grid.Relayout()
            End Set
        End Property

        Public Property DefaultSize As Integer
            Get
                Return _defaultSize
            End Get
            Set(value As Integer)
                _defaultSize = value
                grid.Relayout()
            End Set
        End Property

        Public Function Add() As Row
            Return Insert(List.Count)
        End Function

        Public Function Insert(index As Integer) As Row
            Dim r As New Row(grid)
            List.Insert(index, r)
            grid.Relayout()
            Return r
        End Function

        Public Sub RemoveRange(index As Integer, count As Integer)
            List.RemoveRange(index, count)
            grid.Relayout()
        End Sub
    End Class

    Public Class Column
        Private ReadOnly grid As C1FlexGrid
        Private _width As Integer = -1
        ''' <summary>
        ''' Visible, AllowEditing, AllowDragging, Style and StyleFixed are Friend fields here, not
        ''' public properties as in the library's Column, so setting them neither repaints nor
        ''' relays out the grid.
        ''' </summary>
        Friend Visible As Boolean = True
        Friend AllowEditing As Boolean = True
        Friend AllowDragging As Boolean = True
        Friend Style As CellStyle
        Friend StyleFixed As CellStyle

        Friend Sub New(grid As C1FlexGrid)
            Me.grid = grid
        End Sub

        ''' <summary>The width in pixels; -1 leaves it at the default width of the ColumnInfo header.</summary>
        Public Property Width As Integer
            Get
                ' The library's Column.Width returns -1 for a column left at the default width and
                ' gives the drawn width through WidthDisplay; this stub returns Cols.DefaultSize
                ' instead.
                Return If(_width < 0, grid.Cols.DefaultSize, _width)
            End Get
            Set(value As Integer)
                _width = value
                grid.Relayout()
            End Set
        End Property

        ''' <summary>The type the column's cells hold (from DataType in its style), or Nothing.</summary>
        Public ReadOnly Property DataType As Type
            Get
                Return If(Style Is Nothing, Nothing, Style.DataType)
            End Get
        End Property
    End Class

    Public Class ColumnCollection
        ''' <summary>
        ''' The library lets Cols.Count be set and columns be added or inserted; this stub has a
        ''' read-only Count and no Add or Insert, so columns come only from List. Fixed and
        ''' DefaultSize are plain fields that do not relay out the grid when set.
        ''' </summary>
        Friend ReadOnly List As New List(Of Column)
        Friend Fixed As Integer
        Friend DefaultSize As Integer = 85

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return List(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A cell style. Properties not set on it come from its parent (Normal), and Normal's from the grid.
    ''' </summary>
    Public Class CellStyle
        Private ReadOnly grid As C1FlexGrid
        Friend ReadOnly Name As String
        Friend ReadOnly Parent As CellStyle
        ''' <summary>
        ''' The library's CellStyle has public ForeColor, Border, Font and DataType properties; here
        ''' these are Friend fields, set only through Parse, CopyOwn and Reset, and only BackColor
        ''' and TextAlign are public.
        ''' </summary>
        Friend Back, Fore, Border As Color?
        Friend Align As TextAlignEnum?
        Friend StyleFont As Font
        Friend DataType As Type

        Friend Sub New(grid As C1FlexGrid, name As String, parent As CellStyle)
            Me.grid = grid : Me.Name = name : Me.Parent = parent
        End Sub

        Public Property BackColor As Color
            Get
                If Back.HasValue Then Return Back.Value
                Return If(Parent Is Nothing, grid.BackColor, Parent.BackColor)
            End Get
            Set(value As Color)
                Back = value
                grid.Repaint()
            End Set
        End Property

        Public Property TextAlign As TextAlignEnum
            Get
                If Align.HasValue Then Return Align.Value
                Return If(Parent Is Nothing, TextAlignEnum.LeftCenter, Parent.TextAlign)
            End Get
            Set(value As TextAlignEnum)
                Align = value
                grid.Repaint()
            End Set
        End Property

        Friend Sub Clear()
            Back = Nothing : Fore = Nothing : Border = Nothing : Align = Nothing : StyleFont = Nothing : DataType = Nothing
        End Sub

        Friend Sub CopyOwn(s As CellStyle)
            Back = s.Back : Fore = s.Fore : Border = s.Border : Align = s.Align : StyleFont = s.StyleFont : DataType = s.DataType
        End Sub

        ''' <summary>Sets the properties of a designer style text such as "BackColor:Window;Font:Arial, 9pt;".</summary>
        Friend Sub Parse(text As String)
            For Each pair As String In text.Split(";"c)
                Dim k As Integer = pair.IndexOf(":"c)
                If k <= 0 Then Continue For
                Dim value As String = pair.Substring(k + 1).Trim()
                Select Case pair.Substring(0, k).Trim()
                    Case "BackColor" : Back = ParseColor(value)
                    Case "ForeColor" : Fore = ParseColor(value)
                    Case "Border" : Dim p() As String = value.Split(","c) : If p.Length > 2 Then Border = ParseColor(p(2))
                    Case "TextAlign" : Align = CType([Enum].Parse(GetType(TextAlignEnum), value), TextAlignEnum)
                    Case "Font" : StyleFont = ParseFont(value)
                    Case "DataType" : DataType = Type.GetType(value)
                End Select
            Next
        End Sub

        ' "235, 255, 200" or a colour name such as "Window" or "Khaki".
        Private Shared Function ParseColor(text As String) As Color
            Dim p() As String = text.Split(","c)
            If p.Length = 3 Then Return Color.FromArgb(CInt(p(0)), CInt(p(1)), CInt(p(2)))
            If p.Length = 4 Then Return Color.FromArgb(CInt(p(0)), CInt(p(1)), CInt(p(2)), CInt(p(3)))
            Return Color.FromName(text.Trim())
        End Function

        ' "Arial, 8.25pt" or "Arial, 9pt, style=Bold, Italic".
        Private Shared Function ParseFont(text As String) As Font
            Dim p() As String = text.Split(","c)
            Dim size As Single = 8.25F
            Dim fs As FontStyle = FontStyle.Regular
            If p.Length > 1 Then size = Single.Parse(p(1).Trim().Replace("pt", ""), Globalization.CultureInfo.InvariantCulture)
            For i As Integer = 2 To p.Length - 1
                Dim s As String = p(i).Trim()
                If s.StartsWith("style=") Then s = s.Substring(6)
                fs = fs Or CType([Enum].Parse(GetType(FontStyle), s), FontStyle)
            Next
            Return New Font(p(0).Trim(), size, fs)
        End Function
    End Class

    Public Class CellStyleCollection
        Private ReadOnly grid As C1FlexGrid
        Friend ReadOnly ByName As New Dictionary(Of String, CellStyle)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly _normal As CellStyle

        Friend Sub New(grid As C1FlexGrid)
            Me.grid = grid
            _normal = New CellStyle(grid, "Normal", Nothing)
            ByName("Normal") = _normal
            Reset()
        End Sub

        ' The built-in styles the grid draws with, at their defaults.
        Friend Sub Reset()
            For Each s As CellStyle In ByName.Values
                s.Clear()
            Next
            _normal.Border = SystemColors.ControlDark
            With GetOrAdd("Fixed") : .Back = SystemColors.Control : .Fore = SystemColors.ControlText : End With
            With GetOrAdd("Highlight") : .Back = SystemColors.Highlight : .Fore = SystemColors.HighlightText : End With
            GetOrAdd("Alternate")
            With GetOrAdd("EmptyArea") : .Back = SystemColors.AppWorkspace : End With
        End Sub

        Friend Function GetOrAdd(name As String) As CellStyle
            Dim s As CellStyle = Nothing
            If Not ByName.TryGetValue(name, s) Then
                s = New CellStyle(grid, name, _normal)
                ByName(name) = s
            End If
            Return s
        End Function

        ''' <summary>The named style, or Nothing where no style has that name.</summary>
        Default Public ReadOnly Property Item(name As String) As CellStyle
            Get
                Dim s As CellStyle = Nothing
                ByName.TryGetValue(name, s)
                Return s
            End Get
        End Property

        Public ReadOnly Property Normal As CellStyle
            Get
                Return _normal
            End Get
        End Property

        Public ReadOnly Property Fixed As CellStyle
            Get
                Return ByName("Fixed")
            End Get
        End Property

        Public ReadOnly Property Highlight As CellStyle
            Get
                Return ByName("Highlight")
            End Get
        End Property
    End Class

    ''' <summary>A block of cells from GetCellRange(r1, c1, r2, c2).</summary>
    Public Class CellRange
        Private ReadOnly grid As C1FlexGrid
        Private ReadOnly r1, c1, r2, c2 As Integer

        Friend Sub New(grid As C1FlexGrid, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            Me.grid = grid
            Me.r1 = Math.Min(r1, r2) : Me.r2 = Math.Max(r1, r2)
            Me.c1 = Math.Min(c1, c2) : Me.c2 = Math.Max(c1, c2)
        End Sub

        ''' <summary>The value of the first cell; setting it writes every cell of the range.</summary>
        Public Property Data As Object
            Get
                Return grid(r1, c1)
            End Get
            Set(value As Object)
                For r As Integer = r1 To r2
                    For c As Integer = c1 To c2
                        grid(r, c) = value
                    Next
                Next
            End Set
        End Property

        Public Property Style As CellStyle
            Get
                Dim s As CellStyle = Nothing
                grid.Rows(r1).CellStyles.TryGetValue(grid.Cols(c1), s)
                Return s
            End Get
            Set(value As CellStyle)
                For r As Integer = r1 To r2
                    For c As Integer = c1 To c2
                        grid.Rows(r).CellStyles(grid.Cols(c)) = value
                    Next
                Next
                grid.Repaint()
            End Set
        End Property
    End Class

    ''' <summary>The printing settings behind PrintParameters: the document PrintGrid prints through.</summary>
    Public Class GridPrinter
        Private _doc As PagePrinter

        ''' <summary>
        ''' The library's GridPrinter.PrintDocument is a System.Drawing.Printing.PrintDocument; this
        ''' stub gives a PagePrinter instead, made on first access and reused afterwards.
        ''' </summary>
        Public ReadOnly Property PrintDocument As PagePrinter
            Get
                If _doc Is Nothing Then _doc = New PagePrinter()
                Return _doc
            End Get
        End Property
    End Class

End Namespace

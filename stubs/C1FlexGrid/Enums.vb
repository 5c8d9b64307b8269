' Stand-in for the grid control library C1.Win.C1FlexGrid: the enums and event arguments that OATS uses.
' Only the members the code names are declared; where a property's default has no name in the code, it is
' the enum's unnamed value 0 (for example DrawMode 0 draws without OwnerDrawCell).
Namespace C1.Win.C1FlexGrid

    Public Enum AllowDraggingEnum
        None = 1
    End Enum

    Public Enum AllowMergingEnum
        Free = 1
        FixedOnly = 2
    End Enum

    Public Enum AllowResizingEnum
        None = 0
        Rows = 2
    End Enum

    Public Enum AllowSortingEnum
        None = 0
    End Enum

    Public Enum CheckEnum
        Checked = 1
        Unchecked = 2
    End Enum

    <Flags>
    Public Enum ClearFlags
        Content = 1
    End Enum

    Public Enum DrawModeEnum
        OwnerDraw = 1
    End Enum

    <Flags>
    Public Enum FileFlags
        IncludeFixedCells = 1
        VisibleOnly = 2
    End Enum

    Public Enum FileFormatEnum
        TextComma = 1
    End Enum

    Public Enum FocusRectEnum
        None = 0
    End Enum

    Public Enum HighLightEnum
        Never = 0
        Always = 1
        WithFocus = 2
    End Enum

    <Flags>
    Public Enum ScrollFlags
        DelayedScroll = 1
        AlwaysVisible = 2
    End Enum

    Public Enum SelectionModeEnum
        Cell = 0
        Row = 1
    End Enum

    ' The code only sets ShowButtons to CType(2, ShowButtonsEnum); the grid shows no edit buttons.
    Public Enum ShowButtonsEnum
        None = 0
    End Enum

    Public Enum SortFlags
        Ascending = 1
        Descending = 2
    End Enum

    Public Enum TextAlignEnum
        LeftCenter = 1
        CenterCenter = 2
        RightCenter = 3
    End Enum

    ''' <summary>
    ''' Unlike the library's OwnerDrawCellEventArgs, which also gives the Graphics, Bounds, Text and
    ''' Handled members for custom drawing, this stub carries only Row, Col and Style, so an
    ''' OwnerDrawCell handler can only change the style.
    ''' </summary>
    Public Class OwnerDrawCellEventArgs
        Inherits EventArgs
        Private ReadOnly _row, _col As Integer
        Public Property Style As CellStyle
        Friend Sub New(row As Integer, col As Integer, style As CellStyle)
            _row = row : _col = col : Me.Style = style
        End Sub
        Public ReadOnly Property Row As Integer
            Get
                Return _row
            End Get
        End Property
        Public ReadOnly Property Col As Integer
            Get
                Return _col
            End Get
        End Property
    End Class

    Public Class RowColEventArgs
        Inherits EventArgs
        Private ReadOnly _row, _col As Integer
        Public Property Cancel As Boolean
        Friend Sub New(row As Integer, col As Integer)
            _row = row : _col = col
        End Sub
        Public ReadOnly Property Row As Integer
            Get
                Return _row
            End Get
        End Property
        Public ReadOnly Property Col As Integer
            Get
                Return _col
            End Get
        End Property
    End Class

    Public Class ValidateEditEventArgs
        Inherits RowColEventArgs
        Friend Sub New(row As Integer, col As Integer)
            MyBase.New(row, col)
        End Sub
    End Class

    Public Class DragRowColEventArgs
        Inherits EventArgs
        Private ReadOnly _col, _position As Integer
        Friend Sub New(col As Integer, position As Integer)
            _col = col : _position = position
        End Sub
        Public ReadOnly Property Col As Integer
            Get
                Return _col
            End Get
        End Property
        Public ReadOnly Property Position As Integer
            Get
                Return _position
            End Get
        End Property
    End Class

End Namespace

Namespace C1.Win.C1FlexGrid.Util.BaseControls
    Public Enum BorderStyleEnum
        FixedSingle = 1
    End Enum
End Namespace

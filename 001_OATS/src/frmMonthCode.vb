' Shows a grid of month codes in one shared window: a header row, then one row per month with two
' option code columns and one futures code column. getInstance creates the window on first use and
' keeps returning it until the Closed handler clears the shared reference. On load the grid is
' filled by initfgMonthCode and the window is placed just inside its owner, so Owner must be set
' before the form is shown.
Imports C1.Win.C1FlexGrid
Public Class frmMonthCode

    Protected Shared _form As frmMonthCode

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub
    Public Shared Function getInstance() As frmMonthCode
        If IsNothing(_form) Then
            _form = New frmMonthCode
        End If
        getInstance = _form
    End Function
    Private Sub frmMonthCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cntHOffset, cntVOffset As Integer
        Dim parentHOffset, parentVOffset As Integer

        Call initfgMonthCode()


        ' Border width is half the width the frame adds, e.g. 816 wide with a client width of 800
        ' gives 8; the vertical offset is what remains after both borders, e.g. 639 - 600 - 16 =
        ' 23, the title bar.
        cntHOffset = (Me.Width - Me.ClientSize.Width) / 2 'Window border is the same for both horizontal and vertical
        cntVOffset = Me.Height - Me.ClientSize.Height - (2 * cntHOffset)

        parentHOffset = (Me.Owner.Width - Me.Owner.ClientSize.Width) / 2 'Window border is the same for both horizontal and vertical
        parentVOffset = Me.Owner.Height - Me.Owner.ClientSize.Height - (2 * parentHOffset)

        Me.Left = 8 + Me.Owner.Left + parentHOffset + cntHOffset
        Me.Top = 8 + Me.Owner.Top + parentVOffset + cntHOffset

    End Sub
    Public Sub initfgMonthCode()
        Dim i, cnt As Integer

        For i = 0 To fgMonthCode.Rows.Count - 1
            ' Each row gets the same whole-pixel height, e.g. 13 rows in a 260-pixel grid give 20
            ' each.
            fgMonthCode.Rows(i).Height = Math.Floor(fgMonthCode.Height / fgMonthCode.Rows.Count)
        Next

        Me.Text = LangStr(286)
        With Me.fgMonthCode
            Try
                ' Painting stays off while cells fill, and Finally turns it back on even after an
                ' error.
                .Redraw = False
                .Item(0, 0) = ""
                .Item(0, 1) = LangStr(19)
                .Item(0, 2) = LangStr(20)
                .Item(0, 3) = LangStr(33)
                ' Row 0 holds headers, so month index 0 to 11 goes to rows 1 to 12.
                For cnt = 0 To 11
                    .Item(cnt + 1, 0) = LangStr(21 + cnt)
                Next

                For i = 0 To 11
                    .Item(i + 1, 1) = getOptionMonthCodeFromIndex(i, 0)
                Next
                For i = 0 To 11
                    .Item(i + 1, 2) = getOptionMonthCodeFromIndex(i, 1)
                Next
                For i = 0 To 11
                    .Item(i + 1, 3) = getFuturesMonthCodeFromIndex(i)
                Next
            Catch myError As Exception
                ' The error is logged and not rethrown, so the grid may be left part filled.
                Call writeErrorLog("frmMonthCode", "initfgMonthCode", myError, "", "", False)
            Finally
                .Redraw = True
            End Try
        End With

    End Sub
    ''' <summary>
    ''' Clearing _form here makes the next getInstance call build a new window.
    ''' </summary>
    Private Sub frmMonthCode_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        'Clean up the static reference
        _form = Nothing

        'Clean up the instance
        Me.Dispose()
    End Sub
End Class

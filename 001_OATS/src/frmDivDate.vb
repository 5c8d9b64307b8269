''' <summary>
''' A grid form listing stocks with their dividend dates, kept as one shared instance. getInstance
''' builds the form on first use and returns it until it closes, and the Closed handler clears the
''' shared reference so the next call builds a new one. initForm writes the headings into row 0,
''' clears old data rows, sorts the given list in place and adds one row per stock, reading its
''' members late-bound.
''' </summary>
Public Class frmDivDate
    Inherits System.Windows.Forms.Form
    Dim stkList As ArrayList

    Protected Shared _form As frmDivDate

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub initForm(ByRef stkList As ArrayList)
        Me.stkList = stkList

        Dim arrHeading() As String

        Dim str As String
        Dim i As Integer = 0
        str = "Stock code|Option Code|Stock Name|Dividend Date"

        arrHeading = str.Split("|")
        For i = 0 To arrHeading.Length - 1
            fgDivDate.Item(0, i) = arrHeading(i)
        Next
        ' Dropping back to the fixed rows removes data from an earlier call so rows are not
        ' appended twice.
        fgDivDate.Rows.Count = fgDivDate.Rows.Fixed
        i = 1
        ' Sorts the caller's list itself, so its elements must be comparable to each other.
        stkList.Sort()
        For Each stk As Object In stkList
            fgDivDate.Rows.Add()
            fgDivDate.Item(i, 0) = stk.StockNum
            fgDivDate.Item(i, 1) = stk.OptCode
            fgDivDate.Item(i, 2) = stk.StockName
            ' CDate(Nothing) is the minimum date, so a stock with no dividend date gets a blank
            ' cell.
            If stk.DividendDate > CDate(Nothing) Then
                fgDivDate.Item(i, 3) = Format(stk.DividendDate, "dd-MMM-yyyy")
            Else
                fgDivDate.Item(i, 3) = ""
            End If

            ' Shades rows 3, 4, 7, 8 and so on, giving bands of two rows.
            If i Mod 4 = 3 Or i Mod 4 = 0 Then
                fgDivDate.Rows(i).StyleNew.BackColor = COLOR_ROW
            End If
            i += 1
        Next

    End Sub
    Public Shared Function getInstance() As frmDivDate
        If IsNothing(_form) Then
            _form = New frmDivDate
        End If

        Return _form
    End Function

    Private Sub frmDivDate_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        _form = Nothing
        Me.Dispose()
    End Sub
End Class

''' <summary>
''' The margin table of a stock's option contracts (settlement and last price, delta, margin per
''' lot) from the server, with the total margin of a quantity of the chosen contract. A double
''' click hands the contract to the caller; the table stays open.
''' </summary>
Public Class frmMarginTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The one open margin table, shared by every caller. frmMarginTable_Closed clears it, so the
    ''' next getInstance builds a fresh form.
    ''' </summary>
    Protected Shared _form As frmMarginTable
    Public Shared ACTION_OK As Integer = 1
    Public Shared ACTION_CANCEL As Integer = 0
    ''' <summary>
    ''' The caller's handler gets ACTION_OK with the contract name on each double click, and
    ''' ACTION_CANCEL with "" when the table closes.
    ''' </summary>
    Public Delegate Sub onFormConfirmationClose(ByVal formAction As Integer, ByVal contract As String)
    Public whenThisFormClose As onFormConfirmationClose

    Private cont As clsContract
    Private stkList As ArrayList
    ''' <summary>The call-month codes of the chosen stock, one behind cboMthYr (entry 0 is "All").</summary>
    Private optList As New ArrayList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns the table that is already open when there is one, so a second request reuses it and
    ''' does not open another window.
    ''' </summary>
    Public Shared Function getInstance() As frmMarginTable
        If IsNothing(_form) Then
            _form = New frmMarginTable
        End If
        Return _form
    End Function

    ''' <summary>left and top are the caller's position; the table opens just inside it.</summary>
    Public Sub initForm(ByVal cont As clsContract, ByVal stkList As ArrayList, ByVal optList1 As ArrayList, ByVal left As Integer, ByVal top As Integer)
        Try
            Me.cont = cont
            Me.stkList = stkList
            Me.Location = New Point(left + 30, top + 30)
            Me.Text = LangStr(278)
            ' The header text is one string split on "|", and piece i becomes the caption of
            ' column i in header row 0.
            Dim arr() As String = LangStr(279).Split("|")
            For i As Integer = 0 To arr.Length - 1
                fgMargin.Item(0, i) = arr(i)
            Next
            lblCont.Text = LangStr(281)
            lblMargin.Text = LangStr(282)
            lblQty.Text = LangStr(283)
            lblTotal.Text = LangStr(284)
            lblNote.Text = LangStr(285)

            cboCallPut.Items.Clear()
            cboCallPut.Items.AddRange(New Object() {LangStr(280), LangStr(19), LangStr(20)})
            ' This raises filter_Changed, but showResult leaves at once because no stock is
            ' selected yet.
            cboCallPut.SelectedIndex = 0
            cboCommodity.Items.Clear()
            For Each item As Object In stkList
                cboCommodity.Items.Add(item.StockNum & " - " & item.OptCode & " - " & item.StockName)
            Next
            ' Selecting the first stock raises cboCommodity_SelectedIndexChanged, which fills the
            ' months and loads the table. With no stocks the table stays empty.
            If cboCommodity.Items.Count > 0 Then cboCommodity.SelectedIndex = 0
        Catch ex As Exception
            writeErrorLog("frmMarginTable", "initForm", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>"All" and the months the chosen stock has contracts in, in month order.</summary>
    Private Sub cboMthYrAdd()
        Try
            cboMthYr.Items.Clear()
            cboMthYr.Items.Add(LangStr(280))
            ' optList is replaced here. Its entry i matches cboMthYr item i+1, and showResult
            ' relies on that offset.
            optList = stockMonths(cont, stkList(cboCommodity.SelectedIndex).OptCode)
            For Each mth As String In optList
                ' Each code holds a month character and a year character, and the label is built
                ' from the two.
                cboMthYr.Items.Add(LangStr(21 + getMonthIndexFromCode(mth(0))) & " " & getYearFromTMY(mth(1)))
            Next
            ' This raises filter_Changed, which calls showResult.
            cboMthYr.SelectedIndex = 0
        Catch ex As Exception
            writeErrorLog("frmMarginTable", "cboMthYrAdd", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>Asks the server for the table of the chosen stock, month and side.</summary>
    Private Sub showResult()
        Try
            fgMargin.Redraw = False
            fgMargin.Rows.Count = fgMargin.Rows.Fixed
            ' Clearing these also clears the total, because lblMarginValue.TextChanged runs
            ' showTotal.
            txtCont.Text = ""
            lblMarginValue.Text = ""
            ' If any combo has no selection, the table is left with only its header.
            If cboCommodity.SelectedIndex < 0 OrElse cboMthYr.SelectedIndex < 0 OrElse cboCallPut.SelectedIndex < 0 Then Exit Sub
            ' The month is "" for "All" or optList(index - 1). The side is "", "C" or "P" for
            ' combo index 0, 1 or 2, which matches the item order set in initForm.
            Dim reply As String = rmOATS.getMarginTable(stkList(cboCommodity.SelectedIndex).OptCode, If(cboMthYr.SelectedIndex = 0, "", optList(cboMthYr.SelectedIndex - 1)), New String() {"", "C", "P"}(cboCallPut.SelectedIndex))
            If reply = "" Then Exit Sub
            Dim r As Integer = fgMargin.Rows.Fixed
            ' Records are split on "~%~" and fields on "~:~". Empty fields 2 and 3 show "-". Val
            ' turns any non-numeric text into 0.
            For Each rec As String In Split(reply, "~%~")
                Dim f() As String = Split(rec, "~:~")
                fgMargin.Rows.Add()
                fgMargin.Item(r, 0) = f(0)
                fgMargin.Item(r, 1) = Format(Val(f(1)), PRC_FORMAT)
                fgMargin.Item(r, 2) = IIf(f(2) = "", "-", f(2))
                fgMargin.Item(r, 3) = IIf(f(3) = "", "-", Format(Val(f(3)), PRC_FORMAT))
                ' The margin per lot shows two decimals with separators, e.g. "12345.6" becomes
                ' "12,345.60". fgMargin_Click copies this text.
                fgMargin.Item(r, 4) = Format(Val(f(4)), "#,##0.00")
                r += 1
            Next
        Catch ex As Exception
            writeErrorLog("frmMarginTable", "showResult", ex, "", "", False)
        Finally
            ' This runs in Finally, so drawing resumes even after the early Exit Sub lines.
            fgMargin.Redraw = True
        End Try
    End Sub

    Private Sub showTotal()
        ' For example, quantity 3 and margin "12,345.60" give 37,036.80. A blank or non-numeric
        ' box clears the total.
        If IsNumeric(txtQty.Text) AndAlso IsNumeric(lblMarginValue.Text) Then
            lblTotalValue.Text = Format(CDbl(txtQty.Text) * CDbl(lblMarginValue.Text), "#,##0.00")
        Else
            lblTotalValue.Text = ""
        End If
    End Sub

    Private Sub cboCommodity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCommodity.SelectedIndexChanged
        cboMthYrAdd()
        showResult()
    End Sub

    Private Sub filter_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMthYr.SelectedIndexChanged, cboCallPut.SelectedIndexChanged
        showResult()
    End Sub

    Private Sub fgMargin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgMargin.Click
        With fgMargin
            ' Clicks on the header or below the last row are ignored.
            If .RowSel < .Rows.Fixed OrElse .RowSel >= .Rows.Count Then Exit Sub
            txtCont.Text = .Item(.RowSel, 0)
            lblMarginValue.Text = .Item(.RowSel, 4)
        End With
    End Sub

    Private Sub fgMargin_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgMargin.DoubleClick
        Try
            With fgMargin
                If .RowSel < .Rows.Fixed OrElse .RowSel >= .Rows.Count Then Exit Sub
                ' The table stays open after handing over the contract, so more double clicks can
                ' follow.
                If Not IsNothing(whenThisFormClose) Then whenThisFormClose.Invoke(ACTION_OK, .Item(.RowSel, 0))
            End With
        Catch ex As Exception
            writeErrorLog("frmMarginTable", "fgMargin_DoubleClick", ex, "", "", False)
        End Try
    End Sub

    Private Sub txtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged, lblMarginValue.TextChanged
        showTotal()
    End Sub

    Private Sub txtQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQty.KeyPress
        ' Only digits and Backspace are accepted from the keyboard, so a typed quantity is a whole
        ' number.
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> ChrW(Keys.Back) Then e.Handled = True
    End Sub

    Private Sub frmMarginTable_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Try
            If Not IsNothing(whenThisFormClose) Then whenThisFormClose.Invoke(ACTION_CANCEL, "")
        Catch ex As Exception
            writeErrorLog("frmMarginTable", "frmMarginTable_Closed", ex, "", "", False)
        End Try
        ' Cleared before Dispose, so getInstance never returns a disposed form.
        _form = Nothing
        Me.Dispose()
    End Sub
End Class

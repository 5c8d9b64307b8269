''' <summary>
''' Changes or removes one stored order (an entry of storedOrderList) in place; the caller then
''' refreshes its grid and writes the file.
''' </summary>
Public Class frmSOChg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The single change window. frmSOChg_Closed clears it.
    ''' </summary>
    Protected Shared _form As frmSOChg
    Public Shared ACTION_AMEND As Integer = 1
    Public Shared ACTION_REMOVE As Integer = 2
    Public Shared ACTION_CANCEL As Integer = 0
    ''' <summary>
    ''' The caller's handler gets ACTION_AMEND, ACTION_REMOVE or ACTION_CANCEL. Closing from the
    ''' title bar sends nothing.
    ''' </summary>
    Public Delegate Sub onFormConfirmationClose(ByVal formAction As Integer)
    Public whenThisFormClose As onFormConfirmationClose

    ''' <summary>
    ''' The position in storedOrderList that amend and remove act on. It is only correct while the
    ''' list keeps its order.
    ''' </summary>
    Private soIndex As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Shared Function getInstance() As frmSOChg
        If IsNothing(_form) Then
            _form = New frmSOChg
        End If
        Return _form
    End Function

    ''' <summary>index is the stored order's position in storedOrderList.</summary>
    Public Sub initForm(ByVal index As Integer)
        Try
            soIndex = index
            Me.Text = LangStr(153)
            lblAcct.Text = LangStr(154)
            lblCont.Text = LangStr(155)
            lblPrice.Text = LangStr(156)
            lblQty.Text = LangStr(157)
            lblBS.Text = LangStr(158)
            cmdAmend.Text = LangStr(159)
            cmdRemove.Text = LangStr(160)
            cmdClose.Text = LangStr(161)
            cboBuySell.Items.Clear()
            cboBuySell.Items.AddRange(New Object() {LangStr(44), LangStr(45)})

            Dim so As clsStoredOrder = storedOrderList(index)
            txtAcct.Text = so.Acct
            txtCont.Text = so.OCont
            ' Shows two or three decimals, e.g. 12.5 as "12.50" and 1234.125 as "1,234.125".
            txtPrice.Text = Format(so.OPrice, "#,##0.00#")
            txtQty.Text = CStr(so.OQty)
            ' Buy is 0 and sell is 1, matching the item order added above.
            cboBuySell.SelectedIndex = IIf(so.OBuySell = o_b_s.buy, 0, 1)
        Catch ex As Exception
            writeErrorLog("frmSOChg", "initForm", ex, "", "", False)
        End Try
    End Sub

    Private Sub cmdAmend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAmend.Click
        Try
            ' Checks run in order. The first one that fails shows its message, focuses its box and
            ' leaves the order untouched. The account must be a key of acctList after trimming and
            ' upper-casing.
            If Not acctList.ContainsKey(UCase(Trim(txtAcct.Text))) Then MsgBox(LangStr(14), MsgBoxStyle.Exclamation) : txtAcct.Focus() : Exit Sub
            If IsNothing(tradeContracts.getContractByString(Trim(txtCont.Text))) Then MsgBox(LangStr(7), MsgBoxStyle.Exclamation) : txtCont.Focus() : Exit Sub
            If Not IsNumeric(txtPrice.Text) OrElse CDbl(txtPrice.Text) <= 0 Then MsgBox(LangStr(9), MsgBoxStyle.Exclamation) : txtPrice.Focus() : Exit Sub
            ' CInt rounds, so "2.6" is stored as 3, while "0.4" rounds to 0 and is refused.
            If Not IsNumeric(txtQty.Text) OrElse CInt(txtQty.Text) <= 0 Then MsgBox(LangStr(12), MsgBoxStyle.Exclamation) : txtQty.Focus() : Exit Sub

            ' The fields are written straight into the object held in storedOrderList. The
            ' callback below tells the caller to show and save the change.
            Dim so As clsStoredOrder = storedOrderList(soIndex)
            so.Acct = UCase(Trim(txtAcct.Text))
            so.OCont = Trim(txtCont.Text)
            so.OPrice = CDbl(txtPrice.Text)
            so.OQty = CInt(txtQty.Text)
            so.OBuySell = IIf(cboBuySell.SelectedIndex = 0, o_b_s.buy, o_b_s.sell)
            If Not IsNothing(whenThisFormClose) Then whenThisFormClose.Invoke(ACTION_AMEND)
            Me.Close()
        Catch ex As Exception
            writeErrorLog("frmSOChg", "cmdAmend_Click", ex, "", "", False)
            MsgBox(LangStr(18), MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        Try
            If MsgBox(LangStr(35), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            ' RemoveAt shifts every later order down one position, so other indexes into the list
            ' change.
            storedOrderList.RemoveAt(soIndex)
            If Not IsNothing(whenThisFormClose) Then whenThisFormClose.Invoke(ACTION_REMOVE)
            Me.Close()
        Catch ex As Exception
            writeErrorLog("frmSOChg", "cmdRemove_Click", ex, "", "", False)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            If Not IsNothing(whenThisFormClose) Then whenThisFormClose.Invoke(ACTION_CANCEL)
        Catch ex As Exception
            writeErrorLog("frmSOChg", "cmdClose_Click", ex, "", "", False)
        Finally
            ' Closing in Finally shuts the form even if the caller's handler throws.
            Me.Close()
        End Try
    End Sub

    Private Sub frmSOChg_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        _form = Nothing
        Me.Dispose()
    End Sub
End Class

''' <summary>
''' Shows an order that waits for the user's approval with its account's balances and stock
''' account, and approves or rejects it on the server; each decision goes to the approval log.
''' </summary>
Public Class frmApproval
    Inherits System.Windows.Forms.Form

    Protected Shared _form As frmApproval
    Public Shared ACTION_APPROVE As Integer = 1
    Public Shared ACTION_REJECT As Integer = 2
    ''' <summary>result is the server's answer: False when the order no longer waits for approval.</summary>
    Public Delegate Sub onFormConfirmationClose(ByVal formAction As Integer, ByVal result As Boolean)
    Public whenThisFormClose As onFormConfirmationClose

    Private order As clsOrder

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Shared Function getInstance() As frmApproval
        If IsNothing(_form) Then
            _form = New frmApproval
        End If
        Return _form
    End Function

    ''' <summary>
    ''' balanceValue holds, in order: cheque, cash transfer, cash DR/CR, cash balance, equity, stock
    ''' value, outstanding premium, allowance, stock balance, margin, margin of all orders. -999
    ''' marks a stock account or covered quantity the server does not have.
    ''' </summary>
    Public Sub initForm(ByVal iOrder As Object, ByVal balanceValue As Double(), ByVal msg As String, ByVal stockId As String, ByVal stockReadyEquity As Double, ByVal stockExpiryEquity As Double, ByVal dailynote As String, ByVal suvnote As String, ByVal blnHedge As Boolean, ByVal coverqty As Integer, ByVal coverexpqty As Integer)
        Try
            order = iOrder
            Me.Text = LangStr(220)
            grpOrder.Text = LangStr(221)
            grpAcct.Text = LangStr(228)
            grpEquity.Text = LangStr(232)
            lblMsg.Text = LangStr(143)
            cmdApprove.Text = LangStr(243)
            cmdReject.Text = LangStr(244)
            cmdCancel.Text = LangStr(245)

            fillGrid(fgOrder, New Integer() {222, 223, 224, 225, 226, 227}, New Object() {order.order_no, order.raw_contract_code,
                LangStr(IIf(order.buy = 1, 44, 45)), Format(order.price, PRC_FORMAT), Format(order.order_qty, QTY_FORMAT),
                LangStr(IIf(order.Open_Close_Req = 1, 42, 43))})
            Dim name As String = ""
            If acctList.ContainsKey(order.a_acno) Then name = acctList(order.a_acno).Name
            fillGrid(fgAcct, New Integer() {229, 230, 231, 327, 237, 402}, New Object() {order.a_acno & IIf(blnHedge, " " & LangStr(417), ""),
                name, order.c_ae, stockId, amount(stockReadyEquity) & " / " & amount(stockExpiryEquity),
                IIf(coverqty = -999, "-", coverqty) & " / " & IIf(coverexpqty = -999, "-", coverexpqty)})
            ' The margin multiplier (DT factor) is the session's; outstanding premium and stock balance have no row.
            fillGrid(fgEquity, New Integer() {233, 234, 235, 236, 237, 238, 239, 240, 241, 242}, New Object() {balanceValue(0),
                balanceValue(1), balanceValue(2), balanceValue(3), balanceValue(4), balanceValue(5), balanceValue(7), MM,
                balanceValue(9), balanceValue(10)})
            For r As Integer = 0 To fgEquity.Rows.Count - 1
                fgEquity.Item(r, 1) = Format(fgEquity.Item(r, 1), "#,##0.00")
            Next
            txtMsg.Text = msg
            txtNote.Text = dailynote & vbCrLf & suvnote
            Me.BackColor = IIf(order.buy = 1, COLOR_BID, COLOR_ASK)
            cmdApprove.Enabled = True
            cmdReject.Enabled = True
        Catch ex As Exception
            writeErrorLog("frmApproval", "initForm", ex, "", "", False)
        End Try
    End Sub

    Private Shared Function amount(ByVal value As Double) As String
        Return IIf(value = -999, "-", Format(value, "#,##0.00"))
    End Function

    ''' <summary>One row a value: its caption (a LangStr number) and the value.</summary>
    Private Shared Sub fillGrid(ByVal fg As C1.Win.C1FlexGrid.C1FlexGrid, ByVal captions() As Integer, ByVal values() As Object)
        fg.Rows.Count = captions.Length
        For i As Integer = 0 To captions.Length - 1
            fg.Item(i, 0) = LangStr(captions(i))
            fg.Item(i, 1) = values(i)
        Next
    End Sub

    Private Sub cmdApprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApprove.Click
        decide(True)
    End Sub

    Private Sub cmdReject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReject.Click
        decide(False)
    End Sub

    ''' <summary>
    ''' Sends the decision; the caller hears whether the order still waited for it. A failed call
    ''' is reported and the window stays for another try.
    ''' </summary>
    Private Sub decide(ByVal approve As Boolean)
        Dim result As Boolean
        Try
            cmdApprove.Enabled = False
            cmdReject.Enabled = False
            If approve Then
                result = rmOATS.ApproveOrder(CLng(order.order_no))
            Else
                result = rmOATS.RejectOrder(CLng(order.order_no), txtMsg.Text, LoginAcct)
            End If
            If Not isApproveLogInitialized Then initApproveLogFile()
            writeApproveLog(approve, result, order.order_no & "," & order.a_acno & "," & order.raw_contract_code & "," & LoginAcct)
            If Not IsNothing(whenThisFormClose) Then whenThisFormClose.Invoke(IIf(approve, ACTION_APPROVE, ACTION_REJECT), result)
            Me.Close()
        Catch ex As Exception
            writeErrorLog("frmApproval", "decide", ex, order.order_no, "", True)
            MsgBox(LangStr(IIf(approve, 109, 110)), MsgBoxStyle.Exclamation)
            cmdApprove.Enabled = True
            cmdReject.Enabled = True
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub frmApproval_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        _form = Nothing
        Me.Dispose()
    End Sub
End Class

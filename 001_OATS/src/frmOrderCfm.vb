' A single shared confirmation dialog shows a pending option order and submits it when confirmed.
' Callers get the instance from getInstance and fill it with initForm, which sets the labels and
' the fields used later. The dialog must then be shown with an Owner set, because Load positions
' it relative to the owner. Confirm sends the order through wInputOrder, calls the
' whenThisFormClose callback with ACTION_OK and closes the form. Closing clears the shared
' instance.
Option Strict Off
Option Explicit On
Public Class frmOrderCfm
    Inherits System.Windows.Forms.Form
    'operation complete, ready to close this form
    Public Delegate Sub onFormConfirmationClose(ByVal orderAction As Integer)
    ''' <summary>
    ''' Only the confirm path invokes this callback. Cancel closes without calling it.
    ''' </summary>
    Public whenThisFormClose As onFormConfirmationClose
    ''' <summary>
    ''' Cleared in the Closed handler, so after a close getInstance builds a fresh form instead of
    ''' returning a disposed one.
    ''' </summary>
    Protected Shared _form As frmOrderCfm
    Public Shared ACTION_OK As Integer = 1
    Public Shared ACTION_CANCEL As Integer = 0
    'variables to send to place order function
    Public buysell As Double
	Public openclose As Integer
    Public outCont As String
    Private cvPut As Boolean
    Private orderFlag As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Shared Function getInstance() As frmOrderCfm
        If IsNothing(_form) Then
            _form = New frmOrderCfm()
        End If
        Return _form
    End Function

    ''' <summary>
    ''' buy equal to 1 means buy and any other value means sell; OC equal to 1 means open. Any
    ''' exception is logged and swallowed, so the labels may be only partly filled.
    ''' </summary>
    Public Sub initForm(ByVal cont As String, ByVal qty As Long, ByVal buy As Long, ByVal OC As Long, ByVal accode As String, _
    ByVal price As Double, ByVal coverPut As Boolean, ByVal orderFlag As Integer)

        Try

            'set contract
            outCont = cont
            lblCont.Text = cont

            'set call/put
            If isValidC(cont) Then 'call
                lblPC.Text = LangStr(19)
            Else
                lblPC.Text = LangStr(20)
            End If

            'set price
            lblPrice.Text = Format(price, "#,##0.00#")

            'set qty
            lblQty.Text = qty

            'set accode
            lblAC.Text = accode
            ' Throws into the Catch if accode is not a key of acctList.
            lblAcName.Text = acctList(accode).Name

            buysell = buy
            openclose = CInt(OC)
            Dim premium As Double

            'set buy sell
            If buy = 1 Then 'buy
                lblBS.Text = LangStr(44)
                Me.BackColor = COLOR_BID
                ' The lot size is looked up from the first three characters of the contract. For
                ' example, qty 2, lot size 100 and price 1.5 give -300 for a buy and 300 for a
                ' sell.
                premium = qty * tradeStock.getCodeItem(cont.Substring(0, 3)).LotSize * price * (-1)
            Else
                lblBS.Text = LangStr(45)
                Me.BackColor = COLOR_ASK
                premium = qty * tradeStock.getCodeItem(cont.Substring(0, 3)).LotSize * price
            End If

            lblPremium.Text = Format(premium, "#,##0.00#")

            'set O/C
            If OC = 1 Then 'open
                lblOC.Text = LangStr(42)
                'set Margin

                If buy = 0 Then 'sell
                    If coverPut Then
                        lblMargin.Text = Format(CDbl(rmOATS.GetCvPutAmtPerContract(cont)) * qty, "#,##0.00#")
                    Else
                        lblMargin.Text = Format(CDbl(rmOATS.getMarginReqPerContract(cont)) * qty, "#,##0.00#")
                    End If
                Else
                    lblMargin.Text = Format(0, "#,##0.00#")
                End If
            Else
                lblOC.Text = LangStr(43)
                lblMargin.Text = Format(0, "#,##0.00#")
            End If
            Dim charM As Char
            'set BG Text
            charM = CType(cont.Substring(cont.Length - 2, 1), Char)
            ' For example, a month index of 13 becomes 13 Mod 12 = 1, which is displayed as 2.
            Dim indx As Integer = getMonthIndexFromCode(charM) Mod 12
            If getMonthIndexFromCode(charM) < 12 Then
                lblBGText.Text = CStr(indx + 1)
            Else
                lblBGText.Text = CStr(indx + 1)
            End If

            'set cover/put 
            lblCoverPut.Text = IIf(coverPut, "Y", "N")
            ' Kept for the submission in cmdConfirm_Click.
            Me.cvPut = coverPut

            'set order flag
            Me.orderFlag = orderFlag

        Catch ex As Exception
            writeErrorLog("frmOrderCfm", "initForm", ex, "", "", False)
        End Try

    End Sub

    Private Sub frmOrderCfm_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        _form = Nothing
        Me.Dispose()

        Exit Sub
    End Sub

    Private Sub cmdConfirm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConfirm.Click
        ' Both buttons are disabled so the order cannot be sent twice while the request runs.
        cmdConfirm.Enabled = False
        cmdCancel.Enabled = False

        Try
            Dim isMaintainPeriod As String = rmOATS.IsMaintenancePeriod()
            ' Any result other than "T" or "F" is treated as an error and logged.
            If isMaintainPeriod = "T" Then
                MsgBox(LangStr(438), MsgBoxStyle.Exclamation)
            ElseIf isMaintainPeriod = "F" Then
                ' Price and quantity are parsed back from the label text that initForm formatted,
                ' so the label formats must stay convertible by CDbl and CLng.
                If Not wInputOrder(lblAC.Text, outCont, CInt(buysell), CDbl(lblPrice.Text), CLng(lblQty.Text), CStr(acctList.Item(lblAC.Text).AECode), 1, _
                                  LoginAcct, LoginPwd, openclose, cvPut, orderFlag) Then
                    MsgBox(LangStr(100), MsgBoxStyle.Exclamation)
                End If
            Else
                MsgBox(LangStr(439), MsgBoxStyle.Exclamation)
                writeErrorLog("frmOrderCfm", "cmdConfirm_Click", New Exception("error on IsMaintenancePeriod() " & isMaintainPeriod), "", "", False)
            End If
        Catch ex As Exception
            writeErrorLog("frmOrderCfm", "cmdConfirm_Click", ex, "", "", False)
        End Try

        ' The callback gets ACTION_OK even after a maintenance-period refusal or a failed
        ' submission. Finally ensures the form closes either way.
        Try

            If Not IsNothing(Me.whenThisFormClose) Then
                Me.whenThisFormClose.Invoke(ACTION_OK)
            End If
        Catch ex As Exception
            writeErrorLog("frmOrderCfm", "cmdConfirm_Click", ex, "", "", False)
        Finally
            Me.Close()
        End Try
        Exit Sub
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        ' Closing raises Closed, which resets the shared instance.
        Me.Close()

        Exit Sub
    End Sub

    Private Sub frmOrderCfm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim borderW As Integer
        Dim borderH As Integer

        initComponentsLanguage()

        ' Half the difference between the outer and client width is taken as the side border. The
        ' top border is what remains of the height after the bottom border.
        borderW = (Me.Width - Me.ClientSize.Width) / 2 'width of left/right border
        borderH = Me.Height - Me.ClientSize.Height - 2 * borderW 'height of top border

        Dim ownerBorderW As Integer
        Dim ownerBorderH As Integer
        ownerBorderW = (Me.Owner.Width - Me.Owner.ClientSize.Width) / 2 'width of left/right border
        ownerBorderH = Me.Owner.Height - Me.Owner.ClientSize.Height - 2 * ownerBorderW 'height of top border

        ' For example, with the owner at Left 100, owner border 4 and own border 4, Left = 600 +
        ' 100 + 4 + 4 = 708.
        Me.Left = 600 + Me.Owner.Left + ownerBorderW + borderW
        Me.Top = 192 + Me.Owner.Top + ownerBorderH + borderW


        Exit Sub
    End Sub

    ''' <summary>
    ''' Sets the caption texts from the language table each time the form loads.
    ''' </summary>
    Private Sub initComponentsLanguage()
        'Form title
        Me.Text = LangStr(262)
        Me.lblCCont.Text = LangStr(263)
        Me.lblCPrice.Text = LangStr(264)
        Me.lblCQty.Text = LangStr(265)
        Me.lblCAC.Text = LangStr(266)
        Me.lblCAcName.Text = LangStr(267)
        Me.lblCMargin.Text = LangStr(269)
        Me.lblCPre.Text = LangStr(268)
        Me.cmdConfirm.Text = LangStr(270)
        Me.cmdCancel.Text = LangStr(271)
        Me.lblCCoverPut.Text = LangStr(456)
    End Sub
End Class

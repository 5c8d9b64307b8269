''' <summary>
''' Shows one option order for the user to confirm before it is sent. initForm fills the labels and
''' stores the contract, side, open/close, cover-put and flag values that cmdConfirm_Click later
''' passes to wInputOrder. A single shared instance comes from getInstance, and the Closed handler
''' clears that reference, so the next call builds a fresh form. Confirming checks the maintenance
''' period, submits the order, calls whenThisFormClose with ACTION_OK and closes the form, whatever
''' the outcome. Cancel closes without calling the delegate. Load reads Me.Owner, so the form must
''' be shown with an owner.
''' </summary>
Public Class frmOrderCfmSmall
    Inherits System.Windows.Forms.Form

    Public Delegate Sub onFormConfirmationClose(ByVal orderAction As Integer)
    ''' <summary>
    ''' Created lazily by getInstance and set back to Nothing when the form closes.
    ''' </summary>
    Protected Shared _form As frmOrderCfmSmall
    'Delegate to hook when form should be notified on
    'form close for next action
    Public whenThisFormClose As onFormConfirmationClose
    ''' <summary>
    ''' A value of 1 is treated as buy by initForm, and the value is sent as CInt on submit.
    ''' </summary>
    Public buysell As Double
    Public Shared ACTION_OK As Integer = 1
    Public Shared ACTION_CANCEL As Integer = 0
    ''' <summary>
    ''' A value of 1 selects the label branch where a margin can be shown.
    ''' </summary>
    Public openclose As Integer
    Public outCont As String
    Private cvPut As Boolean
    Private orderFlag As Integer
    '
    Public Shared Function getInstance() As frmOrderCfmSmall

        ' After a close the shared reference is Nothing, so a disposed form is never handed out
        ' again.
        If IsNothing(_form) Then
            _form = New frmOrderCfmSmall
        End If

        getInstance = _form

    End Function


    ''' <summary>
    ''' Must run before confirming, because cmdConfirm_Click reads the fields and label texts set
    ''' here. If any step throws, the rest is skipped and cmdConfirm stays disabled.
    ''' </summary>
    Public Sub initForm( _
                     ByVal cont As String, _
                     ByVal qty As Long, _
                     ByVal buy As Long, _
                     ByVal OC As Long, _
                     ByVal accode As String, _
                     ByVal price As Double, _
                     ByVal coverPut As Boolean, _
                     ByVal orderFlag As Integer)

        Try

            ' Re-enabled on every call because the Catch below disables it.
            cmdConfirm.Enabled = True
            outCont = cont


            lblCont.Text = cont

            '*****************************************
            ' To display call/put information
            '*****************************************

            If isValidC(cont) Then
                lblPC.Text = LangStr(19)
            Else
                lblPC.Text = LangStr(20)
            End If

            ' This label text is the price that gets submitted, so the format decides what is
            ' sent; for example 1234.5678 becomes "1,234.568" and 12.5 becomes "12.50".
            lblPrice.Text = Format(price, "#,##0.00#")

            lblQty.Text = qty
            lblAC.Text = accode
            lblAcName.Text = acctList.Item(accode).Name
            buysell = buy
            openclose = OC

            Dim tpremium As Double

            If buy = 1 Then
                lblBS.Text = LangStr(44)
                Me.BackColor = COLOR_BID
                ' Premium is qty times the lot size times price, with the lot size looked up by
                ' the contract's first three characters. Buys are negated: qty 2, lot 100, price
                ' 1.5 gives -300 for a buy and 300 for a sell.
                tpremium = qty * tradeStock.getCodeItem(cont.Substring(0, 3)).LotSize * price * -1
            Else
                lblBS.Text = LangStr(45)
                Me.BackColor = COLOR_ASK
                tpremium = qty * tradeStock.getCodeItem(cont.Substring(0, 3)).LotSize * price
            End If

            lblPremium.Text = Format(tpremium, "#,##0.00#")

            If OC = 1 Then

                lblOC.Text = LangStr(42)

                ' A margin is shown only when OC is 1 and buy is 0. It is the per-contract amount
                ' times qty, and cover puts take their amount from a separate source.
                If buy = 0 Then
                    'Margins only applicable to close/exercise short trades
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


            ' The second-to-last character of the contract is the month code. If
            ' getMonthIndexFromCode returns 14, Mod 12 gives 2 and the label shows 3.
            Dim cc As Char = CChar(cont.Substring(cont.Length - 2, 1))
            Dim theMonth As Integer = getMonthIndexFromCode(cc) Mod 12

            If getMonthIndexFromCode(cc) < 12 Then
                lblBGText.Text = theMonth + 1

            Else

                lblBGText.Text = theMonth + 1
            End If

            lblCoverPut.Text = IIf(coverPut, "Y", "N")
            cvPut = coverPut
            Me.orderFlag = orderFlag

        Catch ex As Exception
            writeErrorLog("frmOrderCfmSmall", "initForm", ex, "", "", False)
            cmdConfirm.Enabled = False

        End Try
    End Sub

    Private Sub frmOrderCfmSmall_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        _form = Nothing
        Dispose()
    End Sub

    'UPGRADE_WARNING: Event cmdConfirm.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdConfirm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click
        ' Both buttons are disabled first, so a second click cannot resubmit while the call is
        ' running.
        cmdConfirm.Enabled = False
        cmdCancel.Enabled = False
        Try
            Dim isMaintenance As String
            isMaintenance = rmOATS.IsMaintenancePeriod()
            ' "T" blocks submission with a message, and "F" submits. Any other value submits
            ' nothing, but the code still falls through to the delegate and the close.
            If String.Equals(isMaintenance, "T") Then
                    MsgBox("Maintenance Period!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            ElseIf String.Equals(isMaintenance, "F") Then
                Dim result As Boolean

                result = wInputOrder( _
                                        lblAC.Text, _
                                        outCont, _
                                        CInt(buysell), _
                                        lblPrice.Text, _
                                        lblQty.Text, _
                                        acctList.Item(lblAC.Text).AECode, _
                                        1, _
                                        LoginAcct, _
                                        LoginPwd, _
                                        openclose, _
                                        cvPut, _
                                        orderFlag)

                ' A failed submission only shows a message; the form still closes below.
                If Not result Then
                    MsgBox(LangStr(100), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
                End If

            End If
        Catch ex As Exception
            writeErrorLog("frmOrderCfmSmall", "cmdConfirm_Click", ex, "", "", False)
        End Try
        ' This is a separate Try, so the delegate runs even when the check or the submission
        ' threw. It always receives ACTION_OK, even for a blocked or failed order.
        Try
            If Not IsNothing(whenThisFormClose) Then
                whenThisFormClose.Invoke(ACTION_OK)

            End If
        Catch ex As Exception
            writeErrorLog("frmOrderCfmSmall", "cmdConfirm_Click", ex, "", "", False)
        Finally
            ' Finally closes the form even if the delegate throws.
            Close()
        End Try

    End Sub

    'UPGRADE_WARNING: Event cmdCancel.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel closes without invoking whenThisFormClose.
        Close()
    End Sub

    Private Sub frmOrderCfmSmall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'form initialization
        'init the components with correct language

        initComponentsLanguage()

        'Position the child at the center of the Parent

        Dim bw As Integer
        Dim bh As Integer
        Dim pw As Integer
        Dim ph As Integer

        ' Half of the horizontal non-client width is used as the border thickness. Me.Owner throws
        ' a NullReferenceException if the form was shown without an owner.
        bw = (Me.Width - Me.ClientSize.Width) / 2
        bh = Me.Height - Me.ClientSize.Height - 2 * bw
        pw = (Me.Owner.Width - Me.Owner.ClientSize.Width) / 2
        ph = Me.Owner.Height - Me.Owner.ClientSize.Height - 2 * pw

        ' The dialog is placed at fixed offsets from the owner's client area, after adjusting for
        ' both windows' borders and the owner's title bar.
        Me.Left = 660 + Me.Owner.Left + pw + bw
        Me.Top = 192 + Me.Owner.Top + ph + bw
    End Sub

    Private Sub initComponentsLanguage()
        Me.Text = LangStr(262)
        lblCCont.Text = LangStr(263)
        lblCPrice.Text = LangStr(264)
        lblCQty.Text = LangStr(265)
        lblCAC.Text = LangStr(266)
        lblCAcName.Text = LangStr(267)
        lblCMargin.Text = LangStr(269)
        lblCPre.Text = LangStr(268)
        cmdConfirm.Text = LangStr(270)
        cmdCancel.Text = LangStr(271)
        lblCCoverPut.Text = LangStr(456)
    End Sub
End Class

''' <summary>
''' Shows a notification window for an executed order, which initForm fills from a clsOrder and a
''' telephone string, coloured by buy or sell side, with an optional SMS send. The shadowed Show
''' places each new window one LayoutX/LayoutY step below and to the right of the previous one. It
''' uses Shared position fields, so all instances share one cascade. initForm must run before the
''' SMS button is used, because cmdSMS_Click reads the order it stores. Clicking the button sends
''' the fill through rmOATS.SendSMS and then disposes the form whether or not sending succeeded.
''' </summary>
Public Class frmOrderDnNot
    Inherits System.Windows.Forms.Form


    Public Const LayoutX As Integer = 20
    Public Const LayoutY As Integer = 20
    Public neworder As clsOrder


    ''' <summary>
    ''' Position given to the most recent window; zero means no window has been placed yet, which
    ''' makes Show centre the first one.
    ''' </summary>
    Public Shared layX As Integer = 0
    Public Shared layY As Integer = 0

    ''' <summary>
    ''' Origin that the cascade jumps back to when the next step would run past the working area.
    ''' </summary>
    Public Shared StartlayX As Integer = 0
    Public Shared StartlayY As Integer = 0

    ''' <summary>
    ''' Position before the last step, compared with layX in Show to decide whether the cascade
    ''' origin moves.
    ''' </summary>
    Public Shared LastlayX As Integer = 0
    Public Shared LastlayY As Integer = 0

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmOdrDnNot_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        initComponentsLanguage()
    End Sub

    ''' <summary>
    ''' Fills the labels and stores the order for cmdSMS_Click; call before Show so the user never
    ''' sees an empty window.
    ''' </summary>
    Public Sub initForm(ByVal order As clsOrder, ByVal telephone As String)
        Try

            neworder = order
            lblDnCont.Text = order.raw_contract_code
            lblDnEPrice.Text = Format(order.executed_price, "#,##0.00#") 'format it
            lblDnQty.Text = CStr(order.order_qty)
            lblDnAC.Text = order.a_acno
            lblDnTel.Text = telephone

            ' The account's mobile is keyed by the upper-cased account number; when SMS is
            ' enabled, the telephone argument below overwrites it.
            txtTelSMS.Text = acctList(UCase(order.a_acno)).Mobile

            If order.buy = 1 Then
                Me.BackColor = COLOR_BID
                lblDnSellBuy.Text = LangStr(44) '"BUY"
            Else
                Me.BackColor = COLOR_ASK
                lblDnSellBuy.Text = LangStr(45) '"SELL"
            End If

            If order.Open_Close_Req = 1 Then
                lblDnOC.Text = LangStr(42)
            Else
                lblDnOC.Text = LangStr(43)
            End If

            If EnableSMS Then
                Panel_SMS.Visible = True
                cmdSMS.Visible = True
                txtTelSMS.Visible = True
                ' A telephone of "-" means no number, so the box is left empty for the user to
                ' type one.
                If telephone = "-" Then
                    txtTelSMS.Text = ""
                Else
                    txtTelSMS.Text = telephone
                End If
                ' Focusing the send button lets Enter send at once.
                cmdSMS.Focus()
            Else
                cmdSMS.Visible = False
                txtTelSMS.Visible = False
                cmdSMS.Enabled = False
                txtTelSMS.Enabled = False
                Panel_SMS.Visible = False
            End If

        Catch ex As Exception
            ' Errors are only logged, so the form can still be shown partly filled.
            writeErrorLog("frmOrderDnNot", "initForm", ex, "", "", False)
        End Try
    End Sub
    Public Shadows Sub Show()
        Dim scrDisplay As Screen

        Try

            scrDisplay = Screen.FromControl(fMain)

            ' X is centred on the form's own screen, Y on the screen of fMain; e.g. working width
            ' 1280 and form width 400 give 440.
            If layX = 0 Then
                layX = CInt((Screen.FromControl(Me).WorkingArea.Width - Me.Width) / 2)
                StartlayX = CInt((Screen.FromControl(Me).WorkingArea.Width - Me.Width) / 2)
            End If

            If layY = 0 Then
                layY = (CInt(scrDisplay.WorkingArea.Height - Me.Height) / 2)
                StartlayY = (CInt(scrDisplay.WorkingArea.Height - Me.Height) / 2)
            End If

            If Math.Abs(LastlayX - layX) > LayoutX Then
                StartlayX = layX
            End If

            If Math.Abs(LastlayY - layY) > LayoutY Then
                StartlayY = layY
            End If

            LastlayX = layX
            LastlayY = layY

            ' Each call moves the window 20 pixels right and down, e.g. 440 then 460.
            layX = layX + LayoutX
            layY = layY + LayoutY

            ' With working height 800, form height 300 and start 250, the 13th step would give
            ' 510, whose bottom of 810 passes 800, so the window returns to 250.
            If layX + Me.Width > Screen.FromControl(Me).WorkingArea.Width OrElse _
                            layY + Me.Height > scrDisplay.WorkingArea.Height Then
                layX = StartlayX
                layY = StartlayY
            End If

            Me.SetBounds(layX, layY, Me.Width, Me.Height)

            MyBase.Show()

        Catch ex As Exception
            writeErrorLog("frmOrderCfm", "Show", ex, "", "", False)
        End Try
    End Sub
    Private Sub initComponentsLanguage()

        Me.Text = LangStr(272)

        lblCont.Text = LangStr(273)
        lblEPrice.Text = LangStr(274)
        lblQty.Text = LangStr(275)
        lblAC.Text = LangStr(276)
        lblTel.Text = LangStr(277)
        cmdSMS.Text = LangStr(389)

    End Sub

    Private Sub cmdSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSMS.Click
        Try

            ' Without a stored order, or with SMS disabled, nothing is sent, but Finally still
            ' closes the form.
            If Not IsNothing(neworder) And EnableSMS Then
                'call function send sms

                Dim order_no As String
                Dim sell_buy As Char
                Dim open_close As Char
                Dim opt_type As String
                Dim strmth As String
                Dim nummth, execprice As Double
                Dim qty As Integer
                Dim acno, admin As String
                Dim mobile As String
                Dim strCont As String
                Dim chkMth As Char

                order_no = neworder.order_no
                sell_buy = CChar(IIf(neworder.buy = 1, "B", "S"))
                open_close = CChar(IIf(neworder.Open_Close_Req = 1, "O", "C"))

                strCont = neworder.raw_contract_code
                ' The second-to-last character of the contract code gives a month index: below 12
                ' is a call and otherwise a put, with month = index Mod 12 + 1. For example, index
                ' 14 gives a put in month 3.
                chkMth = CChar(strCont.Substring(strCont.Length - 2, 1))

                If getMonthIndexFromCode(chkMth) < 12 Then
                    opt_type = "C"
                Else
                    opt_type = "P"
                End If
                strmth = CStr((getMonthIndexFromCode(chkMth) Mod 12) + 1)

                ' Formatting keeps at most three decimals, e.g. 1234.5678 becomes 1234.568 before
                ' sending.
                execprice = CDbl(Format(neworder.executed_price, "#,##0.00#"))
                qty = CInt(neworder.order_qty)
                acno = neworder.a_acno
                admin = LoginAcct
                mobile = txtTelSMS.Text

                Dim strRet As String
                strRet = rmOATS.SendSMS(order_no, sell_buy, open_close, strCont, strmth, opt_type, execprice, qty, acno, admin, mobile)
                ' A return value of "F" marks a failed send; it is only logged, not shown to the
                ' user.
                If strRet = "F" Then
                    writeErrorLog("frmOrderDnNoti", "SMS", Nothing, "Fail", "", False)
                End If
            End If

        Catch ex As Exception
            writeErrorLog("frmOrderDnNot", "cmdSMS_Click", ex, "", "", False)
        Finally
            ' The form is disposed after every click, whether the send succeeded, failed or was
            ' skipped.
            Me.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Only digits, Backspace and Return get through; Return presses the send button.
    ''' </summary>
    Private Sub txtTelSMS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelSMS.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If e.KeyChar <> ChrW(Keys.Back) And e.KeyChar <> ChrW(Keys.Return) Then
                e.Handled = True
            ElseIf e.KeyChar = ChrW(Keys.Return) Then
                cmdSMS.PerformClick()
            End If
        End If
    End Sub
End Class

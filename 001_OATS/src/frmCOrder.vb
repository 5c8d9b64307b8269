' Shows one existing order so the user can withdraw its unfilled remainder or amend its price or
' quantity. A caller takes the single shared instance from getInstance, calls initForm with the
' order, then shows it. Withdraw and Amend both pass CheckTB and then call rmOATS.ReduceOrder. A
' price change also queues a clsAmdOrder in amdOrderList. The outcome goes back through the
' whenThisFormClose delegate as one of the ACTION_ codes, and closing the form clears the shared
' instance.
Option Strict Off
Option Explicit On

Public Class frmCOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Single shared instance, created on demand and set back to Nothing in frmCOrder_Closed, so a
    ''' later getInstance builds a new form.
    ''' </summary>
    Protected Shared _form As frmCOrder
    ''' <summary>
    ''' Codes passed to whenThisFormClose: 1 after a successful withdraw, 2 after a successful
    ''' amend, 0 from the Exit button.
    ''' </summary>
    Public Shared ACTION_AMEND As Integer = 2
    Public Shared ACTION_WITHD As Integer = 1
    Public Shared ACTION_EXIT As Integer = 0
    Public Delegate Sub onFormConfirmationClose(ByVal orderAction As Integer)
    ''' <summary>
    ''' Optional callback; every call site checks it for Nothing before invoking it.
    ''' </summary>
    Public whenThisFormClose As onFormConfirmationClose

    ''' <summary>
    ''' 1 for buy, 0 for sell, set in initForm and copied into the queued amend record.
    ''' </summary>
    Private buySell As Integer
    Private side As String
    Private oQty As Integer
    Private qty As Integer
    ''' <summary>
    ''' 1 open, 2 close, 3 anything else; cmdAmend_Click refuses to amend unless this is 1 or 2.
    ''' </summary>
    Private OpenClose As Integer

    Public Shared Function getInstance() As frmCOrder
        If IsNothing(_form) Then
            _form = New frmCOrder
        End If

        getInstance = _form
    End Function

    Public Shared Function isFormCreated() As Boolean
        Return Not IsNothing(_form)
    End Function

    ''' <summary>
    ''' Both quantity boxes start at the unfilled remainder, e.g. order_qty 10 with part_quan 4
    ''' shows 6. txtOQty stays as the baseline for later comparisons, and txtQty is the editable new
    ''' quantity. Any exception is logged and the form is left partly filled.
    ''' </summary>
    Public Sub initForm(ByRef iOrder As clsOrder, ByVal isOutstanding As Boolean)
        Try

            txtContract.Text = iOrder.raw_contract_code
            txtPrice.Text = Format(iOrder.price, "#,##0.00#")
            txtOQty.Text = CStr(iOrder.order_qty - iOrder.part_quan)
            txtQty.Text = CStr(iOrder.order_qty - iOrder.part_quan)
            If iOrder.buy = 1 Then
                buySell = 1
                txtSide.Text = LangStr(44)  'Buy
                Me.BackColor = COLOR_BID
            Else
                buySell = 0
                txtSide.Text = LangStr(45)  ' Sell
                Me.BackColor = COLOR_ASK
            End If

            txtAcct.Text = iOrder.a_acno
            txtOdrNo.Text = iOrder.order_no

            OpenClose = CInt(iOrder.Open_Close_Req)

            If iOrder.Open_Close_Req = 1 Then
                OpenClose = 1
                lblOpenClose.Text = LangStr(42) '開倉
            ElseIf iOrder.Open_Close_Req = 2 Then
                OpenClose = 2
                lblOpenClose.Text = LangStr(43) '平倉
            Else
                OpenClose = 3
                lblOpenClose.Text = LangStr(69)
            End If

            'Only allow amend for outstanding orders
            If isOutstanding = False Then
                ' Only the amend controls are locked; Withdraw stays available for non-outstanding
                ' orders.
                cmdAmend.Enabled = False
                vsPrice.Enabled = False
                vsNewQty.Enabled = False
                txtPrice.ReadOnly = True
                txtQty.ReadOnly = True
            End If
        Catch ex As Exception
            Call writeErrorLog("frmCOrder", "initForm", ex, "", "", False)
        End Try
    End Sub

    Private Sub frmCOrder_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        ' Clearing the shared field first makes isFormCreated return False once the form is gone.
        _form = Nothing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Withdraws by reducing the order by the full remaining quantity in txtOQty, yet it still
    ''' requires CheckTB to pass on the price and quantity boxes. Buttons are disabled around the
    ''' call. The Finally closes the form whatever the outcome, including when validation fails.
    ''' </summary>
    Private Sub cmdWdrw_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWdrw.Click
        Try
            If CheckTB() Then
                cmdAmend.Enabled = False
                cmdWdrw.Enabled = False

                If rmOATS.ReduceOrder(CLng(txtOdrNo.Text), CInt(txtOQty.Text), LoginAcct) = False Then
                    MsgBox(LangStr(54), MsgBoxStyle.Exclamation) ' Fail to reduce order.
                Else
                    If Not IsNothing(whenThisFormClose) Then
                        Call whenThisFormClose(ACTION_WITHD)
                    End If
                End If

                cmdAmend.Enabled = True
                cmdWdrw.Enabled = True
            End If

        Catch ex As Exception
            Call writeErrorLog("frmCOrder", "cmdWdrw_Click", ex, "Cancel:" & txtOQty.Text, "", False)
        Finally
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' If the price is unchanged, only a quantity decrease is sent, as a reduce by the difference.
    ''' If the price changed, the whole remainder is reduced and an amend record carrying the new
    ''' price and quantity is queued. The callback fires only when amended is set.
    ''' </summary>
    Private Sub cmdAmend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAmend.Click
        Dim amended As Boolean = False
        Try
            If CheckTB() Then
                cmdAmend.Enabled = False
                cmdWdrw.Enabled = False

                ' Exit Sub here still runs the Finally block, which re-enables both buttons.
                If OpenClose < 1 Or OpenClose > 2 Then
                    MsgBox(LangStr(91), MsgBoxStyle.Exclamation, LangStr(92))
                    Exit Sub
                End If

                ' Each price warning check returns False to abort the amend; the point and percent
                ' checks run only when their lock flags are set.
                If lockWarnPoint = True Then
                    If ChkPricePtWarn(txtContract.Text, CDbl(txtPrice.Text)) = False Then Exit Sub
                End If

                If lockWarnPercent = True Then
                    If ChkPricePerWarn(txtContract.Text, CDbl(txtPrice.Text)) = False Then Exit Sub
                End If

                If ForcePriceWarn(txtContract.Text, CDbl(txtPrice.Text)) = False Then Exit Sub

                ' The order must still be in outList and must not be in penList. Otherwise the
                ' user is told and the form closes.
                If outList.ContainsKey(txtOdrNo.Text) = False Or penList.ContainsKey(txtOdrNo.Text) Then
                    MsgBox(LangStr(108), MsgBoxStyle.Exclamation)
                    Me.Close()
                    Exit Sub
                End If
                ' Compares the entered price against the live price in outList, not the price
                ' loaded by initForm. A difference that rounds to 0.0001 or less counts as the
                ' same price.
                If (Math.Round(Math.Abs(CDbl(txtPrice.Text) - outList.Item(txtOdrNo.Text).Price), 4) <= 0.0001) Then

                    ' The new quantity must be strictly smaller. Equal or larger shows LangStr(94)
                    ' and leaves the form open for another try.
                    If CLng(txtOQty.Text) > CLng(txtQty.Text) Then
                        ' Reduces by the difference, e.g. remaining 10 and new 7 sends a reduce of
                        ' 3.
                        If (rmOATS.ReduceOrder(CLng(txtOdrNo.Text), CInt(txtOQty.Text) - CInt(txtQty.Text), LoginAcct) = False) Then
                            MsgBox(LangStr(93), MsgBoxStyle.Exclamation)
                        Else
                            amended = True
                        End If
                        Me.Close()
                    Else
                        MsgBox(LangStr(94), MsgBoxStyle.Exclamation)
                    End If
                Else
                    ' Add to amend order list
                    If rmOATS.ReduceOrder(txtOdrNo.Text, txtOQty.Text, LoginAcct) = False Then
                        MsgBox(LangStr(93), MsgBoxStyle.Exclamation)
                        cmdExit.PerformClick()
                    Else
                        ' Both lookups answer with "T" for true; an advisory order sets bit 1 of
                        ' orderFlag.
                        Dim coverPut As Boolean = rmOATS.IsCoverPutOrder(txtOdrNo.Text) = "T"
                        Dim advisoryOrder As String = rmOATS.IsAdvisoryOrder(txtOdrNo.Text)
                        Dim orderFlag As Integer = 0

                        If advisoryOrder = "T" Then orderFlag = orderFlag Or 1

                        Dim cAmendOrder As New clsAmdOrder
                        With cAmendOrder
                            .Acct = txtAcct.Text
                            .Contract = txtContract.Text
                            .Price = txtPrice.Text
                            .Quantity = txtQty.Text
                            .buySell = buySell
                            .OpenClose = OpenClose
                            .RefNo = txtOdrNo.Text
                            .CoverPut = coverPut
                            .OrderFlag = orderFlag
                            ' Send is False, so the record is only queued in amdOrderList under
                            ' the order number and is not sent here.
                            .Send = False
                        End With

                        amdOrderList.Add(cAmendOrder.RefNo, cAmendOrder)
                        amended = True
                    End If

                    Me.Close()
                End If
            End If

            ' Reached after Me.Close on the success paths, because Close does not leave the
            ' method.
            If amended AndAlso Not IsNothing(whenThisFormClose) Then
                Call whenThisFormClose(ACTION_AMEND)
            End If
        Catch ex As Exception
            Call writeErrorLog("frmCOrder", "cmdAmend_Click", ex, "", "", False)
        Finally
            cmdAmend.Enabled = True
            cmdWdrw.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Reports ACTION_EXIT to the caller before closing, even though nothing was changed.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Try
            If Not IsNothing(whenThisFormClose) Then
                Call whenThisFormClose(ACTION_EXIT)
            End If
        Catch ex As Exception
            Call writeErrorLog("frmCOrder", "cmdExit_Click", ex, "", "", False)
        Finally
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Requires a non-empty price above 0 and a non-empty quantity above 0, focusing and selecting
    ''' the offending box. Text that is not numeric makes CDbl or CLng throw, which is logged and
    ''' returns False without a message.
    ''' </summary>
    Private Function CheckTB() As Boolean
        Try
            CheckTB = True
            If Len(txtPrice.Text) = 0 Then
                MsgBox(LangStr(8), MsgBoxStyle.Exclamation)  'Price cannot be empty.
                CheckTB = False
                txtPrice.Focus()
                Exit Function
            End If
            If CDbl(txtPrice.Text) <= 0 Then
                MsgBox(LangStr(9), MsgBoxStyle.Exclamation)  'Invalid price.
                CheckTB = False
                With txtPrice
                    .Focus()
                    .SelectionStart = 0
                    .SelectionLength = Len(txtPrice.Text)
                End With
                Exit Function
            End If

            If Len(txtQty.Text) = 0 Then
                MsgBox(LangStr(10), MsgBoxStyle.Exclamation)  'Quantity cannot be empty.
                CheckTB = False
                txtQty.Focus()
                Exit Function
            End If

            If CLng(txtQty.Text) <= 0 Then
                MsgBox(LangStr(12), MsgBoxStyle.Exclamation) 'Invalid Quantity
                CheckTB = False
                With txtQty
                    .Focus()
                    .SelectionStart = 0
                    .SelectionLength = Len(txtQty.Text)
                End With
                Exit Function
            End If

        Catch ex As Exception
            CheckTB = False
            Call writeErrorLog("frmCOrder", "CheckTB", ex, "", "", False)
        End Try
    End Function

    Private Sub vsNewQty_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsNewQty.Scroll
        Try
            ' The scroll bar is inverted: its up button sends a decrement event, which raises the
            ' quantity.
            If e.Type = ScrollEventType.SmallDecrement Or e.Type = ScrollEventType.LargeDecrement Then 'Up Button click/hold
                If IsNumeric(txtQty.Text) Then
                    txtQty.Text = CLng(txtQty.Text) + 1
                End If
            ElseIf e.Type = ScrollEventType.SmallIncrement Or e.Type = ScrollEventType.LargeIncrement Then ' Down Button click/hold
                If IsNumeric(txtQty.Text) Then
                    ' Stops at 1, so this control never takes the quantity to zero.
                    If CLng(txtQty.Text) > 1 Then txtQty.Text = CLng(txtQty.Text) - 1
                End If
            End If
        Catch ex As Exception
            Call writeErrorLog("frmCOrder", "vsNewQty_Scroll", ex, "", "", False)
        End Try
    End Sub
    Private Sub vsPrice_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsPrice.Scroll

        Try
            ' Same inversion as the quantity bar: the up button raises the price.
            If e.Type = ScrollEventType.SmallDecrement Or e.Type = ScrollEventType.LargeDecrement Then 'Up Button click/hold
                If IsNumeric(txtPrice.Text) Then
                    ' Contracts whose code starts with "X" step by 0.001 with three decimals; all
                    ' others step by 0.01. An empty contract code throws here and is logged.
                    If txtContract.Text(0) = "X" Then
                        txtPrice.Text = Format(CDbl(txtPrice.Text) + 0.001, "#0.000")
                    Else
                        txtPrice.Text = Format(CDbl(txtPrice.Text) + 0.01, "#,##0.00#")
                    End If
                End If
            ElseIf e.Type = ScrollEventType.SmallIncrement Or e.Type = ScrollEventType.LargeIncrement Then ' Down Button click/hold
                If IsNumeric(txtPrice.Text) Then
                    If txtContract.Text(0) = "X" Then
                        ' The price is lowered only while it exceeds one step, e.g. 0.01 stays at
                        ' 0.01, so it never reaches zero.
                        If CDbl(txtPrice.Text) > 0.001 Then
                            txtPrice.Text = Format(CDbl(txtPrice.Text) - 0.001, "#0.000")
                        End If
                    Else
                        If CDbl(txtPrice.Text) > 0.01 Then
                            txtPrice.Text = Format(CDbl(txtPrice.Text) - 0.01, "#,##0.00#")
                        End If
                    End If

                End If
            End If
        Catch ex As Exception
            Call writeErrorLog("frmCOrder", "vsPrice_Scroll", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Places the form 400 pixels right and 150 pixels down from the owner's client origin,
    ''' adjusted for the frame sizes of both windows.
    ''' </summary>
    Private Sub frmCOrder_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim frm_Left, frm_Top As Integer
        Dim winBordWdth As Integer
        Dim winCaptionHt As Integer

        Call initComponentsLanguage()

        ' The border width is half the gap between the outer and client widths; the caption height
        ' is the rest of the height gap after both borders.
        winBordWdth = (Me.Width - Me.ClientSize.Width) / 2
        winCaptionHt = Me.Height - Me.ClientSize.Height - 2 * winBordWdth
        ' frm_Left is the owner's border width and frm_Top its caption height. Owner must be
        ' set before showing, or this line throws.
        frm_Left = (Owner.Width - Owner.ClientSize.Width) / 2
        frm_Top = Owner.Height - Owner.ClientSize.Height - 2 * frm_Left
        ' new location of form based on caller form's position.
        Me.Left = 400 + Owner.Left + frm_Left + winBordWdth
        ' The top offset adds this form's border width where its caption height might be expected;
        ' winCaptionHt is worked out but not used in placing the form.
        Me.Top = 150 + Owner.Top + frm_Top + winBordWdth
    End Sub
    ''' <summary>
    ''' Fills the title, labels and buttons with text for the current language from fixed LangStr
    ''' indices.
    ''' </summary>
    Private Sub initComponentsLanguage()
        Me.Text = LangStr(252)
        lblCont.Text = LangStr(253)
        lblPrice.Text = LangStr(254)
        lblBS.Text = LangStr(255)
        lblOQty.Text = LangStr(256)
        lblNQty.Text = LangStr(257)
        lblAcct.Text = LangStr(258)
        lblOdrNum.Text = LangStr(259)
        cmdAmend.Text = LangStr(260)
        cmdWdrw.Text = LangStr(261)
    End Sub
End Class

' Order entry on the main trading form. The buy handler validates the inputs and then either
' stores the order locally or checks open/close consistency and remaining margin before handing
' the order to a confirmation window. CheckOCWarn derives the available long and short quantities
' for one contract and account from AVPrev, the pending orders in comList and the confirmed closes
' in outList. Supervisors, or sessions with passOCWarn set, get yes/no prompts, while everyone
' else is blocked outright. The notional-value checks total short exposure per underlying and
' call/put side, either locally across the order lists or from a server query. The rest of the
' file handles filter checkboxes, layout reset, close confirmation and grid headers.
#Region "Imports"

Imports System.Timers
Imports System.Net.Sockets
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.Win32
Imports System.Threading
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Imports PMPRuleValidation

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Global Variables Declaration"

#End Region

#Region "Controls"

    ''' <summary>
    ''' The buy handler switches this tab control to page index 2 after an order is saved as a
    ''' stored order instead of being sent.
    ''' </summary>
    Public WithEvents sstMisc As System.Windows.Forms.TabControl

#End Region

#Region "Order Entry"

    ''' <summary>
    ''' Saving an empty list replaces the saved column layout. IsLayoutUpdated is then cleared, so
    ''' frmMain_Closing will not ask to save the current grid order and overwrite the reset.
    ''' </summary>
    Private Sub cmdResetLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResetLayout.Click
        Dim answer As DialogResult
        answer = MessageBox.Show(LangStr(475), title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If answer = Windows.Forms.DialogResult.Yes Then
            SaveUILayoutSetting(New ArrayList)
            IsLayoutUpdated = False
            MessageBox.Show(LangStr(476))
        End If
    End Sub
    Private Sub chkFilterAC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFilterAC.CheckedChanged
        ' The filter runs through the delegate's BeginInvoke on a pool thread, so the UI is not
        ' blocked. The checkbox values are read here on the UI thread and passed in. The delegate
        ' itself goes in as the async state, so FilterRowsCallback receives the instance that
        ' started the call.
        Dim worker As New _LStkFilterRows(AddressOf LStkFilterRows)
        worker.BeginInvoke(chkFilterAC.Checked, chkMyOdrOnly.Checked, chkfgODnOnly.Checked, AddressOf FilterRowsCallback, worker)
    End Sub

    Private Sub chkMyOdrOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMyOdrOnly.CheckedChanged
        ' This passes the same three checkbox states as the other two filter handlers, so the
        ' result depends on the current state of all three boxes, not on which one changed.
        Dim worker As New _LStkFilterRows(AddressOf LStkFilterRows)
        worker.BeginInvoke(chkFilterAC.Checked, chkMyOdrOnly.Checked, chkfgODnOnly.Checked, AddressOf FilterRowsCallback, worker)
    End Sub
    Private Sub chkfgODnOnly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkfgODnOnly.CheckedChanged
        Dim worker As New _LStkFilterRows(AddressOf LStkFilterRows)
        worker.BeginInvoke(chkFilterAC.Checked, chkMyOdrOnly.Checked, chkfgODnOnly.Checked, AddressOf FilterRowsCallback, worker)
    End Sub

    Private Sub SetOpenCloseEmpty()
        ' Supervisors, and sessions with SkipDisOC set, keep their open/close choice between
        ' orders. Everyone else must pick Open or Close again for each order.
        If IsSupervisor Or SkipDisOC Then Exit Sub
        optEOOpen.Checked = False
        optEOClose.Checked = False
    End Sub

    ''' <summary>
    ''' The buy path validates the form with CheckOE and then takes one of two routes. A checked
    ''' Save box stores the order and stops. Otherwise the order goes through the open/close check,
    ''' a margin check for opening orders only, and then the confirmation window. Any exception is
    ''' logged and the click does nothing further.
    ''' </summary>
    Private Sub cmdOEBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOEBuy.Click
        Try

            Dim lOC As Long
            Dim chkResult As Integer = 0
            If CheckOE() Then
                If optEOOpen.Checked Then
                    ' Open/close code: 1 means open and 2 means close. If neither option is
                    ' checked the order is treated as a close.
                    lOC = 1
                Else
                    lOC = 2
                End If

                ' chkResult is a bit set; bit 1 marks an advisory order, and the value is passed
                ' to the confirmation form as is.
                If chkAdvisory.Checked Then chkResult = chkResult Or 1

                ' A saved order is only recorded, with buy side 1 and not fired. The OC check,
                ' margin check and confirmation window are all skipped because of the Exit Sub
                ' below.
                If chkSave.Checked Then
                    Dim aStoredOrder As New clsStoredOrder
                    With aStoredOrder
                        .Acct = cboEOAcct.Text
                        .OCont = txtEOID.Text
                        .OPrice = CDbl(txtEOPrice.Text)
                        .OQty = CInt(txtEOQty.Text)
                        .OBuySell = 1
                        If optEOOpen.Checked = True Then
                            .OOC = 1
                        Else
                            .OOC = 2
                        End If
                        .CoverPut = False
                        .Fired = False
                    End With
                    storedOrderList.Add(aStoredOrder)
                    ' The stored order's contract becomes the viewed contract, and both the label
                    ' and the ID box on that view are set to it.
                    ViewingOption = aStoredOrder.OCont
                    lbl5BADesc.Text = ViewingOption
                    txt5BAID.Text = ViewingOption
                    ' The stored-order grid is refreshed and the list is written to file before
                    ' the tab switch, so the new entry is visible and persisted when the page
                    ' appears.
                    fgSORef()
                    writeSOFile()
                    sstMisc.SelectedIndex = 2
                    Exit Sub
                End If

                ' CheckOCWarn matches AVPrev entries on contract alone, not on account, so the
                ' position data must be reloaded for the chosen account first whenever it differs
                ' from AVCurAcct.
                If AVCurAcct <> cboEOAcct.Text Then
                    loadAPPrev(cboEOAcct.Text)
                End If

                If CheckOCWarn(txtEOID.Text, CLng(txtEOQty.Text), 1, lOC, cboEOAcct.Text) = False Then     'Check OC status 20090507
                    Exit Sub
                End If

                'Check balance first
                If lOC = 1 Then
                    ' The margin reply is split on commas; the balance is used only when the first
                    ' field is "T". For any other reply tBalReq stays 0, so every opening order
                    ' with a positive cost produces a negative remainder and a prompt.
                    Dim tMB As Object = rmOATS.getMarginBalance(cboEOAcct.Text)
                    Dim spMB() As String
                    Dim tBalReq As Double = 0
                    spMB = Split(tMB, ",")
                    If spMB.Length > 0 Then
                        If spMB(0) = "T" Then
                            tBalReq = CDbl(spMB(1))
                        End If
                    End If

                    ' Cost is qty times the product's lot size times price, made negative. The lot
                    ' size comes from the first three characters of the contract ID. For example,
                    ' 2 lots of a product with lot size 100 at 60.00 give -12,000.
                    Dim tTotMoneyReq As Double = CInt(txtEOQty.Text) * tradeStock.getCodeItem((txtEOID.Text.Substring(0, 3))).LotSize * CDbl(txtEOPrice.Text) * (-1)
                    Dim tTotMMReq As Double = 0
                    ' tTotMMReq is 0, so the MM term adds nothing and RemBal is simply balance
                    ' minus cost. With a balance of 10,000 and the 12,000 cost above, RemBal is
                    ' -2,000. The prompt then shows 2,000.00, and its default button is No.
                    Dim RemBal As Double = tBalReq + tTotMoneyReq - tTotMMReq * MM
                    If RemBal < 0 Then
                        If MsgBox(LangStr(381) & Format(RemBal * (-1), "#,##0.00#") & " " & LangStr(382), vbYesNo + vbQuestion + vbDefaultButton2, LangStr(383)) = vbNo Then
                            Exit Sub
                        End If
                    End If
                End If


                ' Language 0 uses the small confirmation form and any other language uses the full
                ' one. Both get the same arguments, with buy side 1 and the False flag. Both
                ' report back through notifiedFromOrderCfm when they close.
                If languageChosen = 0 Then
                    Dim ofrmOrderCfm As frmOrderCfmSmall = frmOrderCfmSmall.getInstance
                    ofrmOrderCfm.Owner = Me
                    ofrmOrderCfm.whenThisFormClose = AddressOf notifiedFromOrderCfm
                    ofrmOrderCfm.initForm(txtEOID.Text, CLng(txtEOQty.Text), 1, lOC, cboEOAcct.Text, CDbl(txtEOPrice.Text), False, chkResult)
                    ' The open/close options are cleared before the window is shown. initForm has
                    ' already received lOC, so clearing the options here cannot change the order
                    ' being confirmed.
                    SetOpenCloseEmpty()
                    ofrmOrderCfm.Show()
                    ofrmOrderCfm.BringToFront()
                Else
                    Dim ofrmOrderCfm As frmOrderCfm = frmOrderCfm.getInstance
                    ofrmOrderCfm.Owner = Me
                    ofrmOrderCfm.whenThisFormClose = AddressOf notifiedFromOrderCfm
                    ofrmOrderCfm.initForm(txtEOID.Text, CLng(txtEOQty.Text), 1, lOC, cboEOAcct.Text, CDbl(txtEOPrice.Text), False, chkResult)
                    SetOpenCloseEmpty()
                    ofrmOrderCfm.Show()
                    ofrmOrderCfm.BringToFront()
                End If
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "cmdOEBuy_Click", ex, "", "", False)
        End Try
    End Sub

#End Region

#Region "OC Check"

    ''' <summary>
    ''' Returns True when the order may go ahead. Side 1 is buy and anything else is sell. lOC 1 is
    ''' open and anything else is close. Quantities are Long counts of lots.
    ''' </summary>
    Private Function CheckOCWarn(ByVal lCont As String, ByVal Qty As Long, ByVal lBuySell As Long, ByVal lOC As Long, ByVal lAcc As String) As Boolean
        Dim tA As Long = 0
        Dim tOpenL As Long = 0
        Dim tOpenS As Long = 0
        Dim tCloseL As Long = 0
        Dim tCloseS As Long = 0
        Dim tD1 As Long = 0
        Dim tD2 As Long = 0

        'Existing Balance
        Dim tOrderList As IDictionaryEnumerator
        Dim aOrder As clsOrder = Nothing

        ' Existing positions for the contract: a positive Net adds to the long count, and a
        ' negative Net adds its absolute value to the short count.
        For Each aAVPrev As clsAvgPrice In AVPrev
            With aAVPrev
                If .Contract = lCont Then
                    If .Net > 0 Then
                        tOpenL = tOpenL + .Net
                    Else
                        tOpenS = tOpenS - .Net
                    End If
                End If
            End With
        Next

        'Pending Order:
        tOrderList = comList.GetEnumerator()
        ' Only comList orders for this account and contract with status2 "DNOG" count. Pending
        ' opens add to the open totals directly. Pending closes are kept in tD1 (buy) and tD2
        ' (sell) to be netted afterwards. Only part_quan is added.
        If Not IsNothing(tOrderList) Then
            Do While tOrderList.MoveNext()
                aOrder = tOrderList.Value
                With aOrder
                    If .a_acno = lAcc And .raw_contract_code = lCont Then
                        If .status2 = "DNOG" Then
                            If .buy = 1 Then
                                If .Open_Close_Req = 1 Then
                                    tOpenL = tOpenL + .part_quan
                                Else
                                    tD1 = tD1 + .part_quan
                                End If
                            Else
                                If .Open_Close_Req = 1 Then
                                    tOpenS = tOpenS + .part_quan
                                Else
                                    tD2 = tD2 + .part_quan
                                End If
                            End If
                        End If
                    End If
                End With
            Loop
        End If
        'Dealer Confirmed OC order:
        tOrderList = outList.GetEnumerator()
        ' For outList close orders on this account and contract, the unfilled remainder (order_qty
        ' minus part_quan) is counted as quantity already committed to closing, kept separately
        ' for buy-side and sell-side closes.
        If Not IsNothing(tOrderList) Then
            Do While tOrderList.MoveNext()
                aOrder = tOrderList.Value
                With aOrder
                    If .a_acno = lAcc And .raw_contract_code = lCont Then
                        If .buy = 1 Then
                            If .Open_Close_Req = 2 Then
                                tCloseL = tCloseL + .order_qty - .part_quan
                            End If
                        Else
                            If .Open_Close_Req = 2 Then
                                tCloseS = tCloseS + .order_qty - .part_quan
                            End If
                        End If
                    End If
                End With
            Loop
        End If

        'Action on this order:
        tOpenL = tOpenL - tD2
        ' Pending sell-closes use up long quantity and pending buy-closes use up short quantity.
        ' For example, a short of 10 with a pending DNOG buy-close of 3 leaves tOpenS at 7.
        tOpenS = tOpenS - tD1
        CheckOCWarn = True
        ' Supervisors, or sessions with passOCWarn set, see each warning as a Yes/No prompt with
        ' No as the default and can override it. All other users get an exclamation box, and the
        ' function returns False.
        If IsSupervisor Or passOCWarn Then
            If lBuySell = 1 Then
                If lOC = 1 Then
                    ' Opening a long while any short remains triggers the warning, whatever the
                    ' quantities are.
                    If tOpenS > 0 Then
                        If MsgBox(LangStr(47), MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LangStr(46)) = MsgBoxResult.No Then
                            CheckOCWarn = False
                        End If
                    End If
                Else
                    ' Closable short is the net short minus unfilled buy-closes in outList.
                    ' Continuing the example, 7 short minus an outList buy-close of 5 with 1
                    ' filled (remainder 4) leaves 3. A close of 5 then exceeds it and the message
                    ' shows 3.
                    Dim tOpenBalS As Long = tOpenS - tCloseL
                    If tOpenBalS <= 0 Then
                        If MsgBox(LangStr(48), MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LangStr(46)) = MsgBoxResult.No Then
                            CheckOCWarn = False
                        End If
                    Else
                        If Qty > (tOpenBalS) Then
                            If MsgBox(LangStr(49) & tOpenBalS & LangStr(50), MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LangStr(46)) = MsgBoxResult.No Then
                                CheckOCWarn = False
                            End If
                        End If
                    End If
                End If
            Else
                If lOC = 1 Then
                    ' This mirrors the buy side. Opening a short while any long remains is warned.
                    If tOpenL > 0 Then
                        If MsgBox(LangStr(51), MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LangStr(46)) = MsgBoxResult.No Then
                            CheckOCWarn = False
                        End If
                    End If
                Else
                    ' Closable long is the net long minus unfilled sell-closes from outList. A
                    ' result of zero or below always warns, and a positive result warns only when
                    ' Qty exceeds it.
                    Dim tOpenBalL As Long = tOpenL - tCloseS
                    If tOpenBalL <= 0 Then
                        If MsgBox(LangStr(52), MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LangStr(46)) = MsgBoxResult.No Then
                            CheckOCWarn = False
                        End If
                    Else
                        If Qty > (tOpenBalL) Then
                            If MsgBox(LangStr(49) & tOpenBalL & LangStr(53), MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LangStr(46)) = MsgBoxResult.No Then
                                CheckOCWarn = False
                            End If
                        End If
                    End If
                End If
            End If
            'Based on the warning level to set the alert
        Else
            ' This branch has the same four tests as above but cannot be overridden. Each failing
            ' test shows its message and sets the result to False.
            If lBuySell = 1 Then
                If lOC = 1 Then
                    If tOpenS > 0 Then
                        MsgBox(LangStr(121), MsgBoxStyle.Exclamation, LangStr(46))
                        CheckOCWarn = False
                    End If
                Else
                    Dim tOpenBalS As Long = tOpenS - tCloseL
                    If tOpenBalS <= 0 Then
                        MsgBox(LangStr(122), MsgBoxStyle.Exclamation, LangStr(46))
                        CheckOCWarn = False
                    Else
                        If Qty > (tOpenBalS) Then
                            MsgBox(LangStr(49) & tOpenBalS & LangStr(123), MsgBoxStyle.Exclamation, LangStr(46))
                            CheckOCWarn = False
                        End If
                    End If
                End If
            Else
                If lOC = 1 Then
                    If tOpenL > 0 Then
                        MsgBox(LangStr(124), MsgBoxStyle.Exclamation, LangStr(46))
                        CheckOCWarn = False
                    End If
                Else
                    Dim tOpenBalL As Long = tOpenL - tCloseS
                    If tOpenBalL <= 0 Then
                        MsgBox(LangStr(125), MsgBoxStyle.Exclamation, LangStr(46))
                        CheckOCWarn = False
                    Else
                        If Qty > (tOpenBalL) Then
                            MsgBox(LangStr(49) & tOpenBalL & LangStr(126), MsgBoxStyle.Exclamation, LangStr(46))
                            CheckOCWarn = False
                        End If
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Totals the short notional value (lots times lot size times strike) for the same underlying
    ''' and the same call/put side as lCont. If a sell-to-open order pushes that total past
    ''' NotionalValFloor, the user is asked to confirm. Buys and closes always return True.
    ''' </summary>
    Private Function CheckNotionalValue(ByVal lCont As String, ByVal Qty As Long, ByVal lBuySell As Long, ByVal lOC As Long, ByVal lAcc As String) As Boolean
        Dim TotalVal As Double = 0
        Dim tD2 As Double = 0
        Dim tD1 As Double = 0
        CheckNotionalValue = True
        ' Contract IDs are read as a 3-character product code, then the strike, then 2 trailing
        ' characters. The first trailing character decides the type: A to L means Call and
        ' anything else means Put. For example, "XYZ24000C3" is product "XYZ", strike 24000, Call.
        Dim tProduct As clsStock.stock = tradeStock.getCodeItem((lCont.Substring(0, 3)))
        Dim stockNum As Integer = tProduct.StockNum
        Dim lotSize As Integer = tProduct.LotSize
        Dim tCP As String = lCont.Substring(lCont.Length - 2, 1)
        If tCP.CompareTo("A") >= 0 And tCP.CompareTo("L") <= 0 Then
            tCP = "Call"
        Else
            tCP = "Put"
        End If
        'Existing Balance
        Dim tOrderList As IDictionaryEnumerator
        Dim aOrder As clsOrder = Nothing

        ' Existing short positions (negative Net) in AVPrev on the same StockNum and side add
        ' abs(Net) times lot size times strike to tD2. AVPrev is not filtered by account here.
        For Each aAVPrev As clsAvgPrice In AVPrev
            Dim tProduct0 As clsStock.stock = tradeStock.getCodeItem((aAVPrev.Contract.Substring(0, 3)))
            Dim itCP0 As String = aAVPrev.Contract.Substring(aAVPrev.Contract.Length - 2, 1)
            If itCP0.CompareTo("A") >= 0 And itCP0.CompareTo("L") <= 0 Then
                itCP0 = "Call"
            Else
                itCP0 = "Put"
            End If
            With aAVPrev
                If tProduct0.StockNum = stockNum And String.Equals(itCP0, tCP) Then
                    If .Net < 0 Then
                        tD2 = tD2 + (-.Net * tProduct0.LotSize * (CDbl(.Contract.Substring(3, .Contract.Length - 5))))
                    End If
                End If
            End With
        Next

        'Pending Order:
        tOrderList = comList.GetEnumerator()
        If Not IsNothing(tOrderList) Then
            Do While tOrderList.MoveNext()
                aOrder = tOrderList.Value
                With aOrder
                    Dim tTheProduct As clsStock.stock = tradeStock.getCodeItem((.raw_contract_code.Substring(0, 3)))
                    Dim itCP1 As String = .raw_contract_code.Substring(.raw_contract_code.Length - 2, 1)
                    If itCP1.CompareTo("A") >= 0 And itCP1.CompareTo("L") <= 0 Then
                        itCP1 = "Call"
                    Else
                        itCP1 = "Put"
                    End If
                    ' Products are matched by StockNum, not by code, so different contract codes
                    ' on the same underlying are summed together.
                    If .a_acno = lAcc And tTheProduct.StockNum = stockNum AndAlso String.Equals(itCP1, tCP) Then
                        If .status2 = "DNOG" Then
                            If .buy = 1 Then
                                If .Open_Close_Req = 2 Then
                                    ' A pending buy-to-close reduces short exposure, so its
                                    ' notional goes into tD1, which is subtracted later. A pending
                                    ' sell-to-open goes into tD2.
                                    tD1 = tD1 + (.part_quan * tTheProduct.LotSize * CDbl(.raw_contract_code.Substring(3, .raw_contract_code.Length - 5))) 'Close with short position
                                End If
                            Else
                                If .Open_Close_Req = 1 Then
                                    tD2 = tD2 + (.part_quan * tTheProduct.LotSize * CDbl(.raw_contract_code.Substring(3, .raw_contract_code.Length - 5))) 'Open with short position
                                End If
                            End If
                        End If
                    End If
                End With
            Loop
        End If
        'Dealer Confirmed OC order:
        tOrderList = outList.GetEnumerator()
        If Not IsNothing(tOrderList) Then
            Do While tOrderList.MoveNext()
                aOrder = tOrderList.Value
                With aOrder
                    Dim tTheProduct As clsStock.stock = tradeStock.getCodeItem((.raw_contract_code.Substring(0, 3)))
                    Dim itCP2 As String = .raw_contract_code.Substring(.raw_contract_code.Length - 2, 1)
                    If itCP2.CompareTo("A") >= 0 And itCP2.CompareTo("L") <= 0 Then
                        itCP2 = "Call"
                    Else
                        itCP2 = "Put"
                    End If
                    ' In outList, penList and approveList alike, only sell-to-open orders count.
                    ' The unfilled remainder of each adds to TotalVal. The buy branch is
                    ' intentionally empty.
                    If .a_acno = lAcc And tTheProduct.StockNum = stockNum AndAlso String.Equals(itCP2, tCP) Then
                        If .buy = 1 Then   'Buy
                        Else
                            If .Open_Close_Req = 1 Then
                                TotalVal = TotalVal + (.order_qty - .part_quan) * tTheProduct.LotSize * (CDbl(.raw_contract_code.Substring(3, .raw_contract_code.Length - 5)))
                            End If
                        End If
                    End If
                End With
            Loop
        End If

        tOrderList = penList.GetEnumerator()
        If Not IsNothing(tOrderList) Then
            Do While tOrderList.MoveNext()
                aOrder = tOrderList.Value
                With aOrder
                    Dim tTheProduct As clsStock.stock = tradeStock.getCodeItem((.raw_contract_code.Substring(0, 3)))
                    Dim itCP3 As String = .raw_contract_code.Substring(.raw_contract_code.Length - 2, 1)
                    If itCP3.CompareTo("A") >= 0 And itCP3.CompareTo("L") <= 0 Then
                        itCP3 = "Call"
                    Else
                        itCP3 = "Put"
                    End If
                    If .a_acno = lAcc And tTheProduct.StockNum = stockNum AndAlso String.Equals(itCP3, tCP) Then
                        If .buy = 1 Then   'Buy
                        Else
                            If .Open_Close_Req = 1 Then
                                TotalVal = TotalVal + (.order_qty - .part_quan) * tTheProduct.LotSize * (CDbl(.raw_contract_code.Substring(3, .raw_contract_code.Length - 5)))
                            End If
                        End If
                    End If
                End With
            Loop
        End If

        tOrderList = approveList.GetEnumerator()
        If Not IsNothing(tOrderList) Then
            Do While tOrderList.MoveNext()
                aOrder = tOrderList.Value
                With aOrder
                    Dim tTheProduct As clsStock.stock = tradeStock.getCodeItem((.raw_contract_code.Substring(0, 3)))
                    Dim itCP4 As String = .raw_contract_code.Substring(.raw_contract_code.Length - 2, 1)
                    If itCP4.CompareTo("A") >= 0 And itCP4.CompareTo("L") <= 0 Then
                        itCP4 = "Call"
                    Else
                        itCP4 = "Put"
                    End If
                    If .a_acno = lAcc And tTheProduct.StockNum = stockNum AndAlso String.Equals(itCP4, tCP) Then
                        If .buy = 1 Then   'Buy
                        Else
                            If .Open_Close_Req = 1 Then
                                TotalVal = TotalVal + (.order_qty - .part_quan) * tTheProduct.LotSize * (CDbl(.raw_contract_code.Substring(3, .raw_contract_code.Length - 5)))
                            End If
                        End If
                    End If
                End With
            Loop
        End If


        ' Net exposure is existing shorts plus DNOG sell-opens, minus DNOG buy-closes, plus
        ' unfilled sell-opens in the other three lists.
        tD2 = tD2 - tD1 + TotalVal 'd2 needed notional value need to add current order

        ' The new order's notional is added last. For example, 2 lots of lot size 50 at strike
        ' 24000 add 2,400,000. The prompt fires only for a sell-to-open (side 0, lOC 1) whose
        ' total exceeds the floor.
        tD2 = tD2 + (Qty * lotSize * CInt(lCont.Substring(3, lCont.Length - 5)))
        If lBuySell = 0 Then
            If lOC = 1 Then 'Open
                If tD2 > NotionalValFloor Then
                    If MsgBox(String.Format(LangStr(431), Format(tD2, "#,##0.##"), Format(NotionalValFloor, "#,##0.##")), MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LangStr(46)) = MsgBoxResult.No Then
                        CheckNotionalValue = False
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' This server-backed variant gets outstanding notional totals for the account and contract
    ''' from rmOATS. It adds the new order to both totals, converts them to a required balance, and
    ''' asks for confirmation when a sell-to-open needs more than IBal.
    ''' </summary>
    Private Function CheckNotionalValueWithBal(ByVal lCont As String, ByVal Qty As Long, ByVal lBuySell As Long, ByVal lOC As Long, ByVal lAcc As String, ByVal IBal As Decimal) As Boolean
        CheckNotionalValueWithBal = True

        Dim tProduct As clsStock.stock = tradeStock.getCodeItem((lCont.Substring(0, 3)))
        Dim lotSize As Integer = tProduct.LotSize

        Dim Total_D2 As Double
        Dim Total_D1 As Double
        Dim rStr As String = rmOATS.GetOSNotionalValues(lAcc, lCont)
        Dim sp() As String
        Dim IsUseNV As Boolean
        ' The reply is two numbers separated by "~:~". If it splits into fewer than two parts,
        ' both totals stay 0 and only the new order is counted.
        sp = Split(rStr, "~:~")
        Dim dumValue As Decimal
        If UBound(sp) > 0 Then
            Total_D2 = CDbl(sp(0))
            Total_D1 = CDbl(sp(1))
        End If

        ' The same notional (qty times lot size times strike) is added to both totals, so the
        ' required balance always includes this order.
        Total_D2 = Total_D2 + (Qty * lotSize * CDbl(lCont.Substring(3, lCont.Length - 5)))
        Total_D1 = Total_D1 + (Qty * lotSize * CDbl(lCont.Substring(3, lCont.Length - 5)))

        ' The required balance is computed from both totals. IsUseNV, as left by this call,
        ' chooses which total the warning message quotes.
        dumValue = NotionalValue.GetBalReqByNotionalValue(Total_D2, Total_D1, IsUseNV)
        If lBuySell = 0 Then
            If lOC = 1 Then 'Open
                If dumValue > IBal Then
                    Dim msgStr As String
                    If IsUseNV Then
                        msgStr = String.Format(LangStr(480), Format(Total_D1, "#,##0.##"), Format(dumValue, "#,##0.##"))
                    Else
                        msgStr = String.Format(LangStr(479), Format(Total_D2, "#,##0.##"), Format(dumValue, "#,##0.##"))
                    End If
                    If MsgBox(msgStr, MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, LangStr(46)) = MsgBoxResult.No Then
                        CheckNotionalValueWithBal = False
                    End If
                End If
            End If
        End If
    End Function

#End Region

#Region " Form closing"
    ''' <summary>
    ''' Closing asks for confirmation first, and a No cancels the close. On Yes, the refresh timer
    ''' is stopped and isFormClosing is set before anything is saved, then layout and global
    ''' settings are saved and the process ID entry is updated.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            If MessageBox.Show(LangStr(359), title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                isFormClosing = True
                timerRefresh.Enabled = False
                ' IsLayoutUpdated is cleared by cmdResetLayout_Click, so after a reset the current
                ' column order is not offered for saving.
                If IsLayoutUpdated Then
                    If MessageBox.Show(LangStr(478), title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        SaveUILayoutSetting(fgMDAVColOrder)
                    End If
                End If

                ' Global settings are saved on a background thread, and closing waits at most 10
                ' seconds (Join with 10000 ms) for it. Because IsBackground is set, an unfinished
                ' save does not keep the process alive after the form closes.
                Dim saveGlobalSettingsThread As New Thread(AddressOf saveGlobalSettings)
                saveGlobalSettingsThread.Name = "Form Close(): saveGlobalSettings()"
                saveGlobalSettingsThread.IsBackground = True
                saveGlobalSettingsThread.Start()
                saveGlobalSettingsThread.Join(10000)
                Try
                    ' This has its own Try so that a failure to write the registry entry is logged
                    ' and the close still goes ahead.
                    writeProcessIDToRegistry("OATS", -1)
                Catch ex As Exception
                    writeErrorLog("frmMain", "frmMain_Closing", ex, "writeProcessIDToRegistry", "", True)
                End Try

            Else
                e.Cancel = True
            End If

        Catch ex As Exception
            writeErrorLog("frmMain", "frmMain_Closing", ex, "", "", False)
        End Try
    End Sub
#End Region

#Region "Main Posititon Grid"
    ''' <summary>
    ''' Sets the header captions of grid row 1 in columns 0, 1, 11 and 12 for the chosen risk view.
    ''' Indices 0 and 2 share the same labels, index 3 uses fixed literal captions instead of
    ''' LangStr entries, and index 4 blanks the outer two columns. Any other index leaves the
    ''' headers unchanged.
    ''' </summary>
    Private Sub cboPrRiskSel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPrRiskSel.SelectedIndexChanged
        ' Redraw is turned off so that the four caption changes are painted once, when it is
        ' turned back on at the end.
        fgMDPGrid.Redraw = False
        If cboPrRiskSel.SelectedIndex = 0 Then
            fgMDPGrid.Item(1, 0) = LangStr(174)
            fgMDPGrid.Item(1, 1) = LangStr(175)
            fgMDPGrid.Item(1, 11) = LangStr(175)
            fgMDPGrid.Item(1, 12) = LangStr(174)
        ElseIf cboPrRiskSel.SelectedIndex = 1 Then
            fgMDPGrid.Item(1, 0) = LangStr(176)
            fgMDPGrid.Item(1, 1) = LangStr(177)
            fgMDPGrid.Item(1, 11) = LangStr(177)
            fgMDPGrid.Item(1, 12) = LangStr(176)
        ElseIf cboPrRiskSel.SelectedIndex = 2 Then
            fgMDPGrid.Item(1, 0) = LangStr(174)
            fgMDPGrid.Item(1, 1) = LangStr(175)
            fgMDPGrid.Item(1, 11) = LangStr(175)
            fgMDPGrid.Item(1, 12) = LangStr(174)
        ElseIf cboPrRiskSel.SelectedIndex = 3 Then '20090306
            fgMDPGrid.Item(1, 0) = "未平倉買盤"
            fgMDPGrid.Item(1, 1) = "未平倉量"
            fgMDPGrid.Item(1, 11) = "未平倉量"
            fgMDPGrid.Item(1, 12) = "未平倉賣盤"
        ElseIf cboPrRiskSel.SelectedIndex = 4 Then '20090306
            fgMDPGrid.Item(1, 0) = ""
            fgMDPGrid.Item(1, 1) = LangStr(468)
            fgMDPGrid.Item(1, 11) = LangStr(468)
            fgMDPGrid.Item(1, 12) = ""
        End If
        fgMDPGrid.Redraw = True
    End Sub

#End Region

End Class

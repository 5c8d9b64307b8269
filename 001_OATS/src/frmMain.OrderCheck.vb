' Partial frmMain code that fills the call/put columns of fgMDPGrid with implied volatility and
' delta or with annualised yield, checks the order-entry fields, and sends a sell order on. The
' grid routines run only while updatelock and isFormClosing are both False. They read each row's
' call contract ID from column 13, put ID from column 14 and stock key from column 15, and stop
' the whole pass on the first error. cmdOESell_Click calls CheckOE first, then either stores the
' order with writeSOFile or runs the concentration, notional and margin checks before opening a
' confirmation form. Tab changes and the recover button run ExtendSession and RecoverAllOrder
' asynchronously through delegate BeginInvoke.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports System.Threading
Imports System.Net.Sockets
Imports System.Text
Imports System.Net.Mail



Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    'Call&Put Vol Display
    Private Sub fgMDPGridUpdateVolatility()
        ' Fills call delta (col 0) and IV (col 1) and put IV (col 11) and delta (col 12) for every
        ' row from 2 down. One underlying mid and strike per row serve both legs. Any exception
        ' logs and ends the whole pass, so the rows below it keep their old values.
        Try
            If updatelock = False And isFormClosing = False Then
                Dim irow As Integer
                Dim ctr As clsContract.contract
                Dim excdate As Date
                Dim strtprice As Double
                Dim c As OptionPrice
                Dim unPrice As Double
                Dim midPrice As Double
                Dim IV As Double
                Dim stk As clsStock.stock
                ' The loop starts at row 2, so rows 0 and 1 are never recomputed here.
                For irow = 2 To fgMDPGrid.Rows.Count - 1
                    Try
                        stk = tradeStock.getSortedItem(fgMDPGrid.Item(irow, 15))
                        ' If the stock key in column 15 is not found, a message box appears and
                        ' the rest of the grid is skipped.
                        If IsNothing(stk) Then
                            MsgBox("Error in getting underlyingPrice")
                            Return
                        End If
                        ' The underlying price is the plain bid/ask midpoint, e.g. bid 9.9 and ask
                        ' 10.1 give 10.0.
                        unPrice = (stk.BidPrc + stk.AskPrc) / 2
                        ' The strike is read from the call ID in column 13 by dropping its first
                        ' three and last two characters. For an 11-character ID, Substring(3, 6)
                        ' takes characters 4 to 9, which must convert with CDbl.
                        strtprice = CDbl(fgMDPGrid.Item(irow, 13).Substring(3, fgMDPGrid.Item(irow, 13).Length - 5))
                    Catch ex As Exception
                        fgMDPGrid.Item(1, 0) = ""
                        fgMDPGrid.Item(1, 1) = ""

                        fgMDPGrid.Item(1, 11) = ""
                        fgMDPGrid.Item(1, 12) = ""
                        Call writeErrorLog("frmMain", "fgMDPGridUpdateVolatility", ex, "get underlyping price", "", False)
                        Exit Sub
                    End Try
                    Try
                        '=============Update Call============
                        excdate = clsContract.findExpiredDate(Trim(fgMDPGrid.Item(irow, 13)))
                        ctr = tradeContracts.getContractByString(fgMDPGrid.Item(irow, 13))
                        ' Both bid and ask must be above 0.001. A one-sided or empty quote blanks
                        ' the cells instead of feeding a zero midpoint into the IV solver.
                        If ctr.B_P1 > 0.001 And ctr.A_P1 > 0.001 Then
                            midPrice = (ctr.B_P1 + ctr.A_P1) / 2
                            'option price and underlying price may not sync
                            IV = OptionPrice.impliedVolatility(unPrice, strtprice, "C", excdate, midPrice)
                            ' calDGVBS is given only the option type and the IV just solved. Its
                            ' result supplies the Delta shown next to the IV.
                            c = OptionPrice.calDGVBS("C", IV)
                            fgMDPGrid.Item(irow, 0) = Format(c.Delta, "#0.00")
                            ' IV is shown as a percentage with one decimal, e.g. 0.2345 becomes
                            ' "23.5". Delta keeps two decimals, e.g. 0.4567 becomes "0.46".
                            fgMDPGrid.Item(irow, 1) = Format(100 * IV, "#0.0")
                        Else
                            fgMDPGrid.Item(irow, 0) = ""
                            fgMDPGrid.Item(irow, 1) = ""
                        End If
                        '=============Update Put============
                        excdate = clsContract.findExpiredDate(Trim(fgMDPGrid.Item(irow, 14)))
                        ctr = tradeContracts.getContractByString(fgMDPGrid.Item(irow, 14))
                        If ctr.B_P1 > 0.001 And ctr.A_P1 > 0.001 Then
                            midPrice = (ctr.B_P1 + ctr.A_P1) / 2
                            IV = OptionPrice.impliedVolatility(unPrice, strtprice, "P", excdate, midPrice)
                            c = OptionPrice.calDGVBS("P", IV)
                            ' The put columns are mirrored: IV goes in column 11 and delta in
                            ' column 12, the reverse of the call side.
                            fgMDPGrid.Item(irow, 11) = Format(100 * IV, "#0.0")
                            fgMDPGrid.Item(irow, 12) = Format(c.Delta, "#0.00")
                        Else
                            fgMDPGrid.Item(irow, 11) = ""
                            fgMDPGrid.Item(irow, 12) = ""
                        End If
                    Catch ex As Exception
                        Call writeErrorLog("frmMain", "fgMDPGridUpdateVolatility", ex, "cal call and put", "", False)
                        Exit Sub
                    End Try
                Next 'irow
            End If
            Exit Sub
        Catch ex As Exception
            Call writeErrorLog("frmMain", "fgMDPGridUpdateVolatility", ex, "", "", False)
        Finally
        End Try
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The viewRisk flag is set before the recalculation, so other code reading it sees the
        ' risk view as active.
        viewRisk = True
        fgMDPGridUpdateVolatility()
    End Sub
    'Yield
    Private Sub fgMDPGridUpdateYield()
        Dim irow As Integer
        Dim ctr As clsContract.contract
        Dim numOfDays As Integer
        Dim strtprice As Double
        Dim midPrice As Double
        Dim yield As Double
        Try
            If updatelock = False And isFormClosing = False Then
                For irow = 2 To fgMDPGrid.Rows.Count - 1
                    Try
                        strtprice = CDbl(fgMDPGrid.Item(irow, 13).Substring(3, fgMDPGrid.Item(irow, 13).Length - 5))
                    Catch ex As Exception

                        fgMDPGrid.Item(1, 0) = ""
                        fgMDPGrid.Item(1, 1) = ""

                        fgMDPGrid.Item(1, 11) = ""
                        fgMDPGrid.Item(1, 12) = ""
                        Call writeErrorLog("frmMain", "fgMDPGridUpdateYield", ex, "get strike price", "", False)
                        Exit Sub
                    End Try

                    Try

                        '=============Update Call============
                        ctr = tradeContracts.getContractByString(fgMDPGrid.Item(irow, 13))
                        ' GetNumOfDay fills numOfDays by reference and must return True. Requiring
                        ' numOfDays > 0 also keeps the division by days from hitting zero on the
                        ' expiry day.
                        If ctr.GetNumOfDay(numOfDays) AndAlso numOfDays > 0 AndAlso ctr.B_P1 > 0.001 AndAlso ctr.A_P1 > 0.001 Then
                            midPrice = (ctr.B_P1 + ctr.A_P1) / 2
                            'option price and underlying price may not sync
                            yield = midPrice / (strtprice - midPrice) * 365 / numOfDays
                            fgMDPGrid.Item(irow, 0) = ""
                            fgMDPGrid.Item(irow, 1) = Format(100 * yield, "#0.0")
                        Else
                            fgMDPGrid.Item(irow, 0) = ""
                            fgMDPGrid.Item(irow, 1) = ""
                        End If
                        '=============Update Put============
                        ctr = tradeContracts.getContractByString(fgMDPGrid.Item(irow, 14))
                        If ctr.GetNumOfDay(numOfDays) AndAlso numOfDays > 0 AndAlso ctr.B_P1 > 0.001 AndAlso ctr.A_P1 > 0.001 Then
                            midPrice = (ctr.B_P1 + ctr.A_P1) / 2
                            'option price and underlying price may not sync
                            yield = midPrice / (strtprice - midPrice) * 365 / numOfDays
                            fgMDPGrid.Item(irow, 11) = Format(100 * yield, "#0.0")
                            fgMDPGrid.Item(irow, 12) = ""
                        Else
                            fgMDPGrid.Item(irow, 11) = ""
                            fgMDPGrid.Item(irow, 12) = ""
                        End If
                    Catch ex As Exception
                        Call writeErrorLog("frmMain", "fgMDPGridUpdateYield", ex, "cal call and put", "", False)
                        Exit Sub
                    End Try

                Next 'irow
            End If


            Exit Sub
        Catch ex As Exception
            Call writeErrorLog("frmMain", "fgMDPGridUpdateYield", ex, "", "", False)
        Finally
        End Try
    End Sub

    Private Sub sstOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sstOrder.Click
        ' The Static value keeps the last selected tab across clicks and starts at 0. The first
        ' click on tab 0 therefore does not rerun the tab-0 reset.
        Static curSstOrderIdx As Short
        Dim args1 As _ExtendSession
        Dim ts As TabControl = sender
        'transferred from gotFocus

        ts.SelectedTab.Focus()
        ' Only a real tab change hides that tab's notify panel, resets its grid selection and
        ' relabels cmdOFunc. Tabs 0 and 1 use text 201 and tab 2 uses text 38.
        If curSstOrderIdx <> ts.SelectedIndex Then
            If ts.SelectedIndex = 0 Then
                panel_notifyOutstand.Hide()
                cmdOFunc.Text = LangStr(201)
                fgOO.RowSel = 0
            ElseIf ts.SelectedIndex = 1 Then
                panel_notifyPend.Hide()
                cmdOFunc.Text = LangStr(201)
                fgOP.RowSel = 0
            ElseIf ts.SelectedIndex = 2 Then
                panel_notifyApproval.Hide()
                cmdOFunc.Text = LangStr(38)
                fgONMA.RowSel = 0
            End If
        End If
        curSstOrderIdx = ts.SelectedIndex

        args1 = New _ExtendSession(AddressOf ExtendSession)
        ' ExtendSession runs on a thread-pool thread through the delegate, so the click returns
        ' without waiting for it.
        Call args1.BeginInvoke(Nothing, Nothing)

    End Sub

    '   thread-unsafe
    Private Function CheckOE() As Boolean
        ' Checks the order-entry fields in a fixed order and stops at the first failure. It shows
        ' a message, focuses and selects the bad field, then jumps to Final_Exit. CDbl or CInt
        ' failures on non-numeric text reach the Catch, which returns False.
        Dim passed As Boolean
        Dim EOP As Double
        Dim existEO As Boolean
        Try
            passed = True

            If Len(txtEOID.Text) = 0 Then
                passed = False
                MessageBox.Show(LangStr(6), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtEOID.Focus() : GoTo Final_Exit
            End If

            existEO = False
            Dim ctr As clsContract.contract
            ' A contract lookup result of Nothing counts as an unknown contract ID.
            ctr = tradeContracts.getContractByString(txtEOID.Text)
            If IsNothing(ctr) Then
                existEO = False
            Else
                existEO = True
            End If
            If Not existEO Then
                passed = False
                MsgBox(LangStr(7), MsgBoxStyle.Exclamation, Nothing)
                With txtEOID : .Focus() : .SelectionStart = 0 : .SelectionLength = Len(txtEOID.Text) : End With
                GoTo Final_Exit
            End If

            If Len(txtEOPrice.Text) = 0 Then
                passed = False
                MsgBox(LangStr(8), MsgBoxStyle.Exclamation, Nothing)
                txtEOPrice.Focus() : GoTo Final_Exit
            Else
                ' IDs starting with "X" accept prices down to 0.001 and three decimals. All other
                ' IDs need at least 0.01 and two decimals.
                If txtEOID.Text(0) = "X" Then
                    If CDbl(txtEOPrice.Text) < 0.001 Then
                        passed = False
                        MsgBox(LangStr(9), MsgBoxStyle.Exclamation, Nothing)
                        With txtEOPrice : .Focus() : .SelectionStart = 0 : .SelectionLength = Len(txtEOPrice.Text) : End With
                        GoTo Final_Exit
                    End If
                Else
                    If CDbl(txtEOPrice.Text) < 0.01 Then
                        passed = False
                        MsgBox(LangStr(9), MsgBoxStyle.Exclamation, Nothing)
                        With txtEOPrice : .Focus() : .SelectionStart = 0 : .SelectionLength = Len(txtEOPrice.Text) : End With
                        GoTo Final_Exit
                    End If
                End If
                EOP = CDbl(txtEOPrice.Text)
                If txtEOID.Text(0) = "X" Then
                    ' This is the tick test: the price must equal itself rounded to the allowed
                    ' decimals. 1.234 passes for an "X" ID, but for other IDs it rounds to 1.23
                    ' and is rejected with message 360.
                    If EOP <> Math.Round(EOP * 1000) / 1000 Then
                        passed = False
                        MsgBox(LangStr(360), MsgBoxStyle.Exclamation, Nothing)
                        With txtEOPrice : .Focus() : .SelectionStart = 0 : .SelectionLength = Len(txtEOPrice.Text) : End With
                        GoTo Final_Exit
                    End If
                Else
                    If (EOP <> Math.Round(EOP * 100) / 100) Then
                        passed = False
                        MsgBox(LangStr(360), MsgBoxStyle.Exclamation, Nothing)
                        With txtEOPrice : .Focus() : .SelectionStart = 0 : .SelectionLength = Len(txtEOPrice.Text) : End With
                        GoTo Final_Exit
                    End If
                End If
            End If

            If Len(txtEOQty.Text) = 0 Then
                passed = False
                MsgBox(LangStr(10), MsgBoxStyle.Exclamation, Nothing)
                txtEOQty.Focus() : GoTo Final_Exit
            Else
                ' The quantity must be between 1 and MaxDContract inclusive. The upper-limit
                ' message shows the limit itself.
                If CInt(txtEOQty.Text) > MaxDContract Then
                    passed = False
                    MsgBox(LangStr(11) & MaxDContract & " !", MsgBoxStyle.Exclamation, Nothing)
                    With txtEOQty : .Focus() : .SelectionStart = 0 : .SelectionLength = Len(txtEOQty.Text) : End With
                    GoTo Final_Exit
                ElseIf CInt(txtEOQty.Text) <= 0 Then
                    passed = False
                    MsgBox(LangStr(12), MsgBoxStyle.Exclamation, Nothing)
                    With txtEOQty : .Focus() : .SelectionStart = 0 : .SelectionLength = Len(txtEOQty.Text) : End With
                    GoTo Final_Exit
                End If
            End If

            If Len(cboEOAcct.Text) = 0 Then
                passed = False
                MsgBox(LangStr(13), MsgBoxStyle.Exclamation, Nothing)
                cboEOAcct.Focus() : GoTo Final_Exit
            End If

            ' The account text must be one of the entries in acctList, not just non-empty.
            If acctList.Contains(cboEOAcct.Text) = False Then
                MsgBox(LangStr(14), MsgBoxStyle.Exclamation, Nothing)
                With cboEOAcct : .Focus() : .SelectionStart = 0 : .SelectionLength = Len(cboEOAcct.Text) : End With
                passed = False
                GoTo Final_Exit
            End If

            ''''Interim Check CVA Put on Opening Position
            If (optEOOpen.Checked = False And optEOClose.Checked = False) Then
                MsgBox(LangStr(120), MsgBoxStyle.Exclamation, Nothing)
                passed = False
                GoTo Final_Exit
            End If

            ' The price warnings run in order and each one runs only if all earlier checks passed.
            ' The point and percent checks run only when their lock flags are on; ForcePriceWarn
            ' always runs.
            If passed And lockWarnPoint Then passed = ChkPricePtWarn(txtEOID.Text, CDbl(txtEOPrice.Text))
            If passed And lockWarnPercent Then passed = ChkPricePerWarn(txtEOID.Text, CDbl(txtEOPrice.Text))
            If passed Then
                passed = ForcePriceWarn(txtEOID.Text, CDbl(txtEOPrice.Text))
            End If


        Catch ex As Exception
            passed = False
            Call writeErrorLog("frmMain", "CheckOE", ex, "", "", False)
            MsgBox(LangStr(18), MsgBoxStyle.Exclamation, Nothing)
        End Try
' Every early exit lands here, so the function returns whatever passed held at that point.
Final_Exit:
        CheckOE = passed
    End Function
    Public Sub change5BA(ByVal inCont As String)
        Dim tempCt As String = ""
        Dim tempCP As String
        ' Re-selecting the option already being viewed does nothing, which avoids clearing and
        ' re-registering the same contract.
        If ViewingOption = inCont Then   'equal to ID combo text
            Exit Sub
        End If

        'clear price grid, current load 5 option button
        tempCt = ViewingOption
        ViewingOption = inCont

        fgPrice.Rows(1).Clear(ClearFlags.Content)

        '10/23/2008
        fg5BA.Rows(1).Clear(ClearFlags.Content)
        fg5BA.Rows(2).Clear(ClearFlags.Content)

        tradeContracts.removeMonitorContract(tempCt)
        tradeContracts.addMonitorContract(ViewingOption)

        '   option price spread window
        ViewingOption = inCont
        ' isValidC decides the label suffix. Any ID it does not accept as a call is labelled
        ' "Put".
        tempCP = IIf(isValidC(ViewingOption), "Call", "Put")
        lbl5BADesc.Text = ViewingOption + " " + tempCP
        ' All three spread grids are refreshed at once, so the cleared rows refill right away
        ' rather than on the next timer tick.
        Call fgPriceRefreshbyTimer()
        '
        Call fg5BARefreshbyTimer()
        Call fgYieldBARefreshbyTimer()
    End Sub

    Private Sub cmdOESell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOESell.Click
        Dim optionIDOpenClose As Long
        Dim FutureOrderList As clsStoredOrder
        Dim cvPut As Boolean
        Try
            Dim orderFlag As Integer
            orderFlag = 0
            If CheckOE() Then
                ' 1 means opening and 2 means closing. This code is passed to the warning checks
                ' and the confirmation form.
                If optEOOpen.Checked Then optionIDOpenClose = 1 Else optionIDOpenClose = 2
                ' Cover-put needs three things: the checkbox ticked, the second-to-last ID
                ' character in the range M to X, and an opening order.
                If chkCvPut.Checked = True AndAlso System.Text.RegularExpressions.Regex.IsMatch(txtEOID.Text.Substring(txtEOID.Text.Length - 2, 1), "[M-X]") AndAlso optEOOpen.Checked = True Then
                    cvPut = True
                Else
                    cvPut = 0
                End If

                'overqty check
                '
                If chkAdvisory.Checked Then
                    orderFlag = orderFlag Or OrderFlagMask.Advisory
                End If
                ' With Save ticked, the order is only stored, written with writeSOFile and shown
                ' on misc tab 2. It exits before any account, concentration or margin check and
                ' before the confirmation form.
                If chkSave.Checked Then
                    FutureOrderList = New clsStoredOrder
                    With FutureOrderList
                        .Acct = cboEOAcct.Text
                        .OCont = txtEOID.Text
                        .OPrice = CDbl(txtEOPrice.Text)
                        .OQty = CInt(txtEOQty.Text)
                        .OBuySell = o_b_s.sell
                        If optEOOpen.Checked = True Then
                            .OOC = pubCONST_OC_Open
                        Else
                            .OOC = pubCONST_OC_Close
                        End If
                        .CoverPut = cvPut
                        .OrderFlag = orderFlag
                        .Fired = False
                    End With

                    storedOrderList.Add(FutureOrderList)
                    ViewingOption = FutureOrderList.OCont
                    lbl5BADesc.Text = ViewingOption
                    txt5BAID.Text = ViewingOption
                    '10/23/2008 spreader
                    Call fgSORef()
                    Call writeSOFile()
                    Me.sstMisc.SelectedIndex = 2
                    Exit Sub
                End If

                'maintain AP per account
                If AVCurAcct <> cboEOAcct.Text Then
                    Call loadAPPrev(cboEOAcct.Text)
                End If

                'warnCheck concentration
                If CheckOCWarn(txtEOID.Text, CLng(txtEOQty.Text), 0, optionIDOpenClose, cboEOAcct.Text) = False Then Exit Sub

                Dim exprm As String
                Dim totalMargin As Double
                Dim cashBal As Double
                Dim ExposureAmt As Double
                Dim lastMargin As Decimal
                ' Margin checks apply only to opening sells. Closing sells go straight to
                ' confirmation.
                If optionIDOpenClose = 1 Then
                    'get current margin
                    exprm = rmOATS.getMarginBalance(cboEOAcct.Text) 'not really get margin need value back

                    Dim expsStr() As String
                    ' A reply starting with field "T" gives total margin in field 1 and last
                    ' margin in field 2. Any other reply leaves both at zero, so the later checks
                    ' use zero.
                    expsStr = Split(exprm, ",")
                    If expsStr.Length > 0 Then
                        If expsStr(0) = "T" Then
                            totalMargin = CDbl(expsStr(1))
                            lastMargin = CDbl(expsStr(2))
                        Else
                            'something error
                        End If
                    End If

                    ' Check Notional Value
                    If CheckNotionalValueWithBal(txtEOID.Text, CLng(txtEOQty.Text), 0, optionIDOpenClose, cboEOAcct.Text, lastMargin) = False Then
                        Exit Sub
                    End If

                    '' 2013.03.11 Concentration Warning : For Selling, no need to check;
                    '' CD.Opt/CD.Cont ; OP.Opt/OP.Cont


                    ExposureAmt = CInt(txtEOQty.Text) * tradeStock.getCodeItem(txtEOID.Text.Substring(0, 3)).LotSize * CDbl(txtEOPrice.Text)

                    If cvPut = True Then
                        ' Cover-put orders use the per-contract cover-put amount instead of the
                        ' per-contract margin requirement. Either amount is multiplied by the
                        ' quantity.
                        cashBal = CDbl(rmOATS.GetCvPutAmtPerContract(txtEOID.Text)) * CInt(txtEOQty.Text)
                    Else
                        cashBal = CDbl(rmOATS.getMarginReqPerContract(txtEOID.Text)) * CInt(txtEOQty.Text)
                    End If
                    Dim avail As Double
                    ' Total margin 10000, exposure 1000, requirement 12000 and MM 1 give avail =
                    ' -1000. That shows 1,000.00 in a Yes/No prompt whose default is No.
                    avail = totalMargin + ExposureAmt - cashBal * MM
                    If avail < 0 Then
                        If MsgBox(LangStr(381) & Format(avail * -1, "#,##0.00#") & " " & LangStr(382), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, LangStr(383)) = MsgBoxResult.No Then
                            Exit Sub
                        End If
                    End If
                End If

                If languageChosen = LANG_ENG Then
                    ' English uses the small confirmation form and other languages use
                    ' frmOrderCfm. Both get the same initForm arguments and call
                    ' notifiedFromOrderCfm when they close.
                    With frmOrderCfmSmall.getInstance
                        .Owner = Me
                        .whenThisFormClose = AddressOf Me.notifiedFromOrderCfm
                        Call .initForm(txtEOID.Text, CLng(txtEOQty.Text), 0, optionIDOpenClose, cboEOAcct.Text, CDbl(txtEOPrice.Text), cvPut, orderFlag)
                        ' The Open/Close options are cleared after initForm has received the
                        ' open/close code, so the next order must choose again.
                        SetOpenCloseEmpty()
                        Call .Show()
                        .BringToFront()
                    End With
                Else
                    With frmOrderCfm.getInstance
                        .Owner = Me
                        .whenThisFormClose = AddressOf Me.notifiedFromOrderCfm
                        Call .initForm(txtEOID.Text, CLng(txtEOQty.Text), 0, optionIDOpenClose, cboEOAcct.Text, CDbl(txtEOPrice.Text), cvPut, orderFlag)
                        SetOpenCloseEmpty()
                        Call .Show()
                        .BringToFront()
                    End With
                End If

            End If
        Catch ex As Exception
            Call writeErrorLog("frmMain", "cmdOESell_Click", ex, "", "", False)
        End Try
    End Sub

    Private Sub cmdAdv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdv.Click
        Dim args1 As _RecoverAllOrder = New _RecoverAllOrder(AddressOf RecoverAllOrder)
        ' The delegate is passed as the async state, which lets recoverOrderCallback reach it when
        ' RecoverAllOrder finishes on the thread pool.
        Call args1.BeginInvoke(AddressOf recoverOrderCallback, args1)
    End Sub


End Class

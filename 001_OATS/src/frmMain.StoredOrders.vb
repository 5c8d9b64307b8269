' Fills the market-data grid with default contract pairs, runs the periodic refresh timer, filters
' keys in order-entry fields, and lets the user amend, remove or submit the orders held in
' storedOrderList. Each timer tick calls PlaceAmdOrder to send queued amended orders. It starts a
' background web-service check and refreshes grids on set tick multiples. Stored orders are
' checked by CheckStoredOE and sent by wInputOrder one at a time from the front of the list. After
' each removal or submit, fgSORef redraws the grid and writeSOFile saves the list. Throughout,
' fgSO row N is treated as storedOrderList index N - 1.
#Region "Option & Imports"
Option Explicit On

Imports System.Math
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports C1.Win.C1FlexGrid

Imports Microsoft.Office.Interop

Imports PMPCLIENTAPILib

#End Region

Imports System.Security.AccessControl

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Quantity and price boxes of the stored-order entry; the scroll handlers below step them by 1
    ''' and by 0.01.
    ''' </summary>
    Public WithEvents txtSOOdQty As System.Windows.Forms.TextBox
    Public WithEvents txtSOOdPrice As System.Windows.Forms.TextBox
    Public WithEvents cmdSOOdContS As System.Windows.Forms.Button

#Region "Incremental Data Method"
    ''' <summary>
    ''' Rebuilds the market-data grid from defaultContract in three steps. First it unmonitors the
    ''' contracts and stock code in columns 13, 14 and 15 of every current row. Then it deletes all
    ''' rows past the first two. Last it adds one row for each pair of default codes whose two
    ''' contracts both resolve. Unsubscribe and subscribe requests are queued in a pending list and
    ''' sent in one batch call after each loop.
    ''' </summary>
    Private Sub showMDataByDefault()
        Dim myIdx As Integer
        Dim myRow As Integer

        cboPrRiskSel.SelectedIndex = 0 'Show Price by default
        selectrow = -1
        selectrowside = -1

        For myIdx = fgMDPGrid.Rows.Fixed To fgMDPGrid.Rows.Count - 1
            ' Each row is unmonitored in its own Try, so one failure is logged and the remaining
            ' rows are still processed.
            Try
                tradeContracts.RmMonitorContractToPendList(CStr(fgMDPGrid(myIdx, 13)))
                tradeContracts.RmMonitorContractToPendList(CStr(fgMDPGrid(myIdx, 14)))
                tradeStock.removeMonitorStock(CStr(fgMDPGrid(myIdx, 15)))


            Catch ex As Exception
                writeErrorLog("frmMain", "showMDataByDefault", ex, "Unmonitor contract", "", False)
            End Try

        Next
        ' The full memory barrier orders the pending-list updates before the batch call that
        ' consumes them; the same pattern precedes SubContractByPendList below.
        Threading.Thread.MemoryBarrier()
        tradeContracts.UnSubContractByPendList()

        fgMDPGrid.ScrollBars = ScrollBars.Vertical
        ' Redraw stays off while rows are removed and added and is switched back on at the end of
        ' the method.
        fgMDPGrid.Redraw = False
        'Delete the contract
        Try
            ' Rows 0 and 1 are always kept; a grid with two rows or fewer is left unchanged.
            If fgMDPGrid.Rows.Count > 2 Then
                fgMDPGrid.Rows.RemoveRange(2, fgMDPGrid.Rows.Count - 2)
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "showMDataByDefault", ex, "Unmonitor contract", "", False)
        End Try


        Dim xNewContCmp As clsContract.contract
        Dim xNewContPhy As clsContract.contract
        Dim strTempFM, strTempMCode, strTempYear As String
        Dim aMonthIdx As Integer


        Try
            ' defaultContract holds codes in pairs. The even entry goes to column 13 and supplies
            ' the display name; the odd entry goes to column 14. A pair is skipped when either
            ' code fails to resolve.
            For myIdx = 0 To defaultContract.Count - 1 Step 2
                xNewContCmp = tradeContracts.getContractByString(CStr(defaultContract(myIdx)))
                xNewContPhy = tradeContracts.getContractByString(CStr(defaultContract(myIdx + 1)))

                If Not IsNothing(xNewContCmp) And Not IsNothing(xNewContPhy) Then
                    ' myRow counts only rows actually added, so writing at myRow + 2 keeps new
                    ' rows contiguous below the two kept rows even when pairs are skipped.
                    fgMDPGrid.Rows.Add()

                    strTempFM = CStr(defaultContract(myIdx))
                    ' The second-to-last character of the code is read as a month code and the
                    ' last character as a year code.
                    aMonthIdx = getMonthIndexFromCode(strTempFM.Chars(strTempFM.Length - 2))

                    strTempYear = getYearFromTMY(CChar(strTempFM.Substring(strTempFM.Length - 1)))

                    ' Builds " <month> <yy>". The month text comes from LangStr 21 to 32, indexed
                    ' by month index Mod 12: index 3 gives LangStr(24), and index 12 wraps to
                    ' LangStr(21). Only the last two characters of the year string are kept.
                    strTempMCode = " " & LangStr(21 + (aMonthIdx Mod 12)) & " " & _
                                    (strTempYear.Substring(strTempYear.Length - 2))
                    ' 1.0.2.2 : Bug it will resort all column
                    fgMDPGrid(myRow + 2, 6) = defaultContract(myIdx).Substring(0, defaultContract(myIdx).Length - 2) + strTempMCode

                    fgMDPGrid(myRow + 2, 13) = defaultContract(myIdx)
                    fgMDPGrid(myRow + 2, 14) = defaultContract(myIdx + 1)
                    ' The first three characters of the code become the stock code that is
                    ' monitored and later unmonitored from column 15.
                    fgMDPGrid(myRow + 2, 15) = strTempFM.Substring(0, 3)
                    tradeContracts.AddMonitorContractToPendList(CStr(defaultContract(myIdx)))
                    tradeContracts.AddMonitorContractToPendList(CStr(defaultContract(myIdx + 1)))
                    tradeStock.addMonitorStock(CStr(fgMDPGrid(myRow + 2, 15)))
                    myRow = myRow + 1
                End If
            Next
            Threading.Thread.MemoryBarrier()
            tradeContracts.SubContractByPendList()
        Catch ex As Exception
            writeErrorLog("frmMain", "showMDataByDefault", ex, "", "", False)
        End Try

        fgMDPGrid.Redraw = True
        lblMDMDShow.Text = LangStr(39) '" Market data "


    End Sub
#End Region
    ''' <summary>
    ''' Sends each amended order in amdOrderList whose Send flag is set, using its own fields and
    ''' the account's AE code, then removes it by RefNo. Orders with Send False stay for a later
    ''' tick. A failed send shows a message and the order is still removed, so it is not retried.
    ''' </summary>
    Public Sub PlaceAmdOrder()
        ' Keys are collected here and removed only after enumeration ends, because changing
        ' amdOrderList while its enumerator is live would invalidate the enumerator.
        Dim strDeleteKey As New ArrayList

        If amdOrderList.Count = 0 Then Exit Sub
        Dim xAmdOrder As clsAmdOrder
        Dim I As Long
        Dim MVIter As IDictionaryEnumerator
        Try
            MVIter = amdOrderList.GetEnumerator()
            While MVIter.MoveNext
                xAmdOrder = CType(MVIter.Value, clsAmdOrder)
                With xAmdOrder
                    If .Send Then
                        If Not (wInputOrder(.Acct, .Contract, .buySell, .Price, .Quantity, _
                             CStr(acctList(.Acct).AECode), _
                             1, LoginAcct, LoginPwd, .OpenClose, .CoverPut, .OrderFlag)) Then
                            MsgBox("Input Amended Order FAILED !", MsgBoxStyle.Exclamation)
                        End If
                        strDeleteKey.Add(.RefNo)
                    End If
                End With
            End While
            For I = 0 To strDeleteKey.Count - 1
                amdOrderList.Remove(strDeleteKey(CInt(I)))
            Next
        Catch ex As Exception
            writeErrorLog("frmMain", "PlaceAmdOrder", ex, "", "", False)
            ' On an exception, the keys collected before it are still removed, so orders already
            ' sent are not sent again on the next tick.
            For I = 1 To strDeleteKey.Count
                amdOrderList.Remove(strDeleteKey(CInt(I - 1)))
            Next

        End Try

    End Sub

    ''' <summary>
    ''' Counts ticks in a static counter that persists across calls. Amended orders go out every
    ''' tick, and market-data grids refresh on multiples of MDataRefreshInterval. Because the
    ''' volatility and yield check sits inside that branch, it runs only on ticks that are multiples
    ''' of both intervals; with 2 and 5, that is every 10th tick. It also needs selector index 1 or
    ''' 4.
    ''' </summary>
    Private Sub timerRefresh_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles timerRefresh.Elapsed
        Static timercounter As Long = 0
        ' Once the form is closing, the tick does nothing, so no refresh touches controls being
        ' torn down.
        If isFormClosing Then Exit Sub
        Try
            timercounter = timercounter + 1
            PlaceAmdOrder()
            ' The web-service light: a heartbeat on the first tick and every HEARTBEAT_TICKS after,
            ' off the UI thread.
            If timercounter Mod HEARTBEAT_TICKS = 1 Then
                ' No callback or state is passed to BeginInvoke, so this tick neither waits for
                ' checkWebService nor reads its outcome.
                Dim heartBeat As New _displayWebServiceStatus(AddressOf checkWebService)
                heartBeat.BeginInvoke(Nothing, Nothing)
            End If
            If timercounter Mod MDataRefreshInterval = 0 Then

                fgPriceRefreshbyTimer()
                fg5BARefreshbyTimer()
                fgYieldBARefreshbyTimer()
                fgMDPStockRefreshbyTimer()
                Try
                    fgMDPGridRefreshByTimer()

                    If timercounter Mod MDataIVRefreshInterval = 0 Then
                        If cboPrRiskSel.SelectedIndex = 1 Then
                            fgMDPGridUpdateVolatility()
                        ElseIf cboPrRiskSel.SelectedIndex = 4 Then
                            fgMDPGridUpdateYield()
                        End If
                    End If
                Catch ex As Exception
                    writeErrorLog("frmMain", "timerRefresh_Elapsed", ex, "MakertData", "", False)
                Finally
                    ' Redraw is restored in Finally, so a refresh that throws midway still leaves
                    ' the grid repainting.
                    fgMDPGrid.Redraw = True

                End Try
            End If
            ' The approval sound needs a supervisor who is not a branch manager, at least one
            ' pending approval, and a tick that is a multiple of SupervisorAlertInterval.
            If IsSupervisor AndAlso (approveList.Count > 0 And (timercounter Mod SupervisorAlertInterval = 0)) AndAlso Not IsBranchManager Then
                playSoundFile2(Application.StartupPath & "\Approve.wav")
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "timerRefresh_Elapsed", ex, "", "", False)

        End Try

    End Sub
#Region "Event Procedures"
    Private Sub txtEOID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEOID.KeyPress
        ' Allows letters, digits, period, Backspace and Enter. Enter moves focus to the price box
        ' and selects its text so it can be overtyped.
        If e.KeyChar <> ChrW(Keys.Back) And Not Char.IsLetterOrDigit(e.KeyChar) And e.KeyChar <> "."c And e.KeyChar <> ChrW(Keys.Enter) Then e.Handled = True
        If e.KeyChar = ChrW(Keys.Enter) Then
            txtEOPrice.Focus()
            txtEOPrice.SelectAll()
        End If
    End Sub
    Private Sub txt5BAID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt5BAID.KeyPress
        ' Same key filter as the ID box above; here Enter clicks the display button instead of
        ' moving focus.
        If e.KeyChar <> ChrW(Keys.Back) And Not Char.IsLetterOrDigit(e.KeyChar) And e.KeyChar <> "."c And e.KeyChar <> ChrW(Keys.Enter) Then e.Handled = True
        If e.KeyChar = ChrW(Keys.Enter) Then
            cmd5BADis.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' A lowercase letter is cancelled and its uppercase form inserted at the caret. Other keys
    ''' that are not letters, digits or Backspace are dropped. Enter returns early and passes
    ''' through unfiltered.
    ''' </summary>
    Private Sub cboSOOdAcct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSOOdAcct.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Exit Sub
        End If
        If Char.IsLower(e.KeyChar) Then
            e.Handled = True
            cboSOOdAcct.SelectedText = CChar(Char.ToUpper(e.KeyChar))
        ElseIf e.KeyChar <> ChrW(Keys.Back) And Not Char.IsLetterOrDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub cboSOOdAcct_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSOOdAcct.TextChanged
        ' Copies the account into the other two panels' account boxes, so typing in one place sets
        ' all three.
        cboEOAcct.Text = cboSOOdAcct.Text
        cboMDAVAcct.Text = cboSOOdAcct.Text
    End Sub
    ''' <summary>
    ''' Opens the contract search form with this button's name as the last argument to initForm.
    ''' cmdSOOdContS does the same with its own name. When getInstance returns Nothing, a message is
    ''' shown instead.
    ''' </summary>
    Private Sub cmdEOIDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEOIDS.Click
        'Call EOID Search Form
        Try
            Dim myForm As frmSearchCont

            myForm = frmSearchCont.getInstance(0)

            If Not IsNothing(myForm) Then
                myForm.Owner = Me
                myForm.whenThisFormClose = New frmSearchCont.onFormConfirmationClose(AddressOf notifiedFromSearchList)
                myForm.initForm(tradeContracts, tradeStock.sList, optSel, "cmdEOIDS")
                myForm.Show()
                myForm.BringToFront()
            Else
                MsgBox(LangStr(415))
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdSOOdContS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSOOdContS.Click
        Try
            Dim myForm As frmSearchCont
            myForm = frmSearchCont.getInstance(0)
            If Not IsNothing(myForm) Then
                myForm.Owner = Me
                myForm.whenThisFormClose = New frmSearchCont.onFormConfirmationClose(AddressOf notifiedFromSearchList)
                myForm.initForm(tradeContracts, tradeStock.sList, optSel, "cmdSOOdContS")
                myForm.Show()
                myForm.BringToFront()
            Else
                MsgBox(LangStr(415))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Stepping is inverted: decrement events raise the price by 0.01 and increment events lower
    ''' it. The price is lowered only while above 0.01, so 0.02 becomes 0.01 but 0.01 stays. The
    ''' format keeps two or three decimals with thousands separators.
    ''' </summary>
    Private Sub vsudSOOP_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsudSOOP.Scroll
        Try
            If e.Type = ScrollEventType.SmallDecrement Or e.Type = ScrollEventType.LargeDecrement Then
                If IsNumeric(txtSOOdPrice.Text) Then txtSOOdPrice.Text = Format(CDbl(txtSOOdPrice.Text) + 0.01, "#,##0.00#")
            Else
                If e.Type = ScrollEventType.SmallIncrement Or e.Type = ScrollEventType.LargeIncrement Then
                    If IsNumeric(txtSOOdPrice.Text) Then If CDbl(txtSOOdPrice.Text) > 0.01 Then txtSOOdPrice.Text = Format(CDbl(txtSOOdPrice.Text) - 0.01, "#,##0.00#")
                End If
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "vsudSOOP_Scroll", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Same inverted stepping for quantity in steps of 1. It is lowered only while above 1, so 2
    ''' becomes 1 and 1 stays.
    ''' </summary>
    Private Sub vsudSOOQ_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsudSOOQ.Scroll
        If e.Type = ScrollEventType.SmallDecrement Or e.Type = ScrollEventType.LargeDecrement Then
            If IsNumeric(txtSOOdQty.Text) Then txtSOOdQty.Text = CStr(CLng(txtSOOdQty.Text) + 1)
        Else
            If e.Type = ScrollEventType.SmallIncrement Or e.Type = ScrollEventType.LargeIncrement Then
                If IsNumeric(txtSOOdQty.Text) Then If CLng(txtSOOdQty.Text) > 1 Then txtSOOdQty.Text = CStr(CLng(txtSOOdQty.Text) - 1)
            End If
        End If

    End Sub
    Private Sub txtSOOdCont_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSOOdCont.KeyPress
        ' Only letters, digits, period and Backspace reach the contract box.
        If e.KeyChar <> ChrW(Keys.Back) And Not Char.IsLetterOrDigit(e.KeyChar) And e.KeyChar <> "."c Then e.Handled = True
    End Sub
    Private Sub txtSOOdPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSOOdPrice.KeyPress
        ' Only digits, period and Backspace reach the price box.
        If Not Char.IsNumber(e.KeyChar) And e.KeyChar <> "."c And e.KeyChar <> ChrW(Keys.Back) Then e.Handled = True
    End Sub
    Private Sub txtSOOdQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSOOdQty.KeyPress, txtAdvQty1.KeyPress, txtAdvQty2.KeyPress, txtAdvQty3.KeyPress
        ' Shared by the stored quantity box and three advanced quantity boxes, which accept only
        ' digits and Backspace.
        If Not Char.IsNumber(e.KeyChar) And e.KeyChar <> ChrW(Keys.Back) Then e.Handled = True
    End Sub
#End Region

#Region "Support Procedures"
    ''' <summary>
    ''' fgSORef runs after loadSOFile so the grid shows the list just loaded.
    ''' </summary>
    Public Sub loadSO()
        loadSOFile()
        fgSORef()
    End Sub
#End Region

#Region "Button Click"

    ''' <summary>
    ''' Opens the amend form for list index RowSel - 1, with notifiedFromSOChg as its close
    ''' callback. Nothing happens when RowSel is 0 or below.
    ''' </summary>
    Private Sub cmdSOCdAmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSOCdAmd.Click
        Dim myForm As frmSOChg
        With fgSO
            If .RowSel > 0 Then
                myForm = frmSOChg.getInstance

                myForm.Owner = Me
                myForm.whenThisFormClose = New frmSOChg.onFormConfirmationClose(AddressOf notifiedFromSOChg)
                myForm.initForm(.RowSel - 1)

                myForm.Show()
                myForm.BringToFront()
            End If
        End With

    End Sub

    ''' <summary>
    ''' After a Yes, removes list index RowSel - 1, then redraws the grid and rewrites the file so
    ''' grid, list and file agree. For example, row 3 removes index 2, and the dialog title shows 3.
    ''' </summary>
    Private Sub cmdSOCdRmv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSOCdRmv.Click
        Try
            With fgSO
                If .RowSel > 0 Then
                    'Ask if remove
                    If (MsgBox(LangStr(35), MsgBoxStyle.YesNo, LangStr(68) & CStr(.RowSel)) = Microsoft.VisualBasic.MsgBoxResult.Yes) Then
                        storedOrderList.RemoveAt(.RowSel - 1)
                        Call fgSORef()
                        Call writeSOFile()
                    End If
                End If
            End With
        Catch ex As Exception
            writeErrorLog("frmMain", "cmdSOCdRmv_Click", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Submits every stored order after one confirmation. The grid is redrawn and the file
    ''' rewritten in Finally whatever happens, so orders already sent are gone from both.
    ''' </summary>
    Private Sub cmdSOSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSOSubmit.Click
        Dim aSO As clsStoredOrder
        Try
            If storedOrderList.Count = 0 Then Exit Sub
            If MsgBox(LangStr(35), MsgBoxStyle.YesNo, LangStr(71)) <> Microsoft.VisualBasic.MsgBoxResult.Yes Then Exit Sub
            ' The orders go in list order and each one sent leaves the list; the first that fails
            ' its check or its send stays, with those after it.
            Do While storedOrderList.Count > 0
                aSO = CType(storedOrderList(0), clsStoredOrder)
                ' A failed check ends the whole run; CheckStoredOE has already shown its own
                ' message.
                If Not CheckStoredOE(aSO) Then Exit Do
                With aSO
                    If Not wInputOrder(.Acct, .OCont, .OBuySell, .OPrice, .OQty, CStr(acctList(.Acct).AECode), _
                         1, LoginAcct, LoginPwd, .OOC, .CoverPut, .OrderFlag) Then
                        MsgBox(LangStr(18), MsgBoxStyle.Exclamation)
                        Exit Do
                    End If
                End With
                ' Removal comes only after a successful send, so index 0 is always the next order
                ' to try.
                storedOrderList.RemoveAt(0)
            Loop
        Catch ex As Exception
            writeErrorLog("frmMain", "cmdSOSubmit_Click", ex, "", "", False)
        Finally
            fgSORef()
            writeSOFile()
        End Try
    End Sub

#End Region

#Region "Event Procedures"

    ''' <summary>
    ''' Checks a stored order in a fixed sequence: the contract is present and known, the price is
    ''' nonzero and on tick, the quantity is from 1 to MaxDContract, the account is present and
    ''' known, and open/close is 1 or 2. The first failure shows a message and returns False. Then
    ''' the optional point and percent warnings and the forced price warning each get a veto. Any
    ''' exception also returns False.
    ''' </summary>
    Private Function CheckStoredOE(ByVal inSO As clsStoredOrder) As Boolean
        Try
            CheckStoredOE = True

            If Len(inSO.OCont) = 0 Then
                CheckStoredOE = False
                MsgBox(LangStr(6), MsgBoxStyle.Exclamation)
                Exit Function
            End If
            Dim ValidCon1 As Boolean
            ValidCon1 = False
            If IsNothing(tradeContracts.getContractByString(inSO.OCont)) Then
                ValidCon1 = False
            Else
                ValidCon1 = True
            End If
            If Not ValidCon1 Then
                CheckStoredOE = False
                MsgBox(LangStr(7), MsgBoxStyle.Exclamation)
                Exit Function
            End If

            If inSO.OPrice = 0.0 Then
                CheckStoredOE = False
                MsgBox(LangStr(8), MsgBoxStyle.Exclamation)
                txtEOPrice.Focus()
                Exit Function
            End If


            ' Codes starting with X take prices to three decimals with a minimum of 0.001; others
            ' take two decimals with a minimum of 0.01. The tick test rounds and compares, so
            ' 1.505 fails for other codes because Round(price * 100) / 100 can only give 1.5 or
            ' 1.51.
            If inSO.OCont.Chars(0) = "X" Then
                If inSO.OPrice < 0.001 Then
                    CheckStoredOE = False
                    MsgBox(LangStr(9), MsgBoxStyle.Exclamation)
                    Exit Function
                End If
                If Math.Round(inSO.OPrice * 1000) / 1000 <> inSO.OPrice Then
                    CheckStoredOE = False
                    MsgBox(LangStr(360), MsgBoxStyle.Exclamation)
                    Exit Function
                End If
            Else
                If inSO.OPrice < 0.01 Then
                    CheckStoredOE = False
                    MsgBox(LangStr(9), MsgBoxStyle.Exclamation)
                    Exit Function
                End If
                If Math.Round(inSO.OPrice * 100) / 100 <> inSO.OPrice Then
                    CheckStoredOE = False
                    MsgBox(LangStr(360), MsgBoxStyle.Exclamation)
                    Exit Function
                End If
            End If


            ' Zero is caught first and a quantity above MaxDContract second, so the later <= 0
            ' test only sees negatives, each case with its own message.
            If inSO.OQty = 0 Then
                CheckStoredOE = False
                MsgBox(LangStr(10), MsgBoxStyle.Exclamation)
                Exit Function
            End If
            If inSO.OQty > MaxDContract Then
                CheckStoredOE = False
                MsgBox(LangStr(11) & CStr(MaxDContract) & " !", MsgBoxStyle.Exclamation)
                Exit Function
            End If
            If inSO.OQty <= 0 Then
                CheckStoredOE = False
                MsgBox(LangStr(12), MsgBoxStyle.Exclamation)
                Exit Function
            End If

            'Account Checking
            If Len(inSO.Acct) = 0 Then
                CheckStoredOE = False
                MsgBox(LangStr(13), MsgBoxStyle.Exclamation)
                Exit Function
            End If
            ' The send step reads acctList(.Acct).AECode, so this check keeps that lookup from
            ' failing later.
            If Not acctList.Contains(inSO.Acct) Then
                MsgBox(LangStr(14), MsgBoxStyle.Exclamation)
                CheckStoredOE = False
                Exit Function
            End If
            If inSO.OOC <> 1 And inSO.OOC <> 2 Then
                MsgBox(LangStr(120), MsgBoxStyle.Exclamation)
                CheckStoredOE = False
                Exit Function
            End If

            'test for warning below
            If CheckStoredOE Then If lockWarnPoint Then CheckStoredOE = ChkPricePtWarn(inSO.OCont, inSO.OPrice)
            If CheckStoredOE Then If lockWarnPercent Then CheckStoredOE = ChkPricePerWarn(inSO.OCont, inSO.OPrice)
            If CheckStoredOE Then CheckStoredOE = ForcePriceWarn(inSO.OCont, inSO.OPrice)

        Catch ex As Exception
            CheckStoredOE = False
            writeErrorLog("frmMain", "CheckStoredOE", ex, "", "", False)
            MsgBox(LangStr(18), MsgBoxStyle.Exclamation)

        End Try
    End Function

    ''' <summary>
    ''' Opens the amend form for a double-clicked row. Header rows, rows past the grid end, and rows
    ''' whose index RowSel - 1 would exceed the list are ignored.
    ''' </summary>
    Private Sub fgSO_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgSO.DoubleClick
        Dim fg As C1FlexGrid
        fg = CType(sender, C1FlexGrid)
        If fg.RowSel >= fg.Rows.Fixed Then
            If fg.RowSel >= fg.Rows.Count Then Return
            If fg.RowSel > storedOrderList.Count Then Return
            Dim aSO As clsStoredOrder
            aSO = CType(storedOrderList(fg.RowSel - 1), clsStoredOrder)
            If Not IsNothing(aSO) Then
                Dim myForm As frmSOChg

                myForm = frmSOChg.getInstance

                myForm.Owner = Me
                myForm.whenThisFormClose = New frmSOChg.onFormConfirmationClose(AddressOf notifiedFromSOChg)
                myForm.initForm(fg.RowSel - 1)

                myForm.Show()
                myForm.BringToFront()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles both month-code buttons; each shows the form returned by frmMonthCode.getInstance in
    ''' front of this one.
    ''' </summary>
    Private Sub cmdMonthCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMonthCode.Click, cmdMDMonTab.Click
        Dim myForm As frmMonthCode

        myForm = frmMonthCode.getInstance

        myForm.Owner = Me

        myForm.Show()
        myForm.BringToFront()
    End Sub


#End Region

End Class

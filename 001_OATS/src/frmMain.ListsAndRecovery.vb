' Fills the main form's stock-holding and stored-order grids, points the chart and news browser
' panes at their pages, opens the shared search, user-defined-contract, margin report and
' quote-request windows, and rebuilds the order lists from the server. Server replies come back as
' delimited strings that are split into fixed-size records before they reach a grid or a list.
' Each child window is fetched through getInstance and given this form as its owner; the search
' windows also get a close callback that points back into this form. RecoverAllOrder runs through
' an asynchronous delegate whose completion lands in recoverOrderCallback. Because of that, it
' changes controls only through BeginInvoke, and it guards the shared orderUpdateBlock flag so
' that only one rebuild runs at a time.
Option Strict Off
Option Explicit On


Imports C1.Win.C1FlexGrid
Imports Microsoft.Office.Interop
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lock object that makes the check and the set of orderUpdateBlock in RecoverAllOrder one
    ''' atomic step, so two callers cannot both see the flag as clear.
    ''' </summary>
    Private ReadOnly recoverAllOrderGate As New Object()

    ''' <summary>
    ''' Rebuilds the stock grid for the account in cboAdvAcct, one row per stock whose first or
    ''' second quantity is non-zero, sorted by stock code.
    ''' </summary>
    Private Sub fgStkRef()
        Dim STKList As String
        Try
            ' Removing every row below the header first means that an empty account or an empty
            ' reply leaves the grid empty rather than showing the previous account's rows.
            fgStk.Rows.Count = fgStk.Rows.Fixed
            Dim sSort() As String
            If cboAdvAcct.Text.Length = 0 Then Exit Sub
            STKList = rmOATS.getStockAsset3(cboAdvAcct.Text)
            If STKList.Length = 0 Then Exit Sub

            ' Commas in the reply are swapped for Chr(4) before any parsing, so the numeric fields
            ' below never contain comma separators.
            STKList = STKList.Replace(",", Chr(4))
            sSort = STKList.Split(Chr(4))

        Catch ex As Exception
            writeErrorLog("frmMain", "fgStkRef", ex, "gen data", "", False)
        End Try

        ' Turning off repainting while rows are added avoids a redraw for each row; the Finally
        ' block turns it back on.
        fgStk.Redraw = False

        Try

            If STKList.Equals("") = False Then
                Dim SAcct() As String = Split(STKList, "~:~")
                ' The reply is a flat run of four fields per stock: code, first quantity, second
                ' quantity, price. With 8 fields, UBound is 7 and (7 - 3) / 4 gives 1, so ii runs
                ' 0 to 1 and covers both records.
                Dim totalItem As Integer = (UBound(SAcct) - 3) / 4
                For ii As Integer = 0 To totalItem
                    ' Stocks whose two quantities are both zero are skipped. Or evaluates both
                    ' sides, so both fields must convert to Long.
                    If CLng(SAcct(ii * 4 + 1)) <> 0 Or CLng(SAcct(ii * 4 + 2)) <> 0 Then
                        Dim bRow As C1.Win.C1FlexGrid.Row

                        bRow = fgStk.Rows.Add()
                        bRow(0) = CInt(SAcct(ii * 4))
                        bRow(1) = CDbl(SAcct(ii * 4 + 3))
                        ' Column 2 holds the first quantity minus the second. For example, 5000
                        ' and 2000 display as 3,000, and column 5 then shows 5000 times the price.
                        bRow(2) = Format(CLng(SAcct(ii * 4 + 1)) - CLng(SAcct(ii * 4 + 2)), "#,##0")
                        bRow(3) = Format(CLng(SAcct(ii * 4 + 2)), "#,##0")
                        bRow(4) = Format(CLng(SAcct(ii * 4 + 1)), "#,##0")
                        bRow(5) = Format(CLng(SAcct(ii * 4 + 1)) * CDbl(SAcct(ii * 4 + 3)), "#,##0")

                    End If
                Next

            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "fgStkRef", ex, "", "", False)
        Finally
            ' Sorts ascending on column 0 (the stock code) only when a data row exists beyond the
            ' first row.
            If fgStk.Rows.Count > 1 Then
                fgStk.Sort(SortFlags.Ascending, 0, 0)
            End If
            fgStk.Redraw = True

        End Try

    End Sub

    ''' <summary>
    ''' Silent stops the embedded browser from raising its own script-error dialogs while the chart
    ''' page loads.
    ''' </summary>
    Private Sub genChart()
        Try
            AxWebBrowser2.Silent = True
            AxWebBrowser2.Navigate("http://www.quoteservice.example/Meta_oats/MSOtest.asp?code=1")
        Catch ex As Exception
            writeErrorLog("frmChart", "frmChart_Load", ex, "web browser", "", False)
        End Try
    End Sub

    Private Sub genNews()
        Try
            AxWebBrowser3.Silent = True
            ' languageChosen picks the news page's language parameter. A value of 1 sends no Lang
            ' parameter, 2 sends GB, and 0 or any other value sends EN.
            Select Case languageChosen
                Case 0
                    AxWebBrowser3.Navigate("http://www.quoteservice.example/afxnews/index.asp?method=OATS&Lang=EN")
                Case 1
                    AxWebBrowser3.Navigate("http://www.quoteservice.example/afxnews/index.asp?method=OATS")
                Case 2
                    AxWebBrowser3.Navigate("http://www.quoteservice.example/afxnews/index.asp?method=OATS&Lang=GB")
                Case Else
                    AxWebBrowser3.Navigate("http://www.quoteservice.example/afxnews/index.asp?method=OATS&Lang=EN")
            End Select


        Catch ex As Exception
            writeErrorLog("frmNews", "frmNews_Load", ex, "web browser", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the stored-order grid from storedOrderList. Grid row i shows list entry i - 1,
    ''' which assumes a single fixed header row.
    ''' </summary>
    Private Sub fgSORef()
        Try
            Dim i As Integer
            fgSO.Rows.Count = fgSO.Rows.Fixed

            For i = 1 To storedOrderList.Count
                fgSO.Rows.Add()
                fgSO.Item(i, 0) = storedOrderList.Item(i - 1).Acct
                fgSO.Item(i, 1) = storedOrderList.Item(i - 1).OCont
                fgSO.Item(i, 2) = Format(storedOrderList.Item(i - 1).OPrice, "#,##0.00#")
                ' OBuySell = 1 puts the quantity in column 3; any other value puts it in column 4,
                ' so each row fills exactly one of the two quantity columns.
                If storedOrderList.Item(i - 1).OBuySell = 1 Then
                    fgSO.Item(i, 3) = storedOrderList.Item(i - 1).OQty
                Else
                    fgSO.Item(i, 4) = storedOrderList.Item(i - 1).OQty
                End If
                ' OOC = 1 shows the text LangStr(88), and any other value shows LangStr(89).
                If storedOrderList.Item(i - 1).OOC = 1 Then
                    fgSO.Item(i, 5) = LangStr(88)
                Else
                    fgSO.Item(i, 5) = LangStr(89)
                End If

                If storedOrderList.Item(i - 1).CoverPut Then
                    fgSO.Item(i, 6) = "Y"
                Else
                    fgSO.Item(i, 6) = "N"
                End If
            Next

        Catch ex As Exception
            writeErrorLog("frmMain", "fgSORef", ex, "", "", False)
        End Try
    End Sub

    Private Sub cmd5BADis_Click(sender As System.Object, e As System.EventArgs) Handles cmd5BADis.Click
        ' If showContract rejects the typed ID, the user gets a warning. Otherwise the order-entry
        ' fields are seeded from ViewingOption, with price and quantity reset to 0 and both
        ' checkboxes cleared.
        If showContract(txt5BAID.Text) = False Then
            MsgBox(LangStr(7), MsgBoxStyle.Exclamation)
        Else
            txt5BAID.Text = ViewingOption
            txtEOID.Text = ViewingOption
            txtEOPrice.Text = "0"
            txtEOQty.Text = "0"
            chkCvPut.Checked = False
            chkAdvisory.Checked = False
        End If
    End Sub

    Private Sub cmd5BASearch_Click(sender As System.Object, e As System.EventArgs) Handles cmd5BASearch.Click
        Try
            ' getInstance can return Nothing; in that case the user sees LangStr(415) and no
            ' window opens.
            Dim fs As frmSearchCont = frmSearchCont.getInstance(0)

            If (Not IsNothing(fs)) Then
                fs.Owner = Me
                ' When the search window closes, it reports back through notifiedFromSearchList.
                fs.whenThisFormClose = AddressOf Me.notifiedFromSearchList
                fs.initForm(tradeContracts, tradeStock.sList, optSel, "cmd5BASearch")
                fs.Show()
                fs.BringToFront()
            Else
                MsgBox(LangStr(415))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub cmdMDMDStUsr_Click(sender As System.Object, e As System.EventArgs) Handles cmdMDMDStUsr.Click
        Dim fu As frmUserDefineCon = frmUserDefineCon.getInstance()

        fu.Owner = Me
        fu.whenThisFormClose = AddressOf Me.notifiedFromUserDefineCon
        fu.initForm(tradeContracts, tradeStock.sList, optSel, 0)
        fu.Show()
        fu.BringToFront()

        'disable this button， only one userdefineconList will be open
        cmdMDMDStUsr.Enabled = False
        cmdMDMDStUs2.Enabled = False
        cmdMDMDStUs3.Enabled = False
    End Sub

    Private Sub cmdEOAcctS_Click(sender As System.Object, e As System.EventArgs) Handles cmdEOAcctS.Click
        Try
            ' The three account-search handlers differ only in the button name passed to initForm.
            ' All of them share the notifiedFromSearchAcct callback.
            Dim fa As frmSearchAcct = frmSearchAcct.getInstance(0)

            If (Not IsNothing(fa)) Then
                fa.Owner = Me
                fa.whenThisFormClose = AddressOf Me.notifiedFromSearchAcct
                fa.initForm(acctList, "cmdEOAcctS")
                fa.Show()
                fa.BringToFront()
            Else
                MsgBox(LangStr(415))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub cmdMDAVAcctS_Click(sender As System.Object, e As System.EventArgs) Handles cmdMDAVAcctS.Click
        Try
            Dim fa As frmSearchAcct = frmSearchAcct.getInstance(0)

            If (Not IsNothing(fa)) Then
                fa.Owner = Me
                fa.whenThisFormClose = AddressOf Me.notifiedFromSearchAcct
                fa.initForm(acctList, "cmdMDAVAcctS")
                fa.Show()
                fa.BringToFront()
            Else
                MsgBox(LangStr(415))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub cmdSOOdAcctS_Click(sender As System.Object, e As System.EventArgs) Handles cmdSOOdAcctS.Click
        Try
            Dim fa As frmSearchAcct = frmSearchAcct.getInstance(0)

            If (Not IsNothing(fa)) Then
                fa.Owner = Me
                fa.whenThisFormClose = AddressOf Me.notifiedFromSearchAcct
                fa.initForm(acctList, "cmdSOOdAcctS")
                fa.Show()
                fa.BringToFront()
            Else
                MsgBox(LangStr(415))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Click, SelectedIndexChanged and Enter in KeyPress all run the same update: a numeric entry
    ''' becomes the step size QtyEOQty and is shown on the +/- buttons. Non-numeric text is ignored,
    ''' and CLng rounds any fraction.
    ''' </summary>
    Private Sub cboEOSetQty_Click(sender As System.Object, e As System.EventArgs) Handles cboEOSetQty.Click
        If IsNumeric(cboEOSetQty.Text) Then
            QtyEOQty = CLng(cboEOSetQty.Text)
            cmdEOQtyP.Text = "+ " & CStr(QtyEOQty)
            cmdEOQtyM.Text = "- " & CStr(QtyEOQty)
        End If
    End Sub

    Private Sub cboEOSetQty_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboEOSetQty.SelectedIndexChanged
        If IsNumeric(cboEOSetQty.Text) Then
            QtyEOQty = CLng(cboEOSetQty.Text)
            cmdEOQtyP.Text = "+ " & CStr(QtyEOQty)
            cmdEOQtyM.Text = "- " & CStr(QtyEOQty)
        End If
    End Sub

    Private Sub cboEOSetQty_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cboEOSetQty.KeyPress
        If e.KeyChar = Chr(13) Then
            If IsNumeric(cboEOSetQty.Text) Then
                QtyEOQty = CLng(cboEOSetQty.Text)
                cmdEOQtyP.Text = "+ " & CStr(QtyEOQty)
                cmdEOQtyM.Text = "- " & CStr(QtyEOQty)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the account typed in cboMDAVAcct. Account keys are matched in upper case. When showMsg
    ''' is False, errors only move focus to the box. An empty box then falls through to the key
    ''' lookup instead of warning.
    ''' </summary>
    Private Sub positionDisplay(showMsg As Boolean)
        Try
            If cboMDAVAcct.Text.Length = 0 And showMsg Then
                MsgBox(LangStr(13), MsgBoxStyle.Exclamation)
                cboMDAVAcct.Focus()
            ElseIf acctList.ContainsKey(UCase(cboMDAVAcct.Text)) = False Then
                If showMsg Then MsgBox(LangStr(14), MsgBoxStyle.Exclamation)
                With cboMDAVAcct
                    .Focus()
                    .SelectAll()
                End With
            Else

                Dim status As Object

                curAcct = UCase(cboMDAVAcct.Text)

                status = acctList.Item(UCase(cboMDAVAcct.Text)).Status
                ' A status of "S" or "F" puts the status before the name, giving "(S)" followed by
                ' the name. Any other status shows the name alone.
                lblAcctName.Text = IIf(Object.Equals(status, "S") OrElse Object.Equals(status, "F"), "(" & status & ")", String.Empty) & acctList.Item(UCase(cboMDAVAcct.Text)).Name

                If acctList.Item(UCase(cboMDAVAcct.Text)).isHedged = True Then
                    lblAcctType.Text = LangStr(417)
                Else
                    lblAcctType.Text = ""
                End If

                ' Average prices load asynchronously. The delegate itself is passed as the state
                ' object, so loadAvgPriceCallback can retrieve it to call EndInvoke.
                Dim loadAvgInstance As New _loadAvgPrice(AddressOf loadAvgPrice)
                loadAvgInstance.BeginInvoke(AddressOf loadAvgPriceCallback, loadAvgInstance)
            End If

            Exit Sub

        Catch ex As Exception
            writeErrorLog("frmMain", "cmdMDAVCng_Click", ex, "", "", False)
        End Try
    End Sub

    Private Sub cmdMDAVCng_Click(sender As System.Object, e As System.EventArgs) Handles cmdMDAVCng.Click
        positionDisplay(True)

        ' After the position view is refreshed, the order-entry account label is synced too. An
        ' unknown account clears both the box and its label.
        If acctList.ContainsKey(UCase(cboEOAcct.Text)) = False Then
            cboEOAcct.Text = ""
            lblAcctName2.Text = ""
        Else

            Dim status As Object

            status = acctList.Item(UCase(cboEOAcct.Text)).Status
            lblAcctName2.Text = IIf(Object.Equals(status, "S") OrElse Object.Equals(status, "F"), "(" & status & ")", String.Empty) & acctList.Item(UCase(cboEOAcct.Text)).Name

        End If
    End Sub

    Private Sub cmdRTMarRpt_Click(sender As System.Object, e As System.EventArgs) Handles cmdRTMarRpt.Click
        Dim rpt As frmMarginCallRpt = frmMarginCallRpt.getInstance()
        rpt.Owner = Me
        rpt.Show()
        rpt.BringToFront()
    End Sub

    Private Sub cmdQReq_Click(sender As System.Object, e As System.EventArgs) Handles cmdQReq.Click
        ' The context starts as "F" and is what the popup receives if ViewingOption is empty...
        ' no, in that case no popup opens at all; "F" is only replaced by the server reply or by
        ' "O".
        Dim context As String = "F"
        Try
            If (ViewingOption.Length > 0) Then
                ' Supervisors always send the quote request. Other users send it only when
                ' QReqChkSend allows it; a refusal sets the context to "O". QReqRmvOld then runs
                ' in both of those non-supervisor cases.
                If IsSupervisor Then
                    context = rmOATS.QuoteRequest(ViewingOption, LoginAcct)
                Else
                    If QReqChkSend(ViewingOption) Then
                        context = rmOATS.QuoteRequest(ViewingOption, LoginAcct)
                    Else
                        context = "O"
                    End If
                    QReqRmvOld()
                End If

                Dim fPop As frmPopQuoteReq = frmPopQuoteReq.getInstance()
                fPop.Owner = Me
                fPop.initForm(context)
                fPop.Show()
                fPop.BringToFront()
            End If


        Catch ex As Exception
            writeErrorLog("frmMain", "cmdQReq_Click", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the four order lists, refills them from the server, and starts row filtering
    ''' asynchronously. A call made while a rebuild is already running returns straight away.
    ''' </summary>
    Public Sub RecoverAllOrder()
        SyncLock recoverAllOrderGate
            If Thread.VolatileRead(orderUpdateBlock) Then Return
            Thread.VolatileWrite(orderUpdateBlock, True)
        End SyncLock

        Try
            Thread.MemoryBarrier()

            ' The loading text is posted to the UI thread with BeginInvoke, because this method
            ' can run on a worker thread.
            Me.BeginInvoke(New MethodInvoker(Sub() lblLoad.Text = LangStr(307)))

            outList.Clear()
            penList.Clear()
            approveList.Clear()
            comList.Clear()
            Thread.MemoryBarrier()

            ' Records are separated by "~%~" and fields by "~:~". Field 0 is the order key within
            ' each list.
            Dim result As String = rmOATS.RecoverAllOrders_2(LoginAcct)
            If result.Length() <> 0 Then
                result = result.Replace("~%~", Chr(4))
                Dim tmpArray() As String = result.Split(Chr(4))
                Dim obj As Object = Nothing
                Dim arrayObj() As String
                Dim i As Integer = 0
                Dim curOrder As clsOrder

                For i = 0 To tmpArray.Length - 1
                    obj = tmpArray(i).Replace("~:~", Chr(4))
                    arrayObj = obj.Split(Chr(4))
                    curOrder = New clsOrder(arrayObj)

                    ' Order type 0 goes to outList, 1 to penList, 2 to approveList and 4 to
                    ' comList. Any other type, such as 3, is parsed but kept in no list.
                    If (CDbl(curOrder.getOrderType()) = 0) Then
                        outList.Add(arrayObj(0), curOrder)
                    ElseIf (CDbl(curOrder.getOrderType()) = 1) Then
                        penList.Add(arrayObj(0), curOrder)
                    ElseIf (CDbl(curOrder.getOrderType()) = 2) Then
                        approveList.Add(arrayObj(0), curOrder)
                    ElseIf (CDbl(curOrder.getOrderType()) = 4) Then
                        comList.Add(arrayObj(0), curOrder)
                    End If
                    curOrder = Nothing
                Next
            End If
            Thread.MemoryBarrier()
            Dim filterThread As New _LStkFilterRows(AddressOf LStkFilterRows)
            ' The filter runs asynchronously with the current states of the three checkboxes. The
            ' delegate is passed as state, so FilterRowsCallback can end it.
            filterThread.BeginInvoke(chkFilterAC.Checked, chkMyOdrOnly.Checked, chkfgODnOnly.Checked, AddressOf FilterRowsCallback, filterThread)
            Thread.MemoryBarrier()
            Thread.VolatileWrite(orderUpdateBlock, False)

        Catch ex As Exception
            writeErrorLog("frmMain", "RecoverAllOrder", ex, "", "", False)
        Finally
            ' The flag is cleared here as well, so an exception during parsing cannot leave every
            ' later RecoverAllOrder call returning early.
            Thread.VolatileWrite(orderUpdateBlock, False)
        End Try
    End Sub

    ''' <summary>
    ''' Completion handler for the asynchronous RecoverAllOrder call. It waits one second, ends the
    ''' call through the delegate carried in AsyncState, and then clears the loading label on the UI
    ''' thread. Any exception EndInvoke rethrows is logged here.
    ''' </summary>
    Public Sub recoverOrderCallback(ByVal result As System.IAsyncResult)
        Try
            Thread.Sleep(1000)
            'Retrieves the delegate.
            Dim recoverOrder As _RecoverAllOrder = CType(result.AsyncState, _RecoverAllOrder)

            'Ends the Asynchronous Event.
            recoverOrder.EndInvoke(result)
            Me.BeginInvoke(New MethodInvoker(Sub() lblLoad.Text = ""))
        Catch ex As Exception
            writeErrorLog("frmMain", "recoverOrderCallback", ex, "", "", False)
        End Try
    End Sub
End Class

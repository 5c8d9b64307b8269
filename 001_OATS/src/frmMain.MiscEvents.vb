' Event handlers of the main form for its smaller controls: key filters on the account, strike and
' price boxes, a swap between the filter box and the count labels, chart, print and P/L chart
' windows, and a timed refresh of the amended-order grid. Several handlers share form state.
' fgMDAVColOrder tracks where each column of fgMDAV now sits, and isStopChange with gkeyTime let
' typing in the stock combo hold back the chain reloads that cboCenPrice_SelectedIndexChanged
' would otherwise start. Slower work is handed to delegates through BeginInvoke, while
' RefreshAmdOrder and ShowExtendForm move themselves onto the UI thread when called from
' elsewhere. Most handlers catch exceptions and pass them to writeErrorLog so they do not reach
' the form.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System
Imports System.Net.Sockets
Imports System.Web

Imports C1.Win.C1FlexGrid
Imports Microsoft.Office.Interop
Imports SHDocVw

Imports System.Windows.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes a contract's custom price. The Contains check makes an unknown contract a no-op, and
    ''' any error is logged rather than thrown.
    ''' </summary>
    Public Sub deleteUserPrice(ByVal contract As String)
        Try
            If userCustomPrice.Contains(contract) Then
                userCustomPrice.Remove(contract)
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "deleteUserPrice", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps fgMDAVColOrder in step with a column drag. Each entry holds a current grid column
    ''' index. Entries between the old and new places shift one step toward the gap, and the dragged
    ''' entry takes the new place. For example, dragging column 2 to 5 turns entries 3, 4 and 5 into
    ''' 2, 3 and 4, and turns 2 into 5. Dragging 5 to 2 turns 2, 3 and 4 into 3, 4 and 5, and turns
    ''' 5 into 2.
    ''' </summary>
    Private Sub fgMDAV_AfterDragColumn(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.DragRowColEventArgs) Handles fgMDAV.AfterDragColumn
        If e.Col < e.Position Then
            For i As Integer = 0 To fgMDAVColOrder.Count - 1
                If fgMDAVColOrder(i) > e.Col AndAlso fgMDAVColOrder(i) <= e.Position Then
                    fgMDAVColOrder(i) -= 1
                ElseIf fgMDAVColOrder(i) = e.Col Then
                    fgMDAVColOrder(i) = e.Position
                End If
            Next
        Else
            ' Dragging left: entries from the new place up to just before the old place move one
            ' step right.
            For i As Integer = 0 To fgMDAVColOrder.Count - 1
                If fgMDAVColOrder(i) >= e.Position AndAlso fgMDAVColOrder(i) < e.Col Then
                    fgMDAVColOrder(i) += 1
                ElseIf fgMDAVColOrder(i) = e.Col Then
                    fgMDAVColOrder(i) = e.Position
                End If
            Next
        End If
        ' Set only after the order list matches the grid, so anything reading IsLayoutUpdated sees
        ' a consistent order.
        IsLayoutUpdated = True
    End Sub

    ''' <summary>
    ''' The refresh button, the account-filter check and the input check all rebuild the input log
    ''' the same way.
    ''' </summary>
    Private Sub cmdAdvRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvRefresh.Click
        fgInputLogRef()
    End Sub

    Private Sub chkAdvFilterAC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdvFilterAC.CheckedChanged
        fgInputLogRef()
    End Sub

    Private Sub chkAdvInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdvInput.CheckedChanged
        fgInputLogRef()
    End Sub

    ''' <summary>
    ''' Rebuilds the input log before the grid goes to the print window, so the printout follows the
    ''' current filter settings.
    ''' </summary>
    Private Sub cmdAdvPrt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvPrt.Click
        Try
            fgInputLogRef()
            Dim fPrint As frmPrint = frmPrint.getInstance
            fPrint.Owner = Me
            fPrint.initForm(fgInputLog, LangStr(322))
            fPrint.BringToFront()
            fPrint.Show()
        Catch ex As Exception
            writeErrorLog("frmMain", "cmdAdvPrt_Click", ex, "", "", False)

        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking hides the account filter box and its check box and shows the two count
    ''' labels. The label handlers below do the reverse, so the two pairs take turns.
    ''' </summary>
    Private Sub txtFilterAC_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilterAC.DoubleClick
        If txtFilterAC.Visible Then
            txtFilterAC.Visible = False
            chkFilterAC.Visible = False
            lblDnCnt.Visible = True
            lblDnCount.Visible = True
        End If
    End Sub

    Private Sub lblDnCnt_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDnCnt.DoubleClick
        If lblDnCnt.Visible Then
            lblDnCnt.Visible = False
            lblDnCount.Visible = False
            txtFilterAC.Visible = True
            chkFilterAC.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Same swap as lblDnCnt_DoubleClick, so either count label brings the filter back.
    ''' </summary>
    Private Sub lblDnCount_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDnCount.DoubleClick
        If lblDnCount.Visible Then
            lblDnCnt.Visible = False
            lblDnCount.Visible = False
            txtFilterAC.Visible = True
            chkFilterAC.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Account codes: "+" is written into the selection as an M. Any key that is not a letter,
    ''' digit or Backspace is dropped by marking it handled.
    ''' </summary>
    Private Sub txtAdvFilterAC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAdvFilterAC.KeyPress
        If e.KeyChar = "+"c Then
            e.Handled = True
            txtAdvFilterAC.SelectedText = "M"
        ElseIf Not (e.KeyChar = Chr(Keys.Back)) And Not (Char.IsLetterOrDigit(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub txtFilterAC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFilterAC.KeyPress
        ' As txtAdvFilterAC: "+" is entered as "M"; only letters, digits and Backspace get through.
        If e.KeyChar = "+"c Then
            e.Handled = True
            txtFilterAC.SelectedText = "M"
        ElseIf Not (e.KeyChar = Chr(Keys.Back)) And Not (Char.IsLetterOrDigit(e.KeyChar)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboEOAcct_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEOAcct.SelectionChangeCommitted
    End Sub

    ''' <summary>
    ''' On leaving the account combo, an empty entry or an unknown account shows a warning and
    ''' clears both the combo and the name label. The lookup uses the upper-cased text, so "ab1"
    ''' matches the key "AB1".
    ''' </summary>
    Private Sub cboEOAcct_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEOAcct.LostFocus
        If cboEOAcct.Text.Length = 0 Then
            MsgBox(LangStr(13), vbOKOnly + vbExclamation, Nothing)
            cboEOAcct.Text = ""
            lblAcctName2.Text = ""
        ElseIf Not acctList.ContainsKey(UCase(cboEOAcct.Text)) Then
            MsgBox(LangStr(14), vbOKOnly + vbExclamation, Nothing)
            cboEOAcct.Text = ""
            lblAcctName2.Text = ""
        Else
            Dim status As Object
            status = acctList.Item(UCase(cboEOAcct.Text)).Status
            ' A status of S or F is shown in brackets before the name, for example "(S)" and then
            ' the name. Any other status shows the name alone.
            lblAcctName2.Text = IIf((Object.Equals(status, "S") OrElse Object.Equals(status, "F")), "(" & status & ")", String.Empty) & acctList.Item(UCase(cboEOAcct.Text)).Name
        End If
    End Sub

    ''' <summary>
    ''' Only digits, Backspace and Enter reach the strike-count box. Enter caps the value at 20 with
    ''' a warning, so 35 becomes 20, and then reloads the chain.
    ''' </summary>
    Private Sub txtCenStrikeNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCenStrikeNo.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If Not (e.KeyChar = Chr(Keys.Back)) And Not (e.KeyChar = ControlChars.Cr) Then
                e.Handled = True
            ElseIf e.KeyChar = ControlChars.Cr Then
                If Val(txtCenStrikeNo.Text) > 20 Then
                    MsgBox(LangStr(387))
                    txtCenStrikeNo.Text = 20
                End If
                showMDataByCombo()
            End If
        End If
    End Sub

    Private Sub cboMDSC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMDSC.SelectedIndexChanged
        Try
            ' The months of the new stock; choosing the first one rebuilds the strikes and the chain.
            cboOptSelAdd(cboMDSC.SelectedIndex)
        Catch ex As Exception
            writeErrorLog("frmMain", "cboMDSC_SelectedIndexChanged", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Keys typed less than a second apart make one prefix of a stock number or option code, and
    ''' the first stock that starts with it is chosen. While typing goes on the chain is not
    ''' reloaded (cboCenPrice_SelectedIndexChanged reads isStopChange and gkeyTime); Enter shows it.
    ''' </summary>
    Private Sub cboMDSC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMDSC.KeyPress
        ' As a Static, typed keeps the prefix across key presses. It is cleared when a key comes
        ' one second or more, by DateDiff, after the previous one.
        Static typed As String = ""
        Try
            ' Enter ends the hold on reloads and shows the chain for whichever stock is now
            ' selected.
            If e.KeyChar = ControlChars.Cr Then
                isStopChange = False
                showMDataByCombo()
            ElseIf Char.IsLetterOrDigit(e.KeyChar) Then
                ' Marked handled so the combo does not process the key itself. A then 7 inside a
                ' second searches for "A7"; a pause before the 7 searches for "7" alone.
                e.Handled = True
                If DateDiff(DateInterval.Second, gkeyTime, Now) >= 1 Then typed = ""
                typed &= Char.ToUpper(e.KeyChar)
                gkeyTime = Now
                isStopChange = True
                ' Each item is a DataRowView. A prefix match on its first or second column selects
                ' it, the first match wins, and the index is set only when it differs.
                For i As Integer = 0 To cboMDSC.Items.Count - 1
                    Dim row As DataRowView = cboMDSC.Items.Item(i)
                    If CStr(row(0)).StartsWith(typed) OrElse CStr(row(1)).StartsWith(typed) Then
                        If cboMDSC.SelectedIndex <> i Then cboMDSC.SelectedIndex = i
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "cboMDSC_KeyPress", ex, "", "", False)
        End Try
    End Sub

    Private Sub cboOptSel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOptSel.SelectedIndexChanged
        Try
            ' A new option choice refills the center-price list and picks its third entry. That
            ' change can reach cboCenPrice_SelectedIndexChanged and reload the chain. The inner
            ' Try ignores the error raised when the list has fewer than three entries.
            cboCenPriceSelAdd(0)
            Try
                cboCenPrice.SelectedIndex = 2
            Catch ex As Exception
            End Try
            ' ExtendSession runs on a thread-pool thread through the delegate's BeginInvoke, with
            ' no callback, so this handler does not wait for it.
            Dim updateAsync As New _ExtendSession(AddressOf ExtendSession)
            updateAsync.BeginInvoke(Nothing, Nothing)
        Catch ex As Exception
            writeErrorLog("frmMain", "cboMDSC_SelectedIndexChanged", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Allows digits, a point, Backspace and Enter. On Enter a numeric entry is reformatted with
    ''' group separators and two or three decimals, so 12345.5 becomes 12,345.50 under a
    ''' comma-and-point culture, before the chain reloads.
    ''' </summary>
    Private Sub cboCenPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboCenPrice.KeyPress
        If Not Char.IsNumber(e.KeyChar) Then
            If Not (e.KeyChar = ".") And Not (e.KeyChar = Chr(Keys.Back)) And Not (e.KeyChar = ControlChars.Cr) Then
                e.Handled = True
            ElseIf e.KeyChar = ControlChars.Cr Then
                If IsNumeric(cboCenPrice.Text) Then
                    cboCenPrice.Text = Format(CDbl(cboCenPrice.Text), "#,##0.00#")
                End If
                showMDataByCombo()
            End If
        End If
    End Sub

    Private Sub cboCenPrice_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCenPrice.SelectedIndexChanged

        ' Reloads unless the stock combo is mid-typing. While isStopChange is set, a change is
        ' skipped until a second has passed since the last key. A change half a second after a key
        ' is ignored; cboMDSC_KeyPress clears the flag on Enter.
        If Not (isStopChange) Or (DateDiff(DateInterval.Second, gkeyTime, Now) >= 1) Then
            showMDataByCombo()
        End If

    End Sub

    Private Sub cboCenPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCenPrice.LostFocus
        ' An emptied price box falls back to the third entry, ignoring the error from a shorter
        ' list.
        If cboCenPrice.Text = "" Then
            Try
                cboCenPrice.SelectedIndex = 2

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the chart window for the stock in view, or with stock number 1 and an empty name when
    ''' none is in view, and registers notifiedFromChart for its close. cmdFullChart and
    ''' lblFullChart run the same steps.
    ''' </summary>
    Private Sub cmdChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChart.Click
        Try
            Dim fChart As frmChart
            fChart = frmChart.getInstance()
            fChart.whenThisFormClose = New frmChart.onFormConfirmationClose(AddressOf notifiedFromChart)
            If ViewingStock <> "" Then
                Dim tmpStock As clsStock.stock
                ' The name comes from the code lookup and the number from the sorted lookup, both
                ' keyed by ViewingStock.
                tmpStock = tradeStock.getCodeItem(ViewingStock)
                fChart.initForm(tradeStock.getSortedItem(ViewingStock).StockNum, tmpStock.StockName)
            Else
                fChart.initForm(1, "")
            End If
            fChart.TopMost = False
            fChart.Show()
        Catch ex As Exception
            writeErrorLog("frmMain", "cmdChart_Click", ex, "", "", False)
        End Try
    End Sub

    Private Sub AxWebBrowser2_DownloadComplete(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxWebBrowser2.DownloadComplete

    End Sub

    Private Sub cmdFullChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFullChart.Click
        Try
            Dim fChart As frmChart
            fChart = frmChart.getInstance()
            fChart.whenThisFormClose = New frmChart.onFormConfirmationClose(AddressOf notifiedFromChart)
            If ViewingStock <> "" Then
                Dim tmpStock As clsStock.stock
                tmpStock = tradeStock.getCodeItem(ViewingStock)
                fChart.initForm(tradeStock.getSortedItem(ViewingStock).StockNum, tmpStock.StockName)
            Else
                fChart.initForm(1, "")
            End If
            fChart.TopMost = False
            fChart.Show()
        Catch ex As Exception
            writeErrorLog("frmMain", "cmdChart_Click", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' The label darkens while the pointer is over it or over cmdFullChart, so both share one hover
    ''' look.
    ''' </summary>
    Private Sub lblFullChart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFullChart.MouseEnter
        lblFullChart.ForeColor = Color.DimGray
    End Sub

    Private Sub lblFullChart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFullChart.MouseLeave
        lblFullChart.ForeColor = Color.Black
    End Sub

    Private Sub lblFullChart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFullChart.Click
        Try
            Dim fChart As frmChart
            fChart = frmChart.getInstance()
            fChart.whenThisFormClose = New frmChart.onFormConfirmationClose(AddressOf notifiedFromChart)
            If ViewingStock <> "" Then
                Dim tmpStock As clsStock.stock
                tmpStock = tradeStock.getCodeItem(ViewingStock)
                fChart.initForm(tradeStock.getSortedItem(ViewingStock).StockNum, tmpStock.StockName)
            Else
                fChart.initForm(1, "")
            End If
            fChart.TopMost = False
            fChart.Show()
        Catch ex As Exception
            writeErrorLog("frmMain", "cmdChart_Click", ex, "", "", False)
        End Try
    End Sub

    Private Sub cmdFullChart_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFullChart.MouseEnter
        lblFullChart.ForeColor = Color.DimGray
    End Sub

    Private Sub cmdFullChart_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFullChart.MouseLeave
        lblFullChart.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' A right click toggles the four server-address labels together. If any of them is showing,
    ''' all are hidden; only when all are hidden are they shown.
    ''' </summary>
    Private Sub panel_serverAddress_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panel_serverAddress.MouseDown
        If e.Button = MouseButtons.Right Then
            If lblWebservices.Visible OrElse lblHKFEFeedIP.Visible OrElse lblSEHKFeedIP.Visible OrElse lblOPTADVIP.Visible Then
                lblWebservices.Hide()
                lblHKFEFeedIP.Hide()
                lblSEHKFeedIP.Hide()
                lblOPTADVIP.Hide()
            Else
                lblWebservices.Show()
                lblHKFEFeedIP.Show()
                lblSEHKFeedIP.Show()
                lblOPTADVIP.Show()
            End If
        End If
    End Sub

    Private Sub cmdPrintOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintOut.Click
        Try

            ' Order recovery starts in the background and passes the delegate itself as state to
            ' recoverOrderCallback. The print window then opens with fgOO at once, without waiting
            ' for recovery to finish.
            Dim recoverOrderAsync As New _RecoverAllOrder(AddressOf RecoverAllOrder)
            recoverOrderAsync.BeginInvoke(AddressOf recoverOrderCallback, recoverOrderAsync)

            Dim fprint As frmPrint = frmPrint.getInstance
            fprint.Owner = Me
            fprint.initForm(fgOO, LangStr(202))
            fprint.BringToFront()
            fprint.Show()

        Catch ex As Exception
            writeErrorLog("frmMain", "cmdPrintOut_Click", ex, "", "", False)

        End Try
    End Sub

    ''' <summary>
    ''' Only column 4 of data rows is restyled. It uses Alternate when its value equals column 5 and
    ''' Normal otherwise. Fixed rows, and rows with both cells empty, keep their default drawing.
    ''' </summary>
    Private Sub fgMDPStock_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles fgMDPStock.OwnerDrawCell
        Try
            Dim fg As C1.Win.C1FlexGrid.C1FlexGrid
            fg = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            If (e.Row < fg.Rows.Fixed) Then
                Return
            End If
            Dim r As Row = fg.Rows(e.Row)

            If e.Col = 4 Then
                If IsNothing(r.Item(4)) And IsNothing(r.Item(5)) Then
                    Return
                End If

                If (r.Item(4) = r.Item(5)) Then
                    e.Style = fgMDPStock.Styles("Alternate")
                Else
                    e.Style = fgMDPStock.Styles("Normal")
                End If
            End If

        Catch ex As Exception
            writeErrorLog("frmMain", "fgMDPStock_OwnerDrawCell", ex, "", "", False)
        End Try
    End Sub

    Private Sub cmdPLChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPLChart.Click
        PLChartCreate()
    End Sub

    ''' <summary>
    ''' Gets the P/L chart window and passes it the contracts, the stock list and the current
    ''' option. It refreshes the window's stored-contract grid only after showing it. Errors go to a
    ''' message box, not the error log.
    ''' </summary>
    Private Sub PLChartCreate()
        Try
            formPLExcelChart = frmPLExcelChart.getInstance
            formPLExcelChart.Owner = Me
            formPLExcelChart.whenThisFormClose = New frmPLExcelChart.onFormConfirmationClose(AddressOf notifiedFromSearchList)
            formPLExcelChart.initForm(tradeContracts, tradeStock.sList, optSel, ViewingOption, "cmd5BASearch")
            formPLExcelChart.Show()
            formPLExcelChart.BringToFront()
            formPLExcelChart.fgStoredContractsRef()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Without an option in view a warning is shown. Otherwise the P/L window's add fields get that
    ''' option, buy/sell index 1, and zero quantity and covered count. Its add button is then
    ''' clicked in code so the window's own add logic runs.
    ''' </summary>
    Private Sub cmdAddCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddCont.Click
        If ViewingOption = "" Then
            MsgBox(LangStr(356))

        Else
            PLChartCreate()
            formPLExcelChart.txtContractCode.Text = ViewingOption
            formPLExcelChart.cboBuySell.SelectedIndex = 1

            formPLExcelChart.numQuantity.Text = 0
            formPLExcelChart.numCovered.Text = 0
            formPLExcelChart.cmdAddCont.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Sets contractLimitMgn. With exactly one account it is 150 when rmOATS.CheckHedgedAccount
    ''' accepts that account's key, and 30 otherwise. With no accounts or several, it is 150.
    ''' </summary>
    Private Sub initGloBalVal()

        Try
            Dim iFound As String = ""
            If acctList.Count = 1 Then
                ' With a single entry, the enumerator's first key is the sole account.
                Dim ee As IDictionaryEnumerator = acctList.GetEnumerator()
                If Not IsNothing(ee) Then
                    ee.MoveNext()
                    iFound = ee.Key
                End If

                If rmOATS.CheckHedgedAccount(iFound) Then
                    contractLimitMgn = 150
                Else
                    contractLimitMgn = 30
                End If
            Else
                contractLimitMgn = 150
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub _sstMisc_TabPage1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _sstMisc_TabPage1.Click

    End Sub

    ''' <summary>
    ''' Refreshes snapshot fields for the stock in view, then for the stock in column 15 of each
    ''' data row of fgMDPGrid. A stock in view that also appears in the grid is refreshed twice.
    ''' </summary>
    Private Sub cmdDelayShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelayShow.Click
        tradeStock.updateSnapshotField(tradeStock.getSortedItem(ViewingStock).StockNum)

        For i As Integer = fgMDPGrid.Rows.Fixed To fgMDPGrid.Rows.Count - 1
            tradeStock.updateSnapshotField(tradeStock.getSortedItem(fgMDPGrid.Item(i, 15)).StockNum)
        Next

    End Sub

    Private Sub txtFilterAC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilterAC.TextChanged
        ' Typing in the filter copies the text into both account combos. When filtering is on, row
        ' filtering runs in the background with the three check states read now, and
        ' FilterRowsCallback receives the delegate as state.
        cboEOAcct.Text = txtFilterAC.Text
        cboMDAVAcct.Text = txtFilterAC.Text
        If chkFilterAC.Checked Then

            Dim FilterOrderAsync As New _LStkFilterRows(AddressOf LStkFilterRows)
            FilterOrderAsync.BeginInvoke(chkFilterAC.Checked, chkMyOdrOnly.Checked, chkfgODnOnly.Checked, AddressOf FilterRowsCallback, FilterOrderAsync)

        End If
    End Sub

    Private Sub cmdExcelRT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelRT.Click
        Try
            ' Starts a launcher under the Program Files folder with the login account as its
            ' argument, asking for elevation through the runas verb. Shell execute is needed for
            ' that verb. Any failure, such as a missing file or a declined prompt, opens
            ' frmPromote instead.
            Dim ProFileDir As String = System.Environment.GetEnvironmentVariable("ProgramFiles")
            Dim si As ProcessStartInfo = New ProcessStartInfo
            With si
                .FileName = IO.Path.Combine(ProFileDir, "Cyrirel Securities\Excel RealTime\Launcher.exe")
                .Arguments = "-o OATS " & LoginAcct
                .UseShellExecute = True
                .WindowStyle = ProcessWindowStyle.Normal
                .WorkingDirectory = IO.Path.Combine(ProFileDir, "Cyrirel Securities\Excel RealTime\")
                .Verb = "runas"
            End With

            Dim proc As Process = Process.Start(si)


        Catch ex As Exception
            Dim formShow As New frmPromote()
            formShow.ShowDialog()

        End Try
    End Sub

    Private Sub SstOrder_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles sstOrder.Click
        Try
            ' The amended-order timer runs only while the tab at index 3 is selected. Choosing
            ' that tab refreshes at once and then on each tick; any other tab stops the timer.
            If sstOrder.SelectedIndex <> 3 Then
                tmAmdGrid.Stop()
            Else
                RefreshAmdOrder()
                tmAmdGrid.Start()
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "SstOrder_Clicked", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' A System.Timers timer raises Elapsed on a worker thread unless a synchronizing object is
    ''' set, which is why RefreshAmdOrder checks InvokeRequired.
    ''' </summary>
    Private Sub tmAmdGrid_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmAmdGrid.Elapsed
        RefreshAmdOrder()
    End Sub

    Private Sub RefreshAmdOrder()
        Try
            ' Off the UI thread the method queues itself on the grid's thread and returns, and the
            ' queued call does the work.
            If fgPOEMSAmdOrd.InvokeRequired Then
                Dim d As New RefreshAmdOrderDelegate(AddressOf RefreshAmdOrder)
                fgPOEMSAmdOrd.BeginInvoke(d, Nothing)
                Return
            End If

            ' The reply is a list of records split by "~%~", each with fields split by "~:~". A
            ' record with fewer than 11 fields is skipped.
            Dim AmdOrder As String = rmOATS.GetPOEMSAmdOrders(LoginAcct, False)
            Dim sLines() As String = Split(AmdOrder, "~%~")
            If sLines.Length > 0 Then
                ' Redraw stays off while every row below row 0 is cleared and rebuilt, so the grid
                ' repaints once at the end.
                fgPOEMSAmdOrd.Redraw = False
                If fgPOEMSAmdOrd.Rows.Count > 1 Then
                    fgPOEMSAmdOrd.Rows.RemoveRange(1, fgPOEMSAmdOrd.Rows.Count - 1)
                End If
                For Each Line As String In sLines
                    Dim sColumn() As String = Split(Line, "~:~")
                    If sColumn.Length > 10 Then
                        ' Each record is inserted at row 1, so the last record in the reply ends
                        ' up at the top.
                        Dim nr As Row = fgPOEMSAmdOrd.Rows.Insert(1)
                        nr.Item(0) = sColumn(0) '.Ref Num
                        nr.Item(1) = sColumn(1) '.Stock Code
                        nr.Item(2) = sColumn(2) '.Order No
                        nr.Item(3) = sColumn(3) '.Transaction No
                        nr.Item(4) = sColumn(4) '.Stock Name
                        '.Buy Sell
                        Select Case sColumn(5)
                            ' Code 1 gives the first text and the Bid row style; any other code
                            ' gives the second text and the Ask style.
                            Case "1"
                                nr.Item(5) = LangStr(44)
                                nr.Style = fgPOEMSAmdOrd.Styles("Bid")
                            Case Else
                                nr.Item(5) = LangStr(45)
                                nr.Style = fgPOEMSAmdOrd.Styles("Ask")
                        End Select
                        '.Market
                        Select Case sColumn(6)
                            Case "1"
                                nr.Item(6) = LangStr(88)
                            Case Else
                                nr.Item(6) = LangStr(89)
                        End Select
                        nr.Item(7) = sColumn(7) '.8Quantity
                        '.PriceRange
                        Select Case sColumn(8)
                            ' Price-range codes fill column 9. Codes 0 to 2 share one text, and 4
                            ' and 13 share another. Any other code leaves the cell empty.
                            Case "1", "2", "0"
                                nr.Item(9) = LangStr(75)
                            Case "3"
                                nr.Item(9) = LangStr(395)
                            Case "4", "13"
                                nr.Item(9) = LangStr(77)

                        End Select
                        ' Field 9 goes to column 8 while field 8's text sits in column 9, so the
                        ' grid's column order differs from the reply's.
                        nr.Item(8) = sColumn(9) '.10Price
                        nr.Item(10) = sColumn(10) '.Insert DateTime
                    End If
                Next
                fgPOEMSAmdOrd.Redraw = True
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "RefreshAmdOrder", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Shows frmResume modally over fMain on the UI thread. From another thread it calls itself
    ''' through Invoke and waits. Cancel exits the application; any other result sets
    ''' webServiceStatus to "T".
    ''' </summary>
    Public Sub ShowExtendForm()
        If Me.InvokeRequired Then
            Dim d As New ShowExForm(AddressOf ShowExtendForm)
            Me.Invoke(d)
        Else
            Dim formResume As New frmResume
            Dim r As DialogResult
            r = formResume.ShowDialog(fMain)
            If r = Windows.Forms.DialogResult.Cancel Then
                Application.[Exit]()
            Else
                webServiceStatus = "T"
            End If
        End If
    End Sub

End Class

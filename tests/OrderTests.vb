Imports OATS

''' <summary>DEMO signed in through the login form on the server stand-in, with the main window open.</summary>
Public Class OrderSession
    Implements IDisposable

    ''' <summary>
    ''' The running server that every test in OrderTests reads through this fixture: its data
    ''' folder, its price feed and its accounts' orders, fills and sent SMS. xUnit builds one
    ''' OrderSession for the class, so all of its tests share this server and one logged-in main
    ''' window.
    ''' </summary>
    Public ReadOnly Server As Global.Server.TradingServer

    ''' <summary>
    ''' Starts the server and writes its port into config.txt before the login button is pressed.
    ''' Then it resets the language and session globals and signs in through the login form, the
    ''' agreement form and the message box, in that order.
    ''' </summary>
    Public Sub New()
        Server = StartServer()
        File.WriteAllText(Path.Combine(Application.StartupPath, "config.txt"), "GUIDANCE_ADDRESS=http://127.0.0.1:" & Server.Port & "/ats/oatsip.asp" & vbLf)
        modSetting.languageChosen = 0
        InitLangStr()
        ' New contract and stock collections, so nothing loaded by an earlier session's server
        ' stays behind.
        tradeContracts = New clsContract
        tradeStock = New clsStock
        isFormClosing = False ' an earlier test's main window closed
        UI.Run(Sub()
                   ' Clears the web-service client that an earlier session may have left. The
                   ' login then builds its own, against this server's port.
                   rmOATS = Nothing
                   fLogin.Dispose()
                   fLogin.Show()
                   fLogin.txtLogin.Text = "DEMO"
                   fLogin.txtPwd.Text = "demo123"
                   fLogin.cmdLogin.PerformClick()
                   ' More than one agreement form may still be listed in OpenForms, so the visible
                   ' one, which this login opened, is the one agreed to.
                   Application.OpenForms.OfType(Of frmAgreement).Last(Function(f) f.Visible).cmdAgree.PerformClick()
                   fMsg.cmdOK.PerformClick()
               End Sub)
        ' Fixture setup only finishes once the main window is visible and the order status light
        ' shows the OK colour, so every test starts with the order side connected.
        Assert.True(UI.WaitFor(Function() fMain.Visible AndAlso fMain.btn_Order.BackColor = constStatusOKColour))
        ' Set for the whole class: the fill tests below expect an frmOrderDnNot form to appear
        ' after a fill.
        DnPopup = True
        DnSound = False
    End Sub

    ''' <summary>
    ''' Yes answers the question raised when the main window closes. The answer goes back to OK at
    ''' once, so later message boxes are dismissed as usual.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        UI.Answer = DialogResult.Yes
        UI.Run(Sub()
                   fMain.Close()
                   fMsg.Hide()
               End Sub)
        UI.Answer = DialogResult.OK
        ' The next test's session starts as a fresh program's would.
        isFormClosing = False
        BCMsg.Clear()
        ' Removes the config file written for this server's port, so a later session writes its
        ' own.
        File.Delete(Path.Combine(Application.StartupPath, "config.txt"))
        tradeContracts = New clsContract
        tradeStock = New clsStock
        ' The server is stopped before its data folder is deleted, so the folder is deleted only
        ' after the server has stopped running.
        Server.Stop()
        Directory.Delete(Server.Data.Folder, True)
    End Sub
End Class

''' <summary>
''' Orders on the main window against the server stand-in: entry and its checks, confirmation, the live
''' order lists, amend, withdraw, cancel, recovery, filters, print, quote request and the status lights.
''' </summary>
Public Class OrderTests
    Implements IClassFixture(Of OrderSession)

    ''' <summary>
    ''' Binding flags for Control's protected On... methods, which the tests invoke through
    ''' reflection to raise mouse, key and focus events without real input.
    ''' </summary>
    Private Const Hidden = BindingFlags.NonPublic Or BindingFlags.Instance
    Private ReadOnly s As Global.Server.TradingServer
    Private ReadOnly m As frmMain

    Public Sub New(session As OrderSession)
        s = session.Server
        ' The main window shared by every test in the class. Each test that changes a tab, a
        ' filter, a checkbox or a global sets it back before it ends, so the next test sees the
        ' usual state.
        m = fMain
    End Sub

    ''' <summary>Fills the order entry box and presses BUY or SELL; the messages shown.</summary>
    Private Function Enter(buy As Boolean, contract As String, price As String, qty As String, acct As String, open As Boolean, Optional coverPut As Boolean = False) As List(Of String)
        ' Both the Open and Close option buttons are set explicitly, so a choice left by an
        ' earlier call can't carry over. It returns the texts of the message boxes raised during
        ' the button press; an empty list means the entry passed its checks. Any confirmation form
        ' that opens is left for the caller to confirm.
        Return UI.MessagesDuring(Sub()
                                     m.txtEOID.Text = contract
                                     m.txtEOPrice.Text = price
                                     m.txtEOQty.Text = qty
                                     m.cboEOAcct.Text = acct
                                     m.optEOOpen.Checked = open
                                     m.optEOClose.Checked = Not open
                                     m.chkCvPut.Checked = coverPut
                                     If buy Then m.cmdOEBuy.PerformClick() Else m.cmdOESell.PerformClick()
                                 End Sub)
    End Function

    Private Shared Function Keys() As List(Of String)
        ' A snapshot of the order numbers in the outstanding and pending lists. Callers compare it
        ' with a later state to find the order they just placed.
        Return UI.Run(Function() outList.Keys.Cast(Of String).Concat(penList.Keys.Cast(Of String)).ToList())
    End Function

    ''' <summary>Enters a buy to open, confirms it and waits until the feed has brought it into the list; its number.</summary>
    Private Function Place(contract As String, price As String, qty As String, acct As String, Optional list As Hashtable = Nothing) As String
        ' The snapshot is taken before the order is entered, so the first key in the watched list
        ' that isn't in it is the new order. The watched list is outList unless the caller passes
        ' penList or approveList. The wait is needed because the order only reaches the list when
        ' the feed reports it back.
        Dim known = Keys()
        Assert.Empty(Enter(True, contract, price, qty, acct, True))
        UI.Run(Sub() frmOrderCfmSmall.getInstance().cmdConfirm.PerformClick())
        Dim no As String = Nothing
        Assert.True(UI.WaitFor(Function()
                                   no = If(list, outList).Keys.Cast(Of String).FirstOrDefault(Function(k) Not known.Contains(k))
                                   Return no IsNot Nothing
                               End Function))
        Return no
    End Function

    ''' <summary>The grid row whose column holds the text, -1 when none.</summary>
    Private Shared Function RowOf(g As C1.Win.C1FlexGrid.C1FlexGrid, col As Integer, text As String) As Integer
        ' The search starts at Rows.Fixed to skip the header rows and returns the first match.
        ' Callers treat any value above 0 as "found", which holds because a grid with headers has
        ' at least one fixed row.
        For r = g.Rows.Fixed To g.Rows.Count - 1
            If CStr(g(r, col)) = text Then Return r
        Next
        Return -1
    End Function

    ''' <summary>Presses the left button on a grid row (and double-clicks), as the mouse does.</summary>
    Private Shared Sub Press(g As C1.Win.C1FlexGrid.C1FlexGrid, row As Integer, Optional twice As Boolean = False)
        ' The y position is the sum of the heights of the rows above, plus 2 pixels, which lands
        ' inside the target row. The x position of 5 lands in the first column. Move, down, up and
        ' then click are raised in the order a real mouse click produces them.
        Dim y = Enumerable.Range(0, row).Sum(Function(r) g.Rows(r).Height) + 2
        Dim ea As New MouseEventArgs(MouseButtons.Left, 1, 5, y, 0)
        For Each name In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(name, Hidden).Invoke(g, {ea})
        Next
        GetType(Control).GetMethod("OnClick", Hidden).Invoke(g, {EventArgs.Empty})
        If twice Then GetType(Control).GetMethod("OnDoubleClick", Hidden).Invoke(g, {EventArgs.Empty})
    End Sub

    Private Sub SetBook(contract As String, ParamArray fields() As String)
        Dim d As New Dictionary(Of String, String)
        ' Fields come in name/value pairs. For example, ("P410", "7.50", "P180", "3") gives two
        ' entries. An odd count would fail on fields(i + 1).
        For i = 0 To fields.Length - 1 Step 2
            d(fields(i)) = fields(i + 1)
        Next
        s.Feed.SetFields("\RealTime\HKFEFeed\" & contract, d)
    End Sub

    Private Shared Function Open(Of T As Form)() As T
        ' Takes the last visible instance rather than requiring a single one, since closed or
        ' hidden instances of the same form can still be listed. It returns Nothing when none is
        ' shown.
        Return Application.OpenForms.OfType(Of T).LastOrDefault(Function(f) f.Visible)
    End Function

    <Fact>
    Public Sub BuyIsCheckedConfirmedSentThenFillsWhenTheAskMeetsItAndPopsUpDone()
        ' An empty quantity is refused with a single message. Losing focus then formats the typed
        ' price 7.5 to two decimals.
        Assert.Equal({LangStr(10)}, Enter(True, "DRT380.00M7", "7.5", "", "I2222", True))
        UI.Run(Sub()
                   GetType(Control).GetMethod("OnLostFocus", Hidden).Invoke(m.txtEOPrice, {EventArgs.Empty})
                   Assert.Equal("7.50", m.txtEOPrice.Text)
               End Sub)

        Dim known = Keys()
        Assert.Empty(Enter(True, "DRT380.00M7", "7.50", "5", "I2222", True))
        UI.Run(Sub()
                   Dim c = Open(Of frmOrderCfmSmall)()
                   ' The premium is 7.50 × 5 contracts × a lot of 100 = 3,750.00. It is shown
                   ' negative because a buy pays it.
                   Assert.Equal({"DRT380.00M7", "7.50", "5", "I2222", "-3,750.00"}, {c.lblCont.Text, c.lblPrice.Text, c.lblQty.Text, c.lblAC.Text, c.lblPremium.Text})
                   c.cmdConfirm.PerformClick()
               End Sub)
        Dim no As String = Nothing
        Assert.True(UI.WaitFor(Function()
                                   no = outList.Keys.Cast(Of String).FirstOrDefault(Function(k) Not known.Contains(k))
                                   ' Column 10 of fgOO holds the order number and column 2 its
                                   ' outstanding quantity. The wait requires both the list entry
                                   ' and its grid row, because the grid is filled after the list.
                                   Return no IsNot Nothing AndAlso RowOf(m.fgOO, 10, no) > 0
                               End Function))
        Assert.Equal("5", UI.Run(Function() CStr(m.fgOO(RowOf(m.fgOO, 10, no), 2))))

        ' The first book change leaves 2 of the 5 outstanding. The second one removes the order,
        ' and the done grid then holds two fills for it, of 3 and 2.
        SetBook("DRT380.00M7", "P410", "7.50", "P180", "3")
        Assert.True(UI.WaitFor(Function() outList.ContainsKey(no) AndAlso CStr(m.fgOO(RowOf(m.fgOO, 10, no), 2)) = "2"))
        SetBook("DRT380.00M7", "P180", "8")
        Assert.True(UI.WaitFor(Function() Not outList.ContainsKey(no) AndAlso Open(Of frmOrderDnNot)() IsNot Nothing))
        UI.Run(Sub()
                   ' Done rows for this order are found by column 15. Their quantities are
                   ' compared as sorted strings, and every row's column 8 status must equal
                   ' LangStr(79).
                   Dim fills = Enumerable.Range(1, m.fgODone.Rows.Count - 1).Where(Function(r) CStr(m.fgODone(r, 15)) = no).ToList()
                   Assert.Equal({"2", "3"}, fills.Select(Function(r) CStr(m.fgODone(r, 3))).OrderBy(Function(q) q))
                   Assert.All(fills, Sub(r) Assert.Equal(LangStr(79), CStr(m.fgODone(r, 8))))
                   Dim d = Open(Of frmOrderDnNot)()
                   Assert.Equal({"DRT380.00M7", "7.50", "I2222"}, {d.lblDnCont.Text, d.lblDnEPrice.Text, d.lblDnAC.Text})
                   ' Every open done pop-up is closed, since each fill can raise one. Otherwise a
                   ' stale pop-up could satisfy a later test's wait.
                   For Each f In Application.OpenForms.OfType(Of frmOrderDnNot).ToList()
                       f.Close()
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub SellToOpenACoveredPutWarnsOfNotionalValueAndMarginShowsTheCoverAndIsNotSentInMaintenance()
        ' No turns down the notional-value warning, so nothing is confirmed. The second entry
        ' answers Yes and goes on to the confirmation form.
        UI.Answer = DialogResult.No
        Dim warned = Enter(False, "DRT380.00M7", "7.90", "100", "I2223", True, coverPut:=True)
        UI.Answer = DialogResult.Yes
        Dim passed = Enter(False, "DRT380.00M7", "7.90", "100", "I2223", True, coverPut:=True)
        UI.Answer = DialogResult.OK
        ' Short 3 brought forward and 100 more, at the strike 380 and lot 100: 3,914,000 in the stock's
        ' band of 10% at 1,000,000 to 20% at 5,000,000.
        Dim notional = String.Format(LangStr(479), Format(3914000, "#,##0.##"), Format(3914000 * 0.17285, "#,##0.##"))
        ' The rate is interpolated across the band: 10% + (3,914,000 − 1,000,000) / 4,000,000 ×
        ' 10% = 17.285%.
        Assert.Equal({notional}, warned)
        Assert.Equal(2, passed.Count)
        Assert.Equal(notional, passed(0))
        ' After the accepted warning, one more message appears, starting with LangStr(381).
        Assert.StartsWith(LangStr(381), passed(1))
        UI.Run(Sub()
                   Dim c = Open(Of frmOrderCfmSmall)()
                   ' The margin shown is 100 × the strike 380 × the lot 100 = 3,800,000.00. The
                   ' premium is 7.90 × 100 × 100 = 79,000.00, positive because a sell receives it.
                   Assert.Equal({"Y", "3,800,000.00", "79,000.00"}, {c.lblCoverPut.Text, c.lblMargin.Text, c.lblPremium.Text})
               End Sub)

        ' In a maintenance period the confirmed order is not sent.
        Dim maintenance = Path.Combine(s.Data.Folder, "maintenance.txt")
        ' This window covers the whole day, so the confirm always falls inside it. The file is
        ' deleted right after the confirm, so later tests can send orders again.
        File.WriteAllText(maintenance, "00:00-23:59:59" & vbLf)
        ' The server's order count for the account is taken before the confirm. It must be
        ' unchanged afterwards, which shows the order never left the program.
        Dim sent = s.Data.Accounts("I2223").Orders.Count
        Assert.Equal({"Maintenance Period!"}, UI.MessagesDuring(Sub() Open(Of frmOrderCfmSmall)().cmdConfirm.PerformClick()))
        File.Delete(maintenance)
        Assert.Equal(sent, s.Data.Accounts("I2223").Orders.Count)
    End Sub

    <Fact>
    Public Sub AmendReentersTheOrderAfterItsWithdrawalAndWithdrawEndsIt()
        Dim no = Place("DRT380.00M7", "7.30", "4", "I2222")
        ' A double-click on the order's row opens the change-order form filled with its number,
        ' price and quantity.
        UI.Run(Sub() Press(m.fgOO, RowOf(m.fgOO, 10, no), twice:=True))
        UI.Run(Sub()
                   Dim c = Open(Of frmCOrder)()
                   Assert.Equal({no, "7.30", "4"}, {c.txtOdrNo.Text, c.txtPrice.Text, c.txtQty.Text})
                   c.txtPrice.Text = "7.35"
                   c.txtQty.Text = "3"
                   c.cmdAmend.PerformClick()
               End Sub)
        ' The withdrawal comes first; the next refresh tick enters the amended order.
        Dim amended As clsOrder = Nothing
        Assert.True(UI.WaitFor(Function()
                                   ' The amended order is recognised by its new price alone, since
                                   ' its new number isn't known yet.
                                   amended = outList.Values.Cast(Of clsOrder).FirstOrDefault(Function(o) o.price = 7.35)
                                   Return Not outList.ContainsKey(no) AndAlso amended IsNot Nothing
                               End Function))
        Assert.Equal(3, amended.order_qty)
        ' The original order ends in the done grid with status LangStr(78).
        Assert.Equal(LangStr(78), UI.Run(Function() CStr(m.fgODone(RowOf(m.fgODone, 15, no), 8))))

        UI.Run(Sub() Press(m.fgOO, RowOf(m.fgOO, 10, amended.order_no), twice:=True))
        UI.Run(Sub() Open(Of frmCOrder)().cmdWdrw.PerformClick())
        Assert.True(UI.WaitFor(Function() Not outList.ContainsKey(amended.order_no) AndAlso RowOf(m.fgODone, 15, amended.order_no) > 0))

        ' Both withdrawals are on the amended-order tab, processed.
        UI.Run(Sub()
                   ' The tab's click handler is invoked through reflection after the tab is
                   ' selected; the grid is read after that call. Tab 0 is restored the same way at
                   ' the end, so later tests start on the Outstanding tab.
                   m.sstOrder.SelectedIndex = 3
                   GetType(frmMain).GetMethod("SstOrder_Clicked", Hidden).Invoke(m, {m.sstOrder, EventArgs.Empty})
                   For Each ord In {no, amended.order_no}
                       ' On the amended-order grid, column 7 holds the order number and column 9
                       ' the processed status LangStr(395).
                       Dim r = RowOf(m.fgPOEMSAmdOrd, 7, ord)
                       Assert.Equal(LangStr(395), CStr(m.fgPOEMSAmdOrd(r, 9)))
                   Next
                   m.sstOrder.SelectedIndex = 0
                   GetType(frmMain).GetMethod("SstOrder_Clicked", Hidden).Invoke(m, {m.sstOrder, EventArgs.Empty})
               End Sub)
    End Sub

    <Fact>
    Public Sub PendingOrderOpensWithdrawOnlyAndCancelsFromThePendingTab()
        ' I2224's orders wait for a supervisor's approval.
        Dim no = Place("DRT380.00M7", "7.20", "2", "I2224", penList)
        ' The order must be in the pending grid before its row can be pressed.
        Assert.True(UI.WaitFor(Function() RowOf(m.fgOP, 10, no) > 0))
        UI.Run(Sub()
                   m.sstOrder.SelectedIndex = 1
                   Press(m.fgOP, RowOf(m.fgOP, 10, no), twice:=True)
                   Dim c = Open(Of frmCOrder)()
                   Assert.Equal(no, c.txtOdrNo.Text)
                   ' A pending order's change-order form leaves only withdraw available; Amend is
                   ' disabled.
                   Assert.False(c.cmdAmend.Enabled)
                   c.cmdExit.PerformClick()
                   ' A single press selects the row, and the tab's function button then cancels
                   ' the pending order. The wait below requires it to be gone from both the list
                   ' and the grid.
                   Press(m.fgOP, RowOf(m.fgOP, 10, no))
                   m.cmdOFunc.PerformClick()
               End Sub)
        Assert.True(UI.WaitFor(Function() Not penList.ContainsKey(no) AndAlso RowOf(m.fgOP, 10, no) < 0))
        UI.Run(Sub() m.sstOrder.SelectedIndex = 0)
    End Sub

    <Fact>
    Public Sub ApprovalOpensFromTheNeedMyApprovalTabWithTheAccountsFiguresAndNotes()
        ' Seen as a supervisor sees it, I2224's order waits for approval.
        IsSupervisor = True
        Dim no As String = Nothing
        ' The finally block clears the supervisor flag and reduces the order by its full quantity
        ' of 2, even when an assertion fails. That way no order is left in approveList for later
        ' tests.
        Try
            no = Place("DRT380.00M7", "7.25", "2", "I2224", approveList)
            ' The margin balance comes back comma-separated. Its second field, formatted with
            ' thousands separators and two decimals, must match row 8, column 1 of the approval
            ' form's equity grid.
            Dim available = Split(rmOATS.getMarginBalance("I2224"), ",")(1)
            UI.Run(Sub()
                       m.sstOrder.SelectedIndex = 2
                       Press(m.fgONMA, RowOf(m.fgONMA, 10, no))
                       m.cmdOFunc.PerformClick()
                       Dim f = Open(Of frmApproval)()
                       Assert.Equal(no, CStr(f.fgOrder(0, 1)))
                       Assert.Equal(Format(CDbl(available), "#,##0.00"), CStr(f.fgEquity(8, 1)))
                       Assert.Equal("Client on leave until Friday: orders by phone only." & vbCrLf & "Approve up to 10 contracts a day.", f.txtNote.Text)
                       f.Close()
                       m.sstOrder.SelectedIndex = 0
                   End Sub)
        Finally
            IsSupervisor = False
            If no IsNot Nothing Then rmOATS.ReduceOrder(CLng(no), 2, LoginAcct)
        End Try
        Assert.True(UI.WaitFor(Function() Not approveList.ContainsKey(no)))
    End Sub

    <Fact>
    Public Sub RecoverReloadsTheListsPrintOpensThemAndCancelWithdrawsOne()
        Dim no = Place("DRT380.00M7", "7.10", "1", "I2222")
        UI.Run(Sub()
                   ' Empties the outstanding list and plants a made-up key "1" in the completed
                   ' list before recovery. The wait then shows that recovery rebuilt both lists
                   ' from the server: the real order is back, the planted entry is gone, and fgOO
                   ' has one row per order plus its header.
                   outList.Clear()
                   comList("1") = comList.Values.Cast(Of clsOrder).FirstOrDefault()
                   m.cmdAdv.PerformClick()
               End Sub)
        Assert.True(UI.WaitFor(Function() outList.ContainsKey(no) AndAlso Not comList.ContainsKey("1") AndAlso m.fgOO.Rows.Count = outList.Count + 1))
        ' CANCEL on the Outstanding tab withdraws the selected order.
        UI.Run(Sub()
                   Press(m.fgOO, RowOf(m.fgOO, 10, no))
                   ' On the Outstanding tab, the function button withdraws the order selected by
                   ' the press above.
                   m.cmdOFunc.PerformClick()
               End Sub)
        Assert.True(UI.WaitFor(Function() Not outList.ContainsKey(no) AndAlso RowOf(m.fgOO, 10, no) < 0))

        UI.Run(Sub()
                   m.cmdPrintOut.PerformClick()
                   Dim p = Open(Of frmPrint)()
                   Assert.Same(m.fgOO, p.fg)
                   Assert.Equal(LangStr(202), p.docTitle)
                   p.Close()
               End Sub)
        ' Print waits while a recovery rebuilds the lists.
        Assert.True(UI.WaitFor(Function() m.cmdPrintDone.Enabled))
        UI.Run(Sub()
                   m.cmdPrintDone.PerformClick()
                   Dim p = Open(Of frmPrint)()
                   Assert.Same(m.fgODone, p.fg)
                   Assert.Equal(LangStr(205), p.docTitle)
                   p.Close()
               End Sub)
        ' The recovery that Print started is over (its "Loading..." shown, then cleared) before the next test.
        Assert.True(UI.WaitFor(Function() m.lblLoad.Text <> ""))
        Assert.True(UI.WaitFor(Function() m.lblLoad.Text = "" AndAlso m.cmdPrintDone.Enabled))
    End Sub

    <Fact>
    Public Sub FiltersShowOneAccountMyOrdersAndDoneOrdersOnly()
        ' An order a supervisor entered on DEMO's account reaches DEMO's lists too.
        Dim other As New WebServ.RM With {.Url = rmOATS.Url, .CookieContainer = New Net.CookieContainer}
        ' A second client with its own cookie container, so its login doesn't replace the session
        ' of the program's own client.
        other.CheckLogin_2FA("SUPER1", "super789", "PC")
        ' An order on I2223 entered by SUPER1, so the lists hold orders from two accounts and two
        ' input users for the filters to separate.
        Assert.True(other.InputOrderWithFlag("I2223", "DRT380.00M7", 1, 2027, "HKFE", 1, 7.0, 1, "AE01", 1, "SUPER1", 0, "super789", 2, "F", 0))
        Place("DRT380.00M7", "7.15", "1", "I2222")
        Assert.True(UI.WaitFor(Function() outList.Values.Cast(Of clsOrder).Any(Function(o) o.InputBy = "SUPER1")))

        ' The distinct texts of one column over all rows below the single header row, sorted so
        ' they can be compared as sequences.
        Dim shown = Function(g As C1.Win.C1FlexGrid.C1FlexGrid, col As Integer) Enumerable.Range(1, g.Rows.Count - 1).Select(Function(r) CStr(g(r, col))).Distinct().OrderBy(Function(x) x).ToList()
        UI.Run(Sub()
                   m.txtFilterAC.Text = ""
                   ' OnKeyPress only raises the key events without inserting characters, so
                   ' whatever text is left comes from the box's key handler alone.
                   For Each c In "+2223-"
                       GetType(Control).GetMethod("OnKeyPress", Hidden).Invoke(m.txtFilterAC, {New KeyPressEventArgs(c)})
                   Next
                   Assert.Equal("M", m.txtFilterAC.Text)
                   m.txtFilterAC.Text = "I2223"
                   m.chkFilterAC.Checked = True
               End Sub)
        ' Each wait also requires the checkbox it watches to be enabled again, so the next change
        ' is made only after the previous filter has been applied.
        Assert.True(UI.WaitFor(Function() m.chkFilterAC.Enabled AndAlso shown(m.fgOO, 5).SequenceEqual({"I2223"})))
        UI.Run(Sub() m.chkFilterAC.Checked = False)
        Assert.True(UI.WaitFor(Function() m.chkMyOdrOnly.Enabled AndAlso shown(m.fgOO, 5).Count > 1))
        UI.Run(Sub() m.chkMyOdrOnly.Checked = True)
        ' On fgOO, column 8 holds who entered the order; on fgODone, the same column holds the
        ' status.
        Assert.True(UI.WaitFor(Function() m.chkfgODnOnly.Enabled AndAlso shown(m.fgOO, 8).SequenceEqual({"DEMO"})))
        UI.Run(Sub()
                   m.chkMyOdrOnly.Checked = False
                   m.chkfgODnOnly.Checked = True
               End Sub)
        Assert.True(UI.WaitFor(Function() m.chkfgODnOnly.Enabled AndAlso m.chkMyOdrOnly.Enabled AndAlso shown(m.fgODone, 8).All(Function(t) t = LangStr(79))))
        UI.Run(Sub() m.chkfgODnOnly.Checked = False)
    End Sub

    <Fact>
    Public Sub DoneOrderRowLoadsItsContractAndItsDoubleClickSendsTheSMS()
        ' Buying at the current ask of 0.85, so the order fills at once.
        Assert.Empty(Enter(True, "HBK62.50B7", "0.85", "1", "I2222", True))
        UI.Run(Sub() frmOrderCfmSmall.getInstance().cmdConfirm.PerformClick())
        ' Bought at the ask: filled at once, with the done pop-up.
        Assert.True(UI.WaitFor(Function() RowOf(m.fgODone, 0, "HBK62.50B7") > 0 AndAlso Open(Of frmOrderDnNot)() IsNot Nothing))
        UI.Run(Sub()
                   For Each f In Application.OpenForms.OfType(Of frmOrderDnNot).ToList()
                       f.Close()
                   Next
                   ' The contract box is cleared first, so the double-click on the done row is
                   ' what shows the contract loading. The same double-click sets the account
                   ' filter and opens the done pop-up again.
                   m.txtEOID.Text = ""
                   Press(m.fgODone, RowOf(m.fgODone, 0, "HBK62.50B7"), twice:=True)
                   Assert.Equal({"HBK62.50B7", "I2222"}, {m.txtEOID.Text, m.txtFilterAC.Text})
                   ' Clears the account filter set by the double-click, so the lists show every
                   ' account again.
                   m.txtFilterAC.Text = ""
               End Sub)
        Assert.True(UI.WaitFor(Function() Open(Of frmOrderDnNot)() IsNot Nothing))
        UI.Run(Sub()
                   Dim d = Open(Of frmOrderDnNot)()
                   Assert.Equal({"HBK62.50B7", "0.85", "1", "I2222"}, {d.lblDnCont.Text, d.lblDnEPrice.Text, d.lblDnQty.Text, d.lblDnAC.Text})
                   d.txtTelSMS.Text = "98765432"
                   d.cmdSMS.PerformClick()
               End Sub)
        ' The server records each SMS as the phone number, a colon and the done message built from
        ' the fill.
        Assert.Contains("98765432: I2222 BUY OPEN HBK62.50B7 2/C 0.85 x 1 done", s.Data.SentSMS)
    End Sub

    <Fact>
    Public Sub QuoteBoxTakesAContractByEnterAndTheEntryBoxesStepAndCheck()
        Dim key = Sub(c As Control, k As Char) GetType(Control).GetMethod("OnKeyPress", Hidden).Invoke(c, {New KeyPressEventArgs(k)})
        ' Setting the step through cboEOSetQty changes this global, so it is saved here and
        ' restored in the finally block.
        Dim stepQty = QtyEOQty
        ' An unknown contract code, followed by Enter, raises LangStr(7).
        Assert.Equal({LangStr(7)}, UI.MessagesDuring(Sub()
                                                           m.txt5BAID.Text = "DRT999.00A7"
                                                           key(m.txt5BAID, ControlChars.Cr)
                                                       End Sub))
        UI.Run(Sub()
                   m.txt5BAID.Text = "DRT380.00A7"
                   key(m.txt5BAID, ControlChars.Cr)
                   Assert.Equal({"DRT380.00A7", "0"}, {m.txtEOID.Text, m.txtEOQty.Text})
                   m.cboEOSetQty.Text = "5"
                   key(m.cboEOSetQty, ControlChars.Cr)
                   m.txtEOQty.Text = "2"
                   m.cmdEOQtyP.PerformClick()
                   m.cmdEOQtyP.PerformClick()
                   m.cmdEOQtyM.PerformClick()
                   ' The step chosen in cboEOSetQty also shows on the plus button's caption, as "+
                   ' 5".
                   Assert.Equal({"+ 5", "5"}, {m.cmdEOQtyP.Text, m.txtEOQty.Text})
                   m.cboEOAcct.Text = "I2223"
                   key(m.cboEOAcct, ControlChars.Cr)
                   Assert.Equal("Chan Siu Ming", m.lblAcctName2.Text)
                   ' An account code that doesn't exist. Losing focus raises LangStr(14) and
                   ' empties the box.
                   m.cboEOAcct.Text = "I9999"
               End Sub)
        Try
            Assert.Equal({LangStr(14)}, UI.MessagesDuring(Sub() GetType(Control).GetMethod("OnLostFocus", Hidden).Invoke(m.cboEOAcct, {EventArgs.Empty})))
            Assert.Equal("", UI.Run(Function() m.cboEOAcct.Text))
        Finally
            QtyEOQty = stepQty
        End Try
    End Sub

    <Fact>
    Public Sub AdvisoryIsRefusedToUserType1AndAskedOfOthers()
        Dim tick = Function() UI.MessagesDuring(Sub() m.chkAdvisory.Checked = True)
        ' User type "1" is refused with LangStr(463) and the box stays unchecked. The type is
        ' cleared in the finally block, so the later checks run as another user type.
        usertype = "1"
        Try
            Assert.Equal({LangStr(463)}, tick())
        Finally
            usertype = ""
        End Try
        Assert.False(UI.Run(Function() m.chkAdvisory.Checked))
        ' Other user types are asked LangStr(464). No leaves the box unchecked and Yes checks it.
        UI.Answer = DialogResult.No
        Assert.Equal({LangStr(464)}, tick())
        Assert.False(UI.Run(Function() m.chkAdvisory.Checked))
        UI.Answer = DialogResult.Yes
        Assert.Equal({LangStr(464)}, tick())
        UI.Answer = DialogResult.OK
        Assert.True(UI.Run(Function() m.chkAdvisory.Checked))
        ' Unchecked again, so later tests run without advisory.
        UI.Run(Sub() m.chkAdvisory.Checked = False)
    End Sub

    <Fact>
    Public Sub ExcelRealTimeThatCannotStartOpensItsPromotion()
        Dim shown As String = Nothing
        ' Catches the promotion form when it opens, keeps its label text and closes it, so that
        ' PerformClick returns. The handler is removed in the finally block.
        UI.OnDialog = Sub(d)
                          If TypeOf d Is frmPromote Then
                              shown = CType(d, frmPromote).lblMsg.Text
                              d.Close()
                          End If
                      End Sub
        Try
            UI.Run(Sub() m.cmdExcelRT.PerformClick())
        Finally
            UI.OnDialog = Nothing
        End Try
        Assert.Equal(LangStr(436), shown)
    End Sub

    <Fact>
    Public Sub QuoteRequestShowsTheReplyInItsPopup()
        UI.Run(Sub()
                   m.txt5BAID.Text = "DRT380.00A7"
                   ' Shows the quote box for the contract first. The two quote requests that
                   ' follow get different replies, LangStr(308) and then LangStr(309).
                   m.cmd5BADis.PerformClick()
                   m.cmdQReq.PerformClick()
                   Assert.Equal(LangStr(308), Open(Of frmPopQuoteReq)().lblPopQuoteMsg.Text)
                   m.cmdQReq.PerformClick()
                   Assert.Equal(LangStr(309), Open(Of frmPopQuoteReq)().lblPopQuoteMsg.Text)
                   Open(Of frmPopQuoteReq)().Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub StatusLightsShowTheFeedsAndTheWebServiceWithTheirTooltips()
        ' Each light's tooltip is its own name text followed by LangStr(371) while it shows the OK
        ' colour.
        Assert.True(UI.WaitFor(Function() m.btn_WebService.BackColor = constStatusOKColour))
        UI.Run(Sub()
                   Assert.Equal(LangStr(368) & LangStr(371), m.toolTipStatusWeb.GetToolTip(m.btn_WebService))
                   Assert.Equal(LangStr(369) & LangStr(371), m.toolTipStatusPrice.GetToolTip(m.btn_Price))
                   Assert.Equal(LangStr(370) & LangStr(371), m.toolTipStatusOrder.GetToolTip(m.btn_Order))
                   Assert.Equal(constStatusOKColour, m.btn_Price.BackColor)
                   ' Status 2 on the price connection turns its light to the fail colour, and the
                   ' tooltip ends with LangStr(372). Status 1 restores it for later tests.
                   m.updateStatus(idxConnID, 2)
                   Assert.Equal(constStatusFailColour, m.btn_Price.BackColor)
                   Assert.Equal(LangStr(369) & LangStr(372), m.toolTipStatusPrice.GetToolTip(m.btn_Price))
                   m.updateStatus(idxConnID, 1)
               End Sub)
    End Sub

    ''' <summary>An order-feed record: the fields that differ from an outstanding buy of 10 DRT380.00M7 on I2222.</summary>
    Private Sub Feed(no As String, status As String, Optional refNo As String = Nothing, Optional part As Integer = 0, Optional by As String = "")
        ' Eighteen pipe-separated fields. The four-letter status is split into its first two
        ' letters at index 9 and its last two at index 13. For example, "DNOG" gives "DN" and
        ' "OG". The reference number defaults to the order's own number, the part quantity sits at
        ' index 7 and the entering user at index 15.
        Dim f = {no, "I2222", "DRT380.00M7", "2026-12-14 10:00:00", "1", "7.00", "10", CStr(part), "", status.Substring(0, 2), "AE01", If(refNo, no), "7.00", status.Substring(2), "X1", by, "1", ""}
        UI.Run(Sub() m.updateFid(optConnID, "", "", "P1", String.Join("|", f)))
    End Sub

    <Fact>
    Public Sub UpdateTradeMovesOrdersByTheirStatus()
        ' Pending, outstanding, filled in part and then in full; a fill of itself changes nothing.
        Feed("900001", "OPNO")
        ' Each record is applied synchronously by updateFid, so the lists can be checked right
        ' after it without waiting.
        Assert.True(penList.ContainsKey("900001"))
        Feed("900001", "OSOG")
        Assert.True(outList.ContainsKey("900001") And Not penList.ContainsKey("900001"))
        ' A fill of 4 on the order of 10 leaves 6 outstanding in the grid. A second fill of 6
        ' completes it and moves both fill records to comList.
        Feed("900002", "DNOG", "900001", 4)
        Assert.Equal(4, CType(outList("900001"), clsOrder).part_quan)
        Assert.True(UI.WaitFor(Function() CStr(m.fgOO(RowOf(m.fgOO, 10, "900001"), 2)) = "6"))
        Feed("900003", "DNOG", "900001", 6)
        Assert.False(outList.ContainsKey("900001"))
        Assert.True(comList.ContainsKey("900002") And comList.ContainsKey("900003"))
        ' A fill that refers to its own number changes nothing: no entry is added to comList.
        Feed("900004", "DNOG", "900004", 1)
        Assert.False(comList.ContainsKey("900004"))

        ' A rejected pending order is done.
        Feed("900010", "OPNO")
        Feed("900010", "RJOG")
        ' A rejection moves a pending order to comList and keeps its status as RJOG.
        Assert.Equal("RJOG", CType(comList("900010"), clsOrder).status2)
        Assert.False(penList.ContainsKey("900010"))

        ' My withdrawal releases an amendment, capped at what was withdrawn; another's drops it, and so
        ' does a refused withdrawal.
        For Each no In {"900020", "900030", "900040"}
            Feed(no, "OSOG")
            ' Each of the three outstanding orders gets a waiting amendment for 5 at 7.05 under
            ' its own number.
            amdOrderList(no) = New clsAmdOrder With {.Acct = "I2222", .Contract = "DRT380.00M7", .Price = 7.05, .Quantity = 5, .buySell = 1, .OpenClose = 1, .RefNo = no}
        Next
        Feed("900031", "WDOG", "900030", 10, "OTHER")
        Feed("900041", "RJOG", "900040")
        Assert.False(amdOrderList.ContainsKey("900030") Or amdOrderList.ContainsKey("900040"))
        ' The logged-in user's withdrawal of 3 leaves 10 − 3 = 7 on the order. It re-enters the
        ' amendment capped at the 3 withdrawn, which the server then receives as 7.05 × 3.
        Feed("900021", "WDOG", "900020", 3, LoginAcct)
        Assert.Equal(7, CType(outList("900020"), clsOrder).order_qty - CType(outList("900020"), clsOrder).part_quan)
        ' A withdrawal of all 10 by another user removes the order itself, as well as its
        ' amendment.
        Assert.False(outList.ContainsKey("900030"))
        Assert.True(UI.WaitFor(Function() s.Data.Accounts("I2222").Orders.Any(Function(o) o.Price = 7.05 AndAlso o.Qty = 3)))
        Assert.False(amdOrderList.ContainsKey("900020"))

        ' A supervisor's order to approve; clicking it loads its contract.
        IsSupervisor = True
        Try
            ' As a supervisor, an order with status PANO lands in approveList and in the approval
            ' grid.
            Feed("900050", "PANO")
            Assert.True(approveList.ContainsKey("900050"))
            Assert.True(UI.WaitFor(Function() RowOf(m.fgONMA, 10, "900050") > 0))
            UI.Run(Sub()
                       m.txtEOID.Text = ""
                       Press(m.fgONMA, RowOf(m.fgONMA, 10, "900050"))
                       Assert.Equal("DRT380.00M7", m.txtEOID.Text)
                   End Sub)
        Finally
            IsSupervisor = False
            ' Withdraws the order in the finally block, so nothing is left waiting for approval.
            Feed("900051", "WDOG", "900050", 10)
        End Try
    End Sub

    <Fact>
    Public Sub AnnouncementAddedOnTheServerOpensItsPopup()
        ' The server's announcement file gains one line. The program's pop-up then shows the text
        ' after the separator, and OK closes it.
        File.AppendAllText(Path.Combine(s.Data.Folder, "systemmsg.txt"), "2|Trading resumes at 14:30." & vbLf)
        Assert.True(UI.WaitFor(Function() Open(Of frmSysMsg)() IsNot Nothing))
        UI.Run(Sub()
                   Assert.Equal("Trading resumes at 14:30.", Open(Of frmSysMsg)().txtMsg.Text)
                   Open(Of frmSysMsg)().cmdOK.PerformClick()
               End Sub)
    End Sub
End Class

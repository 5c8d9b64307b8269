Imports OATS

''' <summary>
''' The Stored Order, Transfer/Cover and Settings tabs and the session keep-alive, logged in as DEMO
''' against the server stand-in; a restart is a close and a new login.
''' </summary>
Public Class StoredTests
    Implements IDisposable

    Private ReadOnly server As Global.Server.TradingServer
    ''' <summary>
    ''' The CONFIG folder beside the program holds the files this class backs up, clears and
    ''' restores around each test.
    ''' </summary>
    Private ReadOnly config As String = Path.Combine(Application.StartupPath, "CONFIG")
    ''' <summary>
    ''' Contents of those files as found before the test, written back by Dispose; a file absent
    ''' before stays absent.
    ''' </summary>
    Private ReadOnly kept As New Dictionary(Of String, Byte())
    Private Shared ReadOnly files As String() = {"ACCOUNT.TXT", "SETTING.TXT", "so.txt", "layoutSetting.txt", "globeSetting.txt"}

    Public Sub New()
        server = StartServer()
        File.WriteAllText(Path.Combine(Application.StartupPath, "config.txt"), "GUIDANCE_ADDRESS=http://127.0.0.1:" & server.Port & "/ats/oatsip.asp" & vbLf)
        Directory.CreateDirectory(config)
        For Each f In files
            ' Each file present is kept; all but globeSetting.txt are then deleted, so the login
            ' starts without the others while globeSetting.txt stays as found.
            If File.Exists(Path.Combine(config, f)) Then kept(f) = File.ReadAllBytes(Path.Combine(config, f))
            If f <> "globeSetting.txt" Then File.Delete(Path.Combine(config, f))
        Next
        modSetting.languageChosen = 0
        InitLangStr()
        tradeContracts = New clsContract
        tradeStock = New clsStock
        storedOrderList.Clear()
        UI.Run(Sub()
                   rmOATS = Nothing
                   fLogin.Dispose()
               End Sub)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        UI.OnDialog = Nothing
        ' The main window is closed first, logging DEMO out, before the CONFIG files are replaced.
        CloseMain()
        UI.Answer = DialogResult.OK
        Directory.CreateDirectory(config)
        For Each f In files
            File.Delete(Path.Combine(config, f))
            If kept.ContainsKey(f) Then File.WriteAllBytes(Path.Combine(config, f), kept(f))
        Next
        tradeContracts = New clsContract
        tradeStock = New clsStock
        storedOrderList.Clear()
        BCMsg.Clear()
        ' The Settings tab's values as a fresh program has them.
        DefQty = 1 : QtyEOQty = 1 : StartUpList = 0 : SetQty = False
        lockWarnPoint = False : lockWarnPercent = False : warnPoint = 0 : warnPercent = 0
        File.Delete(Path.Combine(Application.StartupPath, "config.txt"))
        server.Stop()
        Directory.Delete(server.Data.Folder, True)
    End Sub

    ''' <summary>Logs DEMO in, agrees and opens the main window.</summary>
    Private Shared Function LogIn() As frmMain
        UI.Run(Sub()
                   fLogin.Show()
                   fLogin.txtLogin.Text = "DEMO"
                   fLogin.txtPwd.Text = "demo123"
                   fLogin.cmdLogin.PerformClick()
                   ' Last with a visible filter picks this login's agreement among hidden ones
                   ' left by earlier logins, and fails the test if none is shown.
                   Application.OpenForms.OfType(Of frmAgreement).Last(Function(f) f.Visible).cmdAgree.PerformClick()
                   ' The broadcast message box appears after agreeing and must be dismissed before
                   ' the main window is used.
                   fMsg.cmdOK.PerformClick()
               End Sub)
        Return fMain
    End Function

    ''' <summary>Closes the main window as the user does (Yes to its questions): it logs out.</summary>
    Private Shared Sub CloseMain()
        ' Nothing to close when no main window was opened or it is already gone; IsDisposed is
        ' read on the UI thread.
        If fMain Is Nothing OrElse UI.Run(Function() fMain.IsDisposed) Then Return
        UI.Answer = DialogResult.Yes
        ' Yes answers the closing question; the messages shown are not checked, and the broadcast
        ' box is hidden so the next login shows it anew.
        UI.MessagesDuring(Sub()
                              fMain.Close()
                              fMsg.Hide()
                          End Sub)
        UI.Answer = DialogResult.OK
    End Sub

    ''' <summary>
    ''' The close logs out, and the new login builds a fresh main window that shows what was saved
    ''' in CONFIG, which is what the restarts check.
    ''' </summary>
    Private Shared Function Restart() As frmMain
        CloseMain()
        Return LogIn()
    End Function

    Private Shared Function Press(b As Button) As List(Of String)
        Return UI.MessagesDuring(Sub() b.PerformClick())
    End Function

    Private Shared Function Confirmation() As frmTransferCfm
        ' SingleOrDefault gives Nothing when no confirmation is open and throws when two are, so
        ' each one must be confirmed or cancelled before the next appears.
        Return UI.Run(Function() Application.OpenForms.OfType(Of frmTransferCfm).SingleOrDefault())
    End Function

    ''' <summary>A mouse press on a cell of a grid (rows of 18 points, none scrolled off).</summary>
    Private Shared Sub Click(g As C1.Win.C1FlexGrid.C1FlexGrid, row As Integer, col As Integer)
        ' x is the sum of the widths of the columns left of col plus 3, y the middle of the row:
        ' row 2 of column 0 gives x 3 and y 45. OnMouseDown is raised so the grid reacts as to a
        ' real press.
        Raise(g, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, Enumerable.Range(0, col).Sum(Function(c) g.Cols(c).Width) + 3, row * 18 + 9, 0))
    End Sub

    Private Shared Sub Raise(c As Control, handler As String, e As EventArgs)
        ' Calls a protected Control method such as OnClick or OnMouseDown by reflection; the name
        ' must be a non-public instance method of Control taking the one argument given.
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Private Shared Function Column(g As C1.Win.C1FlexGrid.C1FlexGrid, col As Integer) As String()
        ' Row 0 is the header and is skipped; a grid with only its header gives an empty array.
        Return Enumerable.Range(1, g.Rows.Count - 1).Select(Function(r) CStr(g(r, col))).ToArray()
    End Function

    <Fact>
    Public Sub StoredOrderSurvivesARestartAndIsSentBySubmitOnceItsChecksPass()
        Dim m = LogIn()
        UI.Run(Sub()
                   m.sstMisc.SelectedIndex = 2
                   m.cboEOAcct.Text = "I2222"
                   m.txtEOID.Text = "DRT380.00A7"
                   m.txtEOPrice.Text = "9.90"
                   m.txtEOQty.Text = "2"
                   m.optEOOpen.Checked = True
                   ' With Save ticked the sell is held in the stored-order grid and so.txt instead
                   ' of being sent; the server gets it only on Submit below.
                   m.chkSave.Checked = True
                   m.cmdOESell.PerformClick()
                   ' A sell is kept as a sell.
                   Assert.Equal({"I2222", "DRT380.00A7", "9.90", Nothing, "2"}, Enumerable.Range(0, 5).Select(Function(c) CStr(m.fgSO(1, c))))
               End Sub)
        Assert.Single(File.ReadAllLines(Path.Combine(config, "so.txt")))

        m = Restart()
        UI.Run(Sub()
                   m.sstMisc.SelectedIndex = 2
                   ' After the restart the stored order is read back from so.txt.
                   Assert.Equal({"I2222"}, Column(m.fgSO, 0))
               End Sub)
        ' A limit of 1 under the order's quantity of 2: Submit asks first (answered Yes), then
        ' refuses with LangStr(11) naming the limit, and the order stays stored.
        MaxDContract = 1
        UI.Answer = DialogResult.Yes
        Assert.Equal({LangStr(35), LangStr(11) & "1 !"}, Press(m.cmdSOSubmit))
        Assert.Equal(1, storedOrderList.Count)
        MaxDContract = 100
        ' With the limit back at 100 the checks pass, and the list, so.txt and the grid all empty,
        ' the grid keeping only its header row.
        Assert.Equal({LangStr(35)}, Press(m.cmdSOSubmit))
        UI.Answer = DialogResult.OK
        Assert.Equal(0, storedOrderList.Count)
        Assert.Empty(File.ReadAllLines(Path.Combine(config, "so.txt")))
        UI.Run(Sub() Assert.Equal(1, m.fgSO.Rows.Count))
        Dim sent = server.Data.Accounts("I2222").Orders.Single(Function(o) o.Contract = "DRT380.00A7")
        ' Buy 0 shows the stored sell reached the server as a sell, at 9.9 for 2.
        Assert.Equal({0.0, 9.9, 2.0}, {sent.Buy, sent.Price, sent.Qty})
    End Sub

    <Fact>
    Public Sub TransferIsCheckedConfirmedListedAndCancelledWhilePendingAndCarriedOutAtItsCutOff()
        Dim m = LogIn()
        UI.Run(Sub()
                   m.sstMisc.SelectedIndex = 3
                   m.cboAdvAcct.Text = "I2222"
                   m.cmdAdvDisplay.PerformClick()
                   Assert.Equal({"4,000", "2,000"}, Column(m.fgStk, 4))
                   Assert.Equal({"4,000", "1,800"}, Column(m.fgStk, 2))
                   m.rAdvBtn1.Checked = True
                   m.txtAdvStockAC1.Text = "S2222"
                   m.cboAdvStock1.SelectedIndex = 0
                   ' Picking the first stock fills the quantity box with 400; it is cleared so
                   ' Submit meets an empty quantity.
                   Assert.Equal("400", m.txtAdvQty1.Text)
                   m.txtAdvQty1.Text = ""
               End Sub)
        Assert.Equal({LangStr(362)}, Press(m.cmdAdvSubmit1))

        UI.Run(Sub()
                   m.sst_Adv2.SelectedIndex = 0
                   m.txtAdvQty1.Text = "800"
                   ' Dated tomorrow, the transfer is before its cut-off, so it stays pending and
                   ' can be cancelled.
                   m.dtpTranExecDate.Value = Today.AddDays(1)
                   m.cmdAdvSubmit1.PerformClick()
                   Assert.True(Confirmation().cmdConfirm.Visible)
                   Confirmation().cmdConfirm.PerformClick()
                   ' Confirming clears the entry fields and moves to the log tab, index 2, whose
                   ' row 1 is the new transfer.
                   Assert.Equal({"", "0", -1}, {m.txtAdvStockAC1.Text, m.txtAdvQty1.Text, m.cboAdvStock1.SelectedIndex})
                   Assert.Equal(2, m.sst_Adv2.SelectedIndex)
                   Assert.Equal({"I2222", "Chan Tai Man", "5", "800", LangStr(339), LangStr(473), "S2222", "I2222", "DEMO"}, Enumerable.Range(0, 9).Select(Function(c) CStr(m.fgInputLog(1, c))))

                   ' The same again is a duplicate: no Confirm.
                   m.sst_Adv2.SelectedIndex = 0
                   m.txtAdvStockAC1.Text = "S2222"
                   m.cboAdvStock1.SelectedIndex = 0
                   m.txtAdvQty1.Text = "800"
                   m.cmdAdvSubmit1.PerformClick()
                   ' The same account, stock and quantity again opens the confirmation with the
                   ' duplicate title and no Confirm button, so it can only be cancelled.
                   Assert.Equal(LangStr(347), Confirmation().Text)
                   Assert.False(Confirmation().cmdConfirm.Visible)
                   Confirmation().cmdCancel.PerformClick()

                   m.sst_Adv2.SelectedIndex = 2
                   ' RowSel plus a raised click selects the pending row, which is what enables
                   ' Cancel.
                   m.fgInputLog.RowSel = 1
                   Raise(m.fgInputLog, "OnClick", EventArgs.Empty)
                   Assert.True(m.cmdAdvCancel.Enabled)
               End Sub)
        UI.Answer = DialogResult.Yes
        Assert.Equal({LangStr(351) & "1)"}, Press(m.cmdAdvCancel))
        UI.Answer = DialogResult.OK
        UI.Run(Sub()
                   Assert.Equal(LangStr(341), m.fgInputLog(1, 4))
                   ' Filtering on I2223 leaves only the header, as the one transfer belongs to
                   ' I2222.
                   m.txtAdvFilterAC.Text = "I2223"
                   m.chkAdvFilterAC.Checked = True
                   Assert.Equal(1, m.fgInputLog.Rows.Count)
                   m.chkAdvFilterAC.Checked = False
                   m.cmdAdvPrt.PerformClick()
                   Dim p = Application.OpenForms.OfType(Of frmPrint).Single()
                   Assert.Equal({m.fgInputLog, LangStr(322)}, {p.fg, p.docTitle})
                   p.Close()
               End Sub)

        ' Entered for today; the next day they are past their cut-off: carried out, or refused when the
        ' shares are not there.
        UI.Run(Sub()
                   m.dtpTranExecDate.Value = Today
                   ' Two transfers of the second stock, 800 and 5000, are entered for today and
                   ' confirmed.
                   For Each qty In {"800", "5000"}
                       m.sst_Adv2.SelectedIndex = 0
                       m.txtAdvStockAC1.Text = "S2222"
                       m.cboAdvStock1.SelectedIndex = 1
                       m.txtAdvQty1.Text = qty
                       m.cmdAdvSubmit1.PerformClick()
                       Confirmation().cmdConfirm.PerformClick()
                   Next
               End Sub)
        SyncLock server.Data
            ' Only open ("OP") transfers are moved to yesterday, so the cancelled one keeps its
            ' status; the change is made under a lock on server.Data.
            For Each t In server.Data.Transfers.Where(Function(x) x.Status = "OP")
                t.ExecDate = Today.AddDays(-1)
            Next
        End SyncLock
        UI.Run(Sub()
                   m.cmdAdvRefresh.PerformClick()
                   Assert.Equal({LangStr(342), LangStr(395), LangStr(341)}, Column(m.fgInputLog, 4))
                   m.cmdAdvDisplay.PerformClick()
                   ' Only the 800 arrives: the second stock's column 4 goes from 2,000 to 2,800,
                   ' while 5000 is more than either column showed for it.
                   Assert.Equal({"4,000", "2,800"}, Column(m.fgStk, 4))
               End Sub)
    End Sub

    <Fact>
    Public Sub CoverOfAShortCallFollowsTheTickAndQuantityRulesAndIsSent()
        Dim m = LogIn()
        ' Sets row 2's action cell and the quantity box, presses Submit and returns the message
        ' boxes shown.
        Dim sendWith = Function(action As String, qty As String) UI.MessagesDuring(Sub()
                                                                                       m.fgMiniPositions(2, 7) = action
                                                                                       m.txtAdvQty3.Text = qty
                                                                                       m.cmdAdvSubmit2.PerformClick()
                                                                                   End Sub)
        UI.Run(Sub()
                   m.sstMisc.SelectedIndex = 3
                   m.cboAdvAcct.Text = "I2222"
                   m.cmdAdvDisplay.PerformClick()
                   m.sst_Adv2.SelectedIndex = 1
                   Assert.Equal({"HBK60.00B7", "DRT380.00A7"}, Column(m.fgMiniPositions, 2))
                   Assert.Equal({"0", "2"}, Column(m.fgMiniPositions, 6))
                   ' Two ticks only for one stock.
                   Click(m.fgMiniPositions, 1, 0)
                   Click(m.fgMiniPositions, 2, 0)
                   Assert.Equal({C1.Win.C1FlexGrid.CheckEnum.Checked, C1.Win.C1FlexGrid.CheckEnum.Unchecked}, {m.fgMiniPositions.GetCellCheck(1, 0), m.fgMiniPositions.GetCellCheck(2, 0)})
                   ' Row 1, still ticked, is given action -1, which Submit refuses.
                   m.fgMiniPositions(1, 7) = "-1"
               End Sub)
        Assert.Equal({LangStr(352)}, Press(m.cmdAdvSubmit2))
        UI.Run(Sub()
                   m.cmdAdvClear3.PerformClick()
                   ' After Clear, ticking row 2 fills in action 0, quantity 100 and the DRT stock.
                   Click(m.fgMiniPositions, 2, 0)
                   Assert.Equal({"0", "100"}, {CStr(m.fgMiniPositions(2, 7)), m.txtAdvQty3.Text})
                   Assert.EndsWith("DRT", m.cboAdvStock3.Text)
               End Sub)
        ' Each of these combinations of action and quantity is refused with its own single message
        ' and sends nothing.
        Assert.Equal({LangStr(356)}, sendWith("0", "100"))
        Assert.Equal({LangStr(362)}, sendWith("1", ""))
        Assert.Equal({LangStr(345)}, sendWith("1", "50"))
        Assert.Equal({LangStr(346)}, sendWith("1", "150"))
        Assert.Equal({LangStr(355)}, sendWith("-1", "300"))
        ' 2,000 held, 200 covering.
        Assert.Equal({LangStr(380)}, sendWith("1", "2000"))

        ' A valid cover shows no message box but opens the confirmation.
        Assert.Empty(sendWith("1", "300"))
        UI.Run(Sub()
                   Dim c = Confirmation()
                   Assert.Equal({LangStr(321) & LangStr(350), "-", "DRT380.00A7", "700", "300"}, {c.Text, c.lblFrom.Text, c.lblTo.Text, c.lblStock.Text, c.lblQty.Text})
                   c.cmdConfirm.PerformClick()
                   ' Confirming removes the tick and adds the cover to the log, with the same "-"
                   ' the confirmation showed in lblFrom.
                   Assert.Equal(C1.Win.C1FlexGrid.CheckEnum.Unchecked, m.fgMiniPositions.GetCellCheck(2, 0))
                   Assert.Equal({LangStr(321), "-", "DRT380.00A7"}, Enumerable.Range(5, 3).Select(Function(col) CStr(m.fgInputLog(1, col))))
                   ' Carried out at the cover cut-off (17:00) of today.
                   m.cmdAdvDisplay.PerformClick()
                   ' Before 17:00 the position column still reads 2; from 17:00 on the cover has
                   ' been carried out and it reads 5.
                   Assert.Equal(If(Now.Hour >= 17, "5", "2"), CStr(m.fgMiniPositions(2, 6)))
               End Sub)
    End Sub

    <Fact>
    Public Sub SettingsSavedOnTheSettingsTabHoldAtTheNextStart()
        ' A first start: no CONFIG folder beside the program.
        Directory.Delete(config, True)
        Dim m = LogIn()
        UI.Run(Sub()
                   m.sstMisc.SelectedIndex = 6
                   m.fgSetAC(1, 0) = "BOSS" : m.fgSetAC(1, 1) = "I2223" : m.fgSetAC(1, 2) = "91234568"
                   m.fgSetAC(2, 1) = "I2222"
                   ' Row 3's account is emptied, and only the two rows still holding an account
                   ' reach the order-entry list, in grid order.
                   m.fgSetAC(3, 1) = Nothing
               End Sub)
        Assert.Equal({LangStr(60)}, Press(m.cmdSetACOK))
        UI.Run(Sub()
                   Assert.Equal({"I2223", "I2222"}, m.cboEOAcct.Items.Cast(Of String))
                   ' Each bad value below is put right before the next save, so every save meets
                   ' exactly one.
                   m.txtSetEODfQty.Text = "0"
               End Sub)
        Assert.Equal({LangStr(61)}, Press(m.cmdSetEOOK))
        UI.Run(Sub()
                   m.txtSetEODfQty.Text = "5"
                   m.txtSetEOMDfQty.Text = "999"
               End Sub)
        Assert.Equal({String.Format(LangStr(459), contractLimitMgn)}, Press(m.cmdSetEOOK))
        UI.Run(Sub()
                   m.txtSetEOMDfQty.Text = "20"
                   ' Clicking the box through OnClick makes the deviation text editable; a
                   ' negative value is then refused.
                   Raise(m.chkIPWarn, "OnClick", EventArgs.Empty)
                   Assert.False(m.txtIPDevWarn.ReadOnly)
                   m.txtIPDevWarn.Text = "-1"
               End Sub)
        Assert.Equal({LangStr(63)}, Press(m.cmdSetEOOK))
        UI.Run(Sub()
                   m.txtIPDevWarn.Text = "0.5"
                   Raise(m.chkPerWarn, "OnClick", EventArgs.Empty)
                   m.txtPerWarn.Text = "10"
                   m.chkSetEODnPop.Checked = True
               End Sub)
        Assert.Equal({LangStr(64)}, Press(m.cmdSetEOOK))
        ' The saved maximum is also stored on the server, in DEMO's user row.
        Assert.Equal("20", server.Data.Users("DEMO").Row("maxcontract"))
        UI.Answer = DialogResult.Yes
        Assert.Equal({LangStr(475), LangStr(476)}, Press(m.cmdResetLayout))
        UI.Answer = DialogResult.OK
        Assert.Equal("", File.ReadAllText(Path.Combine(config, "layoutSetting.txt")).Trim())

        m = Restart()
        UI.Run(Sub()
                   m.sstMisc.SelectedIndex = 6
                   Assert.Equal({"BOSS", "I2223", "91234568"}, Enumerable.Range(0, 3).Select(Function(c) CStr(m.fgSetAC(1, c))))
                   Assert.Equal({"I2223", "I2222"}, m.cboAdvAcct.Items.Cast(Of String))
                   ' After the restart the deviation is shown with two decimals, and the plus and
                   ' minus buttons carry the default quantity of 5.
                   Assert.Equal({"5", "20", "0.50", "10"}, {m.txtSetEODfQty.Text, m.txtSetEOMDfQty.Text, m.txtIPDevWarn.Text, m.txtPerWarn.Text})
                   Assert.Equal({"+ 5", "- 5"}, {m.cmdEOQtyP.Text, m.cmdEOQtyM.Text})
                   Assert.Equal({True, True, True, False}, {m.chkIPWarn.Checked, m.chkPerWarn.Checked, m.chkSetEODnPop.Checked, m.txtIPDevWarn.ReadOnly})
                   ' A second click on the box turns it off and makes the text read-only again.
                   Raise(m.chkIPWarn, "OnClick", EventArgs.Empty)
                   Assert.True(m.txtIPDevWarn.ReadOnly)
                   m.txtPerWarn.Text = "2.5"
               End Sub)
        ' A part of a percent is shown as it was saved, so saving again keeps it.
        Assert.Equal({LangStr(64)}, Press(m.cmdSetEOOK))
        m = Restart()
        Assert.Equal("2.5", UI.Run(Function() m.txtPerWarn.Text))
    End Sub

    <Fact>
    Public Sub ExpiredSessionIsResumedFromTheNextCallAndTheMessageTabShowsTheAgreement()
        Dim m = LogIn()
        UI.Run(Sub()
                   Assert.StartsWith("Client Agreement", m.txtAgreement.Text)
                   m.sstMisc.SelectedIndex = 6
                   Raise(m.panel_serverAddress, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 2, 2, 0))
                   Assert.True(m.lblWebservices.Visible And m.lblOPTADVIP.Visible)
               End Sub)
        ' Zero session minutes lets the session expire, so the next call needs resuming.
        server.Data.SessionMinutes = 0
        Dim resumed = False
        ' The only dialog expected is the resume form; its handler puts the session length back to
        ' 20 before typing the password, so the resumed session does not expire at once.
        UI.OnDialog = Sub(f) f.BeginInvoke(Sub()
                                               Dim r = CType(f, frmResume)
                                               server.Data.SessionMinutes = 20
                                               r.txtPwd.Text = "demo123"
                                               r.cmdOK.PerformClick()
                                               resumed = True
                                           End Sub)
        ' The status starts as TIMEOUT, so the wait below is met only once a call after the resume
        ' has set it to T.
        webServiceStatus = "TIMEOUT"
        ' The private tab-click handler is invoked by reflection to make the next call after the
        ' expiry.
        UI.Run(Sub() GetType(frmMain).GetMethod("sstOrder_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, {m.sstOrder, EventArgs.Empty}))
        Assert.True(UI.WaitFor(Function() resumed AndAlso webServiceStatus = "T"))
        Assert.Equal("T", rmOATS.ExtendSession())
    End Sub
End Class

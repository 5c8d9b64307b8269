Imports C1.Win.C1FlexGrid

''' <summary>
''' The Mkt Data, P/L, Chart and News jobs of frmMain against the server stand-in: the option chain and
''' its display modes, the chosen option's quotes, the chain lists and the tab's dialogs, positions,
''' balances and the margin-call report; then the P/L, volatility and yield rules they rest on.
''' </summary>
Public Class MarketTests
    Implements IDisposable

    Private ReadOnly s As Server.TradingServer
    Private m As OATS.frmMain

    ''' <summary>DEMO logged in through the login form, the agreement and the messages: the main window.</summary>
    Public Sub New()
        s = StartServer()
        File.WriteAllText(Path.Combine(Application.StartupPath, "config.txt"), "GUIDANCE_ADDRESS=http://127.0.0.1:" & s.Port & "/ats/oatsip.asp" & vbLf)
        OATS.modSetting.languageChosen = 0
        OATS.InitLangStr()
        FreshProgram()
        UI.Run(Sub()
                   OATS.rmOATS = Nothing
                   OATS.fLogin.Dispose()
                   OATS.fLogin.Show()
                   OATS.fLogin.txtLogin.Text = "DEMO"
                   OATS.fLogin.txtPwd.Text = "demo123"
                   OATS.fLogin.cmdLogin.PerformClick()
                   Application.OpenForms.OfType(Of OATS.frmAgreement).Last(Function(f) f.Visible).cmdAgree.PerformClick()
                   OATS.fMsg.cmdOK.PerformClick()
                   OATS.fMsg.Hide()
               End Sub)
        m = OATS.fMain
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        UI.Answer = DialogResult.Yes
        UI.Run(Sub() m.Close())
        UI.Answer = DialogResult.OK
        s.Stop()
        Directory.Delete(s.Data.Folder, True)
        FreshProgram()
    End Sub

    ''' <summary>The session globals as a fresh program has them: no stocks, contracts or messages, no window closing.</summary>
    Private Shared Sub FreshProgram()
        OATS.tradeStock = New OATS.clsStock
        OATS.tradeContracts = New OATS.clsContract
        OATS.BCMsg.Clear()
        OATS.isFormClosing = False
    End Sub

    ''' <summary>Clicks a control: its Click event, as the mouse raises it.</summary>
    Private Shared Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Function Open(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).SingleOrDefault()
    End Function

    ''' <summary>One tick of frmMain's refresh timer.</summary>
    Private Sub Tick()
        GetType(OATS.frmMain).GetMethod("timerRefresh_Elapsed", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, {Nothing, Nothing})
    End Sub

    ''' <summary>Clicks a grid's cell with the mouse: moves there, presses, releases, clicks.</summary>
    Private Shared Sub ClickCell(g As C1FlexGrid, row As Integer, col As Integer)
        Dim x = Enumerable.Range(0, col).Sum(Function(c) g.Cols(c).Width) + 2
        Dim y = Enumerable.Range(0, row).Sum(Function(r) g.Rows(r).Height) + 2
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
        For Each name In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {e})
        Next
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {EventArgs.Empty})
    End Sub

    ''' <summary>The style each cell is drawn with, as OwnerDrawCell leaves it.</summary>
    Private Shared Function DrawnStyles(g As C1FlexGrid) As Dictionary(Of Point, CellStyle)
        Dim styles As New Dictionary(Of Point, CellStyle)
        Dim record = Sub(sender As Object, e As OwnerDrawCellEventArgs) styles(New Point(e.Col, e.Row)) = e.Style
        AddHandler g.OwnerDrawCell, record
        Using b As New Bitmap(g.Width, g.Height)
            g.DrawToBitmap(b, New Rectangle(0, 0, g.Width, g.Height))
        End Using
        RemoveHandler g.OwnerDrawCell, record
        Return styles
    End Function

    Private Function Rows(col As Integer) As String()
        Return UI.Run(Function() Enumerable.Range(2, m.fgMDPGrid.Rows.Count - 2).Select(Function(r) CStr(m.fgMDPGrid(r, col))).ToArray())
    End Function

    <Fact>
    Public Sub ChoosingStockAndMonthFillsTheChainWithTheFeedsPricesInTheModesColours()
        ' DRT by the mouse: its one month (January) and its chain.
        UI.Run(Sub() m.cboMDSC.SelectedIndex = OATS.tradeStock.sList.IndexOf(OATS.tradeStock.getCodeItem("DRT")))
        Assert.Equal({"JAN 2027"}, UI.Run(Function() m.cboOptSel.Items.Cast(Of String).ToArray()))
        Assert.Equal({"DRT380.00A7"}, Rows(13))
        ' HBK by typing its code: the chain waits for Enter.
        Dim key = Sub(c As Char) UI.Run(Sub() GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m.cboMDSC, {New KeyPressEventArgs(c)}))
        key("h"c)
        Assert.Equal({"FEB 2027", "DRT380.00A7"}, UI.Run(Function() {CStr(m.cboOptSel.Items(0)), CStr(m.fgMDPGrid(2, 13))}))
        key(ControlChars.Cr)
        Assert.Equal({"HBK55.00B7", "HBK57.50B7", "HBK60.00B7", "HBK62.50B7", "HBK65.00B7", "HBK67.50B7"}, Rows(13))
        Assert.Equal("HBK60.00N7", Rows(14)(2))
        Assert.Equal("Harbour Bank (HBK)", UI.Run(Function() m.lblMDStockName.Text))

        ' The feed's prices reach the chain on the timer.
        Assert.True(UI.WaitFor(Function()
                                   Tick()
                                   Return CStr(m.fgMDPGrid(4, 3)) = "2.13" AndAlso CStr(m.fgMDPGrid(4, 8)) = "0.56"
                               End Function))
        Assert.Equal({"2.13", "2.15", "0.56", "0.58"}, UI.Run(Function() {3, 4, 8, 9}.Select(Function(c) CStr(m.fgMDPGrid(4, c))).ToArray()))

        ' Price mode: bids red, asks blue; in-the-money mode: against the stock's nominal 61.25.
        UI.Run(Sub()
                   Dim st = DrawnStyles(m.fgMDPGrid)
                   Assert.Same(m.fgMDPGrid.Styles("Bid"), st(New Point(3, 2)))
                   Assert.Same(m.fgMDPGrid.Styles("Ask"), st(New Point(9, 2)))
                   Assert.Same(m.fgMDPGrid.Styles("Contract"), st(New Point(6, 2)))
                   m.cboPrRiskSel.SelectedIndex = 2
                   st = DrawnStyles(m.fgMDPGrid)
                   Assert.Same(m.fgMDPGrid.Styles("InMoneyRowBid"), st(New Point(3, 4)))
                   Assert.Same(m.fgMDPGrid.Styles("OutMoneyRowBid"), st(New Point(8, 4)))
                   Assert.Same(m.fgMDPGrid.Styles("OutMoneyRowAsk"), st(New Point(4, 5)))
                   Assert.Same(m.fgMDPGrid.Styles("InMoneyRowOther"), st(New Point(11, 5)))
               End Sub)

        ' The put's bid of the 60 strike: the option, its price, its quotes; its side of the row marked.
        UI.Run(Sub() ClickCell(m.fgMDPGrid, 4, 8))
        UI.Run(Sub()
                   Assert.Equal({"HBK60.00N7", "HBK60.00N7", "0.56"}, {m.ViewingOption, m.txtEOID.Text, m.txtEOPrice.Text})
                   Dim st = DrawnStyles(m.fgMDPGrid)
                   Assert.Same(m.fgMDPGrid.Styles("CRowBid"), st(New Point(8, 4)))
                   Assert.Same(m.fgMDPGrid.Styles("InMoneyRowBid"), st(New Point(3, 4)))
               End Sub)
        Assert.True(UI.WaitFor(Function() CStr(m.fg5BA(1, 4)) = "0.56"))
        Dim days = (New Date(2027, 2, 25) - Today).Days
        UI.Run(Sub()
                   Assert.Equal({"0.52", "0.56", "0.58", "0.62"}, {m.fg5BA(1, 0), m.fg5BA(1, 4), m.fg5BA(1, 5), m.fg5BA(1, 9)})
                   Assert.Equal({"0.67", "0.57"}, {m.fgPrice(1, 0), m.fgPrice(1, 4)})
                   Assert.Equal(Format(100 * 0.56 / (60 - 0.56) * 365 / days, "#0.0") & "%", m.fgYieldBA(0, 0))
                   Assert.Equal({"5", "61.25", "60.90"}, {CStr(m.fgMDPStock(1, 0)), m.fgMDPStock(1, 1), m.fgMDPStock(1, 3)})
                   ' A click on a quote takes its price; the volume column takes the last.
                   ClickCell(m.fg5BA, 1, 5)
                   Assert.Equal("0.58", m.txtEOPrice.Text)
                   ClickCell(m.fgPrice, 1, 5)
                   Assert.Equal("0.57", m.txtEOPrice.Text)
               End Sub)
        Assert.Equal({OATS.LangStr(470)}, UI.MessagesDuring(Sub() Click(m.cmdYieldInfo)))

        ' One strike either side of the centre typed in; a range over 20 is cut to 20.
        Dim typed = Sub(c As Control, text As String)
                        c.Text = text
                        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyPressEventArgs(ControlChars.Cr)})
                    End Sub
        UI.Run(Sub()
                   typed(m.cboCenPrice, "60")
                   typed(m.txtCenStrikeNo, "1")
               End Sub)
        Assert.Equal({"HBK57.50B7", "HBK60.00B7", "HBK62.50B7"}, Rows(13))
        Assert.Equal({OATS.LangStr(387)}, UI.MessagesDuring(Sub() typed(m.txtCenStrikeNo, "25")))
        Assert.Equal(6, Rows(13).Length)
    End Sub

    ''' <summary>fgMDAV's column of each header (the user may have moved them).</summary>
    Private Function ColOrder() As ArrayList
        Return GetType(OATS.frmMain).GetField("fgMDAVColOrder", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(m)
    End Function

    ''' <summary>A position row of fgMDAV by its contract: the columns' texts in header order.</summary>
    Private Function Position(contract As String) As String()
        Return UI.Run(Function()
                          Dim order = ColOrder()
                          Dim row = Enumerable.Range(1, m.fgMDAV.Rows.Count - 1).FirstOrDefault(Function(r) CStr(m.fgMDAV(r, order(1))) = contract)
                          If row = 0 Then Return Nothing
                          Return Enumerable.Range(0, 16).Select(Function(c) CStr(m.fgMDAV(row, order(c)))).ToArray()
                      End Function)
    End Function

    <Fact>
    Public Sub PLTabShowsThePositionsAndBalanceThatTheFillsMadeAndNothingForAnAccountWithout()
        ' Today: 3 HBK 62.50 calls bought at the ask 0.85, 2 HBK 65.00 calls sold at the bid 0.25 (a lot is 400 shares).
        Assert.True(OATS.wInputOrder("I2222", "HBK62.50B7", 1, 0.85, 3, "AE01", 1, "DEMO", "demo123", 1, False, 0))
        Assert.True(OATS.wInputOrder("I2222", "HBK65.00B7", 0, 0.25, 2, "AE01", 1, "DEMO", "demo123", 1, False, 0))
        Assert.True(UI.WaitFor(Function() s.Data.Accounts("I2222").Fills.Count = 2))
        ' The market moves: the 62.50 calls trade at 0.95.
        s.Feed.SetFields("\RealTime\HKFEFeed\HBK62.50B7", New Dictionary(Of String, String) From {{"P11", "0.95"}})
        UI.Run(Sub()
                   m.cboMDAVAcct.Text = "I2222"
                   Click(m.cmdMDAVCng)
               End Sub)
        Assert.True(UI.WaitFor(Function() Position("HBK62.50B7") IsNot Nothing))
        ' Stock, contract, month, C/P, bought, sold, net, last, settlement, long value, short value, margin, covered, average buy, average sell, P/L.
        Assert.Equal({"5", "HBK62.50B7", "2027-02", OATS.LangStr(106), "3", "0", "3", "0.95", "0.72", "1,140.00", "", "0.00", "0", "0.850", "0.000", "120.00"}, Position("HBK62.50B7"))
        ' Short: its value and its margin ((settlement 0.21 + 15% of the close 60.90 less 4.10 out of the money) × 400 a contract).
        Assert.Equal({"0", "2", "-2", "", "-200.00", "4,196.00"}, Position("HBK65.00B7").Skip(4).Take(3).Concat(Position("HBK65.00B7").Skip(9).Take(3)))
        ' Brought forward: 5 short DRT 380 calls, 2 of them covered.
        Assert.Equal({"0", "5", "-5", "2"}, Position("DRT380.00A7").Skip(4).Take(3).Concat({Position("DRT380.00A7")(12)}))
        UI.Run(Sub()
                   ' Cash DR/CR: 200 received less 1,020 paid; the balance brought forward.
                   Assert.Equal({"-820.00", "500,000.00"}, {m.fgMDEqt2(1, 1), m.fgMDEqt2(1, 2)})
                   ' P/L (DT): that cash and what today's positions are worth (1,140 long, 200 short).
                   Assert.Equal("120", m.fgMDPL2(1, 5))

                   ' Day trades only.
                   m.chkDT.Checked = True
                   Assert.Equal({"HBK62.50B7", "HBK65.00B7"}, Enumerable.Range(1, m.fgMDAV.Rows.Count - 1).Select(Function(r) CStr(m.fgMDAV(r, ColOrder()(1)))))

                   ' A position's row: its contract, and with closable-quantity fill on, what can be closed.
                   OATS.SetQty = True
                   ClickCell(m.fgMDAV, 2, 1)
                   Assert.Equal({"HBK65.00B7", "HBK65.00B7", "2"}, {m.txt5BAID.Text, m.txtEOID.Text, m.txtEOQty.Text})
                   ClickCell(m.fgMDAV, 1, 1)
                   Assert.Equal("3", m.txtEOQty.Text)

                   Click(m.cmdMDAVPrint)
                   Dim p = Open(Of OATS.frmPrint)()
                   Assert.Same(m.fgMDAV, p.fg)
                   Assert.Equal(OATS.LangStr(291), p.docTitle)
                   p.Close()
                   m.chkDT.Checked = False
               End Sub)

        ' Previous Net Amt.: the positions brought forward at their last price (3 short DRT 380 puts at 7.55, a lot is 100 shares).
        UI.Run(Sub()
                   m.cboMDAVAcct.Text = "I2223"
                   Click(m.cmdMDAVCng)
               End Sub)
        Assert.True(UI.WaitFor(Function() m.fgMDPL2(1, 3) = "-2,265.00"))

        ' An account with no position: an empty list and no message.
        Assert.Empty(UI.MessagesDuring(Sub()
                                           m.cboMDAVAcct.Text = "I2224"
                                           Click(m.cmdMDAVCng)
                                       End Sub))
        Assert.True(UI.WaitFor(Function() m.fgMDAV.Rows.Count = 1 AndAlso m.fgMDEqt2(1, 2) = "300,000.00" AndAlso m.fgMDPL2(1, 3) = "0.00"))
    End Sub

    <Fact>
    Public Sub MarginCallReportListsTheAccountsFiguresFiltersThemAndExportsThem()
        UI.Run(Sub() Click(m.cmdRTMarRpt))
        UI.Run(Sub()
                   Dim r = Open(Of OATS.frmMarginCallRpt)()
                   Dim items = r.lvMarginCall.Items.Cast(Of ListViewItem).ToList()
                   Assert.Equal({"I2222", "I2223", "I2224"}, items.Select(Function(i) i.Text))
                   ' Account, AE, name, cash, equity, stock value, IM, MM, available, TCash/MM, remark.
                   Dim demo = items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(i) i.Text).ToArray()
                   Assert.Equal({"I2222", "AE01", "Chan Tai Man", "500000"}, demo.Take(4))
                   Assert.Equal(Math.Round(CDec(demo(3)) / CDec(demo(7)), 3), CDec(demo(9)))
                   Assert.Equal({"0", "0", "300000", "0.000", ""}, items(2).SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(6).Select(Function(i) i.Text))
                   r.equityTb.Text = "400000"
                   r.eqCb.Checked = True
                   Assert.Equal({"I2223", "I2224"}, r.lvMarginCall.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
               End Sub)
        ' Export: the shown rows, quoted, into the file named in the save dialog.
        Dim csv = Path.Combine(s.Data.Folder, "calls.csv")
        UI.OnDialog = Sub(d)
                          d.BeginInvoke(Sub()
                                            Dim all As New List(Of Control)
                                            Dim walk As Action(Of Control) = Sub(c)
                                                                                all.Add(c)
                                                                                For Each x As Control In c.Controls
                                                                                    walk(x)
                                                                                Next
                                                                            End Sub
                                            walk(d)
                                            all.Last(Function(c) c.GetType() Is GetType(ComboBox)).Text = csv
                                            all.OfType(Of Button).First(Function(c) c.Text = "Save").PerformClick()
                                        End Sub)
                      End Sub
        UI.Run(Sub() Open(Of OATS.frmMarginCallRpt)().exportBtn.PerformClick())
        UI.OnDialog = Nothing
        Dim lines = File.ReadAllLines(csv)
        Assert.Equal({"""I2223""", """I2224"""}, lines.Select(Function(l) l.Split(","c)(0)))
        Assert.Equal(11, lines(1).Split(","c).Length)
        UI.Run(Sub() Open(Of OATS.frmMarginCallRpt)().Close())
    End Sub
    <Fact>
    Public Sub DefaultAndUserDefinedChainsShowTheirListsAndTheServerKeepsTheUsers()
        UI.Run(Sub() Click(m.cmdMDMDDft))
        Assert.Equal(OATS.defaultContract.Cast(Of String).Where(Function(c, i) i Mod 2 = 0), Rows(13))
        Assert.Equal(OATS.LangStr(39), UI.Run(Function() m.lblMDMDShow.Text))

        ' List 2: the HBK 60 pair added in the dialog (all HBK calls listed), confirmed.
        UI.Run(Sub()
                   Click(m.cmdMDMDStUs2)
                   Assert.False(m.cmdMDMDStUsr.Enabled)
                   Dim u = Open(Of OATS.frmUserDefineCon)()
                   Assert.Equal("HBK60.00", u.fgSearchList(3, 0))
                   ClickCell(u.fgSearchList, 3, 0)
                   u.cmdConfirm.PerformClick()
               End Sub)
        Assert.Equal({"HBK60.00B7"}, Rows(13))
        Assert.Equal({"HBK60.00N7"}, Rows(14))
        UI.Run(Sub()
                   Assert.Equal(OATS.LangStr(41) & "2", m.lblMDMDShow.Text)
                   Assert.True(m.cmdMDMDStUsr.Enabled)
               End Sub)
        Assert.Equal("~%~HBK60.00B7 / HBK60.00N7~%~", OATS.rmOATS.GetDefinedGroup("DEMO"))

        ' List 1 is empty; list 2 shows again.
        UI.Run(Sub() Click(m.cmdMDMDUsr))
        Assert.Empty(Rows(13))
        UI.Run(Sub() Click(m.cmdMDMDUs2))
        Assert.Equal({"HBK60.00B7"}, Rows(13))
        UI.Run(Sub() Click(m.cmdMDMDUs3))
        Assert.Equal(OATS.LangStr(41) & "3", UI.Run(Function() m.lblMDMDShow.Text))
    End Sub

    <Fact>
    Public Sub TabButtonsOpenTheMonthCodesDividendDatesAndChartAndRefreshTheDelayedStock()
        UI.Run(Sub()
                   ' The month codes, from the Mkt Data tab and from Settings.
                   For Each b In {m.cmdMDMonTab, m.cmdMonthCode}
                       Click(b)
                       Dim mc = Open(Of OATS.frmMonthCode)()
                       Assert.Equal({"C", "O", "H"}, {mc.fgMonthCode(3, 1), mc.fgMonthCode(3, 2), mc.fgMonthCode(3, 3)})
                       mc.Close()
                   Next
                   ' The stocks' dividend dates.
                   Click(m.cmdMDMDDivDate)
                   Dim dd = Open(Of OATS.frmDivDate)()
                   Assert.Equal({"700", "DRT", "Dragon Tech", "15-Jan-2027"}, Enumerable.Range(0, 4).Select(Function(c) CStr(dd.fgDivDate(2, c))))
                   dd.Close()
                   ' The viewed stock's chart; the Chart and News tabs' pages.
                   Click(m.cmdChart)
                   Assert.StartsWith("http://www.chartvendor.example/", Open(Of OATS.frmChart)().AxWebBrowser.Text)
                   Open(Of OATS.frmChart)().Close()
                   Assert.Equal("http://www.quoteservice.example/Meta_oats/MSOtest.asp?code=1", m.AxWebBrowser2.Text)
                   Assert.EndsWith("method=OATS&Lang=EN", m.AxWebBrowser3.Text)
               End Sub)

        ' The delayed snapshot: the server's HBK moved with no feed update; Refresh fetches it.
        SyncLock s.Data
            s.Data.Tables("stocks").Find("5")("P5") = "62.40"
        End SyncLock
        UI.Run(Sub()
                   Assert.Equal("HBK", m.ViewingStock)
                   Click(m.cmdDelayShow)
                   Tick()
                   Assert.Equal("62.40", m.fgMDPStock(1, 1))
               End Sub)
    End Sub

    <Fact>
    Public Sub RiskAndYieldModesComputeVolatilityDeltaAndYieldFromTheQuotes()
        Assert.True(UI.WaitFor(Function()
                                   Tick()
                                   Return CStr(m.fgMDPGrid(4, 3)) = "2.13" AndAlso CStr(m.fgMDPGrid(4, 8)) = "0.56"
                               End Function))
        ' A put with no bid: no volatility for it.
        s.Feed.SetFields("\RealTime\HKFEFeed\HBK55.00N7", New Dictionary(Of String, String) From {{"P400", "0"}})
        Assert.True(UI.WaitFor(Function() OATS.tradeContracts.getContractByString("HBK55.00N7").B_P1 = 0))
        UI.Run(Sub()
                   m.cboPrRiskSel.SelectedIndex = 1
                   Tick()
                   ' The 60 strike against the stock's mid 61.225: call delta above one half, put delta between -½ and 0, volatilities alike.
                   Dim callDelta = CDbl(m.fgMDPGrid(4, 0)), callVol = CDbl(m.fgMDPGrid(4, 1))
                   Dim putVol = CDbl(m.fgMDPGrid(4, 11)), putDelta = CDbl(m.fgMDPGrid(4, 12))
                   Assert.InRange(callDelta, 0.5, 1)
                   Assert.InRange(putDelta, -0.5, 0)
                   Assert.InRange(callVol, 5, 30)
                   Assert.InRange(putVol, callVol - 5, callVol + 5)
                   Assert.Equal({"", ""}, {m.fgMDPGrid(2, 11), m.fgMDPGrid(2, 12)})
                   Assert.NotEqual("", m.fgMDPGrid(2, 1))

                   ' Covered yield: the mid price over the strike less it, a year over the days to expiry.
                   m.cboPrRiskSel.SelectedIndex = 4
                   Tick()
                   Dim days = (New Date(2027, 2, 25) - Today).Days
                   Assert.Equal({"", Format(100 * 2.14 / (60 - 2.14) * 365 / days, "#0.0")}, {m.fgMDPGrid(4, 0), m.fgMDPGrid(4, 1)})
                   Assert.Equal(Format(100 * 0.57 / (60 - 0.57) * 365 / days, "#0.0"), m.fgMDPGrid(4, 11))
               End Sub)

        ' The P/L chart's rule at an underlying price: intrinsic value less premium, a short position's sign flipped.
        Assert.Equal(-14.0, New OATS.ContractInfo("HBK100.00A7", -2, 3, 100, "Call").CalPL(110))
        Assert.Equal(6.0, New OATS.ContractInfo("HBK100.00A7", -2, 3, 100, "Call").CalPL(90))
        Assert.Equal(8.0, New OATS.ContractInfo("HBK90.00M7", 1, 2, 90, "Put").CalPL(80))
        Assert.Equal(-2.0, New OATS.ContractInfo("HBK90.00M7", 1, 2, 90, "Put").CalPL(95))
    End Sub
End Class

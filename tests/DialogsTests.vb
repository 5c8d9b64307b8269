''' <summary>The dialogs frmMain opens, each through the frmMain code that opens it and takes its result.</summary>
Public Class DialogsTests
    ''' <summary>
    ''' Resets the shared state each test reads: the language, two accounts in acctList (only I2223
    ''' also in uAcctCollection, tagged "BOSS"), and the stock DRT with three contracts. The stock
    ''' and contracts are added only when missing, so calling this in every test adds no duplicates.
    ''' </summary>
    Private Shared Sub Session()
        OATS.modSetting.languageChosen = 0
        OATS.InitLangStr()
        OATS.acctList.Clear()
        OATS.acctList("I2222") = New OATS.clsAccount("I2222", "A", "F", "Chan Tai Man", "AE01", 500000, "91234567", "F")
        OATS.acctList("I2223") = New OATS.clsAccount("I2223", "S", "F", "Chan Siu Ming", "AE01", 250000, "91234568", "T")
        OATS.uAcctCollection.Clear()
        OATS.uAcctCollection.Add(New OATS.clsAccount("I2223", "BOSS", ""), "I2223")
        ' A Date left at its default value, passed as the stock's dividend date.
        Dim noDividend As Date
        If OATS.tradeStock.getCodeItem("DRT") Is Nothing Then OATS.tradeStock.addStock(700, "Dragon Tech", "DRT", 377, 100, noDividend, False)
        For Each code In {"DRT380.00A7", "DRT380.00M7", "DRT400.00M7"}
            If OATS.tradeContracts.getContractByString(code) Is Nothing Then OATS.tradeContracts.addContract(code, 9.85, 0, 0, 0, 0)
        Next
    End Sub

    ''' <summary>Points rmOATS at the server stand-in, signed in as the user.</summary>
    Private Shared Sub Connect(s As Server.TradingServer, Optional user As String = "DEMO", Optional pwd As String = "demo123")
        ' The cookie container keeps the session cookie the server sets on the first call, so
        ' later calls from rmOATS reach the same session and its login; without it every call
        ' would open a new, signed-out session.
        OATS.rmOATS = New OATS.WebServ.RM With {.Url = "http://127.0.0.1:" & s.Port & "/RM_OATS/RM.asmx", .CookieContainer = New Net.CookieContainer}
        OATS.LoginAcct = user
        OATS.LoginPwd = pwd
        ' A reply ending in "P" means signed in with a password that has not expired; a 2FA user
        ' or an expired password would fail this check.
        Assert.EndsWith("P", OATS.rmOATS.CheckLogin_2FA(user, pwd, "PC"))
    End Sub

    ''' <summary>Runs a form's event handler as its control's event would.</summary>
    Private Shared Sub Raise(f As Form, handler As String)
        ' Passes Nothing as the sender and EventArgs.Empty; the handler must be a non-public
        ' instance method, and a misspelt name makes GetMethod give Nothing and the Invoke throw.
        f.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
    End Sub

    Private Shared Function Open(Of T As Form)() As T
        ' Gives Nothing when no form of that type is open and throws when more than one is, so
        ' every use also checks that a dialog did not open twice.
        Return Application.OpenForms.OfType(Of T).SingleOrDefault()
    End Function

    <Fact>
    Public Sub AccountSearchHandsThePickToTheBoxOfItsButton()
        Session()
        Dim m As OATS.frmMain = UI.Run(Function() New OATS.frmMain)
        Try
            UI.Run(Sub() Raise(m, "cmdEOAcctS_Click"))
            ' With the first button's search open, the second search button is expected to show
            ' exactly one message, LangStr(415).
            Assert.Equal({OATS.LangStr(415)}, UI.MessagesDuring(Sub() Raise(m, "cmdMDAVAcctS_Click")))
            UI.Run(Sub()
                       Dim s = Open(Of OATS.frmSearchAcct)()
                       ' Row 0 is the header, so 3 rows are the two accounts of acctList.
                       Assert.Equal(3, s.fgSearchAcct.Rows.Count)
                       ' Only I2223 carries "BOSS" in uAcctCollection, so the lower-case search
                       ' text leaves it alone in row 1.
                       s.txtSearch.Text = "boss"
                       Assert.Equal({"I2223", "Chan Siu Ming", "AE01", "250,000.00", "91234568", "S", OATS.LangStr(418)}, Enumerable.Range(0, 7).Select(Function(c) CStr(s.fgSearchAcct(1, c))))
                       s.cmdOK.PerformClick()
                       ' The pick goes to the box of cmdEOAcctS, whose click opened this dialog,
                       ' and the name label gets the account's type letter in front.
                       Assert.Equal("I2223", m.cboEOAcct.Text)
                       Assert.Equal("(S)Chan Siu Ming", m.lblAcctName2.Text)
                       Assert.Null(Open(Of OATS.frmSearchAcct)())
                   End Sub)
        Finally
            UI.Run(Sub() m.Dispose())
        End Try
    End Sub

    <Fact>
    Public Sub ContractSearchHandsThePickToTheBoxOfItsButton()
        Session()
        ' The commodity box is expected to list stocks in the order of sList, so this index
        ' selects DRT.
        Dim drt = OATS.tradeStock.sList.IndexOf(OATS.tradeStock.getCodeItem("DRT"))
        Dim m As OATS.frmMain = UI.Run(Function() New OATS.frmMain)
        Try
            UI.Run(Sub()
                       Raise(m, "cmdEOIDS_Click")
                       Dim s = Open(Of OATS.frmSearchCont)()
                       s.cboCommodity.SelectedIndex = drt
                       Assert.Equal({"DRT380.00A7", "DRT380.00M7", "DRT400.00M7"}, Enumerable.Range(1, s.fgSearchList.Rows.Count - 1).Select(Function(r) CStr(s.fgSearchList(r, 0))))
                       ' With month, call/put and strike set as well, one contract remains below
                       ' the header row.
                       s.cboMthYr.SelectedIndex = 1
                       s.cboCallPut.SelectedIndex = 2
                       s.txtStrike.Text = "40"
                       Assert.Equal(2, s.fgSearchList.Rows.Count)
                       Assert.Equal("Dragon Tech 400.00 JAN " & OATS.getYearFromTMY("7") & " PUT", s.fgSearchList(1, 1))
                       s.cmdOK.PerformClick()
                       ' The search opened from the entry-order button fills both the entry-order
                       ' box and txt5BAID.
                       Assert.Equal({"DRT400.00M7", "DRT400.00M7"}, {m.txtEOID.Text, m.txt5BAID.Text})

                       ' The stored-order search fills the stored-order box only.
                       Raise(m, "cmdSOOdContS_Click")
                       s = Open(Of OATS.frmSearchCont)()
                       s.cboCommodity.SelectedIndex = drt
                       s.cmdOK.PerformClick()
                       ' With only the commodity chosen, OK takes the first contract; txtEOID
                       ' keeps the pick of the earlier search.
                       Assert.Equal({"DRT380.00A7", "DRT400.00M7"}, {m.txtSOOdCont.Text, m.txtEOID.Text})
                   End Sub)
        Finally
            UI.Run(Sub() m.Dispose())
        End Try
    End Sub

    <Fact>
    Public Sub StoredOrderChangeAmendsAndRemovesTheOrderOfTheSelectedRow()
        Session()
        OATS.storedOrderList.Clear()
        ' Two orders of the same account, one with OBuySell 1 and one with 0, so amending one can
        ' be told apart from the other.
        OATS.storedOrderList.Add(New OATS.clsStoredOrder With {.Acct = "I2222", .OCont = "DRT380.00A7", .OPrice = 9.85, .OQty = 2, .OBuySell = 1, .OOC = 1})
        OATS.storedOrderList.Add(New OATS.clsStoredOrder With {.Acct = "I2222", .OCont = "DRT380.00M7", .OPrice = 7.6, .OQty = 1, .OBuySell = 0, .OOC = 1})
        Dim m As OATS.frmMain = UI.Run(Function() New OATS.frmMain)
        Dim f As OATS.frmSOChg = Nothing
        Try
            UI.Run(Sub()
                       ' fgSORef fills fgSO from storedOrderList; row 0 is the header, so row 2 is
                       ' the second order.
                       GetType(OATS.frmMain).GetMethod("fgSORef", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, Nothing)
                       m.fgSO.RowSel = 2
                       Raise(m, "cmdSOCdAmd_Click")
                       f = Open(Of OATS.frmSOChg)()
                       ' The dialog shows the selected order, its price with two decimals.
                       Assert.Equal({"I2222", "DRT380.00M7", "7.60", "1", OATS.LangStr(45)}, {f.txtAcct.Text, f.txtCont.Text, f.txtPrice.Text, f.txtQty.Text, f.cboBuySell.Text})
                       ' A zero price, which Amend is expected to refuse with the message
                       ' LangStr(9).
                       f.txtPrice.Text = "0"
                   End Sub)
            Assert.Equal({OATS.LangStr(9)}, UI.MessagesDuring(Sub() f.cmdAmend.PerformClick()))
            UI.Run(Sub()
                       f.txtPrice.Text = "7.8"
                       f.txtQty.Text = "3"
                       f.cboBuySell.SelectedIndex = 0
                       f.cmdAmend.PerformClick()
                       ' Row 2 shows the new price and quantity; column 4 is expected to be empty
                       ' after choosing the first buy/sell entry.
                       Assert.Equal({"7.80", "3", Nothing}, {m.fgSO(2, 2), CStr(m.fgSO(2, 3)), m.fgSO(2, 4)})
                       m.fgSO.RowSel = 1
                       Raise(m, "cmdSOCdAmd_Click")
                       f = Open(Of OATS.frmSOChg)()
                   End Sub)
            ' Set back to OK in the Finally block, so later tests start from the same value
            ' whatever fails here.
            UI.Answer = DialogResult.Yes
            Assert.Equal({OATS.LangStr(35)}, UI.MessagesDuring(Sub() f.cmdRemove.PerformClick()))
            UI.Run(Sub()
                       ' Remove took the first order, so the amended DRT380.00M7 is the one left,
                       ' and the grid holds the header and one row.
                       Assert.Equal("DRT380.00M7", OATS.storedOrderList(0).OCont)
                       Assert.Equal({1, 2}, {OATS.storedOrderList.Count, m.fgSO.Rows.Count})
                       ' Selects the last row for the tab's Remove button, which is raised through
                       ' Control.OnClick because PerformClick raises nothing while a button cannot
                       ' be selected, as on this form that is never shown.
                       m.fgSO.RowSel = 1
                   End Sub)
            ' The tab's Remove button.
            Assert.Equal({OATS.LangStr(35)}, UI.MessagesDuring(Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m.cmdSOCdRmv, {EventArgs.Empty})))
            ' Both the list and the grid are emptied; only the header row remains.
            Assert.Equal({0, 1}, UI.Run(Function() {OATS.storedOrderList.Count, m.fgSO.Rows.Count}))
        Finally
            UI.Answer = DialogResult.OK
            OATS.storedOrderList.Clear()
            UI.Run(Sub() m.Dispose())
        End Try
    End Sub

    <Fact>
    Public Sub SystemMessageFromTheOrderFeedPopsUpWithTheServersText()
        Session()
        Dim s = StartServer()
        Dim m As OATS.frmMain = UI.Run(Function() New OATS.frmMain)
        Try
            Connect(s)
            ' An order-feed record whose time field is 10:30:00, the time the popup shows below.
            Dim msg As New OATS.clsOrder("1|||10:30:00|0|0|0|0||MG||0|0|MG|||0|")
            Dim process = GetType(OATS.frmMain).GetMethod("processOrderSystemMessage", BindingFlags.NonPublic Or BindingFlags.Instance)
            UI.Run(Sub()
                       m.Show()
                       process.Invoke(m, {msg})
                   End Sub)
            ' The first announcement after the window opens is not shown.
            Assert.False(UI.WaitFor(Function() Open(Of OATS.frmSysMsg)() IsNot Nothing, 500))
            UI.Run(Sub() process.Invoke(m, {msg}))
            Assert.True(UI.WaitFor(Function() Open(Of OATS.frmSysMsg)() IsNot Nothing))
            UI.Run(Sub()
                       Dim f = Open(Of OATS.frmSysMsg)()
                       ' The record holds no text; it comes from the server, whose GetSystemMsg
                       ' looks a row up by order number in systemmsg.txt of its data folder.
                       Assert.Equal("The system will close for maintenance at 18:00 today.", f.txtMsg.Text)
                       Assert.Equal("Time : 10:30:00", f.lblTime.Text)
                       f.cmdOK.PerformClick()
                   End Sub)
        Finally
            UI.Run(Sub() m.Dispose())
            s.Stop()
            ' The server is stopped first, closing its listener, exchange and feed, before its
            ' data folder is deleted.
            Directory.Delete(s.Data.Folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub ResumeAsksForThePasswordUntilTheServerTakesIt()
        Session()
        Dim s = StartServer()
        Dim m As OATS.frmMain = UI.Run(Function() New OATS.frmMain)
        Try
            Connect(s)
            OATS.fMain = m
            ' A status other than "T", which the resume dialog is expected to set back to "T" once
            ' the server takes the password.
            OATS.webServiceStatus = "TIMEOUT"
            ' Typed outside the timer tick that finds the dialog, so that the message box it raises is answered.
            UI.OnDialog = Sub(f) f.BeginInvoke(Sub()
                                                   Dim r = CType(f, OATS.frmResume)
                                                   ' The wrong password is expected to give the message
                                                   ' LangStr(3) and leave the dialog open; the right
                                                   ' one should close it.
                                                   r.txtPwd.Text = "wrong"
                                                   r.cmdOK.PerformClick()
                                                   r.txtPwd.Text = "demo123"
                                                   r.cmdOK.PerformClick()
                                                   ' Closes the dialog if it is still open, so that a
                                                   ' failing login ends the test instead of leaving it
                                                   ' waiting.
                                                   If Not r.IsDisposed Then r.DialogResult = DialogResult.Abort
                                               End Sub)
            Assert.Equal({OATS.LangStr(3)}, UI.MessagesDuring(Sub()
                                                                   m.Show()
                                                                   m.ShowExtendForm()
                                                               End Sub))
            Assert.Equal("T", OATS.webServiceStatus)
        Finally
            UI.OnDialog = Nothing
            UI.Run(Sub() m.Dispose())
            s.Stop()
            Directory.Delete(s.Data.Folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub ApprovalApprovesOnTheServerAndTellsWhenTheOrderNoLongerWaits()
        Session()
        Dim s = StartServer()
        Dim m As OATS.frmMain = UI.Run(Function() New OATS.frmMain)
        Try
            ' A third account, used only by this test for the order that needs approval.
            OATS.acctList("I2224") = New OATS.clsAccount("I2224", "A", "F", "Ho Ka Wai", "AE01", 300000, "91234569", "F")
            Connect(s)
            ' Entered as DEMO, the order is expected to wait for approval, found below by its "PA"
            ' field.
            Assert.True(OATS.wInputOrder("I2224", "DRT380.00A7", 1, 9.8, 2, "AE01", 1, "DEMO", "demo123", 1, False, 0))
            ' A new proxy with a new cookie container, so the supervisor signs in on a session of
            ' its own.
            Connect(s, "SUPER1", "super789")
            ' Records are split on "~%~" and fields on "~:~"; Single fails unless exactly one
            ' record waits for approval.
            Dim rec = OATS.rmOATS.RecoverAllOrders_2("SUPER1").Split({"~%~"}, StringSplitOptions.None).Single(Function(r) r.Contains("~:~PA~:~"))
            Dim order As New OATS.clsOrder(rec.Split({"~:~"}, StringSplitOptions.None))
            Dim notified = GetType(OATS.frmMain).GetMethod("notifiedFromApproval", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim f As OATS.frmApproval = Nothing
            Dim open = Sub()
                           f = OATS.frmApproval.getInstance()
                           ' Binds the private notifiedFromApproval to m, so closing the form
                           ' calls back into frmMain.
                           f.whenThisFormClose = [Delegate].CreateDelegate(GetType(OATS.frmApproval.onFormConfirmationClose), m, notified)
                           ' New Double(10) holds 11 elements.
                           f.initForm(order, New Double(10) {}, "", "", -999, -999, "", "", False, -999, -999)
                           f.Show()
                       End Sub
            UI.Run(Sub()
                       open()
                       Assert.Equal({order.order_no, "DRT380.00A7", OATS.LangStr(44), "9.80", "2", OATS.LangStr(42)}, Enumerable.Range(0, 6).Select(Function(r) CStr(f.fgOrder(r, 1))))
                       Assert.Equal("Ho Ka Wai", "" & f.fgAcct(1, 1))
                   End Sub)
            Assert.Empty(UI.MessagesDuring(Sub() f.cmdApprove.PerformClick()))
            ' The server's order has left status "PANO" once Approve returns.
            Assert.NotEqual("PANO", s.Data.FindOrder(CLng(order.order_no)).Status)
            ' The log file sits in the program folder, named by the day's short name; its last
            ' line holds this approval.
            Assert.StartsWith("Approve, Successful, ", File.ReadAllLines(Path.Combine(Application.StartupPath, "ApproveLog_" & Format(Today, "ddd") & ".txt")).Last())
            ' Opens the form again on the same, now stale order, which the server no longer holds
            ' as waiting.
            UI.Run(open)
            Assert.Equal({"This order has already been processed by other parties."}, UI.MessagesDuring(Sub() f.cmdReject.PerformClick()))
        Finally
            UI.Run(Sub() m.Dispose())
            s.Stop()
            Directory.Delete(s.Data.Folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub MarginTableShowsTheServersMarginsAndHandsTheDoubleClickedContractToTheQuoteBox()
        Session()
        Dim drt = OATS.tradeStock.sList.IndexOf(OATS.tradeStock.getCodeItem("DRT"))
        Dim s = StartServer()
        Dim m As OATS.frmMain = UI.Run(Function() New OATS.frmMain)
        Try
            Connect(s)
            UI.Run(Sub()
                       Raise(m, "cmdMDShowTab_Click")
                       Dim f = Open(Of OATS.frmMarginTable)()
                       f.cboCommodity.SelectedIndex = drt
                       Assert.Equal({"DRT380.00A7", "DRT380.00M7"}, {f.fgMargin(1, 0), f.fgMargin(2, 0)})
                       ' Settlement price plus 15% of the previous close (377) less the 3 out of the money, a lot of 100.
                       Assert.Equal({"9.85", "9.90", "6,340.00"}, {f.fgMargin(1, 1), f.fgMargin(1, 3), f.fgMargin(1, 4)})
                       ' Column 2 is only checked for its sign and range: positive and below 1 for
                       ' the first contract, negative and above -1 for the second.
                       Assert.InRange(CDbl(f.fgMargin(1, 2)), 0.01, 0.99)
                       Assert.InRange(CDbl(f.fgMargin(2, 2)), -0.99, -0.01)
                       ' With only one of call or put chosen, one contract is left below the
                       ' header.
                       f.cboCallPut.SelectedIndex = 2
                       Assert.Equal(2, f.fgMargin.Rows.Count)
                       f.fgMargin.RowSel = 1
                       Raise(f, "fgMargin_Click")
                       f.txtQty.Text = "3"
                       ' 6,415.00 per lot times the quantity 3 gives 19,245.00.
                       Assert.Equal({"DRT380.00M7", "6,415.00", "19,245.00"}, {f.txtCont.Text, f.lblMarginValue.Text, f.lblTotalValue.Text})
                       Raise(f, "fgMargin_DoubleClick")
                       ' The double-clicked contract goes to the quote box of frmMain.
                       Assert.Equal("DRT380.00M7", m.txt5BAID.Text)
                       f.Close()
                   End Sub)
        Finally
            UI.Run(Sub() m.Dispose())
            s.Stop()
            Directory.Delete(s.Data.Folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub PLChartAddsTheViewedContractAndDrawsThePLOfTheNetPositions()
        Session()
        Dim m As OATS.frmMain = UI.Run(Function() New OATS.frmMain)
        Try
            UI.Run(Sub()
                       m.ViewingOption = "DRT380.00A7"
                       Raise(m, "cmdAddCont_Click")
                       Dim f = Open(Of OATS.frmPLExcelChart)()
                       ' Row 1 holds the contract being viewed when the button was pressed.
                       Assert.Equal({"DRT380.00A7", OATS.LangStr(19), "100", "0", "0", "0", "0"}, Enumerable.Range(0, 7).Select(Function(c) CStr(f.fgStoredContracts(1, c))))
                       f.numQuantity.Text = "2"
                       f.cmdAddCont.PerformClick()
                       f.txtContractCode.Text = "DRT380.00M7"
                       f.cboBuySell.SelectedIndex = 0
                       f.numQuantity.Text = "1"
                       f.cmdAddCont.PerformClick()
                       ' The quantity column is signed: the first addition, on the default side,
                       ' gives -2, and the one with the first buy/sell entry gives 1.
                       Assert.Equal({"-2", "1"}, {CStr(f.fgStoredContracts(1, 5)), CStr(f.fgStoredContracts(2, 5))})
                       f.cmdPLChart.PerformClick()
                       ' At the strike (380): 2 short calls keep their premium (2 lots of 100 at 9.85), the long put loses its.
                       Dim chart = Open(Of OATS.frmPLChart)()
                       Dim line = chart.PLChart.Series(0)
                       ' The ends are 380 * 0.85 = 323 and 380 * 1.15 = 437; both contracts have
                       ' strike 380, so the two middle points coincide.
                       Assert.Equal({323, 380, 380, 437}, Enumerable.Range(0, 4).Select(Function(i) Math.Round(line.XValues.Value(i))))
                       ' The calls keep 2 * 100 * 9.85 = 1970 and the put loses 100 * 9.85 = 985,
                       ' leaving 985.
                       Assert.Equal(985, line.YValues.Value(1), 6)
                       chart.Close()
                       f.fgStoredContracts.RowSel = 2
                       Raise(f, "fgStoredContracts_DoubleClick")
                       ' Double-clicking row 2 hands its contract to the quote box of frmMain.
                       Assert.Equal("DRT380.00M7", m.txt5BAID.Text)
                       f.Close()
                   End Sub)
        Finally
            UI.Run(Sub() m.Dispose())
        End Try
    End Sub
End Class

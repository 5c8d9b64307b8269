''' <summary>
''' The rules of OATS's globals and helpers (month codes, price warnings, settings files) through
''' the forms and modules that use them.
''' </summary>
Public Class GlobalsTests

    ''' <summary>
    ''' Builds the session that the form tests share: English strings, account A1, stock ABC and
    ''' three ABC contracts. A lookup guards each add, so calling this from several tests leaves one
    ''' copy of each.
    ''' </summary>
    Private Shared Sub Session()
        OATS.modSetting.languageChosen = 0
        OATS.InitLangStr()
        OATS.acctList("A1") = New OATS.clsAccount("A1", "A", "F", "Chan Tai Man", "AE1", 0, "", "F")
        Dim noDividend As Date
        ' noDividend stays at the default Date, which the dividend grid shows as an empty cell.
        If OATS.tradeStock.getCodeItem("ABC") Is Nothing Then OATS.tradeStock.addStock(1, "ABC Co", "ABC", 100, 500, noDividend, False)
        ' The letter after the strike is the month code and the last digit is the year. C and L
        ' come from the call column (A to L for months one to twelve), and O comes from the second
        ' option column (M to X).
        For Each code In {"ABC100.00C4", "ABC100.00L4", "ABC100.00O4"}
            If OATS.tradeContracts.getContractByString(code) Is Nothing Then OATS.tradeContracts.addContract(code, 1.0, 0, 0, 0, 0)
        Next
    End Sub

    <Fact>
    Public Sub MonthCodesAndYearsShowAsTheFormsReadThem()
        Session()
        ' d is the last digit of the current year, so both XYZ codes fall in this year and the
        ' expected labels can use Year(Now).
        Dim d = CStr(Year(Now) Mod 10)
        ' C is added before B, yet the combo lists February (B) before March (C), so months are
        ' sorted by time, not by the order they were added.
        For Each code In {"XYZ50.00C" & d, "XYZ50.00B" & d}
            If OATS.tradeContracts.getContractByString(code) Is Nothing Then OATS.tradeContracts.addContract(code, 1.0, 0, 0, 0, 0)
        Next
        Dim noDividend As Date
        Dim stocks As New OATS.clsStock
        ' The user-defined contract form below is given this separate stock list, which holds only
        ' XYZ.
        stocks.addStock(7, "XYZ Co", "XYZ", 50, 1000, noDividend, False)
        UI.Run(Sub()
                   Dim f As New OATS.frmOrderCfm
                   ' O is the third letter of the M to X column, so the form shows that column's
                   ' label, LangStr(20), and month 3.
                   f.initForm("ABC100.00O4", 2, 0, 2, "A1", 1.5, False, 0)
                   Assert.Equal({OATS.LangStr(20), "3"}, {f.lblPC.Text, f.lblBGText.Text})
                   ' L is the twelfth letter of the A to L column, giving LangStr(19) and month
                   ' 12.
                   f.initForm("ABC100.00L4", 2, 0, 2, "A1", 1.5, False, 0)
                   Assert.Equal({OATS.LangStr(19), "12"}, {f.lblPC.Text, f.lblBGText.Text})
                   f.Dispose()

                   ' The months of a stock's calls, in time order, with the year the last digit stands for.
                   Dim u = OATS.frmUserDefineCon.getInstance()
                   u.initForm(OATS.tradeContracts, stocks.sList, OATS.optSel, 0)
                   ' The fixed LangStr(280) entry comes first, and only the two XYZ months follow
                   ' it.
                   Assert.Equal({OATS.LangStr(280), "FEB " & Year(Now), "MAR " & Year(Now)}, u.cboMthYr.Items.Cast(Of String))
                   u.Show()
                   u.Close()
               End Sub)
    End Sub

    ''' <summary>clsStock's lookups: a stock by option code once sorted, a field of a stock by its number.</summary>
    <Fact>
    Public Sub StockLookupsFindOnlyTheStockAskedFor()
        Dim noDividend As Date
        Dim stocks As New OATS.clsStock
        stocks.addStock(7, "XYZ Co", "XYZ", 50, 1000, noDividend, False)
        stocks.addStock(3, "ABC Co", "ABC", 100, 500, noDividend, False)
        stocks.sort()
        ' getSortedItem depends on the sort above, and an option code with no stock gives Nothing.
        Assert.Equal(7L, stocks.getSortedItem("XYZ").StockNum)
        Assert.Null(stocks.getSortedItem("QQQ"))
        ' getField takes the stock number as text. Stock 3 returns its fifth addStock value, 500,
        ' while number 9, which has no stock, returns -100.
        Assert.Equal({"500", "-100"}, {CStr(stocks.getField("3", "P15")), CStr(stocks.getField("9", "P15"))})
    End Sub

    <Fact>
    Public Sub AmendAsksAboutEachPriceDeviationBeforeGoingOn()
        Session()
        ' With P11 at 1.00, the typed 1.50 is 0.50 away. That is above the 0.20 point limit and,
        ' at 50 percent, above the 30 percent limit.
        OATS.tradeContracts.updateField("ABC100.00C4", "P11", "1.00")
        ' These limits and their lock flags are shared globals, so the Finally block resets them
        ' before later tests run.
        OATS.lockWarnPoint = True : OATS.warnPoint = 0.2
        OATS.lockWarnPercent = True : OATS.warnPercent = 0.3
        OATS.outList.Clear()
        Dim f As OATS.frmCOrder = Nothing
        UI.Run(Sub()
                   Dim owner As New Form
                   f = OATS.frmCOrder.getInstance()
                   f.Owner = owner
                   f.initForm(New OATS.clsOrder("9001|A1|ABC100.00C4|10:00|1|1.0|5|0||OS|AE1|0|0|OG|U1||1|"), True)
                   f.Show()
                   f.txtPrice.Text = "1.50"
               End Sub)
        Dim L = OATS.LangStr
        Try
            ' Every message box during the click returns this answer, and with No the amend stops
            ' after the first point warning.
            UI.Answer = DialogResult.No
            Assert.Equal({L(70) & "0.20" & L(16)}, UI.MessagesDuring(Sub() f.cmdAmend.PerformClick()))
            UI.Answer = DialogResult.Yes
            ' With Yes, each warning leads to the next one: a point and percent pair from LangStr
            ' 70 and 118, a second pair from 113 and 119, then LangStr(108). The percent limit 0.3
            ' shows as 30.
            Assert.Equal({L(70) & "0.20" & L(16), L(118) & "30" & L(16), L(113) & "0.20" & L(16), L(119) & "30" & L(16), L(108)},
                         UI.MessagesDuring(Sub() f.cmdAmend.PerformClick()))
        Finally
            ' OK restores the default answer for the message boxes of other tests.
            UI.Answer = DialogResult.OK
            OATS.lockWarnPoint = False : OATS.warnPoint = 0
            OATS.lockWarnPercent = False : OATS.warnPercent = 0
        End Try
    End Sub

    ''' <summary>
    ''' The module routines that frmMain writes and reads these files with, called directly.
    ''' </summary>
    <Fact>
    Public Sub SettingsFilesReadBackWhatWasWritten()
        ' The settings routines read and write under CONFIG beside the program, so the folder must
        ' exist first.
        Dim dir = Path.Combine(Application.StartupPath, "CONFIG")
        Directory.CreateDirectory(dir)

        OATS.saveSetEO(7, True, False, True, True, 0.5, 0.05, True, 2)
        ' Other values are set after saving, so the asserts pass only if loadSetEOFile reads the
        ' saved values back from the file.
        OATS.DefQty = 1 : OATS.DnPopup = False : OATS.DnSound = True : OATS.SetQty = False : OATS.StartUpList = 0
        OATS.loadSetEOFile()
        ' The nine saved values return in argument order, and QtyEOQty also takes the first value,
        ' 7.
        Assert.Equal({"7", "True", "False", "True", "True", "0.5", "0.05", "True", "2", "7"},
                     {CStr(OATS.DefQty), CStr(OATS.DnPopup), CStr(OATS.DnSound), CStr(OATS.lockWarnPoint), CStr(OATS.lockWarnPercent),
                      CStr(OATS.warnPoint), CStr(OATS.warnPercent), CStr(OATS.SetQty), CStr(OATS.StartUpList), CStr(OATS.QtyEOQty)})
        OATS.lockWarnPoint = False : OATS.lockWarnPercent = False : OATS.warnPoint = 0 : OATS.warnPercent = 0

        OATS.storedOrderList.Clear()
        OATS.storedOrderList.Add(New OATS.clsStoredOrder With {.Acct = "A1", .OCont = "ABC100.00O4", .OPrice = 1.25, .OQty = 3, .OBuySell = 0,
                                                               .OOC = OATS.pubCONST_OC_Open, .CoverPut = True, .OrderFlag = OATS.OrderFlagMask.Advisory})
        OATS.writeSOFile()
        OATS.storedOrderList.Clear()
        OATS.loadSOFile()
        Dim so As OATS.clsStoredOrder = OATS.storedOrderList(0)
        Assert.Equal({"A1", "ABC100.00O4", "1.25", "3", "0", "1", "False", "True", "1"},
                     {so.Acct, so.OCont, CStr(so.OPrice), CStr(so.OQty), CStr(so.OBuySell), CStr(so.OOC), CStr(so.Fired), CStr(so.CoverPut), CStr(so.OrderFlag)})
        OATS.storedOrderList.Clear()

        OATS.SaveUILayoutSetting(New ArrayList({2, 0, 1}))
        Assert.Equal({2, 0, 1}, OATS.loadUILayoutSetting().Cast(Of Integer))
        ' An empty layout list also round-trips, coming back empty.
        OATS.SaveUILayoutSetting(New ArrayList)
        Assert.Empty(OATS.loadUILayoutSetting())

        ' The account list as the Settings tab's grid saves it: UTF-16 comma text, empty rows kept.
        File.WriteAllText(Path.Combine(dir, "ACCOUNT.TXT"), "Boss,A1,91234567" & vbCrLf & ",B2," & vbCrLf & ",," & vbCrLf & "Boss,C3," & vbCrLf, Text.Encoding.Unicode)
        ' Each row is alias, account code and telephone. The all-empty row is dropped, rows with a
        ' code keep file order, and Boss, used on two rows, maps to the first of them, A1.
        OATS.loadSetAcctFile()
        Assert.Equal({"A1", "B2", "C3"}, OATS.uAcctCollection.Cast(Of OATS.clsAccount).Select(Function(a) a.AcctCode))
        Assert.Equal("91234567", OATS.uAcctCollection("A1").telephone)
        Assert.Equal("A1", OATS.uAcctAliasCollection("Boss"))

        ' The language goes first in the launcher's file and the launcher's lines stay.
        File.WriteAllLines(Path.Combine(dir, "globeSetting.txt"), {"language=0", "comCode=CS", "comName=Test Securities Ltd", "ldColor=#336699"})
        OATS.modSetting.languageChosen = 2
        OATS.modSetting.saveGlobalSettings()
        OATS.modSetting.languageChosen = 0
        ' The saved file keeps language 2 even though languageChosen was set back to 0 after
        ' saving.
        Assert.Equal("language=2", File.ReadAllLines(Path.Combine(dir, "globeSetting.txt"))(0))
        OATS_Launcher.modSetting.loadGlobalSettings()
        Assert.Equal("Test Securities Ltd", OATS_Launcher.modSetting.companyName)
        ' Saving again with languageChosen at 0 puts language=0 back in the file.
        OATS.modSetting.saveGlobalSettings()
        For Each f In {"ACCOUNT.TXT", "SETTING.TXT", "so.txt", "layoutSetting.txt"}
            File.Delete(Path.Combine(dir, f))
        Next
    End Sub
End Class

''' <summary>
''' The session: who is logged in, the accounts, stocks, contracts and orders, the user's flags and
''' limits, the feed connections and the forms every part reaches. Filled after login; the values
''' here are the ones before anything is loaded.
''' </summary>
Module modGlobal
    Public rmOATS As WebServ.RM
    Public Cookies As System.Net.CookieContainer
    Public machinename As String = Environment.MachineName
    Public title As String = APP_NAME
    Public LoginAcct As String = ""
    Public LoginPwd As String = ""
    Public usertype As String = ""
    Public webServiceStatus As String = "T"
    Public userAgree As Boolean
    Public AgreeMsg As String = ""
    Public tmpMsg As String = ""
    Public BCMsg As New ArrayList

    Public fMain As frmMain
    Private _fLogin As frmLogin
    Public fMsg As frmMsg
    Public f2FA As frm2FA

    ' Accounts: code -> clsAccount; the user's own list keyed by code, and alias -> code.
    Public acctList As New Hashtable
    Public uAcctCollection As New Collection
    Public uAcctAliasCollection As New Collection
    Public curAcct As String = ""
    Public acctReqList As New Hashtable
    Public requestFirstType As String = ""

    Public tradeStock As New clsStock
    Public tradeContracts As New clsContract
    Public optSel As New ArrayList
    Public defaultContract As New ArrayList
    Public userDefinedContracts() As ArrayList = {New ArrayList, New ArrayList, New ArrayList}
    Public userCustomPrice As New Hashtable
    Public todayDate As Date = Today
    Public monthString() As String = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}

    ' Orders: order_no -> clsOrder, RefNo -> clsAmdOrder, and the stored clsStoredOrder list.
    Public outList As New Hashtable
    Public penList As New Hashtable
    Public approveList As New Hashtable
    Public comList As New Hashtable
    Public amdOrderList As New Hashtable
    Public storedOrderList As New ArrayList
    ' Flags read with Thread.VolatileRead are Integer (0 = False): it has no Boolean overload, and
    ' its Object overload, which a Boolean would take, stops Mono's JIT.
    Public orderUpdateBlock As Integer
    Public orderUpdateBuffer As New ArrayList
    Public muxUpdateBuffer As New Threading.Mutex

    ' Feeds: the managers and the connection id each one reports ("0" = not connected).
    Public hkfePMP As PMPmgr
    Public stkPMP As PMPmgr
    Public idxConnID As String = "0"
    Public stkConnID As String = "0"
    Public optConnID As String = "0"
    Public isPriceFeed As Boolean
    ' The feed addresses ("host:port") that the guidance page names after the web service.
    Public HKFEFeedIP As String = ""
    Public SEHKFeedIP As String = ""
    Public OrderFeedIP As String = ""

    ' The user's rights and limits.
    Public IsSupervisor As Boolean
    Public IsBranchManager As Boolean
    Public IsInternetAE As Integer
    Public EnableSMS As Boolean
    Public passOCWarn As Boolean
    Public SkipDisOC As Boolean
    Public MaxDContract As Integer
    Public contractLimitMgn As Integer
    ''' <summary>The most the Settings tab may set MaxDContract to: the contractLimitMgn that initGloBalVal sets.</summary>
    Public ReadOnly Property maxContractLimit As Integer
        Get
            Return contractLimitMgn
        End Get
    End Property
    Public MM As Double = 1
    Public IM As Double = 1
    Public NotionalValue As New NotionalVal
    Public NotionalValFloor As Double

    ' Order-entry settings (CONFIG\SETTING.TXT).
    Public DefQty As Long = 1
    Public QtyEOQty As Long = 1
    Public DnPopup As Boolean
    Public DnSound As Boolean
    Public SetQty As Boolean
    Public lockWarnPoint As Boolean
    Public lockWarnPercent As Boolean
    Public warnPoint As Double
    Public warnPercent As Double
    Public StartUpList As Integer

    ' Main window state.
    Public isFormClosing As Boolean
    Public isComboRefresh As Boolean
    Public isStopChange As Boolean
    Public gkeyTime As Date
    Public MDataRefreshInterval As Integer = 1
    Public MDataIVRefreshInterval As Integer = 1
    Public SupervisorAlertInterval As Integer = 1
    Public PLNetP1, PLNetP1LS, PLLongOpt, PLShortOpt, PLNetAll, PLNetDT, PLNewAll, NetCRDR As Double

    ' Seconds a quote request stays open: a repeat for the same contract within it is refused.
    Private Const QUOTE_REQ_SECONDS As Integer = 20
    Private quoteReqs As New ArrayList

    ''' <summary>The login form, made when first asked for.</summary>
    Public ReadOnly Property fLogin As frmLogin
        Get
            If _fLogin Is Nothing OrElse _fLogin.IsDisposed Then _fLogin = New frmLogin
            Return _fLogin
        End Get
    End Property

    ''' <summary>
    ''' Month letter of a contract: A-L are the call months January-December (0-11), M-X the put
    ''' months (12-23).
    ''' </summary>
    Public Function getMonthIndexFromCode(ByVal code As String) As Integer
        Return Asc(code) - Asc("A")
    End Function

    Public Function getYearFromTMY(ByVal code As String) As String
        Return CStr(clsContract.getYearFromCode(code))
    End Function

    ''' <summary>cp 0 gives the call letter of the month, 1 the put letter.</summary>
    Public Function getOptionMonthCodeFromIndex(ByVal month As Integer, ByVal cp As Integer) As String
        Return Chr(Asc("A") + 12 * cp + month)
    End Function

    Public Function getFuturesMonthCodeFromIndex(ByVal month As Integer) As String
        Return "FGHJKMNQUVXZ".Substring(month, 1)
    End Function

    Public Function isValidC(ByVal contract As String) As Boolean
        Return getMonthIndexFromCode(contract.Substring(contract.Length - 2, 1)) < 12
    End Function

    Private Function askPriceWarn(ByVal msg As String) As Boolean
        Return MsgBox(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2, LangStr(196)) = MsgBoxResult.Yes
    End Function

    ''' <summary>
    ''' Asks before an order whose price is further than warnPoint from the last traded price; a
    ''' contract that has not traded is not checked.
    ''' </summary>
    Public Function ChkPricePtWarn(ByVal contract As String, ByVal price As Double) As Boolean
        Dim c As clsContract.contract = tradeContracts.getContractByString(contract)
        If c Is Nothing OrElse c.LastPrice <= 0 OrElse Math.Abs(price - c.LastPrice) <= warnPoint Then Return True
        Return askPriceWarn(LangStr(70) & Format(warnPoint, PRC_FORMAT) & LangStr(16))
    End Function

    Public Function ChkPricePerWarn(ByVal contract As String, ByVal price As Double) As Boolean
        Dim c As clsContract.contract = tradeContracts.getContractByString(contract)
        If c Is Nothing OrElse c.LastPrice <= 0 OrElse Math.Abs(price - c.LastPrice) / c.LastPrice <= warnPercent Then Return True
        Return askPriceWarn(LangStr(118) & Format(warnPercent * 100, "0.##") & LangStr(16))
    End Function

    ''' <summary>
    ''' Runs on every order, whatever the switches: the deviation limits that are set are checked
    ''' against the previous close too.
    ''' </summary>
    Public Function ForcePriceWarn(ByVal contract As String, ByVal price As Double) As Boolean
        Dim c As clsContract.contract = tradeContracts.getContractByString(contract)
        If c Is Nothing OrElse c.SettlementPrice <= 0 Then Return True
        Dim diff As Double = Math.Abs(price - c.SettlementPrice)
        If warnPoint > 0 AndAlso diff > warnPoint AndAlso Not askPriceWarn(LangStr(113) & Format(warnPoint, PRC_FORMAT) & LangStr(16)) Then Return False
        If warnPercent > 0 AndAlso diff / c.SettlementPrice > warnPercent Then Return askPriceWarn(LangStr(119) & Format(warnPercent * 100, "0.##") & LangStr(16))
        Return True
    End Function

    Public Function QReqChkSend(ByVal contract As String) As Boolean
        For Each q As clsQuoteReq In quoteReqs
            If q.ContCode = contract AndAlso DateDiff(DateInterval.Second, q.LReqTime, Now) < QUOTE_REQ_SECONDS Then Return False
        Next
        quoteReqs.Add(New clsQuoteReq(contract, Now))
        Return True
    End Function

    Public Sub QReqRmvOld()
        For i As Integer = quoteReqs.Count - 1 To 0 Step -1
            If DateDiff(DateInterval.Second, quoteReqs(i).LReqTime, Now) >= QUOTE_REQ_SECONDS Then quoteReqs.RemoveAt(i)
        Next
    End Sub

    ''' <summary>
    ''' Sends an order; month, year and call/put come from the contract code's last two characters.
    ''' </summary>
    Public Function wInputOrder(ByVal acct As String, ByVal contract As String, ByVal buySell As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputBy As String, ByVal pwd As String, ByVal openClose As Integer, ByVal coverPut As Boolean, ByVal orderFlag As Integer) As Boolean
        Try
            Dim m As Integer = getMonthIndexFromCode(contract.Substring(contract.Length - 2, 1)) Mod 12 + 1
            Return rmOATS.InputOrderWithFlag(acct, contract, m, clsContract.getYearFromCode(Right(contract, 1)), "HKFE", buySell, price, qty, ae, dealer, inputBy, 0, pwd, openClose, IIf(coverPut, "T", "F"), orderFlag)
        Catch ex As Exception
            writeErrorLog("modGlobal", "wInputOrder", ex, contract, "", True)
            Return False
        End Try
    End Function

    ''' <summary>Position of the stock in tradeStock.sList, the order of the stock combos.</summary>
    Public Function stockCboIndex(ByVal optCode As String, ByVal stockNum As String) As Integer
        For i As Integer = 0 To tradeStock.sList.Count - 1
            If tradeStock.sList(i).OptCode = optCode OrElse CStr(tradeStock.sList(i).StockNum) = stockNum Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The months a stock has contracts in, as call month letter and year digit ("B7"), in month
    ''' order; a put month (M-X) counts as its call month (A-L).
    ''' </summary>
    Public Function stockMonths(ByVal cont As clsContract, ByVal optCode As String) As ArrayList
        Dim months As New ArrayList
        Dim comm As Hashtable = cont.getComm(optCode)
        If Not IsNothing(comm) Then
            For Each key As String In comm.Keys
                Dim mth As String = IIf(key(0) = "C", key.Substring(1), Chr(Asc(key(1)) - 12) & key(2))
                If Not months.Contains(mth) Then months.Add(mth)
            Next
        End If
        Dim factors(months.Count - 1) As Double
        For i As Integer = 0 To months.Count - 1
            factors(i) = New clsOptMthCmp().getMthCompareFactor("C" & months(i))
        Next
        Dim sorted() As Object = months.ToArray()
        Array.Sort(factors, sorted)
        Return New ArrayList(sorted)
    End Function
End Module

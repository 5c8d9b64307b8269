' Stands in for the RM web service's order methods: entry and its checks, withdrawal and amendment, the
' order lists, supervisor approval, quote requests and the done SMS (formats of the
' callers in OATS; the order book is Model.Orders.vb).
Partial Public Class RM
    Private Const RecSep As String = "~%~"

    Friend ReadOnly Property Exchange As Exchange
        Get
            Return Server.Exchange
        End Get
    End Property

    ''' <summary>The account if the signed-in user may trade it, else Nothing.</summary>
    Private Function MyAccount(ByVal code As String) As Account
        Dim a As Account = Nothing
        If LoginUser Is Nothing OrElse Not Data.Accounts.TryGetValue(code & "", a) OrElse Not LoginUser.Sees(a) Then Return Nothing
        Return a
    End Function

    ''' <summary>The order (its own record) if the signed-in user sees its account, else Nothing.</summary>
    Private Function MyOrder(ByVal no As Long) As OrderRecord
        Dim o = Data.FindOrder(no)
        If o Is Nothing OrElse o.RefNo <> o.No OrElse MyAccount(o.Account.Code) Is Nothing Then Return Nothing
        Return o
    End Function

    Private Shared Function Num(ByVal d As Double) As String
        Return d.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Enters an order (pending, then accepted by the exchange). False when the caller may not trade the
    ''' account, the password is wrong, the contract is unknown or its month and year are not the ones given,
    ''' or price or quantity is not positive.
    ''' </summary>
    Public Function InputOrderWithFlag(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal coverPut As String, ByVal orderFlag As Integer) As Boolean
        Dim a = MyAccount(accode)
        If a Is Nothing OrElse LoginUser.Password <> pwd OrElse exchange <> "HKFE" OrElse Data.Contract(contract) Is Nothing Then Return False
        Dim letter = contract(contract.Length - 2)
        If letter < "A"c OrElse letter > "X"c OrElse (Asc(letter) - Asc("A"c)) Mod 12 + 1 <> m OrElse y Mod 10 <> Val(contract.Substring(contract.Length - 1)) Then Return False
        If price <= 0 OrElse Qty <= 0 OrElse (openclose <> 1 AndAlso openclose <> 2) Then Return False
        Me.Exchange.Enter(New OrderRecord With {.Account = a, .Contract = contract.ToUpper(), .Buy = If(buy = 1, 1, 0), .Price = price, .Qty = Qty,
            .AE = If(ae, a.Row("ae")), .InputBy = inputby, .OpenClose = openclose, .CoverPut = coverPut = "T", .Flag = orderFlag}, LoginUser)
        Return True
    End Function

    ''' <summary>"T" while now is inside a period of maintenance.txt (lines "HH:mm-HH:mm"), else "F".</summary>
    Public Function IsMaintenancePeriod() As String
        For Each line In Data.Text("maintenance.txt").Split(ChrW(10))
            Dim f = line.Trim().Split("-"c)
            If line.StartsWith("#") OrElse f.Length <> 2 Then Continue For
            Dim t = Now.TimeOfDay
            If t >= TimeSpan.Parse(f(0)) AndAlso t < TimeSpan.Parse(f(1)) Then Return "T"
        Next
        Return "F"
    End Function

    ''' <summary>"T,available,cash" (Data.Available), "F" for an account the caller may not trade.</summary>
    Public Function getMarginBalance(ByVal inAccode As String) As String
        Dim a = MyAccount(inAccode)
        If a Is Nothing Then Return "F"
        Return "T," & Num(Math.Round(Data.Available(a), 2)) & "," & Num(Math.Round(a.Cash(), 2))
    End Function

    ''' <summary>
    ''' "D2~:~D1": the notional value (at the strike) of the account's short positions and live sell-to-open
    ''' orders, in the contract's stock, then in all.
    ''' </summary>
    Public Function GetOSNotionalValues(ByVal accode As String, ByVal contract As String) As String
        Dim a = MyAccount(accode)
        If a Is Nothing Then Return ""
        Dim all As New List(Of KeyValuePair(Of String, Double))
        For Each p In Data.PositionsOf(a.Code).Values.Where(Function(x) x.Net < 0)
            all.Add(New KeyValuePair(Of String, Double)(p.Contract, Data.Notional(p.Contract, -p.Net)))
        Next
        For Each o In a.Orders.Where(Function(x) x.IsLive AndAlso x.Buy = 0 AndAlso x.OpenClose = 1)
            all.Add(New KeyValuePair(Of String, Double)(o.Contract, Data.Notional(o.Contract, o.Remaining)))
        Next
        Dim series = all.Where(Function(kv) kv.Key.Substring(0, 3).Equals(contract.Substring(0, 3), StringComparison.OrdinalIgnoreCase)).Sum(Function(kv) kv.Value)
        Return Num(series) & Sep & Num(all.Sum(Function(kv) kv.Value))
    End Function

    ''' <summary>Margin of one short contract (ServerData.MarginPerContract), "0" for an unknown one.</summary>
    Public Function getMarginReqPerContract(ByVal cont As String) As String
        Return If(Data.Contract(cont) Is Nothing, "0", Num(Data.MarginPerContract(cont)))
    End Function

    ''' <summary>Cash that covers one short put (strike × lot), "0" for an unknown contract.</summary>
    Public Function GetCvPutAmtPerContract(ByVal cont As String) As String
        Return If(Data.Contract(cont) Is Nothing, "0", Num(Data.CoverPutPerContract(cont)))
    End Function

    ''' <summary>
    ''' The positions brought forward (today's fills are the done orders): comma-separated records of
    ''' contract, long, short, net, last, settlement, net × lot × last, net × lot × settlement. "D" (day
    ''' trades) has none.
    ''' </summary>
    Public Function GetAvgPriceM(ByVal accode As String, ByVal dayTrade As String) As String
        Dim a = MyAccount(accode)
        If a Is Nothing OrElse dayTrade = "D" Then Return ""
        Dim recs As New List(Of String)
        For Each p In Data.PositionsOf(a.Code).Values.Where(Function(x) x.BroughtLong <> 0 OrElse x.BroughtShort <> 0)
            Dim net = p.BroughtLong - p.BroughtShort
            Dim last = Data.Price(p.Contract, "P11")
            Dim settle = Val(If(Data.Contract(p.Contract)?("settle"), "0"))
            Dim lot = Data.Lot(p.Contract)
            recs.Add(String.Join(",", p.Contract, p.BroughtLong, p.BroughtShort, net, Num(last), Num(settle), Num(net * lot * last), Num(net * lot * settle)))
        Next
        Return String.Join(",", recs)
    End Function

    ''' <summary>
    ''' Withdraws reduceQty of a live order (the exchange sends WDOG). False when the caller may not, the
    ''' order is not live, or the quantity is not between 1 and what is left.
    ''' </summary>
    Public Function ReduceOrder(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawby As String) As Boolean
        Dim o = MyOrder(order_no)
        If o Is Nothing OrElse Not o.IsLive OrElse reduceQty < 1 OrElse reduceQty > o.Remaining - o.Withdrawing Then Return False
        o.Withdrawing += reduceQty
        o.WithdrawingBy = withdrawby
        o.Due = Now + Exchange.Latency
        o.Account.Amendments.Add(New Amendment With {.No = Data.NextOrderNo(), .Order = o, .Qty = reduceQty, .Time = Now})
        Return True
    End Function

    Public Function IsCoverPutOrder(ByVal ref_no As Long) As String
        Dim o = MyOrder(ref_no)
        Return If(o IsNot Nothing AndAlso o.CoverPut, "T", "F")
    End Function

    ''' <summary>"T" when the order's flag has the advisory bit (1).</summary>
    Public Function IsAdvisoryOrder(ByVal ord_no As Long) As String
        Dim o = MyOrder(ord_no)
        Return If(o IsNot Nothing AndAlso (o.Flag And 1) = 1, "T", "F")
    End Function

    ''' <summary>
    ''' The orders of the accounts the signed-in user sees: the live ones as they stand, the rejected ones,
    ''' and the fills and withdrawals; records "~%~", fields "~:~" (the 18 of the order feed).
    ''' </summary>
    Public Function RecoverAllOrders_2(ByVal userid As String) As String
        Dim u = LoginUser
        If u Is Nothing OrElse Not u.ID.Equals(userid, StringComparison.OrdinalIgnoreCase) Then Return ""
        Dim recs As New List(Of OrderRecord)
        For Each a In Data.Accounts.Values.Where(Function(x) u.Sees(x))
            recs.AddRange(a.Orders.Where(Function(o) o.IsLive OrElse o.Status = "RJOG"))
            recs.AddRange(a.Events)
        Next
        Return String.Join(RecSep, recs.OrderBy(Function(r) r.No).Select(Function(r) String.Join(Sep, r.Fields())))
    End Function

    ''' <summary>A supervisor lets an order waiting for approval (PANO) go on (OPNO); False when none waits.</summary>
    Public Function ApproveOrder(ByVal orderno As Long) As Boolean
        Dim o = MyOrder(orderno)
        If o Is Nothing OrElse Not LoginUser.IsSupervisor OrElse o.Status <> "PANO" Then Return False
        o.Status = "OPNO"
        o.Due = Now + Exchange.Latency
        Exchange.Push(o)
        Return True
    End Function

    ''' <summary>A supervisor refuses an order waiting for approval (RJOG with the message); False when none waits.</summary>
    Public Function RejectOrder(ByVal order_no As Long, ByVal msg As String, ByVal withdrawby As String) As Boolean
        Dim o = MyOrder(order_no)
        If o Is Nothing OrElse Not LoginUser.IsSupervisor OrElse o.Status <> "PANO" Then Return False
        Exchange.Reject(o, msg.Replace("|", " "), withdrawby)
        Return True
    End Function

    ''' <summary>
    ''' The withdrawals and reductions asked for (today's, or all with allStatus) on the accounts the user
    ''' sees: id, account, contract, price, quantity, side (1 buy), 1 open / 2 close, the order's number,
    ''' status (0 received, 3 processed, 4 refused), the withdrawal record's number, time.
    ''' </summary>
    Public Function GetPOEMSAmdOrders(ByVal userid As String, ByVal allStatus As Boolean) As String
        Dim u = LoginUser
        If u Is Nothing OrElse Not u.ID.Equals(userid, StringComparison.OrdinalIgnoreCase) Then Return ""
        Dim recs = Data.Accounts.Values.Where(Function(x) u.Sees(x)).SelectMany(Function(x) x.Amendments).
            Where(Function(am) allStatus OrElse am.Time.Date = Today).OrderBy(Function(am) am.No).
            Select(Function(am) String.Join(Sep, am.No, am.Order.Account.Code, am.Order.Contract, Num(am.Order.Price), am.Qty, am.Order.Buy,
                                            am.Order.OpenClose, am.Order.No, am.Status, If(am.Done Is Nothing, "-", CStr(am.Done.No)), am.Time.ToString("yyyy-MM-dd HH:mm:ss")))
        Return String.Join(RecSep, recs)
    End Function

    ''' <summary>
    ''' Asks the market makers for a quote: "T" sent, "O" the same user asked for the same contract less than
    ''' QuoteInterval ago, "F" unknown contract or no user signed in.
    ''' </summary>
    Public Function QuoteRequest(ByVal contract As String, ByVal userid As String) As String
        If LoginUser Is Nothing OrElse Data.Contract(contract) Is Nothing Then Return "F"
        Dim key = LoginUser.ID.ToUpper() & " " & contract.ToUpper()
        Dim last As DateTime
        If Data.QuoteRequests.TryGetValue(key, last) AndAlso Now - last < ServerData.QuoteInterval Then Return "O"
        Data.QuoteRequests(key) = Now
        Console.WriteLine("Quote request " & contract & " by " & LoginUser.ID)
        Return "T"
    End Function

    ''' <summary>Sends the done SMS of a fill the user sees to a mobile number (printed on the console): "T", else "F".</summary>
    Public Function SendSMS(ByVal order_ref As String, ByVal order_side As String, ByVal open_close As String, ByVal contract As String, ByVal month As String, ByVal call_put As String, ByVal price As Double, ByVal Qty As Long, ByVal accode As String, ByVal aecode As String, ByVal mobile As String) As String
        Dim f = Data.FindOrder(CLng(Val(order_ref)))
        If f Is Nothing OrElse f.Status <> "DNOG" OrElse MyAccount(f.Account.Code) Is Nothing OrElse Not f.Account.Code.Equals(accode, StringComparison.OrdinalIgnoreCase) Then Return "F"
        If mobile Is Nothing OrElse mobile.Length < 8 OrElse Not mobile.All(AddressOf Char.IsDigit) Then Return "F"
        Dim text = String.Format("{0} {1} {2} {3} {4}/{5} {6} x {7} done", accode, If(order_side = "B", "BUY", "SELL"), If(open_close = "O", "OPEN", "CLOSE"), contract, month, call_put, Num(price), Qty)
        Data.SentSMS.Add(mobile & ": " & text)
        Console.WriteLine("SMS to " & mobile & ": " & text)
        Return "T"
    End Function

End Class

' Stands in for the RM web service's figures behind a supervisor's approval (frmMain.approveOrder, which
' opens frmApproval with them): the account's balance, margins and live orders, its shares and their cover,
' the order's message and the account's notes; computed from the order book (Model.Orders.vb), the shares
' held (holdings.txt) and the notes of notes.txt.
Partial Public Class RM
    ''' <summary>What the account's live orders to open take: a buy's premium (Buy 1) or a sell's margin or cover (Buy 0).</summary>
    Private Function LiveOpenNeeds(ByVal a As Account, ByVal buy As Integer) As Double
        Return a.Orders.Where(Function(o) o.IsLive AndAlso o.OpenClose = 1 AndAlso o.Buy = buy).Sum(Function(o) If(buy = 1, o.Remaining * Data.Lot(o.Contract) * o.Price,
            o.Remaining * If(o.CoverPut, Data.CoverPutPerContract(o.Contract), Data.MarginPerContract(o.Contract))))
    End Function

    ''' <summary>The margin of the account's short positions, of calls (side -1) or puts (side +1) or both (0).</summary>
    Private Function ShortMargin(ByVal a As Account, Optional ByVal side As Integer = 0) As Double
        Return Data.PositionsOf(a.Code).Values.Where(Function(p) p.Net < 0 AndAlso (side = 0 OrElse (side = 1) = (p.Contract(p.Contract.Length - 2) >= "M"c))).
            Sum(Function(p) -p.Net * Data.MarginPerContract(p.Contract))
    End Function

    ''' <summary>The account's shares at a price field of stocks.txt (P5 nominal, P6 previous close).</summary>
    Private Function SharesValue(ByVal account As String, ByVal fid As String) As Double
        Return Data.HoldingsOf(account).Sum(Function(h) h.Value * Val(If(Data.Tables("stocks").Find(h.Key)?(fid), "0")))
    End Function

    ''' <summary>
    ''' Nine comma-separated figures: what the live orders to open take, the margin of the short positions,
    ''' today's premium received, today's premium paid, 0, the shares at the nominal price, the opening
    ''' balance, the shares not covering short calls, the available balance. "" for an account not the
    ''' caller's.
    ''' </summary>
    Public Function GetAllBalance(ByVal accode As String) As String
        Dim a = MyAccount(accode)
        If a Is Nothing Then Return ""
        Dim freeShares = Data.HoldingsOf(a.Code).Sum(Function(h) Data.FreeShares(a.Code, h.Key) * Val(If(Data.Tables("stocks").Find(h.Key)?("P5"), "0")))
        Return String.Join(",", Num(Math.Round(LiveOpenNeeds(a, 1) + LiveOpenNeeds(a, 0), 2)), Num(Math.Round(ShortMargin(a), 2)),
                           Num(Math.Round(a.CashMoves.Where(Function(c) c.Amount > 0).Sum(Function(c) c.Amount), 2)),
                           Num(Math.Round(-a.CashMoves.Where(Function(c) c.Amount < 0).Sum(Function(c) c.Amount), 2)), 0,
                           Num(Math.Round(SharesValue(a.Code, "P5"), 2)), Num(Val(a.Row("balance"))), Num(Math.Round(freeShares, 2)),
                           Num(Math.Round(Data.Available(a), 2)))
    End Function

    ''' <summary>The premium the account's live buy orders would pay.</summary>
    Public Function GetOutPre(ByVal accode As String) As String
        Dim a = MyAccount(accode)
        Return If(a Is Nothing, "0", Num(Math.Round(LiveOpenNeeds(a, 1), 2)))
    End Function

    ''' <summary>The margin the account needs: its short positions and its live sell-to-open orders.</summary>
    Public Function getMarginTotal(ByVal inAccode As String) As Double
        Dim a = MyAccount(inAccode)
        Return If(a Is Nothing, 0, Math.Round(ShortMargin(a) + LiveOpenNeeds(a, 0), 2))
    End Function

    ''' <summary>
    ''' Of a hedged account, the margin of the side an order adds to (+1: short puts, as a call bought or a
    ''' put sold; -1: short calls), the other side offsetting it: short positions and live sell-to-open orders.
    ''' </summary>
    Public Function getHedgedMarginOS(ByVal inAccode As String, ByVal neworderno As Integer) As String
        Dim a = MyAccount(inAccode)
        If a Is Nothing Then Return "0"
        Dim live = a.Orders.Where(Function(o) o.IsLive AndAlso o.OpenClose = 1 AndAlso o.Buy = 0 AndAlso (neworderno = 1) = (o.Contract(o.Contract.Length - 2) >= "M"c)).
            Sum(Function(o) o.Remaining * If(o.CoverPut, Data.CoverPutPerContract(o.Contract), Data.MarginPerContract(o.Contract)))
        Return Num(Math.Round(ShortMargin(a, neworderno) + live, 2))
    End Function

    ''' <summary>
    ''' An account that holds shares (holdings.txt), ten "~:~" fields: account, name, available cash, the
    ''' share account, 0, 0, 0, the shares at the nominal price, 0, 0; "" for one that holds none.
    ''' </summary>
    Public Function GetStockAcctDetails(ByVal accode As String) As String
        Return StockAccount(accode, "P5")
    End Function

    ''' <summary>As GetStockAcctDetails, the shares at the previous close.</summary>
    Public Function GetStockAcctDetails35(ByVal accode As String) As String
        Return StockAccount(accode, "P6")
    End Function

    Private Function StockAccount(ByVal accode As String, ByVal fid As String) As String
        If LoginUser Is Nothing OrElse Data.HoldingsOf(accode & "").Count = 0 Then Return ""
        Dim a As Account = Nothing
        Data.Accounts.TryGetValue(accode, a)
        If a IsNot Nothing AndAlso Not LoginUser.Sees(a) Then Return ""
        Return String.Join(Sep, accode, If(a Is Nothing, "", a.Row("name")), Num(If(a Is Nothing, 0, Math.Round(Data.Available(a), 2))), accode, 0, 0, 0,
                           Num(Math.Round(SharesValue(accode, fid), 2)), 0, 0)
    End Function

    ''' <summary>
    ''' Of the order's stock, "contracts the account's free shares can still cover~:~contracts its shares
    ''' cover now"; "" for an order of no stock or not the caller's.
    ''' </summary>
    Public Function GetCoveredStockQty(ByVal accode As String, ByVal orderNo As String) As String
        Dim o = MyOrder(CLng(Val(orderNo)))
        Dim stock = If(o Is Nothing, Nothing, Data.StockRow(o.Contract))
        If stock Is Nothing OrElse Not o.Account.Code.Equals(accode, StringComparison.OrdinalIgnoreCase) Then Return ""
        Dim number = stock("number")
        Return (Data.FreeShares(o.Account.Code, number) \ Data.LotSize(number)) & Sep & (Data.CoverShares(o.Account.Code, number) \ Data.LotSize(number))
    End Function

    ''' <summary>The order's message (a refusal's reason), "" for none.</summary>
    Public Function getOrderMessage(ByVal inOrderNo As String) As String
        Dim o = MyOrder(CLng(Val(inOrderNo)))
        Return If(o Is Nothing, "", o.Message)
    End Function

    ''' <summary>The account's daily note and supervisor note (notes.txt), empty where it has none.</summary>
    Public Function GetDailySuvNote(ByVal accode As String) As String()
        Dim a = MyAccount(accode)
        Dim r = If(a Is Nothing, Nothing, New Table(Path.Combine(Data.Folder, "notes.txt")).Find(a.Code))
        Return If(r Is Nothing, {"", ""}, {r("daily"), r("supervisor")})
    End Function
End Class

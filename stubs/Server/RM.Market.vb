' Stands in for the RM web methods of the market-data and positions jobs (Mkt Data and P/L tabs of
' OATS's frmMain): stock snapshots, positions and P/L, balances and the margin-call report, computed
' from the order book's fills (Model.Orders.vb) and the holdings (RM.Transfers.vb).

Partial Public Class ServerData
    ''' <summary>The value of the account's shares (HoldingsOf) at a price field of stocks.txt (P5 nominal, P6 previous close).</summary>
    Public Function StockValue(ByVal a As Account, ByVal fid As String) As Double
        SettleTransfers()
        Return HoldingsOf(a.Code).Where(Function(h) StockRow(h.Key) IsNot Nothing).Sum(Function(h) h.Value * Val(StockRow(h.Key)(fid)))
    End Function

    ''' <summary>Margin of the account's short positions.</summary>
    Public Function PositionMargin(ByVal a As Account) As Double
        Return PositionsOf(a.Code).Values.Where(Function(p) p.Net < 0).Sum(Function(p) -p.Net * MarginPerContract(p.Contract))
    End Function
End Class

Partial Public Class RM
    ''' <summary>
    ''' The delayed snapshot of a stock (stocks.txt): nominal, previous close, bid, ask, turnover;
    ''' "" for an unknown stock.
    ''' </summary>
    Public Function GetSnapshotStockPrice(ByVal StockCode As Integer) As String
        Dim r = Data.Tables("stocks").Find(CStr(StockCode))
        If r Is Nothing Then Return ""
        Return String.Join(Sep, r("P5"), r("P6"), r("P32"), r("P33"), r("P14"))
    End Function

    ''' <summary>
    ''' The account's positions, comma-separated 14-field records: contract, bought, sold, net, last
    ''' price, settlement price, market value, margin, covered, average buy, average sell, P/L, closable
    ''' long, closable short. "A": every position, those brought forward counted at the settlement
    ''' price; "D": today's fills only. P/L is at the last price (the settlement price before a trade);
    ''' values are in HK$ (× the lot), prices per share. "" for no position or an account not the caller's.
    ''' </summary>
    Public Function GetAvgPrice(ByVal accode As String, ByVal dayTrade As String) As String
        Dim a = MyAccount(accode)
        If a Is Nothing Then Return ""
        Dim day = dayTrade = "D"
        Dim recs As New List(Of String)
        For Each p In Data.PositionsOf(a.Code).Values
            Dim settle = Val(If(Data.Contract(p.Contract)?("settle"), "0"))
            Dim bought = If(day, p.Bought - p.BroughtLong, p.Bought)
            Dim sold = If(day, p.Sold - p.BroughtShort, p.Sold)
            If bought = 0 AndAlso sold = 0 Then Continue For
            Dim boughtValue = p.BoughtValue + If(day, 0, p.BroughtLong * settle)
            Dim soldValue = p.SoldValue + If(day, 0, p.BroughtShort * settle)
            Dim net = bought - sold
            Dim last = Data.Price(p.Contract, "P11")
            Dim mark = If(last > 0, last, settle)
            Dim lot = Data.Lot(p.Contract)
            ' What can still be closed: the position less the live orders that already close it.
            Dim closing = Function(buy As Integer) a.Orders.Where(Function(o) o.IsLive AndAlso o.OpenClose = 2 AndAlso o.Buy = buy AndAlso
                                                                          o.Contract.Equals(p.Contract, StringComparison.OrdinalIgnoreCase)).Sum(Function(o) o.Remaining)
            recs.Add(String.Join(",", p.Contract, bought, sold, net, Num(last), Num(settle), Num(Math.Round(net * lot * mark, 2)),
                                 Num(Math.Round(Math.Max(-net, 0) * Data.MarginPerContract(p.Contract), 2)), If(day, 0, p.Covered),
                                 Num(If(bought = 0, 0, Math.Round(boughtValue / bought, 4))), Num(If(sold = 0, 0, Math.Round(soldValue / sold, 4))),
                                 Num(Math.Round((soldValue - boughtValue + net * mark) * lot, 2)),
                                 Math.Max(Math.Max(net, 0) - closing(0), 0), Math.Max(Math.Max(-net, 0) - closing(1), 0)))
        Next
        Return String.Join(",", recs)
    End Function

    ''' <summary>
    ''' The account's balance, 11 comma-separated fields: cheques (none are kept: 0), cash transfers
    ''' (0), today's cash movements, the opening balance negated, the cash now, the stocks at their
    ''' nominal price, allowance (0), the options' market value, the margin of the short positions, what
    ''' the live orders to open take, and the previous net equity (opening balance and stocks at the
    ''' previous close). "" for an account not the caller's.
    ''' </summary>
    Public Function GetAllBalance2(ByVal accode As String) As String
        Dim a = MyAccount(accode)
        If a Is Nothing Then Return ""
        Dim opening = Val(a.Row("balance"))
        Dim today = a.CashMoves.Sum(Function(c) c.Amount)
        Dim positionMargin = Data.PositionMargin(a)
        Dim optionValue = Data.PositionsOf(a.Code).Values.Sum(Function(p) p.Net * Data.Lot(p.Contract) * Data.Price(p.Contract, "P11"))
        Return String.Join(",", 0, 0, Num(Math.Round(today, 2)), Num(-opening), Num(Math.Round(a.Cash(), 2)), Num(Math.Round(Data.StockValue(a, "P5"), 2)), 0,
                           Num(Math.Round(optionValue, 2)), Num(Math.Round(positionMargin, 2)),
                           Num(Math.Round(a.Cash() - Data.Available(a) - positionMargin, 2)), Num(Math.Round(opening + Data.StockValue(a, "P6"), 2)))
    End Function

    ''' <summary>
    ''' Every account the user sees, "~%~"-separated records of 12 "~:~" fields: account, name, cash,
    ''' 0 (not read), equity (cash and stocks), initial margin (short positions and live orders to
    ''' open), maintenance margin (short positions), available balance, remark ("Margin Call" when the
    ''' equity is below the maintenance margin), time of the figures, AE, stock value.
    ''' </summary>
    Public Function GetMarginCallReport(ByVal userid As String) As String
        Dim u = LoginUser
        If u Is Nothing OrElse Not u.ID.Equals(userid, StringComparison.OrdinalIgnoreCase) Then Return ""
        Dim records As New List(Of String)
        For Each a In Data.Accounts.Values.Where(Function(x) u.Sees(x))
            Dim stock = Data.StockValue(a, "P5")
            Dim equity = a.Cash() + stock
            Dim mm = Data.PositionMargin(a)
            records.Add(String.Join(Sep, a.Code, a.Row("name"), Num(Math.Round(a.Cash(), 2)), 0, Num(Math.Round(equity, 2)),
                                    Num(Math.Round(a.Cash() - Data.Available(a), 2)), Num(Math.Round(mm, 2)), Num(Math.Round(Data.Available(a), 2)),
                                    If(equity < mm, "Margin Call", ""), Now.ToString("yyyy-MM-dd HH:mm:ss"), a.Row("ae"), Num(Math.Round(stock, 2))))
        Next
        Return String.Join(RecSep, records)
    End Function
End Class

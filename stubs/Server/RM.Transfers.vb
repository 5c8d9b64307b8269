' Stands in for the RM web service: the web methods of the Transfer/Cover tab — the shares an account
' holds, its short calls and their cover, stock transfers between a stock account and an option account
' and cover/uncover instructions (duplicate check, input, cancel, log) — and SetMaxDContract of the
' Settings tab. Shares (holdings.txt) are loaded once, positions are those of the orders' model
' (Model.Orders.vb); both are changed by the transfers carried out and kept for the server's life.

''' <summary>A stock transfer (type 0 stock A/C → option A/C, 1 the reverse) or a cover/uncover (type 2).</summary>
Public Class StockTransfer
    Public RefNo As Integer
    Public Account As String
    Public Type As Integer
    ''' <summary>Type 0/1: the accounts; type 2: the contract uncovered and the one covered ("-": none).</summary>
    Public From, [To] As String
    Public Stock As String
    Public Qty As Integer
    ''' <summary>OP outstanding, WD withdrawn, DN carried out, RJ rejected.</summary>
    Public Status As String
    Public Inputter As String
    Public WithdrawBy As String = "-"
    Public InputTime As DateTime
    Public ExecDate As Date

    ''' <summary>The cut-off of its execution date (transfers 15:00, cover/uncover 17:00), when it is carried out.</summary>
    Public ReadOnly Property Due As DateTime
        Get
            Return ExecDate.AddHours(If(Type = 2, 17, 15))
        End Get
    End Property
End Class

Partial Public Class ServerData
    Private _holdings As Dictionary(Of String, Dictionary(Of String, Long))
    Public ReadOnly Transfers As New List(Of StockTransfer)

    ''' <summary>Shares held: account → stock number → quantity (holdings.txt, then the transfers carried out).</summary>
    Public ReadOnly Property Holdings As Dictionary(Of String, Dictionary(Of String, Long))
        Get
            If _holdings Is Nothing Then
                _holdings = New Dictionary(Of String, Dictionary(Of String, Long))(StringComparer.OrdinalIgnoreCase)
                For Each r In New Table(Path.Combine(Folder, "holdings.txt")).Rows
                    HoldingsOf(r("account"))(r("stock")) = CLng(r("qty"))
                Next
            End If
            Return _holdings
        End Get
    End Property

    Public Function HoldingsOf(ByVal account As String) As Dictionary(Of String, Long)
        If Not Holdings.ContainsKey(account) Then Holdings(account) = New Dictionary(Of String, Long)
        Return Holdings(account)
    End Function

    ''' <summary>The stocks.txt row of a stock number, or of the stock a contract's first three letters name.</summary>
    Public Function StockRow(ByVal stockOrContract As String) As Dictionary(Of String, String)
        Return If(Tables("stocks").Find(stockOrContract),
                  Tables("stocks").Rows.FirstOrDefault(Function(r) r("optcode") <> "" AndAlso stockOrContract.StartsWith(r("optcode"), StringComparison.OrdinalIgnoreCase)))
    End Function

    Public Function LotSize(ByVal stock As String) As Long
        Return CLng(StockRow(stock)("P15"))
    End Function

    ''' <summary>Shares of a stock that cover the account's short calls.</summary>
    Public Function CoverShares(ByVal account As String, ByVal stock As String) As Long
        Return PositionsOf(account).Values.Where(Function(p) Object.Equals(StockRow(p.Contract), StockRow(stock))).Sum(Function(p) p.Covered) * LotSize(stock)
    End Function

    Public Function FreeShares(ByVal account As String, ByVal stock As String) As Long
        Dim held As Long
        HoldingsOf(account).TryGetValue(stock, held)
        Return held - CoverShares(account, stock)
    End Function

    ''' <summary>Carries out, in order, the outstanding transfers whose cut-off has passed: DN, or RJ when it can't be done.</summary>
    Public Sub SettleTransfers()
        For Each t In Transfers.Where(Function(x) x.Status = "OP" AndAlso x.Due <= Now).OrderBy(Function(x) x.RefNo).ToList()
            t.Status = If(CarryOut(t), "DN", "RJ")
        Next
    End Sub

    Private Function CarryOut(ByVal t As StockTransfer) As Boolean
        If StockRow(t.Stock) Is Nothing Then Return False
        If t.Type = 0 OrElse t.Type = 1 Then
            ' Shares of an option account that cover short calls stay.
            Dim held As Long
            HoldingsOf(t.From).TryGetValue(t.Stock, held)
            If If(t.Type = 0, held, FreeShares(t.From, t.Stock)) < t.Qty Then Return False
            HoldingsOf(t.From)(t.Stock) = held - t.Qty
            Dim got As Long
            HoldingsOf(t.To).TryGetValue(t.Stock, got)
            HoldingsOf(t.To)(t.Stock) = got + t.Qty
            Return True
        End If
        ' Cover/uncover: the quantity is whole board lots, one contract each.
        Dim lot = LotSize(t.Stock)
        If t.Qty < lot OrElse t.Qty Mod lot <> 0 Then Return False
        Dim n = t.Qty \ lot
        Dim pos = PositionsOf(t.Account)
        Dim off As Position = Nothing, onto As Position = Nothing
        If t.From <> "-" AndAlso Not (pos.TryGetValue(t.From, off) AndAlso off.Covered >= n AndAlso StockRow(t.From) Is StockRow(t.Stock)) Then Return False
        If t.To <> "-" Then
            If Not (pos.TryGetValue(t.To, onto) AndAlso IsCall(t.To) AndAlso StockRow(t.To) Is StockRow(t.Stock)) Then Return False
            If -onto.Net - onto.Covered < n Then Return False
            If off Is Nothing AndAlso FreeShares(t.Account, t.Stock) < t.Qty Then Return False
        End If
        If off IsNot Nothing Then off.Covered -= n
        If onto IsNot Nothing Then onto.Covered += n
        Return off IsNot Nothing OrElse onto IsNot Nothing
    End Function

    ''' <summary>A call: month letter A-L before the year digit.</summary>
    Public Shared Function IsCall(ByVal contract As String) As Boolean
        Return contract.Length > 2 AndAlso contract(contract.Length - 2) >= "A"c AndAlso contract(contract.Length - 2) <= "L"c
    End Function
End Class

Partial Public Class RM
    ''' <summary>The account when it is one of the signed-in user's, else Nothing.</summary>
    Private Function OwnAccount(ByVal accode As String) As Account
        If LoginUser Is Nothing Then Return Nothing
        Return LoginUser.Accounts.FirstOrDefault(Function(a) a.Code.Equals(accode & "", StringComparison.OrdinalIgnoreCase))
    End Function

    Private Shared Function Side(ByVal s As String) As String
        Return If(String.IsNullOrEmpty(s), "-", s)
    End Function

    ''' <summary>
    ''' The shares an account holds, 4 "~:~" fields a stock: stock number, quantity, of it the shares
    ''' covering short calls, nominal price (P5); "" for an account not the caller's.
    ''' </summary>
    Public Function getStockAsset3(ByVal inAccode As String) As String
        If OwnAccount(inAccode) Is Nothing Then Return ""
        Data.SettleTransfers()
        Return String.Join(Sep, Data.HoldingsOf(inAccode).Where(Function(h) Data.StockRow(h.Key) IsNot Nothing).OrderBy(Function(h) CInt(h.Key)).
            Select(Function(h) String.Join(Sep, {h.Key, CStr(h.Value), CStr(Data.CoverShares(inAccode, h.Key)), Data.StockRow(h.Key)("P5")})))
    End Function

    ''' <summary>
    ''' The account's short calls on stocks, 5 comma-separated fields each: contract, bought, sold, net
    ''' (negative), covered contracts.
    ''' </summary>
    Public Function GetShortCall(ByVal accode As String) As String
        If OwnAccount(accode) Is Nothing Then Return ""
        Data.SettleTransfers()
        Return String.Join(",", Data.PositionsOf(accode).Values.Where(Function(p) p.Net < 0 AndAlso ServerData.IsCall(p.Contract) AndAlso Data.StockRow(p.Contract) IsNot Nothing).
            OrderBy(Function(p) p.Contract).Select(Function(p) String.Join(",", {p.Contract, CStr(p.Bought), CStr(p.Sold), CStr(p.Net), CStr(p.Covered)})))
    End Function

    ''' <summary>
    ''' Shares of the stock that the account can still set as cover: those held, less those covering, less
    ''' those that outstanding transfers out and covers will take.
    ''' </summary>
    Public Function getNetOutCoverQty(ByVal inAccode As String, ByVal inStock As String) As Integer
        If OwnAccount(inAccode) Is Nothing OrElse Data.StockRow(inStock) Is Nothing Then Return 0
        Data.SettleTransfers()
        Dim pending = Data.Transfers.Where(Function(t) t.Status = "OP" AndAlso t.Stock = inStock AndAlso
            ((t.Type = 1 AndAlso t.From.Equals(inAccode, StringComparison.OrdinalIgnoreCase)) OrElse
             (t.Type = 2 AndAlso t.From = "-" AndAlso t.Account.Equals(inAccode, StringComparison.OrdinalIgnoreCase)))).Sum(Function(t) t.Qty)
        Return CInt(Data.FreeShares(inAccode, inStock) - pending)
    End Function

    ''' <summary>The ref no of an outstanding transfer that is the same as this one, else 0.</summary>
    Public Function checkStockTransfer(ByVal accode As String, ByVal type As Integer, ByVal objFrom As String, ByVal objTo As String, ByVal stocknum As String, ByVal qty As String) As Integer
        Data.SettleTransfers()
        Dim same = Data.Transfers.FirstOrDefault(Function(t) t.Status = "OP" AndAlso t.Account.Equals(accode & "", StringComparison.OrdinalIgnoreCase) AndAlso
            t.Type = type AndAlso t.From = Side(objFrom) AndAlso t.To = Side(objTo) AndAlso t.Stock = stocknum AndAlso CStr(t.Qty) = Trim(qty))
        Return If(same Is Nothing, 0, same.RefNo)
    End Function

    ''' <summary>
    ''' Keeps a transfer of the caller's account (executeDate yyyyMMdd) and answers its ref no; 0 when it is
    ''' refused (not signed in, not the caller's account, no such stock, quantity below 1, bad date). It is
    ''' carried out at the cut-off of its execution date, at once when that has passed.
    ''' </summary>
    Public Function InputStockTransferWithDate(ByVal accode As String, ByVal type As Integer, ByVal ifrom As String, ByVal ito As String, ByVal stockno As String, ByVal qty As Integer, ByVal status As String, ByVal inputter As String, ByVal withdrawby As String, ByVal executeDate As String) As Integer
        Dim exec As Date
        If OwnAccount(accode) Is Nothing OrElse Data.StockRow(stockno) Is Nothing OrElse qty < 1 OrElse type < 0 OrElse type > 2 OrElse
            Not Date.TryParseExact(executeDate, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, exec) Then Return 0
        Dim t As New StockTransfer With {.RefNo = Data.Transfers.Count + 1, .Account = OwnAccount(accode).Code, .Type = type, .From = Side(ifrom), .To = Side(ito),
            .Stock = stockno, .Qty = qty, .Status = status, .Inputter = inputter, .WithdrawBy = Side(withdrawby), .InputTime = Now, .ExecDate = exec}
        Data.Transfers.Add(t)
        Data.SettleTransfers()
        Return t.RefNo
    End Function

    ''' <summary>Withdraws an outstanding transfer of the caller's accounts (status WD); False when it is not outstanding.</summary>
    Public Function CancelStockTransfer(ByVal ref_no As String, ByVal withdrawby As String) As Boolean
        Data.SettleTransfers()
        Dim t = Data.Transfers.FirstOrDefault(Function(x) CStr(x.RefNo) = Trim(ref_no))
        If t Is Nothing OrElse t.Status <> "OP" OrElse OwnAccount(t.Account) Is Nothing Then Return False
        t.Status = "WD"
        t.WithdrawBy = Side(withdrawby)
        Return True
    End Function

    ''' <summary>
    ''' Transfer records "~%~" of 12 "~:~" fields: ref no, account, type, from, to, stock, quantity, status,
    ''' inputter, input time, withdrawn by, execution date.
    ''' </summary>
    Private Function TransferLog(ByVal keep As Func(Of StockTransfer, Boolean)) As String
        Data.SettleTransfers()
        Return String.Join("~%~", Data.Transfers.Where(keep).Select(Function(t) String.Join(Sep, {CStr(t.RefNo), t.Account, CStr(t.Type), t.From, t.To, t.Stock,
            CStr(t.Qty), t.Status, t.Inputter, t.InputTime.ToString("yyyy-MM-dd HH:mm:ss"), t.WithdrawBy, t.ExecDate.ToString("yyyy-MM-dd")})))
    End Function

    ''' <summary>The transfers of one of the caller's accounts.</summary>
    Public Function GetTransferLogWithDate(ByVal accode As String) As String
        If OwnAccount(accode) Is Nothing Then Return ""
        Return TransferLog(Function(t) t.Account.Equals(accode, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>The transfers of the user's accounts and those the user entered.</summary>
    Public Function GetAllTransferLogWithDate(ByVal userid As String) As String
        Dim u = LoginUser
        If u Is Nothing OrElse Not u.ID.Equals(userid & "", StringComparison.OrdinalIgnoreCase) Then Return ""
        Return TransferLog(Function(t) OwnAccount(t.Account) IsNot Nothing OrElse t.Inputter.Equals(u.ID, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>Sets the signed-in user's maximum contracts per order (what GetMaxDContract answers): "T", or "F".</summary>
    Public Function SetMaxDContract(ByVal userid As String, ByVal maxDContract As Integer) As String
        Dim u = LoginUser
        If u Is Nothing OrElse Not u.ID.Equals(userid & "", StringComparison.OrdinalIgnoreCase) OrElse maxDContract < 1 Then Return "F"
        u.Row("maxcontract") = CStr(maxDContract)
        Return "T"
    End Function
End Class

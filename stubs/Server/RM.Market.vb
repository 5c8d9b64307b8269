' Stands in for the RM web methods of the market-data and positions jobs (Mkt Data and P/L tabs of
' OATS's frmMain): stock snapshots, the user-defined chain lists, stock holdings and margins.

Partial Public Class User
    ''' <summary>The user's three contract groups as SetDefinedGroup last sent them (kept for the server's life).</summary>
    Public DefinedGroups As String = ""
End Class

Partial Public Class Account
    ''' <summary>Short calls covered by stock: contract → contracts covered.</summary>
    Public ReadOnly Covered As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
End Class

Partial Public Class ServerData
    Private holdingsTable As Table

    ''' <summary>The stocks each account holds (holdings.txt: account, stock number, quantity).</summary>
    Public ReadOnly Property Holdings As Table
        Get
            If holdingsTable Is Nothing Then holdingsTable = New Table(Path.Combine(Folder, "holdings.txt"))
            Return holdingsTable
        End Get
    End Property

    ''' <summary>The stock whose option code a contract starts with, Nothing when none.</summary>
    Public Function StockOf(ByVal contract As String) As Dictionary(Of String, String)
        Return Tables("stocks").Rows.FirstOrDefault(Function(r) contract.StartsWith(r("optcode"), StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>Shares per contract: the board lot (P15) of the contract's stock; 0 for a contract of no stock.</summary>
    Public Function ContractSize(ByVal contract As String) As Integer
        Dim s = StockOf(contract)
        Return If(s Is Nothing, 0, CInt(Num(s("P15"))))
    End Function

    ''' <summary>
    ''' Margin of one short contract: its settlement price plus 15% of the stock's previous close
    ''' less the amount the option is out of the money (at least 5% of the close), times the
    ''' contract size; 0 for an unknown contract. A long contract needs none.
    ''' </summary>
    Public Function MarginPerLot(ByVal contract As String) As Double
        Dim c = Tables("contracts").Find(contract)
        Dim s = StockOf(contract)
        If c Is Nothing OrElse s Is Nothing Then Return 0
        Dim close = Num(s("P6"))
        Dim strike = Num(contract.Substring(3, contract.Length - 5))
        Dim outOfMoney = If(IsCall(contract), Math.Max(strike - close, 0), Math.Max(close - strike, 0))
        Return (Num(c("settle")) + Math.Max(0.15 * close - outOfMoney, 0.05 * close)) * ContractSize(contract)
    End Function

    ''' <summary>Month letters A-L are calls, M-X puts.</summary>
    Public Shared Function IsCall(ByVal contract As String) As Boolean
        Return contract(contract.Length - 2) < "M"c
    End Function

    ''' <summary>A number of the data, 0 for an empty or "-" field.</summary>
    Public Shared Function Num(ByVal text As String) As Double
        Dim d As Double
        Return If(Double.TryParse(text, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d), d, 0)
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

    ''' <summary>The signed-in user's contract groups: groups split by "~%~", the "call / put" entries of a group by "~:~".</summary>
    Public Function GetDefinedGroup(ByVal accode As String) As String
        Dim u = LoginUser
        If u Is Nothing OrElse Not u.ID.Equals(accode, StringComparison.OrdinalIgnoreCase) Then Return ""
        Return u.DefinedGroups
    End Function

    ''' <summary>Keeps the signed-in user's contract groups (format of GetDefinedGroup): "T", or "F" for another user.</summary>
    Public Function SetDefinedGroup(ByVal list As String, ByVal accode As String) As String
        Dim u = LoginUser
        If u Is Nothing OrElse Not u.ID.Equals(accode, StringComparison.OrdinalIgnoreCase) Then Return "F"
        u.DefinedGroups = If(list, "")
        Return "T"
    End Function

    ''' <summary>
    ''' The stocks an account holds: "stock~:~total qty~:~cover qty~:~nominal price" records joined by
    ''' "~:~"; the cover quantity is the shares that cover short calls of the stock.
    ''' </summary>
    Public Function getStockAsset3(ByVal inAccode As String) As String
        Dim a As Account = Nothing
        If Not Data.Accounts.TryGetValue(inAccode & "", a) Then Return ""
        Dim records As New List(Of String)
        For Each h In Data.Holdings.Rows.Where(Function(r) r("account").Equals(a.Code, StringComparison.OrdinalIgnoreCase))
            Dim stock = Data.Tables("stocks").Find(h("stock"))
            If stock Is Nothing Then Continue For
            Dim cover = a.Covered.Where(Function(c) Data.StockOf(c.Key) Is stock).Sum(Function(c) c.Value * Data.ContractSize(c.Key))
            records.Add(String.Join(Sep, h("stock"), h("qty"), cover, stock("P5")))
        Next
        Return String.Join(Sep, records)
    End Function
End Class

' Stands in for the trading server's order book and the exchange behind it: orders kept per account,
' pending → outstanding → filled against the contracts' prices in data\contracts.txt, withdrawn, rejected;
' every change is one 18-field record (clsOrder of OATS) pushed on the user's order feed. Fills make the
' positions and cash movements from which balances and P/L are computed.

''' <summary>
''' One record of the order feed and of RecoverAllOrders_2. An order's own record (its status changes as it
''' goes) or a fill (DNOG) or withdrawal (WDOG) of it, which has its own number and RefNo = the order's.
''' </summary>
Public Class OrderRecord
    Public No As Long
    Public Account As Account
    Public Contract As String
    Public Time As DateTime
    ''' <summary>1 buy, 0 sell (as wInputOrder sends it).</summary>
    Public Buy As Integer
    Public Price As Double
    Public Qty As Long
    ''' <summary>An order: filled + withdrawn so far. A fill or withdrawal: its quantity.</summary>
    Public PartQty As Long
    Public ExecTime As DateTime
    ''' <summary>Four letters: OPNO, PANO, OSOG, DNOG, WDOG, RJOG.</summary>
    Public Status As String
    Public AE As String
    Public RefNo As Long
    Public ExecPrice As Double
    Public InputBy As String
    Public WithdrawBy As String = ""
    ''' <summary>1 open, 2 close.</summary>
    Public OpenClose As Integer
    Public Message As String = ""
    Public CoverPut As Boolean
    Public Flag As Integer
    ''' <summary>An order waiting for the exchange (acceptance or a withdrawal) is not handled before this.</summary>
    Public Due As DateTime
    ''' <summary>Withdrawals asked for (ReduceOrder) and not yet done: quantity and who asked.</summary>
    Public Withdrawing As Long
    Public WithdrawingBy As String

    Public ReadOnly Property Remaining As Long
        Get
            Return Qty - PartQty
        End Get
    End Property

    Public ReadOnly Property IsLive As Boolean
        Get
            Return Status = "OPNO" OrElse Status = "PANO" OrElse Status = "OSOG"
        End Get
    End Property

    ''' <summary>The 18 fields; the status is split into fields 9 and 13.</summary>
    Public Function Fields() As String()
        Dim inv = Globalization.CultureInfo.InvariantCulture
        Return {CStr(No), Account.Code, Contract, Time.ToString("yyyy-MM-dd HH:mm:ss"), CStr(Buy), Price.ToString(inv), CStr(Qty),
                CStr(PartQty), If(ExecTime = Nothing, "", ExecTime.ToString("yyyy-MM-dd HH:mm:ss")), Status.Substring(0, 2), AE,
                CStr(RefNo), ExecPrice.ToString(inv), Status.Substring(2, 2), InputBy, WithdrawBy, CStr(OpenClose), Message}
    End Function
End Class

''' <summary>An option position of an account: brought forward (positions.txt) and today's fills.</summary>
Public Class Position
    Public Contract As String
    ''' <summary>Contracts bought and sold, brought forward and today.</summary>
    Public Bought As Long
    Public Sold As Long
    ''' <summary>Of a short call, the contracts covered by the account's shares.</summary>
    Public Covered As Long
    ''' <summary>What positions.txt brought forward.</summary>
    Public BroughtLong As Long
    Public BroughtShort As Long
    ''' <summary>Today's fills: Σ quantity × price, bought and sold.</summary>
    Public BoughtValue As Double
    Public SoldValue As Double

    Public ReadOnly Property Net As Long
        Get
            Return Bought - Sold
        End Get
    End Property
End Class

''' <summary>Cash into (+) or out of (−) an account: the premium of a fill.</summary>
Public Class CashMove
    Public Time As DateTime
    Public Amount As Double
    Public Fill As OrderRecord
End Class

''' <summary>A withdrawal or reduction asked for (ReduceOrder): the amended-order list.</summary>
Public Class Amendment
    Public No As Long
    Public Order As OrderRecord
    Public Qty As Long
    Public Time As DateTime
    ''' <summary>0 received, 3 processed (the withdrawal record is No of Done), 4 refused.</summary>
    Public Status As Integer
    Public Done As OrderRecord
End Class

Partial Public Class Account
    ''' <summary>Orders in entry order (their own records).</summary>
    Public ReadOnly Orders As New List(Of OrderRecord)
    ''' <summary>Fill and withdrawal records, in time order.</summary>
    Public ReadOnly Events As New List(Of OrderRecord)
    Public ReadOnly Fills As New List(Of OrderRecord)
    Public ReadOnly CashMoves As New List(Of CashMove)
    Public ReadOnly Amendments As New List(Of Amendment)

    ''' <summary>The opening balance (accounts.txt) and every cash movement since.</summary>
    Public Function Cash() As Double
        Return Val(Row("balance")) + CashMoves.Sum(Function(c) c.Amount)
    End Function

    ''' <summary>"T" in the approval column: its orders wait for a supervisor (PANO).</summary>
    Public ReadOnly Property NeedsApproval As Boolean
        Get
            Return Row.ContainsKey("approval") AndAlso Row("approval") = "T"
        End Get
    End Property
End Class

Partial Public Class User
    ''' <summary>A supervisor sees and approves the orders of every account.</summary>
    Public ReadOnly Property IsSupervisor As Boolean
        Get
            Return HasFlag("SUPERVISOR")
        End Get
    End Property

    Public Function Sees(ByVal a As Account) As Boolean
        Return IsSupervisor OrElse a.User Is Me
    End Function
End Class

Partial Public Class ServerData
    Private lastOrderNo As Long = 100000
    ''' <summary>A user's quote requests: "USER CONTRACT" → last time; one per contract in QuoteInterval.</summary>
    Public ReadOnly QuoteRequests As New Dictionary(Of String, DateTime)
    Public Shared QuoteInterval As TimeSpan = TimeSpan.FromSeconds(30)
    Public ReadOnly SentSMS As New List(Of String)

    Private _positions As Dictionary(Of String, Dictionary(Of String, Position))

    ''' <summary>Option positions: account → contract → position (positions.txt, then the fills).</summary>
    Public ReadOnly Property Positions As Dictionary(Of String, Dictionary(Of String, Position))
        Get
            If _positions Is Nothing Then
                _positions = New Dictionary(Of String, Dictionary(Of String, Position))(StringComparer.OrdinalIgnoreCase)
                For Each r In New Table(Path.Combine(Folder, "positions.txt")).Rows
                    PositionsOf(r("account"))(r("contract")) = New Position With {.Contract = r("contract"), .Bought = CLng(r("long")), .Sold = CLng(r("short")),
                        .BroughtLong = CLng(r("long")), .BroughtShort = CLng(r("short")), .Covered = CLng(r("covered"))}
                Next
            End If
            Return _positions
        End Get
    End Property

    Public Function PositionsOf(ByVal account As String) As Dictionary(Of String, Position)
        If Not Positions.ContainsKey(account) Then Positions(account) = New Dictionary(Of String, Position)(StringComparer.OrdinalIgnoreCase)
        Return Positions(account)
    End Function

    ''' <summary>The account's position in a contract (a new empty one when it has none).</summary>
    Public Function PositionOf(ByVal account As String, ByVal contract As String) As Position
        Dim ps = PositionsOf(account)
        If Not ps.ContainsKey(contract) Then ps(contract) = New Position With {.Contract = contract}
        Return ps(contract)
    End Function

    Public Function NextOrderNo() As Long
        lastOrderNo += 1
        Return lastOrderNo
    End Function

    ''' <summary>Every order record of every account, by number.</summary>
    Public Function FindOrder(ByVal no As Long) As OrderRecord
        For Each a In Accounts.Values
            For Each o In a.Orders
                If o.No = no Then Return o
            Next
            For Each o In a.Events
                If o.No = no Then Return o
            Next
        Next
        Return Nothing
    End Function

    Public Function Contract(ByVal code As String) As Dictionary(Of String, String)
        Return Tables("contracts").Find(code & "")
    End Function

    ''' <summary>The stock whose option code starts the contract code, Nothing for an index option.</summary>
    Public Function Underlying(ByVal contract As String) As Dictionary(Of String, String)
        Return Tables("stocks").Rows.FirstOrDefault(Function(r) contract.Length > 3 AndAlso r("optcode").Equals(contract.Substring(0, 3), StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>Shares per contract: the stock's board lot (P15); an index option is HK$50 a point.</summary>
    Public Function Lot(ByVal contract As String) As Integer
        Dim s = Underlying(contract)
        Return If(s Is Nothing, 50, CInt(Val(s("P15"))))
    End Function

    Public Shared Function Strike(ByVal contract As String) As Double
        Return Val(contract.Substring(3, contract.Length - 5))
    End Function

    ''' <summary>A contract's price field (P11 last, P400 bid 1 …), 0 when empty or "-".</summary>
    Public Function Price(ByVal contract As String, ByVal fid As String) As Double
        Dim r = Me.Contract(contract)
        If r Is Nothing OrElse Not r.ContainsKey(fid) Then Return 0
        Return Val(r(fid))
    End Function

    ''' <summary>
    ''' Margin of one short contract: its settlement price plus 15% of the stock's previous close less the
    ''' amount it is out of the money (at least 5% of the close), times the lot; 0 for a contract of no stock.
    ''' </summary>
    Public Function MarginPerContract(ByVal contract As String) As Double
        Dim s = Underlying(contract)
        If s Is Nothing OrElse Me.Contract(contract) Is Nothing Then Return 0
        Dim close = Val(s("P6"))
        Dim k = Strike(contract)
        Dim otm = Math.Max(0, If(contract(contract.Length - 2) < "M"c, k - close, close - k))
        Return Math.Round((Val(Me.Contract(contract)("settle")) + Math.Max(0.15 * close - otm, 0.05 * close)) * Lot(contract), 2)
    End Function

    ''' <summary>Cash that covers one short put: the stock bought at the strike.</summary>
    Public Function CoverPutPerContract(ByVal contract As String) As Double
        Return Strike(contract) * Lot(contract)
    End Function

    ''' <summary>Value at the strike (qty × lot × strike).</summary>
    Public Function Notional(ByVal contract As String, ByVal qty As Long) As Double
        Return qty * Lot(contract) * Strike(contract)
    End Function

    ''' <summary>
    ''' What the account can still spend: cash, less the margin of its short positions, less what its live
    ''' orders to open would take (a buy's premium, a sell's margin or cover).
    ''' </summary>
    Public Function Available(ByVal a As Account) As Double
        Dim need = PositionsOf(a.Code).Values.Where(Function(p) p.Net < 0).Sum(Function(p) -p.Net * MarginPerContract(p.Contract))
        For Each o In a.Orders.Where(Function(x) x.IsLive AndAlso x.OpenClose = 1)
            If o.Buy = 1 Then
                need += o.Remaining * Lot(o.Contract) * o.Price
            Else
                need += o.Remaining * If(o.CoverPut, CoverPutPerContract(o.Contract), MarginPerContract(o.Contract))
            End If
        Next
        Return a.Cash() - need
    End Function
End Class

''' <summary>
''' The exchange: every tick it accepts the orders that are due (OPNO → OSOG, or RJOG), carries out the
''' withdrawals asked for (WDOG), and fills the outstanding orders that the contracts' bid and ask meet
''' (DNOG). A fill takes the quantity of the price levels it meets (P400-P404/P170-P174 bids,
''' P410-P414/P180-P184 asks) and sends the contract's new last price and quantities on the feed.
''' </summary>
Public Class Exchange
    ''' <summary>How long the exchange takes to accept an order or a withdrawal.</summary>
    Public Shared Latency As TimeSpan = TimeSpan.FromMilliseconds(300)
    Private ReadOnly data As ServerData
    Private ReadOnly feed As FeedServer
    Private ReadOnly timer As Timer

    Public Sub New(ByVal data As ServerData, ByVal feed As FeedServer)
        Me.data = data
        Me.feed = feed
        timer = New Timer(AddressOf Tick, Nothing, 100, 100)
    End Sub

    Public Sub [Stop]()
        timer.Dispose()
    End Sub

    ''' <summary>Sends a record to the order feed of every user who sees its account or entered it.</summary>
    Public Sub Push(ByVal r As OrderRecord)
        Dim line = String.Join("|", r.Fields())
        Dim users = data.Users.Values.Where(Function(u) u.Sees(r.Account) OrElse u.ID.Equals(r.InputBy, StringComparison.OrdinalIgnoreCase))
        For Each u In users
            feed.PushOrder(u.ID, line)
        Next
    End Sub

    ''' <summary>A new order: PANO where the account needs a supervisor's approval (unless one entered it), else OPNO.</summary>
    Public Function Enter(ByVal o As OrderRecord, ByVal enteredBy As User) As OrderRecord
        o.No = data.NextOrderNo()
        o.RefNo = o.No
        o.Time = Now
        o.Status = If(o.Account.NeedsApproval AndAlso Not enteredBy.IsSupervisor, "PANO", "OPNO")
        o.Due = Now + Latency
        o.Account.Orders.Add(o)
        Push(o)
        Return o
    End Function

    ''' <summary>A withdrawal record (WDOG) of part or all of a live order.</summary>
    Public Sub Withdraw(ByVal o As OrderRecord, ByVal qty As Long, ByVal by As String)
        Dim w = Child(o, "WDOG", qty)
        w.WithdrawBy = by
        o.PartQty += qty
        If o.Remaining = 0 Then o.Status = "WDOG"
        o.WithdrawBy = by
        Push(w)
        For Each am In o.Account.Amendments.Where(Function(x) x.Order Is o AndAlso x.Status = 0)
            am.Status = 3
            am.Done = w
        Next
    End Sub

    ''' <summary>A refusal (RJOG): of the order itself, or with a number of its own for a withdrawal that came too late.</summary>
    Public Sub Reject(ByVal o As OrderRecord, ByVal message As String, ByVal by As String, Optional ByVal ofWithdrawal As Boolean = False)
        If ofWithdrawal Then
            Dim r = Child(o, "RJOG", o.Withdrawing)
            r.WithdrawBy = by
            r.Message = message
            Push(r)
            For Each am In o.Account.Amendments.Where(Function(x) x.Order Is o AndAlso x.Status = 0)
                am.Status = 4
            Next
        Else
            o.Status = "RJOG"
            o.ExecTime = Now
            o.Message = message
            o.WithdrawBy = by
            Push(o)
        End If
    End Sub

    ''' <summary>A fill (DNOG) of qty at price: the position, the cash and the feed follow.</summary>
    Public Sub Fill(ByVal o As OrderRecord, ByVal qty As Long, ByVal price As Double)
        Dim f = Child(o, "DNOG", qty)
        f.ExecPrice = price
        o.PartQty += qty
        If o.Remaining = 0 Then o.Status = "DNOG"
        o.ExecTime = f.ExecTime
        o.ExecPrice = price
        Dim pos = data.PositionOf(o.Account.Code, o.Contract)
        Dim value = qty * data.Lot(o.Contract) * price
        If o.Buy = 1 Then
            pos.Bought += qty
            pos.BoughtValue += qty * price
        Else
            pos.Sold += qty
            pos.SoldValue += qty * price
        End If
        o.Account.Fills.Add(f)
        o.Account.CashMoves.Add(New CashMove With {.Time = f.ExecTime, .Amount = If(o.Buy = 1, -value, value), .Fill = f})
        Push(f)
    End Sub

    Private Function Child(ByVal o As OrderRecord, ByVal status As String, ByVal qty As Long) As OrderRecord
        Dim c As New OrderRecord With {.No = data.NextOrderNo(), .Account = o.Account, .Contract = o.Contract, .Time = o.Time, .Buy = o.Buy,
            .Price = o.Price, .Qty = qty, .PartQty = qty, .ExecTime = Now, .Status = status, .AE = o.AE, .RefNo = o.No,
            .InputBy = o.InputBy, .OpenClose = o.OpenClose, .CoverPut = o.CoverPut, .Flag = o.Flag}
        o.Account.Events.Add(c)
        Return c
    End Function

    ''' <summary>Why the exchange refuses a new order, Nothing when it takes it.</summary>
    Private Function Refusal(ByVal o As OrderRecord) As String
        If o.Account.Row("status") <> "A" Then Return "Account not active"
        If o.OpenClose = 2 Then
            ' A close may not exceed the position left after the other live closes of the same side.
            Dim net = data.PositionOf(o.Account.Code, o.Contract).Net
            Dim held = If(o.Buy = 1, -net, net)
            Dim closing = o.Account.Orders.Where(Function(x) x IsNot o AndAlso x.Status = "OSOG" AndAlso x.OpenClose = 2 AndAlso x.Buy = o.Buy AndAlso x.Contract = o.Contract).Sum(Function(x) x.Remaining)
            If o.Qty > held - closing Then Return "Not enough position to close"
        End If
        Return Nothing
    End Function

    Private Sub Tick(ByVal state As Object)
        Try
            SyncLock data
                For Each a In data.Accounts.Values
                    For Each o In a.Orders.Where(Function(x) x.IsLive AndAlso x.Due <= Now).ToList()
                        If o.Withdrawing > 0 Then
                            Dim q = Math.Min(o.Withdrawing, o.Remaining)
                            If q > 0 Then Withdraw(o, q, o.WithdrawingBy) Else Reject(o, "Order already done", o.WithdrawingBy, True)
                            o.Withdrawing = 0
                            If Not o.IsLive Then Continue For
                        End If
                        If o.Status = "OPNO" Then
                            Dim why = Refusal(o)
                            If why IsNot Nothing Then
                                Reject(o, why, "")
                                Continue For
                            End If
                            o.Status = "OSOG"
                            Push(o)
                        End If
                        If o.Status = "OSOG" Then Match(o)
                    Next
                    ' A withdrawal asked for after the order was done.
                    For Each o In a.Orders.Where(Function(x) Not x.IsLive AndAlso x.Withdrawing > 0 AndAlso x.Due <= Now).ToList()
                        Reject(o, "Order already done", o.WithdrawingBy, True)
                        o.Withdrawing = 0
                    Next
                Next
            End SyncLock
        Catch ex As Exception
            Console.WriteLine("Exchange: " & ex.ToString())
        End Try
    End Sub

    ''' <summary>Fills an outstanding order level by level while the opposite side's price meets it.</summary>
    Private Sub Match(ByVal o As OrderRecord)
        If data.Contract(o.Contract) Is Nothing Then Return
        Dim changed As New Dictionary(Of String, String)
        Dim priceFid = If(o.Buy = 1, 410, 400)
        Dim qtyFid = If(o.Buy = 1, 180, 170)
        For level = 0 To 4
            If o.Remaining = 0 Then Exit For
            Dim p = data.Price(o.Contract, "P" & (priceFid + level))
            Dim avail = CLng(data.Price(o.Contract, "P" & (qtyFid + level)))
            If p <= 0 OrElse avail <= 0 OrElse If(o.Buy = 1, p > o.Price, p < o.Price) Then Continue For
            Dim q = Math.Min(avail, o.Remaining)
            Fill(o, q, p)
            changed("P" & (qtyFid + level)) = CStr(avail - q)
            changed("P11") = CStr(p)
            changed("P16") = CStr(q)
        Next
        If changed.Count > 0 Then feed.SetFields(ServerData.FeedTables.First(Function(t) t.Value = "contracts").Key & o.Contract, changed)
    End Sub
End Class

' Stands in for the RM web service: the web methods that OATS calls right after a login to load the
' session (accounts, the user's rights and limits, stocks, contracts and their expiries, contract groups,
' margin factors, notification types, the password reminder). Replies are computed from
' the data files (README "Server stand-in"); each method says its format.

Partial Public Class ServerData
    ''' <summary>The contract groups that each account saved (SetDefinedGroup), kept for the server's life.</summary>
    Public ReadOnly DefinedGroups As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>The key=value lines of a data file.</summary>
    Public Function Settings(ByVal fileName As String) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each line In Text(fileName).Split(ChrW(10))
            Dim kv = line.Trim().Split("="c)
            If kv.Length = 2 AndAlso Not line.StartsWith("#") Then d(kv(0).Trim()) = kv(1).Trim()
        Next
        Return d
    End Function
End Class

Partial Public Class User
    ''' <summary>Set by ResetPwReminder: no more password reminders for this user.</summary>
    Public NoReminder As Boolean
End Class

Partial Public Class RM
    Private Function FlagOf(ByVal userid As String, ByVal flag As String) As String
        Dim u As User = Nothing
        Return If(Data.Users.TryGetValue(userid & "", u) AndAlso u.HasFlag(flag), "T", "F")
    End Function

    ''' <summary>
    ''' The accounts the user sees (a supervisor: all), records "~%~", fields "~:~": code, status, "T" when
    ''' the account has orders today, name, AE code, balance, mobile, hedged (T/F).
    ''' </summary>
    Public Function GetAcct(ByVal userid As String) As String
        Dim u As User = Nothing
        If Not Data.Users.TryGetValue(userid & "", u) Then Return ""
        Return String.Join(RecSep, Data.Accounts.Values.Where(Function(a) u.Sees(a)).Select(Function(a) String.Join(Sep, {a.Code, a.Row("status"),
            If(a.Orders.Any(), "T", "F"),
            a.Row("name"), a.Row("ae"), a.Row("balance"), a.Row("mobile"), a.Row("hedged")})))
    End Function

    ''' <summary>True for an account whose hedged column is T.</summary>
    Public Function CheckHedgedAccount(ByVal inAccode As String) As Boolean
        Dim a As Account = Nothing
        Return Data.Accounts.TryGetValue(inAccode & "", a) AndAlso a.Row("hedged") = "T"
    End Function

    ''' <summary>"T" for a user flagged SUPERVISOR, else "F".</summary>
    Public Function CheckSupervisor(ByVal userid As String) As String
        Return FlagOf(userid, "SUPERVISOR")
    End Function

    ''' <summary>"T" for a user flagged BRANCHMANAGER, else "F".</summary>
    Public Function CheckBranchManager(ByVal userid As String) As String
        Return FlagOf(userid, "BRANCHMANAGER")
    End Function

    ''' <summary>"T" for a user flagged INTERNETAE, else "F".</summary>
    Public Function CheckInternetAE(ByVal userid As String) As String
        Return FlagOf(userid, "INTERNETAE")
    End Function

    ''' <summary>"T" for a user flagged SMS (done orders are sent by SMS), else "F".</summary>
    Public Function CheckEnableSMS(ByVal userid As String) As String
        Return FlagOf(userid, "SMS")
    End Function

    ''' <summary>"T" for a user flagged PRICEFEED (stock prices come by the feed), else "F".</summary>
    Public Function CheckStockPriceFeed(ByVal userid As String) As String
        Return FlagOf(userid, "PRICEFEED")
    End Function

    ''' <summary>"T" for a user flagged PASSOCWARN, else "F".</summary>
    Public Function GetPassOCWarn(ByVal userid As String) As String
        Return FlagOf(userid, "PASSOCWARN")
    End Function

    ''' <summary>The user's maximum contracts per order (column maxcontract), 0 when none is set.</summary>
    Public Function GetMaxDContract(ByVal userid As String) As Integer
        Dim u As User = Nothing
        If Not Data.Users.TryGetValue(userid & "", u) Then Return 0
        Return CInt(Val(u.Row("maxcontract")))
    End Function

    ''' <summary>The margin factors of margin.txt: "MM~:~IM".</summary>
    Public Function GetMarginFactor() As String
        Dim s = Data.Settings("margin.txt")
        Return s("MM") & Sep & s("IM")
    End Function

    ''' <summary>
    ''' Seven "~:~" fields a stock, all in one list: number, name, option code, previous close (P6), lot
    ''' size (P15), dividend date (yyyy-mm-dd or empty), corporate action (1/0). One name serves every version.
    ''' </summary>
    Public Function NewGetStockInfo(ByVal version As String) As String
        Return String.Join(Sep, Data.Tables("stocks").Rows.Select(Function(r) String.Join(Sep, {r("number"), r("name"), r("optcode"), r("P6"), r("P15"), r("divdate"), r("corpaction")})))
    End Function

    ''' <summary>Records "~%~" of two "~:~" fields: contract code, settlement price.</summary>
    Public Function NewgetContracts() As String
        Return String.Join(RecSep, Data.Tables("contracts").Rows.Select(Function(r) r("contract") & Sep & r("settle")))
    End Function

    ''' <summary>
    ''' Comma-separated: the server's today as year, month, day, then year, month, day of the last trading
    ''' day of each expiry month of the contracts (their P4, P5, P6), in date order.
    ''' </summary>
    Public Function GetLastTradingDate() As String
        Dim days = Data.Tables("contracts").Rows.Select(Function(r) New Date(CInt(r("P4")), CInt(r("P5")), CInt(r("P6")))).
            GroupBy(Function(d) d.Year * 100 + d.Month).Select(Function(g) g.First()).OrderBy(Function(d) d)
        Return String.Join(",", {Today}.Concat(days).Select(Function(d) d.Year & "," & d.Month & "," & d.Day))
    End Function

    ''' <summary>
    ''' The default option chain: call and put codes in pairs, "~:~"-separated — each call of the contracts
    ''' whose put of the same stock, strike and expiry (month letter + 12) is listed too.
    ''' </summary>
    Public Function GetDefaultContracts() As String
        Dim codes = Data.Tables("contracts").Rows.Select(Function(r) r("contract")).ToList()
        Dim pairs As New List(Of String)
        For Each c In codes
            Dim m = c(c.Length - 2)
            If m < "A"c OrElse m > "L"c Then Continue For
            Dim put = c.Substring(0, c.Length - 2) & ChrW(AscW(m) + 12) & c.Substring(c.Length - 1)
            If codes.Contains(put) Then pairs.Add(c & Sep & put)
        Next
        Return String.Join(Sep, pairs)
    End Function

    ''' <summary>The account's saved contract groups, as SetDefinedGroup took them ("" when none).</summary>
    Public Function GetDefinedGroup(ByVal accode As String) As String
        Dim g As String = Nothing
        Return If(Data.DefinedGroups.TryGetValue(accode & "", g), g, "")
    End Function

    ''' <summary>Keeps the groups: groups "~%~", each group's "call / put" entries "~:~". "T".</summary>
    Public Function SetDefinedGroup(ByVal list As String, ByVal accode As String) As String
        Data.DefinedGroups(accode & "") = list
        Return "T"
    End Function

    ''' <summary>
    ''' The user's notification types (column requests, already in the reply's form): the first type, then
    ''' type,flag pairs (flag T/F), comma-separated; "" when none.
    ''' </summary>
    Public Function RequestList(ByVal userid As String) As String
        Dim u As User = Nothing
        Return If(Data.Users.TryGetValue(userid & "", u), u.Row("requests").Replace(" ", ""), "")
    End Function

    ''' <summary>
    ''' Days since the user's last password change (column pwchanged) when that is 90 or more and the
    ''' reminder is not turned off; else "".
    ''' </summary>
    Public Function ChkPwReminder(ByVal userID As String) As String
        Dim u As User = Nothing
        Dim changed As Date
        If Not Data.Users.TryGetValue(userID & "", u) OrElse u.NoReminder OrElse Not Date.TryParse(u.Row("pwchanged"), changed) Then Return ""
        Dim days = CInt((Today - changed).TotalDays)
        Return If(days >= 90, CStr(days), "")
    End Function

    ''' <summary>Turns the user's password reminder off. "T".</summary>
    Public Function ResetPwReminder(ByVal userID As String) As String
        Dim u As User = Nothing
        If Data.Users.TryGetValue(userID & "", u) Then u.NoReminder = True
        Return "T"
    End Function
End Class

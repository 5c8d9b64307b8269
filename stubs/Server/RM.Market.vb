' Stands in for the RM web methods of the market-data and positions jobs (Mkt Data and P/L tabs of
' OATS's frmMain): stock snapshots and the user-defined chain lists.

Partial Public Class User
    ''' <summary>The user's three contract groups as SetDefinedGroup last sent them (kept for the server's life).</summary>
    Public DefinedGroups As String = ""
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
End Class

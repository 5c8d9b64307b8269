' Stands in for the RM web service's margin table (frmMarginTable): more of the Partial class RM, computed
' from data\contracts.txt and data\stocks.txt.
Partial Public Class RM
    ''' <summary>
    ''' The contracts of an option code (comm) in one month (month: its call-month code, e.g. "A7"; "" for
    ''' all) and side (pc: "C" or "P"; "" for both), by month, calls first, then strike: records
    ''' "contract~:~settlement price~:~delta~:~last price~:~margin per lot", "~%~"-separated. The margin is
    ''' the order book's short margin (MarginPerContract). Delta is Black-Scholes without interest or
    ''' dividend, at the volatility that gives the last price (the settlement price before a trade) on the
    ''' stock's nominal price, to the expiry day; empty where there is no stock or no such volatility.
    ''' </summary>
    Public Function getMarginTable(ByVal comm As String, ByVal month As String, ByVal pc As String) As String
        Dim rows As New List(Of Tuple(Of String, String))
        For Each r In Data.Tables("contracts").Rows
            Dim c = r("contract")
            If c.Length < 6 OrElse Not c.StartsWith(comm & "", StringComparison.OrdinalIgnoreCase) Then Continue For
            Dim isCall = c(c.Length - 2) < "M"c
            Dim callMonth = If(isCall, c(c.Length - 2), ChrW(AscW(c(c.Length - 2)) - 12)) & c(c.Length - 1)
            If (month & "") <> "" AndAlso callMonth <> month Then Continue For
            If (pc & "") <> "" AndAlso pc <> If(isCall, "C", "P") Then Continue For
            Dim last = Val(r("P11"))
            Dim sortKey = callMonth(1) & callMonth(0) & If(isCall, "C", "P") & ServerData.Strike(c).ToString("000000000.000", Globalization.CultureInfo.InvariantCulture)
            rows.Add(Tuple.Create(sortKey, String.Join(Sep, c, r("settle"), Delta(r, isCall, If(last > 0, last, Val(r("settle")))), r("P11"), Num(Data.MarginPerContract(c)))))
        Next
        Return String.Join(RecSep, rows.OrderBy(Function(t) t.Item1, StringComparer.Ordinal).Select(Function(t) t.Item2))
    End Function

    Private Function Delta(ByVal contract As Dictionary(Of String, String), ByVal isCall As Boolean, ByVal price As Double) As String
        Dim stock = Data.Underlying(contract("contract"))
        If stock Is Nothing OrElse Val(stock("P5")) <= 0 OrElse price <= 0 Then Return ""
        Dim s = Val(stock("P5")), k = ServerData.Strike(contract("contract"))
        Dim t = Math.Max((New Date(CInt(contract("P4")), CInt(contract("P5")), CInt(contract("P6"))) - Today).TotalDays, 1) / 365
        ' The price rises with the volatility: halve the range until it holds the one that gives it.
        Dim lo = 0.0001, hi = 5.0
        If price < BlackScholes(isCall, s, k, t, lo) OrElse price > BlackScholes(isCall, s, k, t, hi) Then Return ""
        For i = 1 To 60
            Dim mid = (lo + hi) / 2
            If BlackScholes(isCall, s, k, t, mid) < price Then lo = mid Else hi = mid
        Next
        Dim n = NormalCdf(D1(s, k, t, (lo + hi) / 2))
        Return Math.Round(If(isCall, n, n - 1), 3).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function D1(ByVal s As Double, ByVal k As Double, ByVal t As Double, ByVal vol As Double) As Double
        Return (Math.Log(s / k) + vol * vol / 2 * t) / (vol * Math.Sqrt(t))
    End Function

    Private Shared Function BlackScholes(ByVal isCall As Boolean, ByVal s As Double, ByVal k As Double, ByVal t As Double, ByVal vol As Double) As Double
        Dim d1v = D1(s, k, t, vol), d2v = d1v - vol * Math.Sqrt(t)
        If isCall Then Return s * NormalCdf(d1v) - k * NormalCdf(d2v)
        Return k * NormalCdf(-d2v) - s * NormalCdf(-d1v)
    End Function

    ''' <summary>The standard normal distribution (Abramowitz and Stegun 26.2.17, error below 1e-7).</summary>
    Private Shared Function NormalCdf(ByVal x As Double) As Double
        Dim k = 1 / (1 + 0.2316419 * Math.Abs(x))
        Dim tail = Math.Exp(-x * x / 2) / Math.Sqrt(2 * Math.PI) * k * (0.31938153 + k * (-0.356563782 + k * (1.781477937 + k * (-1.821255978 + k * 1.330274429))))
        Return If(x >= 0, 1 - tail, tail)
    End Function
End Class

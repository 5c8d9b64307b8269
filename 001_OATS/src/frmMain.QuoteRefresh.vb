' Fills three grids on the main form with quote data for the contract named by ViewingOption: a
' five-level bid/ask book, a yield pair for the best bid and best ask, and a price summary. Each
' method follows the same path: it does nothing while the form is closing or no contract is
' selected, looks the contract up by string in tradeContracts, then writes formatted text into
' fixed grid cells. Negative values display as zero, and names starting with "X" use a different
' number format. Exceptions are logged and swallowed, so a failure partway through leaves earlier
' cells updated and later cells unchanged.
Imports C1.Win.C1FlexGrid

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Yield Curve"


#Region "5 Price and 5 Order Books"
    ''' <summary>
    ''' Row 1 holds prices and row 2 quantities. Columns 0–4 run from bid level 5 out to the best
    ''' bid, and columns 5–9 from the best ask out to ask level 5, so the best bid and best ask sit
    ''' side by side in the middle.
    ''' </summary>
    Public Sub fg5BARefreshbyTimer()
        Try
            If Not isFormClosing Then
                If ViewingOption <> "" Then
                    ' When no contract matches, the grid keeps whatever it showed before.
                    Dim c As clsContract.contract = tradeContracts.getContractByString(ViewingOption)

                    If Not IsNothing(c) Then
                        With c
                            ' Names starting with "X" get exactly three decimals and no thousands
                            ' separator, so 0.5 shows as "0.500". Other names get separators and
                            ' two or three decimals, so 1234.5 shows as "1,234.50".
                            If .Name(0) = "X" Then
                                fg5BA(1, 0) = (Format(IIf(.B_P5 < 0, 0, .B_P5), "#0.000"))
                                fg5BA(1, 1) = (Format(IIf(.B_P4 < 0, 0, .B_P4), "#0.000"))
                                fg5BA(1, 2) = (Format(IIf(.B_P3 < 0, 0, .B_P3), "#0.000"))
                                fg5BA(1, 3) = (Format(IIf(.B_P2 < 0, 0, .B_P2), "#0.000"))
                                fg5BA(1, 4) = (Format(IIf(.B_P1 < 0, 0, .B_P1), "#0.000"))
                                fg5BA(1, 5) = (Format(IIf(.A_P1 < 0, 0, .A_P1), "#0.000"))
                                fg5BA(1, 6) = (Format(IIf(.A_P2 < 0, 0, .A_P2), "#0.000"))
                                fg5BA(1, 7) = (Format(IIf(.A_P3 < 0, 0, .A_P3), "#0.000"))
                                fg5BA(1, 8) = (Format(IIf(.A_P4 < 0, 0, .A_P4), "#0.000"))
                                fg5BA(1, 9) = (Format(IIf(.A_P5 < 0, 0, .A_P5), "#0.000"))
                            Else
                                fg5BA(1, 0) = (Format(IIf(.B_P5 < 0, 0, .B_P5), "#,##0.00#"))
                                fg5BA(1, 1) = (Format(IIf(.B_P4 < 0, 0, .B_P4), "#,##0.00#"))
                                fg5BA(1, 2) = (Format(IIf(.B_P3 < 0, 0, .B_P3), "#,##0.00#"))
                                fg5BA(1, 3) = (Format(IIf(.B_P2 < 0, 0, .B_P2), "#,##0.00#"))
                                fg5BA(1, 4) = (Format(IIf(.B_P1 < 0, 0, .B_P1), "#,##0.00#"))
                                fg5BA(1, 5) = (Format(IIf(.A_P1 < 0, 0, .A_P1), "#,##0.00#"))
                                fg5BA(1, 6) = (Format(IIf(.A_P2 < 0, 0, .A_P2), "#,##0.00#"))
                                fg5BA(1, 7) = (Format(IIf(.A_P3 < 0, 0, .A_P3), "#,##0.00#"))
                                fg5BA(1, 8) = (Format(IIf(.A_P4 < 0, 0, .A_P4), "#,##0.00#"))
                                fg5BA(1, 9) = (Format(IIf(.A_P5 < 0, 0, .A_P5), "#,##0.00#"))
                            End If

                            ' Quantities use a whole-number format for every contract, so 12500
                            ' shows as "12,500".
                            fg5BA(2, 0) = (Format(IIf(.B_Q5 < 0, 0, .B_Q5), "#,##0"))
                            fg5BA(2, 1) = (Format(IIf(.B_Q4 < 0, 0, .B_Q4), "#,##0"))
                            fg5BA(2, 2) = (Format(IIf(.B_Q3 < 0, 0, .B_Q3), "#,##0"))
                            fg5BA(2, 3) = (Format(IIf(.B_Q2 < 0, 0, .B_Q2), "#,##0"))
                            fg5BA(2, 4) = (Format(IIf(.B_Q1 < 0, 0, .B_Q1), "#,##0"))
                            fg5BA(2, 5) = (Format(IIf(.A_Q1 < 0, 0, .A_Q1), "#,##0"))
                            fg5BA(2, 6) = (Format(IIf(.A_Q2 < 0, 0, .A_Q2), "#,##0"))
                            fg5BA(2, 7) = (Format(IIf(.A_Q3 < 0, 0, .A_Q3), "#,##0"))
                            fg5BA(2, 8) = (Format(IIf(.A_Q4 < 0, 0, .A_Q4), "#,##0"))
                            fg5BA(2, 9) = (Format(IIf(.A_Q5 < 0, 0, .A_Q5), "#,##0"))

                        End With
                    End If

                End If


            End If
        Catch ex As Exception
            ' The exception is not rethrown, so the caller keeps running after a failed refresh.
            writeErrorLog("frmMain", "fg5BARefreshbyTimer", ex, "", "", False)
        End Try


    End Sub
    ''' <summary>
    ''' Shows an annualised yield for buying at the best bid (cell 0,0) and at the best ask (cell
    ''' 0,1), using a price parsed from the contract name and a day count from the contract.
    ''' </summary>
    Private Sub fgYieldBARefreshbyTimer()
        Try
            If Not isFormClosing Then

                If ViewingOption <> "" Then
                    Dim c As clsContract.contract = tradeContracts.getContractByString(ViewingOption)
                    If Not IsNothing(c) Then
                        Dim len As Integer = 3

                        With c
                            ' Drops the first three and last two characters of the name and parses
                            ' the rest as a number. For a 10-character name this is Substring(3,
                            ' 5). A name that is too short or not numeric there throws, and the
                            ' catch below logs it.
                            Dim price As Double = CType(.Name.Substring(len, .Name.Length - len - 2), Double)
                            Dim days As Integer
                            Dim yield As Double
                            ' GetNumOfDay fills days by reference. A false result or zero days
                            ' skips both cells and leaves their old text, which also keeps days
                            ' out of the divisor when it is zero.
                            If .GetNumOfDay(days) AndAlso days > 0 Then

                                ' Bids at or below 0.001 show "-" instead of a yield. Example:
                                ' price 50, bid 1.0 and 73 days give 1 / 49 × 365 / 73 ≈ 0.102,
                                ' shown as "10.2%".
                                If .B_P1 > 0.001 Then
                                    yield = .B_P1 / (price - .B_P1) * 365.0 / days
                                    fgYieldBA(0, 0) = (Format(100 * yield, "#0.0") & "%")
                                Else
                                    fgYieldBA(0, 0) = "-"
                                End If

                                If .A_P1 > 0.001 Then
                                    yield = .A_P1 / (price - .A_P1) * 365.0 / days
                                    fgYieldBA(0, 1) = (Format(100 * yield, "#0.0") & "%")
                                Else
                                    fgYieldBA(0, 1) = "-"
                                End If

                            End If

                        End With
                    End If
                End If


            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "fgYieldBARefreshbyTimer", ex, "", "", False)
        End Try

    End Sub

#End Region


    ''' <summary>
    ''' Row 1, columns 0–6, hold settlement, open, high, low, last price, last volume and turnover.
    ''' </summary>
    Public Sub fgPriceRefreshbyTimer()
        Try
            If Not isFormClosing Then
                If ViewingOption <> "" Then
                    Dim c As clsContract.contract = tradeContracts.getContractByString(ViewingOption)
                    If Not IsNothing(c) Then

                        With c
                            ' A new contract shows "0" for settlement whatever its SettlementPrice
                            ' holds, while the other columns still follow the normal formatting.
                            If .isNewContract Then
                                fgPrice(1, 0) = ("0")
                            Else
                                If .Name(0) = "X" Then
                                    fgPrice(1, 0) = (Format(IIf(.SettlementPrice < 0, 0, .SettlementPrice), "#0.000"))
                                Else
                                    fgPrice(1, 0) = (Format(IIf(.SettlementPrice < 0, 0, .SettlementPrice), "#,##0.00#"))
                                End If
                            End If
                            If .Name(0) = "X" Then
                                fgPrice(1, 1) = (Format(IIf(.OpenPrice < 0, 0, .OpenPrice), "#0.000"))
                                fgPrice(1, 2) = (Format(IIf(.High < 0, 0, .High), "#0.000"))
                                fgPrice(1, 3) = (Format(IIf(.Low < 0, 0, .Low), "#0.000"))
                                fgPrice(1, 4) = (Format(IIf(.LastPrice < 0, 0, .LastPrice), "#0.000"))
                            Else
                                fgPrice(1, 1) = (Format(IIf(.OpenPrice < 0, 0, .OpenPrice), "#,##0.00#"))
                                fgPrice(1, 2) = (Format(IIf(.High < 0, 0, .High), "#,##0.00#"))
                                fgPrice(1, 3) = (Format(IIf(.Low < 0, 0, .Low), "#,##0.00#"))
                                fgPrice(1, 4) = (Format(IIf(.LastPrice < 0, 0, .LastPrice), "#,##0.00#"))
                            End If
                            ' Volume and turnover use whole-number formatting whatever the
                            ' contract name, unlike the price columns above.
                            fgPrice(1, 5) = (Format(IIf(.LastVol < 0, 0, .LastVol), "#,##0"))
                            fgPrice(1, 6) = (Format(IIf(.Turnover < 0, 0, .Turnover), "#,##0"))

                        End With
                    End If

                End If


            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "fgPriceRefreshbyTimer", ex, "", "", False)
        End Try

    End Sub

#End Region

End Class

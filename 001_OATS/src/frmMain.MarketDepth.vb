' Fills and refreshes the market-depth grid fgMDPGrid, where each row pairs a call and a put
' contract whose names are kept in columns 13 and 14, with a stock code in column 15. Two
' builders, one for a user-defined list and one for a strike window around a centre price, first
' take every current row's codes off monitoring and unsubscribe. They then clear rows from index 2
' onward, add the new rows, queue their codes and subscribe once. The timer refresh reads the
' names back from columns 13 and 14 each tick and rewrites the quote cells from the contract
' objects. The shared updatelock flag is set while the combo builder rebuilds the grid, and the
' refresh skips any tick where it is set.
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop.Excel
Imports PMPClientAPILib

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "fgMDPGrid Case MarketDepth"
    Public WithEvents lblMDMDShow As System.Windows.Forms.Label

    ''' <summary>
    ''' Rewrites the quote cells of every non-fixed row from live contract data, showing any
    ''' negative value as a blank cell.
    ''' </summary>
    Sub fgMDPGridRefreshByTimer()

        Try

            ' Skipping while updatelock is set keeps the timer from reading columns 13 and 14
            ' while rows are being removed and re-added.
            If updatelock = True Then Exit Sub
            If isFormClosing = True Then Exit Sub

            Dim i As Integer
            Dim c, cP As clsContract.contract


            With fgMDPGrid
                For i = .Rows.Fixed To .Rows.Count - 1
                    Try
                        c = tradeContracts.getContractByString(fgMDPGrid.Item(i, 13)) 'ctas_call
                        cP = tradeContracts.getContractByString(fgMDPGrid.Item(i, 14)) 'ctas_put

                        ' A failed lookup skips that row only; later rows still refresh.
                        ' Finally still runs first.
                        If IsNothing(c) Then Continue For
                        If IsNothing(cP) Then Continue For

                        ' Index 0 or 2 shows turnover and last price in columns 0, 1, 11 and 12.
                        ' Index 3 shows open interest in columns 1 and 11 and blanks columns 0 and
                        ' 12. Any other index leaves those four cells as they were.
                        If cboPrRiskSel.SelectedIndex = 0 Or cboPrRiskSel.SelectedIndex = 2 Then
                            fgMDPGrid.Item(i, 0) = IIf(c.Turnover < 0, "", Format(c.Turnover, "#,##0"))
                            ' Names starting with X get three fixed decimals and no thousands
                            ' separator; the others get separators and two or three decimals, so
                            ' 1234.5 shows as 1234.500 versus 1,234.50.
                            If c.Name(0) = "X" Then
                                fgMDPGrid.Item(i, 1) = IIf(c.LastPrice < 0, "", Format(c.LastPrice, "#0.000"))
                            Else
                                fgMDPGrid.Item(i, 1) = IIf(c.LastPrice < 0, "", Format(c.LastPrice, "#,##0.00#"))
                            End If
                            If cP.Name(0) = "X" Then
                                fgMDPGrid.Item(i, 11) = IIf(cP.LastPrice < 0, "", Format(cP.LastPrice, "#0.000"))
                            Else
                                fgMDPGrid.Item(i, 11) = IIf(cP.LastPrice < 0, "", Format(cP.LastPrice, "#,##0.00#"))
                            End If

                            fgMDPGrid.Item(i, 12) = IIf(cP.Turnover < 0, "", Format(cP.Turnover, "#,##0"))
                        ElseIf cboPrRiskSel.SelectedIndex = 3 Then
                            fgMDPGrid.Item(i, 0) = ""
                            fgMDPGrid.Item(i, 1) = IIf(c.LastPrice < 0, "", Format(c.OpenInterest, "#,##0"))
                            fgMDPGrid.Item(i, 11) = IIf(cP.LastPrice < 0, "", Format(cP.OpenInterest, "#,##0"))
                            fgMDPGrid.Item(i, 12) = ""
                        End If

                        ' Columns 2 to 5 hold the call's best bid quantity, bid, ask and ask
                        ' quantity, and columns 7 to 10 hold the same for the put, on either side
                        ' of the row label in column 6.
                        fgMDPGrid.Item(i, 2) = IIf(c.B_Q1 < 0, "", Format(c.B_Q1, "#,##0"))
                        If c.Name(0) = "X" Then
                            fgMDPGrid.Item(i, 3) = IIf(c.B_P1 < 0, "", Format(c.B_P1, "#0.000"))
                            fgMDPGrid.Item(i, 4) = IIf(c.A_P1 < 0, "", Format(c.A_P1, "#0.000"))
                        Else
                            fgMDPGrid.Item(i, 3) = IIf(c.B_P1 < 0, "", Format(c.B_P1, "#,##0.00#"))
                            fgMDPGrid.Item(i, 4) = IIf(c.A_P1 < 0, "", Format(c.A_P1, "#,##0.00#"))
                        End If

                        fgMDPGrid.Item(i, 5) = IIf(c.A_Q1 < 0, "", Format(c.A_Q1, "#,##0"))

                        fgMDPGrid.Item(i, 7) = IIf(cP.B_Q1 < 0, "", Format(cP.B_Q1, "#,##0"))
                        If cP.Name(0) = "X" Then
                            fgMDPGrid.Item(i, 8) = IIf(cP.B_P1 < 0, "", Format(cP.B_P1, "#0.000"))
                            fgMDPGrid.Item(i, 9) = IIf(cP.A_P1 < 0, "", Format(cP.A_P1, "#0.000"))
                        Else
                            fgMDPGrid.Item(i, 8) = IIf(cP.B_P1 < 0, "", Format(cP.B_P1, "#,##0.00#"))
                            fgMDPGrid.Item(i, 9) = IIf(cP.A_P1 < 0, "", Format(cP.A_P1, "#,##0.00#"))
                        End If
                        fgMDPGrid.Item(i, 10) = IIf(cP.A_Q1 < 0, "", Format(cP.A_Q1, "#,##0"))


                    Catch ex As Exception
                        ' The per-row catch logs the error and moves on, so one bad row does not
                        ' stop the rows after it.
                        writeErrorLog("frmMain", "fgMDPGridRefreshByTimer", ex, "Each row upates", "", False)
                    Finally
                        fgMDPGrid.Redraw = True
                    End Try
                Next
            End With

        Catch ex As Exception
            writeErrorLog("frmMain", "fgMDPGridRefreshByTimer", ex, "", "", False)
        Finally
        End Try
    End Sub


    ''' <summary>
    ''' Both builders reset these to -1 whenever the grid is rebuilt.
    ''' </summary>
    Public selectrow As Integer = -1
    Public selectrowside As Integer = -1

    ''' <summary>
    ''' Rebuilds the grid from userDefinedContracts(combinationID), where each entry is a call name
    ''' and a put name joined by " / ". A pair gets no row if either contract is not found.
    ''' </summary>
    Private Sub showMDdataByID(ByVal combinationID As Integer)

        selectrow = -1
        selectrowside = -1

        'unsbuscribe the monitor table
        Dim j As Integer

        ' Columns 13 to 15 of the current rows are read to know what to release, so this must run
        ' before the rows are removed. A failure on one row is logged and the loop continues.
        For j = fgMDPGrid.Rows.Fixed To fgMDPGrid.Rows.Count - 1
            Try
                tradeContracts.RmMonitorContractToPendList(fgMDPGrid.Item(j, 13))
                tradeContracts.RmMonitorContractToPendList(fgMDPGrid.Item(j, 14))
                tradeStock.removeMonitorStock(fgMDPGrid.Item(j, 15))
            Catch ex As Exception
                writeErrorLog("frmMain", "showMDataByID", ex, "Unmonitor contract", "", False)
            End Try
        Next
        ' A full memory fence, so the pend-list changes above are not reordered past the batch
        ' unsubscribe that acts on the whole pend list.
        System.Threading.Thread.MemoryBarrier()
        tradeContracts.UnSubContractByPendList()

        fgMDPGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical

        Dim ctas_Call As clsContract.contract
        Dim ctas_Put As clsContract.contract
        Dim i As Integer
        fgMDPGrid.Redraw = False

        Try
            ' Rows 0 and 1 are kept, so data rows start at index 2, which is why new rows are
            ' written at i + 2.
            fgMDPGrid.Rows.RemoveRange(2, fgMDPGrid.Rows.Count - 2)
        Catch ex As Exception
            writeErrorLog("frmMain", "showMDataByID", ex, "reset table", "", False)
        End Try



        i = 0

        Try
            If userDefinedContracts(combinationID).Count > 0 Then

                For Each str As String In userDefinedContracts(combinationID)

                    'date code

                    Dim stg As String = str

                    Dim stgArray() As String = Split(stg, " / ")
                    ctas_Call = tradeContracts.getContractByString(stgArray(0))
                    ctas_Put = tradeContracts.getContractByString(stgArray(1))

                    If Not IsNothing(ctas_Call) And Not IsNothing(ctas_Put) Then
                        fgMDPGrid.Rows.Add()
                        'concate Date
                        Dim month As Integer
                        ' The month code is the call name's second-to-last character and the year
                        ' code its last. Mod binds tighter than +, so month 3 picks LangStr(24)
                        ' and month 12 picks LangStr(21). The label drops those two characters and
                        ' appends the month text and the year's last two digits.
                        month = getMonthIndexFromCode(stgArray(0)(stgArray(0).Length - 2))
                        Dim year As String
                        year = getYearFromTMY(stgArray(0)(stgArray(0).Length - 1))
                        Dim date_constr As String
                        date_constr = " " & LangStr(21 + month Mod 12) & " " & year.Substring(year.Length - 2)

                        fgMDPGrid.Item(i + 2, 6) = stgArray(0).Substring(0, stgArray(0).Length - 2) & date_constr

                        fgMDPGrid.Item(i + 2, 13) = stgArray(0)
                        fgMDPGrid.Item(i + 2, 14) = stgArray(1)
                        fgMDPGrid.Item(i + 2, 15) = stgArray(0).Substring(0, 3)

                        tradeContracts.AddMonitorContractToPendList(fgMDPGrid.Item(i + 2, 13))
                        tradeContracts.AddMonitorContractToPendList(fgMDPGrid.Item(i + 2, 14))
                        tradeStock.addMonitorStock(fgMDPGrid.Item(i + 2, 15))

                        i = i + 1
                    End If

                Next
                System.Threading.Thread.MemoryBarrier()
                ' One subscribe covers every pair queued in the loop.
                tradeContracts.SubContractByPendList()
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "showMDataByID", ex, "Monitor contract", "", False)
        Finally
            fgMDPGrid.Redraw = True
            ' + binds tighter than &, so combination ID 0 is shown as LangStr(41) followed by 1.
            lblMDMDShow.Text = LangStr(41) & combinationID + 1
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid with call/put pairs from the selected commodity's option series, taking
    ''' txtCenStrikeNo strikes on each side of the price in cboCenPrice.
    ''' </summary>
    Private Sub showMDataByCombo()

        ' A count above 20 is reset to 20 after a message, and 0 becomes 1; Val returns 0 for
        ' non-numeric text, so that text also becomes 1.
        If Val(txtCenStrikeNo.Text) > 20 Then
            MsgBox(LangStr(387))
            txtCenStrikeNo.Text = 20
        End If
        If Val(txtCenStrikeNo.Text) = 0 Then txtCenStrikeNo.Text = 1

        selectrow = -1
        selectrowside = -1
        Dim C, P As String

        Dim stock As clsStock.stock

        Dim comStock As String


        stock = tradeStock.sList.Item(cboMDSC.SelectedIndex)
        comStock = stock.OptCode

        Dim LongTileString As String
        Dim elements() As String


        elements = Split(cboOptSel.SelectedItem, " ")
        If elements.Length >= 2 Then
            ' The title suffix is the first word plus the last two characters of the second, so
            ' "ABC 12345" gives " ABC 45". With fewer than two words it stays Nothing and appends
            ' nothing.
            LongTileString = " " & elements(0) & " " & elements(1).Substring(elements(1).Length - 2)
        End If


        C = "C" + optSel(cboOptSel.SelectedIndex)
        ' The put key keeps the call key's last character and shifts its second character up by 12
        ' codes, so a call key "CA5" gives "PM5". No other characters carry over.
        P = "P" & Chr(Asc(C(1)) + 12) & C(C.Length - 1)

        ''Check if the stock exists
        If Not tradeContracts.containComm(comStock) Then
            writeErrorLog("frmMain", "showMDataByCombo", Nothing, "Empty record for such commodity", "", False)
            ' This exit comes before updatelock is set and before the grid is touched, so the
            ' previous rows stay shown and subscribed.
            Exit Sub
        End If


        Dim stockName As String

        stockName = stock.StockName

        lblMDStockName.Text = stock.StockName & " (" & stock.OptCode & ")"


        ' Held until the Finally below, so timer ticks are skipped during the rebuild.
        updatelock = True


        Dim j As Integer

        For j = fgMDPGrid.Rows.Fixed To fgMDPGrid.Rows.Count - 1
            Try
                tradeContracts.RmMonitorContractToPendList(fgMDPGrid.Item(j, 13))
                tradeContracts.RmMonitorContractToPendList(fgMDPGrid.Item(j, 14))
                tradeStock.removeMonitorStock(fgMDPGrid.Item(j, 15))

            Catch ex As Exception
                writeErrorLog("frmMain", "showMDataByCombo", ex, "Unmonitor contract", "", False)
            End Try
        Next
        System.Threading.Thread.MemoryBarrier()
        tradeContracts.UnSubContractByPendList()

        fgMDPGrid.Redraw = False

        Try
            If fgMDPGrid.Rows.Count > 2 Then fgMDPGrid.Rows.RemoveRange(2, fgMDPGrid.Rows.Count - 2)
        Catch ex As Exception
            writeErrorLog("frmMain", "showMDataByCombo", ex, "Remove table", "", False)
        End Try

        Try
            If tradeContracts.getComm(comStock).Contains(C) Then
                ViewingCall = tradeContracts.getComm(comStock).Item(C)
            Else
                ' The Finally still runs, but the grid is already cleared and unsubscribed, so it
                ' stays empty.
                Exit Sub
            End If
            If tradeContracts.getComm(comStock).Contains(P) Then
                ViewingPut = tradeContracts.getComm(comStock).Item(P)
            Else
                Exit Sub
            End If

            Dim count_Call As Integer
            count_Call = 0

            Dim keys As ICollection = ViewingCall.Keys
            Dim k As Double

            ' Strikes are the keys of ViewingCall. The sorted array gives index positions, and the
            ' sorted list is narrowed when the centre price is not itself a strike. An empty
            ' series makes alist(0) throw, and that error is logged below.
            Dim keysArr(ViewingCall.Count - 1) As Double
            keys.CopyTo(keysArr, 0)

            Array.Sort(keysArr)

            Dim alist As ArrayList

            alist = New ArrayList(keys)
            alist.Sort()

            Dim topv, downv, centerprice As Double
            Dim center As Integer
            Dim up, down As Integer
            centerprice = CDbl(cboCenPrice.Text)
            center = CInt(txtCenStrikeNo.Text)

            up = Array.IndexOf(keysArr, centerprice)
            If up = -1 Then
                ' Each pass keeps the lower half when the price is at or below the middle element,
                ' and the last Count \ 2 elements otherwise. For strikes 10, 20, 30, 40, 50 and
                ' price 25, middle 30 keeps 10 and 20, then middle 20 keeps 20.
                While alist.Count > 1
                    If centerprice <= alist(alist.Count \ 2) Then
                        alist.RemoveRange(alist.Count \ 2, alist.Count - alist.Count \ 2)
                    Else
                        alist.RemoveRange(0, alist.Count - alist.Count \ 2)
                    End If
                End While
                ' With price 25, the remaining strike 20 at index 1 and center 2, the Else branch
                ' gives down 0 and up 3, which is strikes 10 to 40: two below the price and two
                ' above.
                If centerprice < alist(0) Then
                    down = Array.IndexOf(keysArr, alist(0)) - center
                    up = Array.IndexOf(keysArr, alist(0)) + center - 1
                Else
                    down = Array.IndexOf(keysArr, alist(0)) - (center - 1)
                    up = Array.IndexOf(keysArr, alist(0)) + center
                End If
            Else
                ' An exact match gives center strikes on each side plus the match itself, which is
                ' 2 * center + 1 before clipping.
                down = up - center
                up = up + center
            End If

            ' Clipping to the array bounds gives fewer rows near either end of the series instead
            ' of an index error.
            down = CInt(IIf(down < 0, 0, down))
            up = CInt(IIf(up <= keysArr.Length - 1, up, keysArr.Length - 1))
            Dim m As Integer = down

            For m = down To up
                k = keysArr(m)
                ' Strikes with no put entry are skipped, so count_Call, not m, gives the row
                ' index.
                If IsNothing(ViewingPut.Item(k)) Then Continue For
                fgMDPGrid.Rows.Add()
                fgMDPGrid.Item(count_Call + 2, 6) = ViewingCall.Item(k).Name.Substring(0, ViewingCall.Item(k).name.length - 2) & LongTileString
                fgMDPGrid.Item(count_Call + 2, 13) = ViewingCall.Item(k).Name
                fgMDPGrid.Item(count_Call + 2, 14) = ViewingPut.Item(k).Name

                ' Every row holds the commodity option code here, whereas the ID path uses the
                ' first three characters of the call name.
                fgMDPGrid.Item(count_Call + 2, 15) = comStock

                tradeContracts.AddMonitorContractToPendList(ViewingCall.Item(k).Name)
                tradeContracts.AddMonitorContractToPendList(ViewingPut.Item(k).Name)
                tradeStock.addMonitorStock(fgMDPGrid.Item(count_Call + 2, 15))

                count_Call = count_Call + 1
            Next

            System.Threading.Thread.MemoryBarrier()
            tradeContracts.SubContractByPendList()
            ViewingStock = stock.OptCode
            fgMDPGrid.Redraw = True
            ' The label is blanked here, while the ID path fills it with the combination number.
            lblMDMDShow.Text = ""
        Catch ex As Exception
            writeErrorLog("frmMain", "showMDataByCombo", ex, "Add contracts", "", False)
        Finally
            ' Releases the lock and restores drawing on every path through the Try, including the
            ' early exits and the logged errors.
            fgMDPGrid.Redraw = True
            updatelock = False
        End Try

    End Sub
#End Region

End Class

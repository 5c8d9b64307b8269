' Handles order approval and the option market-depth panel of the main form. Double-clicking a
' pending-order row in fgONMA first checks the user's type and program mode. approveOrder then
' gathers the punter's balances, margin need, stock-account equity, covered quantities and notes
' through rmOATS and passes them to the shared frmApproval instance, which reports its closing
' back through notifiedFromApproval. Clicking fgMDPGrid selects a call or put, switches the
' contract and stock monitored in tradeContracts and tradeStock, and records selectrow and
' selectrowside for the owner-draw colouring. It also refreshes the price panels at once and
' prefills the order entry fields. Most errors are caught and written through writeErrorLog
' instead of being raised.
Imports System.Threading
Imports System.Timers
Imports System.data

Imports Microsoft.VisualBasic
Imports System.data.OleDb
Imports System.Math
Imports OATS.Constants

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    Private Sub approveOrder()


        'approve order
        With fgONMA

            ' RowSel must point at a data row, below the fixed header rows and inside the row
            ' count, or nothing is opened.
            If .RowSel < .Rows.Fixed Then Exit Sub
            If .RowSel >= .Rows.Count Then Exit Sub
            Dim thisContractCode As String
            Dim strBS As String
            Dim thisPunterCode As String
            Dim outPre As Double
            Dim marginTotal As Double


            Dim coverqty As Integer
            Dim coverexpqty As Integer

            ' The callback is attached before the form is filled, so the form can notify this form
            ' whenever it closes.
            Dim frm As frmApproval = frmApproval.getInstance
            frm.whenThisFormClose = AddressOf notifiedFromApproval

            ' Column 10 holds the punter code that keys approveList, column 5 the contract code
            ' used for every rmOATS lookup, and column 0 the request ID passed to isValidC.
            thisPunterCode = .Item(.RowSel, 10)
            thisContractCode = .Item(.RowSel, 5)
            Dim reqID As String = .Item(.RowSel, 0)

            Dim oatsBalancdOS As Double
            Dim oatsBalanceMR As Double
            Dim oatsBalanceUnpifIN As Double
            Dim oatsBalancePifOut As Double
            Dim oatsBalanceSecSum As Double

            Dim stockBalance As Double
            Dim marginbal As Double
            Dim oatsBalanceCashSum As Double


            Dim tmp(), tmp1() As String


            Try
                ' A non-empty column 2 marks a buy and an empty one a sell. If reading the cell
                ' throws, strBS stays unset and matches neither "B" nor "S" below.
                strBS = IIf(.Item(.RowSel, 2) <> "", "B", "S")


            Catch
            End Try


            Dim needToClaim As Double

            Try
                ' Only punters with a pending entry in approveList get the approval form; for
                ' anyone else the double-click does nothing.
                If approveList.ContainsKey(thisPunterCode) Then

                    tmp1 = Split(rmOATS.GetAllBalance(thisContractCode), ",")

                    ' The balance string is comma-separated and must have at least nine fields, or
                    ' every balance stays zero. Field 3 is negated and field 4 is not used. For
                    ' example, MR 100, unpaid-in 50, field 3 of -30 (so PifOut 30) and cash 20
                    ' give a marginTotal of 200.
                    If UBound(tmp1) >= 8 Then
                        oatsBalancdOS = CDbl(tmp1(0))

                        oatsBalanceMR = CDbl(tmp1(1))
                        oatsBalanceUnpifIN = CDbl(tmp1(2))
                        oatsBalancePifOut = -CDbl(tmp1(3))

                        oatsBalanceSecSum = CDbl(tmp1(5))

                        oatsBalanceCashSum = CDbl(tmp1(6))

                        stockBalance = CDbl(tmp1(7))
                        marginbal = CDbl(tmp1(8))

                        marginTotal = oatsBalancePifOut + oatsBalanceMR + oatsBalanceUnpifIN + oatsBalanceCashSum

                    End If
                    outPre = CDbl(rmOATS.GetOutPre(thisContractCode))

                    Dim blnHedge As Boolean = False
                    Try
                        blnHedge = rmOATS.CheckHedgedAccount(thisContractCode)

                        ' Hedged accounts take their margin from getHedgedMarginOS. A call bought
                        ' or a non-call sold is asked for with 1, and every other case with -1. A
                        ' failing hedge check falls back to the plain margin total, the same as
                        ' for an unhedged account.
                        If blnHedge Then
                            If isValidC(reqID) And strBS = "B" Then
                                needToClaim = CDbl(rmOATS.getHedgedMarginOS(thisContractCode, 1))
                            ElseIf Not (isValidC(reqID)) And strBS = "S" Then
                                needToClaim = CDbl(rmOATS.getHedgedMarginOS(thisContractCode, 1))
                            ElseIf isValidC(reqID) And strBS = "B" Then
                                needToClaim = CDbl(rmOATS.getHedgedMarginOS(thisContractCode, -1))
                            Else
                                needToClaim = CDbl(rmOATS.getHedgedMarginOS(thisContractCode, -1))
                            End If
                        Else
                            needToClaim = rmOATS.getMarginTotal(thisContractCode)
                        End If

                    Catch ex As Exception
                        needToClaim = rmOATS.getMarginTotal(thisContractCode)
                    End Try

                    ' The stock account is looked up first under "P" plus the contract code
                    ' without its first character, and then under the contract code itself. Its
                    ' fields are separated by "~:~", which is turned into Chr(4) so that a
                    ' single-character Split can be used. Field 3 is the stock ID.
                    Dim stockAcct As String = rmOATS.GetStockAcctDetails("P" & thisContractCode.Substring(1))
                    Dim stockReadyEquity As Double

                    Dim stockId As String


                    If stockAcct <> "" Then

                        stockAcct = stockAcct.Replace("~:~", Chr(4))
                        tmp = stockAcct.Split(Chr(4))
                        stockId = tmp(3)
                        stockReadyEquity = computeStockAvaliableEquity(tmp)

                    Else
                        stockAcct = rmOATS.GetStockAcctDetails(thisContractCode)
                        If stockAcct <> "" Then

                            stockAcct = stockAcct.Replace("~:~", Chr(4))
                            tmp = stockAcct.Split(Chr(4))
                            stockId = tmp(3)
                            stockReadyEquity = computeStockAvaliableEquity(tmp)
                        Else
                            stockId = ""
                            ' -999 marks that no stock account was found, so the approval form
                            ' receives a sentinel value rather than a real equity of zero.
                            stockReadyEquity = -999

                        End If
                    End If

                    Dim stockExpiryEquity As Double

                    ' The GetStockAcctDetails35 lookup repeats the same two-step search for the
                    ' expiry equity. Every branch here reassigns stockId, so the ID passed to the
                    ' form comes from this lookup, or is empty when neither attempt finds an
                    ' account.
                    stockAcct = rmOATS.GetStockAcctDetails35("P" & thisContractCode.Substring(1))



                    If stockAcct <> "" Then

                        stockAcct = stockAcct.Replace("~:~", Chr(4))
                        tmp = stockAcct.Split(Chr(4))

                        stockId = tmp(3)

                        stockExpiryEquity = computeStockAvaliableEquity(tmp)

                    Else
                        stockAcct = rmOATS.GetStockAcctDetails35(thisContractCode)
                        If stockAcct <> "" Then

                            stockAcct = stockAcct.Replace("~:~", Chr(4))
                            tmp = stockAcct.Split(Chr(4))

                            stockId = tmp(3)

                            stockExpiryEquity = computeStockAvaliableEquity(tmp)
                        Else
                            stockId = ""
                            stockExpiryEquity = -999
                        End If
                    End If

                    stockAcct = rmOATS.GetCoveredStockQty(thisContractCode, thisPunterCode)

                    If stockAcct <> "" Then
                        stockAcct = stockAcct.Replace("~:~", Chr(4))
                        tmp = stockAcct.Split(Chr(4))

                        ' The covered and expiry-covered quantities are fields 0 and 1, converted
                        ' implicitly to Integer. Both are -999 when the service returns nothing.
                        coverqty = tmp(0)
                        coverexpqty = tmp(1)

                    Else
                        coverqty = -999
                        coverexpqty = -999
                    End If

                    ' initForm reads these values by position, so this order must match what
                    ' frmApproval expects.
                    Dim balanceValue As Double() = New Double() {oatsBalancdOS, oatsBalanceMR, oatsBalanceUnpifIN, oatsBalancePifOut, marginTotal, oatsBalanceSecSum, outPre, oatsBalanceCashSum, stockBalance, marginbal, needToClaim}
                    Dim msg As String = rmOATS.getOrderMessage(thisPunterCode)


                    ' GetDailySuvNote returns the daily note at index 0 and the supervision note
                    ' at index 1.
                    Dim dailysuvnote As String() = rmOATS.GetDailySuvNote(thisContractCode)
                    Dim dailynote As String
                    dailynote = dailysuvnote(0)
                    Dim suvnote As String

                    suvnote = dailysuvnote(1)
                    If approveList.ContainsKey(thisPunterCode) Then

                        frm.initForm(approveList.Item(thisPunterCode), balanceValue, msg, stockId, stockReadyEquity, stockExpiryEquity, dailynote, suvnote, blnHedge, coverqty, coverexpqty)

                        ' The form is shown non-modally, kept on top and owned by this form, so
                        ' the user can return to the main window while it is open.
                        frm.TopMost = True
                        frm.Owner = Me
                        frm.Focus()
                        frm.Show()


                    End If

                End If
            Catch exc As Exception
                writeErrorLog("frmMain", "approveOrder", exc, "", "", False)
            End Try


        End With
    End Sub

    Private Sub fgONMA_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgONMA.DoubleClick
        ' User type "0" may approve only in program mode "H". User type "2" in mode "I"
        ' additionally needs the IsInternetAE flag. Any other user type passes on to the
        ' branch-manager check.
        If usertype = "0" Then
            If programMode <> "H" Then
                MessageBox.Show(LangStr(145), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Exit Sub
            End If

        ElseIf usertype = "2" Then
            If programMode = "I" Then
                ' VolatileRead makes sure the current value of the flag is read, not a cached one.
                Dim internetAE As Object = System.Threading.Thread.VolatileRead(IsInternetAE)
                If internetAE = False Then
                    MessageBox.Show(LangStr(146), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    Exit Sub
                End If
            End If
        End If

        ' Branch managers are always refused, whatever their user type.
        If IsBranchManager Then
            MessageBox.Show(LangStr(145), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        approveOrder()


    End Sub

    Public WithEvents lblMDStockName As System.Windows.Forms.Label



    Private Sub fgMDPGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgMDPGrid.Click
        Dim thisContractCol As String
        Try
            With DirectCast(sender, C1.Win.C1FlexGrid.C1FlexGrid)
                ' The row under the mouse must be a data row; the RowSel values read afterwards
                ' are taken to be that same row.
                If .MouseRow < .Rows.Fixed Then Exit Sub
                If .MouseRow > .Rows.Count - 1 Then Exit Sub

                ' The price, five-level bid/ask and yield panels are cleared first so no figures
                ' from the previous option stay visible while the new one loads.
                fgPrice.Rows(1).Clear(C1.Win.C1FlexGrid.ClearFlags.Content)

                fg5BA.Rows(1).Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
                fg5BA.Rows(2).Clear(C1.Win.C1FlexGrid.ClearFlags.Content)

                fgYieldBA.Rows(0).Clear(C1.Win.C1FlexGrid.ClearFlags.Content)

                ' Columns left of 6 belong to the call, whose series code is in column 13. The
                ' others belong to the put, in column 14. The previously viewed option is removed
                ' from monitoring before the new one is added.
                If .ColSel < 6 Then
                    If ViewingOption <> "" Then
                        tradeContracts.removeMonitorContract(ViewingOption)
                    End If

                    tradeContracts.addMonitorContract(.Item(.RowSel, 13))
                    ViewingOption = .Item(.RowSel, 13)
                    ' selectrow and selectrowside are the values OwnerDrawCell compares against
                    ' when picking the highlighted side.
                    selectrow = .RowSel
                    selectrowside = 0
                Else
                    If ViewingOption <> "" Then
                        tradeContracts.removeMonitorContract(ViewingOption)
                    End If

                    tradeContracts.addMonitorContract(.Item(.RowSel, 14))
                    ViewingOption = .Item(.RowSel, 14)
                    selectrow = .RowSel
                    selectrowside = 1
                End If

                Dim stock As clsStock.stock
                stock = tradeStock.getCodeItem(.Item(.RowSel, 15))
                If IsNothing(stock) Then
                    lblMDStockName.Text = ""
                Else
                    lblMDStockName.Text = stock.StockName & " (" & stock.OptCode & ")"
                End If

                ' The old stock stops being monitored only when the clicked row belongs to a
                ' different underlying stock, taken from column 15.
                If ViewingStock <> "" Then
                    If ViewingStock <> .Item(.RowSel, 15) Then
                        tradeStock.removeMonitorStock(ViewingStock)
                    End If
                End If
                tradeStock.addMonitorStock(.Item(.RowSel, 15))
                ViewingStock = .Item(.RowSel, 15)

                thisContractCol = IIf(isValidC(ViewingOption), LangStr(19), LangStr(20)) ' "Call", "Put")

                ' The panels are refreshed immediately instead of waiting for the next timer tick.
                fgPriceRefreshbyTimer()
                fg5BARefreshbyTimer()
                fgYieldBARefreshbyTimer()
                fgMDPStockRefreshbyTimer()
                fgMDPGrid.Refresh()

                ' The last two characters of the series code are read as a month code followed by
                ' a year code. Mod 12 keeps the month index in 0 to 11, so an index of 12 maps to
                ' 0 and picks LangStr(21).
                Dim expMonth As String = ViewingOption.Substring(ViewingOption.Length - 2)
                Dim monIdx As Integer = getMonthIndexFromCode(expMonth(0)) Mod 12
                Dim expYear As String = getYearFromTMY(expMonth(1))


                Try
                    ' The stock number is looked up from the first three characters of the series
                    ' code. If that lookup throws, the label is built without it.
                    lbl5BADesc.Text = "(" & tradeStock.getSortedItem(ViewingOption.Substring(0, 3)).StockNum & ") " & ViewingOption & " - " & LangStr(21 + monIdx) & " " & expYear & " " & thisContractCol
                Catch ex As Exception
                    lbl5BADesc.Text = ViewingOption & " - " & LangStr(21 + monIdx) & " " & expYear & " " & thisContractCol
                End Try


                txtEOID.Text = ViewingOption
                txt5BAID.Text = ViewingOption

                Dim price As String = "0.00"
                ' Bid and ask cells on each side prefill the price from columns 3, 4, 8 or 9.
                ' Clicking any other column leaves "0.00".
                If .ColSel = 2 Or .ColSel = 3 Then
                    price = .Item(.RowSel, 3)
                ElseIf .ColSel = 4 Or .ColSel = 5 Then
                    price = .Item(.RowSel, 4)
                ElseIf .ColSel = 7 Or .ColSel = 8 Then
                    price = .Item(.RowSel, 8)
                ElseIf .ColSel = 9 Or .ColSel = 10 Then
                    price = .Item(.RowSel, 9)
                End If

                txtEOPrice.Text = price
                txtEOQty.Text = DefQty

                ' The open/close choice and both checkboxes are reset so that settings from the
                ' previous order do not carry over.
                SetOpenCloseEmpty()

                chkCvPut.Checked = False
                chkAdvisory.Checked = False

            End With

        Catch ex As Exception
            writeErrorLog("frmMain", "fgMDPGrid_Click", ex, "", "", False)
        End Try

    End Sub

    ''' <summary>
    ''' Bid columns red, ask columns blue, the series column grey; the chosen side of the chosen row
    ''' (selectrow, selectrowside) in khaki; in the "In-the-money" mode each side's cells blue when
    ''' the option is in the money against the stock's nominal price and green when it is not.
    ''' </summary>
    Private Sub fgMDPGrid_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles fgMDPGrid.OwnerDrawCell
        Try
            Dim gh As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
            ' Fixed header rows keep their default style, and column 6 always takes the "Contract"
            ' style.
            If gh.Rows.Fixed > e.Row Then Exit Sub
            If e.Col = 6 Then
                e.Style = gh.Styles("Contract")
                Exit Sub
            End If

            ' Columns left of 6 are the call's, right of it the put's.
            Dim side As Integer = IIf(e.Col < 6, 0, 1)
            Dim kind As String = "Other"
            Select Case e.Col
                Case 2, 3, 7, 8
                    kind = "Bid"
                Case 4, 5, 9, 10
                    kind = "Ask"
            End Select

            ' The style name is rowKind followed by kind. For example, a selected bid cell gives
            ' "CRowBid", while an unselected cell outside the in-the-money mode gives just "Bid"
            ' or "Other".
            Dim rowKind As String = ""
            If e.Row = selectrow AndAlso side = selectrowside Then
                rowKind = "CRow"
            ElseIf cboPrRiskSel.SelectedIndex = 2 AndAlso Not IsNothing(gh.Item(e.Row, 13)) Then
                Dim stock As clsStock.stock = tradeStock.getCodeItem(gh.Item(e.Row, 15))
                Dim series As String = gh.Item(e.Row, 13)
                ' The strike is the series code without its first three and last two characters; a
                ' 10-character series yields the 5 characters starting at index 3. With no stock
                ' or a nominal price of zero, rowKind stays empty.
                Dim strike As Double = CDbl(series.Substring(3, series.Length - 5))
                If Not IsNothing(stock) AndAlso stock.NomiPrc > 0 Then
                    If (side = 0 AndAlso strike < stock.NomiPrc) OrElse (side = 1 AndAlso strike > stock.NomiPrc) Then
                        rowKind = "InMoneyRow"
                    Else
                        rowKind = "OutMoneyRow"
                    End If
                End If
            End If
            e.Style = gh.Styles(rowKind & kind)
        Catch ex As Exception
            writeErrorLog("frmMain", "fgMDPGrid_OwnerDrawCell", ex, "", "", False)
        End Try
    End Sub

    Public Sub fgMDPStockRefreshbyTimer()
        Try

            ' Nothing is drawn while the form is closing or before any stock has been chosen.
            If Not isFormClosing Then
                If ViewingStock <> "" Then
                    ' Redraw is turned off so all cells change in a single repaint, and it is
                    ' turned back on in both the early-exit path and the normal path.
                    fgMDPStock.Redraw = False
                    Dim stock As clsStock.stock
                    stock = tradeStock.getCodeItem(ViewingStock)
                    If IsNothing(stock) Then
                        fgMDPStock.Item(1, 0) = "-"
                        fgMDPStock.Item(1, 1) = "-"
                        fgMDPStock.Item(1, 2) = "-"
                        fgMDPStock.Item(1, 3) = "-"
                        fgMDPStock.Item(1, 4) = "-"
                        fgMDPStock.Item(1, 5) = "-"
                        ' When the stock is unknown, the four stock cells of the five-level panel
                        ' (row 1, columns 6 to 9) are also reset to dashes.
                        fg5BA.Item(1, 6) = "-"
                        fg5BA.Item(1, 7) = "-"
                        fg5BA.Item(1, 8) = "-"
                        fg5BA.Item(1, 9) = "-"
                        fgMDPStock.Redraw = True
                        Exit Sub
                    End If

                    With stock
                        fgMDPStock.Item(1, 0) = .StockNum
                        ' "#,##0.00#" shows two or three decimals: 1234.5 becomes "1,234.50" and
                        ' 1234.567 becomes "1,234.567".
                        fgMDPStock.Item(1, 1) = Format(.NomiPrc, "#,##0.00#")
                        fgMDPStock.Item(1, 2) = .Turnover
                        fgMDPStock.Item(1, 3) = Format(.PreCls, "#,##0.00#")
                        fgMDPStock.Item(1, 4) = Format(.LotSize, "#,##0")
                        fgMDPStock.Item(1, 5) = Format(.LotSizePerStock, "#,##0")
                    End With
                    fgMDPStock.Redraw = True
                End If

            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "fgMDPStockRefreshbyTimer", ex, "", "", False)
        End Try

    End Sub

End Class

' Fills frmMain's position totals, stock list and option pickers from the rmOATS web service,
' whose replies are flat delimited strings cut into fixed-size records. loadAvgPrice first calls
' loadAPPrev for the brought-forward totals, then parses the day-trade and all-position lists into
' clsAvgPrice objects and the PL* totals. loadAvgPriceCallback finishes a background run of it and
' refreshes the grids on the UI thread. GetOptCode fills tradeStock, cboMDSCAdd turns tradeStock
' into the stock picker, cboOptSelAdd derives the ordered contract months of the chosen stock, and
' cboCenPriceSelAdd picks up to five strikes around that stock's PreCls. The pickers share
' isComboRefresh, optSel and ViewingCall, and checkLogin creates the rmOATS proxy that the other
' calls here use.
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Net


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private d As Short

    '#789 Average price load
    Public Sub loadAPPrev(ByVal lAcct As String)
        Try

            Dim i, j As Long
            Dim v As Object
            Dim rawData As String
            Dim APCode As clsAvgPrice
            AVCurAcct = lAcct
            AVPrev.Clear()
            rawData = rmOATS.GetAvgPriceM(lAcct, "A")
            v = Split(rawData, ",")
            j = UBound(v)
            PLNetP1 = 0
            PLNetP1LS = 0
            ' The limit is rounded to Long: a 16-field reply has UBound 15 and limit (15-7)/8 = 1,
            ' giving records 0 and 1; an empty reply splits to one empty field, limit -0.875
            ' rounds to -1 and nothing is read.
            For i = 0 To (j - 7) / 8
                APCode = New clsAvgPrice
                APCode.Contract = CStr(v(8 * i))
                APCode.Bid = CLng(v(8 * i + 1))
                APCode.Ask = CLng(v(8 * i + 2))
                APCode.Net = CLng(v(8 * i + 3))
                APCode.LastPrice = CDbl(v(8 * i + 4))
                APCode.SetPrice = CDbl(v(8 * i + 5))
                APCode.MV = CDbl(v(8 * i + 6))
                PLNetP1 = PLNetP1 + APCode.MV
                PLNetP1LS = PLNetP1LS + CDbl(v(8 * i + 7))
                AVPrev.Add(APCode)
            Next
        Catch ex As Exception
            writeErrorLog("frmMain", "loadAPPrev", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the positions of curAcct, day trades ("D") into AVDTList and all ("A") into AVAllList,
    ''' and sums them for the P/L grid. Each reply is a comma list of 14-field records: contract,
    ''' B qty, A qty, net qty, last price, settlement price, market value, margin, cover qty,
    ''' average buy, average sell, P/L, net long open, net short open.
    ''' </summary>
    Public Sub loadAvgPrice()
        Try
            Dim lists(1) As ArrayList
            Dim kinds() As String = {"D", "A"}
            ' Totals are zeroed up front, so if parsing fails they hold only what was summed
            ' before the error, while AVDTList and AVAllList keep their old lists because the new
            ' ones are swapped in only at the end.
            PLLongOpt = 0 : PLShortOpt = 0 : PLNetDT = 0 : PLNewAll = 0
            ' The positions brought forward: the grid's "Previous Net Amt." (PLNetP1).
            loadAPPrev(curAcct)
            For k As Integer = 0 To 1
                lists(k) = New ArrayList
                Dim v() As String = Split(rmOATS.GetAvgPrice(curAcct, kinds(k)), ",")
                ' Integer division drops an incomplete trailing record: 28 fields give UBound 27
                ' and (27+1)\14-1 = 1, so i runs 0 to 1; an empty reply gives 1\14-1 = -1 and no
                ' records.
                For i As Integer = 0 To (UBound(v) + 1) \ 14 - 1
                    Dim ap As New clsAvgPrice
                    With ap
                        .Contract = v(14 * i)
                        .Bid = CInt(v(14 * i + 1))
                        .Ask = CInt(v(14 * i + 2))
                        .Net = CInt(v(14 * i + 3))
                        .LastPrice = CDbl(v(14 * i + 4))
                        .SetPrice = CDbl(v(14 * i + 5))
                        .MV = CDbl(v(14 * i + 6))
                        .Margin = CDbl(v(14 * i + 7))
                        .Cover = CInt(v(14 * i + 8))
                        .avgBid = CDbl(v(14 * i + 9))
                        .avgAsk = CDbl(v(14 * i + 10))
                        .PL = CDbl(v(14 * i + 11))
                        .netLongOpen = CInt(v(14 * i + 12))
                        .netShortOpen = CInt(v(14 * i + 13))
                        ' CallPut takes LangStr text 106 when isValidC accepts the contract,
                        ' otherwise text 107.
                        .CallPut = LangStr(IIf(isValidC(.Contract), 106, 107))
                        .ExpiryDate = clsContract.findExpiredDate(.Contract)
                    End With
                    lists(k).Add(ap)
                    ' Day-trade market values add up to PLNetDT; for all positions a zero or
                    ' positive market value counts as long, a negative one as short, and every P/L
                    ' adds to PLNewAll.
                    If k = 0 Then
                        PLNetDT += ap.MV
                    Else
                        If ap.MV >= 0 Then PLLongOpt += ap.MV Else PLShortOpt += ap.MV
                        PLNewAll += ap.PL
                    End If
                Next
            Next
            ' Example: market values 500, -200 and 0 give PLLongOpt 500, PLShortOpt -200 and
            ' PLNetAll 300.
            PLNetAll = PLLongOpt + PLShortOpt
            AVDTList = lists(0)
            AVAllList = lists(1)
        Catch ex As Exception
            writeErrorLog("frmMain", "loadAvgPrice", ex, curAcct, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Ends a background loadAvgPrice (the delegate is the state) and shows the result.
    ''' </summary>
    Private Sub loadAvgPriceCallback(ByVal ar As IAsyncResult)
        Try
            ' EndInvoke completes the asynchronous call and rethrows any exception it raised,
            ' which the Catch below logs.
            CType(ar.AsyncState, _loadAvgPrice).EndInvoke(ar)
            ' The callback runs off the UI thread, so the three grid refreshes are posted to the
            ' form's thread with BeginInvoke, and none is posted once the form is closing.
            If Not isFormClosing Then Me.BeginInvoke(New MethodInvoker(Sub()
                                                                          fgMDAVRef()
                                                                          fgMDEqtRef()
                                                                          fgMDPLRef()
                                                                      End Sub))
        Catch ex As Exception
            writeErrorLog("frmMain", "loadAvgPriceCallback", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the login session on the server alive; returns the server's reply. "F" means the
    ''' session has expired: the user resumes it (frmResume) or the program ends.
    ''' </summary>
    Private Function ExtendSession() As String
        Try
            ExtendSession = rmOATS.ExtendSession()
            ' Only the exact reply "F" opens the resume form; an exception returns an empty string
            ' and shows nothing.
            If ExtendSession = "F" Then ShowExtendForm()
            Return ExtendSession
        Catch ex As Exception
            writeErrorLog("frmMain", "ExtendSession", ex, "", "", False)
            Return ""
        End Try
    End Function

    Sub loadAPPreLS(ByVal lAcct As String)
        On Error GoTo L0
        Dim i, j As Long
        Dim v As String
        Dim rawData As String
        Dim APCode As clsAvgPrice


L0: Resume Next
    End Sub

    ''' <summary>
    ''' Fills tradeStock from the stock-info reply chosen by languageChosen (1 gives "C_v2", 2 gives
    ''' "G_v2", anything else "E_v2"). Returns True once every record is added; any exception is
    ''' logged and returns False, leaving the records added before it in tradeStock.
    ''' </summary>
    Public Function GetOptCode() As Boolean
        Try
            Dim i, j As Long
            Dim v As Object
            Dim rawData As String
            Dim iMultiCurrencyDelisted As Boolean
            Select Case languageChosen
                Case 1
                    rawData = rmOATS.NewGetStockInfo("C_v2")
                Case 2
                    rawData = rmOATS.NewGetStockInfo("G_v2")
                Case Else
                    rawData = rmOATS.NewGetStockInfo("E_v2")
            End Select


            ' Records are 7 fields separated by "~:~"; a sixth field that is not a date is passed
            ' as Nothing, and a seventh field of exactly "1" sets the delisted flag.
            v = Split(rawData, "~:~")
            j = UBound(v)
            ' Same rounded limit as in loadAPPrev: 14 fields give UBound 13 and (13-6)/7 = 1, so
            ' two records.
            For i = 0 To (j - 6) / 7
                iMultiCurrencyDelisted = False
                If v(7 * i + 6) = "1" Then
                    iMultiCurrencyDelisted = True
                End If
                If IsDate(v(7 * i + 5)) Then
                    tradeStock.addStock(CLng(v(7 * i)), v(7 * i + 1), v(7 * i + 2), CDbl(v(7 * i + 3)), CInt(v(7 * i + 4)), CDate(v(7 * i + 5)), iMultiCurrencyDelisted)
                Else
                    tradeStock.addStock(CLng(v(7 * i)), v(7 * i + 1), v(7 * i + 2), CDbl(v(7 * i + 3)), CInt(v(7 * i + 4)), Nothing, iMultiCurrencyDelisted)
                End If
            Next
            GetOptCode = True
        Catch ex As Exception
            GetOptCode = False
            writeErrorLog("frmMain", "GetOptCode", ex, "", "", False)
        End Try
    End Function

    '#1563 Add Risk to Price Chart Option in Member Detail
    Sub cboPrRiskSelAdd()
        Try

            ' Appends five LangStr entries without clearing the list first, then selects the
            ' first.
            cboPrRiskSel.Items.Add(LangStr(214))
            cboPrRiskSel.Items.Add(LangStr(215))
            cboPrRiskSel.Items.Add(LangStr(442))
            cboPrRiskSel.Items.Add(LangStr(443))
            cboPrRiskSel.Items.Add(LangStr(467))
            cboPrRiskSel.SelectedIndex = 0 'the default option
        Catch ex As Exception
            writeErrorLog("frmMain", "cboPrRiskSelAdd", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Refills cboCenPrice with strikes of the stock chosen in cboMDSC for the month chosen in
    ''' cboOptSel, and selects the slot holding PreCls. The first block resets the combo, the strike
    ''' count and the Show button; its errors are ignored so the build below still runs.
    ''' </summary>
    Sub cboCenPriceSelAdd(Optional ByVal index1 As Integer = 0)
        Dim cIndex As Integer
        Dim uIndex As Integer
        Dim i As Integer
        Dim lIndex As Integer
        Dim curStock As clsStock.stock
        Dim curOpt As String
        Dim Acode As DataRowView
        Dim Aname As String
        Dim Aopt As String
        Try
            Acode = cboMDSC.Items.Item(index1)
            Aname = Acode(1)
            cboCenPrice.Items.Clear()
            cboCenPrice.Text = ""
            txtCenStrikeNo.Text = 10
            cmdMDShow.Enabled = False

        Catch ex As Exception

        End Try

        Try
            Dim rStock As Double
            Dim r, nd As Integer
            Dim sorted As ArrayList
            Dim mid As Integer
            Dim upperBound, lowerBound As Integer
            Dim strikes As Double
            ' lIndex is the slot (0 to 4) of the five picks that holds the reference strike; it
            ' starts in the middle and moves opposite to every shift of the window.
            lIndex = 2
            If isComboRefresh = False Then
                ' Indexes sList with cboMDSC.SelectedIndex, not index1, relying on cboMDSCAdd
                ' having added rows in tradeStock.sList order.
                curStock = tradeStock.sList.Item(cboMDSC.SelectedIndex)
                curOpt = curStock.OptCode
                Aopt = "C" + optSel.Item(cboOptSel.SelectedIndex)
                ' ViewingCall becomes the strike table of the call series for this month; with no
                ' such series the method jumps to quit, leaving the list empty and Show disabled.
                If tradeContracts.getComm(curOpt).Contains(Aopt) Then
                    ViewingCall = tradeContracts.getComm(curOpt).Item(Aopt)
                Else
                    GoTo quit
                End If

                'change for bug 151
                nd = 0
                ' The strike keys are copied twice: listArray, a sorted Double array, gives
                ' positions, and the sorted ArrayList is cut down by the search below.
                Dim pricelist As ICollection = ViewingCall.Keys()
                Dim listArray(ViewingCall.Count - 1) As Double
                pricelist.CopyTo(listArray, 0)
                Array.Sort(listArray)
                sorted = New ArrayList(pricelist)
                sorted.Sort()
                rStock = curStock.PreCls
                r = CInt(txtCenStrikeNo.Text)
                ' Array.IndexOf matches PreCls by exact Double equality; -1 means it is not a
                ' listed strike.
                mid = Array.IndexOf(listArray, rStock)

                Dim TickListIndexs(4) As Integer
                TickListIndexs(0) = 0
                TickListIndexs(1) = 0
                TickListIndexs(2) = 0
                TickListIndexs(3) = 0
                TickListIndexs(4) = 0
                ' When PreCls is not itself a strike, halving narrows the list to one nearby
                ' strike: for strikes 10, 20, 30, 40 and PreCls 25, 25 <= item 2 (30) keeps 10 and
                ' 20, then 25 > item 1 (20) keeps 20, whose index 1 becomes mid.
                If mid = -1 Then
                    While (sorted.Count > 1)

                        'Bug #864: Control out of bounds exception when scrolling through
                        If rStock <= sorted.Item(sorted.Count \ 2) Then
                            sorted.RemoveRange(sorted.Count \ 2, sorted.Count - sorted.Count \ 2)
                        Else
                            sorted.RemoveRange(0, sorted.Count - sorted.Count \ 2)
                        End If


                    End While
                    If rStock < sorted.Item(0) Then
                        lowerBound = Array.IndexOf(listArray, sorted.Item(0)) - r
                        upperBound = Array.IndexOf(listArray, sorted.Item(0)) + r - 1
                    Else
                        lowerBound = Array.IndexOf(listArray, sorted.Item(0)) - (r - 1)
                        upperBound = Array.IndexOf(listArray, sorted.Item(0)) + r
                    End If
                    mid = Array.IndexOf(listArray, sorted.Item(0))
                End If
                'Bug #755:When preclose price does not exists in trading contracts, there will be failure to display certain strike numbers
                '#789 Change Call 
                If listArray.Length > 9 Then
                    TickListIndexs(0) = mid - 4
                    TickListIndexs(1) = mid - 2
                    TickListIndexs(2) = mid
                    TickListIndexs(3) = mid + 2
                    TickListIndexs(4) = mid + 4
                    While (TickListIndexs(0) < 0)
                        TickListIndexs(0) += 2
                        TickListIndexs(1) += 2
                        TickListIndexs(2) += 2
                        TickListIndexs(3) += 2
                        TickListIndexs(4) += 2
                        lIndex -= 1
                    End While
                    While (TickListIndexs(4) > listArray.Length - 1)
                        TickListIndexs(0) -= 2
                        TickListIndexs(1) -= 2
                        TickListIndexs(2) -= 2
                        TickListIndexs(3) -= 2
                        TickListIndexs(4) -= 2
                        lIndex += 1
                    End While

                ElseIf listArray.Length >= 5 Then
                    TickListIndexs(0) = mid - 2
                    TickListIndexs(1) = mid - 1
                    TickListIndexs(2) = mid
                    TickListIndexs(3) = mid + 1
                    TickListIndexs(4) = mid + 2
                    While (TickListIndexs(0) < 0)
                        TickListIndexs(0) += 1
                        TickListIndexs(1) += 1
                        TickListIndexs(2) += 1
                        TickListIndexs(3) += 1
                        TickListIndexs(4) += 1
                        lIndex -= 1
                    End While
                    While (TickListIndexs(4) > listArray.Length - 1)
                        TickListIndexs(0) -= 1
                        TickListIndexs(1) -= 1
                        TickListIndexs(2) -= 1
                        TickListIndexs(3) -= 1
                        TickListIndexs(4) -= 1
                        lIndex += 1
                    End While
                Else
                    ' Fewer than 5 strikes: all are listed, the first is selected and the method
                    ' returns without putting PreCls in the list.
                    For Each strikes In listArray
                        cboCenPrice.Items.Add(Format(strikes, "###0.00#"))
                    Next
                    Try
                        cboCenPrice.SelectedIndex = 0
                    Catch ex As Exception

                    End Try
                    cmdMDShow.Enabled = True
                    Exit Sub
                End If
                For i = TickListIndexs.GetLowerBound(0) To TickListIndexs.GetUpperBound(0)
                    If TickListIndexs(i) >= 0 And TickListIndexs(i) <= listArray.Length - 1 Then
                        ' The reference slot shows PreCls itself, which differs from the stored
                        ' strike only when PreCls was not found exactly.
                        If lIndex = i Then
                            cboCenPrice.Items.Add(Format(curStock.PreCls, "###0.00#"))
                        Else
                            cboCenPrice.Items.Add(Format(listArray(TickListIndexs(i)), "###0.00#"))
                        End If
                    End If
                Next
            End If

            Try
                ' A failed selection, as when isComboRefresh left the list empty, is ignored and
                ' Show is still enabled.
                cboCenPrice.SelectedIndex = lIndex
            Catch ex As Exception

            End Try

            cmdMDShow.Enabled = True
        Catch ex As Exception

        End Try
quit:
    End Sub

    ''' <summary>
    ''' Rebuilds optSel and cboOptSel with the contract months of the stock at index in cboMDSC,
    ''' ordered by clsOptMthCmp; index -1 (no selection) is read as 0.
    ''' </summary>
    Sub cboOptSelAdd(Optional ByVal index As Integer = 0)
        Try
            Dim MthCode() As Integer
            Dim i As Integer
            Dim hList As ICollection
            Dim OptList() As String
            Dim lList As Hashtable
            Dim sList As ArrayList
            Dim j, m As Integer
            Dim mthFac As Integer
            Dim orderList As Hashtable
            Dim mCode As String
            Dim s As String
            Dim Acode As DataRowView
            Dim Aname As String
            Dim Aopt As String
            lList = New Hashtable()
            i = 0
            orderList = New Hashtable
            sList = New ArrayList
            Try
                If index = -1 Then
                    index = 0
                End If
                Acode = cboMDSC.Items.Item(index)
                ' Column 1 is the Value column that cboMDSCAdd fills with the option code, the key
                ' tradeContracts.getComm takes.
                Aname = Acode(1)
                optSel.Clear()
                cboOptSel.Items.Clear()
                cmdMDShow.Enabled = False
                ' This stops cboCenPriceSelAdd from building strikes while the months are
                ' refilled.
                isComboRefresh = True
            Catch ex As Exception
                writeErrorLog("frmMain", "cboOptSelAdd", ex, "initalize combobox", "", False)
                Exit Sub
            End Try
            lList = tradeContracts.getComm(Aname)
            If IsNothing(lList) = True Then
                isComboRefresh = False
                Exit Sub
            End If

            hList = lList.Keys()
            ReDim OptList(0 To lList.Count - 1)
            hList.CopyTo(OptList, 0)
            Array.Sort(OptList)
            ' Only keys starting with "C" are used; each month code, the key without its first
            ' character, is kept once.
            For Each s In OptList
                mCode = s
                Select Case mCode.Chars(0)
                    Case "C"
                        If (optSel.Contains(mCode.Substring(1)) = False) Then
                            optSel.Add(mCode.Substring(1))
                        End If

                End Select
            Next


            ' Hashtable.Add throws on a repeated compare factor, so two months with equal factors
            ' end in the Catch, which also clears isComboRefresh.
            For i = 0 To optSel.Count - 1
                m = New clsOptMthCmp().getMthCompareFactor("C" & optSel.Item(i))
                orderList.Add(m, optSel.Item(i))
                sList.Add(m)
            Next

            sList.Sort()
            optSel.Clear()
            For i = 0 To sList.Count - 1
                s = orderList.Item(sList.Item(i))
                optSel.Add(s)
                ' Month text is LangStr(21 plus the month index of the first character) followed
                ' by the year read from the second character.
                cboOptSel.Items.Add(LangStr(21 + getMonthIndexFromCode(s.Chars(0))) + " " + getYearFromTMY(s.Chars(1)))
            Next

            ' Reset before the first month is chosen, so that choosing it builds the strikes.
            isComboRefresh = False
            If cboOptSel.Items.Count > 0 Then
                cboOptSel.SelectedIndex = 0

                cmdMDShow.Enabled = True

            Else
                cmdMDShow.Enabled = False
            End If

        Catch ex As Exception
            isComboRefresh = False
            writeErrorLog("frmMain", "cboOptSelAdd", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Sorts tradeStock, then fills cboMDSC through a Text/Value table and the three advanced-stock
    ''' combos, so cboMDSC rows follow tradeStock.sList order.
    ''' </summary>
    Sub cboMDSCAdd()
        Try
            Dim i As Integer
            Dim j, j2 As Long
            Dim iAvgPriceData As String
            Dim useMsg As String
            Dim enumStock As IEnumerator
            Dim temp As String
            Dim ds As DataTable
            i = 0
            tradeStock.sort()
            cboMDSC.DisplayMember = "Text"
            cboMDSC.ValueMember = "Value"

            ds = New DataTable()
            ds.Columns.Add("Text", GetType(String))
            ds.Columns.Add("Value", GetType(String))

            enumStock = tradeStock.sList.GetEnumerator
            While enumStock.MoveNext
                temp = enumStock.Current.StockNum
                ' Two spaces are added per character short of 6: StockNum "5" runs the loop 5
                ' times and gets 10 spaces.
                For j = 1 To 6 - Len(temp)
                    temp += "  "
                Next
                ' A stock with isCorpAct set gets a trailing "*" in cboMDSC and is left out of
                ' cboAdvStock1 and cboAdvStock2; cboAdvStock3 takes every stock.
                If enumStock.Current.isCorpAct Then
                    ds.Rows.Add(New String() {temp & enumStock.Current.Optcode & "*", enumStock.Current.Optcode})
                Else
                    ds.Rows.Add(New String() {temp & enumStock.Current.Optcode, enumStock.Current.Optcode})
                End If

                If Not enumStock.Current.isCorpAct Then
                    ' The three advanced combos are appended to here, not cleared first.
                    cboAdvStock1.Items.Add(temp & enumStock.Current.Optcode)
                    cboAdvStock2.Items.Add(temp & enumStock.Current.Optcode)
                End If
                cboAdvStock3.Items.Add(temp & enumStock.Current.Optcode)
                i = i + 1

            End While

            ' Binding the source selects the first row; setting SelectedIndex back to -1 leaves no
            ' stock chosen.
            cboMDSC.DataSource = ds
            cboMDSC.SelectedIndex = -1
        Catch ex As Exception
            writeErrorLog("frmMain", "cboMDSCAdd", ex, "", "", False)
        End Try
    End Sub


    ''' <summary>
    ''' Creates the rmOATS proxy with the shared Cookies container; the container is made only once,
    ''' so a repeated call keeps earlier cookies. The agreement text is then fetched into AgreeMsg.
    ''' </summary>
    Sub checkLogin()
        If Cookies Is Nothing Then Cookies = New CookieContainer()
        rmOATS = New WebServ.RM
        rmOATS.CookieContainer = Cookies
        LoginAcct = "I2222"
        AgreeMsg = rmOATS.GetAgreement("E")
    End Sub

#Region " Windows Form Designer generated code "

#End Region

#Region " Windows Form Designer generated code "

#End Region

#Region " Windows Form Designer generated code "

#End Region

#Region " Windows Form Designer generated code "

#End Region

#Region " Windows Form Designer generated code "

#End Region

#Region " Windows Form Designer generated code "

#End Region

#Region " Windows Form Designer generated code "

#End Region

#Region " Windows Form Designer generated code "

#End Region

#Region " Windows Form Designer generated code "

#End Region

End Class

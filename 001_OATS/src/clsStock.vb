' Keeps an in-memory list of stock records with their latest prices and manages price-feed
' subscriptions for them. addStock appends records; sort then orders them by StockNum and rebuilds
' the OptCode-to-position index that getSortedItem reads, so sort must run again after any
' addition before that lookup is used. addMonitorStock and removeMonitorStock reference-count
' subscriptions per StockNum in monitorColl, subscribing through stkPMP on the first request and
' unsubscribing after the last; without a price feed a one-off snapshot is pulled instead.
' updateField and updateSnapshotField write prices into matching records, and getField reads them
' back by field id.
Imports System.Text

Public Class clsStock

    Public Class stock
        Implements IComparable

        ' Stock Code, '11', '700' '
        Public stockCode As Integer
        ' Underlying Index Code, '2800.hk‘
        Public underlyCode As String
        ' Related MKT Stk No. From MKT Feed
        Public mktStockNo As Integer
        ' MKT Feed Stock Price
        Public mktPrice As Double
        ' Unique Key(Underlying Code + Underlying NameEng + Underlying NameChi + Underlying NameGB)
        Public codeInHKATS As String
        ' Underlying NameEng, 'TRACKER FUND'
        Public underlyNameEng As String
        ' Underlying NameChi, '盈富基金'
        Public underlyNameChi As String
        ' Underlying NameGB, '盈富基金'
        Public underlyNameGB As String
        ' Combined Underlying Name, '盈富基金-SLF'
        Public underlyName() As String

        ''' <summary>
        ''' Sort key for sList, key of monitorColl and the last segment of the feed topic name.
        ''' </summary>
        Public StockNum As Long
        Public StockName As String

        ''' <summary>
        ''' Lookup code used by code2idx, getSortedItem and getCodeItem; nothing stops two records
        ''' sharing one.
        ''' </summary>
        Public OptCode As String
        Public PreCls As Double

        Public LotSize As Integer

        ''' <summary>
        ''' Set by field P15 in updateField, whereas addStock and getField use LotSize.
        ''' </summary>
        Public LotSizePerStock As Integer


        Public DividendDate As Date
        Public IsCorpAct As Boolean

        Public OpenPrc As Double
        Public DayHigh As Double
        Public DayLow As Double
        Public BidPrc As Double
        Public AskPrc As Double
        Public NomiPrc As Double
        ''' <summary>
        ''' Kept as text, either raw from updateField or abbreviated, such as 1.2M, by
        ''' updateSnapshotField.
        ''' </summary>
        Public Turnover As String

        Public Overrides Function ToString() As String
            Dim str As StringBuilder = New StringBuilder()
        End Function

        ''' <summary>
        ''' Orders by StockNum alone; a second record with the same number compares as equal, and
        ''' obj of another type or Nothing throws.
        ''' </summary>
        Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
            Dim stk As stock = CType(obj, stock)
            Dim Value As Integer = Me.StockNum.CompareTo(stk.StockNum)
            If Value = 0 Then
                Value = Me.StockNum.CompareTo(stk.StockNum)
            End If
            Return Value
        End Function
    End Class

    ''' <summary>
    ''' Holds stock records in insertion order until sort reorders them by StockNum.
    ''' </summary>
    Public sList As ArrayList = New ArrayList
    ''' <summary>
    ''' Maps OptCode to its position in sList as of the last sort; addStock does not update it.
    ''' </summary>
    Public code2idx As Hashtable = New Hashtable
    ''' <summary>
    ''' Maps StockNum to the number of extra monitor requests: 0 means one active subscription.
    ''' </summary>
    Public monitorColl As New Hashtable
    ''' <summary>
    ''' Holds the record most recently built by addStock, the same object that was added to sList.
    ''' </summary>
    Public inStk As stock

    ''' <summary>
    ''' Appends a record without touching code2idx, so getSortedItem cannot find it until sort runs;
    ''' duplicate StockNum or OptCode values are accepted, and price fields stay at zero until an
    ''' update arrives. Errors are logged, not raised.
    ''' </summary>
    Public Sub addStock(ByVal StockNum As Long, ByVal stockname As String, ByVal optcode As String, ByVal PreCls As Double, _
                        ByVal lotsize As Integer, ByRef Dividend As Date, ByVal isCorpAction As Boolean)

        Try
            inStk = New stock
            With inStk
                .StockNum = StockNum
                .StockName = stockname
                .OptCode = optcode
                .PreCls = PreCls
                .LotSize = lotsize
                .DividendDate = Dividend
                .IsCorpAct = isCorpAction
            End With
            sList.Add(inStk)
        Catch ex As Exception
            writeErrorLog("clsStock", "addStock", ex)
        End Try
    End Sub
    Public Function sort()
        Try
            ' Uses stock.CompareTo, so the list ends up ordered by StockNum.
            sList.Sort()
            code2idx.Clear()
            Dim ctr As Integer = 0
            For Each item In sList
                Dim optcode As String = item.OptCode
                ' Only the first position per OptCode is kept: sorted codes A, B, A give A→0 and
                ' B→1.
                If Not code2idx.ContainsKey(optcode) Then
                    code2idx.Add(optcode, ctr)
                End If
                ctr += 1
            Next
        Catch ex As Exception
            writeErrorLog("clsStock", "sort", ex)
        End Try
    End Function
    ''' <summary>
    ''' Returns Nothing for an empty or unindexed code; a Nothing code raises inside the Try, is
    ''' logged, and also yields Nothing.
    ''' </summary>
    Public Function getSortedItem(ByVal opt As String) As stock
        Try
            If opt.Length = 0 OrElse Not code2idx.ContainsKey(opt) Then
                Return Nothing
            Else
                ' The stored position is right only while sList is unchanged since the last sort.
                Return sList(code2idx(opt))
            End If
        Catch ex As Exception
            writeErrorLog("clsStock", "getSortedItem", ex)
        End Try
    End Function
    ''' <summary>
    ''' Linear scan returning the first record whose OptCode equals opt in current list order;
    ''' unlike getSortedItem it needs no prior sort.
    ''' </summary>
    Public Function getCodeItem(ByVal opt As String) As stock
        Try
            Dim cnt As Integer = 0
            For Each item In sList
                Dim code As String = item.OptCode
                If code = opt Then
                    Return item
                End If
            Next
            Return Nothing
        Catch ex As Exception
            writeErrorLog("clsStock", "getCodeItem", ex)
        End Try
    End Function
    ''' <summary>
    ''' Unknown codes are ignored. With a price feed, the first request for a StockNum subscribes
    ''' and stores 0, and later requests only raise the count; without one, the record is refreshed
    ''' once from a snapshot and nothing is tracked.
    ''' </summary>
    Public Sub addMonitorStock(ByVal opt As String)
        opt = Trim(opt)
        Try
            Dim uItem As stock = getCodeItem(opt)
            If IsNothing(uItem) Then Exit Sub
            If isPriceFeed Then
                'if exists
                If monitorColl.Contains(uItem.StockNum) Then
                    ' Three adds for one stock give one subscription and a count of 2.
                    monitorColl(uItem.StockNum) += 1
                Else
                    Dim pmpTop As PMPtopic = New PMPtopic()
                    Dim tList As ArrayList = New ArrayList()

                    ' The topic name is the feed path plus the stock number; removeMonitorStock
                    ' and removeAllMonitorStock build the same name to unsubscribe.
                    pmpTop.topicName = "\RealTime\SEHKFeed\" & uItem.StockNum
                    Dim fList As ArrayList = New ArrayList(StockFids)
                    pmpTop.fidJson = FieldIdTools.CreateFidJSON(fList)

                    tList.Add(pmpTop)
                    stkPMP.SubscribeList(tList)

                    monitorColl.Add(uItem.StockNum, 0)
                End If
            Else
                updateSnapshotField(uItem.StockNum)
            End If
        Catch ex As Exception
            writeErrorLog("clsStock", "addMonitorStock", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drops every subscription in one UnsubscribeList call, whatever the counts, then empties
    ''' monitorColl; it does nothing without a price feed or when nothing is monitored.
    ''' </summary>
    Public Sub removeAllMonitorStock()
        Try
            If Not isPriceFeed Then Exit Sub
            If monitorColl.Count = 0 Then Exit Sub
            Dim iter As IDictionaryEnumerator = monitorColl.GetEnumerator
            If IsNothing(iter) Then
            Else
                Dim UnsubList As ArrayList = New ArrayList
                Dim pmpTopic As PMPtopic
                Dim itemcode As String
                Dim uflds As ArrayList = New ArrayList(StockFids)
                ' One field JSON from StockFids is built once and shared by every topic in the
                ' batch.
                itemcode = FieldIdTools.CreateFidJSON(uflds)

                While iter.MoveNext
                    pmpTopic = New PMPtopic()
                    pmpTopic.topicName = "\RealTime\SEHKFeed\" & iter.Key
                    pmpTopic.fidJson = itemcode
                    UnsubList.Add(pmpTopic)
                End While
                stkPMP.UnsubscribeList(UnsubList)
            End If
            monitorColl.Clear()
        Catch ex As Exception
            writeErrorLog("clsStock", "removeAllMonitorStock", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Undoes one addMonitorStock: it decrements the count while it is above 0 and unsubscribes and
    ''' removes the entry once it is 0. Unknown or unmonitored codes are ignored.
    ''' </summary>
    Public Sub removeMonitorStock(ByVal opt As String)
        Try
            If Not isPriceFeed Then Exit Sub
            opt = Trim(opt)
            Dim uItem As stock = getCodeItem(opt)
            If IsNothing(uItem) Then Exit Sub
            'if exists
            If Not monitorColl.Contains(uItem.StockNum) Then Exit Sub
            ' After three adds the count is 2, so the first two removes only decrement and the
            ' third unsubscribes.
            If monitorColl(uItem.StockNum) > 0 Then
                monitorColl(uItem.StockNum) -= 1
            Else
                Dim pmpTop As PMPtopic = New PMPtopic()
                Dim tList As ArrayList = New ArrayList()

                pmpTop.topicName = "\RealTime\SEHKFeed\" & uItem.StockNum
                Dim fList As ArrayList = New ArrayList(StockFids)
                pmpTop.fidJson = FieldIdTools.CreateFidJSON(fList)
                tList.Add(pmpTop)
                stkPMP.UnsubscribeList(tList)
                monitorColl.Remove(uItem.StockNum)
            End If
        Catch ex As Exception
            writeErrorLog("clsStock", "removeMonitorStock", ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads one price field by the same field ids that updateField writes; an unrecognised fid
    ''' falls through and returns Nothing, and errors are logged with the same result.
    ''' </summary>
    Public Function getField(ByVal stk As String, ByVal fid As String)
        Try
            stk = Trim(stk)
            ' Returns -100 when the code is not numeric or no stock has this number.
            If Not IsNumeric(Trim(stk)) Then Return -100
            Dim stknum As Long = CLng(stk)
            ' Takes the first record with this number in current list order, so duplicates after
            ' it are never read.
            Dim stkItem As stock = sList.Cast(Of stock)().FirstOrDefault(Function(s) s.StockNum = stknum)
            If IsNothing(stkItem) Then Return -100
            With stkItem
                Select Case fid
                    Case "P9"
                        Return .OpenPrc
                    Case "P10"
                        Return .DayHigh
                    Case "P11"
                        Return .DayLow
                    Case "P32"
                        Return .BidPrc
                    Case "P33"
                        Return .AskPrc
                    Case "P5"
                        Return .NomiPrc
                    Case "P14"
                        Return .Turnover
                    Case "P6"
                        Return .PreCls
                    Case "P15"
                        Return .LotSize
                End Select
            End With

        Catch ex As Exception
            writeErrorLog("clsStock", "getFeild", ex)
        End Try
    End Function


    ''' <summary>
    ''' Refreshes every stock with this number from a snapshot split on "~:~". Field 0 is the
    ''' nominal price, 2 is bid, 3 is ask and 4, when sent, is turnover; field 1 is not read.
    ''' </summary>
    Public Sub updateSnapshotField(ByVal stknum As Integer)
        ' Every record whose StockNum equals stknum is refreshed, each with its own snapshot call.
        ' There is no Try here, so a non-numeric price throws to the caller; addMonitorStock logs
        ' such failures.
        Dim enumerator As IEnumerator = Me.sList.GetEnumerator
        While enumerator.MoveNext
            Dim stkStr As String
            stkStr = enumerator.Current.StockNum
            If CDbl(stkStr) = stknum Then ' Matched Number Record
                Dim stkq As clsStock.stock = CType(enumerator.Current, clsStock.stock)
                Dim prc As String
                prc = rmOATS.GetSnapshotStockPrice(stkq.StockNum)
                Dim data As Object = Split(prc, "~:~")
                Dim trunover As String
                With stkq
                    ' A snapshot with fewer than four fields leaves the record unchanged.
                    If UBound(data) >= 3 Then
                        .NomiPrc = data(0)
                        .BidPrc = data(2)
                        .AskPrc = data(3)
                        ' Without a fifth field the stored Turnover is reused; an already
                        ' abbreviated value is not numeric, so it passes through unchanged.
                        trunover = If(UBound(data) >= 4, CType(data(4), String), .Turnover)
                        ' data(4) =Trunover
                        If IsNumeric(trunover) Then
                            ' The digit count picks the unit, and the first three characters of
                            ' the scaled value are kept: 2500000000 gives 2.5B, 1234567 gives 1.2M
                            ' and 4500 gives 4.5K; three digits or fewer stay as they are.
                            If trunover.Length > 9 Then
                                trunover = Left(CType(CLng(trunover) / 1000000000, String), 3) & "B"
                            ElseIf trunover.Length > 6 Then
                                trunover = Left(CType(CDbl(trunover) / 1000000, String), 3) & "M"
                            ElseIf trunover.Length > 3 Then
                                trunover = Left(CType(CDbl(trunover) / 1000, String), 3) & "K"

                            End If
                        End If
                        .Turnover = trunover
                    End If
                End With
            End If
        End While
    End Sub

    ''' <summary>
    ''' Applies one feed update to every record whose stock number text equals the trimmed stknum;
    ''' unknown fids are ignored. Non-numeric values for numeric fields throw to the caller, since
    ''' there is no Try.
    ''' </summary>
    Public Sub updateField(ByVal stknum As String, ByRef fid As String, ByVal value As String)
        stknum = Trim(stknum)
        Dim enumerator As IEnumerator = Me.sList.GetEnumerator
        While enumerator.MoveNext
            Dim stkStr As String
            stkStr = enumerator.Current.StockNum
            ' The match is on text, so " 700 " matches StockNum 700 after trimming, but "0700"
            ' does not.
            If stkStr = stknum Then ' Matched Number Record
                Dim stkq As clsStock.stock = CType(enumerator.Current, clsStock.stock)
                ' A dash becomes 0, so CDbl succeeds and Turnover is stored as "0".
                If value = "-" Then value = "0"
                If IsNothing(stkq) Then Exit Sub
                With stkq

                    Select Case fid
                        Case "P9"
                            .OpenPrc = CDbl(value)
                        Case "P10"
                            .DayHigh = CDbl(value)
                        Case "P11"
                            .DayLow = CDbl(value)
                        Case "P32"
                            .BidPrc = CDbl(value)
                        Case "P33"
                            .AskPrc = CDbl(value)
                        Case "P5"
                            .NomiPrc = CDbl(value)
                        Case "P14"
                            .Turnover = value
                        Case "P6"
                            .PreCls = CDbl(value)
                        Case "P15"
                            .LotSizePerStock = CDbl(value)
                    End Select
                End With
            End If
        End While
    End Sub
End Class

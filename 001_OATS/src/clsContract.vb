''' <summary>
''' Keeps a three-level index of option contracts and tracks, with per-contract counts, which of
''' them are subscribed on the real-time feed. addContract splits a name such as "HSI20000.00C4"
''' into a three-letter commodity, a strike and a two-character month/year suffix, then files it
''' under commColl(commodity)("C" or "P" &amp; suffix)(strike). getContractByString walks the same
''' path back, and getField, updateField and resetField read or write the contract it finds. Counts
''' in monitorColl decide when topics are subscribed or unsubscribed on hkfePMP, either at once or
''' through pending lists that the two ByPendList methods send in batches. The shared
''' initExpiredDate must run before findExpiredDate, which reads the expiry table it builds.
''' </summary>
Public Class clsContract

    Public commColl As Hashtable	 'contract datastructure is :  comm code on the first layer,
    'Then comes strike coll (monthcode as the key) > then contract --> with corresponding info
    Public tmyColl As Hashtable
    ''' <summary>
    ''' Holds the last strike table made by addContract; the same table is also stored in its
    ''' commodity's table.
    ''' </summary>
    Public strikeColl As Hashtable
    ''' <summary>
    ''' The contract most recently built by addContract.
    ''' </summary>
    Public cont As contract

    ''' <summary>
    ''' Maps a trimmed contract name to a count: 0 means one subscriber, n means n+1, and -1 means
    ''' the topic was unsubscribed but the entry is kept, so a later add can revive it or
    ''' centralUnMonitorContract can drop it.
    ''' </summary>
    Public monitorColl As Hashtable

    ''' <summary>
    ''' Expiry entries keyed by the year text plus a two-digit month; initExpiredDate fills it and
    ''' findExpiredDate reads it.
    ''' </summary>
    Public Shared lastTradingDateColl As Collection

    ''' <summary>
    ''' Only its keys are used: centralUnMonitorContract reads each one as a contract name, then
    ''' clears the table.
    ''' </summary>
    Public unmonitorColl As Hashtable

    ''' <summary>
    ''' tmyColl, strikeColl and cont stay Nothing until the first addContract call.
    ''' </summary>
    Public Sub New()
        monitorColl = New Hashtable
        commColl = New Hashtable
        unmonitorColl = New Hashtable
    End Sub

    ''' <summary>
    ''' The source string holds comma-separated year,month,day triples; the first triple becomes
    ''' todayDate, and each later triple becomes an ExpDate in lastTradingDateColl.
    ''' </summary>
    Public Shared Sub initExpiredDate()
        Try
            Dim lastTrade As String = rmOATS.GetLastTradingDate()
            Dim lastTradeArray As String()
            Dim splitter As String = ","

            lastTradeArray = Split(lastTrade, splitter)

            ' monthString is indexed from zero, so month 1 reads element 0; the text is built as
            ' day-month-year.
            Dim todayOfDb As String = lastTradeArray(2) & "-" & monthString(CInt(lastTradeArray(1)) - 1) & "-" & _
                lastTradeArray(0)
            If IsDate(todayOfDb) Then
                Try
                    ' ParseExact uses the invariant culture; CDate follows the current culture and
                    ' is only the fallback. If the text is not a date at all, the machine's date
                    ' is used.
                    todayDate = Date.ParseExact(todayOfDb, "d-MMM-yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.AllowInnerWhite)
                Catch ex As Exception
                    todayDate = CDate(todayOfDb)
                End Try
            Else
                todayDate = Today
            End If

            Dim arraySize As Long = UBound(lastTradeArray)
            Dim keyExpDate As String
            Dim d As ExpDate

            lastTradingDateColl = New Collection

            ' With nine fields UBound is 8, so (8 - 2) / 3 = 2 and the loop reads fields 3 to 5,
            ' then 6 to 8.
            For i As Integer = 1 To CInt((arraySize - 2) / 3)
                todayOfDb = lastTradeArray(3 * i + 2) & "-" & monthString(CInt(lastTradeArray(3 * i + 1)) - 1) & "-" & _
                    lastTradeArray(3 * i)

                ' The year text is used as given and the month is padded to two digits.
                ' findExpiredDate builds its key with Format(year, "0000"), so only four-digit
                ' years will ever match.
                keyExpDate = lastTradeArray(3 * i) & Format(CLng(lastTradeArray(3 * i + 1)), "00")
                d = New ExpDate
                With d
                    .yearMonth = keyExpDate

                    .year = lastTradeArray(3 * i)
                    .month = lastTradeArray(3 * i + 1)
                    .day = lastTradeArray(3 * i + 2)

                    .exDate = CDate(todayOfDb)
                End With
                ' Adding a key that already exists throws. That lands in the outer Catch and stops
                ' the loop, leaving the entries already added in place.
                lastTradingDateColl.Add(d, keyExpDate)
                d = Nothing
            Next
        Catch ex As Exception
            writeErrorLog("ContractInformation", "initExpiredDate", ex, "", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the second-last character of the name as a month code and the last as a year digit.
    ''' Any failure, including an uninitialised table or a missing key, returns todayDate.
    ''' </summary>
    Public Shared Function findExpiredDate(ByVal contractName As String) As Date
        Try
            Dim monthIndex As Integer
            monthIndex = getMonthIndexFromCode(Left(Right(contractName, 2), 1))
            ' Put codes return an index 12 or more higher; subtracting 12 folds them onto the same
            ' month key as the calls.
            If monthIndex >= 12 Then
                monthIndex -= 12
            End If
            Dim key As String
            key = Format(getYearFromCode(Right(contractName, 1)), "0000") & Format(monthIndex + 1, "00")
            ' Collection.Item throws for a missing key, so a month with no entry falls through to
            ' todayDate.
            Return CDate(lastTradingDateColl.Item(key).exDate)
        Catch ex As Exception
            Return todayDate
        End Try
    End Function

    Public Shared Function getYearFromCode(ByRef inputYearLastDigit As String) As Integer ' used for retrieve the key that we put in lastTradingDayColl as collection
        Try
            Dim lastDigit As Integer
            lastDigit = Integer.Parse(inputYearLastDigit)

            Dim firstDigit As Long
            ' Puts the digit in the current decade. If that lands 5 or more years before now, it
            ' moves forward one decade. For example, in 2027 digit 9 gives 2029, while digit 1
            ' gives 2031. A year is never moved back a decade.
            firstDigit = Year(Now) - Year(Now) Mod 10 + lastDigit

            If DateAndTime.Year(Now) - firstDigit < 5 Then
                Return CInt(firstDigit)
            Else
                Return CInt(firstDigit + 10)
            End If

        Catch ex As FormatException
            ' Only a non-digit reaches here. The year 0 then gives a key like "000003", which
            ' findExpiredDate never finds, so it returns todayDate.
            Return 0
        End Try
    End Function

    Public Sub addContract(ByVal con As String)
        ' Adds the contract with zero close, margin, last price and delta, and with isNewContract
        ' False.
        Call addContract(con, 0, 0, 0, 0, 0)
    End Sub

    Public Sub addContract(ByVal con As String, _
                           ByVal prevClose As Double, _
                           ByVal margin As Double, _
                           ByVal lastprice As Double, _
                           ByVal delta As Double, _
                           ByVal newcontract As Double)


        ' A name shorter than three characters throws here, outside any Try, so the caller gets
        ' the exception.
        Dim comm As String = con.Substring(0, 3)
        Dim strike As Double
        Dim month As String = con.Substring(con.Length - 2)
        Try
            ' The strike is whatever lies between the three-letter prefix and the two-character
            ' suffix: "HSI20000C4" gives "20000". If it is not numeric, the contract is still
            ' filed under strike 0.
            strike = CDbl(con.Substring(3, con.Length - 5))
        Catch ex As Exception
            strike = 0
            writeErrorLog("clsContract", "addContract", ex, "strike", "", False)
        End Try


        Try
            cont = New contract
            With cont
                .Name = con
                .Margin = margin
                .Delta = delta
                .SettlementPrice = prevClose
                ' -100 fills every market field until the feed writes one; ResetPriceField and
                ' resetField write 0 instead.
                .LastPrice = -100
                .OpenPrice = -100
                .High = -100
                .Low = -100
                .Turnover = -100
                .LastVol = -100
                .B_P1 = -100
                .B_P2 = -100
                .B_P3 = -100
                .B_P4 = -100
                .B_P5 = -100
                .A_P1 = -100
                .A_P2 = -100
                .A_P3 = -100
                .A_P4 = -100
                .A_P5 = -100
                .B_Q1 = -100
                .B_Q2 = -100
                .B_Q3 = -100
                .B_Q4 = -100
                .B_Q5 = -100
                .A_Q1 = -100
                .A_Q2 = -100
                .A_Q3 = -100
                .A_Q4 = -100
                .A_Q5 = -100
                .OpenInterest = -100
                ' Zero expiry parts make GetNumOfDay return False until updateField receives P4,
                ' P5 and P6.
                .ExpDay = 0
                .ExpMth = 0
                .ExpYr = 0
                If newcontract <> 0 Then
                    .isNewContract = True
                Else
                    .isNewContract = False
                End If

            End With

            ' The first contract of a commodity creates that commodity's month table.
            If Not commColl.ContainsKey(comm) Then
                tmyColl = New Hashtable
                commColl.Add(comm, tmyColl)
            End If

            Dim monthCode As String = month.Substring(0, 1)
            ' Month codes A to L are filed as calls ("C" prefix) and M to X as puts ("P" prefix).
            ' Any other first character is dropped without an error.
            If monthCode.CompareTo("A") >= 0 And monthCode.CompareTo("L") <= 0 Then
                If Not (commColl.Item(comm).ContainsKey("C" & month)) Then
                    strikeColl = New Hashtable
                    commColl.Item(comm).Add("C" & month, strikeColl)
                End If
                ' Hashtable.Add throws on a strike that is already present. The exception is
                ' logged and the first contract stays.
                commColl.Item(comm).Item("C" & month).add(strike, cont)
            ElseIf monthCode.CompareTo("M") >= 0 And monthCode.CompareTo("X") <= 0 Then
                If Not (commColl.Item(comm).ContainsKey("P" & month)) Then
                    strikeColl = New Hashtable
                    commColl.Item(comm).Add("P" & month, strikeColl)
                End If
                commColl.Item(comm).Item("P" & month).add(strike, cont)
            End If

        Catch ex As Exception
            writeErrorLog("clsContract", "addContract", ex, "", "", False)
        End Try
    End Sub


    ''' <summary>
    ''' Counts subscribers per contract. The first add stores 0 and subscribes, and a second add
    ''' raises the count to 1. Two removes bring it to 0, then -1 with an unsubscribe, and a further
    ''' add resets it to 0 and subscribes again.
    ''' </summary>
    Public Sub addMonitorContract(ByVal cont As String)
        Try
            cont = Trim(cont)
            If monitorColl.Contains(cont) Then
                If monitorColl.Item(cont) < 0 Then
                    monitorColl.Item(cont) = 0
                Else
                    monitorColl.Item(cont) += 1
                End If

            Else
                Dim contractData As contract
                ' The lookup goes through tradeContracts, not this instance. A name it does not
                ' know gets no count and no subscription.
                contractData = tradeContracts.getContractByString(cont)
                If IsNothing(contractData) Then
                    Exit Sub
                End If
                monitorColl.Add(cont, 0)
            End If

            ' A topic is subscribed only when the count becomes 0, which is either a new entry or
            ' one revived from -1.
            If monitorColl.Item(cont) = 0 Then
                Dim fieldList As ArrayList
                Dim pt As New PMPtopic
                Dim topicList As New ArrayList
                pt.topicName = "\RealTime\HKFEFeed\" & cont
                fieldList = New ArrayList(FuturesListFids)

                pt.fidJson = FieldIdTools.CreateFidJSON(fieldList)

                topicList.Add(pt)

				hkfePMP.SubscribeList(topicList)

            End If
        Catch ex As Exception
            writeErrorLog("clsContract", "addMonitorContract", ex, "", "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Sends every queued add topic in one SubscribeList call.
    ''' </summary>
    Public Sub SubContractByPendList()'For oats workflow action
        Try
            SyncLock (addLock)
                If pendAddTopics.Count > 0 Then
					hkfePMP.SubscribeList(pendAddTopics)
                    ' Clear runs only after SubscribeList returns. If that call throws, the topics
                    ' stay queued for the next flush.
                    pendAddTopics.Clear()
                End If
            End SyncLock
        Catch ex As Exception
            writeErrorLog("clsContract", "SubContractByPendList", ex, "", "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same counting as addMonitorContract, but queues the topic for SubContractByPendList
    ''' instead of subscribing at once.
    ''' </summary>
    Public Sub AddMonitorContractToPendList(ByVal cont As String)
        Try
            cont = Trim(cont)
            If monitorColl.Contains(cont) Then
                If monitorColl.Item(cont) < 0 Then
                    monitorColl.Item(cont) = 0
                Else
                    monitorColl.Item(cont) += 1
                End If

            Else
                Dim contractData As contract
                contractData = tradeContracts.getContractByString(cont)
                If IsNothing(contractData) Then
                    Exit Sub
                End If
                monitorColl.Add(cont, 0)
            End If

            If monitorColl.Item(cont) = 0 Then
                Dim contractData As contract
                contractData = tradeContracts.getContractByString(cont)
                ' Zeroes the depth, last price, volume, turnover and expiry fields, so no values
                ' from before the subscription remain until the feed sends new ones.
                contractData.ResetPriceField()
                Dim fieldList As ArrayList
                Dim pt As New PMPtopic
                pt.topicName = "\RealTime\HKFEFeed\" & cont
                fieldList = New ArrayList(FuturesListFids)


                pt.fidJson = FieldIdTools.CreateFidJSON(fieldList)
                ' The lock guards only pendAddTopics; monitorColl is updated outside it.
                SyncLock (addLock)
                    pendAddTopics.Add(pt)
                End SyncLock
            End If
        Catch ex As Exception
            writeErrorLog("clsContract", "AddMonitorContractToPendList", ex, "", "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Unsubscribes every key, including entries already at -1, in one batch, then empties
    ''' monitorColl. The pending lists and unmonitorColl are left as they are.
    ''' </summary>
    Public Sub removeAllMonitorContract()
        Try
            If Not (monitorColl.Count = 0) Then
                Dim monitor_coll As IDictionaryEnumerator
                monitor_coll = monitorColl.GetEnumerator
                If Not IsNothing(monitor_coll) Then
                    Dim pt As PMPtopic
                    Dim tempArray As New ArrayList
                    Dim fidlist As New ArrayList(FuturesListFids)

                    ' One fid JSON is built and shared by every topic in the batch.
                    Dim fidJson As Object = FieldIdTools.CreateFidJSON(fidlist)
                    While monitor_coll.MoveNext
                        pt = New PMPtopic
                        pt.topicName = "\RealTime\HKFEFeed\" & monitor_coll.Key
                        pt.fidJson = fidJson
                        tempArray.Add(pt)

                    End While
                    hkfePMP.UnsubscribeList(tempArray)

                End If
                ' Clear is reached only if UnsubscribeList returned, so a failed call leaves the
                ' counts intact.
                monitorColl.Clear()
            End If
        Catch ex As Exception
            writeErrorLog("clsContract", "removeAllMonitorContract", ex, "", "", False)

        End Try

    End Sub
    ''' <summary>
    ''' Drops contracts named in unmonitorColl whose count is negative. It removes their count,
    ''' zeroes their depth fields and unsubscribes them in one batch.
    ''' </summary>
    Public Sub centralUnMonitorContract()
        Try
            If Not (unmonitorColl.Count = 0) Then
                Dim monitor_coll As IDictionaryEnumerator
                monitor_coll = unmonitorColl.GetEnumerator
                If Not IsNothing(monitor_coll) Then
                    Dim pt As PMPtopic
                    Dim tempArray As New ArrayList
                    Dim fidlist As New ArrayList(FuturesListFids)
                    Dim fidJson As String = FieldIdTools.CreateFidJSON(fidlist)
                    While monitor_coll.MoveNext
                        If monitorColl.Item(monitor_coll.Key) < 0 Then ' only remove those we are sure they are not active
                            pt = New PMPtopic
                            pt.topicName = "\RealTime\HKFEFeed\" & monitor_coll.Key
                            pt.fidJson = fidJson
                            tempArray.Add(pt)
                            monitorColl.Remove(monitor_coll.Key)
                            resetField(monitor_coll.Key)

                        End If
                    End While
                    hkfePMP.UnsubscribeList(tempArray)

                End If
                ' unmonitorColl is cleared whether or not its keys were removed, so keys whose
                ' count was not negative are forgotten too.
                unmonitorColl.Clear()
            End If
        Catch ex As Exception
            writeErrorLog("clsContract", "centralUnMonitorContract", ex, "", "", False)

        End Try
    End Sub
    ''' <summary>
    ''' Lowers the count. At 0 or -1 it sets -1 and unsubscribes at once; the entry is kept so
    ''' addMonitorContract can revive it.
    ''' </summary>
    Public Sub removeMonitorContract(ByVal cont As String)
        Try
            cont = Trim(cont)
            If Not monitorColl.Contains(cont) Then
                Exit Sub
            End If
            Dim contractData As contract
            contractData = tradeContracts.getContractByString(cont)
            If IsNothing(contractData) Then
                Exit Sub
            End If
            If monitorColl.Item(cont) > 0 Then
                monitorColl.Item(cont) -= 1
            Else
                monitorColl.Item(cont) = -1 'so can known that it have recieve a uscrption request
                Dim fieldList As ArrayList
                Dim pt As New PMPtopic
                Dim topicList As New ArrayList
                pt.topicName = "\RealTime\HKFEFeed\" & cont
                fieldList = New ArrayList(FuturesListFids)
                pt.fidJson = FieldIdTools.CreateFidJSON(fieldList)
                topicList.Add(pt)
                hkfePMP.UnsubscribeList(topicList)

            End If
        Catch ex As Exception
            writeErrorLog("clsContract", "removeMonitorContract", ex, "", "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Sends every queued remove topic in one UnsubscribeList call; on failure the list is not
    ''' cleared.
    ''' </summary>
    Public Sub UnSubContractByPendList()'For oats workflow action
        Try
            SyncLock (removeLock)
                If pendRmTopics.Count > 0 Then
                    hkfePMP.UnsubscribeList(pendRmTopics)
                    pendRmTopics.Clear()
                End If
            End SyncLock
        Catch ex As Exception
            writeErrorLog("clsContract", "UnSubContractByPendList", ex, "", "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same counting as removeMonitorContract, but queues the unsubscribe for
    ''' UnSubContractByPendList.
    ''' </summary>
    Public Sub RmMonitorContractToPendList(ByVal cont As String)
        Try
            cont = Trim(cont)
            If Not monitorColl.Contains(cont) Then
                Exit Sub
            End If
            Dim contractData As contract
            contractData = tradeContracts.getContractByString(cont)
            If IsNothing(contractData) Then
                Exit Sub
            End If
            If monitorColl.Item(cont) > 0 Then
                monitorColl.Item(cont) -= 1
            Else
                monitorColl.Item(cont) = -1 'so can known that it have recieve a uscrption request
                Dim fieldList As ArrayList
                Dim pt As New PMPtopic
                pt.topicName = "\RealTime\HKFEFeed\" & cont
                fieldList = New ArrayList(FuturesListFids)
                pt.fidJson = FieldIdTools.CreateFidJSON(fieldList)
                SyncLock (removeLock)
                    pendRmTopics.Add(pt)
                End SyncLock


            End If
        Catch ex As Exception
            writeErrorLog("clsContract", "AddRmMonitorContractToPendList", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Per-instance queues, each with its own lock, so add and remove topics can be queued
    ''' independently.
    ''' </summary>
    Private pendRmTopics As New ArrayList
    Private pendAddTopics As New ArrayList
    Private addLock As New Object
    Private removeLock As New Object


    ''' <summary>
    ''' Sends an unsubscribe and then a subscribe for every contract whose count is 0 or more.
    ''' Entries at -1 are skipped, and no count changes.
    ''' </summary>
    Public Sub ReSubAllMonitorContract()
        Try

            If Not (monitorColl.Count = 0) Then
                Dim monitor_coll As IDictionaryEnumerator
                monitor_coll = monitorColl.GetEnumerator
                If Not IsNothing(monitor_coll) Then
                    Dim pt As PMPtopic
                    Dim tempArray As New ArrayList
                    Dim fidlist As New ArrayList(FuturesListFids)

                    Dim fidJson As Object = FieldIdTools.CreateFidJSON(fidlist)
                    While monitor_coll.MoveNext
                        If monitor_coll.Value >= 0 Then
                            pt = New PMPtopic
                            pt.topicName = "\RealTime\HKFEFeed\" & monitor_coll.Key
                            pt.fidJson = fidJson
                            tempArray.Add(pt)
                        End If
                    End While
                    If tempArray.Count > 0 Then
						hkfePMP.UnsubscribeList(tempArray)
						hkfePMP.SubscribeList(tempArray)

                    End If
                End If
            End If
        Catch ex As Exception
            writeErrorLog("clsContract", "removeAllMonitorContract", ex, "", "", False)

        End Try
    End Sub

    ''' <summary>
    ''' Returns the month table of a commodity, keyed "C" or "P" plus the suffix, or Nothing.
    ''' </summary>
    Public Function getComm(ByVal comm As String) As Hashtable
        If containComm(comm) Then
            Return commColl.Item(comm)
        Else
            Return Nothing
        End If
    End Function

    Public Function containComm(ByVal comm As String) As Boolean
        Return commColl.ContainsKey(comm)
    End Function

    ''' <summary>
    ''' Returns the field for a feed id as a boxed value. An unknown contract or id gives Nothing,
    ''' and a field never updated still reads -100 from addContract.
    ''' </summary>
    Public Function getField(ByVal contract As String, ByVal fid As String) As Object

        Dim cont As contract
        cont = getContractByString(contract)
        If IsNothing(cont) Then
            Return Nothing
        End If
        With cont
            Select Case fid
				Case "P12"
                    Return .OpenPrice
				Case "P11"
                    Return .LastPrice
				Case "P13"
                    Return .High
				Case "P15"
                    ' P15 can be read but updateField has no P15 case, so the settlement price
                    ' only comes from addContract.
                    Return .SettlementPrice
				Case "P14"
                    Return .Low
				Case "P16"
                    Return .LastVol
				Case "P17"
                    Return .Turnover
				Case "P400"
                    Return .B_P1
				Case "P401"
                    Return .B_P2
				Case "P402"
                    Return .B_P3
				Case "P403"
                    Return .B_P4
				Case "P404"
                    Return .B_P5
				Case "P410"
                    Return .A_P1
				Case "P411"
                    Return .A_P2
				Case "P412"
                    Return .A_P3
				Case "P413"
                    Return .A_P4
				Case "P414"
                    Return .A_P5
				Case "P170"
                    Return .B_Q1
				Case "P171"
                    Return .B_Q2
				Case "P172"
                    Return .B_Q3
				Case "P173"
                    Return .B_Q4
				Case "P174"
                    Return .B_Q5
				Case "P180"
                    Return .A_Q1
				Case "P181"
                    Return .A_Q2
				Case "P182"
                    Return .A_Q3
				Case "P183"
                    Return .A_Q4
				Case "P184"
                    Return .A_Q5
				Case "P2"
                    Return .OpenInterest
            End Select

        End With

        Return Nothing
    End Function

    ''' <summary>
    ''' Runs addContract's split in reverse, with an extra strike check. Any exception, such as a
    ''' non-numeric strike, is logged and returns Nothing.
    ''' </summary>
    Public Function getContractByString(ByVal contract As String) As contract
        Try

            If contract.Length < 5 Then
                Return Nothing
            End If
            Dim comm As String = contract.Substring(0, 3)
            Dim strike As Double = CDbl(contract.Substring(3, contract.Length - 5))
            Dim month As String = contract.Substring(contract.Length - 2)
            ' The strike text must equal its own "###0.00#" format exactly. "20000.00" and
            ' "12.125" pass, but "20000" formats as "20000.00" and is rejected, even though
            ' addContract accepted it.
            If Not (Format(CDbl(strike), "###0.00#") = contract.Substring(3, contract.Length - 5)) Then
                Return Nothing
            End If
            If Not (containComm(comm)) Then
                Return Nothing
            End If
            Dim result As contract
            ' Indexes below 12 are looked up as calls and the rest as puts, matching addContract's
            ' A-L and M-X split.
            If getMonthIndexFromCode(month.Chars(0)) < 12 Then
                month = "C" & month
            Else
                month = "P" & month
            End If
            If getComm(comm).ContainsKey(month) Then
                ' The key is the same Double that addContract stored. A missing strike gives
                ' Nothing, and a missing month table leaves result unset.
                result = getComm(comm).item(month).item(strike)
            End If
            Return result
        Catch ex As Exception
            writeErrorLog("clsContract", "getContractByString", ex, "", "", False)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Zeroes only the five bid/ask prices and quantities; last price, volume and expiry keep their
    ''' values.
    ''' </summary>
    Public Sub resetField(ByVal contract As String)
        Dim cont As contract
        Dim zero As String = "0"
        cont = getContractByString(contract)
        If IsNothing(cont) Then
            Exit Sub
        End If
        Try
            With cont
                .B_P1 = CDbl(zero)
                .B_P2 = CDbl(zero)
                .B_P3 = CDbl(zero)
                .B_P4 = CDbl(zero)
                .B_P5 = CDbl(zero)
                .A_P1 = CDbl(zero)
                .A_P2 = CDbl(zero)
                .A_P3 = CDbl(zero)
                .A_P4 = CDbl(zero)
                .A_P5 = CDbl(zero)

                .B_Q1 = CInt(zero)
                .B_Q2 = CInt(zero)
                .B_Q3 = CInt(zero)
                .B_Q4 = CInt(zero)
                .B_Q5 = CInt(zero)
                .A_Q1 = CInt(zero)
                .A_Q2 = CInt(zero)
                .A_Q3 = CInt(zero)
                .A_Q4 = CInt(zero)
                .A_Q5 = CInt(zero)

            End With
        Catch ex As Exception
            writeErrorLog("clsContract", "resetField", ex, "", "", False)
        End Try

    End Sub
    ''' <summary>
    ''' Writes a feed value into the matching field. An unknown contract or fid is ignored, and a
    ''' value that fails to convert is logged, leaving the field unchanged.
    ''' </summary>
    Public Sub updateField(ByVal contract As String, ByRef fid As String, ByVal value As String)
        Dim cont As contract
        cont = getContractByString(contract)
        If IsNothing(cont) Then
            Exit Sub
        End If
        Try
            ' "-" is treated as zero.
            If value = "-" Then value = "0"

            With cont
                Select Case fid
					Case "P12"
                        .OpenPrice = CDbl(value)
					Case "P11"
                        .LastPrice = CDbl(value)

					Case "P13"
                        .High = CDbl(value)
					Case "P14"
                        .Low = CDbl(value)


					Case "P16"
                        .LastVol = CDbl(value)
					Case "P17"
                        .Turnover = CDbl(value)
					Case "P400"
                        .B_P1 = CDbl(value)
					Case "P401"
                        .B_P2 = CDbl(value)
					Case "P402"
                        .B_P3 = CDbl(value)
					Case "P403"
                        .B_P4 = CDbl(value)
					Case "P404"
                        .B_P5 = CDbl(value)
					Case "P410"
                        .A_P1 = CDbl(value)
					Case "P411"
                        .A_P2 = CDbl(value)
					Case "P412"
                        .A_P3 = CDbl(value)
					Case "P413"
                        .A_P4 = CDbl(value)
					Case "P414"
                        .A_P5 = CDbl(value)
					Case "P170"
                        .B_Q1 = CInt(value)
					Case "P171"
                        .B_Q2 = CInt(value)
					Case "P172"
                        .B_Q3 = CInt(value)
					Case "P173"
                        .B_Q4 = CInt(value)
					Case "P174"
                        .B_Q5 = CInt(value)
					Case "P180"
                        .A_Q1 = CInt(value)
					Case "P181"
                        .A_Q2 = CInt(value)
					Case "P182"
                        .A_Q3 = CInt(value)
					Case "P183"
                        .A_Q4 = CInt(value)
					Case "P184"
                        .A_Q5 = CInt(value)
					Case "P2"
                        .OpenInterest = CInt(value)
					' P4, P5 and P6 set the expiry parts that GetNumOfDay needs.
					Case "P4"
                        .ExpYr = CInt(value)
					Case "P5"
                        .ExpMth = CInt(value)
					Case "P6"
                        .ExpDay = CInt(value)
                End Select
            End With
        Catch ex As Exception
            writeErrorLog("clsContract", "updateField", ex, "", "", False)

        End Try
    End Sub


    ' Contract information
    Public Class contract
        ''' <summary>
        ''' Holds one contract's static data, its latest feed values and its five-level bid/ask
        ''' depth.
        ''' </summary>
        Public Name As String
        Public SettlementPrice As Double
        Public Margin As Double
        Public LastPrice As Double
        Public Delta As Double
        Public isNewContract As Boolean

        Public OpenPrice As Double
        Public High As Double
        Public Low As Double
        Public Turnover As Double
        Public LastVol As Double
        Public B_P1 As Double
        Public B_P2 As Double
        Public B_P3 As Double
        Public B_P4 As Double
        Public B_P5 As Double
        Public A_P1 As Double
        Public A_P2 As Double
        Public A_P3 As Double
        Public A_P4 As Double
        Public A_P5 As Double
        Public B_Q1 As Integer
        Public B_Q2 As Integer
        Public B_Q3 As Integer
        Public B_Q4 As Integer
        Public B_Q5 As Integer
        Public A_Q1 As Integer
        Public A_Q2 As Integer
        Public A_Q3 As Integer
        Public A_Q4 As Integer
        Public A_Q5 As Integer
        Public OpenInterest As Integer

        Public ExpYr As Integer = 0
        Public ExpMth As Integer = 0
        Public ExpDay As Integer = 0

        ''' <summary>
        ''' -1 means the number of days has not been worked out yet.
        ''' </summary>
        Private numOfDay As Integer = -1
        ''' <summary>
        ''' Clears the feed fields before a new subscription. Open, high, low, settlement and open
        ''' interest are kept.
        ''' </summary>
        Public Sub ResetPriceField()
            Dim zero As String = "0"
            Try
                With Me
                    .B_P1 = CDbl(zero)
                    .B_P2 = CDbl(zero)
                    .B_P3 = CDbl(zero)
                    .B_P4 = CDbl(zero)
                    .B_P5 = CDbl(zero)
                    .A_P1 = CDbl(zero)
                    .A_P2 = CDbl(zero)
                    .A_P3 = CDbl(zero)
                    .A_P4 = CDbl(zero)
                    .A_P5 = CDbl(zero)
                    .B_Q1 = CInt(zero)
                    .B_Q2 = CInt(zero)
                    .B_Q3 = CInt(zero)
                    .B_Q4 = CInt(zero)
                    .B_Q5 = CInt(zero)
                    .A_Q1 = CInt(zero)
                    .A_Q2 = CInt(zero)
                    .A_Q3 = CInt(zero)
                    .A_Q4 = CInt(zero)
                    .A_Q5 = CInt(zero)
                    .LastPrice = CDbl(zero)
                    .LastVol = CDbl(zero)
                    .Turnover = CDbl(zero)
                    .ExpYr = CInt(zero)
                    .ExpMth = CInt(zero)
                    .ExpDay = CInt(zero)
                End With
            Catch ex As Exception
                writeErrorLog("contract", "ResetPriceField", ex, "", "", False)
            End Try
        End Sub

        ''' <summary>
        ''' Gives the whole days from today to expiry through nOfDay and caches the value. Returns
        ''' False, with nOfDay -1, while any expiry part is still 0.
        ''' </summary>
        Public Function GetNumOfDay(ByRef nOfDay As Integer) As Boolean         'needed by receive PMP update feed.
            If numOfDay = -1 Then
                If Me.ExpYr > 0 And Me.ExpMth > 0 And Me.ExpDay > 0 Then

                    ' A part out of range, such as month 13, makes the Date constructor throw; it
                    ' is not caught here.
                    Dim expDate As Date = New Date(Me.ExpYr, Me.ExpMth, Me.ExpDay)

                    Dim span As System.TimeSpan = expDate.Subtract(Date.Today)

                    ' Past expiries give negative counts: two days ago caches -2. One day ago
                    ' gives -1, which looks unset, so it is worked out again on the next call.
                    numOfDay = span.Days
                    nOfDay = numOfDay
                    Return True
                Else
                    nOfDay = numOfDay
                    Return False
                End If

            End If
            ' The cached value is returned even after the expiry fields change or the date moves
            ' on.
            nOfDay = numOfDay
            Return True
        End Function

    End Class

End Class

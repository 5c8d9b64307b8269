' Fills two C1FlexGrid order views on the main form and handles the account box that feeds their
' filter. fgOORef rebuilds the outstanding grid fgOO from a locked clone of outList, fgODoneRef
' rebuilds the completed grid fgODone from a clone of comList, and fgODoneAdd puts one order at
' the top of fgODone. When called from another thread, all three first re-post themselves to the
' UI thread with BeginInvoke. fgOORef and fgODoneAdd share the "my orders only" and account
' filters, and the account filter reads txtFilterAC, which cboMDAVAcct_TextChanged keeps equal to
' the advanced-display account box. After every change each grid is resorted descending on its
' order number column, so the row a new order is inserted at is never its final position.
Imports C1.Win.C1FlexGrid

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Delegate with fgOORef's empty signature, so the refresh can be queued onto the grid's UI
    ''' thread.
    ''' </summary>
    Delegate Sub fgOORefDelegate()
    'refresh outstanding order in the grid
    Public Sub fgOORef()
        ' Off the UI thread this queues itself with BeginInvoke and returns at once, so the grid
        ' is rebuilt later on the UI thread and is not yet updated when the caller continues.
        If Me.fgOO.InvokeRequired Then
            Dim d As New fgOORefDelegate(AddressOf Me.fgOORef)
            Me.fgOO.BeginInvoke(d, Nothing)
        Else
            Dim idxCount As Integer = 1
            Dim hashtableEnum As IDictionaryEnumerator
            Dim orderHt As Hashtable
            Dim row As Row
            Try
                Dim displayed As Boolean
                Dim recvOrd As clsOrder

                With Me.fgOO
                    ' Redraw is turned off so the clear and the many inserts paint once; the inner
                    ' Catch, the outer Catch and the Finally each set it back to True.
                    .Redraw = False
                    ' Removes every row after row 0, the header, which is kept; with only the
                    ' header present the count removed is zero.
                    .Rows.RemoveRange(1, .Rows.Count - 1)
                    'enumerate thru outList & update into fgOO

                    'SyncLock to enumerate thru outList
                    SyncLock outList.SyncRoot
                        ' Cloning under the lock keeps the lock short: the loop walks this copy,
                        ' so other threads can change outList while the grid is filled.
                        orderHt = outList.Clone
                    End SyncLock
                    'check if orderht is same with outList, if not, abandon redraw
                    hashtableEnum = orderHt.GetEnumerator()
                    ' The fill goes on only while the live outList has the same count as the copy;
                    ' if another thread adds or removes an order mid-fill, the loop stops and the
                    ' grid stays partly filled (copy 5, live 6 ends it at once). A change that
                    ' keeps the count equal is not detected.
                    While (orderHt.Count = outList.Count)
                        Try
                            'get current outList item
                            If hashtableEnum.MoveNext() Then
                                recvOrd = CType(hashtableEnum.Value, clsOrder)

                                'filter data
                                displayed = False
                                ' The filters run in order: "my orders only" keeps rows whose
                                ' InputBy equals LoginAcct, and the account filter is tested only
                                ' for rows that passed, so a row shows only when it passes every
                                ' checked filter.
                                If chkMyOdrOnly.Checked Then    'filter by user login
                                    If recvOrd.InputBy = LoginAcct Then
                                        displayed = True
                                    Else
                                        displayed = False
                                    End If
                                Else
                                    displayed = True
                                End If

                                If displayed Then   'filter by a/c no.
                                    If chkFilterAC.Checked Then
                                        ' Exact comparison with the trimmed box text; a_acno
                                        ' itself is not trimmed, so " 123" would not match a
                                        ' filter of "123".
                                        If recvOrd.a_acno = Trim(txtFilterAC.Text) Then
                                            displayed = True
                                        Else
                                            displayed = False
                                        End If
                                    Else
                                        displayed = True
                                    End If
                                End If

                                'fill in data if display is true
                                If displayed Then

                                    ' Each order is inserted at row 1, just under the header,
                                    ' which reverses enumeration order; the sort on column 10 in
                                    ' the Finally sets the final order.
                                    row = .Rows.Insert(1)

                                    'write to grid
                                    row(0) = recvOrd.raw_contract_code
                                    ' Contract codes starting with X get three decimals, others
                                    ' two: a price of 0.1234 shows as 0.123 or 0.12. An empty code
                                    ' throws on Chars(0), which goes to the inner Catch and ends
                                    ' the fill.
                                    If CStr(recvOrd.raw_contract_code.Chars(0)) = "X" Then  '3 d.p. for CBBC
                                        row(1) = Format(recvOrd.price, "#0.000")    'price
                                    Else    'other
                                        row(1) = Format(recvOrd.price, "#0.00")    'price
                                    End If
                                    ' Shows the remaining quantity, order_qty minus part_quan, in
                                    ' column 2 when buy is 1 and in column 3 for any other value;
                                    ' 10000 ordered with 2500 filled shows 7,500. CLng rounds any
                                    ' fraction to a whole number.
                                    If recvOrd.buy = 1 Then 'buy qty
                                        row(2) = Format(CLng(recvOrd.order_qty - recvOrd.part_quan), "#,##0")
                                        row(3) = ""
                                    Else
                                        row(2) = ""
                                        row(3) = Format(CLng(recvOrd.order_qty - recvOrd.part_quan), "#,##0")
                                    End If

                                    ' Open_Close_Req 1 and 2 each have their own LangStr text;
                                    ' every other value falls to LangStr(90).
                                    If recvOrd.Open_Close_Req = 1 Then
                                        row(4) = LangStr(88)
                                    ElseIf recvOrd.Open_Close_Req = 2 Then
                                        row(4) = LangStr(89)
                                    Else
                                        row(4) = LangStr(90)
                                    End If


                                    row(5) = recvOrd.a_acno   'acno

                                    ' Maps the status2 code to a LangStr text; OSOG and PDOG share
                                    ' LangStr(76), and any code not listed gets LangStr(80).
                                    Select Case recvOrd.status2
                                        Case "OPNO"
                                            row(6) = LangStr(73)
                                        Case "PANO"
                                            row(6) = LangStr(74)
                                        Case "OPOG"
                                            row(6) = LangStr(75)
                                        Case "OSOG"
                                            row(6) = LangStr(76)
                                        Case "RJOG"
                                            row(6) = LangStr(77)
                                        Case "PDOG"
                                            row(6) = LangStr(76)
                                        Case "WDOG"
                                            row(6) = LangStr(78)
                                        Case "DNOG"
                                            row(6) = LangStr(79)
                                        Case Else
                                            row(6) = LangStr(80)
                                    End Select   'status

                                    row(8) = recvOrd.InputBy    'input by

                                    ' A time longer than 11 characters keeps only what follows its
                                    ' first space: InStr gives the 1-based position of the space,
                                    ' which as a 0-based Substring start is the next character, so
                                    ' "abcdefg 09:30:15" becomes "09:30:15". With no space InStr
                                    ' returns 0 and the whole string is kept.
                                    If Len(recvOrd.order_time) > 11 Then 'order time
                                        Dim idxDate As Integer
                                        idxDate = InStr(recvOrd.order_time, " ")
                                        row(9) = recvOrd.order_time.Substring(idxDate)
                                    Else
                                        row(9) = recvOrd.order_time
                                    End If

                                    row(10) = recvOrd.order_no    'order no
                                    row(7) = recvOrd.c_ae   'order by


                                    idxCount += 1
                                End If
                            Else
                                'exit loop - end of list
                                GoTo EndLoop
                            End If
                        Catch ex As Exception
                            ' An error on any order is logged, Redraw is restored and the method
                            ' leaves; Exit Sub still runs the Finally, so rows already inserted
                            ' are kept and sorted.
                            writeErrorLog("frmMain", "fgOORef", ex, "search outList", "")
                            .Redraw = True
                            Exit Sub
                        End Try

                    End While
' Reached by the GoTo when the enumerator is exhausted, leaving the While without testing the
' count again.
EndLoop:
                End With

            Catch ex As Exception
                writeErrorLog("frmMain", "fgOORef", ex, "", "")
                Me.fgOO.Redraw = True
            Finally
                ' With at least one data row, sorts descending on column 10, the order number;
                ' with only the header left, including when the fill was cut short, the
                ' outstanding notification panel is hidden instead.
                If Me.fgOO.Rows.Count > 1 Then
                    Me.fgOO.Sort(SortFlags.Descending, 10, 10)
                Else
                    Me.panel_notifyOutstand.Hide()
                End If
                Me.fgOO.Redraw = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Delegate carrying the order, so fgODoneAdd can be queued on the UI thread with its argument.
    ''' </summary>
    Delegate Sub fgODoneAddDelegate(ByVal recvOrd As clsOrder)
    Public Sub fgODoneAdd(ByVal recvOrd As clsOrder)
        ' Off the UI thread the order is passed in an Object array to BeginInvoke, and the call
        ' returns before the row is added.
        If Me.fgODone.InvokeRequired Then
            Dim d As New fgODoneAddDelegate(AddressOf Me.fgODoneAdd)
            Me.fgODone.BeginInvoke(d, New Object() {recvOrd})
        Else
            Dim displayed As Boolean
            Dim row As Row

            Try
                'filter data
                displayed = False

                ' Three filters apply in order: my orders only, done only (status2 = DNOG) and
                ' account. Each later one is tested only if the earlier ones passed, so a row must
                ' pass every checked filter.
                If chkMyOdrOnly.Checked Then    'filter by user login

                    If recvOrd.InputBy = LoginAcct Then
                        displayed = True
                    Else
                        displayed = False
                    End If

                Else
                    displayed = True
                End If

                If displayed Then       'filter for done only order
                    If chkfgODnOnly.Checked Then
                        If recvOrd.status2 = "DNOG" Then
                            displayed = True
                        Else
                            displayed = False
                        End If
                    Else
                        displayed = True
                    End If
                End If


                If displayed Then   'filter by a/c no.
                    If chkFilterAC.Checked Then
                        If recvOrd.a_acno = Trim(txtFilterAC.Text) Then
                            displayed = True
                        Else
                            displayed = False
                        End If
                    Else
                        displayed = True
                    End If
                End If

                'fill in data if display is true
                If displayed Then
                    With Me.fgODone
                        ' Redraw is switched off only when a row will be added; the Finally turns
                        ' it back on either way.
                        .Redraw = False
                        ' Inserted at row 1 under the header; the sort on column 14 in the Finally
                        ' decides where the row ends up.
                        row = .Rows.Insert(1)


                        row(0) = recvOrd.raw_contract_code
                        ' For done orders column 1 shows executed_price and column 2 price; for
                        ' any other status column 1 is blank. The X prefix again chooses three
                        ' decimals over two.
                        If recvOrd.status2 = "DNOG" Then
                            If CStr(recvOrd.raw_contract_code.Chars(0)) = "X" Then    '3 d.p. for CBBC
                                row(1) = Format(recvOrd.executed_price, "#0.000") 'price
                                row(2) = Format(recvOrd.price, "#0.000")    'exec price
                            Else    'other
                                row(1) = Format(recvOrd.executed_price, "#0.00") 'price
                                row(2) = Format(recvOrd.price, "#0.00")    'exec price
                            End If
                        Else
                            If CStr(recvOrd.raw_contract_code.Chars(0)) = "X" Then
                                row(1) = ""     'price
                                row(2) = Format(recvOrd.price, "#0.000")    'exec price
                            Else
                                row(1) = ""     'price
                                row(2) = Format(recvOrd.price, "#0.00")    'exec price
                            End If

                        End If
                        ' Unlike the outstanding grid, this shows the full order_qty with no
                        ' thousands separator, so 10000 shows as 10000.
                        If recvOrd.buy = 1 Then 'buy qty
                            row(3) = Format(CLng(recvOrd.order_qty), "#0")
                            row(4) = ""
                        Else
                            row(3) = ""
                            row(4) = Format(CLng(recvOrd.order_qty), "#0")
                        End If

                        If recvOrd.Open_Close_Req = 1 Then
                            row(5) = LangStr(88)
                        ElseIf recvOrd.Open_Close_Req = 2 Then
                            row(5) = LangStr(89)
                        Else
                            row(5) = LangStr(90)
                        End If

                        row(6) = recvOrd.a_acno   'acno
                        ' Column 7 shows the name of the acctList entry keyed by a_acno, or "-"
                        ' when the account is not in acctList.
                        If acctList.Contains(recvOrd.a_acno) Then
                            row(7) = acctList.Item(recvOrd.a_acno).name    'account group
                        Else
                            row(7) = "-"
                        End If

                        Select Case recvOrd.status2
                            Case "OPNO"
                                row(8) = LangStr(73)
                            Case "PANO"
                                row(8) = LangStr(74)
                            Case "OPOG"
                                row(8) = LangStr(75)
                            Case "OSOG"
                                row(8) = LangStr(76)
                            Case "RJOG"
                                row(8) = LangStr(77)
                            Case "PDOG"
                                row(8) = LangStr(76)
                            Case "WDOG"
                                row(8) = LangStr(78)
                            Case "DNOG"
                                row(8) = LangStr(79)
                            Case Else
                                row(8) = LangStr(80)
                        End Select   'status

                        row(10) = recvOrd.InputBy    'input by
                        row(11) = recvOrd.WithdrawBy    'withdraw by

                        ' Trimmed to the part after the first space, as in fgOORef.
                        If Len(recvOrd.order_time) > 11 Then 'order time
                            Dim idxDate As Integer
                            idxDate = InStr(recvOrd.order_time, " ")
                            row(12) = recvOrd.order_time.Substring(idxDate)
                        Else
                            row(12) = recvOrd.order_time
                        End If

                        ' Executed time is cut the same way; a time of 11 characters or fewer is
                        ' copied as it is.
                        If Len(recvOrd.executed_time) > 11 Then 'executed time
                            Dim idxDate As Integer
                            idxDate = InStr(recvOrd.executed_time, " ")
                            row(13) = recvOrd.executed_time.Substring(idxDate)
                        Else
                            row(13) = recvOrd.executed_time
                        End If

                        row(14) = recvOrd.order_no    'order no
                        row(15) = recvOrd.ref_no    'ref no
                        row(9) = recvOrd.c_ae   'order by
                        row(16) = recvOrd.Message
                    End With
                End If

            Catch ex As Exception
                ' An error part way through leaves the inserted row partly filled; it is logged,
                ' and the Finally still sorts and recounts.
                writeErrorLog("frmMain", "fgODoneAdd", ex, "", "")
                Me.fgODone.Redraw = True
            Finally
                If Me.fgODone.Rows.Count > 1 Then
                    ' Column 14 holds the order number; sorting descending after each add orders
                    ' the grid by it, wherever the row was inserted.
                    Me.fgODone.Sort(SortFlags.Descending, 14, 14)
                End If
                Me.fgODone.Redraw = True
                ' The label counts data rows only, rows minus fixed rows: one header and 12 orders
                ' shows 12.
                Me.lblDnCount.Text = CStr(Me.fgODone.Rows.Count - Me.fgODone.Rows.Fixed)

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Delegate with fgODoneRef's empty signature, used to re-post the rebuild to the UI thread.
    ''' </summary>
    Delegate Sub fgODoneRefDelegate()
    Public Sub fgODoneRef()
        ' Rebuilds fgODone from a copy of comList. Unlike fgODoneAdd it applies none of the filter
        ' checkboxes, writes fixed English texts for open/close and status instead of LangStr, and
        ' leaves lblDnCount unchanged.
        If Me.fgODone.InvokeRequired Then
            Dim d As New fgODoneRefDelegate(AddressOf Me.fgODoneRef)
            Me.fgODone.BeginInvoke(d, Nothing)
        Else
            Dim idxCount As Integer = 1
            Dim hashtableEnum As IDictionaryEnumerator
            Dim completeHt As Hashtable
            Dim recvOrd As clsOrder
            Dim row As Row
            Try
                With Me.fgODone
                    .Redraw = False
                    ' Clears every data row below the header before the rebuild.
                    .Rows.RemoveRange(1, .Rows.Count - 1)
                    'enumerate thru comList & update into fgODone

                    'SyncLock to enumerate thru comList
                    SyncLock comList.SyncRoot
                        ' Copies comList under its lock so the fill can enumerate while other
                        ' threads change the live table.
                        completeHt = comList.Clone
                    End SyncLock

                    'check if completeht is same with comList, if not, abandon redraw
                    hashtableEnum = completeHt.GetEnumerator()
                    ' As in fgOORef, the fill stops as soon as the live comList count differs from
                    ' the copy, leaving the rows written so far.
                    While (completeHt.Count = comList.Count)
                        Try
                            'get current comList item
                            If hashtableEnum.MoveNext() Then
                                recvOrd = CType(hashtableEnum.Value, clsOrder)
                                row = .Rows.Insert(1)

                                'write to grid
                                row(0) = recvOrd.raw_contract_code
                                ' Done orders show executed_price in column 1; other statuses
                                ' leave it blank and show price in column 2.
                                If recvOrd.status2 = "DNOG" Then
                                    If CStr(recvOrd.raw_contract_code.Chars(0)) = "X" Then    '3 d.p. for CBBC
                                        row(1) = Format(recvOrd.executed_price, "#0.000") 'price
                                        row(2) = Format(recvOrd.price, "#0.000")    'executed price
                                    Else    'other
                                        row(1) = Format(recvOrd.executed_price, "#0.00") 'price
                                        row(2) = Format(recvOrd.price, "#0.00")    'executed price
                                    End If
                                Else
                                    If CStr(recvOrd.raw_contract_code.Chars(0)) = "X" Then
                                        row(1) = ""     'price
                                        row(2) = Format(recvOrd.price, "#0.000")    'executed price
                                    Else
                                        row(1) = ""     'price
                                        row(2) = Format(recvOrd.price, "#0.00")    'executed price
                                    End If

                                End If
                                ' Full order quantity without separators, in the buy or sell
                                ' column by the buy flag.
                                If recvOrd.buy = 1 Then 'buy qty
                                    row(3) = Format(CLng(recvOrd.order_qty), "#0")
                                    row(4) = ""
                                Else
                                    row(3) = ""
                                    row(4) = Format(CLng(recvOrd.order_qty), "#0")
                                End If

                                ' Open/close shows O, C or U here, where the other writers use
                                ' LangStr(88) to LangStr(90).
                                If recvOrd.Open_Close_Req = 1 Then
                                    row(5) = "O"
                                ElseIf recvOrd.Open_Close_Req = 2 Then
                                    row(5) = "C"
                                Else
                                    row(5) = "U"
                                End If
                                row(6) = recvOrd.a_acno   'acno
                                If acctList.Contains(recvOrd.a_acno) Then
                                    row(7) = acctList.Item(recvOrd.a_acno).name    'account group
                                Else
                                    row(7) = "-"
                                End If

                                ' Fixed English status words; OSOG and PDOG both show Outstanding,
                                ' and any unlisted code shows Unknown.
                                Select Case recvOrd.status2
                                    Case "OPNO"
                                        row(8) = "Received"
                                    Case "PANO"
                                        row(8) = "Approving"
                                    Case "OPOG"
                                        row(8) = "Processing"
                                    Case "OSOG"
                                        row(8) = "Outstanding"
                                    Case "RJOG"
                                        row(8) = "Rejected"
                                    Case "PDOG"
                                        row(8) = "Outstanding"
                                    Case "WDOG"
                                        row(8) = "Withdrawn"
                                    Case "DNOG"
                                        row(8) = "Done"
                                    Case Else
                                        row(8) = "Unknown"
                                End Select   'status

                                row(10) = recvOrd.InputBy    'input by
                                row(11) = recvOrd.WithdrawBy    'withdraw by

                                If Len(recvOrd.order_time) > 11 Then
                                    Dim idxDate As Integer
                                    idxDate = InStr(recvOrd.order_time, " ")
                                    row(12) = recvOrd.order_time.Substring(idxDate)
                                Else
                                    row(12) = recvOrd.order_time
                                End If

                                If Len(recvOrd.executed_time) > 11 Then
                                    Dim idxDate As Integer
                                    idxDate = InStr(recvOrd.executed_time, " ")
                                    row(13) = recvOrd.executed_time.Substring(idxDate)
                                Else
                                    row(13) = recvOrd.executed_time
                                End If

                                row(14) = recvOrd.order_no    'order no
                                row(15) = recvOrd.ref_no    'ref no
                                row(9) = recvOrd.c_ae   'order by
                                row(16) = recvOrd.Message

                                idxCount += 1
                            Else
                                'exit loop - end of list
                                Exit While
                            End If
                        Catch ex As Exception
                            ' An error ends the fill but keeps the rows already written; the
                            ' Finally still sorts them.
                            writeErrorLog("frmMain", "fgODoneRef", ex, "search comList", "")
                            Exit While
                        End Try

                    End While
                End With

            Catch ex As Exception
                writeErrorLog("frmMain", "fgODoneRef", ex, "", "")
                Me.fgODone.Redraw = True
            Finally
                If Me.fgODone.Rows.Count > 1 Then
                    ' Same descending sort on the order number column as fgODoneAdd, applied once
                    ' after the whole rebuild.
                    Me.fgODone.Sort(SortFlags.Descending, 14, 14)
                End If
                Me.fgODone.Redraw = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes one completed order into a row the caller supplies, with the same columns 0 to 16 and
    ''' LangStr texts as fgODoneAdd; it does not insert, filter or sort, so the caller owns the row
    ''' and any resort.
    ''' </summary>
    Private Sub setCompleteRowData(ByVal ord As clsOrder, ByVal row As Row, Optional ByVal level As Integer = 0)
        Try
            'write to grid
            row(0) = ord.raw_contract_code
            ' Done orders put executed_price in column 1 and price in column 2; others leave
            ' column 1 blank. X codes get three decimals.
            If ord.status2 = "DNOG" Then
                If CStr(ord.raw_contract_code.Chars(0)) = "X" Then    '3 d.p. for CBBC
                    row(1) = Format(ord.executed_price, "#0.000") 'price
                    row(2) = Format(ord.price, "#0.000")    'exec price
                Else    'other
                    row(1) = Format(ord.executed_price, "#0.00") 'price
                    row(2) = Format(ord.price, "#0.00")    'exec price
                End If
            Else
                If CStr(ord.raw_contract_code.Chars(0)) = "X" Then
                    row(1) = ""     'price
                    row(2) = Format(ord.price, "#0.000")    'exec price
                Else
                    row(1) = ""     'price
                    row(2) = Format(ord.price, "#0.00")    'exec price
                End If

            End If
            ' Full order_qty, in column 3 for buy = 1 and column 4 otherwise.
            If ord.buy = 1 Then 'buy qty
                row(3) = Format(CLng(ord.order_qty), "#0")
                row(4) = ""
            Else
                row(3) = ""
                row(4) = Format(CLng(ord.order_qty), "#0")
            End If

            If ord.Open_Close_Req = 1 Then
                row(5) = LangStr(88)
            ElseIf ord.Open_Close_Req = 2 Then
                row(5) = LangStr(89)
            Else
                row(5) = LangStr(90)
            End If

            row(6) = ord.a_acno   'acno
            ' Account group name from acctList, or "-" if a_acno has no entry.
            If acctList.Contains(ord.a_acno) Then
                row(7) = acctList.Item(ord.a_acno).name    'account group
            Else
                row(7) = "-"
            End If

            Select Case ord.status2
                Case "OPNO"
                    row(8) = LangStr(73)
                Case "PANO"
                    row(8) = LangStr(74)
                Case "OPOG"
                    row(8) = LangStr(75)
                Case "OSOG"
                    row(8) = LangStr(76)
                Case "RJOG"
                    row(8) = LangStr(77)
                Case "PDOG"
                    row(8) = LangStr(76)
                Case "WDOG"
                    row(8) = LangStr(78)
                Case "DNOG"
                    row(8) = LangStr(79)
                Case Else
                    row(8) = LangStr(80)
            End Select   'status

            row(10) = ord.InputBy    'input by
            row(11) = ord.WithdrawBy    'withdraw by

            ' Order and executed times longer than 11 characters keep the part after the first
            ' space.
            If Len(ord.order_time) > 11 Then
                Dim idxDate As Integer
                idxDate = InStr(ord.order_time, " ")
                row(12) = ord.order_time.Substring(idxDate)
            Else
                row(12) = ord.order_time
            End If

            If Len(ord.executed_time) > 11 Then
                Dim idxDate As Integer
                idxDate = InStr(ord.executed_time, " ")
                row(13) = ord.executed_time.Substring(idxDate)
            Else
                row(13) = ord.executed_time
            End If

            row(14) = ord.order_no    'order no
            row(15) = ord.ref_no    'ref no
            row(9) = ord.c_ae   'order by
            row(16) = ord.Message


        Catch ex As Exception
            ' Exceptions are logged and swallowed, so the caller is not told that the row may be
            ' filled only up to the failing column.
            writeErrorLog("frmMain", "setCompleteRowData", ex, "", "")
        End Try
    End Sub

    'Advanced display
    Private Sub cboMDAVAcct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMDAVAcct.KeyPress
        ' Enter (character 13) first tries to replace the text with the upper-cased alias stored
        ' under it in uAcctAliasCollection; any exception from the lookup is ignored and the typed
        ' text stays. It then clicks cmdMDAVCng and after it cmdAdvDisplay.
        If e.KeyChar = ChrW(13) Then
            'check the Alias 
            Try
                Me.cboMDAVAcct.Text = uAcctAliasCollection.Item(Me.cboMDAVAcct.Text).ToUpper
            Catch ex As Exception
            End Try

            Me.cmdMDAVCng.PerformClick()
            Me.cmdAdvDisplay.PerformClick()
        Else
            ' A typed lowercase letter is swallowed and its uppercase form is put in at the caret
            ' through SelectedText, so typing always yields uppercase.
            If Char.IsLower(e.KeyChar) Then
                e.Handled = True
                Me.cboMDAVAcct.SelectedText = Char.ToUpper(e.KeyChar)
            ElseIf e.KeyChar = "+"c Then    'if hit +
                e.Handled = True
                Me.cboMDAVAcct.SelectedText = "M"
            Else
                ' Backspace passes through; any other key that is not a letter or digit, such as a
                ' space or "-", is swallowed.
                If (e.KeyChar <> ControlChars.Back) Then
                    If Not (Char.IsLetterOrDigit(e.KeyChar)) Then
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the account into the EO and SO account boxes and into txtFilterAC. Because fgOORef
    ''' and fgODoneAdd compare a_acno with txtFilterAC, editing this box changes what their account
    ''' filter keeps the next time they run.
    ''' </summary>
    Private Sub cboMDAVAcct_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMDAVAcct.TextChanged
        Me.cboEOAcct.Text = Me.cboMDAVAcct.Text
        Me.cboSOOdAcct.Text = Me.cboMDAVAcct.Text
        Me.txtFilterAC.Text = Me.cboMDAVAcct.Text
    End Sub


End Class

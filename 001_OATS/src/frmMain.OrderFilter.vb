' Rebuilds the order grids of the main form from the shared order collections, applying the
' check-box and account filters the user sets. LStkFilterRows runs on the UI thread and clears and
' refills the open, pending, approval and completed grids. When it finishes, it replays the
' updates held in orderUpdateBuffer through ResumeBuffer, which then clears orderUpdateBlock under
' muxUpdateBuffer. When the rebuild is started asynchronously, FilterRowsCallback re-enables the
' filter controls through postFilterRowsCallback and completes the call. fgONMARef and fgOPRef
' refresh only the approval and pending grids from a locked snapshot of their list, writing the
' same column layout as setTradingRowData.
Imports AxSHDocVw
Imports C1.Win.C1FlexGrid
Imports System.Runtime.InteropServices
Imports System.Threading.Thread
Imports System.Threading
Imports System.Net.Sockets


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Client API"

    ''' <summary>
    ''' Marshals itself onto the UI thread with a blocking Invoke, so a caller on another thread
    ''' waits until the grids are rebuilt. The ac, my and dn arguments are passed along, but the
    ''' body reads the check boxes directly instead.
    ''' </summary>
    Private Sub LStkFilterRows(ByVal ac As Boolean, ByVal my As Boolean, ByVal dn As Boolean)
        If Me.InvokeRequired Then
            Me.Invoke(New _LStkFilterRows(AddressOf LStkFilterRows), ac, my, dn)
            Return
        End If
        Try
            ' The filter controls stay disabled during the rebuild, so the filter cannot change
            ' midway; postFilterRowsCallback turns them back on.
            Me.chkFilterAC.Enabled = False
            Me.chkfgODnOnly.Enabled = False
            Me.chkMyOdrOnly.Enabled = False
            Me.cboEOAcct.Enabled = False
            Me.cmdPrintDone.Enabled = False

            ' Redraw stays off while rows are added and comes back on in the Finally after
            ' sorting, so each grid repaints once. Setting Count to Fixed drops every data row and
            ' keeps the header rows.
            Me.fgOO.Redraw = False
            Me.fgOP.Redraw = False
            Me.fgODone.Redraw = False
            Me.fgOO.Rows.Count = Me.fgOO.Rows.Fixed
            Me.fgOP.Rows.Count = Me.fgOP.Rows.Fixed
            Me.fgODone.Rows.Count = Me.fgODone.Rows.Fixed

            Dim it As IEnumerator
            Dim Row As C1.Win.C1FlexGrid.Row

            ' One counter per grid. Each counter equals the index of the row just added only while
            ' its grid has one fixed row, e.g. with Fixed = 1 the first Add makes Count 2 and
            ' Rows(1) is the new row.
            Dim i As Integer = 0
            Dim j As Integer = 0
            Dim k As Integer = 0
            Dim tmpk As Integer = 0
            it = outList.GetEnumerator()
            While it.MoveNext()
                ' Current is late bound; its value member is the clsOrder that is tested and
                ' displayed.
                If FilterCondition(it.Current.value) Then
                    i += 1
                    Me.fgOO.Rows.Add()
                    Row = Me.fgOO.Rows(i)

                    Call setTradingRowData(it.Current.value, Row)

                End If
            End While
            it = penList.GetEnumerator()
            While it.MoveNext()
                If FilterCondition(it.Current.value) Then
                    j += 1
                    Me.fgOP.Rows.Add()
                    Row = Me.fgOP.Rows(j)
                    Call setTradingRowData(it.Current.value, Row)
                End If
            End While


            ' Only supervisors get the approval grid filled, and its entries are shown without
            ' passing through FilterCondition.
            If IsSupervisor Then
                Me.fgONMA.Redraw = False
                Me.fgONMA.Rows.Count = Me.fgONMA.Rows.Fixed

                it = approveList.GetEnumerator()
                While it.MoveNext
                    k += 1
                    Me.fgONMA.Rows.Add()
                    Row = Me.fgONMA.Rows(k)
                    Call setTradingRowData(it.Current.value, Row)
                End While
            End If

            'Completed order
            it = comList.GetEnumerator()
            While it.MoveNext()
                ' Passing True turns on the done-only check, so completed orders also honour
                ' chkfgODnOnly.
                If FilterCondition(it.Current.value, True) Then
                    tmpk += 1
                    Me.fgODone.Rows.Add()
                    Row = Me.fgODone.Rows(tmpk)
                    Call setCompleteRowData(it.Current.value, Row)
                End If
            End While

            ' The label shows how many completed orders passed the filter, not the size of
            ' comList.
            Me.lblDnCount.Text = CStr(tmpk)
        Catch ex As Exception
            Call writeErrorLog("frmMain", "LStkFilterRows", ex, "", "", False)
        Finally
            ' Runs even after an error, so whatever rows were added still get sorted and shown.
            ' Column 10 holds the order number written by setTradingRowData, while the completed
            ' grid sorts on column 14. fgONMA is sorted and redrawn here even for non-supervisors.
            Me.fgOP.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, 10, 10)
            Me.fgOP.Redraw = True
            Me.fgOO.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, 10, 10)
            Me.fgOO.Redraw = True
            Me.fgONMA.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, 10, 10)
            Me.fgONMA.Redraw = True
            Me.fgODone.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, 14, 14)
            Me.fgODone.Redraw = True

            ' execute updates later than this point
            ResumeBuffer()
        End Try
    End Sub
    ''' <summary>
    ''' Replays every update queued in orderUpdateBuffer through updateTrade while holding
    ''' muxUpdateBuffer, so other code that takes the same mutex cannot touch the buffer during the
    ''' replay.
    ''' </summary>
    Private Sub ResumeBuffer()
        Try
            muxUpdateBuffer.WaitOne()   'apply mutex 
            For i = 0 To orderUpdateBuffer.Count - 1
                Try
                    ' Each update has its own Try, so one failing update is logged and the rest
                    ' still run.
                    Call updateTrade(orderUpdateBuffer.Item(i))
                Catch ex As Exception
                    Call writeErrorLog("frmMain", "ResumeBuffer", ex, "", "", False)
                End Try
            Next

        Catch ex As Exception
            Call writeErrorLog("frmMain", "ResumeBuffer", ex, "", "", False)
        Finally
            ' The buffer is cleared once every queued update has been tried.
            orderUpdateBuffer.Clear()
            ' The barrier and volatile write make the cleared orderUpdateBlock visible to other
            ' threads. The flag is cleared after the buffer is emptied and before the mutex is
            ' released, so this method turns it off only with an empty buffer.
            Thread.MemoryBarrier()
            Thread.VolatileWrite(orderUpdateBlock, False)
            ' ReleaseMutex must run on the thread that called WaitOne, which holds here because
            ' both calls happen in this method.
            muxUpdateBuffer.ReleaseMutex()                          'release mutex
        End Try
    End Sub

    ''' <summary>
    ''' AsyncCallback for an asynchronous _LStkFilterRows call; AsyncState must be that delegate, or
    ''' the cast fails and is logged. It first runs postFilterRowsCallback on the UI thread and
    ''' waits for it. Then it calls the delegate's EndInvoke, which rethrows any exception from the
    ''' call into the Catch here.
    ''' </summary>
    Private Sub FilterRowsCallback(ByVal iResult As IAsyncResult)
        Try
            Dim d As New _postFilterRowsCallback(AddressOf postFilterRowsCallback)  'callback 
            Call Me.EndInvoke(Me.BeginInvoke(d))
            CType(iResult.AsyncState, _LStkFilterRows).EndInvoke(iResult)
        Catch ex As Exception
            Call writeErrorLog("frmMain", "FilterRowsCallback", ex, "", "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Undoes the disabling done at the start of LStkFilterRows.
    ''' </summary>
    Private Sub postFilterRowsCallback()
        Try
            Me.chkFilterAC.Enabled = True
            Me.chkfgODnOnly.Enabled = True
            Me.chkMyOdrOnly.Enabled = True
            Me.cboEOAcct.Enabled = True
            Me.cmdPrintDone.Enabled = True
            ' initiateByMe works as a one-shot flag: focus returns to the account box once, then
            ' the flag is reset.
            If initiateByMe Then
                Me.cboEOAcct.Focus()
                initiateByMe = False
            End If
        Catch ex As Exception
            Call writeErrorLog("frmMain", "postFilterRowsCallback", ex, "", "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Applies up to three checks in turn, each only if the previous one passed: own orders
    ''' (InputBy equals LoginAcct), done status DNOG when doneFilter is True, and an account match.
    ''' Example: my-orders on, InputBy matches, doneFilter True, done-only on and status2 PDOG gives
    ''' False. On an exception the function logs and ends without a Return, so it yields False.
    ''' </summary>
    Public Function FilterCondition(ByVal Ord As clsOrder, Optional ByVal doneFilter As Boolean = False) As Boolean
        Try
            Dim ok As Boolean
            ok = False
            If Me.chkMyOdrOnly.Checked Then
                If Ord.InputBy = LoginAcct Then
                    ok = True
                Else
                    ok = False
                End If
            Else
                ok = True
            End If
            ' The done-only box affects only calls that pass doneFilter, so open and pending rows
            ' ignore it.
            If doneFilter Then
                If ok Then
                    If Me.chkfgODnOnly.Checked Then
                        If Ord.status2 = "DNOG" Then
                            ok = True
                        Else
                            ok = False
                        End If
                    Else
                        ok = True
                    End If
                End If
            End If
            If ok Then
                If Me.chkFilterAC.Checked Then
                    ' The match is exact against the trimmed text, as in fgOPRef.
                    If Ord.a_acno = Trim(Me.txtFilterAC.Text) Then
                        ok = True
                    Else
                        ok = False
                    End If
                Else
                    ok = True
                End If
            End If
            Return ok
        Catch ex As Exception
            Call writeErrorLog("frmMain", "FilterCondition", ex, "", "", False)
        End Try
    End Function

    ''' <summary>
    ''' Writes one order into columns 0 to 10 of the given row. fgONMARef and fgOPRef write the same
    ''' layout inline, so a column change must be made in all three places. An error partway
    ''' through, such as an empty contract code at the first-character test, is logged and leaves
    ''' the later cells unset.
    ''' </summary>
    Private Sub setTradingRowData(ByVal ord As clsOrder, ByVal row As C1.Win.C1FlexGrid.Row, Optional ByVal level As Integer = 0)  ' level is not used
        Dim InStrtmp As Integer
        Try
            row(0) = ord.raw_contract_code

            ' Contract codes starting with X get three decimals; all others get two.
            If ord.raw_contract_code(0) = "X" Then
                row(1) = Format(ord.price, "#0.000")
            Else
                row(1) = Format(ord.price, "#0.00")
            End If
            ' The remaining quantity goes in the buy column when buy is 1 and in the sell column
            ' for any other value, e.g. order_qty 5000 less part_quan 1200 shows 3,800.
            If ord.buy = 1 Then
                row(2) = Format(ord.order_qty - ord.part_quan, "#,##0")
                row(3) = ""
            Else
                row(2) = ""
                row(3) = Format(ord.order_qty - ord.part_quan, "#,##0")
            End If

            If ord.Open_Close_Req = 1 Then
                row(4) = LangStr(88)
            ElseIf ord.Open_Close_Req = 2 Then
                row(4) = LangStr(89)
            Else
                row(4) = LangStr(90)
            End If

            row(5) = ord.a_acno

            ' OSOG and PDOG map to the same text, and any unlisted status falls to LangStr(80).
            Select Case ord.status2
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
            End Select


            row(8) = ord.InputBy

            ' Values longer than 11 characters keep only the text after the first space. InStr is
            ' 1-based and Substring 0-based, so a space at position 11 makes Substring(11) start
            ' just after it; with no space, InStr gives 0 and the whole text is kept.
            If Len(ord.order_time) > 11 Then
                InStrtmp = InStr(ord.order_time, " ")
                row(9) = ord.order_time.Substring(InStrtmp)
            Else
                row(9) = ord.order_time
            End If

            row(10) = ord.order_no
            row(7) = ord.c_ae
        Catch ex As Exception
            Call writeErrorLog("frmMain", "setTradingRowData", ex, "", "", False)
        End Try
    End Sub


    ''' <summary>
    ''' Off the UI thread it queues itself with BeginInvoke and returns at once, so the grid may not
    ''' be refreshed yet when the caller continues.
    ''' </summary>
    Public Sub fgONMARef()
        If fgONMA.InvokeRequired Then
            Dim x As New fgONMARefDelegate(AddressOf Me.fgONMARef)
            Me.fgONMA.BeginInvoke(x, Nothing)
        Else
            Dim allContrater As IDictionaryEnumerator
            Dim allContrateVal As clsOrder
            Dim values As Hashtable
            Dim tmpi As Integer = 1
            Dim InStrtmp As Integer

            Dim Row As C1.Win.C1FlexGrid.Row

            Try
                Me.fgONMA.Redraw = False

                ' Removes every row after row 0, which assumes a single fixed row; on a grid with
                ' only its header, the count passed is 0.
                Me.fgONMA.Rows.RemoveRange(1, Me.fgONMA.Rows.Count - 1)

                'performance safe for adding to grid 
                SyncLock approveList.SyncRoot
                    ' snapshot
                    values = approveList.Clone()
                End SyncLock

                ' The grid is filled from a clone taken under the SyncRoot lock, so the lock is
                ' not held while rows are built. Hashtable.Clone is shallow, so the clsOrder
                ' objects themselves are still shared with the live list.
                allContrater = values.GetEnumerator()

                ' The loop stops as soon as the live approveList count differs from the snapshot,
                ' keeping only the rows added so far; that count is read without the lock.
                While values.Count = approveList.Count
                    ' prevent potential unhandled exception
                    Try
                        If allContrater.MoveNext() Then
                            allContrateVal = allContrater.Value
                            ' Each entry is inserted at row 1, above the earlier ones, so the
                            ' final order on screen comes from the sort in the Finally. No filter
                            ' is applied to this grid.
                            Row = Me.fgONMA.Rows.Insert(1)
                            Row(0) = allContrateVal.raw_contract_code

                            If allContrateVal.raw_contract_code(0) = "X" Then
                                Row(1) = Format(allContrateVal.price, "#0.000")
                            Else
                                Row(1) = Format(allContrateVal.price, "#0.00")
                            End If

                            If allContrateVal.buy = 1 Then
                                Row(2) = Format(allContrateVal.order_qty - allContrateVal.part_quan, "#,##0")
                                Row(3) = ""
                            Else
                                Row(2) = ""
                                Row(3) = Format(allContrateVal.order_qty - allContrateVal.part_quan, "#,##0")
                            End If

                            If allContrateVal.Open_Close_Req = 1 Then
                                Row(4) = LangStr(88)
                            ElseIf allContrateVal.Open_Close_Req = 2 Then
                                Row(4) = LangStr(89)
                            Else
                                Row(4) = LangStr(90)
                            End If
                            Row(5) = allContrateVal.a_acno
                            Select Case allContrateVal.status2
                                Case "OPNO"
                                    Row(6) = LangStr(73)
                                Case "PANO"
                                    Row(6) = LangStr(74)
                                Case "OPOG"
                                    Row(6) = LangStr(75)
                                Case "OSOG"
                                    Row(6) = LangStr(76)
                                Case "RJOG"
                                    Row(6) = LangStr(77)
                                Case "PDOG"
                                    Row(6) = LangStr(76)
                                Case "WDOG"
                                    Row(6) = LangStr(78)
                                Case "DNOG"
                                    Row(6) = LangStr(79)
                                Case Else
                                    Row(6) = LangStr(80)
                            End Select

                            Row(8) = allContrateVal.InputBy

                            If Len(allContrateVal.order_time) > 11 Then
                                InStrtmp = InStr(allContrateVal.order_time, " ")
                                Row(9) = allContrateVal.order_time.Substring(InStrtmp)
                            Else
                                Row(9) = allContrateVal.order_time
                            End If

                            Row(10) = allContrateVal.order_no
                            Row(7) = allContrateVal.c_ae
                            tmpi = tmpi + 1
                        Else
                            Exit While
                        End If

                    Catch ex As Exception
                        ' Any error ends the fill, and the rows already inserted stay in the grid.
                        Call writeErrorLog("frmMain", "fgONMA", ex, "search approvelist", "", False)

                        Me.fgONMA.Redraw = True
                        Exit While
                    End Try
                End While
            Catch ex As Exception
                Call writeErrorLog("frmMain", "fgONMARef", ex, "", "", False)

                Me.fgONMA.Redraw = True
            Finally
                ' sort the order time in pending list 
                If Me.fgONMA.Rows.Count > 1 Then
                    Me.fgONMA.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, 10, 10)
                Else
                    ' A grid with only its header row hides the approval notice panel instead of
                    ' sorting.
                    Me.panel_notifyApproval.Hide()
                End If

                Me.fgONMA.Redraw = True
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Does the same refresh as fgONMARef for the pending grid, but entries pass through an inline
    ''' copy of FilterCondition without the done check, so the two must be changed together.
    ''' </summary>
    Public Sub fgOPRef()
        If fgOP.InvokeRequired Then
            Dim x As New fgOPRefDelegate(AddressOf Me.fgOPRef)
            Me.fgOP.BeginInvoke(x, Nothing)
        Else
            Dim allContrater As IDictionaryEnumerator
            Dim allContrateVal As clsOrder
            Dim values As Hashtable
            Dim tmpi As Integer = 1
            Dim InStrtmp As Integer
            Dim x As Boolean
            Dim Row As C1.Win.C1FlexGrid.Row

            Try


                Me.fgOP.Redraw = False

                ' RemoveRange is skipped when only the fixed rows remain.
                If Me.fgOP.Rows.Fixed = Me.fgOP.Rows.Count Then
                Else
                    Me.fgOP.Rows.RemoveRange(1, Me.fgOP.Rows.Count - 1)
                End If

                'performance safe for adding to grid 
                SyncLock penList.SyncRoot
                    ' snapshot
                    values = penList.Clone()
                End SyncLock

                allContrater = values.GetEnumerator()


                ' As in fgONMARef, a size change in penList during the fill ends it early.
                While values.Count = penList.Count

                    ' prevent potential unhandled exception
                    Try
                        If allContrater.MoveNext() Then
                            allContrateVal = allContrater.Value
                            x = False

                            If Me.chkMyOdrOnly.Checked Then
                                If allContrateVal.InputBy = LoginAcct Then
                                    x = True
                                Else
                                    x = False
                                End If
                            Else
                                x = True
                            End If

                            If x Then
                                If Me.chkFilterAC.Checked Then
                                    If allContrateVal.a_acno = Trim(Me.txtFilterAC.Text) Then
                                        x = True
                                    Else
                                        x = False
                                    End If
                                Else
                                    x = True
                                End If
                            End If

                            If Not x Then
                                ' Line1 sits at the end of the loop body, so this skips the entry
                                ' and moves on to the next one.
                                GoTo Line1
                            End If

                            Row = Me.fgOP.Rows.Insert(1)

                            Row(0) = allContrateVal.raw_contract_code

                            If allContrateVal.raw_contract_code(0) = "X" Then
                                Row(1) = Format(allContrateVal.price, "#0.000")
                            Else
                                Row(1) = Format(allContrateVal.price, "#0.00")
                            End If

                            If allContrateVal.buy = 1 Then
                                Row(2) = Format(allContrateVal.order_qty - allContrateVal.part_quan, "#,##0")
                                Row(3) = ""
                            Else
                                Row(2) = ""
                                Row(3) = Format(allContrateVal.order_qty - allContrateVal.part_quan, "#,##0")
                            End If

                            If allContrateVal.Open_Close_Req = 1 Then
                                Row(4) = LangStr(88)
                            ElseIf allContrateVal.Open_Close_Req = 2 Then
                                Row(4) = LangStr(89)
                            Else
                                Row(4) = LangStr(90)
                            End If

                            Row(5) = allContrateVal.a_acno

                            Select Case allContrateVal.status2
                                Case "OPNO"
                                    Row(6) = LangStr(73)
                                Case "PANO"
                                    Row(6) = LangStr(74)
                                Case "OPOG"
                                    Row(6) = LangStr(75)
                                Case "OSOG"
                                    Row(6) = LangStr(76)
                                Case "RJOG"
                                    Row(6) = LangStr(77)
                                Case "PDOG"
                                    Row(6) = LangStr(76)
                                Case "WDOG"
                                    Row(6) = LangStr(78)
                                Case "DNOG"
                                    Row(6) = LangStr(79)
                                Case Else
                                    Row(6) = LangStr(80)
                            End Select

                            Row(8) = allContrateVal.InputBy

                            If Len(allContrateVal.order_time) > 11 Then
                                InStrtmp = InStr(allContrateVal.order_time, " ")
                                Row(9) = allContrateVal.order_time.Substring(InStrtmp)
                            Else
                                Row(9) = allContrateVal.order_time
                            End If


                            Row(10) = allContrateVal.order_no
                            Row(7) = allContrateVal.c_ae

                            tmpi = tmpi + 1
                        Else
                            Exit While
                        End If

                    Catch ex As Exception
                        Call writeErrorLog("frmMain", "fgOP", ex, "search penlist", "", False)
                        Me.fgOP.Redraw = True
                        Exit While
                    End Try
Line1:
                    'to next 
                End While

            Catch ex As Exception
                Call writeErrorLog("frmMain", "fgOPRef", ex, "", "", False)
                Me.fgOP.Redraw = True
            Finally
                ' sort the order time in pending list 
                If Me.fgOP.Rows.Count > 1 Then
                    Me.fgOP.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, 10, 10)
                Else
                    ' With no pending rows, including when every entry was filtered out, the
                    ' pending notice panel is hidden.
                    Me.panel_notifyPend.Hide()
                End If

                Me.fgOP.Redraw = True

            End Try

        End If
    End Sub

#End Region
End Class

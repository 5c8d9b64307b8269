' Applies one order-status message to the form's in-memory order lists and their grids.
' updateTrade parses the text into a clsOrder and hands MGMG system messages to
' processOrderSystemMessage. For other messages it branches on status2, moves the order between
' penList, approveList, outList and comList, and may drop entries from amdOrderList. It then calls
' the matching grid routine: fgOPRef, fgONMARef, fgOORef or fgODoneAdd. Refreshes and notices for
' an order run when LoginAcct entered it or when chkMyOdrOnly is unchecked, and each status branch
' logs its own exceptions through writeErrorLog, tagged with that status.
Imports C1.Win.C1FlexGrid.DataGridExtensions
Imports C1.Win.C1FlexGrid

Imports System.Threading.Thread
Imports System.Net.Mail
Imports System.Security.Permissions

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A message whose status2 matches no Case falls out of the Select and changes nothing. Lists
    ''' are keyed by order_no, except that withdraw and done messages find the original order
    ''' through ref_no and record themselves under their own order_no.
    ''' </summary>
    Private Sub updateTrade(ByVal value As String)
        Dim acct, AcctExec As String
        Dim objAmdOrder As clsAmdOrder
        ' Telephone shown in the done popup; "-" stands in when the account lookup fails or
        ' returns an empty string.
        Dim DnPA_telNo As String = "-"
        ' Static, so it keeps its value between calls. While it is True, the next message that
        ' gets past the MGMG check is dropped once and the flag is cleared.
        Static bez As Boolean = False

        ' An empty string returns before parsing; Nothing would throw here, because .Length is
        ' read on a null reference.
        If value.Length = 0 Then
            Exit Sub
        End If
        Dim ComObj As New clsOrder(value)

        ' System messages are handled before the bez check, so they are never the message that bez
        ' drops.
        If ComObj.status2 = "MGMG" Then
            processOrderSystemMessage(ComObj)
            Exit Sub
        End If

        ' acct is compared with curAcct and used as the uAcctCollection key in the DNOG branch.
        acct = UCase(ComObj.a_acno)
        AcctExec = UCase(ComObj.c_ae)
        If bez = True Then
            bez = False
            Exit Sub
        End If
        Select Case ComObj.status2
            ' A newly pending order. A repeat message for a key already in penList only updates
            ' status2, so no duplicate entry or notice is made.
            Case Is = "OPNO"
                Try

                    'send double to the pending list
                    'to patch up the missing order insert
                    If penList.ContainsKey(ComObj.order_no) = False Then



                        penList.Add(ComObj.order_no, ComObj)

                        ' Grid refreshes and notices follow one rule throughout: always for the
                        ' logged-in user's own orders, otherwise only while chkMyOdrOnly is
                        ' unchecked. Tab index 1 of sstOrder goes with panel_notifyPend, so the
                        ' notice shows only when that tab is not already in view.
                        If ComObj.InputBy = LoginAcct Then
                            fgOPRef()
                            If Me.sstOrder.SelectedIndex <> 1 Then
                                panel_notifyPend.Show()

                            End If
                        Else
                            If Not (Me.chkMyOdrOnly.Checked) Then
                                fgOPRef()
                                If Me.sstOrder.SelectedIndex <> 1 Then
                                    panel_notifyPend.Show()

                                End If
                            End If
                        End If

                        'remove from approved list

                        If approveList.ContainsKey(ComObj.order_no) = True Then


                            ' An order that comes back to pending leaves approveList, so it never
                            ' shows in both grids.
                            approveList.Remove(ComObj.order_no)

                            fgONMARef()

                        End If
                    Else
                        ' Known order: the existing object is kept and only its status changes.
                        penList(ComObj.order_no).status2 = ComObj.status2
                        fgOPRef()

                    End If
                Catch ex As Exception
                    writeErrorLog("frmMain", "updateTrade", ex, "OPNO", "", False)
                End Try

            ' Route depends on role. Supervisors who are also branch managers get the order in
            ' penList, plain supervisors get it in approveList, and everyone else gets it in
            ' penList. Keys already present are ignored in every route.
            Case Is = "PANO"
                Try

                    If IsSupervisor Then
                        If IsBranchManager Then

                            If penList.ContainsKey(ComObj.order_no) = False Then

                                penList.Add(ComObj.order_no, ComObj)

                                If ComObj.InputBy = LoginAcct Then
                                    fgOPRef()
                                    If Me.sstOrder.SelectedIndex <> 1 Then
                                        panel_notifyPend.Show()

                                    End If
                                Else
                                    If Not (Me.chkMyOdrOnly.Checked) Then
                                        fgOPRef()
                                        If Me.sstOrder.SelectedIndex <> 1 Then
                                            panel_notifyPend.Show()

                                        End If
                                    End If
                                End If
                            End If

                        Else
                            ' not branchmanager, just supervisor
                            If approveList.ContainsKey(ComObj.order_no) = False Then


                                ' The approval sound plays and panel_notifyApproval shows unless
                                ' tab 2 is selected. These run only on first insertion of the key.
                                approveList.Add(ComObj.order_no, ComObj)
                                If IsBranchManager = False Then playSoundfile2(Application.StartupPath & "\Approve.wav")
                                fgONMARef()
                                If Me.sstOrder.SelectedIndex <> 2 Then
                                    panel_notifyApproval.Show()

                                End If
                            End If

                        End If
                    Else
                        ' Same insertion as OPNO, but approveList is not touched here.
                        If penList.ContainsKey(ComObj.order_no) = False Then

                            penList.Add(ComObj.order_no, ComObj)

                            If ComObj.InputBy = LoginAcct Then
                                fgOPRef()
                                If Me.sstOrder.SelectedIndex <> 1 Then
                                    panel_notifyPend.Show()

                                End If
                            Else
                                If Not (Me.chkMyOdrOnly.Checked) Then
                                    fgOPRef()
                                    If Me.sstOrder.SelectedIndex <> 1 Then
                                        panel_notifyPend.Show()

                                    End If
                                End If
                            End If
                        End If

                    End If

                Catch ex As Exception
                    writeErrorLog("frmMain", "updateTrade", ex, "PANO", "", False)

                End Try

            ' Status update for an order that may be pending or awaiting approval. If penList
            ' holds it, the stored object keeps its fields and only status2 changes. Otherwise it
            ' leaves approveList and ComObj enters penList. Both cases then fall through to the
            ' same refresh.
            Case Is = "OPOG"
                Try

                    If penList.ContainsKey(ComObj.order_no) Then
                        penList(ComObj.order_no).status2 = ComObj.status2


                    Else
                        'remove from approved list
                        ' update if any order come from boss and update.

                        If approveList.ContainsKey(ComObj.order_no) = True Then


                            approveList.Remove(ComObj.order_no)

                            fgONMARef()

                        End If

                        penList.Add(ComObj.order_no, ComObj)


                    End If

                    If ComObj.InputBy = LoginAcct Then
                        fgOPRef()
                        If Me.sstOrder.SelectedIndex <> 1 Then
                            panel_notifyPend.Show()

                        End If
                    Else
                        If Not (Me.chkMyOdrOnly.Checked) Then
                            fgOPRef()
                            If Me.sstOrder.SelectedIndex <> 1 Then
                                panel_notifyPend.Show()

                            End If
                        End If
                    End If

                Catch ex As Exception
                    writeErrorLog("frmMain", "updateTrade", ex, "OPOG", "", False)
                End Try

            ' The order becomes outstanding. It is removed from approveList first, then moved from
            ' penList to outList, or inserted straight into outList when penList does not hold it.
            Case Is = "OSOG"
                Try
                    'remove from approved list
                    ' update if any order come from boss and update.

                    If approveList.ContainsKey(ComObj.order_no) = True Then

                        approveList.Remove(ComObj.order_no)
                        fgONMARef()
                    End If
                    If penList.ContainsKey(ComObj.order_no) = True Then
                        penList(ComObj.order_no).status2 = ComObj.status2
                        If outList.ContainsKey(ComObj.order_no) = False Then
                            ' The stored pending object moves across, not ComObj, so fields
                            ' gathered earlier (such as part_quan) travel with it. Tab 0 pairs
                            ' with panel_notifyOutstand.
                            outList.Add(ComObj.order_no, penList(ComObj.order_no))
                            If ComObj.InputBy = LoginAcct Then
                                fgOORef()

                                If Me.sstOrder.SelectedIndex <> 0 Then
                                    panel_notifyOutstand.Show()

                                End If

                            Else
                                If Not (Me.chkMyOdrOnly.Checked) Then
                                    fgOORef()

                                    If Me.sstOrder.SelectedIndex <> 0 Then
                                        panel_notifyOutstand.Show()

                                    End If

                                End If
                            End If

                        End If
                        ' Runs even when outList already held the key, so the order ends up only
                        ' in outList.
                        penList.Remove(ComObj.order_no)

                        fgOPRef()

                    Else
                        If outList.ContainsKey(ComObj.order_no) = False Then

                            outList.Add(ComObj.order_no, ComObj)

                            If ComObj.InputBy = LoginAcct Then
                                fgOORef()
                                If Me.sstOrder.SelectedIndex <> 0 Then
                                    panel_notifyOutstand.Show()

                                End If
                            Else

                                If Not (Me.chkMyOdrOnly.Checked) Then
                                    fgOORef()
                                    If Me.sstOrder.SelectedIndex <> 0 Then
                                        panel_notifyOutstand.Show()

                                    End If

                                End If
                            End If
                        End If

                    End If

                Catch ex As Exception
                    writeErrorLog("frmMain", "updateTrade", ex, "OSOG", "", False)
                End Try

            ' The whole move is skipped once comList holds the order_no, so a repeated rejection
            ' adds no second done row.
            Case Is = "RJOG"
                Try

                    If comList.ContainsKey(ComObj.order_no) = False Then
                        If approveList.ContainsKey(ComObj.order_no) = True Then

                            approveList.Remove(ComObj.order_no)
                            fgONMARef()
                        End If

                        If penList.ContainsKey(ComObj.order_no) = True Then

                            ' The rejection's status and executed_time are copied onto the stored
                            ' pending object, and that object is the one recorded in comList.
                            penList(ComObj.order_no).status2 = ComObj.status2
                            penList(ComObj.order_no).executed_time = ComObj.executed_time
                            comList.Add(ComObj.order_no, penList(ComObj.order_no))
                            penList.Remove(ComObj.order_no)
                            If ComObj.InputBy = LoginAcct Then
                                fgOPRef()
                                fgODoneAdd(ComObj)

                            Else
                                If Not (Me.chkMyOdrOnly.Checked) Then
                                    fgOPRef()
                                    fgODoneAdd(ComObj)

                                End If
                            End If
                        Else

                            ' Not pending: ComObj itself is recorded as done, and the done row is
                            ' added without the chkMyOdrOnly check.
                            comList.Add(ComObj.order_no, ComObj)
                            fgODoneAdd(ComObj)
                            If approveList.ContainsKey(ComObj.order_no) = True Then

                                approveList.Remove(ComObj.order_no)
                                fgONMARef()
                            End If

                        End If
                    End If

                    ' Any amendment queued against the original order (ref_no) is dropped, even
                    ' when the rejection was already in comList.
                    If amdOrderList.ContainsKey(ComObj.ref_no) = True Then
                        amdOrderList.Remove(ComObj.ref_no)

                    End If

                Catch ex As Exception
                    writeErrorLog("frmMain", "updateTrade", ex, "RJOG", "", False)
                End Try

            ' order_no is the withdrawal's own number and ref_no is the original order. Withdrawn
            ' quantities add up on the original until they cover order_qty.
            Case Is = "WDOG"
                Try
                    'An Order withdraw by this branch
                    If comList.ContainsKey(ComObj.order_no) = False Then
                        If approveList.ContainsKey(ComObj.order_no) = True Then

                            approveList.Remove(ComObj.order_no)
                            fgONMARef()
                        End If
                        ' Example: order_qty 1000, part_quan 400, withdrawal of 600 gives 1000, so
                        ' status changes and the original leaves outList. A withdrawal of 300
                        ' gives 700, so it stays outstanding with the new part_quan.
                        If outList.ContainsKey(ComObj.ref_no) Then
                            Dim obj As Boolean = False
                            With outList(ComObj.ref_no)
                                .part_quan = .part_quan + ComObj.part_quan
                                If .order_qty <= .part_quan Then
                                    .status2 = ComObj.status2
                                    obj = True
                                Else
                                    obj = False

                                End If
                            End With

                            If obj Then
                                outList.Remove(ComObj.ref_no)
                            End If

                            ' The withdrawal is recorded under its own order_no whether or not the
                            ' original was finished.
                            comList.Add(ComObj.order_no, ComObj)
                            If ComObj.InputBy = LoginAcct Then
                                fgOORef()
                                fgODoneAdd(ComObj)
                            Else
                                If Not (Me.chkMyOdrOnly.Checked) Then
                                    fgOORef()
                                    fgODoneAdd(ComObj)
                                End If
                            End If

                        ElseIf penList.ContainsKey(ComObj.ref_no) Then
                            ' Same accumulation for an original that is still pending; a partly
                            ' withdrawn pending order stays in penList.
                            Dim obj As Boolean = False
                            With penList(ComObj.ref_no)
                                .part_quan = .part_quan + ComObj.part_quan
                                If .order_qty <= .part_quan Then
                                    .status2 = ComObj.status2
                                    obj = True
                                Else
                                    obj = False

                                End If
                            End With

                            If obj Then
                                penList.Remove(ComObj.ref_no)
                            End If
                            comList.Add(ComObj.order_no, ComObj)
                            If ComObj.InputBy = LoginAcct Then
                                fgOPRef()
                                fgODoneAdd(ComObj)
                            Else
                                If Not (Me.chkMyOdrOnly.Checked) Then
                                    fgOPRef()
                                    fgODoneAdd(ComObj)

                                End If
                            End If
                        ElseIf approveList.ContainsKey(ComObj.ref_no) Then
                            ' An order withdrawn before approval is removed outright, with no
                            ' quantity arithmetic.
                            comList.Add(ComObj.order_no, ComObj)

                            approveList.Remove(ComObj.ref_no)

                            fgONMARef()

                            ' The approval notice is hidden when the user's own withdrawal leaves
                            ' fgONMA with only its fixed header rows.
                            If ComObj.InputBy = LoginAcct And fgONMA.Rows.Count = fgONMA.Rows.Fixed Then panel_notifyApproval.Hide()

                            fgODoneAdd(ComObj)
                        Else
                            ' Original not found in any list: only the withdrawal record is kept.
                            comList.Add(ComObj.order_no, ComObj)
                            fgODoneAdd(ComObj)
                        End If
                    End If


                    ' This block runs even when comList already held the withdrawal.
                    If amdOrderList.ContainsKey(ComObj.ref_no) Then

                        objAmdOrder = amdOrderList(ComObj.ref_no)
                        ' Only the withdrawing user's own amendment is kept. It is marked Send and
                        ' its Quantity is capped at the withdrawn amount; any other user's
                        ' withdrawal drops the amendment.
                        If UCase(ComObj.WithdrawBy) = LoginAcct Then
                            objAmdOrder.Send = True

                            ' Example: Quantity 500 with part_quan 300 becomes 300. A part_quan of
                            ' 0 makes Quantity 0, and the amendment is removed.
                            If objAmdOrder.Quantity > ComObj.part_quan Then
                                objAmdOrder.Quantity = ComObj.part_quan
                            End If
                            If objAmdOrder.Quantity = 0 Then

                                amdOrderList.Remove(ComObj.ref_no)
                            End If
                        Else
                            amdOrderList.Remove(ComObj.ref_no)

                        End If

                    End If
                Catch ex As Exception
                    writeErrorLog("frmMain", "updateTrade", ex, "WDOG", "", False)
                End Try

            Case Is = "DNOG"
                ' A done message whose ref_no equals its own order_no is ignored before any list
                ' changes.
                If ComObj.ref_no = ComObj.order_no Then Exit Sub
                Try
                    'An order full execute in this branch.
                    If comList.ContainsKey(ComObj.order_no) = False Then
                        ' Fill against an outstanding order, with the same accumulation as WDOG.
                        ' Example: order_qty 500, part_quan 200, fill of 300 gives 500, so the
                        ' order leaves outList; a fill of 100 gives 300, so it stays with the new
                        ' part_quan.
                        If outList.ContainsKey(ComObj.ref_no) Then
                            Dim obj As Boolean = False
                            With outList(ComObj.ref_no)
                                .part_quan = .part_quan + ComObj.part_quan

                                If .order_qty <= .part_quan Then
                                    .status2 = ComObj.status2
                                    obj = True
                                Else
                                    obj = False

                                End If
                            End With

                            If obj Then
                                outList.Remove(ComObj.ref_no)

                            End If
                            comList.Add(ComObj.order_no, ComObj)
                            If ComObj.InputBy = LoginAcct Then

                                fgOORef()
                                fgODoneAdd(ComObj)
                                ' Average price is reloaded only when the filled account is the
                                ' one currently shown (curAcct).
                                If acct = curAcct Then

                                    ' The delegate's BeginInvoke runs loadAvgPrice on a
                                    ' thread-pool thread. The delegate itself is passed as the
                                    ' state object, so loadAvgPriceCallback can get it back.
                                    Dim d As New _loadAvgPrice(AddressOf loadAvgPrice)

                                    d.BeginInvoke(AddressOf loadAvgPriceCallback, d)
                                End If
                                If DnSound Then playSoundFile2(Application.StartupPath & "\Done.wav")

                                ' The popup is built only for the user's own orders and only when
                                ' DnPopup is on.
                                If DnPopup Then
                                    Dim obj_DnNot As New frmOrderDnNot

                                    obj_DnNot.TopMost = True
                                    ' A failing account lookup, like a missing key, falls back to
                                    ' "-" instead of reaching the outer Catch.
                                    Try
                                        DnPA_telNo = uAcctCollection(acct).telephone

                                    Catch ex As Exception
                                        DnPA_telNo = "-"
                                    End Try

                                    If DnPA_telNo = "" Then DnPA_telNo = "-"

                                    obj_DnNot.initForm(ComObj, DnPA_telNo)

                                    ' Me.BeginInvoke queues showPopUpWindow on the form's thread
                                    ' and returns at once, without waiting for the window.
                                    Me.BeginInvoke(New showPopUpWindowDelegate(AddressOf showPopUpWindow), obj_DnNot)

                                End If

                            Else
                                If Not (Me.chkMyOdrOnly.Checked) Then
                                    fgOORef()
                                    fgODoneAdd(ComObj)
                                    If acct = curAcct Then
                                        Dim d As New _loadAvgPrice(AddressOf loadAvgPrice)

                                        d.BeginInvoke(AddressOf loadAvgPriceCallback, d)
                                    End If
                                End If

                                ' Fills on other users' orders play ORDONE.WAV, and they play it
                                ' even while chkMyOdrOnly hides their rows.
                                If DnSound Then playSoundFile2(Application.StartupPath & "\ORDONE.WAV")
                            End If

                        ElseIf penList.ContainsKey(ComObj.ref_no) Then
                            ' Fill against a still-pending order. status2 takes the done status
                            ' before the quantity check.
                            Dim obj As Boolean = False
                            With penList(ComObj.ref_no)
                                .part_quan = .part_quan + ComObj.part_quan
                                .status2 = ComObj.status2
                                If .order_qty <= .part_quan Then
                                    obj = True
                                Else
                                    obj = False

                                End If
                            End With

                            ' Example: order_qty 1000 with a 200 fill leaves part_quan 200, so the
                            ' order is relabelled OSOG and moves to outList. A 1000 fill leaves it
                            ' in neither list. This outList.Add has no ContainsKey check.
                            If obj = False Then
                                penList(ComObj.ref_no).status2 = "OSOG"

                                outList.Add(ComObj.ref_no, penList(ComObj.ref_no))

                                ' The outstanding grid is refreshed and the notice is shown here
                                ' whatever InputBy or chkMyOdrOnly are.
                                fgOORef()
                                If Me.sstOrder.SelectedIndex <> 0 Then
                                    panel_notifyOutstand.Show()

                                End If
                            End If
                            ' The order leaves penList whether it was fully filled or moved to
                            ' outList.
                            penList.Remove(ComObj.ref_no)

                            comList.Add(ComObj.order_no, ComObj)
                            If ComObj.InputBy = LoginAcct Then

                                fgOPRef()
                                fgODoneAdd(ComObj)
                                If acct = curAcct Then
                                    Dim d As New _loadAvgPrice(AddressOf loadAvgPrice)

                                    d.BeginInvoke(AddressOf loadAvgPriceCallback, d)
                                End If
                                If DnSound Then playSoundFile2(Application.StartupPath & "\Done.wav")
                                If DnPopup Then
                                    Dim obj_DnNot As New frmOrderDnNot

                                    obj_DnNot.TopMost = True
                                    Try
                                        DnPA_telNo = uAcctCollection(acct).telephone
                                    Catch ex As Exception
                                        DnPA_telNo = "-"
                                    End Try
                                    If DnPA_telNo = "" Then DnPA_telNo = "-"
                                    obj_DnNot.initForm(ComObj, DnPA_telNo)

                                    Me.BeginInvoke(New showPopUpWindowDelegate(AddressOf showPopUpWindow), obj_DnNot)

                                End If
                            Else
                                If Not (Me.chkMyOdrOnly.Checked) Then
                                    fgOPRef()
                                    fgODoneAdd(ComObj)
                                    If acct = curAcct Then
                                        Dim d As New _loadAvgPrice(AddressOf loadAvgPrice)

                                        d.BeginInvoke(AddressOf loadAvgPriceCallback, d)
                                    End If
                                End If
                                If DnSound Then playSoundFile2(Application.StartupPath & "\ORDONE.WAV")
                            End If

                        Else
                            ' Original not found in outList or penList: only the done record and
                            ' done row are added, with no grid refresh.
                            comList.Add(ComObj.order_no, ComObj)

                            If ComObj.InputBy = LoginAcct Then

                                fgODoneAdd(ComObj)
                                If acct = curAcct Then
                                    Dim d As New _loadAvgPrice(AddressOf loadAvgPrice)

                                    d.BeginInvoke(AddressOf loadAvgPriceCallback, d)
                                End If
                                If DnSound Then playSoundFile2(Application.StartupPath & "\Done.wav")
                                If DnPopup Then
                                    Dim obj_DnNot As New frmOrderDnNot

                                    obj_DnNot.TopMost = True
                                    Try
                                        DnPA_telNo = uAcctCollection(acct).telephone
                                    Catch ex As Exception
                                        DnPA_telNo = "-"
                                    End Try
                                    If DnPA_telNo = "" Then DnPA_telNo = "-"
                                    obj_DnNot.initForm(ComObj, DnPA_telNo)

                                    Me.BeginInvoke(New showPopUpWindowDelegate(AddressOf showPopUpWindow), obj_DnNot)

                                End If

                            Else
                                If Not (Me.chkMyOdrOnly.Checked) Then
                                    fgODoneAdd(ComObj)
                                    If acct = curAcct Then
                                        Dim d As New _loadAvgPrice(AddressOf loadAvgPrice)

                                        d.BeginInvoke(AddressOf loadAvgPriceCallback, d)
                                    End If
                                End If
                                If DnSound Then playSoundFile2(Application.StartupPath & "\ORDONE.WAV")
                            End If
                        End If

                    End If
                Catch ex As Exception
                    ' The DNOG guard on ref_no sits before this Try, so only the list and popup
                    ' work is logged here.
                    writeErrorLog("frmMain", "updateTrade", ex, "DNOG", "", False)
                End Try

        End Select
    End Sub

End Class

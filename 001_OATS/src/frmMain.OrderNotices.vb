' Turns order-status records from the order feed into moves between keyed order collections, and
' keeps the order grids, notice panels, sounds and pop-ups in step with them. updateTradeTemp
' parses each record into a clsOrder and switches on its status2 code. An order is added to,
' updated in or moved between penList, approveList, outList and comList, and amdOrderList is
' trimmed to match. Grid refreshes and notices happen only for orders entered by LoginAcct, or for
' any order while chkMyOdrOnly is unchecked. Pop-up forms are shown through BeginInvoke and
' showPopUpWindow, and GetReqList rebuilds acctReqList from a comma-separated reply.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports C1.Win.C1FlexGrid
Imports System.Collections
Imports System.Web.Services.Protocols
Imports Microsoft.Office.Interop.Excel.XlBordersIndex
Imports Microsoft.Office.Interop.Excel.XlFillStyle

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The Static flag keeps its value across calls, so the first call only sets it and shows
	''' nothing. Each later call fetches text for the order number, converted to Long, and opens a
	''' top-most frmSysMsg owned by this form.
	''' </summary>
	Private Sub processOrderSystemMessage(ByVal arrivedOrder As clsOrder)

		Try

			Static first_time As Boolean = False
			Dim tmp As String
			Dim tmpDialog As frmSysMsg

			If first_time Then
				tmp = rmOATS.GetSystemMsg(CLng(arrivedOrder.order_no))

				'軋空白視窗 (START)
				tmpDialog = New frmSysMsg
				tmpDialog.Owner = Me
				tmpDialog.TopMost = True
				tmpDialog.setAnnouncement(tmp, arrivedOrder.order_time)
				' BeginInvoke queues the Show on the form's UI thread and returns without waiting
				' for it.
				BeginInvoke(New showPopUpWindowDelegate(AddressOf showPopUpWindow), New Object() {tmpDialog})
				'軋空白視窗 (END)

			Else
				first_time = True
			End If

		Catch ex As Exception

			Call writeErrorLog("frmMain", "processOrderSystemMessage", ex, "", "", True)

		End Try

	End Sub

	''' <summary>
	''' An empty string returns at once, and a record whose status2 is "MGMG" is ignored.
	''' Collections are keyed by order_no, but WDOG and DNOG records find the order they act on
	''' through ref_no. Each case has its own Try, so a failure only writes to the console and
	''' leaves the collections partly updated.
	''' </summary>
	Private Sub updateTradeTemp(ByVal value As String)

		If value.Length = 0 Then Exit Sub

		Dim oTmp As New clsOrder(value)
		If oTmp.status2 = "MGMG" Then Exit Sub
		Dim tmpAcct, tmpOc, tmpAction As String
		' tmpAcct is compared with curAcct only in the DNOG case, to decide whether the
		' average-price data is reloaded.
		tmpAcct = UCase(oTmp.a_acno) '2005/5/30用Address來篩選
		tmpOc = UCase(oTmp.c_ae)
		tmpAction = oTmp.status2

		Select Case tmpAction

			' A repeated order_no exits before any refresh. A new one is added to penList, and any
			' approveList entry with the same number is removed and that grid redrawn.
			Case "OPNO"

				Try
					If penList.ContainsKey(oTmp.order_no) Then
						Exit Sub
					Else
						Call penList.Add(oTmp.order_no, oTmp)
						If oTmp.InputBy = LoginAcct Then
							Call fgOPRef()
							' The notice panel is shown only when tab index 1 is not already
							' selected.
							If sstOrder.SelectedIndex <> 1 Then panel_notifyPend.Show()
						Else
							'若我下你自己可以看到
							If Not chkMyOdrOnly.Checked Then
								Call fgOPRef()
								If sstOrder.SelectedIndex <> 1 Then panel_notifyPend.Show()
							End If
						End If

						If approveList.ContainsKey(oTmp.order_no) Then
							Call approveList.Remove(oTmp.order_no)
							Call fgONMARef()
						End If
					End If
				Catch ex As Exception
					Console.WriteLine("OPNO: " & ex.Message)
				End Try

			Case "PANO"

				'要加到coList 不要跳單

				Try
					' For supervisors the order goes to approveList with a sound, which branch
					' managers do not get. For everyone else it is treated like OPNO.
					If IsSupervisor Then
						If Not approveList.ContainsKey(oTmp.order_no) Then
							Call approveList.Add(oTmp.order_no, oTmp)
							If Not IsBranchManager Then playSoundFile2(Application.StartupPath & "\Approve.wav")
							Call fgONMARef()
							If sstOrder.SelectedIndex <> 2 Then panel_notifyApproval.Show()
						End If
					Else
						If Not penList.ContainsKey(oTmp.order_no) Then
							Call penList.Add(oTmp.order_no, oTmp)
							If oTmp.InputBy = LoginAcct Then
								Call fgOPRef()
								If sstOrder.SelectedIndex <> 1 Then panel_notifyPend.Show()
							Else
								If Not chkMyOdrOnly.Checked Then
									Call fgOPRef()
									If sstOrder.SelectedIndex <> 1 Then panel_notifyPend.Show()
								End If
							End If
						End If
					End If
				Catch ex As Exception
					Console.WriteLine("PANO: " & ex.Message)
				End Try
			Case "OPOG"
				'要改狀態

				Try
					' The status is updated in place if the order is held, and the order is added
					' otherwise. The grid is refreshed in both cases.
					If penList.ContainsKey(oTmp.order_no) Then
						penList(oTmp.order_no).status2 = tmpAction
					Else
						Call penList.Add(oTmp.order_no, oTmp)
					End If

					If oTmp.InputBy = LoginAcct Then
						Call fgOPRef()
						If sstOrder.SelectedIndex <> 1 Then panel_notifyPend.Show()
					Else
						If Not chkMyOdrOnly.Checked Then
							Call fgOPRef()
							If sstOrder.SelectedIndex <> 1 Then panel_notifyPend.Show()
						End If
					End If

				Catch ex As Exception
					Console.WriteLine("OPOG: " & ex.Message)
				End Try

			Case "OSOG"
				'要改狀態


				Try
					' The object already held in penList, not the parsed copy, is put into outList
					' and then dropped from penList, so both grids show the same instance while it
					' moves.
					If penList.ContainsKey(oTmp.order_no) Then

						penList(oTmp.order_no).status2 = tmpAction

						If Not outList.ContainsKey(oTmp.order_no) Then
							Call outList.Add(oTmp.order_no, penList(oTmp.order_no))
							If oTmp.InputBy = LoginAcct Then
								Call fgOORef()
								If sstOrder.SelectedIndex <> 0 Then panel_notifyOutstand.Show()
							Else
								If Not chkMyOdrOnly.Checked Then
									Call fgOORef()
									If sstOrder.SelectedIndex <> 0 Then panel_notifyOutstand.Show()
								End If
							End If
						End If

						Call penList.Remove(oTmp.order_no)
						Call fgOPRef()
						' Rows.Count equal to Rows.Fixed means no data rows are left, so the
						' notice is hidden.
						If fgOP.Rows.Count = fgOP.Rows.Fixed Then panel_notifyPend.Hide()

					Else '我看到別組下的單子
						If Not outList.ContainsKey(oTmp.order_no) Then
							Call outList.Add(oTmp.order_no, oTmp)
							If oTmp.InputBy = LoginAcct Then
								Call fgOORef()
								If sstOrder.SelectedIndex <> 0 Then panel_notifyOutstand.Show()
							Else
								If Not chkMyOdrOnly.Checked Then
									Call fgOORef()
									If sstOrder.SelectedIndex <> 0 Then panel_notifyOutstand.Show()
								End If
							End If
						End If
					End If
				Catch ex As Exception
					Console.WriteLine("OSOG: " & ex.Message)
				End Try

			Case "RJOG" '要放History

				Try

					' comList is checked first, so a repeated RJOG record for the same order_no
					' changes nothing.
					If Not comList.ContainsKey(oTmp.order_no) Then

						' The held order takes the new status and executed_time before it moves to
						' comList, so the done grid shows the updated object.
						If penList.ContainsKey(oTmp.order_no) Then
							penList(oTmp.order_no).status2 = tmpAction
							penList(oTmp.order_no).executed_time = oTmp.executed_time
							Call comList.Add(oTmp.order_no, penList(oTmp.order_no))
							Call penList.Remove(oTmp.order_no)

							If oTmp.InputBy = LoginAcct Then
								Call fgOPRef()
								If fgOP.Rows.Count = fgOP.Rows.Fixed Then panel_notifyPend.Hide()
								Call fgODoneAdd(oTmp)
							Else
								If Not chkMyOdrOnly.Checked Then
									Call fgOPRef()
									If fgOP.Rows.Count = fgOP.Rows.Fixed Then panel_notifyPend.Hide()
									Call fgODoneAdd(oTmp)
								End If
							End If
						Else
							Call comList.Add(oTmp.order_no, oTmp)
							Call fgODoneAdd(oTmp)
							If approveList.ContainsKey(oTmp.ref_no) Then
								Call approveList.Remove(oTmp.ref_no)
								Call fgONMARef()
							End If
						End If
					End If

					' The amendment entry for the referenced order is dropped whether or not the
					' record was new.
					If amdOrderList.ContainsKey(oTmp.ref_no) Then
						Call amdOrderList.Remove(oTmp.ref_no)
					End If

				Catch ex As Exception
					Console.WriteLine("RJOG: " & ex.Message)
				End Try

			Case "WDOG" '要放History ,覆單要check收回的股數

				Try

					' The withdrawn quantity is added to part_quan of the referenced order, looked
					' up first in outList, then penList, then approveList. It leaves its list only
					' when part_quan reaches order_qty. Example: order_qty 10 with part_quan 4; a
					' record with 6 gives 10, so it is removed, while a record with 3 gives 7 and
					' it stays.
					If Not comList.ContainsKey(oTmp.order_no) Then

						If outList.ContainsKey(oTmp.ref_no) Then

							Dim chkNoNeedTiTao As Boolean = False
							' tmpTicket is typed Object, so part_quan and order_qty are resolved
							' late, which Option Strict Off allows.
							Dim tmpTicket As Object
							tmpTicket = outList.Item(oTmp.ref_no)

							tmpTicket.part_quan = tmpTicket.part_quan + oTmp.part_quan

							If tmpTicket.order_qty <= tmpTicket.part_quan Then
								tmpTicket.status2 = tmpAction
								chkNoNeedTiTao = True
							Else
								chkNoNeedTiTao = False
							End If
							tmpTicket = Nothing

							If chkNoNeedTiTao Then
								Call outList.Remove(oTmp.ref_no)
							End If

							' comList is keyed by this record's own order_no, which is what the
							' duplicate check above looks up.
							Call comList.Add(oTmp.order_no, oTmp) '因為是用order_no來檢查是否已放入List中

							If oTmp.InputBy = LoginAcct Then
								Call fgOORef()
								If fgOO.Rows.Count = 1 Then panel_notifyOutstand.Hide()
								Call fgODoneAdd(oTmp)
							Else
								If Not chkMyOdrOnly.Checked Then
									Call fgOORef()
									If fgOO.Rows.Count = 1 Then panel_notifyOutstand.Hide()
									Call fgODoneAdd(oTmp)
								End If
							End If

						ElseIf penList.ContainsKey(oTmp.ref_no) Then

							Dim chkNoNeedTiTao As Boolean = False
							Dim tmpTicket As Object
							tmpTicket = penList.Item(oTmp.ref_no)

							tmpTicket.part_quan = tmpTicket.part_quan + oTmp.part_quan

							If tmpTicket.order_qty <= tmpTicket.part_quan Then
								tmpTicket.status2 = tmpAction
								chkNoNeedTiTao = True
							Else
								chkNoNeedTiTao = False
							End If
							tmpTicket = Nothing

							If chkNoNeedTiTao Then
								Call penList.Remove(oTmp.ref_no)
							End If

							Call comList.Add(oTmp.order_no, oTmp)

							If oTmp.InputBy = LoginAcct Then
								Call fgOPRef()
								If fgOP.Rows.Count = fgOP.Rows.Fixed Then panel_notifyPend.Hide()
								Call fgODoneAdd(oTmp)
							Else
								If Not chkMyOdrOnly.Checked Then
									Call fgOPRef()
									If fgOP.Rows.Count = fgOP.Rows.Fixed Then panel_notifyPend.Hide()
									Call fgODoneAdd(oTmp)
								End If
							End If

						ElseIf approveList.ContainsKey(oTmp.ref_no) Then
							Call comList.Add(oTmp.order_no, oTmp)
							Call approveList.Remove(oTmp.ref_no)
							Call fgONMARef()
							'要他自己看到Ok
							If oTmp.InputBy = LoginAcct And fgONMA.Rows.Count = 1 Then panel_notifyApproval.Hide()
							Call fgODoneAdd(oTmp)

						Else
							Call comList.Add(oTmp.order_no, oTmp)
							Call fgODoneAdd(oTmp)
						End If

					End If

					' If the withdrawal was made by this login, the amendment is marked Send and
					' its Quantity is capped at part_quan. It is removed when that leaves 0, for
					' example Quantity 5 with part_quan 0. A withdrawal by another user removes
					' the amendment outright.
					If amdOrderList.ContainsKey(oTmp.ref_no) Then

						Dim tmpO As clsAmdOrder
						tmpO = CType(amdOrderList.Item(oTmp.ref_no), clsAmdOrder)
						If UCase(oTmp.WithdrawBy) = LoginAcct Then
							tmpO.Send = True
							If tmpO.Quantity > oTmp.part_quan Then
								tmpO.Quantity = oTmp.part_quan
							End If
							If tmpO.Quantity = 0 Then

								Call amdOrderList.Remove(oTmp.ref_no)
							End If
						Else
							Call amdOrderList.Remove(oTmp.ref_no)
						End If

					End If

				Catch ex As Exception
					Console.WriteLine("WDOG: " & ex.Message)
				End Try

			Case "DNOG" '要放History, 單子完成的時候可能整張下光

				Try

					' Fills accumulate into part_quan of the referenced order in the same way as
					' withdrawals. On own orders, Done.wav and a frmOrderDnNot pop-up follow when
					' DnSound and DnPopup are set.
					If Not comList.ContainsKey(oTmp.order_no) Then

						If outList.ContainsKey(oTmp.ref_no) Then

							Dim chkNoNeedTiTao As Boolean = False
							Dim tmpTicket As Object
							tmpTicket = outList.Item(oTmp.ref_no)

							tmpTicket.part_quan = tmpTicket.part_quan + oTmp.part_quan

							If tmpTicket.order_qty <= tmpTicket.part_quan Then
								tmpTicket.status2 = tmpAction
								chkNoNeedTiTao = True
							Else
								chkNoNeedTiTao = False
							End If
							tmpTicket = Nothing

							If chkNoNeedTiTao Then
								Call outList.Remove(oTmp.ref_no)
							End If

							Call comList.Add(oTmp.order_no, oTmp)

							If oTmp.InputBy = LoginAcct Then
								Call fgOORef()
								If fgOO.Rows.Count = 1 Then panel_notifyOutstand.Hide()
								Call fgODoneAdd(oTmp)

								' A fill on the account now shown reloads the average prices and
								' redraws the three grids that depend on them.
								If tmpAcct = curAcct Then
									loadAvgPrice()
									Call fgMDAVRef()
									Call fgMDEqtRef()
									Call fgMDPLRef()
								End If

								'叫出視窗 (START)

								' 系統設定桌面顯示THREAD  (START)
								If DnSound Then playSoundFile2(Application.StartupPath & "\Done.wav")
								' 系統設定桌面顯示THREAD  (END)


								If DnPopup Then

									' The pop-up is created here but shown later through
									' BeginInvoke, like the system message.
									Dim tmpDialog As New frmOrderDnNot
									tmpDialog.TopMost = True
									tmpDialog.initForm(oTmp, "-")
									BeginInvoke(New showPopUpWindowDelegate(AddressOf showPopUpWindow), New Object() {tmpDialog})
								End If

								'叫出視窗 (END)
							Else

								If Not chkMyOdrOnly.Checked Then
									Call fgOORef()
									If fgOO.Rows.Count = 1 Then panel_notifyOutstand.Hide()
									Call fgODoneAdd(oTmp)
									If tmpAcct = curAcct Then
										loadAvgPrice()
										Call fgMDAVRef()
										Call fgMDEqtRef()
										Call fgMDPLRef()
									End If
								End If
							End If

						ElseIf penList.ContainsKey(oTmp.ref_no) Then

							Dim chkNoNeedTiTao As Boolean = False
							Dim tmpTicket As Object
							tmpTicket = penList.Item(oTmp.ref_no)

							' Here status2 is set before the fill check. A partial fill then
							' changes it to "OSOG" and moves the order into outList under ref_no,
							' while a full fill drops it. Example: order_qty 10 with a first fill
							' of 4 moves it to outList, and a later fill of 6 takes the outList
							' branch and removes it.
							tmpTicket.part_quan = tmpTicket.part_quan + oTmp.part_quan
							tmpTicket.status2 = tmpAction

							If tmpTicket.order_qty <= tmpTicket.part_quan Then
								chkNoNeedTiTao = True
							Else
								chkNoNeedTiTao = False
							End If
							tmpTicket = Nothing

							If Not chkNoNeedTiTao Then
								penList(oTmp.ref_no).status2 = "OSOG"
								Call outList.Add(oTmp.ref_no, penList(oTmp.ref_no))
								If sstOrder.SelectedIndex <> 0 Then panel_notifyOutstand.Show()
							Else
								If fgOO.Rows.Count = 1 Then panel_notifyOutstand.Hide()
							End If

							' The penList entry is removed in both cases, so the order sits in at
							' most one of penList and outList.
							Call penList.Remove(oTmp.ref_no)
							Call comList.Add(oTmp.order_no, oTmp)

							If oTmp.InputBy = LoginAcct Then
								Call fgOPRef()
								If fgOP.Rows.Count = 1 Then panel_notifyPend.Hide()
								Call fgODoneAdd(oTmp)
								If tmpAcct = curAcct Then
									loadAvgPrice()
									Call fgMDAVRef()
									Call fgMDEqtRef()
									Call fgMDPLRef()
								End If

								'叫出視窗 (START)


								' 系統設定桌面顯示THREAD  (START)
								If DnSound Then playSoundFile2(Application.StartupPath & "\Done.wav")
								' 系統設定桌面顯示THREAD  (END)

								If DnPopup Then

									Dim tmpDialog2 As New frmOrderDnNot
									tmpDialog2.TopMost = True
									tmpDialog2.initForm(oTmp, "-")
									BeginInvoke(New showPopUpWindowDelegate(AddressOf showPopUpWindow), New Object() {tmpDialog2})
								End If

								'叫出視窗 (END)

							Else
								If Not chkMyOdrOnly.Checked Then
									Call fgOPRef()
									If fgOP.Rows.Count = 1 Then panel_notifyPend.Hide()
									Call fgODoneAdd(oTmp)
									If tmpAcct = curAcct Then
										loadAvgPrice()
										Call fgMDAVRef()
										Call fgMDEqtRef()
										Call fgMDPLRef()
									End If
								End If

							End If

						Else '我看到別組下的單子
							' Orders held in neither list are only recorded as done, and the
							' account data is refreshed when it matches.
							Call comList.Add(oTmp.order_no, oTmp)

							If oTmp.InputBy = LoginAcct Then
								Call fgODoneAdd(oTmp)
								If tmpAcct = curAcct Then
									loadAvgPrice()
									Call fgMDAVRef()
									Call fgMDEqtRef()
									Call fgMDPLRef()
								End If

								'叫出視窗
								' 系統設定桌面顯示THREAD  (START)
								If DnSound Then playSoundFile2(Application.StartupPath & "\Done.wav")
								' 系統設定桌面顯示THREAD  (END)
								If DnPopup Then

									Dim tmpDialog3 As New frmOrderDnNot
									tmpDialog3.TopMost = True
									tmpDialog3.initForm(oTmp, "-")
									BeginInvoke(New showPopUpWindowDelegate(AddressOf showPopUpWindow), New Object() {tmpDialog3})
								End If

								'叫出視窗 (END)

							Else
								If Not chkMyOdrOnly.Checked Then
									Call fgODoneAdd(oTmp)
									If tmpAcct = curAcct Then
										loadAvgPrice()
										Call fgMDAVRef()
										Call fgMDEqtRef()
										Call fgMDPLRef()
									End If
								End If
							End If
						End If
					End If

				Catch ex As Exception
					Console.WriteLine("DNOG: " & ex.Message)
				End Try

		End Select

	End Sub

	''' <summary>
	''' f is Object, so Show is late bound. Failures are logged rather than raised to the
	''' BeginInvoke caller.
	''' </summary>
	Public Sub showPopUpWindow(ByVal f As Object)

		Try

			f.Show()

		Catch ex As Exception

			Call writeErrorLog("frmMain", "showPopUpWindow", ex, "", "", False)

		End Try

	End Sub

	Public Sub GetReqList()

		Dim tInsParts() As String
		Dim cnt1 As Integer

		Try

			' The table and requestFirstType are reset before the fetch, so an empty reply or an
			' exception leaves them empty or partly filled.
			acctReqList = New Hashtable

			' 交易要求-欄位設定-起點
			requestFirstType = ""

			Dim strReqList As Object

			strReqList = UCase(rmOATS.RequestList(LoginAcct))
			If Len(strReqList) = 0 Then Exit Sub

			' The reply holds a first type followed by name,flag pairs, and only "T" counts as
			' True. At least three elements are required.
			tInsParts = Split(strReqList, ",")
			cnt1 = UBound(tInsParts)

			' 交易要求-欄位設定-起點
			If cnt1 >= 2 Then
				requestFirstType = tInsParts(0)

				' 交易要求-欄位設定-  加入一個要求類別
				Dim cnt As Integer
				' The "/" is floating division, and the bound is converted for the Integer
				' counter. Example: "A,X,T,Y,F" gives UBound 4 and a bound of 1, so the pairs at
				' indexes 1-2 and 3-4 load X=True and Y=False.
				For cnt = 0 To cnt1 / 2 - 1
					' For a repeated name the first flag read is kept.
					If acctReqList.Contains(tInsParts(2 * cnt + 1)) Then
						' 已有該類別則不再登錄
					Else
						' 未登錄則 ADD ITEM
						If tInsParts(2 * cnt + 2) = "T" Then
							acctReqList.Add(tInsParts(2 * cnt + 1), True)
						Else
							acctReqList.Add(tInsParts(2 * cnt + 1), False)
						End If
					End If
				Next
			End If

		Catch ex As Exception

			Call writeErrorLog("modMainForm", "GetReqList", ex, "RequestList", "", True)

		End Try

	End Sub

	''' <summary>
	''' The notification requests are read afresh whenever the order feed (re)connects.
	''' </summary>
	Private Sub ResetNotifiRequest()
		' A failure inside GetReqList is logged there, and this caller sees nothing.
		GetReqList()
	End Sub

End Class

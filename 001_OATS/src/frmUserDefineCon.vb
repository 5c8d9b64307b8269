' Lets the user build one numbered set of user-defined option contract entries. The user picks an
' underlying and a month, then clicks a listed contract row. A "name / derived" entry is then
' added to the on-screen list and written directly into the shared
' userDefinedContracts(combinationID) collection. initForm fills the combos, snapshots that
' collection and draws the grid, and the combo handlers keep optList and row2obj in step with the
' combo entries and grid rows. Confirm keeps the edits, while Cancel or closing the window
' restores the snapshot, and each path reports back through whenThisFormClose.
Imports System
Imports System.Collections
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Exception
Imports System.Math
Imports System.Object
Imports System.EventArgs
Imports C1.Win.C1FlexGrid


Public Class frmUserDefineCon
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Callback invoked with ACTION_OK or ACTION_CANCEL and the combination index when the user
    ''' confirms, cancels or closes the window; nothing is reported if it is left Nothing.
    ''' </summary>
    Public whenThisFormClose As onFormConfirmationClose
    Delegate Sub onFormConfirmationClose(ByVal orderAction As Integer, ByVal combinationID As Integer)

    Protected Shared _form As frmUserDefineCon
    Public cont As clsContract

    Public stkList As ArrayList
    ''' <summary>
    ''' Month-year codes (a month key minus its leading "C") in the same order as the cboMthYr
    ''' entries after the first "all" entry, so combo index i maps to optList(i - 1).
    ''' </summary>
    Public optList As ArrayList

    ''' <summary>
    ''' Cached combo indexes; the change handlers refresh only when the new index differs. They
    ''' start at 0, so selecting index 0 during initForm raises no refresh, which is why initForm
    ''' calls cboMthYrAdd and showResult itself.
    ''' </summary>
    Private curSelectedIndex1 As Integer = 0
    Private curSelectedIndex2 As Integer = 0
    Private curSelectedIndex3 As Integer = 0
    ''' <summary>
    ''' Full contract name for each grid data row; grid row r matches row2obj(r - 1) because row 0
    ''' is the fixed header.
    ''' </summary>
    Private row2obj As New ArrayList

#Region " ÕºêôúPÓúêô "
    ''' <summary>
    ''' Returns the one shared form, creating it on first use; the Closed handler resets _form to
    ''' Nothing, so a call after closing builds a new form instead of returning the disposed one.
    ''' </summary>
    Public Shared Function getInstance() As frmUserDefineCon
        If IsNothing(_form) Then
            _form = New frmUserDefineCon
        End If
        getInstance = _form
    End Function
#End Region

    Public combinationID As Integer
    ''' <summary>
    ''' Copy of the combination's list taken in initForm, used to restore it on cancel because every
    ''' add or remove is written straight into userDefinedContracts.
    ''' </summary>
    Public preuserDefinedContracts As ArrayList
#Region " ùÕü˜eª ýíÐíª "
    Public Shared ACTION_OK As Integer = 1
    Public Shared ACTION_CANCEL As Integer = 0
    Public Sub initForm(ByRef cont As clsContract, ByRef stkList As ArrayList, ByVal optList1 As ArrayList, ByVal num As Integer)
        Try

            Me.cont = cont
            Me.stkList = stkList
            optList = New ArrayList
            Me.combinationID = num
            Me.Text = LangStr(299)

            ' & binds more loosely than +, so combinationID + 1 is computed first and the label
            ' shows a 1-based number, e.g. index 0 appears as 1.
            lblUsrDef.Text = LangStr(40) & " " & combinationID + 1

            lblCall.Text = LangStr(303)
            lblPut.Text = LangStr(304)

            lblAva.Text = LangStr(300)
            cmdConfirm.Text = LangStr(294)
            cmdCancel.Text = LangStr(305)
            cmdRM.Text = LangStr(301)
            cmdRMAll.Text = LangStr(302)

            Dim i As Integer
            i = 0

            Dim titleName As String = LangStr(298)
            ' The header text is a "|"-separated list, one piece per grid column starting at
            ' column 0.
            Dim arr() As String = titleName.Split("|")
            For i = 0 To arr.Length - 1
                Me.fgSearchList.Item(0, i) = arr(i)
            Next
            Me.fgSearchList.Styles.Fixed.TextAlign = TextAlignEnum.CenterCenter
            Me.fgSearchList.Styles.Normal.TextAlign = TextAlignEnum.CenterCenter


            ' Items are late-bound; a "*" after the option code marks entries flagged isCorpAct.
            ' cboMthYrAdd parses the option code back out of this "StockNum - OptCode - StockName"
            ' text, so the layout must stay as it is.
            For Each item As Object In stkList
                If item.isCorpAct Then
                    Me.cboCommodity.Items.Add(item.StockNum & " - " & item.OptCode & "* - " & item.StockName)
                Else
                    Me.cboCommodity.Items.Add(item.StockNum & " - " & item.OptCode & " - " & item.StockName)
                End If
            Next

            ' Order matters: the commodity must be selected before cboMthYrAdd reads it, and the
            ' month combo must be filled before showResult reads its index.
            Me.cboCommodity.SelectedIndex = 0
            Me.cboMthYrAdd()
            Me.cboMthYr.SelectedIndex = 0

            lstTradeCont.Items.Clear()

            preuserDefinedContracts = userDefinedContracts(combinationID).Clone

            For Each key As String In userDefinedContracts(combinationID)
                lstTradeCont.Items.Add(key)
            Next

            If lstTradeCont.Items.Count > 0 Then
                cmdRMAll.Enabled = True
            End If

            showResult()

        Catch ex As Exception
            writeErrorLog("frmUserDefineCon", "initForm", ex, "", "", False)
        End Try
    End Sub

	
	''' <summary>
	''' Runs on every close. sysQuit stays True only when neither button was used (e.g. the window's
	''' close box), so that path is handled as a cancel: the snapshot is restored and ACTION_CANCEL
	''' is reported. The shared instance is then cleared.
	''' </summary>
	Private Sub frmUserDefineCon_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Closed

        If sysQuit Then
            Try
                If Not IsNothing(Me.whenThisFormClose) Then
                    userDefinedContracts(combinationID).Clear()
                    userDefinedContracts(combinationID) = preuserDefinedContracts.Clone
                    Me.whenThisFormClose.Invoke(ACTION_CANCEL, combinationID)
                End If
            Catch ex As Exception
                writeErrorLog("frmUserDefineCon", "cmdCancel_Click", ex, "", "", False)
            End Try
        End If

		_form = Nothing
		Me.Dispose()
	End Sub

#End Region
	''' <summary>
	''' Rebuilds the grid from cont.getComm for the selected underlying, listing either one month or
	''' all months.
	''' </summary>
	Private Sub showResult()

		Try
			' Keeps only the fixed header row; a failure here is ignored so the rebuild still goes
			' ahead.
			Me.fgSearchList.Rows.RemoveRange(1, Me.fgSearchList.Rows.Count - 1)

			row2obj.Clear()
		Catch ex As Exception

		End Try

		Try
			Dim comm As String
            comm = stkList(cboCommodity.SelectedIndex).OptCode

            Dim curMthYr2 As String

            If cboMthYr.Items.Count = 0 Then
                Exit Sub

            Else
                ' Index 0 is the "all months" entry, represented by "A"; other indexes map to
                ' optList(index - 1).
                If cboMthYr.SelectedIndex = 0 Then
                    curMthYr2 = "A"
                Else
                    curMthYr2 = optList(cboMthYr.SelectedIndex - 1)
                End If

            End If

            Dim contType As Char = "A"

            If contType = "C" And Not curMthYr2 = "A" Then
                curMthYr2 = "C" & curMthYr2
            ElseIf contType = "P" And Not curMthYr2 = "A" Then
                curMthYr2 = "P" & Chr(Asc(curMthYr2(0)) + 12) & curMthYr2(curMthYr2.Length - 1)
            End If

			Dim rowNum As Integer = 1
			Dim tmpKeys As ICollection
			Dim tmpArr() As String
			Dim infoKey As String
            Dim infoHash As Hashtable
            Dim tmpHash1 As Hashtable
			Dim mthCompare As clsOptMthCmp

            ' Keys are three-character month keys (type letter, month code, year code), sorted
            ' with clsOptMthCmp; each value is a table of contracts keyed by strike price.
            tmpHash1 = cont.getComm(comm)
            tmpKeys = tmpHash1.Keys
            ReDim tmpArr(tmpHash1.Count - 1)
            mthCompare = New clsOptMthCmp
            tmpKeys.CopyTo(tmpArr, 0)
            Array.Sort(tmpArr, mthCompare)

            ' Redraw is suspended during the fill; the Finally block turns it back on even if the
            ' fill fails.
            Me.fgSearchList.Redraw = False

            For Each infoKey In tmpArr
                infoHash = DirectCast(tmpHash1.Item(infoKey), Hashtable)

                ' For a specific month only the key "C" & month-year matches; for "A" every key
                ' starting with "C" is listed. Strikes within a key are listed in ascending order.
                If Not curMthYr2 = "A" Then
                    If infoKey = "C" & curMthYr2 Then

                        Dim strikeKeys As ICollection
                        Dim strikeArr() As Double
                        strikeKeys = infoHash.Keys
                        ReDim strikeArr(infoHash.Count - 1)
                        strikeKeys.CopyTo(strikeArr, 0)
                        Array.Sort(strikeArr)

                        For Each curStrike As Double In strikeArr
                            Me.fgSearchList.Rows.Add()
                            ' Column 0 shows the name without its last two characters. Column 1
                            ' formats the strike with "#,##0.00#", e.g. 1234.5 as "1,234.50" and
                            ' 12.125 as "12.125", then adds month and year from key characters 1
                            ' and 2. The full name goes to row2obj at the matching position.
                            fgSearchList.Item(rowNum, 0) = infoHash.Item(curStrike).Name.Substring(0, (infoHash.Item(curStrike).Name.length - 2))
                            fgSearchList(rowNum, 1) = stkList(cboCommodity.SelectedIndex).StockName & " " & Format(curStrike, "#,##0.00#") & " " & LangStr(21 + getMonthIndexFromCode(infoKey(1))) & " " & getYearFromTMY(infoKey(2))
                            row2obj.Add(infoHash.Item(curStrike).Name)
                            rowNum += 1
                        Next
                    End If
                Else
                    If curMthYr2 = "A" Then
                        If infoKey(0) = "C" Then

                            Dim strikeKeys As ICollection
                            Dim strikeArr() As Double
                            strikeKeys = infoHash.Keys
                            ReDim strikeArr(infoHash.Count - 1)
                            strikeKeys.CopyTo(strikeArr, 0)
                            Array.Sort(strikeArr)

                            For Each curStrike As Double In strikeArr
                                Me.fgSearchList.Rows.Add()
                                fgSearchList.Item(rowNum, 0) = infoHash.Item(curStrike).Name.Substring(0, (infoHash.Item(curStrike).Name.length - 2))
                                fgSearchList(rowNum, 1) = stkList(cboCommodity.SelectedIndex).StockName & " " & Format(curStrike, "#,##0.00#") & " " & LangStr(21 + getMonthIndexFromCode(infoKey(1))) & " " & getYearFromTMY(infoKey(2))
                                row2obj.Add(infoHash.Item(curStrike).Name)
                                rowNum += 1
                            Next
                        End If
                    End If
                End If
            Next

            Me.fgSearchList.Redraw = True


        Catch ex As Exception
            writeErrorLog("frmUserDefineCon", "showResult", ex, "", "", False)
        Finally
            Me.fgSearchList.Redraw = True
        End Try
	End Sub

#Region " Ðíà ê¿ùÕü˜eª ýííª "
    Public sysQuit As Boolean = True
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            ' Clearing sysQuit stops the Closed handler from repeating the restore and the
            ' callback.
            sysQuit = False
            If Not IsNothing(Me.whenThisFormClose) Then
                ' The edits were applied live, so the current list is emptied and replaced by a
                ' fresh copy of the snapshot, leaving the snapshot itself unchanged.
                userDefinedContracts(combinationID).Clear()
                userDefinedContracts(combinationID) = preuserDefinedContracts.Clone
                Me.whenThisFormClose.Invoke(ACTION_CANCEL, combinationID)
            End If
        Catch ex As Exception
            writeErrorLog("frmUserDefineCon", "cmdCancel_Click", ex, "", "", False)
        Finally
            Me.Close()
        End Try
    End Sub
	Private Sub cmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click
		Try
            ' Edits are already in userDefinedContracts, so confirming only reports ACTION_OK.
            sysQuit = False

            If Not IsNothing(Me.whenThisFormClose) Then
				Me.whenThisFormClose.Invoke(ACTION_OK, combinationID)
			End If

		Catch ex As Exception
			writeErrorLog("frmUserDefineCon", "cmdConfirm_Click", ex, "", "", False)
		Finally
			Me.Close()
		End Try
	End Sub


	''' <summary>
	''' Builds the entry "name / derived", where derived is the name with its second-last character
	''' raised by 12 character codes. For example, a name ending "A4" gives one ending "M4" (65 + 12
	''' = 77).
	''' </summary>
	Private Sub fgSearchList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgSearchList.Click
        Dim showStr As String
        Try
            Dim fg As C1.Win.C1FlexGrid.C1FlexGrid = sender

            ' Clicks on the header row or outside the data rows are ignored.
            If (fg.RowSel < fg.Rows.Fixed) OrElse (fg.RowSel >= fg.Rows.Count) Then Exit Sub

            Dim callFactor As String
            Dim tmp As Object
            tmp = Asc(row2obj.Item(fg.RowSel - 1).chars(row2obj.Item(fg.RowSel - 1).Length - 2))

            callFactor = Chr(tmp + 12)

            Dim postFix As String = row2obj.Item(fg.RowSel - 1).Chars(row2obj.Item(fg.RowSel - 1).Length - 1)

            showStr = row2obj.Item(fg.RowSel - 1)

            Dim strMthYr As String = row2obj.Item(fg.RowSel - 1).substring(0, row2obj.Item(fg.RowSel - 1).Length - 2) + callFactor + postFix

            ' The check runs before adding with Count <= 30, so the list can reach 31 entries.
            ' Once the count is above 30 the limit message (374) is shown even for a duplicate,
            ' and otherwise the duplicate message (306) is shown.
            If Not lstTradeCont.Items.Contains(showStr & " / " & strMthYr) AndAlso lstTradeCont.Items.Count <= 30 Then
                lstTradeCont.Items.Add(showStr & " / " & strMthYr)
                userDefinedContracts(combinationID).Add(showStr & " / " & strMthYr)
                cmdRMAll.Enabled = True
            ElseIf lstTradeCont.Items.Count > 30 Then
                MsgBox(LangStr(374))
            Else
                MsgBox(LangStr(306))

            End If


        Catch ex As Exception
            writeErrorLog("frmUserDefineCon", "fgSearchList_Click", ex, "", "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Refills cboMthYr and optList with the distinct months available for the selected underlying,
    ''' ordered by clsOptMthCmp, after a leading "all months" entry.
    ''' </summary>
    Private Sub cboMthYrAdd()
        Dim tmp As Integer
        Dim tmpOpt As String
        Dim tmpHash As New Hashtable
        Dim i As Integer = 0
        Dim tmpKey As Integer
        Dim mthHash As New Hashtable
        Dim tmpAL As New ArrayList

        Dim mthStr As String

        Try
            tmpOpt = cboCommodity.Items(cboCommodity.SelectedIndex)
            optList.Clear()
            cboMthYr.Items.Clear()
        Catch ex As Exception
            writeErrorLog("frmUserDefineCon", "cboMthYrAdd", ex, "", "", False)
            Exit Sub
        End Try

        Try
            ' The option code is the three characters starting two places after the first "-"; for
            ' "123 - ABC - Name" IndexOf gives 4 and Substring(6, 3) gives "ABC".
            tmp = tmpOpt.IndexOf("-")
            If tmp + 2 > tmpOpt.Length Then Exit Sub
            tmpOpt = tmpOpt.Substring(tmp + 2, 3)
            ' If the code has no table, the method exits with the month combo already cleared.
            tmpHash = tradeContracts.getComm(tmpOpt)
            If IsNothing(tmpHash) Then
                Exit Sub
            End If

            Dim keys As ICollection = tmpHash.Keys
            Dim keyArr(tmpHash.Count - 1) As String
            Dim tmpStr As String

            keys.CopyTo(keyArr, 0)
            Array.Sort(keyArr)

            For Each tmpStr In keyArr
                mthStr = tmpStr
                ' Only keys starting with "C" count, and each month-year part is kept once even if
                ' several keys share it.
                If mthStr(0) = "C" Then
                    If Not optList.Contains(mthStr.Substring(1)) Then
                        optList.Add(mthStr.Substring(1))
                    End If
                End If
            Next

            For i = 0 To optList.Count - 1
                ' Each month is ranked by its compare factor, and mthHash maps the factor back to
                ' the code. Factors must be distinct, because Hashtable.Add throws on a repeated
                ' key, which the Catch only logs.
                tmpKey = New clsOptMthCmp().getMthCompareFactor("C" & optList(i))
                mthHash.Add(tmpKey, optList(i))
                tmpAL.Add(tmpKey)
            Next

            tmpAL.Sort()
            optList.Clear()


            ' This "all months" entry comes first, which keeps combo index i aligned with
            ' optList(i - 1) as showResult expects.
            cboMthYr.Items.Add(LangStr(280))


            For i = 0 To tmpAL.Count - 1
                tmpStr = mthHash(tmpAL(i))
                optList.Add(tmpStr)
                cboMthYr.Items.Add(LangStr(21 + getMonthIndexFromCode(tmpStr(0))) & " " & getYearFromTMY(tmpStr(1)))
            Next

            If cboMthYr.Items.Count > 0 Then
                cboMthYr.SelectedIndex = 0
            End If
        Catch ex As Exception
            writeErrorLog("frmUserDefineCon", "cboMthYrAdd", ex, "", "", False)
        End Try

    End Sub

    ''' <summary>
    ''' When a commodity change resets this combo to 0 from another index, this handler redraws the
    ''' grid as well.
    ''' </summary>
    Private Sub cboMthYr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMthYr.SelectedIndexChanged

        If cboMthYr.Items.Count = 0 Then
            Exit Sub
        End If

        If Not (cboMthYr.SelectedIndex = Me.curSelectedIndex1) Then
            Me.curSelectedIndex1 = cboMthYr.SelectedIndex
            showResult()
        End If
    End Sub

    ''' <summary>
    ''' The month combo is refilled before the redraw because showResult reads optList and the month
    ''' selection.
    ''' </summary>
    Private Sub cboCommodity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCommodity.SelectedIndexChanged
        If Not (cboCommodity.SelectedIndex = Me.curSelectedIndex3) Then

            Me.curSelectedIndex3 = cboCommodity.SelectedIndex
            cboMthYrAdd()
            showResult()
        End If
    End Sub

	''' <summary>
	''' The Remove button becomes available only once a list item is selected.
	''' </summary>
	Private Sub lstTradeCont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTradeCont.Click
		If Me.lstTradeCont.SelectedIndex <> -1 Then
			cmdRM.Enabled = True
		End If
	End Sub

	Private Sub cmdRM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRM.Click
		Try
			If Me.lstTradeCont.SelectedIndex <> -1 Then
				Dim itemToBeDeleted As String = Me.lstTradeCont.Items(lstTradeCont.SelectedIndex)
				' The matching (trimmed) string is removed from the shared collection as well as
				' from the list box, so both stay in step. Remove is disabled again until a new
				' selection is made.
				userDefinedContracts(combinationID).Remove(Trim(itemToBeDeleted))

				Me.lstTradeCont.Items.RemoveAt(lstTradeCont.SelectedIndex)

				If lstTradeCont.Items.Count = 0 Then
					Me.cmdRMAll.Enabled = False
				End If

				cmdRM.Enabled = False
			End If
		Catch ex As Exception
			writeErrorLog("frmUserDefineCon", "cmdRM_Click", ex, "", "", False)
		End Try
	End Sub
	
	
	Private Sub cmdRMAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRMAll.Click
		' Count converts to Boolean, so any nonzero count runs the block.
		If Me.lstTradeCont.Items.Count Then
			Me.lstTradeCont.Items.Clear()

			userDefinedContracts(combinationID).Clear()

			Me.cmdRM.Enabled = False
			Me.cmdRMAll.Enabled = False
		End If
    End Sub


''' <summary>
''' Places the form 30 pixels right of and below the inside of the owner's client area. With 4-pixel
''' borders and a 30-pixel owner title bar, Left = owner.Left + 38 and Top = owner.Top + 64. Without
''' an Owner the exception is swallowed and the default position is kept.
''' </summary>
Private Sub frmUserDefineCon_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
        Dim xWidth As Integer = (Me.Width - Me.ClientSize.Width) / 2
        Dim yHeight As Integer = Me.Height - Me.ClientSize.Height - 2 * xWidth

        Dim xLeft As Integer = (Me.Owner.Width - Me.Owner.ClientSize.Width) / 2
        Dim yTop As Integer = Me.Owner.Height - Me.Owner.ClientSize.Height - 2 * xLeft

        Me.Left = 30 + Me.Owner.Left + xLeft + xWidth
        Me.Top = 30 + Me.Owner.Top + yTop + xWidth

    Catch ex As Exception
    End Try

End Sub
#End Region

End Class

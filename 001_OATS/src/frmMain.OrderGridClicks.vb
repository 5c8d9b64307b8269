' Handles clicks on frmMain's order grids and the advisory panel controls. cmdOFunc acts on the
' tab selected in sstOrder: tabs 0 and 1 cancel the unfilled quantity of the row selected in fgOO
' or fgOP through rmOATS.ReduceOrder, and tab 2 calls approveOrder. The left-button MouseDown
' handlers on fgOO, fgONMA and fgOP move RowSel to the row under the pointer, so both the grid
' Click handlers and cmdOFunc read the row just clicked. fgODone keeps its own selection and
' records the last pressed button in a field that its Click and DoubleClick both read.
' stockDisplay checks the advisory account and then refreshes three grids, including fgInputLog,
' which is rebuilt from a delimited string returned by rmOATS.
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The button is disabled for the whole handler and re-enabled in Finally, which also runs on
    ''' the Exit Sub paths, so a second click cannot start a second cancel while one is running.
    ''' </summary>
    Private Sub cmdOFunc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOFunc.Click
        Dim OrderNo As String
        Dim OrderQty As Int32

        Try
            cmdOFunc.Enabled = False

            ' Any open frmCOrder instance is closed before the tab action runs.
            If frmCOrder.isFormCreated Then
                Dim TempForm As frmCOrder
                TempForm = frmCOrder.getInstance
                TempForm.Close()
            End If

            ' On tabs 0 and 1, the RowSel range check guards the Rows indexing below. With no data
            ' row selected, the user gets a message and nothing is sent.
            If sstOrder.SelectedIndex = 0 Then '<==Cancel pending order
                Try
                    ''cancel order
                    If Me.fgOO.RowSel < Me.fgOO.Rows.Fixed OrElse Me.fgOO.RowSel >= Me.fgOO.Rows.Count Then
                        MsgBox("Please select an order to cancel first", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If

                    ' Column 10 holds the order number, which is the key into outList. An order
                    ' missing from outList is skipped without a message.
                    OrderNo = CType(Me.fgOO.Rows(Me.fgOO.RowSel)(10), String) ''Order_no
                    If outList.ContainsKey(OrderNo) Then
                        ' Only the unfilled part is reduced. For example, order_qty 10 with
                        ' part_quan 3 gives a reduction of 7.
                        OrderQty = CType(outList.Item(OrderNo).order_qty - outList.Item(OrderNo).part_quan, Int32)

                        ' The order number text is converted to Int64, so non-numeric text throws
                        ' and is logged by the Catch below. A False result from ReduceOrder shows
                        ' LangStr(54).
                        If rmOATS.ReduceOrder(CType(OrderNo, Int64), OrderQty, LoginAcct) = False Then
                            MsgBox(LangStr(54), MsgBoxStyle.Exclamation)
                        End If

                    End If

                Catch ex As Exception
                    ' The log detail carries the quantity, which is still 0 when the failure
                    ' happened before it was computed.
                    writeErrorLog("frmCOrder", "cmdWdrw_Click", ex, "CancelOO:" & CStr(OrderQty))

                End Try

            ElseIf sstOrder.SelectedIndex = 1 Then '<===cancel extra order
                Try
                    ''cancel order
                    If Me.fgOP.RowSel < Me.fgOP.Rows.Fixed OrElse Me.fgOP.RowSel >= Me.fgOP.Rows.Count Then
                        MsgBox("Please select an order to cancel first", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If
                    ' The same cancel flow as tab 0, but it reads fgOP and looks the order up in
                    ' penList.
                    OrderNo = CType(Me.fgOP.Rows(Me.fgOP.RowSel)(10), String)
                    If penList.ContainsKey(OrderNo) Then
                        OrderQty = CType(penList.Item(OrderNo).order_qty - penList.Item(OrderNo).part_quan, Int32)

                        If rmOATS.ReduceOrder(CType(OrderNo, Int64), OrderQty, LoginAcct) = False Then
                            MsgBox(LangStr(54), MsgBoxStyle.Exclamation)
                        End If

                    End If

                Catch ex As Exception
                    writeErrorLog("frmCOrder", "cmdWdrw_Click", ex, "CancelOP:" & CStr(OrderQty))

                End Try
            ElseIf sstOrder.SelectedIndex = 2 Then '<====Comfirm
                ''approve order
                approveOrder()
            End If

        Catch ex As Exception
            ' Catches failures outside the two inner Try blocks, such as closing frmCOrder or
            ' approveOrder.
            writeErrorLog("frmMain", "cmdOFunc_Click", ex)
        Finally
            cmdOFunc.Enabled = True
        End Try
    End Sub

#Region "fgOO"

    ''' <summary>
    ''' The bounds check uses MouseRow, but the code reads RowSel. fgOO_MouseDown has already set
    ''' RowSel to MouseRow on a left press, so the two normally match. If showContract returns
    ''' False, both ID boxes show ViewingOption instead of the contract code from column 0. The
    ''' order-entry fields are then reset to price 0 and quantity DefQty.
    ''' </summary>
    Private Sub fgOO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fgOO.Click
        Dim SelectedGrid As C1FlexGrid
        SelectedGrid = CType(sender, C1FlexGrid)

        If SelectedGrid.MouseRow < SelectedGrid.Rows.Fixed Then Exit Sub
        ' A press on a header row, or outside the data rows, ends the handler without touching the
        ' entry fields.
        If SelectedGrid.MouseRow > (SelectedGrid.Rows.Count - 1) Then Exit Sub
        Dim op_code As String
        op_code = CType(SelectedGrid.Rows(SelectedGrid.RowSel)(0), String)
        If Not showContract(op_code) Then
            txt5BAID.Text = ViewingOption
            txtEOID.Text = ViewingOption
        Else
            txt5BAID.Text = op_code
            txtEOID.Text = op_code
        End If

        txtEOPrice.Text = "0"
        txtEOQty.Text = CStr(DefQty)
        SetOpenCloseEmpty()
        chkCvPut.Checked = False
        chkAdvisory.Checked = False
    End Sub

#End Region



#Region "fgODone"

    ''' <summary>
    ''' Set on every fgODone press and kept until the next press. Both fgODone_Click and
    ''' fgODone_DoubleClick read it.
    ''' </summary>
    Private fgODoneRightPress As Boolean

    Private Sub fgODone_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fgODone.MouseDown
        fgODoneRightPress = (e.Button = Windows.Forms.MouseButtons.Right)
    End Sub

    ''' <summary>
    ''' This grid has no handler that moves RowSel, so the bounds are checked on RowSel itself
    ''' rather than on MouseRow.
    ''' </summary>
    Private Sub fgODone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fgODone.Click
        Dim SelectedGrid As C1FlexGrid
        SelectedGrid = CType(sender, C1FlexGrid)

        If SelectedGrid.RowSel < SelectedGrid.Rows.Fixed Then Exit Sub
        If SelectedGrid.RowSel >= SelectedGrid.Rows.Count Then Exit Sub
        ' Right clicks are ignored. This grid's MouseDown handler only records the button, so
        ' RowSel is whatever the grid itself selected.
        If fgODoneRightPress Then Exit Sub

        Dim op_code As String
        op_code = CType(SelectedGrid.Rows(SelectedGrid.RowSel)(0), String)
        ' Column 6 holds the row's account. It is copied into the account filter box as well as
        ' used below to look up a phone number.
        txtFilterAC.Text = CType(SelectedGrid.Rows(SelectedGrid.RowSel)(6), String)

        If Not showContract(op_code) Then
            txt5BAID.Text = ViewingOption
            txtEOID.Text = ViewingOption
        Else
            txt5BAID.Text = op_code
            txtEOID.Text = op_code
        End If
        
        txtEOPrice.Text = "0"
        txtEOQty.Text = CStr(DefQty)
        SetOpenCloseEmpty()
        chkCvPut.Checked = False
        chkAdvisory.Checked = False
    End Sub

    ''' <summary>
    ''' When EnableSMS is on, opens a frmOrderDnNot popup for the double-clicked row. The row's
    ''' status must not be LangStr(77) or LangStr(78), and its order must appear in comList with
    ''' status2 "DNOG".
    ''' </summary>
    Private Sub fgODone_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgODone.DoubleClick
        Dim SelectedGrid As C1FlexGrid
        SelectedGrid = CType(sender, C1FlexGrid)

        If SelectedGrid.RowSel < SelectedGrid.Rows.Fixed Then Exit Sub
        If SelectedGrid.RowSel >= SelectedGrid.Rows.Count Then Exit Sub

        ''no_add_popup_notify   ''avoid too much popups
        If fgODoneRightPress Then Exit Sub

        Dim status As String = CType(SelectedGrid.Rows(SelectedGrid.RowSel)(8), String)
        Dim u_ac As String = ""

        Dim button_enabled As Boolean = True
        ' Rows with either of these two status texts get no popup.
        If status = LangStr(77) OrElse status = LangStr(78) Then
            button_enabled = False
        End If

        Try
            If EnableSMS Then
                If button_enabled Then ''*button not enabled(hidden)
                    Dim f As frmOrderDnNot = New frmOrderDnNot
                    Dim tel As String = "-"
                    u_ac = ""
                    f.TopMost = True

                    ' A row with an empty account ends the handler before any lookup.
                    u_ac = CType(SelectedGrid.Rows(SelectedGrid.RowSel)(6), String)
                    If u_ac = "" Then Exit Sub

                    ''Get phone number
                    Try
                        ' Any failure in the account lookup gives "-", and an empty telephone
                        ' becomes "-" as well. The popup therefore always receives some text.
                        tel = CType(uAcctCollection.Item(u_ac).telephone, String)
                    Catch ex As Exception
                        tel = "-"
                    End Try

                    If tel = "" Then tel = "-"

                    Dim co As clsOrder
                    Dim found As clsOrder = Nothing
                    ' Linear scan of comList that stops at the first order whose order_no equals
                    ' column 14 of the row and whose status2 is "DNOG". In this grid the order
                    ' number is in column 14, not column 10 as in fgOO and fgOP. If nothing
                    ' matches, the popup is not shown.
                    Dim comDic As IDictionaryEnumerator = comList.GetEnumerator()
                    If Not IsNothing(comDic) Then
                        While comDic.MoveNext()
                            co = CType(comDic.Value, clsOrder)
                            With co
                                If .order_no = SelectedGrid(SelectedGrid.RowSel, 14) AndAlso .status2 = "DNOG" Then
                                    found = co
                                    Exit While
                                End If
                            End With
                        End While
                    End If

                    If found Is Nothing Then Exit Sub
                    f.initForm(found, tel)

                    ' BeginInvoke queues showPopUpWindow on the UI thread to run after the
                    ' double-click handling returns, rather than inside it.
                    Me.BeginInvoke(New showPopUpWindowDelegate(AddressOf showPopUpWindow), f)
                End If
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "fgODone_DoubleClick", ex)
        End Try


    End Sub


#End Region

#Region "fgOP"
    ''' <summary>
    ''' The same row-to-entry-form flow as fgOO_Click, applied to fgOP. fgOP_MouseDown keeps RowSel
    ''' in step with MouseRow.
    ''' </summary>
    Private Sub fgOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fgOP.Click
        Dim SelectedGrid As C1FlexGrid
        SelectedGrid = CType(sender, C1FlexGrid)

        If SelectedGrid.MouseRow < SelectedGrid.Rows.Fixed Then Exit Sub
        If SelectedGrid.MouseRow > (SelectedGrid.Rows.Count - 1) Then Exit Sub

        Dim op_code As String
        op_code = CType(SelectedGrid.Rows(SelectedGrid.RowSel)(0), String)
        If Not showContract(op_code) Then
            txt5BAID.Text = ViewingOption
            txtEOID.Text = ViewingOption
        Else
            txt5BAID.Text = op_code
            txtEOID.Text = op_code
        End If

        txtEOPrice.Text = "0"
        txtEOQty.Text = CStr(DefQty)
        SetOpenCloseEmpty()
        chkCvPut.Checked = False
        chkAdvisory.Checked = False
    End Sub

    ''' <summary>
    ''' The same flow again for fgONMA. Its MouseDown handler also moves RowSel on left presses.
    ''' </summary>
    Private Sub fgONMA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fgONMA.Click
        Dim SelectedGrid As C1FlexGrid
        SelectedGrid = CType(sender, C1FlexGrid)

        If SelectedGrid.MouseRow < SelectedGrid.Rows.Fixed Then Exit Sub
        If SelectedGrid.MouseRow > (SelectedGrid.Rows.Count - 1) Then Exit Sub

        Dim op_code As String
        op_code = CType(SelectedGrid.Rows(SelectedGrid.RowSel)(0), String)
        If Not showContract(op_code) Then
            txt5BAID.Text = ViewingOption
            txtEOID.Text = ViewingOption
        Else
            txt5BAID.Text = op_code
            txtEOID.Text = op_code
        End If

        txtEOPrice.Text = "0"
        txtEOQty.Text = CStr(DefQty)
        SetOpenCloseEmpty()
        chkCvPut.Checked = False
        chkAdvisory.Checked = False
    End Sub
#End Region

#Region "MA/OO/OP MouseDown"

    ''' <summary>
    ''' A left press focuses the grid and selects the row under the pointer. The following Click,
    ''' and the cancel button, then act on that row. Other buttons leave the selection as it was.
    ''' </summary>
    Private Sub fgOO_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fgOO.MouseDown
        Try
            Dim SelectedGrid As C1FlexGrid
            SelectedGrid = CType(sender, C1FlexGrid)
            If e.Button = Windows.Forms.MouseButtons.Left Then
                SelectedGrid.Focus()
                SelectedGrid.RowSel = SelectedGrid.MouseRow
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "fgOO_MouseDown", ex)
        End Try
    End Sub

    ''' <summary>
    ''' The same left-press selection as fgOO_MouseDown, applied to fgONMA.
    ''' </summary>
    Private Sub fgONMA_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fgONMA.MouseDown
        Try
            Dim SelectedGrid As C1FlexGrid
            SelectedGrid = CType(sender, C1FlexGrid)
            If e.Button = Windows.Forms.MouseButtons.Left Then
                SelectedGrid.Focus()
                SelectedGrid.RowSel = SelectedGrid.MouseRow
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "fgONMA_MouseDwon", ex)
        End Try
    End Sub

    ''' <summary>
    ''' The same left-press selection as fgOO_MouseDown, applied to fgOP.
    ''' </summary>
    Private Sub fgOP_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fgOP.MouseDown
        Try
            Dim SelectedGrid As C1FlexGrid
            SelectedGrid = CType(sender, C1FlexGrid)
            If e.Button = Windows.Forms.MouseButtons.Left Then
                SelectedGrid.Focus()
                SelectedGrid.RowSel = SelectedGrid.MouseRow
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "fgOP_MouseDown", ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' showMsg only controls the message boxes, so the focus moves to cboAdvAcct on failure either
    ''' way. An empty account shows LangStr(13). An account not in acctList shows LangStr(14) and
    ''' selects the text for retyping. A known account fills the name label, copies the account into
    ''' the three option-account boxes, refreshes the three grids and stamps the update time.
    ''' </summary>
    Private Sub stockDisplay(ByVal showMsg As Boolean)
        If cboAdvAcct.Text.Length = 0 Then
            If showMsg Then
                MsgBox(LangStr(13), MsgBoxStyle.Exclamation)
            End If
            cboAdvAcct.Focus()
            Exit Sub
        End If

        If acctList.ContainsKey(cboAdvAcct.Text) Then
            lblAdvName.Text = acctList.Item(cboAdvAcct.Text).Name
            Me.txtAdvOptionAC1.Text = cboAdvAcct.Text
            Me.txtAdvOptionAC2.Text = cboAdvAcct.Text
            Me.txtAdvOptionAC3.Text = cboAdvAcct.Text
        Else
            If showMsg Then
                MsgBox(LangStr(14), MsgBoxStyle.Exclamation)
            End If

            With cboAdvAcct
                .Focus()
                .SelectAll()
            End With
            Exit Sub
        End If

        fgStkRef()
        fgMiniPositionsRef()
        fgInputLogRef()
        lblAdvUpTime.Text = Now
    End Sub

    ''' <summary>
    ''' Runs stockDisplay with messages, then checks cboEOAcct in upper case against acctList. If
    ''' the account is unknown, both the box and its name label are cleared.
    ''' </summary>
    Private Sub cmdAdvDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvDisplay.Click
        stockDisplay(True)

        If Not acctList.ContainsKey(UCase(Me.cboEOAcct.Text)) Then
            Me.cboEOAcct.Text = ""
            Me.lblAcctName2.Text = ""

        Else
            Dim strStatus As Object = acctList.Item(UCase(Me.cboEOAcct.Text)).Status ''account status
            ' Status "S" or "F" is shown in parentheses before the name, for example "(S)"
            ' followed by the name. Any other status shows the name alone. Object.Equals is used
            ' because Status is read as Object.
            Me.lblAcctName2.Text = IIf((Object.Equals(strStatus, "S") OrElse Object.Equals(strStatus, "F")), "(" & strStatus & ")", String.Empty) & acctList.Item(UCase(Me.cboEOAcct.Text)).Name

        End If

    End Sub

    ''' <summary>
    ''' Enables the group 1 advisory controls and disables group 2. Neither radio handler reads
    ''' Checked, so each one runs the same way whether its button was checked or unchecked.
    ''' </summary>
    Private Sub rAdvBtn1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rAdvBtn1.CheckedChanged
        Me.lblAdvFrom1.Enabled = True
        Me.lblAdvTo1.Enabled = True
        Me.lblAdvStock1.Enabled = True
        Me.txtAdvStockAC1.Enabled = True
        Me.lblAdvOption1.Enabled = True
        Me.txtAdvOptionAC1.Enabled = True
        Me.lblStock1.Enabled = True
        Me.cboAdvStock1.Enabled = True
        Me.lblAdvQty1.Enabled = True
        Me.txtAdvQty1.Enabled = True
        Me.vsudAdvQty1.Enabled = True
        ''----------disable group 2
        Me.lblAdvFrom2.Enabled = False
        Me.lblAdvTo2.Enabled = False
        Me.lblAdvStock2.Enabled = False
        Me.txtAdvStockAC2.Enabled = False
        Me.lblAdvOption2.Enabled = False
        Me.txtAdvOptionAC2.Enabled = False
        Me.lblStock2.Enabled = False
        Me.cboAdvStock2.Enabled = False
        Me.lblAdvQty2.Enabled = False
        Me.txtAdvQty2.Enabled = False
        Me.vsudAdvQty2.Enabled = False
        Me.cmdAdvSubmit1.Enabled = True
    End Sub

    ''' <summary>
    ''' The mirror of rAdvBtn1_CheckedChanged. It disables group 1 and enables group 2, and it also
    ''' leaves cmdAdvSubmit1 enabled.
    ''' </summary>
    Private Sub rAdvBtn2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rAdvBtn2.CheckedChanged
        ''-----------disable group 1
        Me.lblAdvFrom1.Enabled = False
        Me.lblAdvTo1.Enabled = False
        Me.lblAdvStock1.Enabled = False
        Me.txtAdvStockAC1.Enabled = False
        Me.lblAdvOption1.Enabled = False
        Me.txtAdvOptionAC1.Enabled = False
        Me.lblStock1.Enabled = False
        Me.cboAdvStock1.Enabled = False
        Me.lblAdvQty1.Enabled = False
        Me.txtAdvQty1.Enabled = False
        Me.vsudAdvQty1.Enabled = False
        '' enable group2
        Me.lblAdvFrom2.Enabled = True
        Me.lblAdvTo2.Enabled = True
        Me.lblAdvStock2.Enabled = True
        Me.txtAdvStockAC2.Enabled = True
        Me.lblAdvOption2.Enabled = True
        Me.txtAdvOptionAC2.Enabled = True
        Me.lblStock2.Enabled = True
        Me.cboAdvStock2.Enabled = True
        Me.lblAdvQty2.Enabled = True
        Me.txtAdvQty2.Enabled = True
        Me.vsudAdvQty2.Enabled = True
        Me.cmdAdvSubmit1.Enabled = True
    End Sub

    ''refresh fgInputLog
    Private Sub fgInputLogRef()
        Dim r As Row
        Dim lgLine() As String
        Dim strInputLog As String
        Dim i As Integer
        Dim lgRec() As String  '0:order_no, 1~11: fix 11 items
        ' Repainting is suspended while rows are added. Finally turns it back on, including on the
        ' early Exit Sub paths.
        fgInputLog.Redraw = False
        Try
            ''remove all the rows
            If fgInputLog.Rows.Count > 1 Then
                ' Removes every row from index 1 on, keeping row 0.
                fgInputLog.Rows.RemoveRange(1, (fgInputLog.Rows.Count - 1))
            End If

            ' A checked filter with an empty account leaves the grid empty instead of fetching all
            ' logs.
            If chkAdvFilterAC.Checked AndAlso (txtAdvFilterAC.Text = "") Then Exit Sub
            ''---------if chk is checked, add filter , else show all records of a-1 account
            If chkAdvFilterAC.Checked Then
                strInputLog = rmOATS.GetTransferLogWithDate(txtAdvFilterAC.Text)
            Else
                strInputLog = rmOATS.GetAllTransferLogWithDate(LoginAcct)

            End If

            If strInputLog.Length = 0 Then Exit Sub

            lgLine = Split(strInputLog, "~%~")

            For i = 0 To lgLine.Length - 1
                ''Parse the stock position data line by line
                lgRec = Split(lgLine(i), "~:~")
                ' With chkAdvInput checked, only records whose OP account in field 8 equals
                ' LoginAcct are shown.
                If chkAdvInput.Checked AndAlso (LoginAcct <> lgRec(8)) Then Continue For

                r = fgInputLog.Rows.Add

                r.Item(0) = lgRec(1)  ''account

                If acctList.Contains(lgRec(1)) Then
                    r.Item(1) = acctList.Item(lgRec(1)).Name
                Else
                    r.Item(1) = "-"
                End If

                r.Item(2) = lgRec(5)  ''product

                Try
                    ' The quantity gets thousands separators, so "12345" becomes "12,345". Text
                    ' that cannot be parsed leaves the cell blank without an error.
                    r.Item(3) = Format(CDbl(lgRec(6)), "#,##0")  ''quantity

                Catch ex As Exception

                End Try
                ' The type code selects both the label and the row style. "DN" reuses COLOR_MA,
                ' and unknown codes get the "OP" label with no style.
                Select Case lgRec(7)
                    Case "OP"
                        r.Item(4) = LangStr(339)
                        r.Style = fgInputLog.Styles("COLOR_OP")
                    Case "MA"
                        r.Item(4) = LangStr(340)
                        r.Style = fgInputLog.Styles("COLOR_MA")
                    Case "WD"
                        r.Item(4) = LangStr(341)
                        r.Style = fgInputLog.Styles("COLOR_WD")
                    Case "RJ"
                        r.Item(4) = LangStr(342)
                        r.Style = fgInputLog.Styles("COLOR_RJ")
                    Case "DN"
                        r.Item(4) = LangStr(395)
                        r.Style = fgInputLog.Styles("COLOR_MA")
                    Case Else
                        r.Item(4) = LangStr(339)
                End Select

                ' "0" and "1" map to their own labels, and any other value gets LangStr(321).
                If lgRec(2) = "0" Then
                    r.Item(5) = LangStr(473)
                ElseIf lgRec(2) = "1" Then
                    r.Item(5) = LangStr(474)
                Else
                    r.Item(5) = LangStr(321)
                End If

                r.Item(6) = lgRec(3)  ''price
                r.Item(7) = lgRec(4)  ''status
                r.Item(8) = lgRec(8)  ''OP-AC
                r.Item(9) = lgRec(9)  ''exchange
                r.Item(10) = lgRec(10)  ''create_time
                ' The order number is stored as Long so that the sort in Finally compares numbers;
                ' for example, 100 sorts above 99. Non-numeric text throws here.
                r.Item(11) = CLng(lgRec(0))
                r.Item(12) = lgRec(11)  ''SL-AC

            Next
            fgInputLog.Redraw = True
        Catch ex As Exception
            writeErrorLog("frmMain", "fgInputLogRef", ex, "remove")
        Finally
            If Me.fgInputLog.Rows.Count > 1 Then
                ' Sorts by column 11 only, largest order number first. It runs in Finally, so a
                ' partly loaded grid is sorted too.
                Me.fgInputLog.Sort(SortFlags.Descending, 11, 11)
            End If
            fgInputLog.Redraw = True
        End Try

    End Sub


End Class

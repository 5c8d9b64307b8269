' Handles the order-entry panel of the main form. Typing in the account box resolves an alias and
' shows the account's name and status, and the spin controls and key filters keep the quantity and
' price boxes numeric. The order grids are coloured by the side or status of the order held in a
' keyed collection, and clicking a price grid copies a price into txtEOPrice and the viewed series
' into txtEOID. Other buttons open the dividend-date, user-defined combination and print forms,
' some starting ExtendSession or RecoverAllOrder in the background. txtEOPrice, txtEOQty and
' txtEOID are shared by most handlers, and the account text is copied to the other panels' account
' boxes.
Imports System.Math
Imports PMPDiamond
Imports System.Web.Mail
Imports System.Net.Mail


Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient


Imports System.Data.OleDb


Imports C1.Win.C1FlexGrid
Imports Pabo.Excel
Imports System.Web.HttpUtility
Imports PMPClientAPILib


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "acct combobox key handle"

    ''' <summary>
    ''' Enter resolves the typed account; every other key goes through a filter. Example: with alias
    ''' "abc" mapped to account "X1", whose Status is "S" and Name is "Foo", the box becomes "X1"
    ''' and the label reads "(S)Foo". Any other status adds no prefix.
    ''' </summary>
    Private Sub cboEOAcct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboEOAcct.KeyPress
        If e.KeyChar = Chr(13) Then
            Try
                ' If the alias lookup throws, the text stays as typed. The empty Catch then also
                ' skips the label update in this block.
                cboEOAcct.Text = uAcctAliasCollection(cboEOAcct.Text).ToUpper()
                Dim tmpStatus = acctList(UCase(cboEOAcct.Text)).Status
                lblAcctName2.Text = IIf(Object.Equals(tmpStatus, "S") OrElse Object.Equals(tmpStatus, "F"), "(" & tmpStatus & ")", String.Empty) & acctList(UCase(cboEOAcct.Text)).Name
            Catch ex As Exception
            End Try

            ' The label is set a second time from the current text, so an account typed directly
            ' without an alias still gets its name. If neither lookup works, the label is blanked
            ' rather than keeping the previous account's name.
            Try
                Dim tmpStatus = acctList(UCase(cboEOAcct.Text)).Status
                lblAcctName2.Text = IIf(Object.Equals(tmpStatus, "S") OrElse Object.Equals(tmpStatus, "F"), "(" & tmpStatus & ")", String.Empty) & acctList(UCase(cboEOAcct.Text)).Name
            Catch ex As Exception
                lblAcctName2.Text = ""
            End Try

            ' The position and stock displays are refreshed only after the account text and label
            ' are final.
            positionDisplay(False)
            stockDisplay(False)
        Else
            ' Lowercase letters are inserted as uppercase at the caret, and "+" is inserted as
            ' "M". Any key that is not a letter, a digit or Backspace is swallowed.
            If Char.IsLower(e.KeyChar) Then
                e.Handled = True '-- stops the default behaiviour 
                cboEOAcct.SelectedText = Char.ToUpper(e.KeyChar)
            ElseIf e.KeyChar = "+" Then
                e.Handled = True
                cboEOAcct.SelectedText = "M"
            ElseIf ((e.KeyChar <> ControlChars.Back) And Char.IsLetterOrDigit(e.KeyChar) = False) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The account is copied to the order, market-data and advice account boxes and to the filter
    ''' box on every text change, including the alias replacement made on Enter.
    ''' </summary>
    Private Sub cboEOAcct_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEOAcct.TextChanged

        cboSOOdAcct.Text = cboEOAcct.Text
        cboMDAVAcct.Text = cboEOAcct.Text
        cboAdvAcct.Text = cboEOAcct.Text
        txtFilterAC.Text = cboEOAcct.Text
    End Sub

#End Region

    ''' <summary>
    ''' Header rows keep their default style. The selected row is highlighted only while this grid
    ''' has focus; every other row keeps its default style.
    ''' </summary>
    Private Sub fgMDAV_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles fgMDAV.OwnerDrawCell
        Try
            Dim gh As C1FlexGrid = CType(sender, C1FlexGrid)
            If gh.Rows.Fixed > e.Row Then
                Exit Sub
            End If
            If gh.RowSel = e.Row Then
                If Me.ActiveControl Is CType(sender, C1FlexGrid) Then
                    e.Style = gh.Styles.Highlight
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "fgMDAV_OwnerDrawCell", ex, "", "", False)
        End Try

    End Sub


    ''' <summary>
    ''' Adds one step of QtyEOQty, but a quantity below one step snaps up to exactly one step. With
    ''' a step of 100: 30 becomes 100 and 250 becomes 350. Text that is not numeric is left as it
    ''' is.
    ''' </summary>
    Private Sub cmdEOQtyP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEOQtyP.Click
        If IsNumeric(txtEOQty.Text) Then
            If CLng(txtEOQty.Text) < QtyEOQty Then
                txtEOQty.Text = CStr(QtyEOQty)
            Else
                txtEOQty.Text = CType(CLng(txtEOQty.Text) + QtyEOQty, String)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Subtracts a step only when the quantity is strictly greater than the step. With a step of
    ''' 100: 350 becomes 250, while 100 or 60 stay unchanged, so this button never takes the
    ''' quantity below one step.
    ''' </summary>
    Private Sub cmdEOQtyM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEOQtyM.Click
        If IsNumeric(txtEOQty.Text) Then
            If CLng(txtEOQty.Text) > QtyEOQty Then
                txtEOQty.Text = CType(CLng(txtEOQty.Text) - QtyEOQty, String)
            End If
        End If

    End Sub


    ''' <summary>
    ''' The mapping is reversed: decrement scroll types add 1 and increment types subtract 1.
    ''' Subtraction only happens above 1, so this control never takes the quantity below 1.
    ''' </summary>
    Private Sub vsEOQty_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsEOQty.Scroll
        If e.Type = ScrollEventType.SmallDecrement Or e.Type = ScrollEventType.LargeDecrement Then
            If IsNumeric(txtEOQty.Text) Then
                txtEOQty.Text = CType(CLng(txtEOQty.Text) + 1, String)
            End If
        ElseIf e.Type = ScrollEventType.SmallIncrement Or e.Type = ScrollEventType.LargeIncrement Then
            If IsNumeric(txtEOQty.Text) Then
                If CLng(txtEOQty.Text) > 1 Then
                    txtEOQty.Text = CType(CLng(txtEOQty.Text) - 1, String)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Uses the same reversed mapping as the quantity scroll bar. The tick is 0.001 when the series
    ''' ID begins with "X" and 0.01 otherwise, and a decrease happens only when the price is above
    ''' one tick. Format rounds away floating-point drift, for example 12.34 + 0.01 becomes "12.35".
    ''' </summary>
    Private Sub vsudEOPrice_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsudEOPrice.Scroll
        Try
            If e.Type = ScrollEventType.SmallDecrement Or e.Type = ScrollEventType.LargeDecrement Then
                If IsNumeric(txtEOPrice.Text) Then
                    ' Chars(0) throws on an empty series ID; the Catch below logs it and the price
                    ' is not changed.
                    If txtEOID.Text.Chars(0) = "X" Then
                        txtEOPrice.Text = Format(CDbl(txtEOPrice.Text) + 0.001, "#0.000")
                    Else
                        txtEOPrice.Text = Format(CDbl(txtEOPrice.Text) + 0.01, "#,##0.00#")
                    End If
                End If
            ElseIf e.Type = ScrollEventType.SmallIncrement Or e.Type = ScrollEventType.LargeIncrement Then
                If IsNumeric(txtEOPrice.Text) Then
                    If txtEOID.Text.Chars(0) = "X" Then
                        If CDbl(txtEOPrice.Text) > 0.001 Then txtEOPrice.Text = Format(CDbl(txtEOPrice.Text) - 0.001, "#0.000")
                    Else
                        If CDbl(txtEOPrice.Text) > 0.01 Then txtEOPrice.Text = Format(CDbl(txtEOPrice.Text) - 0.01, "#,##0.00#")
                    End If
                End If
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "vsudEOPrice_Scroll", ex, "", "", False)
        End Try
    End Sub


    ''' <summary>
    ''' Allows digits, ".", Backspace and Enter. Enter moves focus to the quantity box and selects
    ''' its text, so a quantity can be typed over at once. Several dots are not blocked here; such
    ''' text fails IsNumeric later.
    ''' </summary>
    Private Sub txtEOPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEOPrice.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            If e.KeyChar <> "." And e.KeyChar <> ControlChars.Back And e.KeyChar <> ControlChars.Cr Then
                e.Handled = True
            ElseIf e.KeyChar = ControlChars.Cr Then
                txtEOQty.Focus()
                txtEOQty.SelectAll()
            End If
        End If
    End Sub

    Private Sub txtEOPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEOPrice.LostFocus
        Try
            ' The typed price is shown in the format of the spin buttons: three decimals for "X"
            ' series, else two or three with thousand separators. Other text is left for CheckOE.
            If IsNumeric(txtEOPrice.Text) Then
                ' StartsWith does not throw on an empty series ID; that case takes the
                ' two-to-three-decimal format.
                If txtEOID.Text.StartsWith("X") Then
                    txtEOPrice.Text = Format(CDbl(txtEOPrice.Text), "#0.000")
                Else
                    txtEOPrice.Text = Format(CDbl(txtEOPrice.Text), "#,##0.00#")
                End If
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "txtEOPrice_LostFocus", ex, "", "", False)
        End Try
    End Sub


    ''' <summary>
    ''' Only digits and Backspace get through, so Enter, "." and signs are all swallowed in the
    ''' quantity box.
    ''' </summary>
    Private Sub txtEOQty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEOQty.KeyPress
        If Char.IsNumber(e.KeyChar) = False Then
            If e.KeyChar <> ControlChars.Back Then e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Colours open-order rows by side. Column 10 holds the key into outList; an empty cell or a
    ''' key that is not in the list keeps the default style.
    ''' </summary>
    Private Sub fgOO_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles fgOO.OwnerDrawCell
        Try
            Dim gh As C1FlexGrid = CType(sender, C1FlexGrid)
            If gh.Rows.Fixed > e.Row Then
                Exit Sub
            End If
            If gh.RowSel = e.Row Then
                If Me.ActiveControl Is CType(sender, C1FlexGrid) Then
                    e.Style = gh.Styles.Highlight
                    Exit Sub
                End If
            End If

            Dim r As Row = gh.Rows(e.Row)

            Dim fRow As Int32 = 10
            If IsNothing(r.Item(fRow)) Then Exit Sub
            If Not outList.Contains(r.Item(fRow)) Then
                Exit Sub
            End If

            Dim grabPID As clsOrder = outList(r(fRow))
            ' Only buy = 1 gives the Bid style; every other value is drawn as Ask.
            If grabPID.buy = 1 Then
                e.Style = gh.Styles.Item("Bid")
            Else
                e.Style = gh.Styles.Item("Ask")
            End If

        Catch ex As Exception
            writeErrorLog("frmMain", "fgOO_OwnerDrawCell", ex, "", "", False)
        End Try

    End Sub

    ''' <summary>
    ''' Same rule as fgOO_OwnerDrawCell, with the key in column 10 looked up in penList.
    ''' </summary>
    Private Sub fgOP_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles fgOP.OwnerDrawCell
        Try
            Dim gh As C1FlexGrid = CType(sender, C1FlexGrid)
            If gh.Rows.Fixed > e.Row Then
                Exit Sub
            End If
            If gh.RowSel = e.Row Then
                If Me.ActiveControl Is CType(sender, C1FlexGrid) Then
                    e.Style = gh.Styles.Highlight
                    Exit Sub
                End If
            End If

            Dim r As Row = gh.Rows(e.Row)

            Dim fRow As Int32 = 10
            If IsNothing(r.Item(fRow)) Then Exit Sub
            If Not penList.Contains(r.Item(fRow)) Then
                Exit Sub
            End If
            Dim grabPID As clsOrder = penList(r(fRow))
            If grabPID.buy = 1 Then
                e.Style = gh.Styles.Item("Bid")
            Else
                e.Style = gh.Styles.Item("Ask")
            End If

        Catch ex As Exception
            writeErrorLog("frmMain", "fgOP_OwnerDrawCell", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Same rule again, with the key in column 10 looked up in approveList.
    ''' </summary>
    Private Sub fgONMA_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles fgONMA.OwnerDrawCell
        Try
            Dim gh As C1FlexGrid = CType(sender, C1FlexGrid)
            If gh.Rows.Fixed > e.Row Then
                Exit Sub
            End If
            If gh.RowSel = e.Row Then
                If Me.ActiveControl Is CType(sender, C1FlexGrid) Then
                    e.Style = gh.Styles.Highlight
                    Exit Sub
                End If
            End If

            Dim r As Row = gh.Rows(e.Row)

            Dim fRow As Int32 = 10
            If IsNothing(r.Item(fRow)) Then Exit Sub
            If Not approveList.Contains(r.Item(fRow)) Then
                Exit Sub
            End If
            Dim grabPID As clsOrder = approveList(r(fRow))
            If grabPID.buy = 1 Then
                e.Style = gh.Styles.Item("Bid")
            Else
                e.Style = gh.Styles.Item("Ask")
            End If

        Catch ex As Exception
            writeErrorLog("frmMain", "fgONMA_OwnerDrawCell", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' In the completed-order grid the key is in column 14 and is looked up in comList. Status
    ''' takes precedence over side.
    ''' </summary>
    Private Sub fgODone_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles fgODone.OwnerDrawCell
        Try
            Dim gh As C1FlexGrid = CType(sender, C1FlexGrid)
            If gh.Rows.Fixed > e.Row Then
                Exit Sub
            End If
            If gh.RowSel = e.Row Then
                If Me.ActiveControl Is CType(sender, C1FlexGrid) Then
                    e.Style = gh.Styles.Highlight
                    Exit Sub
                End If
            End If
            Dim r As Row = gh.Rows(e.Row)

            Dim fRow As Int32 = 14
            If IsNothing(r.Item(fRow)) Then Exit Sub
            If Not comList.Contains(r.Item(fRow)) Then
                Exit Sub
            End If

            Dim tmpOrder As clsOrder = comList(r(fRow))
            ' "RJOG" gives the Rejected style and "WDOG" gives Reduced, whatever the side. Other
            ' statuses fall back to Bid for buy = 1 and Ask otherwise.
            If tmpOrder.status2 = "RJOG" Then
                e.Style = gh.Styles.Item("Rejected")
            ElseIf tmpOrder.status2 = "WDOG" Then
                e.Style = gh.Styles.Item("Reduced")
            ElseIf tmpOrder.buy = 1 Then
                e.Style = gh.Styles.Item("Bid")
            Else
                e.Style = gh.Styles.Item("Ask")
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "fgODone_OwnerDrawCell", ex, "", "", False)
        End Try

    End Sub


    Private Sub cmdOOCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOOCancel.Click

    End Sub

#Region "div date "

    ''' <summary>
    ''' getInstance supplies the form, which is loaded with the traded stock list. TopMost is set
    ''' after Show so the form stays above the main window.
    ''' </summary>
    Private Sub cmdMDMDDivDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMDMDDivDate.Click


        Dim tmpDiv As frmDivDate = frmDivDate.getInstance()
        tmpDiv.initForm(tradeStock.sList)
        tmpDiv.Show()
        tmpDiv.BringToFront()
        tmpDiv.TopMost = True
    End Sub
#End Region

#Region "FG5BA"

    ''' <summary>
    ''' Whichever row is clicked, the price is read from row 1 of the clicked column. The text
    ''' "-100.00" is entered as "0.00". txtEOID is set to ViewingOption so the price goes with the
    ''' series being viewed.
    ''' </summary>
    Private Sub fg5BA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fg5BA.Click
        Dim cg As C1FlexGrid
        Try
            cg = CType(sender, C1FlexGrid)
            If cg.RowSel < cg.Rows.Fixed Or cg.RowSel >= cg.Rows.Count Then
                Exit Sub
            End If

            txtEOPrice.Text = IIf(cg.Item(1, cg.ColSel) = "-100.00", "0.00", cg.Item(1, cg.ColSel))
            txtEOID.Text = ViewingOption
        Catch ex As Exception
            writeErrorLog("frmMain", "fg5BA_Click", ex, "", "", False)
        End Try

    End Sub

    ''' <summary>
    ''' Clicking column 5 or 6 enters the price from column 4. The "-100.00" test still reads the
    ''' clicked column, so a clicked column 5 holding "-100.00" enters "0.00".
    ''' </summary>
    Private Sub fgPrice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgPrice.Click
        Dim cg As C1FlexGrid
        Try
            cg = CType(sender, C1FlexGrid)
            If cg.RowSel < cg.Rows.Fixed Or cg.RowSel >= cg.Rows.Count Then
                Exit Sub
            End If

            If cg.ColSel = 5 Or cg.ColSel = 6 Then
                txtEOPrice.Text = IIf(cg.Item(1, cg.ColSel) = "-100.00", "0.00", cg.Item(1, 4))
            Else
                txtEOPrice.Text = IIf(cg.Item(1, cg.ColSel) = "-100.00", "0.00", cg.Item(1, cg.ColSel))
            End If
            txtEOID.Text = ViewingOption
        Catch ex As Exception
            writeErrorLog("frmMain", "fgPrice_Click", ex, "", "", False)
        End Try
    End Sub
    Private Sub showMDdata(ByVal combinationID As Integer)

    End Sub
    ''' <summary>
    ''' The three view buttons map to combination IDs 0, 1 and 2. After each view, ExtendSession
    ''' starts asynchronously; the handler does not wait for it or collect its result.
    ''' </summary>
    Private Sub cmdMDMDUsr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMDMDUsr.Click
        showMDdataByID(0)
        Dim handler As New _ExtendSession(AddressOf ExtendSession)
        handler.BeginInvoke(Nothing, Nothing)
    End Sub

    Private Sub cmdMDMDUs2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMDMDUs2.Click
        showMDdataByID(1)
        Dim handler As New _ExtendSession(AddressOf ExtendSession)
        handler.BeginInvoke(Nothing, Nothing)
    End Sub

    Private Sub cmdMDMDUs3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMDMDUs3.Click
        showMDdataByID(2)
        Dim handler As New _ExtendSession(AddressOf ExtendSession)
        handler.BeginInvoke(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Opens the combination editor for slot 1, the same slot that cmdMDMDUs2 views. The close
    ''' callback is attached before initForm and Show, so the editor can report back to this form.
    ''' </summary>
    Private Sub cmdMDMDStUs2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMDMDStUs2.Click
        Dim tmp As frmUserDefineCon = frmUserDefineCon.getInstance()
        tmp.Owner = Me

        tmp.whenThisFormClose = New frmUserDefineCon.onFormConfirmationClose(AddressOf notifiedFromUserDefineCon)
        tmp.initForm(tradeContracts, tradeStock.sList, optSel, 1)

        tmp.Show()
        tmp.BringToFront()

        ' All three set-up buttons are disabled, so another editor cannot be opened from them
        ' while this one is shown.
        cmdMDMDStUsr.Enabled = False
        cmdMDMDStUs2.Enabled = False
        cmdMDMDStUs3.Enabled = False
    End Sub


    ''' <summary>
    ''' Same as the slot-1 handler, but for slot 2, which matches the view button cmdMDMDUs3.
    ''' </summary>
    Private Sub cmdMDMDStUs3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMDMDStUs3.Click

        Dim tmp As frmUserDefineCon = frmUserDefineCon.getInstance()
        tmp.Owner = Me
        tmp.whenThisFormClose = New frmUserDefineCon.onFormConfirmationClose(AddressOf notifiedFromUserDefineCon)
        tmp.initForm(tradeContracts, tradeStock.sList, optSel, 2)
        tmp.Show()
        tmp.BringToFront()

        cmdMDMDStUsr.Enabled = False
        cmdMDMDStUs2.Enabled = False
        cmdMDMDStUs3.Enabled = False

    End Sub

#End Region

#Region ""
    Private Sub cmdPrintDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintDone.Click
        Try
            ' Order recovery starts in the background and is not awaited. The print form gets
            ' fgODone as it stands when opened. Any exception in this handler is logged.
            Dim recoverOrder As New _RecoverAllOrder(AddressOf RecoverAllOrder)
            recoverOrder.BeginInvoke(AddressOf recoverOrderCallback, recoverOrder)

            Dim tmp As frmPrint = frmPrint.getInstance()
            tmp.Owner = Me

            ' The print form receives the grid object itself, with its caption taken from
            ' LangStr(205).
            tmp.initForm(fgODone, LangStr(205))
            tmp.BringToFront()
            tmp.Show()



        Catch ex As Exception
            writeErrorLog("frmMain", "cmdPrintDone_Click", ex, "", "", False)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Header rows are skipped. Columns 0 to 4 get the Red style and later columns get Blue; this
    ''' grid applies no selection highlight.
    ''' </summary>
    Private Sub fg5BA_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles fg5BA.OwnerDrawCell
        Dim cg As C1FlexGrid
        Try
            cg = CType(sender, C1FlexGrid)
            If cg.Rows.Fixed > e.Row Then
                Exit Sub
            End If

            Dim r As Row = cg.Rows(e.Row)

            If (e.Col <= 4) Then
                e.Style = cg.Styles.Item("Red")
            Else
                e.Style = cg.Styles.Item("Blue")
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "fg5BA_OwnerDrawCell", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' There is no header-row check, so every row is styled. Column 0 gets Red and every other
    ''' column gets Blue.
    ''' </summary>
    Private Sub fgYieldBA_OwnerDrawCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles fgYieldBA.OwnerDrawCell
        Dim cg As C1FlexGrid
        Try
            cg = CType(sender, C1FlexGrid)

            Dim r As Row = cg.Rows(e.Row)

            If (e.Col <= 0) Then
                e.Style = cg.Styles.Item("Red")
            Else
                e.Style = cg.Styles.Item("Blue")
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "fgYieldBA_OwnerDrawCell", ex, "", "", False)
        End Try
    End Sub

End Class

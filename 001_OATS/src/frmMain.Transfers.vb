' Drives the advisor-account transfer screens: moving shares between an account's stock and option
' sub-accounts, and covering or uncovering its short calls with stock. The account typed into
' cboAdvAcct is uppercased and, on Enter, resolved from an alias; it is also copied into the other
' account boxes. fgMiniPositionsRef then lists the account's short calls from rmOATS.GetShortCall.
' Each stock combo resets its quantity to one board lot, and its scroll bar steps that quantity by
' a lot. The submit handlers check the inputs, get a check value from rmOATS.checkStockTransfer
' and hand everything to the shared frmTransferCfm with a mode of 0, 1 or 2; that form reports
' back through notifiedFromTransferCfm.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Resources
Imports PMPClientAPILib
Imports C1.Win.C1FlexGrid

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Raptor: V1.0a -- prepare For Advisor-Accounts Positions module"

    ''' <summary>
    ''' Rebuilds the short-call grid for the account in cboAdvAcct. The server string is a flat
    ''' comma list of five fields per contract: a code (stored in column 2, with its stock number
    ''' from getStockNum in column 1), three whole numbers (columns 3 to 5) and a decimal (column
    ''' 6). With ten fields UBound is 9, so the loop runs u = 0 To (9 - 4) / 5 = 1 and fills two
    ''' rows. Redraw stays off while rows are added.
    ''' </summary>
    Private Sub fgMiniPositionsRef()
        Me.fgMiniPositions.Redraw = False
        Try
            Dim tmpListA As String
            Dim hold As Object
            Dim hold2 As Object
            Dim u As Integer

            ' Keeps only fixed row 0, so record u lands in grid row u + 1.
            If Me.fgMiniPositions.Rows.Count > 1 Then Me.fgMiniPositions.Rows.RemoveRange(1, Me.fgMiniPositions.Rows.Count - 1)
            tmpListA = rmOATS.GetShortCall(Me.cboAdvAcct.Text)

            ' Under Option Strict Off a non-zero length counts as True, so an empty string leaves
            ' only the header. A Nothing result throws on .Length, and a field that fails CLng or
            ' CDbl ends the fill part-way; both are logged by the Catch.
            If tmpListA.Length Then
                hold2 = Split(tmpListA, ",")
                hold = UBound(hold2)
                For u = 0 To (hold - 4) / 5
                    Me.fgMiniPositions.Rows.Add()
                    With Me.fgMiniPositions
                        .Item(u + 1, 1) = getStockNum(CStr(hold2(5 * u)))
                        .Item(u + 1, 2) = hold2(5 * u)
                        .Item(u + 1, 3) = CLng(hold2(5 * u + 1))
                        .Item(u + 1, 4) = CLng(hold2(5 * u + 2))
                        .Item(u + 1, 5) = CLng(hold2(5 * u + 3))
                        .Item(u + 1, 6) = CDbl(hold2(5 * u + 4))
                    End With
                Next u
            End If

            Me.fgMiniPositions.Redraw = True
        Catch ex As Exception
            writeErrorLog("frmMain", "fgMiniPositionsRef", ex, "", "", False)
        Finally
            ' Sorting in Finally orders the rows by stock number even after a partial fill. Redraw
            ' is turned back on whether or not the fill failed.
            If Me.fgMiniPositions.Rows.Count > 1 Then
                Me.fgMiniPositions.Sort(SortFlags.Ascending, 1, 1)
            End If
            Me.fgMiniPositions.Redraw = True
        End Try
    End Sub
    ''' <summary>
    ''' Checks tick edits before they are committed. Only edits in a Boolean column are checked, and
    ''' the loop reads ticks from column 0. GetCellCheck still reports the state before the edit, so
    ''' Checked means the user is unticking. A tick is refused when one other ticked row has a
    ''' different stock number in column 1, or when two rows are already ticked. At most two rows of
    ''' one stock can therefore be ticked at a time.
    ''' </summary>
    Private Sub fgMiniPositions_ValidateEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.ValidateEditEventArgs) Handles fgMiniPositions.ValidateEdit
        Dim fg As C1.Win.C1FlexGrid.C1FlexGrid
        Dim rr As Integer
        Dim ckdCount As Integer = 0
        Dim ckdAct As String = ""
        Dim sNo As String
        fg = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
        Try
            If fg.Cols(e.Col).DataType Is GetType(Boolean) Then
                If Me.fgMiniPositions.GetCellCheck(e.Row, e.Col) = CheckEnum.Checked Then
                    ' Unticking clears the row's action cell in column 7, which cmdAdvSubmit2
                    ' reads to class the row.
                    fg.Item(e.Row, 7) = Nothing
                    e.Cancel = False
                Else
                    For rr = Me.fgMiniPositions.Rows.Fixed To Me.fgMiniPositions.Rows.Count - 1
                        Try
                            If Me.fgMiniPositions.GetCellCheck(rr, 0) = CheckEnum.Checked Then
                                ckdCount = ckdCount + 1
                                ' Keeps the stock number of the last ticked row found; when
                                ' exactly one is ticked, that is the one compared below.
                                ckdAct = Me.fgMiniPositions.Item(rr, 1)
                            End If
                        Catch ex As Exception
                            writeErrorLog("frmMain", "fgMiniPositions_ValidateEdit", ex, "", "", False)
                            e.Cancel = True
                        End Try
                    Next rr
                    If ckdCount = 1 And ckdAct <> CStr(Me.fgMiniPositions.Item(e.Row, 1)) Then
                        e.Cancel = True

                    ElseIf ckdCount >= 2 Then
                        e.Cancel = True
                    Else
                        fg.Item(e.Row, 7) = "0" ''for allowing edit the finance if the row was checked
                        '=== start of MARISK=========
                        sNo = fg.Rows(fg.RowSel)(2).Substring(0, 3)
                        ' Selects in cboAdvStock3 the index stockCboIndex gives for the first
                        ' three characters of column 2 of the selected row. When the index
                        ' changes, cboAdvStock3_SelectedIndexChanged resets txtAdvQty3 to one lot.
                        Me.cboAdvStock3.SelectedIndex = stockCboIndex(sNo, "")
                        '=== end of MARISK=========
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' On an unticked row only the tick column can be edited; the action cell and the other columns
    ''' open for editing once column 0 is ticked.
    ''' </summary>
    Private Sub fgMiniPositions_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgMiniPositions.BeforeEdit
        Dim fg As C1.Win.C1FlexGrid.C1FlexGrid = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
        If Not e.Col = 0 Then
            If Me.fgMiniPositions.GetCellCheck(e.Row, 0) = CheckEnum.Unchecked Then e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Steps txtAdvQty1 by one board lot of the stock in cboAdvStock1, found by the last three
    ''' characters of its text. A decrement event adds a lot. An increment event takes one away, but
    ''' only while the quantity is above one lot: with a lot of 500, 1000 becomes 500, and 500 stays
    ''' put. Non-numeric text is left unchanged.
    ''' </summary>
    Private Sub vsudAdvQty1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsudAdvQty1.Scroll
        Dim aStockNum As String
        Dim aStock As clsStock.stock
        If VB.Len(cboAdvStock1.Text) = 0 Then Exit Sub
        aStockNum = Me.cboAdvStock1.Text.Substring(cboAdvStock1.Text.Length - 3)
        aStock = tradeStock.getSortedItem(aStockNum)

        If e.Type = ScrollEventType.SmallDecrement Or e.Type = ScrollEventType.LargeDecrement Then
            If IsNumeric(txtAdvQty1.Text) Then
                txtAdvQty1.Text = CStr(CLng(txtAdvQty1.Text) + aStock.LotSize)
            End If
        ElseIf e.Type = ScrollEventType.SmallIncrement Or e.Type = ScrollEventType.LargeIncrement Then
            If IsNumeric(txtAdvQty1.Text) Then
                If CLng(txtAdvQty1.Text) > aStock.LotSize Then
                    txtAdvQty1.Text = CStr(CLng(txtAdvQty1.Text) - aStock.LotSize)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the quantity to one board lot whenever a stock is picked. An empty selection, as
    ''' after a clear, returns without touching it.
    ''' </summary>
    Private Sub cboAdvStock1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAdvStock1.SelectedIndexChanged
        Dim aStockNum As String
        Dim aStock As clsStock.stock
        If VB.Len(cboAdvStock1.Text) = 0 Then Exit Sub
        aStockNum = Me.cboAdvStock1.Text.Substring(cboAdvStock1.Text.Length - 3)
        aStock = tradeStock.getSortedItem(aStockNum)
        txtAdvQty1.Text = aStock.LotSize
    End Sub


    ''' <summary>
    ''' Works as vsudAdvQty1_Scroll does, but with cboAdvStock2 and txtAdvQty2.
    ''' </summary>
    Private Sub vsudAdvQty2_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsudAdvQty2.Scroll
        Dim aStockNum As String
        Dim aStock As clsStock.stock
        If VB.Len(cboAdvStock2.Text) = 0 Then Exit Sub
        aStockNum = Me.cboAdvStock2.Text.Substring(cboAdvStock2.Text.Length - 3)
        aStock = tradeStock.getSortedItem(aStockNum)

        If e.Type = ScrollEventType.SmallDecrement Or e.Type = ScrollEventType.LargeDecrement Then
            If IsNumeric(txtAdvQty2.Text) Then
                txtAdvQty2.Text = CStr(CLng(txtAdvQty2.Text) + aStock.LotSize)
            End If
        ElseIf e.Type = ScrollEventType.SmallIncrement Or e.Type = ScrollEventType.LargeIncrement Then
            If IsNumeric(txtAdvQty2.Text) Then
                If CLng(txtAdvQty2.Text) > aStock.LotSize Then
                    txtAdvQty2.Text = CStr(CLng(txtAdvQty2.Text) - aStock.LotSize)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets txtAdvQty2 to one lot of the picked stock, as cboAdvStock1 does for its own quantity.
    ''' </summary>
    Private Sub cboAdvStock2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAdvStock2.SelectedIndexChanged
        Dim aStockNum As String
        Dim aStock As clsStock.stock
        If VB.Len(cboAdvStock2.Text) = 0 Then Exit Sub
        aStockNum = Me.cboAdvStock2.Text.Substring(cboAdvStock2.Text.Length - 3)
        aStock = tradeStock.getSortedItem(aStockNum)
        txtAdvQty2.Text = aStock.LotSize
    End Sub

    ''' <summary>
    ''' Also runs when fgMiniPositions_ValidateEdit selects a stock for a newly ticked row, so the
    ''' cover quantity starts at one lot.
    ''' </summary>
    Private Sub cboAdvStock3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAdvStock3.SelectedIndexChanged
        Dim aStockNum As String
        Dim aStock As clsStock.stock
        If VB.Len(cboAdvStock3.Text) = 0 Then Exit Sub
        aStockNum = Me.cboAdvStock3.Text.Substring(cboAdvStock3.Text.Length - 3)
        aStock = tradeStock.getSortedItem(aStockNum)
        txtAdvQty3.Text = aStock.LotSize
    End Sub

    ''' <summary>
    ''' Same lot stepping as vsudAdvQty1_Scroll, here for the cover quantity in txtAdvQty3.
    ''' </summary>
    Private Sub vsudAdvQty3_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vsudAdvQty3.Scroll
        Dim aStockNum As String
        Dim aStock As clsStock.stock
        If VB.Len(cboAdvStock3.Text) = 0 Then Exit Sub
        aStockNum = Me.cboAdvStock3.Text.Substring(cboAdvStock3.Text.Length - 3)
        aStock = tradeStock.getSortedItem(aStockNum)

        If e.Type = ScrollEventType.SmallDecrement Or e.Type = ScrollEventType.LargeDecrement Then
            If IsNumeric(txtAdvQty3.Text) Then
                txtAdvQty3.Text = CStr(CLng(txtAdvQty3.Text) + aStock.LotSize)
            End If
        ElseIf e.Type = ScrollEventType.SmallIncrement Or e.Type = ScrollEventType.LargeIncrement Then
            If IsNumeric(txtAdvQty3.Text) Then
                If CLng(txtAdvQty3.Text) > aStock.LotSize Then
                    txtAdvQty3.Text = CStr(CLng(txtAdvQty3.Text) - aStock.LotSize)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter replaces the text with its entry in uAcctAliasCollection, uppercased, then runs the
    ''' display. When the text is not an alias the lookup throws, and the text is kept as typed.
    ''' Lowercase letters are entered as uppercase, and '+' is entered as 'M'. Any key that is not a
    ''' letter, a digit or backspace is dropped.
    ''' </summary>
    Private Sub cboAdvAcct_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboAdvAcct.KeyPress

        If e.KeyChar = Chr(13) Then ''check if enter key is pressed
            Try
                cboAdvAcct.Text = uAcctAliasCollection(cboAdvAcct.Text).ToUpper
            Catch ex As Exception

            End Try
            Call cmdAdvDisplay.PerformClick()
        ElseIf Char.IsLower(e.KeyChar) Then
            e.Handled = True
            cboAdvAcct.SelectedText = Char.ToUpper(e.KeyChar)
        ElseIf e.KeyChar = "+"c Then
            e.Handled = True
            cboAdvAcct.SelectedText = "M"
        ElseIf Not Asc(e.KeyChar) = System.Windows.Forms.Keys.Back Then
            If Not Char.IsLetterOrDigit(e.KeyChar) Then e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the other account boxes and the filter box in step with this one on every keystroke.
    ''' </summary>
    Private Sub cboAdvAcct_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAdvAcct.TextChanged
        Me.cboEOAcct.Text = cboAdvAcct.Text
        Me.cboSOOdAcct.Text = cboAdvAcct.Text
        Me.cboMDAVAcct.Text = cboAdvAcct.Text
        Me.txtFilterAC.Text = cboAdvAcct.Text
    End Sub

    ''' <summary>
    ''' Opens the account search form in account-number mode over acctList; the chosen account comes
    ''' back through notifiedFromSearchAcct. When getInstance returns Nothing, a message is shown
    ''' instead.
    ''' </summary>
    Private Sub cmdAdvS_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmdAdvS.Click

        Dim frmC As frmSearchAcct
        Try
            frmC = frmSearchAcct.getInstance(SearchFor.AcctNo)
            If Not IsNothing(frmC) Then
                frmC.Owner = Me
                frmC.whenThisFormClose = AddressOf notifiedFromSearchAcct
                frmC.initForm(acctList, "cmdAdvS")
                frmC.Show()
                frmC.BringToFront()
            Else
                MsgBox(LangStr(415))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Submits a transfer between the account's sub-accounts. With rAdvBtn1 checked it is mode 0,
    ''' stock to option, using panel 1; otherwise it is mode 1, option to stock, using panel 2. The
    ''' account in cboAdvAcct must be non-empty and in acctList, which supplies the name shown on
    ''' the confirmation form. The option sub-account is passed as the account of the transfer, and
    ''' the execution date comes from dtpTranExecDate.
    ''' </summary>
    Private Sub cmdAdvSubmit1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdvSubmit1.Click
        Dim fmCfm As frmTransferCfm
        Dim aname As String = ""
        Dim pos As Integer
        Dim aStockNum As String
        Dim aStock As clsStock.stock
        Dim lotsize As Integer
        Dim tradeQty As Integer
        Dim shortStock As String
        Dim value2 As Integer
        If cboAdvAcct.Text.Length = 0 Then MsgBox(LangStr(13), MsgBoxStyle.Exclamation) : cboAdvAcct.Focus() : Exit Sub

        If acctList.ContainsKey(cboAdvAcct.Text) Then
            aname = acctList(cboAdvAcct.Text).Name
        Else
            MsgBox(LangStr(14), MsgBoxStyle.Exclamation)
            With cboAdvAcct
                .Focus() : .SelectAll()
            End With : Exit Sub
        End If

        If rAdvBtn1.Checked Then
            If VB.Len(txtAdvStockAC1.Text) = 0 Then MsgBox(LangStr(357), MsgBoxStyle.Exclamation) : txtAdvStockAC1.SelectAll() : Exit Sub
            If VB.Len(txtAdvOptionAC1.Text) = 0 Then MsgBox(LangStr(358), MsgBoxStyle.Exclamation) : cboAdvAcct.SelectAll() : Exit Sub

            If VB.Len(txtAdvQty1.Text) = 0 Then MsgBox(LangStr(362), MsgBoxStyle.Exclamation) : txtAdvQty1.SelectAll() : Exit Sub

            If VB.Len(cboAdvStock1.Text) = 0 Then MsgBox(LangStr(361), MsgBoxStyle.Exclamation) : Exit Sub
            Try
                ' IndexOf gives -1 when the stock text has no space, and Substring then throws.
                ' That, like a quantity CInt cannot parse, clears the quantity and stops without a
                ' message.
                pos = Me.cboAdvStock1.Text.IndexOf(" ")
                shortStock = Me.cboAdvStock1.Text.Substring(0, pos)
                aStockNum = Me.cboAdvStock1.Text.Substring(cboAdvStock1.Text.Length - 3)
                aStock = tradeStock.getSortedItem(aStockNum)
                lotsize = aStock.LotSize
                tradeQty = CInt(txtAdvQty1.Text)

                ' Zero or negative quantities are refused and reset to 0; no lot-size multiple is
                ' checked in this handler.
                If tradeQty < 1 Then
                    MsgBox(LangStr(466))
                    Me.txtAdvQty1.Text = "0"
                    Me.txtAdvQty1.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
                Me.txtAdvQty1.Clear()
                Me.txtAdvQty1.Focus()
                Exit Sub

            End Try

            Try
                ' The quantity goes to the server as typed text, not as tradeQty, and the returned
                ' value is only passed on to the confirmation form. A failure here or while
                ' opening the form is logged without a message.
                value2 = rmOATS.checkStockTransfer(Me.txtAdvOptionAC1.Text, 0, Me.txtAdvStockAC1.Text, Me.txtAdvOptionAC1.Text, shortStock, Me.txtAdvQty1.Text)
                fmCfm = frmTransferCfm.getInstance
                fmCfm.Owner = Me
                fmCfm.whenThisFormClose = AddressOf notifiedFromTransferCfm
                fmCfm.initForm(0, Me.txtAdvOptionAC1.Text, aname, Me.txtAdvStockAC1.Text, Me.txtAdvOptionAC1.Text, shortStock, Me.txtAdvQty1.Text, value2, Me.dtpTranExecDate.Value)
                fmCfm.Show() : fmCfm.BringToFront()

            Catch ex As Exception
                writeErrorLog("frmMain", "cmdAdvSubmit1_Click", ex, "checkStockTransfer0", "", False)

            End Try
        Else

            If VB.Len(txtAdvStockAC2.Text) = 0 Then MsgBox(LangStr(357), MsgBoxStyle.Exclamation) : txtAdvStockAC2.SelectAll() : Exit Sub
            If VB.Len(txtAdvOptionAC2.Text) = 0 Then MsgBox(LangStr(358), MsgBoxStyle.Exclamation) : cboAdvAcct.SelectAll() : Exit Sub

            If VB.Len(txtAdvQty2.Text) = 0 Then MsgBox(LangStr(362), MsgBoxStyle.Exclamation) : txtAdvQty2.SelectAll() : Exit Sub

            If VB.Len(cboAdvStock2.Text) = 0 Then MsgBox(LangStr(361), MsgBoxStyle.Exclamation) : Exit Sub

            Try
                ' Panel 2 follows the same steps as panel 1, with the option sub-account as source
                ' and the stock sub-account as target.
                pos = Me.cboAdvStock2.Text.IndexOf(" ")
                shortStock = Me.cboAdvStock2.Text.Substring(0, pos)
                aStockNum = Me.cboAdvStock2.Text.Substring(cboAdvStock2.Text.Length - 3)
                aStock = tradeStock.getSortedItem(aStockNum)
                lotsize = aStock.LotSize
                tradeQty = CInt(txtAdvQty2.Text)

                If tradeQty < 1 Then
                    MsgBox(LangStr(466))
                    Me.txtAdvQty2.Text = "0"
                    Me.txtAdvQty2.Focus()
                    Exit Sub
                End If

            Catch ex As Exception
                Me.txtAdvQty2.Clear()
                Me.txtAdvQty2.Focus()
                Exit Sub
            End Try
            Try

                ' The option sub-account is both the transfer's account and its source, and the
                ' mode is 1.
                value2 = rmOATS.checkStockTransfer(Me.txtAdvOptionAC2.Text, 1, Me.txtAdvOptionAC2.Text, Me.txtAdvStockAC2.Text, shortStock, Me.txtAdvQty2.Text)
                fmCfm = frmTransferCfm.getInstance
                fmCfm.Owner = Me
                fmCfm.whenThisFormClose = AddressOf notifiedFromTransferCfm
                fmCfm.initForm(1, Me.txtAdvOptionAC2.Text, aname, Me.txtAdvOptionAC2.Text, Me.txtAdvStockAC2.Text, shortStock, Me.txtAdvQty2.Text, value2, Me.dtpTranExecDate.Value)
                fmCfm.Show() : fmCfm.BringToFront()

            Catch ex As Exception
                writeErrorLog("frmMain", "cmdAdvSubmit1_Click", ex, "checkStockTransfer1", "", False)

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Clears both transfer panels. The combos go to no selection first, and their change handlers
    ''' return on the empty text, so each quantity ends at 0.
    ''' </summary>
    Private Sub cmdAdvClear1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvClear1.Click
        txtAdvStockAC1.Text = ""
        txtAdvStockAC2.Text = ""
        cboAdvStock1.SelectedIndex = -1
        cboAdvStock2.SelectedIndex = -1
        txtAdvQty1.Text = "0"
        txtAdvQty2.Text = "0"
    End Sub

    ''' <summary>
    ''' Unticks every short-call row and empties its action cell, so cmdAdvSubmit2 finds no cover or
    ''' uncover until new ones are entered.
    ''' </summary>
    Private Sub cmdAdvClear3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvClear3.Click
        Dim rr As Integer
        For rr = fgMiniPositions.Rows.Fixed To fgMiniPositions.Rows.Count - 1
            fgMiniPositions.Item(rr, 0) = False
            fgMiniPositions.Item(rr, 7) = Nothing
        Next rr
        cboAdvStock3.SelectedIndex = -1
        txtAdvQty3.Text = "0"
    End Sub

    ''' <summary>
    ''' Covers or uncovers short calls with the stock of cboAdvStock3: the Action cell of a ticked
    ''' row (0 when ticked) covers that contract when above 0 and uncovers it when below 0. One
    ''' contract of each kind at most; with both, the uncovered shares cover the other contract.
    ''' One contract is one board lot. Executed today, at the cover cut-off.
    ''' </summary>
    Private Sub cmdAdvSubmit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvSubmit2.Click
        Dim fmCfm As frmTransferCfm
        Dim rr As Integer
        Dim coverRow As Integer = -1
        Dim uncoverRow As Integer = -1
        Dim aStock As clsStock.stock
        Dim shortStock As String
        Dim tradeQty As Integer
        Dim advFrom As String = ""
        Dim advTo As String = ""
        Dim value2 As Integer
        Try
            If VB.Len(txtAdvOptionAC3.Text) = 0 Then MsgBox(LangStr(358), MsgBoxStyle.Exclamation) : cboAdvAcct.SelectAll() : Exit Sub

            ' Each ticked row is classed by the sign of Val of its action cell, and the 0 or blank
            ' left by ticking counts as neither. A second cover or a second uncover stops the
            ' submit. An uncover also needs a non-zero count in column 6.
            For rr = fgMiniPositions.Rows.Fixed To fgMiniPositions.Rows.Count - 1
                If fgMiniPositions.GetCellCheck(rr, 0) = CheckEnum.Checked Then
                    If Val(CStr(fgMiniPositions.Item(rr, 7))) > 0 Then
                        If coverRow >= 0 Then MsgBox(LangStr(353), MsgBoxStyle.Exclamation) : Exit Sub
                        coverRow = rr
                    ElseIf Val(CStr(fgMiniPositions.Item(rr, 7))) < 0 Then
                        If uncoverRow >= 0 Then MsgBox(LangStr(354), MsgBoxStyle.Exclamation) : Exit Sub
                        If CDbl(fgMiniPositions.Item(rr, 6)) = 0 Then MsgBox(LangStr(352), MsgBoxStyle.Exclamation) : Exit Sub
                        uncoverRow = rr
                    End If
                End If
            Next rr
            ' At least one ticked row must hold a non-zero action.
            If coverRow < 0 AndAlso uncoverRow < 0 Then MsgBox(LangStr(356), MsgBoxStyle.Exclamation) : Exit Sub

            If VB.Len(cboAdvStock3.Text) = 0 Then MsgBox(LangStr(361), MsgBoxStyle.Exclamation) : Exit Sub
            If VB.Len(txtAdvQty3.Text) = 0 Then MsgBox(LangStr(362), MsgBoxStyle.Exclamation) : txtAdvQty3.SelectAll() : Exit Sub
            ' The short stock name is the text before the first space; text without a space makes
            ' Substring throw, and the outer Catch logs it.
            shortStock = Me.cboAdvStock3.Text.Substring(0, Me.cboAdvStock3.Text.IndexOf(" "))
            aStock = tradeStock.getSortedItem(Me.cboAdvStock3.Text.Substring(cboAdvStock3.Text.Length - 3))
            tradeQty = CInt(txtAdvQty3.Text)
            If tradeQty < 1 Then
                MsgBox(LangStr(466))
                Me.txtAdvQty3.Text = "0"
                Me.txtAdvQty3.Focus()
                Exit Sub
            End If
            ' The quantity must be a whole number of board lots: with a lot of 1000, 2500 fails
            ' the Mod test, while 3000 passes as three contracts.
            If tradeQty < aStock.LotSize Then MsgBox(LangStr(345), MsgBoxStyle.Exclamation) : Exit Sub
            If tradeQty Mod aStock.LotSize <> 0 Then MsgBox(LangStr(346), MsgBoxStyle.Exclamation) : Exit Sub

            If uncoverRow >= 0 Then
                ' The division is exact once the Mod check has passed; three contracts against an
                ' uncover row whose column 6 holds 2 is refused.
                If tradeQty / aStock.LotSize > CDbl(fgMiniPositions.Item(uncoverRow, 6)) Then MsgBox(LangStr(355), MsgBoxStyle.Exclamation) : Exit Sub
                advFrom = fgMiniPositions.Item(uncoverRow, 2)
            ElseIf rmOATS.getNetOutCoverQty(txtAdvOptionAC3.Text, shortStock) < tradeQty Then
                ' A cover alone takes shares that cover nothing yet.
                MsgBox(LangStr(380), MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' advFrom and advTo stay empty strings when there is no uncover or no cover row.
            If coverRow >= 0 Then advTo = fgMiniPositions.Item(coverRow, 2)

            value2 = rmOATS.checkStockTransfer(Me.txtAdvOptionAC3.Text, 2, advFrom, advTo, shortStock, Me.txtAdvQty3.Text)
            fmCfm = frmTransferCfm.getInstance
            fmCfm.Owner = Me
            fmCfm.whenThisFormClose = AddressOf notifiedFromTransferCfm
            ' acctList is indexed with txtAdvOptionAC3 directly, so an account not in it throws
            ' and is logged. The execution date here is Today, not dtpTranExecDate.
            fmCfm.initForm(2, Me.txtAdvOptionAC3.Text, acctList(Me.txtAdvOptionAC3.Text).Name, advFrom, advTo, shortStock, Me.txtAdvQty3.Text, value2, Today)
            fmCfm.Show() : fmCfm.BringToFront()
        Catch ex As Exception
            writeErrorLog("frmMain", "cmdAdvSubmit2_Click", ex, "", "", False)
        End Try
    End Sub

    Private Sub fgInputLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgInputLog.Click
        ' Outstanding and processing rows can be asked to cancel.
        With fgInputLog
            ' RowSel is below Rows.Fixed when nothing is selected. The status in column 4 is
            ' compared with LangStr texts, not with codes.
            cmdAdvCancel.Enabled = .RowSel >= .Rows.Fixed AndAlso .RowSel < .Rows.Count AndAlso
                (CStr(.Item(.RowSel, 4)) = LangStr(339) OrElse CStr(.Item(.RowSel, 4)) = LangStr(340))
        End With
    End Sub

    ''' <summary>
    ''' Cancels the selected input-log entry by the reference in column 11, after a Yes/No prompt. A
    ''' row whose status equals LangStr(340) is turned away with the same message as a server
    ''' refusal. Whether or not the server accepts, the button is disabled and fgInputLogRef reloads
    ''' the log, so the row shows its current status.
    ''' </summary>
    Private Sub cmdAdvCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdvCancel.Click
        Dim refNo As String
        Try
            With fgInputLog
                ' This check repeats the bounds test from fgInputLog_Click, because the selection
                ' can change after the button was enabled.
                If .RowSel < .Rows.Fixed OrElse .RowSel >= .Rows.Count Then Exit Sub
                If CStr(.Item(.RowSel, 4)) = LangStr(340) Then MsgBox(LangStr(363), MsgBoxStyle.Exclamation) : Exit Sub
                refNo = CStr(.Item(.RowSel, 11))
            End With
            If MsgBox(LangStr(351) & refNo & ")", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, LangStr(337)) = MsgBoxResult.Yes Then
                ' The server refuses one that is no longer outstanding.
                If Not rmOATS.CancelStockTransfer(refNo, LoginAcct) Then MsgBox(LangStr(363), MsgBoxStyle.Exclamation)
                cmdAdvCancel.Enabled = False
                fgInputLogRef()
            End If
        Catch ex As Exception
            writeErrorLog("frmMain", "cmdAdvCancel_Click", ex, "", "", False)
        End Try
    End Sub

#End Region

End Class

' Fills the column headers of the form's C1FlexGrid grids from pipe-separated localized strings
' returned by LangStr, handles the market-depth buttons, shows and validates option contract
' codes, and receives the callbacks raised by child forms. Each grid set-up routine splits one
' header string and writes the pieces into row 0, or into row 1 for the merged position grid, and
' some then number their data rows in column 0. Contract display works on a code made of a
' three-character stock key and a two-character month/year suffix. Every routine catches its own
' exceptions and passes them to writeErrorLog with the form and routine name, so a failure partway
' leaves the grid or label partly updated instead of stopping the caller.
Imports C1.Win.C1FlexGrid

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "Controls"
    ''' <summary>
    ''' These three buttons are enabled again in the Finally block of notifiedFromUserDefineCon,
    ''' whatever the outcome of the user-defined contract dialog.
    ''' </summary>
    Public WithEvents cmdMDMDStUs3 As System.Windows.Forms.Button
    Public WithEvents cmdMDMDStUs2 As System.Windows.Forms.Button
    Public WithEvents cmdMDMDStUsr As System.Windows.Forms.Button
#End Region

#Region "Form Event"

#Region "Initialize"

    ' Initialize MDP Stock Grid'
    Public Sub initMDPStock()
        ' Row 0 gets the header captions and row 1 gets a "-" placeholder under each one, so the
        ' grid needs at least two rows and as many columns as there are captions. Otherwise the
        ' indexer throws, the error is logged, and the headers after that point are not set.
        Try
            Dim tmp() As String
            Dim str As String
            Dim i As Integer = 0
            str = LangStr(164)

            ' A header string such as "A|B|C" splits into three captions for columns 0 to 2.
            tmp = str.Split("|")
            For i = 0 To tmp.Length - 1
                fgMDPStock(0, i) = tmp(i)
                fgMDPStock(1, i) = "-"
            Next

            fgMDPStock.Styles.Fixed.TextAlign = TextAlignEnum.CenterCenter
            fgMDPStock.Styles.Normal.TextAlign = TextAlignEnum.CenterCenter

            ' Both rows are reset to the grid's default row height after the text is written.
            fgMDPStock.Rows(0).Height = fgMDPStock.Rows.DefaultSize
            fgMDPStock.Rows(1).Height = fgMDPStock.Rows.DefaultSize
        Catch ex As Exception
            writeErrorLog("frmMain", "initMDPStock", ex, "", "", False)
        End Try
    End Sub

    ' Initialize MDP Position Grid'
    Public Sub initMDPGrid()
        Try
            Dim tmp() As String 'header'
            Dim str As String   'header string'
            Dim i As Integer = 0
            Dim strCR As C1.Win.C1FlexGrid.CellRange

            str = LangStr(163)
            ' Merging applies only to fixed cells. Rows 0 and 1 are flagged so that neighbouring
            ' fixed cells with the same text join into one band.
            fgMDPGrid.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.FixedOnly
            'Cell merging for multiple columns '
            fgMDPGrid.Rows(0).AllowMerging = True
            fgMDPGrid.Rows(1).AllowMerging = True

            ' Row 0 holds two group titles: columns 0 to 5 under LangStr(210) and columns 7 to 12
            ' under LangStr(211). Column 6 sits between the two bands.
            strCR = fgMDPGrid.GetCellRange(0, 0, 0, 5)
            strCR.Data = LangStr(210)
            strCR = fgMDPGrid.GetCellRange(0, 7, 0, 12)
            strCR.Data = LangStr(211)

            ' The individual column captions go into row 1, below the group bands in row 0.
            tmp = str.Split("|")
            For i = 0 To tmp.Length - 1
                fgMDPGrid(1, i) = tmp(i)
                ' Column 6, the one between the two bands, is widened to 117. This happens only if
                ' the header string has at least seven entries.
                If i = 6 Then
                    fgMDPGrid.Cols(i).Width = 117
                End If
            Next
            fgMDPGrid.Styles.Fixed.TextAlign = TextAlignEnum.CenterCenter   'Set Style'
            fgMDPGrid.Styles.Normal.TextAlign = TextAlignEnum.CenterCenter  'Set Style'
        Catch ex As Exception
            writeErrorLog("frmMain", "initMDPGrid", ex, "", "", False)
        End Try
    End Sub

    ' init OATS Grids
    Public Sub initfgOrder()
        ' One header string is shared by fgOO, fgOP and fgONMA, so those three grids must keep the
        ' same column layout. If any of them has too few columns, the exception also skips the
        ' fgPOEMSAmdOrd headers that follow.
        Try
            Dim tmp() As String '----- 1. Temporary Variable Field
            Dim str As String '----- 2. Temporary Variable Field
            Dim i As Integer = 0 '----- 3. Temporary Variable Field

            str = LangStr(170)

            tmp = str.Split("|") '----- 6. Call to Function or Sub Procedure

            For i = 0 To tmp.Length - 1 '----- 5. For loop Controller Field
                fgOO(0, i) = tmp(i) '----- 7. Assignment of Variable
                fgOP(0, i) = tmp(i) '----- 7. Assignment of Variable
                fgONMA(0, i) = tmp(i) '----- 7. Assignment of Variable
            Next

            ' The amend-order grid takes its own header string and uses the VB Split function
            ' rather than String.Split.
            tmp = Split(LangStr(440), "|") '----- 6. Call to Function or Sub Procedure

            For i = 0 To tmp.Length - 1 '----- 5. For loop Controller Field
                fgPOEMSAmdOrd(0, i) = tmp(i) '----- 7. Assignment of Variable
            Next
        Catch ex As Exception
            writeErrorLog("frmMain", "initfgOrder", ex, "", "", False)
        End Try
    End Sub

    ' Initialize Order Done Grid'
    Private Sub initfgODone()
        ' Writes only the header row of the order-done grid. Data rows are left untouched.
        Try
            Dim tmp() As String '----- 1. Temporary Variable Field
            Dim str As String '----- 2. Temporary Variable Field
            Dim i As Integer = 0 '----- 3. Temporary Variable Field

            str = LangStr(171)

            tmp = str.Split("|") '----- 6. Call to Function or Sub Procedure

            For i = 0 To tmp.Length - 1 '----- 5. For loop Controller Field
                fgODone(0, i) = tmp(i) '----- 7. Assignment of Variable
            Next
        Catch ex As Exception
            writeErrorLog("frmMain", "initfgODone", ex, "", "", False)
        End Try
    End Sub

    ' Initialize Set Active Contract Grid'
    Private Sub initfgSetAC()
        ' Writes only the header row of the set-active-contract grid.
        Try
            Dim tmp() As String
            Dim str As String
            Dim i As Integer = 0

            str = LangStr(172)

            tmp = str.Split("|")
            For i = 0 To tmp.Length - 1
                fgSetAC(0, i) = tmp(i)
            Next
        Catch ex As Exception
            writeErrorLog("frmMain", "initfgSetAC", ex, "", "", False)
        End Try
    End Sub

    ' Initialize Sell Order Grid'
    Private Sub initfgSO()
        Try
            Dim tmp() As String '----- 1. Temporary Variable Field
            Dim str As String '----- 2. Temporary Variable Field
            Dim i As Integer = 0 '----- 3. Temporary Variable Field

            str = LangStr(173)

            tmp = str.Split("|") '----- 6. Call to Function or Sub Procedure

            For i = 0 To tmp.Length - 1 '----- 5. For loop Controller Field
                fgSO(0, i) = tmp(i) '----- 7. Assignment of Variable
            Next

            ' Rows.Count includes header row 0, so a grid with 11 rows numbers rows 1 to 10 with
            ' the values 1 to 10 in column 0.
            For i = 1 To fgSO.Rows.Count - 1 '----- 5. For loop Controller Field
                fgSO(i, 0) = i '----- 7. Assignment of Variable
            Next
        Catch ex As Exception
            writeErrorLog("frmMain", "initfgSO", ex, "", "", False)
        End Try
    End Sub

    ' Initialize Stock Position Grid'
    Private Sub initfgStk()
        ' Same pattern as initfgSO: headers in row 0, then a 1-based row number in column 0 of
        ' every data row.
        Try
            Dim tmp() As String
            Dim str As String
            Dim i As Integer = 0

            str = LangStr(319)

            tmp = str.Split("|")
            For i = 0 To tmp.Length - 1
                fgStk(0, i) = tmp(i)
            Next

            For i = 1 To fgStk.Rows.Count - 1
                fgStk(i, 0) = i
            Next
        Catch ex As Exception
            writeErrorLog("frmMain", "initfgStk", ex, "", "", False)
        End Try
    End Sub

    ' Initialize Mini Position Grid'
    Private Sub initfgMiniPositions()
        ' Headers come from LangStr(332), followed by 1-based row numbering in column 0.
        Try
            Dim tmp() As String '----- 1. Temporary Variable Field
            Dim str As String '----- 2. Temporary Variable Field
            Dim i As Integer = 0 '----- 3. Temporary Variable Field

            str = LangStr(332)

            tmp = str.Split("|") '----- 6. Call to Function or Sub Procedure

            For i = 0 To tmp.Length - 1 '----- 5. For loop Controller Field
                fgMiniPositions(0, i) = tmp(i) '----- 7. Assignment of Variable
            Next

            For i = 1 To fgMiniPositions.Rows.Count - 1 '----- 5. For loop Controller Field
                fgMiniPositions(i, 0) = i '----- 7. Assignment of Variable
            Next
        Catch ex As Exception
            writeErrorLog("frmMain", "initfgMiniPositions", ex, "", "", False)
        End Try
    End Sub

    ' Initialize Input Log Grid'
    Private Sub initfgInputLog()
        ' Headers come from LangStr(338), followed by 1-based row numbering in column 0.
        Try
            Dim tmp() As String '----- 1. Temporary Variable Field
            Dim str As String '----- 2. Temporary Variable Field
            Dim i As Integer = 0 '----- 3. Temporary Variable Field

            str = LangStr(338)

            tmp = str.Split("|") '----- 6. Call to Function or Sub Procedure

            For i = 0 To tmp.Length - 1 '----- 5. For loop Controller Field
                fgInputLog(0, i) = tmp(i) '----- 7. Assignment of Variable
            Next

            For i = 1 To fgInputLog.Rows.Count - 1 '----- 5. For loop Controller Field
                fgInputLog(i, 0) = i '----- 7. Assignment of Variable
            Next
        Catch ex As Exception
            writeErrorLog("frmMain", "initfgInputLog", ex, "", "", False)
        End Try
    End Sub

#End Region

#Region "Market Depth"

    Private Sub cmdMDShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMDShow.Click
        ' Risk viewing is turned off and the risk selector enabled before the data is reloaded
        ' from the combo box selection.
        Me.viewRisk = False
        cboPrRiskSel.Enabled = True

        showMDataByCombo()
    End Sub

    ' to display contract data the the user key in the contract name'
    Public Function showContract(ByVal cont As String) As Boolean
        ' The selection is cleared and the grid redrawn before the lookup, so even an unknown
        ' contract leaves no row selected.
        selectrow = -1
        selectrowside = -1
        fgMDPGrid.Refresh()
        Try
            Dim con As clsContract.contract
            Dim optType As String
            Dim conStr As String
            Dim m As Integer
            Dim y As String
            ' An unknown contract returns False without changing ViewingOption or the monitored
            ' contracts.
            con = tradeContracts.getContractByString(cont)
            If IsNothing(con) Then
                Return False
            End If
            ' The new contract is added to monitoring before the old one is removed. Nothing
            ' changes when the same contract is shown again.
            If Me.ViewingOption <> cont Then
                ' remove the one that is being view
                tradeContracts.addMonitorContract(cont)
                tradeContracts.removeMonitorContract(Me.ViewingOption)
                Me.ViewingOption = cont
            End If

            If isValidC(cont) Then optType = LangStr(19) Else optType = LangStr(20)

            ' The last two characters are month code then year code. A code shorter than two
            ' characters throws here and the method returns False.
            conStr = cont.Substring(cont.Length - 2)
            ' Mod 12 keeps m in 0 to 11, so the month caption is always one of LangStr(21) to
            ' LangStr(32). For example, an index of 12 wraps to 0.
            m = getMonthIndexFromCode(conStr(0)) Mod 12
            y = getYearFromTMY(conStr(1))


            ' The first three characters are looked up as a stock key to prefix the stock number.
            ' If that lookup fails, the label is written without the number.
            Try
                lbl5BADesc.Text = "(" & tradeStock.getSortedItem(cont.Substring(0, 3)).StockNum & ") " & _
                 Me.ViewingOption & " - " & LangStr(21 + m) & " " & _
                 y & " " & optType
            Catch ex As Exception
                lbl5BADesc.Text = Me.ViewingOption & " - " & LangStr(21 + m) & " " & y & " " & optType
            End Try
            Return True
        Catch ex As Exception
            writeErrorLog("frmMain", "showContract", ex, "", "", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Scans every entry and compares values by their ToString text. It returns the key of the
    ''' first match met in Hashtable enumeration order, which is unspecified, or "" when nothing
    ''' matches.
    ''' </summary>
    Public Function gethashkey(ByVal ht As Hashtable, ByVal storedValue As Object) As String
        Dim dic As IDictionaryEnumerator
        dic = ht.GetEnumerator
        While dic.MoveNext
            If dic.Value.ToString = storedValue.ToString Then
                Return dic.Key
            End If
        End While
        Return ""
    End Function

    Private Sub cmdMDMDDft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMDMDDft.Click
        ' The default market data is shown first. The session extension is then started through
        ' the delegate's BeginInvoke, so it runs on a thread-pool thread and the click handler
        ' does not wait for it.
        showMDataByDefault()
        Dim d As New _ExtendSession(AddressOf Me.ExtendSession)
        d.BeginInvoke(Nothing, Nothing)
    End Sub

    Private Sub cmdMDShowTab_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMDShowTab.Click
        Try
            Dim frm As frmMarginTable
            ' getInstance supplies the table form. The close callback is attached before initForm
            ' and Show, so a choice made in the table reaches notifiedFromMarginTable.
            frm = frmMarginTable.getInstance()
            frm.whenThisFormClose = AddressOf notifiedFromMarginTable
            frm.initForm(tradeContracts, tradeStock.sList, optSel, Me.Left, Me.Top)
            frm.TopMost = False
            frm.Show()       'Non-Modal
        Catch ex As Exception
            writeErrorLog("frmMain", "cmdMDShowTab_Click", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' A code is the stock ID (3 characters), the strike price, then a 2-character suffix. For
    ''' example, "ABC100DE" gives stock "ABC", sw "D" in A to L, so strCode "CDE", and strike price
    ''' 100.
    ''' </summary>
    Private Function isValidContract(ByVal code As String) As Boolean
        Dim strStockID As String
        Dim strCode As String
        Dim sw As String
        Dim strPrice As Double

        Try
            If (code = "") Then Return False
            ' Codes of five characters pass this check, but their strike substring is empty. CDbl
            ' then throws, and the inner handler logs the error and returns False.
            If code.Length < 5 Then Return False
            strStockID = code.Substring(0, 3)
            strCode = ""
            sw = code.Substring(code.Length - 2, 1)
            ' Suffix letters A to L give a "C" key and M to X give a "P" key. Any other letter
            ' leaves strCode empty, so the key lookup below normally fails.
            If sw >= "A" And sw <= "L" Then
                strCode = "C" & code.Substring(code.Length - 2)
            ElseIf sw >= "M" And sw <= "X" Then
                strCode = "P" & code.Substring(code.Length - 2)
            End If
            '-----Default Strike Price
            Try
                strPrice = CDbl(code.Substring(3, code.Length - 5))
                ' Three nested lookups must all succeed: commodity by stock ID, then the C/P
                ' month-year key, then the strike price.
                If Not tradeContracts.containComm(strStockID) Then Return False
                If Not tradeContracts.getComm(strStockID).ContainsKey(strCode) Then Return False
                If Not tradeContracts.getComm(strStockID).Item(strCode).ContainsKey(strPrice) Then Return False
                Return True
            Catch ex As Exception
                writeErrorLog("frmMain", "isValidContract", ex, "Get Strike Price", "", False)
                Return False
            End Try
        Catch ex As Exception
            ' The outer handler logs and falls out of the Function without a Return, so the caller
            ' gets the default False.
            writeErrorLog("frmMain", "isValidContract", ex, "", "", False)
        End Try
    End Function

#End Region

#Region "Subroutine on Forms Variables Control"

    Private Sub notifiedFromChart(ByVal formAction As Integer)
        Try
            Select Case formAction
                Case frmMarginTable.ACTION_OK

                Case frmMarginTable.ACTION_CANCEL

            End Select
        Catch ex As Exception
            writeErrorLog("frmMain", "notifiedFromChart", ex, "", "", False)
        End Try
    End Sub

    Private Sub notifiedFromMarginTable(ByVal formAction As Integer, ByVal contract As String)
        Try
            Select Case formAction
                Case frmMarginTable.ACTION_OK
                    ' On OK, the chosen contract is placed in the contract text box and the
                    ' display button is clicked in code, so it goes through the same path as a
                    ' typed entry. Cancel changes nothing.
                    Me.txt5BAID.Text = contract
                    Me.cmd5BADis.PerformClick()

                Case frmMarginTable.ACTION_CANCEL

            End Select
        Catch ex As Exception
            writeErrorLog("frmMain", "notifiedFromMarginTable", ex, "", "", False)
        End Try
    End Sub

    Private Sub notifiedFromOrderCfm(ByVal formAction As Integer)
        Try
            Select Case formAction
                Case frmOrderCfm.ACTION_OK

                Case frmOrderCfm.ACTION_CANCEL

            End Select
        Catch ex As Exception
            writeErrorLog("frmMain", "notifiedFromOrderCfm", ex, "", "", False)
        End Try
    End Sub

    Private Sub notifiedFromSOChg(ByVal formAction As Integer)
        Try
            Select Case formAction
                Case frmSOChg.ACTION_AMEND
                    ' Amend and remove both redraw the sell-order grid first and then write the
                    ' sell orders to file.
                    fgSORef()
                    writeSOFile()
                Case frmSOChg.ACTION_REMOVE
                    fgSORef()
                    writeSOFile()
                Case frmSOChg.ACTION_CANCEL

            End Select
        Catch ex As Exception
            writeErrorLog("frmMain", "notifiedFromSOChg", ex, "", "", False)
        End Try
    End Sub

    Private Sub notifiedFromTransferCfm(ByVal formAction As Integer, ByVal rtnType As Integer)
        Try
            Select Case formAction
                Case frmTransferCfm.ACTION_OK
                    ' A return type of 2 clears through cmdAdvClear3, and any other value clears
                    ' through cmdAdvClear1. The input log is then refreshed and tab 2 of sst_Adv2
                    ' is selected to show it.
                    If rtnType = 2 Then
                        cmdAdvClear3.PerformClick()
                    Else
                        cmdAdvClear1.PerformClick()
                    End If
                    fgInputLogRef()
                    Me.sst_Adv2.SelectedIndex = 2
                Case frmTransferCfm.ACTION_CANCEL

            End Select
        Catch ex As Exception
            writeErrorLog("frmMain", "notifiedFromTransferCfm", ex, "", "", False)
        End Try
    End Sub

    Private Sub notifiedFromCOrder(ByVal formAction As Integer)
        Try
            Select Case formAction
                Case frmCOrder.ACTION_AMEND

                Case frmCOrder.ACTION_WITHD

                Case frmCOrder.ACTION_EXIT

            End Select
        Catch ex As Exception
            writeErrorLog("frmMain", "notifiedFromCOrder", ex, "", "", False)
        End Try
    End Sub

    Private Sub notifiedFromApproval(ByVal formAction As Integer, ByVal result As Boolean)
        Try
            Select Case formAction
                Case frmApproval.ACTION_APPROVE
                    ' A False result means another party already handled the order, and the same
                    ' message is shown whether approving or rejecting.
                    If Not result Then
                        MsgBox("This order has already been processed by other parties.")
                    End If
                Case frmApproval.ACTION_REJECT
                    If Not result Then
                        MsgBox("This order has already been processed by other parties.")
                    End If
                Case frmCOrder.ACTION_EXIT

            End Select
        Catch ex As Exception
            writeErrorLog("frmMain", "notifiedFromApproval", ex, "", "", False)
        End Try
    End Sub

    Private Sub notifiedFromUserDefineCon(ByVal formAction As Integer, ByVal rtnID As Integer)
        Try
            Select Case formAction
                Case frmUserDefineCon.ACTION_OK
                    ' The user-defined set is saved before it is shown, so showMDdataByID reads
                    ' the saved entry for rtnID.
                    saveUserDefinedContracts(rtnID)
                    showMDdataByID(rtnID)
                Case frmUserDefineCon.ACTION_CANCEL

            End Select
        Catch ex As Exception
            writeErrorLog("frmMain", "notifiedFromUserDefineCon", ex, "", "", False)
        Finally
            ' Runs on OK, on cancel and after a logged error alike, so the three user-defined
            ' buttons always end up enabled.
            cmdMDMDStUsr.Enabled = True
            cmdMDMDStUs2.Enabled = True
            cmdMDMDStUs3.Enabled = True
        End Try
    End Sub

#End Region

#End Region

End Class

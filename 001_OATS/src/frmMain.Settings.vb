' Keeps the account list and the order-entry settings of the main form in step with the settings
' grids and controls, and opens the order form from the outstanding and pending order grids.
' cmdSetACOK_Click rebuilds uAcctCollection and uAcctAliasCollection from the fgSetAC grid, saves
' the grid to ACCOUNT.TXT, blanks it, and then calls loadSetAcct(False) to repaint the grid and
' combo boxes from the new collection. loadSetEO copies the shared settings variables into the
' controls after loadSetEOFile runs. cmdSetEOOK_Click checks the controls, writes the values back
' to those variables, and persists them through saveSetEO.
Imports System.io
Imports OATS.Common
Imports COMTypeLib = OATS.COMTypeLib
Imports Microsoft.Office.Interop
Imports System.IO.Ports

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	' ------------- SET AC -------------
	' ------------- SET EO -------------
	Public WithEvents chkPerWarn As System.Windows.Forms.CheckBox
	''' <summary>
	''' Holds the price warning as a percent, such as 5 for 5%; it can only be edited while
	''' chkPerWarn is checked.
	''' </summary>
	Public WithEvents txtPerWarn As System.Windows.Forms.TextBox
	''' <summary>
	''' Default contract quantity; on save it must be at least 1 and no more than MaxDContract.
	''' </summary>
	Public WithEvents txtSetEODfQty As System.Windows.Forms.TextBox
	''' <summary>
	''' Maximum contracts per trade; loadSetEO makes it editable only when MaxDContract is above
	''' zero.
	''' </summary>
	Public WithEvents txtSetEOMDfQty As System.Windows.Forms.TextBox
	Public WithEvents chkSetEODnPop As System.Windows.Forms.CheckBox
	Public WithEvents chkSetEODnSnd As System.Windows.Forms.CheckBox
	''' <summary>
	''' Absolute price deviation that triggers a warning; it can only be edited while chkIPWarn is
	''' checked.
	''' </summary>
	Public WithEvents txtIPDevWarn As System.Windows.Forms.TextBox
	Public WithEvents chkIPWarn As System.Windows.Forms.CheckBox

#Region "Settings"

    ' ============================= SET EO ============================= 
#Region "SetEO"
    ''' <summary>
    ''' Replaces both account collections with fresh ones, so accounts removed from the grid do not
    ''' survive. Only rows 1 to 200 are read, and a row counts only when its code column (1) is not
    ''' blank.
    ''' </summary>
    Private Sub cmdSetACOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetACOK.Click

        Dim newAct As clsAccount
        Dim strSAC As String

        Try
            ' OK button Click to reload account file from SET AC Grid
            cboEOAcct.Items.Clear()
            cboMDAVAcct.Items.Clear()
            cboAdvAcct.Items.Clear()
            uAcctCollection = Nothing
            uAcctCollection = New Collection '(Per Session
            uAcctAliasCollection = Nothing
            uAcctAliasCollection = New Collection

            With fgSetAC
                Dim i As Integer
                For i = 1 To 200
                    If Not IsNothing(.Item(i, 1)) AndAlso .Item(i, 1).Trim.Length > 0 Then
                        newAct = New clsAccount
                        newAct.AcctCode = .Item(i, 1)
                        If Not IsNothing(.Item(i, 0)) Then newAct.ACAlias = .Item(i, 0)
                        If Not IsNothing(.Item(i, 2)) Then newAct.telephone = .Item(i, 2)

                        ' These entries are added as typed, but they do not last:
                        ' loadSetAcct(False) at the end clears the combos and refills them with
                        ' upper-cased codes.
                        cboEOAcct.Items.Add(.Item(i, 1))
                        cboMDAVAcct.Items.Add(.Item(i, 1))
                        cboAdvAcct.Items.Add(.Item(i, 1))

                        Try
                            ' The account code is the collection key. A second row with the same
                            ' code throws ArgumentException, which is ignored, so the first row
                            ' wins.
                            uAcctCollection.Add(newAct, newAct.AcctCode)
                        Catch ex As ArgumentException
                        End Try

                        ' 04/11/2005 - store Account alias also in the collection
                        If Not IsNothing(newAct.ACAlias) AndAlso newAct.ACAlias.Length > 0 Then
                            Try
                                ' Maps alias to account code. A repeated alias is likewise dropped
                                ' in favour of the first one.
                                uAcctAliasCollection.Add(newAct.AcctCode, newAct.ACAlias)
                            Catch ex As ArgumentException
                            End Try
                        End If

                        newAct = Nothing
                    End If
                Next
            End With

            ' save file
            Dim objEncoding As New System.Text.UnicodeEncoding
            strSAC = Application.StartupPath & "\CONFIG\ACCOUNT.TXT"
            ' The config folder is created before SaveGrid so the save does not fail when the
            ' folder is missing.
            Directory.CreateDirectory(Application.StartupPath & PATH_CONFIG)
            ' Writes the grid as comma-separated Unicode text with visible cells only.
            fgSetAC.SaveGrid(strSAC, C1.Win.C1FlexGrid.FileFormatEnum.TextComma, C1.Win.C1FlexGrid.FileFlags.VisibleOnly, objEncoding)

            With fgSetAC
                Dim j As Integer
                ' Blanks every non-fixed row. loadSetAcct writes only rows 1 to Count, so rows
                ' left by deleted accounts would otherwise still show.
                For j = .Rows.Fixed To .Rows.Count - 1
                    .Rows(j).Clear(C1.Win.C1FlexGrid.ClearFlags.Content)
                Next
            End With
            ' rebind data to account list 
            loadSetAcct(False)
            MsgBox(LangStr(60)) '"Setup account completed successfully."

        Catch ex As Exception
            ' Errors are logged under the name btnSettings_SetAccount_Click, not this handler's
            ' own name.
            writeErrorLog("frmMain", "btnSettings_SetAccount_Click", ex, "", "", False)
        End Try

    End Sub

    ''' <summary>
    ''' getInstance(0) returns Nothing while another search form is open, and the user is then told
    ''' to close it. When the search form closes, it reports back through notifiedFromSearchAcct.
    ''' </summary>
    Private Sub cmdSetACS_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSetACS.Click
        Try
            Dim frmSearch As frmSearchAcct
            frmSearch = frmSearchAcct.getInstance(0)
            If Not IsNothing(frmSearch) Then
                frmSearch.Owner = Me
                frmSearch.whenThisFormClose = AddressOf notifiedFromSearchAcct
                frmSearch.initForm(acctList, "cmdSetACS")
                frmSearch.Show()
                frmSearch.BringToFront()
            Else
                MsgBox(LangStr(415)) '"Please close Search Account Form before proceed!" 
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    'Must call only after File Setting is load !
    Private Sub loadSetAcct(Optional ByVal fromFile As Boolean = True)

        ' Clears the three account combos and, when fromFile is True, reloads uAcctCollection with
        ' loadSetAcctFile. Collection item i is then shown on grid row i, with alias in column 0,
        ' code in column 1 and telephone in column 2.
        Dim i As Integer

        Try
            cboEOAcct.Items.Clear()
            cboAdvAcct.Items.Clear()
            cboMDAVAcct.Items.Clear()

            If fromFile Then ' if call by form then re-read from file
                loadSetAcctFile()
            End If

            ' Ver 1.0.1.0  FORMAT: Display in order Account-Alias No.
            For i = 1 To uAcctCollection.Count
                With fgSetAC
                    ' Redraw is switched off around each row's three cell writes and back on after
                    ' them.
                    .Redraw = False
                    ' A missing alias leaves the cell as it was, which is blank after
                    ' cmdSetACOK_Click has cleared the grid.
                    If Not IsNothing(uAcctCollection.Item(i).ACalias) Then .Item(i, 0) = uAcctCollection.Item(i).ACalias
                    .Item(i, 1) = uAcctCollection.Item(i).Acctcode
                    .Item(i, 2) = uAcctCollection.Item(i).telephone
                    .Redraw = True
                End With

                ' Accounts with an empty code are shown in the grid but left out of the combos.
                If uAcctCollection.Item(i).AcctCode <> "" Then
                    cboEOAcct.Items.Add(UCase(uAcctCollection.Item(i).AcctCode))
                    cboAdvAcct.Items.Add(UCase(uAcctCollection.Item(i).AcctCode))
                    cboMDAVAcct.Items.Add(UCase(uAcctCollection.Item(i).AcctCode))
                End If
            Next

        Catch ex As Exception
            writeErrorLog("frmMain", "loadSetAcct", ex, "", "", False)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the order-entry settings controls from the shared variables that loadSetEOFile sets.
    ''' </summary>
    Private Sub loadSetEO()

        Try
            ' Take data from Setting Screen
            loadSetEOFile()
            ' The plus and minus buttons step the quantity by QtyEOQty and show that step as their
            ' caption.
            cmdEOQtyP.Text = "+ " & CStr(QtyEOQty)
            cmdEOQtyM.Text = "- " & CStr(QtyEOQty)
            txtSetEODfQty.Text = CInt(DefQty)
            txtSetEOMDfQty.Text = CInt(MaxDContract)
            If DnPopup = True Then
                chkSetEODnPop.Checked = True
            Else
                chkSetEODnPop.Checked = False
            End If

            If DnSound = True Then
                chkSetEODnSnd.Checked = True
            Else
                chkSetEODnSnd.Checked = False
            End If

            If SetQty = True Then
                chkSetEOQty.Checked = True
            Else
                chkSetEOQty.Checked = False
            End If

            If lockWarnPoint = True Then
                chkIPWarn.Checked = True
                ' Shown with thousand separators and two or three decimals, so 1234.5 shows as
                ' 1,234.50.
                txtIPDevWarn.Text = Format(warnPoint, "#,##0.00#")
                txtIPDevWarn.ReadOnly = False
                txtIPDevWarn.BackColor = System.Drawing.Color.White
            Else
                txtIPDevWarn.ReadOnly = True
                ' This grey background, together with ReadOnly, marks the box as disabled. The
                ' same pattern is used for txtPerWarn and in the checkbox handlers.
                txtIPDevWarn.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
                txtIPDevWarn.Text = "0.00"
            End If

            If lockWarnPercent = True Then
                chkPerWarn.Checked = True
                ' warnPercent is held as a fraction and shown as a percent. For example,
                ' 0.05 shows as 5, and 0.025 shows as 2.5.
                txtPerWarn.Text = CStr(warnPercent * 100)
                txtPerWarn.ReadOnly = False
                txtPerWarn.BackColor = Color.White
            Else
                txtPerWarn.ReadOnly = True
                txtPerWarn.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
                txtPerWarn.Text = "0.00"
            End If

            ' Only indexes 0 to 3 are taken from StartUpList. Any other non-negative value falls
            ' back to the first list.
            If IsNumeric(StartUpList) AndAlso StartUpList < 4 Then
                cboDefList.SelectedIndex = StartUpList
            Else
                cboDefList.SelectedIndex = 0
            End If

            ' When MaxDContract is not positive, the box keeps the state set at design time.
            If MaxDContract > 0 Then ' Give user to change this info if need(may be same user has near expiry date)
                txtSetEOMDfQty.ReadOnly = False
                txtSetEOMDfQty.BackColor = System.Drawing.SystemColors.Window
            End If

        Catch ex As Exception
            writeErrorLog("frmMain", "loadSetEO", ex, "", "", False)
        End Try

    End Sub

    ''' <summary>
    ''' Checks run in order, and each failure exits before saveSetEO, so nothing is persisted. A
    ''' server update of the maximum that has already succeeded stays in place, however, even if a
    ''' later check fails.
    ''' </summary>
    Private Sub cmdSetEOOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetEOOK.Click

        Dim result As String

        Try
            ' The maximum is checked only when its box is editable. Otherwise MaxDContract stays
            ' as loaded.
            If txtSetEOMDfQty.ReadOnly = False Then
                If txtSetEOMDfQty.Text Is Nothing OrElse txtSetEOMDfQty.Text.Length = 0 Then
                    MsgBox(LangStr(457), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly) '"Must input Maximum Contract allow per trade!"
                    txtSetEOMDfQty.Focus()
                    Exit Sub
                End If
                If Not IsNumeric(txtSetEOMDfQty.Text) Then
                    MsgBox(LangStr(458), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly) '"Maximum Contract allow MUST only contains number!"
                    txtSetEOMDfQty.Focus()
                    Exit Sub
                End If

                ' The server is contacted only when the value has changed, and it must fall in 1
                ' to maxContractLimit. For example, with a limit of 100, 150 is rejected and 0 is
                ' rejected.
                If MaxDContract <> CInt(txtSetEOMDfQty.Text) Then ' check no need contact RENVOFEN server if value not change
                    If CInt(txtSetEOMDfQty.Text) > maxContractLimit Then
                        MsgBox(String.Format(LangStr(459), maxContractLimit), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly) '"Maximum Contract allow per trade can not exceed : " & maxContractLimit
                        txtSetEOMDfQty.Focus()
                        Exit Sub
                    ElseIf CInt(txtSetEOMDfQty.Text) <= 0 Then
                        MsgBox(LangStr(460), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly) '"Maximum Contract allow per trade must be greater than 0"
                        txtSetEOMDfQty.Focus()
                        Exit Sub
                    Else ' Related flowchart document : "Send Maximum No Of Contact to OM Server"
                        ' The server answers "T" on success. MaxDContract is updated only then, so
                        ' a refused change keeps the old maximum.
                        result = rmOATS.SetMaxDContract(LoginAcct, CInt(txtSetEOMDfQty.Text))
                        If result = "T" Then
                            MaxDContract = CInt(txtSetEOMDfQty.Text)
                        Else
                            MsgBox(LangStr(461), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly) '"Cannot register the change of maximum contract allowed per trade to RENVOFEN server. Please contact software vendor!"
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' Text that is not numeric makes CLng throw; the Catch below logs it without showing a
            ' message.
            DefQty = CLng(txtSetEODfQty.Text)
            If DefQty < 1 Then
                MsgBox(LangStr(61), MsgBoxStyle.Exclamation) '"Ensure that the Default Contract is a positive number"
                With txtSetEODfQty
                    .Focus()
                    .SelectionStart = 0
                    .SelectionLength = Len(.Text)
                End With
                Exit Sub
            End If

            ' Checked against MaxDContract after any update above. With a maximum of 50, a default
            ' of 60 is refused.
            If DefQty > MaxDContract Then
                MsgBox(LangStr(62), MsgBoxStyle.Exclamation) '"Ensure that the Default Contract is less than Setting Maximum Contract"
                With txtSetEODfQty
                    .Focus()
                    .SelectionStart = 0
                    .SelectionLength = Len(.Text)
                End With
                Exit Sub
            End If

            ' Both warning flags and values are reset first, so an unchecked box saves as False
            ' with 0.
            lockWarnPoint = False
            warnPoint = 0
            If chkIPWarn.Checked = True Then
                ' Only amounts strictly above zero are accepted.
                If Not IsNumeric(txtIPDevWarn.Text) OrElse CDbl(txtIPDevWarn.Text) <= 0 Then '03/01/2007 mark CDbl(..)>=0 changed to <=0
                    MsgBox(LangStr(63), MsgBoxStyle.Exclamation) '"Invalid price change warning amount"
                    With txtIPDevWarn
                        .Focus()
                        .SelectionStart = 0
                        .SelectionLength = Len(.Text)
                    End With
                    Exit Sub
                End If
                warnPoint = CDbl(txtIPDevWarn.Text)
                lockWarnPoint = True
            End If

            lockWarnPercent = False
            warnPercent = 0
            If chkPerWarn.Checked = True Then
                ' Same rule as the point warning: the percent must be numeric and greater than
                ' zero.
                If Not IsNumeric(txtPerWarn.Text) OrElse CDbl(txtPerWarn.Text) <= 0 Then
                    MsgBox(LangStr(63), MsgBoxStyle.Exclamation) '"Invalid price change warning amount"
                    With txtPerWarn
                        .Focus()
                        .SelectionStart = 0
                        .SelectionLength = Len(.Text)
                    End With
                    Exit Sub
                End If
                ' The percentage is entered as a percent and stored as a fraction, for
                ' example 5 becomes 0.05.
                warnPercent = CDbl(txtPerWarn.Text) / 100
                ' For example, 2.5 typed here is stored as 0.025, which loadSetEO shows again as
                ' 2.5.
                lockWarnPercent = True
            End If

            If chkSetEODnPop.Checked = True Then DnPopup = True Else DnPopup = False
            If chkSetEODnSnd.Checked = True Then DnSound = True Else DnSound = False
            If chkSetEOQty.Checked = True Then SetQty = True Else SetQty = False

            ' Stores the selected index that loadSetEO restores on the next load.
            StartUpList = cboDefList.SelectedIndex

            ' Persists all settings together, including the StartUpList just read from the combo.
            saveSetEO(DefQty, DnPopup, DnSound, lockWarnPoint, lockWarnPercent, warnPoint, warnPercent, SetQty, StartUpList)

            ' Restore change value to Setting EO Textbox
            QtyEOQty = DefQty
            ' The step buttons and the order-entry quantity box take the new default at once.
            cmdEOQtyP.Text = "+ " & CStr(QtyEOQty)
            cmdEOQtyM.Text = "- " & CStr(QtyEOQty)
            cboEOSetQty.Text = CInt(DefQty)

            MsgBox(LangStr(64), MsgBoxStyle.Information) '"Order Entry Settings successfully."

        Catch ex As Exception
            writeErrorLog("frmMain", "cmdSetEOOK_Click", ex, "", "", False)
        End Try

    End Sub

    ''' <summary>
    ''' Unchecking locks the box and sets it to "0". cmdSetEOOK_Click ignores the text while
    ''' unchecked.
    ''' </summary>
    Private Sub chkIPWarn_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkIPWarn.CheckStateChanged

        If chkIPWarn.Checked Then
            txtIPDevWarn.ReadOnly = False
            txtIPDevWarn.BackColor = System.Drawing.Color.White
        Else
            txtIPDevWarn.ReadOnly = True
            txtIPDevWarn.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
            txtIPDevWarn.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as chkIPWarn, applied to the percentage box.
    ''' </summary>
    Private Sub chkPerWarn_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPerWarn.CheckStateChanged

        If chkPerWarn.Checked Then
            txtPerWarn.ReadOnly = False
            txtPerWarn.BackColor = System.Drawing.Color.White
        Else
            txtPerWarn.ReadOnly = True
            txtPerWarn.BackColor = System.Drawing.ColorTranslator.FromOle(&HE0E0E0)
            txtPerWarn.Text = "0"
        End If
    End Sub
#End Region

#Region "frmCOrder"

    ''' <summary>
    ''' Opens frmCOrder for the outstanding order under the mouse. User type "0" is allowed outside
    ''' mode "H" only as a branch manager in mode "B". User type "2" in mode "I" needs IsInternetAE
    ''' to be true.
    ''' </summary>
    Private Sub fgOO_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fgOO.DoubleClick

        ' 27/08/2014 Offline Change
        ' Only Main Office can active supervisor after  05/09/2013
        If usertype = "0" AndAlso programMode <> "H" Then
            ' Only branch manager allow to exec quick cancel at branch (user login H branch)
            If Not IsBranchManager OrElse programMode <> "B" Then
                MessageBox.Show("Supervisor can only login at company main office!", title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        If usertype = "2" AndAlso programMode = "I" Then ' External Dealer case,
            ' VolatileRead reads the current value of IsInternetAE rather than one cached by the
            ' compiler or processor.
            If System.Threading.Thread.VolatileRead(IsInternetAE) = False Then
                MessageBox.Show("You cannot input/ withdraw any orders when you login outside company area.", title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        ' End - Offline 

        Dim sender As C1.Win.C1FlexGrid.C1FlexGrid = CType(eventSender, C1.Win.C1FlexGrid.C1FlexGrid)
        ' A double click on a fixed header row, or below the last row, does nothing.
        If sender.MouseRow >= sender.Rows.Fixed Then
            If sender.MouseRow > sender.Rows.Count - 1 Then Exit Sub

            ' The form instance and its close callback are set up before the key is checked. If
            ' the key is not in outList, the form is not shown.
            Dim frmOList As frmCOrder = frmCOrder.getInstance()
            frmOList.Owner = Me
            frmOList.whenThisFormClose = AddressOf notifiedFromCOrder

            ' Column 10 of the selected row (RowSel, not MouseRow) holds the key into outList.
            Dim cKey As String = sender.Rows(sender.RowSel).Item(10)
            If outList.ContainsKey(cKey) Then
                ' True opens the outstanding-order mode; fgOP passes False for pending orders.
                frmOList.initForm(outList.Item(cKey), True)
                frmOList.BringToFront()
                frmOList.Focus()
                frmOList.Show()
            End If
        End If
        Exit Sub

    End Sub

    ''' <summary>
    ''' A pending order opens frmCOrder in its withdraw-only mode, under the same login rules as
    ''' fgOO_DoubleClick.
    ''' </summary>
    Private Sub fgOP_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fgOP.DoubleClick
        If usertype = "0" AndAlso programMode <> "H" Then
            If Not IsBranchManager OrElse programMode <> "B" Then
                MessageBox.Show("Supervisor can only login at company main office!", title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If
        If usertype = "2" AndAlso programMode = "I" Then
            If System.Threading.Thread.VolatileRead(IsInternetAE) = False Then
                MessageBox.Show("You cannot input/ withdraw any orders when you login outside company area.", title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
        End If

        Dim sender As C1.Win.C1FlexGrid.C1FlexGrid = CType(eventSender, C1.Win.C1FlexGrid.C1FlexGrid)
        If sender.MouseRow >= sender.Rows.Fixed Then
            If sender.MouseRow > sender.Rows.Count - 1 Then Exit Sub

            ' Here the key is checked in penList before any frmCOrder instance is fetched.
            Dim cKey As String = sender.Rows(sender.RowSel).Item(10)
            If penList.ContainsKey(cKey) Then
                Dim frmOList As frmCOrder = frmCOrder.getInstance()
                frmOList.Owner = Me
                frmOList.whenThisFormClose = AddressOf notifiedFromCOrder
                frmOList.initForm(penList.Item(cKey), False)
                frmOList.BringToFront()
                frmOList.Focus()
                frmOList.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' For example, cash 1000 plus 200, 300 and 50 in data(7) to data(9) returns 1550.
    ''' </summary>
    Private Function computeStockAvaliableEquity(ByVal data() As String) As Double
        ' available equity = available cash (data(2)) + AP10 T-2 eq (data(7)) + AP11 T-2 eq (data(8)) + AP9 T-2 eq (data(9))
        Dim availCash As Double

        ' Arrays with fewer than ten elements make the function exit and return the Double default
        ' of 0.
        If UBound(data) < 9 Then Exit Function
        availCash = CDbl(data(2))
        Dim AP12T2val, AP12P2DC, AP10T2val, AP11T2val, AP9T2val As Double

        ' Every element from 2 to 9 that is read goes through CDbl, so any non-numeric one throws
        ' to the caller.
        AP12T2val = CDbl(data(5))
        AP12P2DC = CDbl(data(6))
        AP10T2val = CDbl(data(7))
        AP11T2val = CDbl(data(8))
        AP9T2val = CDbl(data(9))

        Dim AP9val As Double
        AP9val = AP9T2val
        Dim allEq18 As Double
        allEq18 = availCash + AP9val + AP10T2val + AP11T2val
        Return allEq18
    End Function

#End Region

#End Region

End Class

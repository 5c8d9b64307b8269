''' <summary>
''' The P/L chart and margin calculator: contracts added with a side, quantity and covered
''' quantity are kept (for the session) and drawn as one P/L line in frmPLChart. A double click
''' on a contract hands it to the caller, as a contract search does.
''' </summary>
Public Class frmPLExcelChart
    Inherits System.Windows.Forms.Form

    Protected Shared _form As frmPLExcelChart
    Public Delegate Sub onFormConfirmationClose(ByVal formAction As Integer, ByVal contSearchOwner As String, ByVal rtnCont As String)
    Public whenThisFormClose As onFormConfirmationClose

    ''' <summary>The contracts added so far (clsStoredContract), kept while the program runs.</summary>
    Private Shared storedContracts As New ArrayList
    Private searchOwner As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Shared Function getInstance() As frmPLExcelChart
        If IsNothing(_form) Then
            _form = New frmPLExcelChart
        End If
        Return _form
    End Function

    Public Sub initForm(ByVal cont As clsContract, ByVal stkList As ArrayList, ByVal optList As ArrayList, ByVal viewingOption As String, ByVal owner As String)
        Try
            searchOwner = owner
            Me.Text = LangStr(410)
            lblContractCode.Text = LangStr(155)
            lblBuySell.Text = LangStr(224)
            lblQuantity.Text = LangStr(226)
            lblCovered.Text = LangStr(402)
            cmdAddCont.Text = LangStr(400)
            cmdPLChart.Text = LangStr(398)
            Dim arr() As String = LangStr(396).Split("|")
            For i As Integer = 0 To arr.Length - 1
                fgStoredContracts.Item(0, i) = arr(i)
            Next
            cboBuySell.Items.Clear()
            cboBuySell.Items.AddRange(New Object() {LangStr(44), LangStr(45)})
            cboBuySell.SelectedIndex = 0
            txtContractCode.Text = viewingOption
        Catch ex As Exception
            writeErrorLog("frmPLExcelChart", "initForm", ex, "", "", False)
        End Try
    End Sub

    Public Sub fgStoredContractsRef()
        Try
            fgStoredContracts.Rows.Count = fgStoredContracts.Rows.Fixed
            Dim r As Integer = fgStoredContracts.Rows.Fixed
            For Each sc As clsStoredContract In storedContracts
                fgStoredContracts.Rows.Add()
                fgStoredContracts.Item(r, 0) = sc.Contract
                fgStoredContracts.Item(r, 1) = LangStr(IIf(sc.CallPut = "Call", 19, 20))
                fgStoredContracts.Item(r, 2) = sc.LotSize
                fgStoredContracts.Item(r, 3) = sc.LongQty
                fgStoredContracts.Item(r, 4) = sc.ShortQty
                fgStoredContracts.Item(r, 5) = sc.NetQty
                fgStoredContracts.Item(r, 6) = sc.CoverQty
                r += 1
            Next
        Catch ex As Exception
            writeErrorLog("frmPLExcelChart", "fgStoredContractsRef", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>Adds the quantities to the contract's row, making the row when the contract has none.</summary>
    Private Sub cmdAddCont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddCont.Click
        Try
            Dim code As String = UCase(Trim(txtContractCode.Text))
            If IsNothing(tradeContracts.getContractByString(code)) Then MsgBox(LangStr(7), MsgBoxStyle.Exclamation) : Exit Sub
            Dim sc As clsStoredContract = Nothing
            For Each c As clsStoredContract In storedContracts
                If c.Contract = code Then sc = c
            Next
            If IsNothing(sc) Then
                sc = New clsStoredContract
                sc.Contract = code
                sc.CallPut = IIf(isValidC(code), "Call", "Put")
                sc.LotSize = tradeStock.getCodeItem(code.Substring(0, 3)).LotSize
                storedContracts.Add(sc)
            End If
            If cboBuySell.SelectedIndex = 0 Then
                sc.LongQty += CInt(Val(numQuantity.Text))
            Else
                sc.ShortQty += CInt(Val(numQuantity.Text))
            End If
            sc.NetQty = sc.LongQty - sc.ShortQty
            sc.CoverQty += CInt(Val(numCovered.Text))
            fgStoredContractsRef()
        Catch ex As Exception
            writeErrorLog("frmPLExcelChart", "cmdAddCont_Click", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the P/L at expiry of the net positions, each share of a lot at the contract's last
    ''' price (its settlement price before a trade).
    ''' </summary>
    Private Sub cmdPLChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPLChart.Click
        Try
            Dim lines As New ArrayList
            For Each sc As clsStoredContract In storedContracts
                If sc.NetQty = 0 Then Continue For
                Dim c As clsContract.contract = tradeContracts.getContractByString(sc.Contract)
                lines.Add(New ContractInfo(sc.Contract, sc.NetQty * sc.LotSize, IIf(c.LastPrice > 0, c.LastPrice, c.SettlementPrice), sc.Contract.Substring(3, sc.Contract.Length - 5), sc.CallPut))
            Next
            If lines.Count = 0 Then MsgBox(LangStr(356), MsgBoxStyle.Exclamation) : Exit Sub
            Dim chart As New frmPLChart
            chart.Owner = Me
            chart.Text = LangStr(398)
            chart.Show()
            chart.PassValue(lines)
        Catch ex As Exception
            writeErrorLog("frmPLExcelChart", "cmdPLChart_Click", ex, "", "", False)
        End Try
    End Sub

    Private Sub fgStoredContracts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgStoredContracts.DoubleClick
        Try
            With fgStoredContracts
                If .RowSel < .Rows.Fixed OrElse .RowSel >= .Rows.Count Then Exit Sub
                ' The caller takes the pick as it takes one from the contract search.
                If Not IsNothing(whenThisFormClose) Then whenThisFormClose.Invoke(frmSearchCont.ACTION_OK, searchOwner, .Item(.RowSel, 0))
            End With
        Catch ex As Exception
            writeErrorLog("frmPLExcelChart", "fgStoredContracts_DoubleClick", ex, "", "", False)
        End Try
    End Sub

    Private Sub frmPLExcelChart_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        _form = Nothing
        Me.Dispose()
    End Sub
End Class

''' <summary>
''' Finds an option contract among the traded contracts by stock, month, call/put and strike, and
''' hands it back to the caller with the name of the button that opened the search.
''' </summary>
Public Class frmSearchCont
    Inherits System.Windows.Forms.Form

    Protected Shared _form As frmSearchCont
    Public Shared ACTION_OK As Integer = 1
    Public Shared ACTION_CANCEL As Integer = 0
    Public Delegate Sub onFormConfirmationClose(ByVal formAction As Integer, ByVal contSearchOwner As String, ByVal rtnCont As String)
    Public whenThisFormClose As onFormConfirmationClose

    Private cont As clsContract
    Private stkList As ArrayList
    ''' <summary>The call-month codes of the chosen stock, one behind cboMthYr (entry 0 is "All").</summary>
    Private optList As New ArrayList
    ''' <summary>Contract name of each grid row after the header.</summary>
    Private row2obj As New ArrayList
    Private searchOwner As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>Only one search window at a time: while it is open this returns Nothing.</summary>
    Public Shared Function getInstance(ByVal searchBy As Integer) As frmSearchCont
        If Not IsNothing(_form) Then Return Nothing
        _form = New frmSearchCont
        Return _form
    End Function

    Public Sub initForm(ByVal cont As clsContract, ByVal stkList As ArrayList, ByVal optList1 As ArrayList, ByVal owner As String)
        Try
            Me.cont = cont
            Me.stkList = stkList
            searchOwner = owner
            Me.Text = LangStr(297)
            cmdOK.Text = LangStr(294)
            cmdCancel.Text = LangStr(295)
            lblStrike.Text = LangStr(163).Split("|")(6)
            Dim arr() As String = LangStr(298).Split("|")
            For i As Integer = 0 To arr.Length - 1
                fgSearchList.Item(0, i) = arr(i)
            Next

            cboCallPut.Items.Clear()
            cboCallPut.Items.AddRange(New Object() {LangStr(280), LangStr(19), LangStr(20)})
            cboCallPut.SelectedIndex = 0
            cboCommodity.Items.Clear()
            For Each item As Object In stkList
                cboCommodity.Items.Add(item.StockNum & " - " & item.OptCode & " - " & item.StockName)
            Next
            ' Selecting the stock fills the months and the list.
            If cboCommodity.Items.Count > 0 Then cboCommodity.SelectedIndex = 0
        Catch ex As Exception
            writeErrorLog("frmSearchCont", "initForm", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>Fills cboMthYr with "All" and the months that the chosen stock has contracts in.</summary>
    Private Sub cboMthYrAdd()
        Try
            cboMthYr.Items.Clear()
            cboMthYr.Items.Add(LangStr(280))
            optList = stockMonths(cont, stkList(cboCommodity.SelectedIndex).OptCode)
            For Each mth As String In optList
                cboMthYr.Items.Add(LangStr(21 + getMonthIndexFromCode(mth(0))) & " " & getYearFromTMY(mth(1)))
            Next
            cboMthYr.SelectedIndex = 0
        Catch ex As Exception
            writeErrorLog("frmSearchCont", "cboMthYrAdd", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the chosen stock's contracts of the chosen month and side whose strike starts with
    ''' the typed digits, by month, calls before puts, then strike.
    ''' </summary>
    Private Sub showResult()
        Try
            fgSearchList.Redraw = False
            fgSearchList.Rows.Count = fgSearchList.Rows.Fixed
            row2obj.Clear()
            If cboCommodity.SelectedIndex < 0 OrElse cboMthYr.SelectedIndex < 0 Then Exit Sub
            Dim stk As Object = stkList(cboCommodity.SelectedIndex)
            Dim comm As Hashtable = cont.getComm(stk.OptCode)
            If IsNothing(comm) Then Exit Sub

            Dim months As New ArrayList
            If cboMthYr.SelectedIndex = 0 Then months.AddRange(optList) Else months.Add(optList(cboMthYr.SelectedIndex - 1))
            Dim strikeText As String = Trim(txtStrike.Text)
            Dim r As Integer = fgSearchList.Rows.Fixed
            For Each mth As String In months
                For Each side As String In New String() {"C", "P"}
                    If (side = "C" AndAlso cboCallPut.SelectedIndex = 2) OrElse (side = "P" AndAlso cboCallPut.SelectedIndex = 1) Then Continue For
                    ' Puts are filed under their own month letter, 12 after the call's.
                    Dim key As String = IIf(side = "C", "C" & mth, "P" & Chr(Asc(mth(0)) + 12) & mth(1))
                    If Not comm.ContainsKey(key) Then Continue For
                    Dim strikes As Hashtable = comm(key)
                    Dim strikeArr(strikes.Count - 1) As Double
                    strikes.Keys.CopyTo(strikeArr, 0)
                    Array.Sort(strikeArr)
                    For Each strike As Double In strikeArr
                        If Not CStr(strike).StartsWith(strikeText) Then Continue For
                        Dim name As String = strikes(strike).Name
                        fgSearchList.Rows.Add()
                        fgSearchList.Item(r, 0) = name
                        fgSearchList.Item(r, 1) = stk.StockName & " " & Format(strike, "#,##0.00#") & " " & LangStr(21 + getMonthIndexFromCode(mth(0))) & " " & getYearFromTMY(mth(1)) & " " & LangStr(IIf(side = "C", 19, 20))
                        row2obj.Add(name)
                        r += 1
                    Next
                Next
            Next
            ' The first contract found is selected, so OK or Enter takes it.
            fgSearchList.RowSel = IIf(r > fgSearchList.Rows.Fixed, fgSearchList.Rows.Fixed, -1)
        Catch ex As Exception
            writeErrorLog("frmSearchCont", "showResult", ex, "", "", False)
        Finally
            fgSearchList.Redraw = True
        End Try
    End Sub

    Private Sub cboCommodity_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCommodity.SelectedIndexChanged
        cboMthYrAdd()
        showResult()
    End Sub

    Private Sub filter_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMthYr.SelectedIndexChanged, cboCallPut.SelectedIndexChanged, txtStrike.TextChanged
        showResult()
    End Sub

    Private Sub txtStrike_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStrike.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            cmdOK.PerformClick()
        ElseIf Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> "."c AndAlso e.KeyChar <> ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    Private Sub fgSearchList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgSearchList.DoubleClick
        cmdOK.PerformClick()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            With fgSearchList
                If .RowSel < .Rows.Fixed OrElse .RowSel >= .Rows.Count Then Exit Sub
                If Not IsNothing(whenThisFormClose) Then whenThisFormClose.Invoke(ACTION_OK, searchOwner, row2obj(.RowSel - .Rows.Fixed))
            End With
            Me.Close()
        Catch ex As Exception
            writeErrorLog("frmSearchCont", "cmdOK_Click", ex, "", "", False)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            If Not IsNothing(whenThisFormClose) Then whenThisFormClose.Invoke(ACTION_CANCEL, searchOwner, "")
        Catch ex As Exception
            writeErrorLog("frmSearchCont", "cmdCancel_Click", ex, "", "", False)
        Finally
            Me.Close()
        End Try
    End Sub

    Private Sub frmSearchCont_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        _form = Nothing
        Me.Dispose()
    End Sub
End Class

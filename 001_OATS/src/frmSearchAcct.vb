''' <summary>
''' Finds an account of the session (acctList) by code, name or the alias the user gave it, and
''' hands the code back to the box of the button that opened the search.
''' </summary>
Public Class frmSearchAcct
    Inherits System.Windows.Forms.Form

    Protected Shared _form As frmSearchAcct
    Public Shared ACTION_OK As Integer = 1
    Public Shared ACTION_CANCEL As Integer = 0
    Public Delegate Sub onFormConfirmationClose(ByVal formAction As Integer, ByVal AcctSearchOwner As String, ByVal rtnValue As String)
    Public whenThisFormClose As onFormConfirmationClose

    Private accounts As Hashtable
    Private searchOwner As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Only one search window at a time: while it is open this returns Nothing, and the caller
    ''' asks the user to close it first.
    ''' </summary>
    Public Shared Function getInstance(ByVal searchBy As SearchFor) As frmSearchAcct
        If Not IsNothing(_form) Then Return Nothing
        _form = New frmSearchAcct
        Return _form
    End Function

    Public Sub initForm(ByVal accounts As Hashtable, ByVal owner As String)
        Try
            Me.accounts = accounts
            searchOwner = owner
            Me.Text = LangStr(293)
            cmdOK.Text = LangStr(294)
            cmdCancel.Text = LangStr(295)
            Dim arr() As String = LangStr(296).Split("|")
            For i As Integer = 0 To arr.Length - 1
                fgSearchAcct.Item(0, i) = arr(i)
            Next
            showResult()
        Catch ex As Exception
            writeErrorLog("frmSearchAcct", "initForm", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Lists, by code, the accounts whose code starts with the typed text, whose name holds it, or
    ''' whose alias in the user's account list starts with it.
    ''' </summary>
    Private Sub showResult()
        Try
            Dim key As String = UCase(Trim(txtSearch.Text))
            Dim aliased As New ArrayList
            For Each u As clsAccount In uAcctCollection
                If key <> "" AndAlso UCase(u.ACAlias & "").StartsWith(key) Then aliased.Add(UCase(u.AcctCode))
            Next

            Dim codes(accounts.Count - 1) As String
            accounts.Keys.CopyTo(codes, 0)
            Array.Sort(codes)

            fgSearchAcct.Redraw = False
            fgSearchAcct.Rows.Count = fgSearchAcct.Rows.Fixed
            Dim r As Integer = fgSearchAcct.Rows.Fixed
            For Each code As String In codes
                Dim a As Object = accounts(code)
                If key = "" OrElse code.StartsWith(key) OrElse UCase(a.Name & "").Contains(key) OrElse aliased.Contains(code) Then
                    fgSearchAcct.Rows.Add()
                    fgSearchAcct.Item(r, 0) = code
                    fgSearchAcct.Item(r, 1) = a.Name
                    fgSearchAcct.Item(r, 2) = a.AECode
                    fgSearchAcct.Item(r, 3) = Format(a.pBalance, "#,##0.00")
                    fgSearchAcct.Item(r, 4) = a.mobile
                    fgSearchAcct.Item(r, 5) = a.Status
                    fgSearchAcct.Item(r, 6) = IIf(a.isHedged, LangStr(418), LangStr(419))
                    r += 1
                End If
            Next
            ' The first account found is selected, so OK or Enter takes it.
            fgSearchAcct.RowSel = IIf(r > fgSearchAcct.Rows.Fixed, fgSearchAcct.Rows.Fixed, -1)
        Catch ex As Exception
            writeErrorLog("frmSearchAcct", "showResult", ex, "", "", False)
        Finally
            fgSearchAcct.Redraw = True
        End Try
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        showResult()
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            cmdOK.PerformClick()
        End If
    End Sub

    Private Sub fgSearchAcct_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgSearchAcct.DoubleClick
        cmdOK.PerformClick()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            With fgSearchAcct
                ' Nothing is picked while no account row is selected.
                If .RowSel < .Rows.Fixed OrElse .RowSel >= .Rows.Count Then Exit Sub
                If Not IsNothing(whenThisFormClose) Then whenThisFormClose.Invoke(ACTION_OK, searchOwner, CStr(.Item(.RowSel, 0)))
            End With
            Me.Close()
        Catch ex As Exception
            writeErrorLog("frmSearchAcct", "cmdOK_Click", ex, "", "", False)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            If Not IsNothing(whenThisFormClose) Then whenThisFormClose.Invoke(ACTION_CANCEL, searchOwner, "")
        Catch ex As Exception
            writeErrorLog("frmSearchAcct", "cmdCancel_Click", ex, "", "", False)
        Finally
            Me.Close()
        End Try
    End Sub

    Private Sub frmSearchAcct_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        _form = Nothing
        Me.Dispose()
    End Sub
End Class

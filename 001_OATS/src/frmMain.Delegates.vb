' Declares the delegate types used to marshal work onto the form's UI thread, the column positions
' of a grid, and a few small UI handlers. ShowOnTopMessage is safe to call from any thread: off
' the UI thread it re-invokes itself through Invoke and waits for the dialog's result. The other
' handlers open a help page chosen by language, guard the advisory checkbox with a user-type check
' and a confirmation, and show yield information.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Global Variables"
    Private Delegate Sub _approveOrder()
    Private Delegate Sub _loadAvgPrice()
    Private Delegate Sub _GetAcct()
    Private Delegate Sub _GetReqList()
    ''' <summary>
    ''' The three Boolean flags are passed through in the order declared.
    ''' </summary>
    Private Delegate Sub _LStkFilterRows(ByVal ac As Boolean, ByVal my As Boolean, ByVal dn As Boolean)
    Private Delegate Function _ExtendSession() As String

    ''' <summary>
    ''' Zero-based column indices, consecutive from 0 to 17, so the grid's column order must match
    ''' these values.
    ''' </summary>
    Public Enum FgMDAVCol
        Underlying = 0
        Contract = 1
        ExpMth = 2
        CallPut = 3
        BQty = 4
        AQty = 5
        NetQty = 6
        LastPx = 7
        SettPx = 8
        MVL = 9
        MVS = 10
        Margin = 11
        Cover = 12
        AvgBuy = 13
        AvgSell = 14
        PL = 15
        NetLongOpen = 16
        NetShortOpen = 17
    End Enum

    Public Delegate Sub _RecoverAllOrder()
    ''' <summary>
    ''' The signature must match ShowOnTopMessage exactly, because that method wraps itself in this
    ''' delegate to re-invoke on the UI thread.
    ''' </summary>
    Public Delegate Function ShowOnTopMsgDelegate(ByVal msg As String, ByVal title As String, ByVal autoClose As Boolean, ByVal autoCloseSeconds As Integer) As System.Windows.Forms.DialogResult
    Public Delegate Sub _displayWebServiceStatus()
    Private Delegate Sub _postFilterRowsCallback()

    Private Delegate Sub fgONMARefDelegate()
    Private Delegate Sub fgOPRefDelegate()


    Private Delegate Sub RefreshAmdOrderDelegate()
    Private Delegate Sub displayWDSStatusDelegate(ByVal b As System.Windows.Forms.Button, ByVal status As Integer)
    Public Delegate Sub showPopUpWindowDelegate(ByVal f As Object)
    Public Delegate Sub ShowExForm()
#End Region


    Public Function ShowOnTopMessage(ByVal msg As String, ByVal title As String, ByVal autoClose As Boolean, ByVal autoCloseSeconds As Integer) As System.Windows.Forms.DialogResult
        ' Invoke blocks the calling thread until the dialog closes on the UI thread, then returns
        ' the result as Object, which is cast back to DialogResult.
        If Me.InvokeRequired Then
            Dim dlgt As New ShowOnTopMsgDelegate(AddressOf ShowOnTopMessage)
            Return CType(Me.Invoke(dlgt, New Object() {msg, title, autoClose, autoCloseSeconds}), System.Windows.Forms.DialogResult)
        Else
            Dim f As frmCustomMsg
            Dim Result As System.Windows.Forms.DialogResult


            ' The message is passed as a one-element array, with a fixed suffix of ~:~-delimited
            ' fields appended.
            f = New frmCustomMsg(title, New String() {msg & "~:~~:~0~:~0"}, CustomMsgBtnType.OK)

            ' autoCloseSeconds is ignored unless autoClose is True.
            If autoClose Then
                f.SetAutoClose(autoCloseSeconds)
            End If
            ' Shown modally with this form as owner, so the call returns only once the dialog is
            ' dismissed or auto-closed.
            Result = f.ShowDialog(Me)

            Return Result
        End If
    End Function

    'call help web page
    Private Sub cmdCvPutHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCvPutHelp.Click
        Try
            ' Values 1 and 2 open the same page, and any other value opens nothing. Failures, such
            ' as no handler for the link, are logged rather than shown.
            Select Case modSetting.languageChosen
                Case 0
                    Process.Start("http://www.brokerage.example/en-us/product-and-service/stock-options/covered-put-example/")
                Case 1
                    Process.Start("http://www.brokerage.example/zh-hk/product-and-service/stock_options/covered-put-example/")
                Case 2
                    Process.Start("http://www.brokerage.example/zh-hk/product-and-service/stock_options/covered-put-example/")
            End Select
        Catch ex As Exception
            Call writeErrorLog("frmMain", "cmdCvPutHelp_Click", ex, "", "", False)
        End Try
    End Sub


    Private Sub chkAdvisory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdvisory.CheckedChanged
        Try
            Dim eoacct As String = cboEOAcct.Text

            ' Setting Checked to False raises this handler again, but both checks skip an
            ' unchecked box, so the re-entry does nothing.
            If chkAdvisory.Checked = True Then
                If usertype = "1" Then
                    System.Windows.Forms.MessageBox.Show(LangStr(463))
                    chkAdvisory.Checked = False
                    Exit Sub
                End If
            End If

            ' Any answer other than Yes, including closing the box, reverts the checkbox.
            If chkAdvisory.Checked = True Then
                Dim msgResult As System.Windows.Forms.DialogResult = System.Windows.Forms.MessageBox.Show(LangStr(464), LangStr(465), System.Windows.Forms.MessageBoxButtons.YesNo)
                If msgResult <> System.Windows.Forms.DialogResult.Yes Then
                    chkAdvisory.Checked = False
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            Call writeErrorLog("frmMain", "chkAdvisory_CheckedChanged", ex, "", "", False)
        End Try
    End Sub

    Private Sub cmdYieldInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdYieldInfo.Click
        Try
            ' Errors here are only logged, so a failure shows nothing to the user.
            System.Windows.Forms.MessageBox.Show(LangStr(470), title, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        Catch ex As Exception
            Call writeErrorLog("frmMain", "cmdYieldInfo_Click", ex, "", "", False)
        End Try
    End Sub

End Class

' Shows a full-screen embedded browser chart for one stock code, kept as a single shared form.
' Callers get the form from getInstance, pass the code to initForm before it loads, and may set
' whenThisFormClose. Closing reports ACTION_OK to that callback, then clears the shared reference.
Imports System.ComponentModel
Imports System.Resources



Public Class frmChart
    Protected Shared _form As frmChart
    Private stock As Integer = 0
    Private stockname As String
    Public Shared ACTION_OK As Integer = 1
    Public Shared ACTION_CANCEL As Integer = 0
    Sub New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Any earlier instance is disposed first, so each call returns a fresh form.
    ''' </summary>
    Public Shared Function getInstance() As frmChart
        If Not IsNothing(_form) Then
            _form.Dispose()
            _form = Nothing
        End If
        _form = New frmChart()
        Return _form
    End Function

    ''' <summary>
    ''' Must run before the form is shown, because the load handler reads stock to build the page
    ''' request; stockname is stored but never read here.
    ''' </summary>
    Public Sub initForm(ByVal stock As Integer, ByVal stockname As String)
        Try
            Me.stock = stock
            Me.stockname = stockname
        Catch ex As Exception
            writeErrorLog("frmChart", "initForm", ex, "", "", False)
        End Try
    End Sub

    Public Delegate Sub onFormConfirmationClose(ByVal orderAction As Integer)
    Public whenThisFormClose As onFormConfirmationClose

    Private Sub frmChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = "Cyrirel Chart"
            Me.Left = 0
            Me.Top = 0
            ' Leaves 30 pixels at the bottom; a 1080-pixel-high screen gives a 1050-pixel form.
            Me.Height = Screen.PrimaryScreen.Bounds.Height - 30
            Me.Width = Screen.PrimaryScreen.Bounds.Width

            AxWebBrowser.Silent = True

            AxWebBrowser.Navigate("http://www.chartvendor.example/FlashChart/stock_oats.asp?code=" & stock.ToString() & "&color=black")
        Catch ex As Exception
            writeErrorLog("frmChart", "frmChart_Load", ex, "web browser", "", False)
        End Try

    End Sub

    Private Sub frmMarginTable_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        _form = Nothing
        Me.Dispose()
    End Sub

    Private Sub frmChart_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Only ACTION_OK is ever reported here, never ACTION_CANCEL.
            If Not IsNothing(Me.whenThisFormClose) Then
                whenThisFormClose(ACTION_OK)
            End If
        Catch ex As Exception
            writeErrorLog("frmChart", "fgChart_Closing", ex, "", "", False)
        End Try
    End Sub

    Private Sub AxWebBrowser_DocumentComplete(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles AxWebBrowser.DocumentComplete
        ' Turns off page scrollbars each time a document finishes loading.
        AxWebBrowser.Document.body.setAttribute("scroll", "no")
    End Sub
End Class

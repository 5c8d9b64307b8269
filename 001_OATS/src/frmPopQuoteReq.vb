''' <summary>
''' A single shared message form: getInstance creates it on demand, initForm sets the message from a
''' state code, and closing clears the shared reference so the next getInstance builds a new form.
''' </summary>
Public Class frmPopQuoteReq
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Shared _form As frmPopQuoteReq

    Private Sub frmPopQuoteReq_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initComponentsLanguage()
    End Sub

    Public Shared Function getInstance() As frmPopQuoteReq

        If IsNothing(_form) Then
            _form = New frmPopQuoteReq
        End If

        getInstance = _form
    End Function

    Public Sub initForm(ByVal state As String)
        ' "T" and "O" each get their own message; any other code, including Nothing or an empty
        ' string, falls through to LangStr(310).
        If state = "T" Then
            lblPopQuoteMsg.Text = LangStr(308)
        ElseIf state = "O" Then
            lblPopQuoteMsg.Text = LangStr(309)
        Else
            lblPopQuoteMsg.Text = LangStr(310)
        End If
    End Sub

    Private Sub cmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click
        Me.Close()
    End Sub

    Private Sub frmPopQuoteReq_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Clearing the shared reference before Dispose keeps getInstance from handing back this
        ' disposed form.
        _form = Nothing
        Me.Dispose()
    End Sub

    Private Sub initComponentsLanguage()
        Me.Text = LangStr(59)
        cmdConfirm.Text = LangStr(144)
    End Sub
#End Region

End Class

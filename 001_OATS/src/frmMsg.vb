''' <summary>
''' Shows a message with localized captions; OK hides the window and copies its text into the main
''' form's message box.
''' </summary>
Public Class frmMsg
    Inherits System.Windows.Forms.Form

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Me.Hide()

        'Copy message to main form's text box
        modGlobal.fMain.txtBCMsg.Text = Me.txtMsg.Text
        'Return focus to form
        modGlobal.fMain.Show()
    End Sub
    Private Sub initComponentsLanguage()
        Me.Text = LangStr(143)
        cmdOK.Text = LangStr(144)
    End Sub
    ''' <summary>
    ''' Disposing this form ends the whole application.
    ''' </summary>
    Private Sub frmsg_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        Application.Exit()
    End Sub

    Private Sub frmMsg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        initComponentsLanguage()
    End Sub
End Class

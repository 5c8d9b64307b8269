''' <summary>
''' Asks for the password again when the login session has expired and resumes the session with
''' it; Cancel leaves the answer to the caller (which ends the program).
''' </summary>
Public Class frmResume
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub frmResume_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = LangStr(421)
        lblMsg.Text = LangStr(422)
        lblPwd.Text = LangStr(137)
        cmdOK.Text = LangStr(294)
        cmdCancel.Text = LangStr(295)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            ' The session to resume is the one the web service's cookie names.
            Dim session As System.Net.Cookie = rmOATS.CookieContainer.GetCookies(New Uri(rmOATS.Url))("ASP.NET_SessionId")
            If rmOATS.ResumeSession(LoginAcct, txtPwd.Text, machinename, If(IsNothing(session), "", session.Value)) = "T" Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                MsgBox(LangStr(3), MsgBoxStyle.Exclamation)
                txtPwd.Focus()
                txtPwd.SelectAll()
            End If
        Catch ex As Exception
            writeErrorLog("frmResume", "cmdOK_Click", ex, "", "", False)
            MsgBox(LangStr(5), MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub frmResume_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Me.Dispose()
    End Sub
End Class

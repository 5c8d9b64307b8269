''' <summary>
''' The popup of a system announcement that arrives on the order feed: its text and the time it
''' was sent.
''' </summary>
Public Class frmSysMsg
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub setAnnouncement(ByVal msg As String, ByVal msgTime As String)
        Try
            Me.Text = LangStr(365)
            lblTime.Text = LangStr(366) & " : " & msgTime
            cmdOK.Text = LangStr(367)
            ' Line breaks come through the web service as bare LFs, which a TextBox does not break on.
            txtMsg.Text = Replace(Replace(msg, vbCrLf, vbLf), vbLf, vbCrLf)
            txtMsg.SelectionLength = 0
        Catch ex As Exception
            writeErrorLog("frmSysMsg", "setAnnouncement", ex, "", "", False)
        End Try
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub frmSysMsg_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Me.Dispose()
    End Sub
End Class

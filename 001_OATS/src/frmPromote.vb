''' <summary>
''' Shows a small contact panel whose labels come from LangStr, with two link labels built from the
''' stored web and mail strings. Clicking a link hands the string to the shell through
''' Process.Start, which opens the default browser or starts a new mail message. The close button
''' just closes the form.
''' </summary>
Public Class frmPromote
    Inherits System.Windows.Forms.Form

    Private webUrl As String = "http://www.broker.example/excel-realtime/"
    Private mailAddr As String = "excelrt@broker.example"

#Region "       Windows Form Designer generated code  "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Private Sub frmPromote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Excel RealTime"
        lblWeb.Text = LangStr(433)
        lblTel.Text = LangStr(434)
        llbWeb.Text = Me.webUrl
        lblEmail.Text = LangStr(435)
        llbEmail.Text = Me.mailAddr
        lblMsg.Text = LangStr(436)

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub llbWeb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbWeb.LinkClicked
        System.Diagnostics.Process.Start(Me.webUrl)
    End Sub

    Private Sub llbEmail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbEmail.LinkClicked
        ' The mailto: prefix makes the shell route the address to the default mail client instead
        ' of a browser.
        System.Diagnostics.Process.Start("mailto:" & Me.mailAddr)
    End Sub
End Class

' Shows a message dialog with a title, a message and up to four clickable links. The constructor
' only stores these values, and the Load handler writes them into the caption, the message label
' and the four link labels in order. Each link entry is display text and a target joined by "~:~".
' Clicking a label passes its target to Process.Start.
Option Explicit On 
Option Strict On

Public Class frmCustomMsg

    Private message As String
    Private links() As String
    Private title As String

    Public Sub New(ByVal title As String, ByVal message As String, ByVal linkArr() As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.title = title
        Me.message = message
        links = linkArr
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmCustomMsg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim numOfLink As Integer
        Dim tmp() As String

        Me.Text = title
        Me.lblMsg.Text = message

        ' A Nothing array counts as zero links, so all four link labels are hidden.
        If IsNothing(links) Then
            numOfLink = 0
        Else
            numOfLink = links.Length
        End If

        ' For example, "Manual~:~manual.pdf" sets the label text to "Manual" and adds a link over
        ' all 6 characters with target "manual.pdf". An entry without the separator leaves the
        ' label visible with its current text and no link added. Text after a second separator is
        ' dropped.
        If numOfLink > 0 Then
            tmp = Split(links(0), "~:~")
            If tmp.Length > 1 Then
                Me.llbLink1.Text = tmp(0)
                Me.llbLink1.Links.Add(0, Me.llbLink1.Text.Length, tmp(1))
            End If
        Else
            Me.llbLink1.Visible = False
        End If

        If numOfLink > 1 Then
            tmp = Split(links(1), "~:~")
            If tmp.Length > 1 Then
                Me.llbLink2.Text = tmp(0)
                Me.llbLink2.Links.Add(0, Me.llbLink2.Text.Length, tmp(1))
            End If
        Else
            Me.llbLink2.Visible = False
        End If

        If numOfLink > 2 Then
            tmp = Split(links(2), "~:~")
            If tmp.Length > 1 Then
                Me.llbLink3.Text = tmp(0)
                Me.llbLink3.Links.Add(0, Me.llbLink3.Text.Length, tmp(1))
            End If
        Else
            Me.llbLink3.Visible = False
        End If

        ' Entries after the fourth are never read.
        If numOfLink > 3 Then
            tmp = Split(links(3), "~:~")
            If tmp.Length > 1 Then
                Me.llbLink4.Text = tmp(0)
                Me.llbLink4.Links.Add(0, Me.llbLink4.Text.Length, tmp(1))
            End If
        Else
            Me.llbLink4.Visible = False
        End If
    End Sub

    Private Sub llbLink1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbLink1.LinkClicked
        OpenLinkTarget(e.Link.LinkData.ToString())
    End Sub

    Private Sub llbLink2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbLink2.LinkClicked
        OpenLinkTarget(e.Link.LinkData.ToString())
    End Sub

    Private Sub llbLink3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbLink3.LinkClicked
        OpenLinkTarget(e.Link.LinkData.ToString())
    End Sub

    Private Sub llbLink4_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbLink4.LinkClicked
        OpenLinkTarget(e.Link.LinkData.ToString())
    End Sub

    ''' <summary>
    ''' If the target cannot be opened, the exception message is shown to the user under the
    ''' dialog's title and is not passed on.
    ''' </summary>
    Private Sub OpenLinkTarget(ByVal target As String)
        Try
            System.Diagnostics.Process.Start(target)
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, title)
        End Try
    End Sub
End Class

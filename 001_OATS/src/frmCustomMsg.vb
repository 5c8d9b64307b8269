' A message dialog that shows a title, up to two clickable link labels and a close button, and can
' close itself after a delay. The constructor only stores the title, link strings and button type,
' and the Load handler applies them to the controls. Each link string packs display text, link
' target, start position and length separated by "~:~", and clicking a link hands its stored
' target to Process.Start. If SetAutoClose was called, Load starts a one-shot timer that closes
' the form, and the timer is disposed when the form closes.
Imports System.Threading
Imports System.Timers

Public Class frmCustomMsg
    Inherits System.Windows.Forms.Form
    Dim links() As String
    Dim title As String
    Dim btnType As CustomMsgBtnType
    'Timer for auto close the form
    Dim closeTimer As System.Timers.Timer

    Public Sub New(ByVal title As String, ByVal linkArr() As String, ByVal buttonType As CustomMsgBtnType)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.title = title
        links = linkArr
        btnType = buttonType
    End Sub

    ''' <summary>
    ''' Call this before the form is shown, because only the Load handler starts the timer; calling
    ''' it after Load creates a timer that never runs.
    ''' </summary>
    Public Sub SetAutoClose(ByVal seconds As Integer)
        ' The interval is in milliseconds, so 5 seconds gives 5000.0.
        closeTimer = New System.Timers.Timer(seconds * 1000.0)

        ' With AutoReset off, Elapsed fires once.
        closeTimer.AutoReset = False
        ' Marshals Elapsed onto the form's UI thread so Me.Close runs on the thread that owns the
        ' form.
        closeTimer.SynchronizingObject = Me

        AddHandler closeTimer.Elapsed, AddressOf closeTimer_Elapsed
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Only the OK button type sets DialogResult to OK; other types leave it for Close to
        ' decide.
        If btnType = CustomMsgBtnType.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub

    Private Sub frmCustomMsg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = title
        Dim result() As String
        Dim linkCount As Integer = 0

        If Not links Is Nothing Then
            linkCount = links.Length
        End If

        If linkCount > 0 Then
            ' Four fields are expected, for example "See help~:~help.txt~:~4~:~4" shows "See help"
            ' and makes the 4 characters from index 4 open help.txt, since the fourth field is
            ' passed as the link length.
            result = Split(links(0), "~:~")
            If result.Length > 1 Then
                Me.llbLink1.Text = result(0)
                Dim iLinkStart As Integer = CInt(result(2))
                Dim iLinkEnd As Integer = CInt(result(3))

                Me.llbLink1.Links.Add(iLinkStart, iLinkEnd, result(1))
            End If
        Else
            llbLink1.Visible = False
        End If

        If linkCount > 1 Then
            result = Split(links(1), "~:~")
            If result.Length > 1 Then
                Me.llbLink2.Text = result(0)
                Dim iLinkStart As Integer = CInt(result(2))
                Dim iLinkEnd As Integer = CInt(result(3))

                Me.llbLink2.Links.Add(iLinkStart, iLinkEnd, result(1))
            End If
        Else
            llbLink2.Visible = False
        End If

        ' With exactly one link the second label is hidden, so the form and button move up 175
        ' pixels to close the gap; with no links nothing is resized.
        If linkCount = 1 Then
            Me.Size = New Drawing.Size(Me.Size.Width, Me.Size.Height - 175)
            btnClose.Location = New Point(btnClose.Location.X, btnClose.Location.Y - 175)
        End If

        If btnType = CustomMsgBtnType.OK Then
            ' Uses the localized entry when the language table and entry exist, falling back to
            ' "OK" otherwise.
            If LangStr Is Nothing OrElse LangStr(367) Is Nothing Then
                btnClose.Text = "OK"
            Else
                btnClose.Text = LangStr(367)
            End If
        End If

        ' Starting here makes the countdown begin when the form loads rather than when
        ' SetAutoClose was called.
        If Not closeTimer Is Nothing Then
            closeTimer.Start()
        End If
    End Sub

    Private Sub llbLink1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbLink1.LinkClicked
        '// Open the link
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
    End Sub

    Private Sub llbLink2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbLink2.LinkClicked
        '// Open the link
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
    End Sub

    Private Sub llbLink3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        '// Open the link
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
    End Sub

    Private Sub llbLink4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        '// Open the link
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
    End Sub

    Private Sub closeTimer_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs)
        Me.Close()
    End Sub

    Private Sub frmCustomMsg_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Not closeTimer Is Nothing Then closeTimer.Dispose()
    End Sub
End Class

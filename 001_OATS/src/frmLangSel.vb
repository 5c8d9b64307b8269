''' <summary>
''' Lets the user pick one of three display languages, then hides itself and shows fLogin. Building
''' the form writes the current process id to the registry under "OATS"; a failure there is logged
''' and does not stop startup. If the program has command-line text, its third "~:~"-separated field
''' chooses the language, the controls are locked, and a timer does the same work as the OK button
''' without user input. Disposing this form ends the application, so the form is only ever hidden.
''' </summary>
Public Class frmLangSel

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        ' The launcher reads this id to tell a running copy from a stale one.
        Try
            ' Any exception from the registry write is caught and logged, so the constructor never
            ' fails because of it.
            writeProcessIDToRegistry("OATS", Process.GetCurrentProcess.Id)
        Catch ex As Exception
            writeErrorLog("frmLangSel", "New", ex, "writeProcessIDToRegistry", "", False)
        End Try
    End Sub

    Private Sub frmLangSel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Runs first so the stored choice is shown, and any command-line language set below then
        ' overrides it.
        initComponentsLanguage()

        cmdOK.Select()

        Dim tempAutoLogin As String
        Dim arrAutoLogin() As Object
        Dim tempStr As String

        ' Command() returns the whole command-line argument text as one string, or "" when there
        ' is none.
        tempAutoLogin = Command()

        If tempAutoLogin <> "" Then
            arrAutoLogin = Split(tempAutoLogin, "~:~")
            ' Fewer than three fields leaves the form for manual use; for example, "a~:~b" gives
            ' UBound 1 and exits here. "a~:~b~:~1" would select Traditional Chinese.
            If UBound(arrAutoLogin) < 2 Then Exit Sub
            tempStr = CStr(arrAutoLogin(2))
            Select Case tempStr
                Case "0"
                    opt_english.Checked = True
                Case "1"
                    opt_tradchi.Checked = True
                Case "2"
                    opt_simpchi.Checked = True
                Case Else
                    opt_english.Checked = True
            End Select

            setEnable(False)
            ' The tick handler applies the choice, so the OK button is not needed on the
            ' auto-login path.
            tmrAutoLogin.Enabled = True
        End If


    End Sub
    Public Sub initComponentsLanguage()

        Me.Text = "Language Select"

        ' Maps 0, 1 and 2 to the three options; any other stored value falls back to English.
        Select Case modSetting.languageChosen
            Case 0
                opt_english.Checked = True
            Case 1
                opt_tradchi.Checked = True
            Case 2
                opt_simpchi.Checked = True
            Case Else
                opt_english.Checked = True
        End Select

        Try
            opt_english.Text = "English"
            opt_tradchi.Text = "Traditional Chinese" & "/ 繁體中文"
            opt_simpchi.Text = "Simplified Chinese" & "/ 简体中文"
        Catch ex As Exception
            writeErrorLog("frmLangSel", "initComponentsLanguage()", ex, "", "", False)
        End Try

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        ' Checks the options in order, so English wins if none is checked. languageChosen is set
        ' before InitLangStr is called.
        If opt_english.Checked Then
            languageChosen = 0
        ElseIf opt_tradchi.Checked Then
            languageChosen = 1
        ElseIf opt_simpchi.Checked Then
            languageChosen = 2
        Else
            languageChosen = 0
        End If

        InitLangStr()

        ' Hide rather than Close: closing would dispose the form, and the Disposed handler would
        ' then exit the application.
        Me.Hide()
        fLogin.Show()
    End Sub

    Private Sub frmLangSel_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Disposing this form shuts down the whole application.
        Application.Exit()
    End Sub

    Private Sub setEnable(ByVal flag As Boolean)
        opt_english.Enabled = flag
        opt_tradchi.Enabled = flag
        opt_simpchi.Enabled = flag
        cmdOK.Enabled = flag
    End Sub

    Private Sub tmrAutoLogin_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAutoLogin.Tick
        Try
            ' Turned off first so the tick runs only once. Exceptions in this handler are caught
            ' and ignored.
            tmrAutoLogin.Enabled = False

            setEnable(False)

            If opt_english.Checked Then
                languageChosen = 0
            ElseIf opt_tradchi.Checked Then
                languageChosen = 1
            ElseIf opt_simpchi.Checked Then
                languageChosen = 2
            Else
                languageChosen = 0
            End If

            InitLangStr()

            Me.Hide()

            ' Controls are unlocked again before fLogin is shown, so the form is usable if it is
            ' displayed later.
            setEnable(True)
            fLogin.Show()
        Catch ex As Exception
        End Try
    End Sub

End Class

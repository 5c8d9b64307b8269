''' <summary>
''' The login (global fLogin): finds the server through the guidance page, checks the login name and
''' password, and the two-factor passcode where the server asks for one, then loads the session into
''' the globals and opens the agreement. A command line "login~:~password~:~language" logs in at once.
''' </summary>
Public Class frmLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True while txtPwd is being used to enter the two-factor passcode.
    ''' </summary>
    Private twoFAStep As Boolean = False
    Private paraArray() As Object
    Private guideUrl As String
    Private keyAppName As String
    Private pwd As String
    Private autoLogin As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            initComponentsLanguage()
            ' The language (field 2) was taken by frmLangSel; fields 0 and 1 are the login.
            Dim args() As String = Split(Command(), "~:~")
            If args.Length >= 3 Then
                txtLogin.Text = args(0)
                txtPwd.Text = args(1)
                autoLogin = True
            End If
            If rmOATS Is Nothing AndAlso Not initWebService() Then
                MessageBox.Show(LangStr(4), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            writeErrorLog("frmLogin", "frmLogin_Load", ex, "", "", False)
        End Try
    End Sub

    Private Sub frmLogin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            If autoLogin Then
                autoLogin = False
                doLogin(True)
            End If
        Catch ex As Exception
            writeErrorLog("frmLogin", "frmLogin_Shown", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Closing the login window ends the program, as frmLangSel stays hidden behind it.
    ''' </summary>
    Private Sub frmLogin_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        If e.CloseReason = CloseReason.UserClosing Then Application.Exit()
    End Sub

    Private Sub initComponentsLanguage()
        Me.Text = LangStr(139)
        lblLoginName.Text = LangStr(136)
        lblPwd.Text = LangStr(137)
        cmdChgPwd.Text = LangStr(138)
        cmdLogin.Text = LangStr(139)
        ' The company code is the launcher's comCode in CONFIG\globeSetting.txt.
        Dim comCode As String = ""
        Try
            Dim cfg As New clsConfigFile(Application.StartupPath & PATH_CONFIG & "\" & FILE_GLOBAL)
            cfg.loadFile()
            comCode = cfg.getValue("comCode") & ""
        Catch ex As Exception
        End Try
        lblComCode.Text = LangStr(452) & " " & comCode
        lblComCode.Visible = comCode.Length > 0
    End Sub

    ''' <summary>
    ''' The guidance pages are GUIDANCE_ADDRESS of config.txt beside the program, comma-separated. Each is
    ''' probed by a GuidanceConnector as the launcher does; the first to answer is read: its first line
    ''' holds the web service address, then the HKFE, SEHK and order feed addresses, split by "~:~".
    ''' False when no page answers.
    ''' </summary>
    Private Function initWebService() As Boolean
        Try
            Dim cfg As New clsConfigFile(System.IO.Path.Combine(Application.StartupPath, "config.txt"))
            cfg.loadFile()
            Dim addresses() As String = Split(cfg.getValue("GUIDANCE_ADDRESS") & "", ",")
            Dim allDone(addresses.Length - 1) As Threading.AutoResetEvent

            GuidanceConnector.addressIsSet = False
            GuidanceConnector.successGuidanceAddress = ""
            For i As Integer = 0 To addresses.Length - 1
                allDone(i) = New Threading.AutoResetEvent(False)
                Dim gc As New GuidanceConnector
                gc.wh = allDone(i)
                gc.address = Trim(addresses(i))
                ' The later pages are asked 3 seconds after the first, as the launcher does.
                gc.delay = IIf(i = 0, 0, 3000)
                Dim t As New Threading.Thread(AddressOf gc.connect)
                t.IsBackground = True
                t.Start()
            Next
            ' Each probe signals when it ends, answered or not: wait for the first answer or the last end.
            For i As Integer = 0 To addresses.Length - 1
                If Threading.WaitHandle.WaitAny(allDone, 20000) = Threading.WaitHandle.WaitTimeout OrElse GuidanceConnector.addressIsSet Then Exit For
            Next
            If Not GuidanceConnector.addressIsSet Then Return False

            Dim fields() As String
            Using wc As New WebClient(), sr As New System.IO.StreamReader(wc.OpenRead(GuidanceConnector.successGuidanceAddress))
                fields = Split(sr.ReadLine(), "~:~")
            End Using

            If Cookies Is Nothing Then Cookies = New CookieContainer()
            rmOATS = New WebServ.RM
            rmOATS.Url = fields(0)
            rmOATS.CookieContainer = Cookies
            If fields.Length > 3 Then
                HKFEFeedIP = fields(1)
                SEHKFeedIP = fields(2)
                OrderFeedIP = fields(3)
            End If
            Return True
        Catch ex As Exception
            writeErrorLog("frmLogin", "initWebService", ex, "", "", False)
            Return False
        End Try
    End Function

    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        Try
            If twoFAStep Then
                verifyPasscode()
            Else
                doLogin(False)
            End If
        Catch ex As Exception
            cmdLogin.Enabled = True
            writeErrorLog("frmLogin", "cmdLogin_Click", ex, "", "", False)
        End Try
    End Sub

    Private Sub cmdChgPwd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChgPwd.Click
        Try
            openChgPwd()
        Catch ex As Exception
            writeErrorLog("frmLogin", "cmdChgPwd_Click", ex, "", "", False)
        End Try
    End Sub

    Private Sub txtPwd_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPwd.KeyPress, txtLogin.KeyPress
        ' Enter in either box logs in as if Login were clicked.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            cmdLogin.PerformClick()
        End If
    End Sub

    ''' <summary>frmChgPwd before login: it needs the web service and writes the login name back here.</summary>
    Private Sub openChgPwd()
        If rmOATS Is Nothing AndAlso Not initWebService() Then
            MessageBox.Show(LangStr(4), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim f As New frmChgPwd
        f.afLogin = False
        f.txtLogin.Text = txtLogin.Text
        f.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Checks the login with CheckLogin_2FA (CheckLoginAuto from the command line). Single-letter replies
    ''' are refusals; otherwise the "~:~" fields start with the login number, and field 1 "2FA" asks for
    ''' the passcode, "I" for a new password.
    ''' </summary>
    Private Sub doLogin(ByVal auto As Boolean)
        Dim failMsg As Integer = IIf(auto, 393, 3)
        If Len(txtLogin.Text) = 0 Then
            MessageBox.Show(LangStr(81), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtLogin.Focus()
            Exit Sub
        End If
        If rmOATS Is Nothing AndAlso Not initWebService() Then
            MessageBox.Show(LangStr(4), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim reply As String
        cmdLogin.Enabled = False
        Try
            machinename = Environment.MachineName
            If auto Then
                reply = rmOATS.CheckLoginAuto(txtLogin.Text, txtPwd.Text, machinename)
            Else
                reply = rmOATS.CheckLogin_2FA(txtLogin.Text, txtPwd.Text, machinename)
            End If
        Catch ex As Exception
            writeErrorLog("frmLogin", "doLogin", ex, txtLogin.Text, "", False)
            MessageBox.Show(LangStr(5), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Finally
            cmdLogin.Enabled = True
        End Try

        Select Case Strings.Left(reply, 1)
            Case LOGIN_SUSPEND
                MessageBox.Show(LangStr(1), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case LOGIN_DOUBLE
                MessageBox.Show(LangStr(2), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case LOGIN_SMS_VERIFY
            Case LOGIN_FAIL
                MessageBox.Show(LangStr(failMsg), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case LOGIN_2FA_ACCT_NOT_EXIST
                MessageBox.Show(LangStr(449), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case Else
                Dim rets() As Object = Split(reply, "~:~")
                If Not IsNumeric(rets(0)) Then
                    MessageBox.Show(LangStr(failMsg), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ElseIf rets.Length > 1 AndAlso rets(1) = "2FA" Then
                    pwd = txtPwd.Text
                    twoFAStep = True
                    update2FAStateLayout()

                    Dim ArrayFA() As String = Split(rmOATS.Get2FAGuidingAddress(), "~:~")
                    keyAppName = ArrayFA(0)
                    guideUrl = ArrayFA(1)
                    ' paraArray is rets without its first field: {"2FA", bindCode, bindUrl} until the
                    ' user has bound the key app.
                    ReDim paraArray(rets.Length - 2)
                    Array.Copy(rets, 1, paraArray, 0, rets.Length - 1)
                    If paraArray.Length = 3 AndAlso paraArray(1) <> String.Empty Then
                        f2FA = New frm2FA(paraArray(1), paraArray(2), keyAppName, guideUrl)
                        f2FA.ShowDialog()
                    ElseIf paraArray.Length = 2 AndAlso paraArray(1) = "F" Then
                        MessageBox.Show("Failed to check 2FA user status")
                    End If
                ElseIf rets.Length > 1 AndAlso rets(1) = LOGIN_PW_EXP Then
                    rmOATS.LogOut(txtLogin.Text)
                    MessageBox.Show(LangStr(424), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    openChgPwd()
                Else
                    pwd = txtPwd.Text
                    loginDone()
                End If
        End Select
    End Sub

    ''' <summary>The passcode step: txtPwd holds the six-digit passcode, as frmChgPwd handles it.</summary>
    Private Sub verifyPasscode()
        If Not Regex.IsMatch(txtPwd.Text, "^\d{6}$") Then
            MessageBox.Show(LangStr(454), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            update2FAStateLayout()
            Return
        End If

        Dim rets() As String = Split(rmOATS.TwoFA_VerifyPasscode(txtLogin.Text, txtPwd.Text), "~:~")
        Select Case rets(0)
            Case "T"
                twoFAStep = False
                loginDone()
            Case "F"
                MessageBox.Show(LangStr(448), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                update2FAStateLayout()
            Case "E"
                MessageBox.Show(LangStr(449), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case "S", "I"
                MessageBox.Show(LangStr(1), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Case "P"
                MessageBox.Show(LangStr(450), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Back to the password: the next Login checks it again.
                twoFAStep = False
                update2FAStateLayout()
            Case "U"
                MessageBox.Show(LangStr(451), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                update2FAStateLayout()
                f2FA = New frm2FA(paraArray(1), paraArray(2), keyAppName, guideUrl)
                f2FA.ShowDialog()
            Case Else
                MessageBox.Show("Submmit error")
        End Select
    End Sub

    ''' <summary>
    ''' In the passcode step only txtPwd stays editable, emptied and relabelled; otherwise the password
    ''' label and the other controls come back.
    ''' </summary>
    Private Sub update2FAStateLayout()
        txtLogin.Enabled = Not twoFAStep
        cmdChgPwd.Enabled = Not twoFAStep
        txtPwd.Text = String.Empty
        If twoFAStep Then
            txtPwd.MaxLength = 6
            lblPwd.Text = LangStr(447)
            lblPwd.BackColor = Color.Yellow
        Else
            txtPwd.MaxLength = 14
            lblPwd.Text = LangStr(137)
            lblPwd.BackColor = Color.Transparent
        End If
        txtPwd.Focus()
    End Sub

    ''' <summary>
    ''' The login holds: the password reminder, the session loaded into the globals, then the agreement,
    ''' whose I Agree leads to the messages and the main window.
    ''' </summary>
    Private Sub loginDone()
        LoginAcct = txtLogin.Text
        LoginPwd = pwd
        Me.Hide()
        chkPwdReminder()
        loadSession()

        fMsg = New frmMsg
        fMain = New frmMain
        Dim fAgree As New frmAgreement
        fAgree.txtMsg.Text = AgreeMsg
        fAgree.Show()
    End Sub

    ''' <summary>
    ''' ChkPwReminder answers the days since the last password change when a reminder is due: Yes opens
    ''' the password change, No turns the reminder off.
    ''' </summary>
    Private Sub chkPwdReminder()
        Try
            Dim days As String = rmOATS.ChkPwReminder(LoginAcct)
            If IsNumeric(days) Then
                If MessageBox.Show(String.Format(LangStr(455), days), title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Dim f As New frmChgPwd
                    f.afLogin = True
                    f.ShowDialog()
                Else
                    rmOATS.ResetPwReminder(LoginAcct)
                End If
            End If
        Catch ex As Exception
            writeErrorLog("frmLogin", "chkPwdReminder", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the session into the globals, showing each step on the start-up progress form.
    ''' </summary>
    Private Sub loadSession()
        Dim steps() As MethodInvoker = {AddressOf loadAccounts, AddressOf loadRights, AddressOf loadContracts, AddressOf loadContractGroups, AddressOf loadAgreement}
        Dim fLoad As frmLoading = frmLoading.getInstance(frmLoading.STARTUP_FORM)
        fLoad.Show()
        For i As Integer = 0 To steps.Length - 1
            fLoad.updateProgress(LangStr(307), i / steps.Length)
            Try
                steps(i)()
            Catch ex As Exception
                writeErrorLog("frmLogin", "loadSession", ex, steps(i).Method.Name, "", True)
            End Try
        Next
        fLoad.updateProgress(LangStr(307), 1)
        fLoad.Close()
    End Sub

    ''' <summary>
    ''' GetAcct: records "~%~" of the eight fields of clsAccount's constructor, keyed by the upper-cased
    ''' code. They are the user's account list too until the Settings tab has saved one.
    ''' </summary>
    Private Sub loadAccounts()
        acctList.Clear()
        uAcctCollection = New Collection
        uAcctAliasCollection = New Collection
        For Each rec As String In Split(rmOATS.GetAcct(LoginAcct), "~%~")
            Dim f() As String = Split(rec, "~:~")
            If f.Length >= 8 Then
                acctList(UCase(f(0))) = New clsAccount(f(0), f(1), f(2), f(3), f(4), Val(f(5)), f(6), f(7))
                If Not uAcctCollection.Contains(f(0)) Then uAcctCollection.Add(New clsAccount(f(0), "", ""), f(0))
            End If
        Next
    End Sub

    ''' <summary>
    ''' The user's rights ("T" = yes), limits, margin factors ("MM~:~IM") and the notional-value
    ''' margin bands of the sell check.
    ''' </summary>
    Private Sub loadRights()
        IsSupervisor = rmOATS.CheckSupervisor(LoginAcct) = "T"
        IsBranchManager = rmOATS.CheckBranchManager(LoginAcct) = "T"
        IsInternetAE = rmOATS.CheckInternetAE(LoginAcct) = "T"
        EnableSMS = rmOATS.CheckEnableSMS(LoginAcct) = "T"
        isPriceFeed = rmOATS.CheckStockPriceFeed(LoginAcct) = "T"
        passOCWarn = rmOATS.GetPassOCWarn(LoginAcct) = "T"
        MaxDContract = rmOATS.GetMaxDContract(LoginAcct)
        Dim factors() As String = Split(rmOATS.GetMarginFactor(), "~:~")
        MM = Val(factors(0))
        IM = Val(factors(1))
        NotionalValue.SetIndLUTByWebSvrResult(rmOATS.GetNotionalLUT())
        NotionalValue.SetTotLUTByWebSvrResult(rmOATS.GetTotNotionalLUT())
    End Sub

    ''' <summary>
    ''' The expiries, then the contracts (records "~%~" of code and settlement price) and the default
    ''' chain (call and put codes in pairs, "~:~").
    ''' </summary>
    Private Sub loadContracts()
        clsContract.initExpiredDate()
        For Each rec As String In Split(rmOATS.NewgetContracts(), "~%~")
            Dim f() As String = Split(rec, "~:~")
            If f.Length >= 2 AndAlso tradeContracts.getContractByString(f(0)) Is Nothing Then tradeContracts.addContract(f(0), Val(f(1)), 0, 0, 0, 0)
        Next
        defaultContract.Clear()
        For Each c As String In Split(rmOATS.GetDefaultContracts(), "~:~")
            If c.Length > 0 Then defaultContract.Add(c)
        Next
    End Sub

    ''' <summary>The user's contract groups, as saveUserDefinedContracts sends them.</summary>
    Private Sub loadContractGroups()
        Dim groups() As String = Split(rmOATS.GetDefinedGroup(LoginAcct), "~%~")
        For i As Integer = 0 To userDefinedContracts.Length - 1
            userDefinedContracts(i) = New ArrayList
            If i < groups.Length Then
                For Each c As String In Split(groups(i), DELIMITER)
                    If c.Length > 0 Then userDefinedContracts(i).Add(c)
                Next
            End If
        Next
    End Sub

    Private Sub loadAgreement()
        Select Case languageChosen
            Case 1
                AgreeMsg = rmOATS.GetAgreement("C")
            Case 2
                AgreeMsg = rmOATS.GetAgreement("G")
            Case Else
                AgreeMsg = rmOATS.GetAgreement("E")
        End Select
    End Sub
End Class

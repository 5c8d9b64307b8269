' Drives a password-change dialog with three modes chosen by afLogin and twoFAStep: a normal
' change that needs the current password, a change after login that uses the stored LoginAcct and
' LoginPwd, and a second step that reuses the old-password box for a six-digit passcode.
' cmdConfirm_Click checks the input locally and asks rmOATS.ValidatePwd about the new password. In
' normal mode it then calls rmOATS.CheckLogin_2FA to learn whether a passcode is required before
' rmOATS.ChangePwd_2 makes the change. Update2FAStateLayout must run after each change of
' twoFAStep so the boxes and label match the mode. afLogin must be set before the form loads,
' because Load reads it to fill and lock the login box.
Option Strict Off
Option Explicit On

Imports System.Text.RegularExpressions

Public Class frmChgPwd
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' True while the form waits for a passcode. It is set only after CheckLogin_2FA reports "2FA"
    ''' and is cleared again on a "P" verify result.
    ''' </summary>
    Private twoFAStep As Boolean = False
    ''' <summary>
    ''' Holds the server fields that follow the numeric first part of the CheckLogin_2FA reply, so
    ''' that a "U" verify result can reopen frm2FA with the same values.
    ''' </summary>
    Private paraArray() As Object
    ''' <summary>
    ''' Saves the current password when the passcode step starts, because txtOPwd is then cleared
    ''' and reused for the passcode.
    ''' </summary>
    Private oldPW As String
    Private guideUrl As String
    Private keyAppName As String
    ''' <summary>
    ''' The caller sets this before the form is shown. It selects the after-login mode, which uses
    ''' the global LoginPwd in place of a typed old password.
    ''' </summary>
    Public afLogin As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub cmdConfirm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConfirm.Click
        Try
            Dim result As Boolean
            ' In the passcode step txtOPwd holds the passcode, and the new-password boxes stay
            ' locked with the values typed earlier.
            If twoFAStep Then
                ' The passcode must be exactly six digits: "012345" passes, while "12345" and "12
                ' 345" fail. Update2FAStateLayout then clears the box so the user can retry.
                If Not Regex.IsMatch(txtOPwd.Text, "^\d{6}$") Then
                    MessageBox.Show(LangStr(454), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Update2FAStateLayout()
                    Return
                End If

                Dim ret As String = rmOATS.TwoFA_VerifyPasscode(txtLogin.Text, txtOPwd.Text)
                ' The first "~:~"-separated part of the reply is a one-letter status code.
                Dim rets() As String = Split(ret, "~:~")
                Select Case rets(0)
                    Case "T"
                        ' Uses the password saved in oldPW, because txtOPwd now holds the
                        ' passcode. LogOut follows whether or not the change succeeded.
                        result = rmOATS.ChangePwd_2(txtLogin.Text, oldPW, txtNPwd.Text)
                        rmOATS.LogOut(txtLogin.Text)
                        If result Then
                            MessageBox.Show(LangStr(85), title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' Copies the account name into the login form so the user can sign in
                            ' with the new password.
                            fLogin.txtLogin.Text = txtLogin.Text
                            Me.Close()
                        Else
                            MessageBox.Show(LangStr(86), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            cmdConfirm.Enabled = True
                        End If
                    Case "F"
                        MessageBox.Show(LangStr(448), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Update2FAStateLayout()
                    Case "E"
                        MessageBox.Show(LangStr(449), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Case "S", "I"
                        MessageBox.Show(LangStr(1), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Case "P"
                        MessageBox.Show(LangStr(450), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ' Leaves the passcode step and restores the normal layout. txtOPwd is
                        ' cleared, so the old password must be typed again and the next click
                        ' reruns the full checks.
                        twoFAStep = False
                        Update2FAStateLayout()
                    Case "U"
                        MessageBox.Show(LangStr(451), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Update2FAStateLayout()
                        ' Reopens frm2FA with the values saved in paraArray when the passcode step
                        ' began.
                        f2FA = New frm2FA(paraArray(1), paraArray(2), keyAppName, guideUrl)
                        f2FA.ShowDialog()
                    Case Else
                        MessageBox.Show("Submmit error")
                End Select
                ' Every passcode result ends here, so none of the password checks below run during
                ' this step.
                Exit Sub
            Else
                ' In after-login mode no old password is typed; the global LoginPwd is used in its
                ' place.
                If afLogin Then
                    ' The button stays disabled while the checks run, and each early exit
                    ' re-enables it.
                    cmdConfirm.Enabled = False
                    If Len(txtLogin.Text) = 0 Then
                        MessageBox.Show(LangStr(81), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        txtLogin.Focus()
                        cmdConfirm.Enabled = True
                        Exit Sub
                    End If

                    ' The new password needs at least six characters. For example, "abc12" has Len
                    ' 5 and is rejected.
                    If Len(txtNPwd.Text) <= 5 Then
                        MessageBox.Show(LangStr(83), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        txtNPwd.Focus()
                        cmdConfirm.Enabled = True
                        Exit Sub
                    End If

                    If Len(txtCNPwd.Text) = 0 Then
                        MessageBox.Show(LangStr(84), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        txtCNPwd.Focus()
                        cmdConfirm.Enabled = True
                        Exit Sub
                    End If

                    ' The letter and digit rules are tested on the confirmation text. The equality
                    ' test further down means they also hold for the new password.
                    If Not Regex.IsMatch(txtCNPwd.Text, "[a-zA-Z]") Then
                        MessageBox.Show(LangStr(427), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        txtCNPwd.Focus()
                        cmdConfirm.Enabled = True
                        Exit Sub
                    End If

                    If Not Regex.IsMatch(txtCNPwd.Text, "\d") Then
                        MessageBox.Show(LangStr(428), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        txtCNPwd.Focus()
                        cmdConfirm.Enabled = True
                        Exit Sub
                    End If

                    If txtNPwd.Text = txtCNPwd.Text Then
                        ' The reply is handled as "F" (rejected), "T" (accepted) or a string
                        ' containing R followed by a digit.
                        Dim isValid As String = rmOATS.ValidatePwd(txtLogin.Text, LoginPwd, txtNPwd.Text)
                        If isValid = "F" Then
                            MessageBox.Show(LangStr(86), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            cmdConfirm.Enabled = True
                            Exit Sub
                        ElseIf Regex.IsMatch(isValid, "R\d") Then
                            MessageBox.Show(String.Format(LangStr(429), isValid.Substring(1, 1)))
                            cmdConfirm.Enabled = True
                            Exit Sub
                        ElseIf isValid = "T" Then
                            result = rmOATS.ChangePwd_2(txtLogin.Text, LoginPwd, txtNPwd.Text)
                            If result Then
                                MessageBox.Show(LangStr(85), title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ' Updates the global LoginPwd so later calls that use it carry the
                                ' new password.
                                LoginPwd = txtNPwd.Text
                                Me.Close()
                            Else
                                MessageBox.Show(LangStr(86), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                cmdConfirm.Enabled = True
                            End If
                        End If
                    Else
                        MessageBox.Show(LangStr(87), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        cmdConfirm.Enabled = True
                        txtNPwd.Focus()
                    End If
                    ' After-login mode ends here; the code below runs only in normal mode.
                    Exit Sub
                End If
            End If

            cmdConfirm.Enabled = False
            If Len(txtLogin.Text) = 0 Then
                MessageBox.Show(LangStr(81), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtLogin.Focus()
                cmdConfirm.Enabled = True
                Exit Sub
            End If

            If Len(txtOPwd.Text) = 0 Then
                MessageBox.Show(LangStr(82), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtOPwd.Focus()
                cmdConfirm.Enabled = True
                Exit Sub
            End If

            If Len(txtNPwd.Text) <= 5 Then
                MessageBox.Show(LangStr(83), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtNPwd.Focus()
                cmdConfirm.Enabled = True
                Exit Sub
            End If

            If Len(txtCNPwd.Text) = 0 Then
                MessageBox.Show(LangStr(84), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtCNPwd.Focus()
                cmdConfirm.Enabled = True
                Exit Sub
            End If

            If Not Regex.IsMatch(txtCNPwd.Text, "[a-zA-Z]") Then
                MessageBox.Show(LangStr(427), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtCNPwd.Focus()
                cmdConfirm.Enabled = True
                Exit Sub
            End If

            If Not Regex.IsMatch(txtCNPwd.Text, "\d") Then
                MessageBox.Show(LangStr(428), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtCNPwd.Focus()
                cmdConfirm.Enabled = True
                Exit Sub
            End If

            ' The letter and digit checks above only looked at the confirmation box, so this
            ' equality test is what applies them to the new password.
            If txtNPwd.Text = txtCNPwd.Text Then
                Dim isValid As String = rmOATS.ValidatePwd(txtLogin.Text, txtOPwd.Text, txtNPwd.Text)
                If isValid = "F" Then
                    MessageBox.Show(LangStr(86), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cmdConfirm.Enabled = True
                ElseIf Regex.IsMatch(isValid, "R\d") Then
                    MessageBox.Show(String.Format(LangStr(429), isValid.Substring(1, 1)))
                    cmdConfirm.Enabled = True
                ElseIf isValid = "T" Then
                    machinename = Environment.MachineName
                    ' Before changing anything, signs in with the old password and this machine's
                    ' name to learn whether a passcode is needed.
                    Dim checkLogin As String = rmOATS.CheckLogin_2FA(txtLogin.Text, txtOPwd.Text, machinename)
                    cmdConfirm.Enabled = True
                    ' Only the first character is tested here; under Option Strict Off that Char
                    ' is compared with each one-letter string. An empty reply raises an exception,
                    ' which the Catch below logs after re-enabling the button.
                    Select Case checkLogin(0)
                        Case "S"
                            MessageBox.Show(LangStr(1), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Case "X"
                            MessageBox.Show(LangStr(2), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ' An "E" reply shows nothing and leaves the form unchanged.
                        Case "E"
                        Case "F"
                            MessageBox.Show(LangStr(3), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Case "D"
                            MessageBox.Show(LangStr(449), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Case Else
                            ' Other replies are split on "~:~". A numeric first part means the
                            ' sign-in worked, and a second part of "2FA" means a passcode is
                            ' needed.
                            Dim rets() As Object = Split(checkLogin, "~:~")
                            checkLogin = rets(0)
                            If IsNumeric(checkLogin) Then
                                If rets.Length > 1 AndAlso rets(1) = "2FA" Then
                                    twoFAStep = True
                                    ' The typed old password is saved before Update2FAStateLayout
                                    ' clears txtOPwd.
                                    oldPW = txtOPwd.Text
                                    Update2FAStateLayout()

                                    Dim FA_KeyApp_GuideMatch As String = rmOATS.Get2FAGuidingAddress()
                                    ' The reply must hold at least two "~:~" parts, the key app
                                    ' name and then the guide URL. With fewer parts, ArrayFA(1)
                                    ' throws into the Catch.
                                    Dim ArrayFA() As String = Split(FA_KeyApp_GuideMatch, "~:~")
                                    keyAppName = ArrayFA(0)
                                    guideUrl = ArrayFA(1)
                                    ' Copies every part after the numeric first one. For
                                    ' "12~:~2FA~:~abc~:~def", rets has 4 parts, ReDim sets the
                                    ' upper bound to 2, and paraArray becomes {"2FA", "abc",
                                    ' "def"}, so frm2FA receives "abc" and "def".
                                    ReDim paraArray(rets.Length - 2)
                                    Array.Copy(rets, 1, paraArray, 0, rets.Length - 1)
                                    If paraArray.Length = 3 AndAlso paraArray(1) <> String.Empty Then
                                        f2FA = New frm2FA(paraArray(1), paraArray(2), keyAppName, guideUrl)
                                        f2FA.ShowDialog()
                                    ElseIf paraArray.Length = 2 AndAlso paraArray(1) = "F" Then
                                        MessageBox.Show("Failed to check 2FA user status")
                                    End If
                                Else
                                    ' No passcode is needed, so the password is changed directly
                                    ' with the typed old password. LogOut is called whether or not
                                    ' the change succeeded.
                                    result = rmOATS.ChangePwd_2(txtLogin.Text, txtOPwd.Text, txtNPwd.Text)
                                    rmOATS.LogOut(txtLogin.Text)
                                    If result Then
                                        MessageBox.Show(LangStr(85), title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        fLogin.txtLogin.Text = txtLogin.Text
                                        Me.Close()
                                    Else
                                        MessageBox.Show(LangStr(86), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                        cmdConfirm.Enabled = True
                                    End If
                                End If
                            End If
                    End Select
                Else
                    ' Any ValidatePwd reply other than "F", "T" or one containing R and a digit
                    ' shows the same message as a mismatch.
                    MessageBox.Show(LangStr(87), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cmdConfirm.Enabled = True
                    txtNPwd.Focus()
                End If
            Else
                MessageBox.Show(LangStr(87), title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                cmdConfirm.Enabled = True
                txtNPwd.Focus()
            End If
        Catch ex As Exception
            ' Any exception re-enables the button so the user can try again. The error is written
            ' to the log, not shown.
            cmdConfirm.Enabled = True
            writeErrorLog("frmChgPwd", "cmdConfirm_Click", ex, "", "", False)
        End Try
	End Sub

	Private Sub frmChgPwd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        initComponentsLanguage()
        ' After-login mode fills and locks the account name and hides the old-password box, which
        ' this mode does not read.
        If afLogin Then
            txtLogin.Text = LoginAcct
            txtLogin.Enabled = False
            txtOPwd.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Switches the controls between password entry and passcode entry according to twoFAStep. Both
    ''' branches clear txtOPwd, so a password is never carried into the passcode step or back out of
    ''' it.
    ''' </summary>
    Private Sub Update2FAStateLayout()
        If twoFAStep Then
            txtLogin.Enabled = False
            txtNPwd.Enabled = False
            txtCNPwd.Enabled = False

            txtOPwd.Enabled = True
            txtOPwd.Text = String.Empty
            lblOPwd.Text = LangStr(447)
            lblOPwd.BackColor = Color.Yellow
            cmdConfirm.Enabled = True
        Else
            ' The login box stays locked in after-login mode.
            txtLogin.Enabled = Not afLogin
            txtNPwd.Enabled = True
            txtCNPwd.Enabled = True
            txtOPwd.Text = String.Empty
            lblOPwd.Text = LangStr(149)
            lblOPwd.BackColor = SystemColors.Control
        End If
    End Sub

    Private Sub initComponentsLanguage()
        Me.Text = LangStr(147)
        lblLoginName.Text = LangStr(148)
        lblOPwd.Text = LangStr(149)
        lblNPwd.Text = LangStr(150)
        lblCPwd.Text = LangStr(151)
        cmdConfirm.Text = LangStr(152)
    End Sub

	Private Sub txtLogin_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLogin.KeyPress
		' Lets through only backspace (character code 8) and letters or digits. Any other key is
		' swallowed by setting Handled.
		If Not (AscW(e.KeyChar) = 8) And Not Char.IsLetterOrDigit(e.KeyChar) Then
			e.Handled = True
		End If
	End Sub

	Private Sub txtCNPwd_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCNPwd.KeyPress
		' Pressing Enter in this box acts as a click. PerformClick does nothing while the button
		' is disabled.
		If e.KeyChar = ChrW(13) Then
			cmdConfirm.PerformClick()
		End If
	End Sub

	Private Sub txtOPwd_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOPwd.KeyPress
		If e.KeyChar = ChrW(13) Then
            cmdConfirm.PerformClick()
		End If
    End Sub

    Private Sub txtNPwd_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNPwd.KeyPress
        ' Keys.Enter has the same code as ChrW(13), so this matches the Enter handling in the
        ' other boxes.
        If e.KeyChar = ChrW(Keys.Enter) Then
            cmdConfirm.PerformClick()
        End If
    End Sub
End Class

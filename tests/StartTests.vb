Imports OATS

''' <summary>
''' The start of OATS against the server stand-in, which config.txt names: language choice, login,
''' two-factor passcode, password change, the agreement and the main window.
''' </summary>
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own server, data copy and
    ''' config.txt, and Dispose removes them.
    ''' </summary>
    Private ReadOnly server As Global.Server.TradingServer

    Public Sub New()
        server = StartServer()
        File.WriteAllText(Path.Combine(Application.StartupPath, "config.txt"), "GUIDANCE_ADDRESS=http://127.0.0.1:" & server.Port & "/ats/oatsip.asp" & vbLf)
        ' Language 0 with its texts rebuilt makes LangStr return the same strings the forms show,
        ' whatever language an earlier test chose.
        modSetting.languageChosen = 0
        InitLangStr()
        FreshSession()
        ' On the UI thread, drops the web service client and the login form left by earlier tests,
        ' so this test's login builds them again against this server.
        UI.Run(Sub()
                   rmOATS = Nothing
                   fLogin.Dispose()
               End Sub)
    End Sub

    ''' <summary>The stocks and contracts of the other tests' sessions are not this server's.</summary>
    Private Shared Sub FreshSession()
        tradeContracts = New clsContract
        tradeStock = New clsStock
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        UI.OnDialog = Nothing
        FreshSession()
        File.Delete(Path.Combine(Application.StartupPath, "config.txt"))
        server.Stop()
        Directory.Delete(server.Data.Folder, True)
    End Sub

    ''' <summary>Types into the login form and clicks Login; the message boxes shown meanwhile.</summary>
    Private Shared Function Login(user As String, pwd As String) As List(Of String)
        ' The form work runs inside MessagesDuring, so each message box shown meanwhile is
        ' collected; an empty list means the login went on without any message.
        Return UI.MessagesDuring(Sub()
                                     fLogin.Show()
                                     fLogin.txtLogin.Text = user
                                     fLogin.txtPwd.Text = pwd
                                     fLogin.cmdLogin.PerformClick()
                                 End Sub)
    End Function

    Private Shared Function Agreement() As frmAgreement
        ' Agreement forms from earlier logins may stay open but hidden, so the last visible one is
        ' taken; tests hide it when done so the next lookup skips it.
        Return UI.Run(Function() Application.OpenForms.OfType(Of frmAgreement).LastOrDefault(Function(f) f.Visible))
    End Function

    <Fact>
    Public Sub LanguageChoiceLoadsItsTextsAndOpensTheLoginOnTheServer()
        UI.Run(Sub()
                   Dim f As New frmLangSel
                   ' Constructing the form is already enough for the registry to hold this
                   ' process's id under "OATS".
                   Assert.Equal(Diagnostics.Process.GetCurrentProcess.Id, getProcessIDFromRegistry("OATS"))
                   ' The runner's command line ("Tests.dll") holds no login~:~password~:~language: the choice waits.
                   UI.Load(f)
                   Assert.False(f.tmrAutoLogin.Enabled)
                   f.opt_tradchi.Checked = True
                   ' The private OK handler is called by reflection with the button as sender, as
                   ' a click would call it.
                   GetType(frmLangSel).GetMethod("cmdOK_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.cmdOK, EventArgs.Empty})
                   Assert.Equal(1, modSetting.languageChosen)
                   Assert.True(fLogin.Visible)
                   Assert.Equal("登入", fLogin.cmdLogin.Text)
                   Assert.Equal("http://127.0.0.1:" & server.Port & "/RM_OATS/RM.asmx", rmOATS.Url)
                   Assert.Equal("127.0.0.1:" & server.Feed.Port, OrderFeedIP)
                   fLogin.Hide()
               End Sub)
    End Sub

    <Fact>
    Public Sub LoginRefusesAnEmptyNameAWrongPasswordAndASuspendedUser()
        ' Each refusal shows exactly one message, and after all three the login form is still up.
        Assert.Equal({LangStr(81)}, Login("", "demo123"))
        Assert.Equal({LangStr(3)}, Login("DEMO", "wrong1"))
        Assert.Equal({LangStr(1)}, Login("FROZEN", "frozen1"))
        Assert.True(UI.Run(Function() fLogin.Visible))
        UI.Run(Sub() fLogin.Hide())
    End Sub

    <Fact>
    Public Sub GoodLoginLoadsTheSessionAndShowsTheAgreement()
        Assert.Empty(Login("DEMO", "demo123"))
        Assert.Equal("DEMO", LoginAcct)
        Assert.Equal("Chan Siu Ming", acctList("I2223").Name)
        Assert.True(acctList("I2223").isHedged)
        Assert.Equal(51.2, tradeContracts.getContractByString("PIF2400.00A7").SettlementPrice)
        Assert.Equal(New Date(2027, 2, 25), clsContract.findExpiredDate("HBK60.00B7"))
        Assert.Equal({"PIF2400.00A7", "PIF2400.00M7", "PIF2420.00A7", "PIF2420.00M7", "DRT380.00A7", "DRT380.00M7"}, defaultContract.Cast(Of String).Take(6))
        Assert.True(isPriceFeed And EnableSMS And Not IsSupervisor)
        Assert.Equal(100, MaxDContract)
        Assert.Equal(1.25, IM)
        Assert.False(UI.Run(Function() fLogin.Visible))
        Assert.StartsWith("Client Agreement", UI.Run(Function() Agreement().txtMsg.Text))

        ' Refused: the program ends.
        Dim exits = UI.ExitCalls
        ' Exit calls are counted before and after, so refusing the agreement must ask for exactly
        ' one.
        UI.Run(Sub() Agreement().cmdDAgree.PerformClick())
        Assert.Equal(exits + 1, UI.ExitCalls)
        UI.Run(Sub() Agreement().Hide())
    End Sub

    <Fact>
    Public Sub TwoFactorLoginShowsTheBindingThenTakesOnlyTheRightPasscode()
        Dim bindings = 0
        ' Each two-factor binding form is counted and closed as it appears, so the login call it
        ' interrupts can return.
        UI.OnDialog = Sub(d)
                          If TypeOf d Is frm2FA Then
                              bindings += 1
                              d.Close()
                          End If
                      End Sub
        Assert.Empty(Login("KEYUSER", "key789"))
        Assert.Equal(1, bindings)
        ' Once the password is accepted the label asks for the passcode, and the next Login call's
        ' password box carries the passcode instead.
        Assert.Equal(LangStr(447), UI.Run(Function() fLogin.lblPwd.Text))
        Assert.Equal({LangStr(454)}, Login("KEYUSER", "12"))
        ' Whichever of 000000 and 000001 differs from the current passcode is sure to be wrong; by
        ' the next check the binding form has been shown a second time.
        Assert.Equal({LangStr(451)}, Login("KEYUSER", If(Global.Server.RM.Passcode("KEYSECRET2026", Now) = "000000", "000001", "000000")))
        Assert.Equal(2, bindings)
        Assert.Empty(Login("KEYUSER", Global.Server.RM.Passcode("KEYSECRET2026", Now)))
        Assert.Equal("KEYUSER", LoginAcct)
        ' The session keeps the account password, not the passcode typed last.
        Assert.Equal("key789", LoginPwd)
        Assert.True(acctList.ContainsKey("I4001"))
        UI.Run(Sub() Agreement().Hide())
    End Sub

    <Fact>
    Public Sub PasswordChangedFromTheLoginFormHoldsForTheNextLogin()
        UI.OnDialog = Sub(d)
                          Dim c = TryCast(d, frmChgPwd)
                          If c Is Nothing Then Return
                          ' BeginInvoke queues the typing and the click on the form's thread, so
                          ' they run once the dialog is up rather than inside the call that shows
                          ' it.
                          c.BeginInvoke(Sub()
                                            c.txtOPwd.Text = "trade456"
                                            c.txtNPwd.Text = "newpass7"
                                            c.txtCNPwd.Text = "newpass7"
                                            c.cmdConfirm.PerformClick()
                                        End Sub)
                      End Sub
        Dim shown = UI.MessagesDuring(Sub()
                                          fLogin.Show()
                                          fLogin.txtLogin.Text = "TRADER2"
                                          fLogin.cmdChgPwd.PerformClick()
                                      End Sub)
        Assert.Equal({LangStr(85)}, shown)
        Assert.Equal("TRADER2", UI.Run(Function() fLogin.txtLogin.Text))
        ' The old password now gets the same refusal as any wrong one.
        Assert.Equal({LangStr(3)}, Login("TRADER2", "trade456"))
        Assert.Empty(Login("TRADER2", "newpass7"))
        UI.Run(Sub() Agreement().Hide())
    End Sub

    <Fact>
    Public Sub PasswordReminderAtLoginChangesThePasswordOfTheSession()
        ' Unlike the change from the login form, the reminder's form is filled with only the new
        ' password.
        UI.OnDialog = Sub(d)
                          Dim c = TryCast(d, frmChgPwd)
                          If c Is Nothing Then Return
                          c.BeginInvoke(Sub()
                                            c.txtNPwd.Text = "newpass8"
                                            c.txtCNPwd.Text = "newpass8"
                                            c.cmdConfirm.PerformClick()
                                        End Sub)
                      End Sub
        ' TRADER2 changed the password on 2026-06-01.
        UI.Answer = DialogResult.Yes
        Dim shown = Login("TRADER2", "trade456")
        UI.Answer = DialogResult.OK
        ' The reminder counts whole days since the last change: a change 30 days before today
        ' gives 30 in LangStr(455); LangStr(85) then confirms the new password.
        Assert.Equal({String.Format(LangStr(455), CInt((Today - #6/1/2026#).TotalDays)), LangStr(85)}, shown)
        Assert.Equal("newpass8", LoginPwd)
        UI.Run(Sub() Agreement().Hide())
        Assert.Equal("newpass8", server.Data.Users("TRADER2").Password)
    End Sub

    <Fact>
    Public Sub AgreedLoginOpensTheMainWindowWithTheSessionAndItsOrdersAndClosingLogsOut()
        ' An order of the day on DEMO's account, entered by a supervisor before DEMO logs in.
        Dim url = "http://127.0.0.1:" & server.Port & "/RM_OATS/RM.asmx"
        ' A separate client with its own cookie container holds the supervisor's session apart
        ' from the program's.
        Dim other As New WebServ.RM With {.Url = url, .CookieContainer = New Net.CookieContainer}
        other.CheckLogin_2FA("SUPER1", "super789", "PC")
        Assert.True(other.InputOrderWithFlag("I2222", "HBK60.00B7", 2, 2027, "HKFE", 1, 2.0, 5, "AE01", 1, "SUPER1", 0, "super789", 1, "F", 0))

        Assert.Empty(Login("DEMO", "demo123"))
        UI.Run(Sub() Agreement().cmdAgree.PerformClick())
        Assert.StartsWith("[2026-12-14 09:10]: New option series", UI.Run(Function() fMsg.txtMsg.Text))
        UI.Run(Sub() fMsg.cmdOK.PerformClick())
        ' Row 0 of the open-order grid is its header, so row 1 holding HBK60.00B7 means the
        ' supervisor's order has been loaded.
        Assert.True(UI.WaitFor(Function() fMain.fgOO.Rows.Count > 1 AndAlso CStr(fMain.fgOO(1, 0)) = "HBK60.00B7"))
        UI.Run(Sub()
                   Assert.True(fMain.Visible)
                   Assert.Equal({"I2222", "I2223", "I2224"}, fMain.cboEOAcct.Items.Cast(Of String))
                   Assert.Equal(4, fMain.cboMDSC.Items.Count)
                   Assert.Equal(fMsg.txtMsg.Text, fMain.txtBCMsg.Text)
                   Assert.Equal(url, fMain.lblWebservices.Text)
               End Sub)

        ' Closing asks once, then logs out and ends the program: Mono's Application.Exit would ask every
        ' form still open again.
        Dim exits = UI.ExitCalls
        ' Yes answers the closing question; the reply is set back to OK afterwards so later
        ' message boxes are not answered Yes.
        UI.Answer = DialogResult.Yes
        Dim asked = UI.MessagesDuring(Sub() fMain.Close())
        UI.Answer = DialogResult.OK
        Assert.Equal({LangStr(359)}, asked)
        Assert.Equal(exits + 1, UI.ExitCalls)
        Assert.DoesNotContain(fMain, UI.ExitForms)
        ' A new client with its own cookies logs DEMO in again, checking the server side after the
        ' close rather than the program's session.
        Assert.EndsWith("P", New WebServ.RM With {.Url = url, .CookieContainer = New Net.CookieContainer}.CheckLogin_2FA("DEMO", "demo123", "PC"))
        UI.Run(Sub() fMsg.Hide())
    End Sub
End Class

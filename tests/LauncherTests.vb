Imports OATS_Launcher

Public Class LauncherTests
    ''' <summary>
    ''' Binding flags for reaching the loading form's private instance fields and methods by
    ''' reflection.
    ''' </summary>
    Private Const Hidden = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    <Fact>
    Public Sub LoadingShowsCompanyNameAndColourFromGlobalSettings()
        Dim dir = Path.Combine(Application.StartupPath, "CONFIG")
        Directory.CreateDirectory(dir)
        ' The loading form reads the company name and the ldColor hex value from this file.
        File.WriteAllLines(Path.Combine(dir, "globeSetting.txt"), {"language=0", "comCode=CS", "comName=Test Securities Ltd", "ldColor=#336699"})
        UI.Run(Sub()
                   Dim f As New frmLoading
                   UI.Load(f)
                   Assert.Equal("Test Securities Ltd", f.lblCompanyName.Text)
                   ' #336699 splits into red 0x33, green 0x66 and blue 0x99.
                   Assert.Equal(Color.FromArgb(&H33, &H66, &H99).ToArgb(), f.Panel1.BackColor.ToArgb())
                   f.Dispose()
               End Sub)
    End Sub

    ''' <summary>config.txt beside the programs names the guidance page(s).</summary>
    Private Sub SetGuidance(ByVal port As Integer)
        ' The port is the test server's, so the launcher looks for its guidance page on this
        ' machine.
        File.WriteAllText(Path.Combine(Application.StartupPath, "config.txt"), "GUIDANCE_ADDRESS=http://127.0.0.1:" & port & "/ats/oatsip.asp")
    End Sub

    <Fact>
    Public Sub LauncherDownloadsNewerVersionRunsItsBatchFileAndStartsOATS()
        Dim s = StartServer()
        Dim bin = Application.StartupPath
        Try
            ' The server offers a higher version than the installed one, which should make the
            ' launcher fetch the update.
            File.WriteAllText(Path.Combine(s.Data.Folder, "version.txt"), "99.0.0.0")
            SetGuidance(s.Port)
            ' Old notes are written first so that the server's copy can be told apart once the
            ' update replaces them.
            File.WriteAllText(Path.Combine(bin, "ReleaseNotes.txt"), "old notes")
            Dim f = UI.Run(Function()
                               Dim l As New frmLoading
                               l.Show()
                               Return l
                           End Function)
            ' startProcess closes the launcher once it has started OATS.exe
            Assert.True(UI.WaitFor(Function() f.IsDisposed, 20000))
            Assert.Equal(File.ReadAllText(Path.Combine(s.Data.Folder, "update", "ReleaseNotes.txt")), File.ReadAllText(Path.Combine(bin, "ReleaseNotes.txt")))
            ' This log line shows that the downloaded batch file ran.
            Assert.Equal("OATS.NET update applied", File.ReadAllText(Path.Combine(bin, "update.log")).Trim())
        Finally
            ' OATS may start just after the launcher closes, so the test waits up to 3 seconds for
            ' it before killing every OATS process.
            UI.WaitFor(Function() getProcessList({"OATS"}).Count > 0, 3000)
            For Each p In getProcessList({"OATS"})
                p.Kill()
            Next
            s.Stop()
            For Each n In {"config.txt", "ReleaseNotes.txt", "PostUpdate.bat", "update.log"}
                File.Delete(Path.Combine(bin, n))
            Next
            Directory.Delete(s.Data.Folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub LauncherFindsServerByGuidanceSettingAndSeesNoUpdateForSameVersion()
        Dim s = StartServer()
        Try
            ' The server reports exactly the installed OATS.exe file version, so no update should
            ' be required.
            File.WriteAllText(Path.Combine(s.Data.Folder, "version.txt"), Diagnostics.FileVersionInfo.GetVersionInfo(Path.Combine(Application.StartupPath, "OATS.exe")).FileVersion)
            SetGuidance(s.Port)
            UI.Run(Sub()
                       Dim f As New frmLoading
                       Dim t = f.GetType()
                       Dim h = f.Handle ' checkUpdate reports through Invoke, which needs the window
                       f.initGuidanceParameter()
                       ' The SOAP address is expected on the test server's port, with the RM_OATS
                       ' web service path.
                       Assert.Equal("http://127.0.0.1:" & s.Port & "/RM_OATS/RM.asmx", t.GetField("SOAPAddress", Hidden).GetValue(f))
                       ' checkUpdate is private, so it is called by reflection, and it has
                       ' returned by the time the asserts read its fields.
                       t.GetMethod("checkUpdate", Hidden).Invoke(f, Nothing)
                       Assert.False(CBool(t.GetField("updateRequired", Hidden).GetValue(f)))
                       ' Even with no update needed, the file list still names the batch file and
                       ' the release notes.
                       Assert.Equal({"PostUpdate.bat", "ReleaseNotes.txt"}, t.GetField("filesName", Hidden).GetValue(f))
                       f.Dispose()
                   End Sub)
        Finally
            s.Stop()
            File.Delete(Path.Combine(Application.StartupPath, "config.txt"))
            Directory.Delete(s.Data.Folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub LauncherSaysAlreadyRunningForTheRecordedCopyAndEndsAStaleOne()
        ' A guidance page that never answers keeps the other copy waiting.
        Dim silent As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        ' The listener accepts connections but never replies. Port 0 lets the system choose a free
        ' port, which is read back below.
        silent.Start()
        SetGuidance(CType(silent.LocalEndpoint, Net.IPEndPoint).Port)
        ' The second launcher runs under mono as a separate process.
        Dim other = Diagnostics.Process.Start("mono", Path.Combine(Application.StartupPath, "OATS_Launcher.exe"))
        Try
            ' The test waits until the process carries the launcher's name before its id is
            ' recorded.
            Assert.True(UI.WaitFor(Function() getProcessName(other) = "OATS_Launcher"))
            ' With the other copy's id recorded, a new loading form shows the already-running
            ' message and leaves that copy alive.
            writeProcessIDToRegistry("OATS_Launcher", other.Id)
            Assert.Equal({"OATS.NET is already running!"}, UI.MessagesDuring(Sub() UI.Load(New frmLoading)))
            Assert.False(other.HasExited)
            ' Once -1 is recorded, loading shows no message, and the other copy has exited by the
            ' time loading returns.
            writeProcessIDToRegistry("OATS_Launcher", -1)
            Assert.Empty(UI.MessagesDuring(Sub() UI.Load(New frmLoading)))
            Assert.True(other.HasExited)
        Finally
            ' The other copy is killed here only if a failed assert left it running.
            If Not other.HasExited Then other.Kill()
            silent.Stop()
            File.Delete(Path.Combine(Application.StartupPath, "config.txt"))
        End Try
    End Sub
End Class

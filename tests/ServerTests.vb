Imports System.Reflection
Imports OATS_Launcher

''' <summary>Starts the server stand-in in the test process.</summary>
Public Module TestServer
    ''' <summary>
    ''' On free loopback ports, with a copy of the data folder (Data.Folder) that the test may change.
    ''' The caller stops it.
    ''' </summary>
    Public Function StartServer() As Server.TradingServer
        Dim dir = Path.Combine(Path.GetTempPath(), "ServerData" & Guid.NewGuid().ToString("N"))
        My.Computer.FileSystem.CopyDirectory(Path.Combine(Application.StartupPath, "ServerData"), dir)
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim s As New Server.TradingServer()
        s.Start(port, 0, dir)
        Return s
    End Function
End Module

Public Class ServerTests
    Private Const Hidden = BindingFlags.NonPublic Or BindingFlags.Instance

    <Fact>
    Public Sub LauncherFindsServerByGuidancePageAndSeesNewerVersionWithItsFiles()
        Dim s = StartServer()
        Try
            File.WriteAllText(Path.Combine(s.Data.Folder, "version.txt"), "99.0.0.0")
            UI.Run(Sub()
                       Dim f As New frmLoading
                       Dim page = "http://127.0.0.1:" & s.Port & "/ats/oatsip.asp"
                       GetType(frmLoading).GetField("guidanceAddressArray", Hidden).SetValue(f, New String() {page, page})
                       Dim h = f.Handle
                       f.initGuidanceParameter()
                       GetType(frmLoading).GetMethod("checkUpdate", Hidden).Invoke(f, Nothing)
                       Assert.True(CBool(GetType(frmLoading).GetField("updateRequired", Hidden).GetValue(f)))
                       Assert.Equal({"ReleaseNotes.txt"}, GetType(frmLoading).GetField("filesName", Hidden).GetValue(f))
                       Assert.Equal({New FileInfo(Path.Combine(s.Data.Folder, "update", "ReleaseNotes.txt")).Length}, GetType(frmLoading).GetField("filesSizeFromServer", Hidden).GetValue(f))
                       f.Dispose()
                   End Sub)
        Finally
            s.Stop()
            Directory.Delete(s.Data.Folder, True)
        End Try
    End Sub
End Class

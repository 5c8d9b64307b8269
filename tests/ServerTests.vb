''' <summary>Starts the server stand-in in the test process.</summary>
Public Module TestServer
    ''' <summary>
    ''' On free loopback ports, with a copy of the data folder (Data.Folder) that the test may change.
    ''' The caller stops it.
    ''' </summary>
    Public Function StartServer() As Server.TradingServer
        ' Each call gets its own GUID-named copy of the ServerData folder beside the test program,
        ' so a test may rewrite its files and delete the folder afterwards without touching the
        ' original.
        Dim dir = Path.Combine(Path.GetTempPath(), "ServerData" & Guid.NewGuid().ToString("N"))
        My.Computer.FileSystem.CopyDirectory(Path.Combine(Application.StartupPath, "ServerData"), dir)
        ' Binding to port 0 makes the system pick a free loopback port; the listener is stopped at
        ' once so the server can bind that port itself.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim s As New Server.TradingServer()
        ' The feed port is passed as 0, and tests read the port in use back from Feed.Port.
        s.Start(port, 0, dir)
        Return s
    End Function
End Module

Public Class FeedTests
    <Fact>
    Public Sub SubscribedContractGetsTheDataFilePriceAndItsChangesThroughPMPmgr()
        Dim s = StartServer()
        Try
            OATS.tradeContracts.addContract("PIF2400.00A7", 51.2, 0, 0, 0, 0)
            OATS.hkfePMP = New OATS.PMPmgr()
            ' frmMain.updateFid's dispatch of the HKFE connection
            AddHandler OATS.hkfePMP.OnMsgReceived, Sub(id, feeder, key, fid, value) OATS.tradeContracts.updateField(key, fid, value)
            OATS.idxConnID = OATS.hkfePMP.StartConnect("127.0.0.1:" & s.Feed.Port, False, True)
            OATS.tradeContracts.addMonitorContract("PIF2400.00A7")
            Assert.True(UI.WaitFor(Function() OATS.tradeContracts.getField("PIF2400.00A7", "P11") = 52))
            Dim p = Path.Combine(s.Data.Folder, "contracts.txt")
            ' Changing the contract's line in the server's copy of contracts.txt, from 52.00 to
            ' 53.30 in the field the first wait saw as P11, must reach the client through the
            ' subscription it already has.
            File.WriteAllText(p, File.ReadAllText(p).Replace("PIF2400.00A7|51.20|3250|2027|1|28|52.00|", "PIF2400.00A7|51.20|3250|2027|1|28|53.30|"))
            Assert.True(UI.WaitFor(Function() OATS.tradeContracts.getField("PIF2400.00A7", "P11") = 53.3))
            OATS.hkfePMP.StopPMP()
            OATS.hkfePMP.Dispose()
        Finally
            s.Stop()
            Directory.Delete(s.Data.Folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub FeedLostReportsClosedThenReconnectsWhenServerIsBack()
        Dim s = StartServer()
        Dim events As New List(Of String)
        Dim m As New OATS.PMPmgr(200)
        AddHandler m.OnClosed, Sub(id, state) events.Add("closed " & state)
        AddHandler m.OnConnected, Sub(address, id) events.Add("connected")
        Dim s2 As New Server.TradingServer()
        Try
            Assert.NotEqual("0", m.StartConnect("127.0.0.1:" & s.Feed.Port, False, True))
            Assert.True(UI.WaitFor(Function() events.Contains("connected")))
            s.Stop()
            ' A lost server shows as a close with state 2 and the connection id going back to "0",
            ' the value StartConnect must not return on success.
            Assert.True(UI.WaitFor(Function() events.Contains("closed 2") AndAlso m.ConnID = "0"))
            Threading.Thread.Sleep(1500)
            ' Events are cleared after the pause, so the next wait can only be met by a connect to
            ' the second server.
            events.Clear()
            ' The second server takes the same HTTP and feed ports and the same data folder, so
            ' the address the manager already holds reaches it unchanged.
            s2.Start(s.Port, s.Feed.Port, s.Data.Folder)
            Assert.True(UI.WaitFor(Function() events.Contains("connected") AndAlso m.Connected))
        Finally
            m.StopPMP()
            m.Dispose()
            s2.Stop()
            Directory.Delete(s.Data.Folder, True)
        End Try
    End Sub
End Class

' Stands in for the trading server: the command line that starts it (README "Server stand-in").
Module Program
    ''' <summary>Server.exe port [feed port] [data folder]; the feed port defaults to port + 1.</summary>
    Sub Main(ByVal args As String())
        If args.Length = 0 Then
            Console.WriteLine("usage: Server.exe port [feed port] [data folder]")
            Return
        End If
        Dim server As New TradingServer()
        server.Start(CInt(args(0)), If(args.Length > 1, CInt(args(1)), CInt(args(0)) + 1), If(args.Length > 2, args(2), Nothing))
        Console.WriteLine("Guidance page http://127.0.0.1:" & server.Port & "/ats/oatsip.asp, feed 127.0.0.1:" & server.Feed.Port & ", data " & server.Data.Folder)
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module

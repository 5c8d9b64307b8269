' Stands in for the market-data and order feed servers that PMPClientAPILib (stubs/PMPClientAPILib.vb)
' connects to. TCP on 127.0.0.1, one UTF-8 line per message, fields split by tabs:
'   server → client  OPEN <connection id> <session id>            (once, on connect)
'                    MSG <topic> <error code or empty> <fid>=<value>…  (values URL-escaped)
'   client → server  SUB <topic> <fids>, UNSUB <topic>, QUERY <topic> <fids>  (fids: P11,P12… or empty = all)
' Topics: \RealTime\HKFEFeed\<contract> (contracts.txt), \RealTime\SEHKFeed\<stock> (stocks.txt): their
' P… columns; \RealTime\OrderFeed\<user>: P1 = an order record pushed by PushOrder, or an announcement
' (systemmsg.txt): its latest on subscribe, each one added later to every signed-in user's feed.

Public Class FeedServer
    Public Port As Integer
    Private ReadOnly data As ServerData
    Private ReadOnly conns As New List(Of FeedConnection)
    Private ReadOnly loaded As New Dictionary(Of String, Table)
    Private ReadOnly stamps As New Dictionary(Of String, DateTime)
    Private listener As TcpListener
    Private poll As Timer
    Private lastID As Integer
    Private notices As Table
    Private noticesStamp As DateTime

    Public Sub New(ByVal data As ServerData)
        Me.data = data
    End Sub

    Public Sub Start(ByVal port As Integer)
        For Each name In ServerData.FeedTables.Values
            stamps(name) = File.GetLastWriteTimeUtc(FileOf(name))
            loaded(name) = New Table(FileOf(name))
        Next
        noticesStamp = File.GetLastWriteTimeUtc(FileOf("systemmsg"))
        notices = New Table(FileOf("systemmsg"))
        listener = New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Me.Port = CType(listener.LocalEndpoint, IPEndPoint).Port
        Dim t As New Thread(AddressOf Accept) With {.IsBackground = True}
        t.Start()
        poll = New Timer(AddressOf CheckFiles, Nothing, 500, 500)
    End Sub

    Public Sub [Stop]()
        poll.Dispose()
        listener.Stop()
        SyncLock data
            For Each c In conns
                c.Tcp.Close()
            Next
        End SyncLock
    End Sub

    ''' <summary>Sends an order record (the 18 "|"-separated fields of clsOrder) to the user's order feed.</summary>
    Public Sub PushOrder(ByVal userid As String, ByVal record As String)
        SyncLock data
            Publish(ServerData.OrderFeed & userid, {New KeyValuePair(Of String, String)("P1", record)})
        End SyncLock
    End Sub

    ''' <summary>
    ''' Sets fields of a contract or stock (a \RealTime\HKFEFeed\… or \RealTime\SEHKFeed\… topic) and sends
    ''' the P… fields that changed to the topic's subscribers.
    ''' </summary>
    Public Sub SetFields(ByVal topic As String, ByVal fields As IDictionary(Of String, String))
        SyncLock data
            Dim row = data.FeedRow(topic)
            Dim changed = fields.Where(Function(kv) Not row.ContainsKey(kv.Key) OrElse row(kv.Key) <> kv.Value).ToList()
            For Each kv In changed
                row(kv.Key) = kv.Value
            Next
            Publish(topic, changed.Where(Function(kv) IsFid(kv.Key)))
        End SyncLock
    End Sub

    ''' <summary>
    ''' An announcement as an order record of status MGMG: its number stands as the order number, which the
    ''' client hands to GetSystemMsg.
    ''' </summary>
    Private Shared Function Announcement(ByVal id As String) As String
        Return String.Join("|", {id, "", "", Now.ToString("yyyy-MM-dd HH:mm:ss"), "0", "0", "0", "0", "", "MG", "", id, "0", "MG", "", "", "0", ""})
    End Function

    Private Function FileOf(ByVal table As String) As String
        Return Path.Combine(data.Folder, table & ".txt")
    End Function

    Private Shared Function IsFid(ByVal column As String) As Boolean
        Return column.Length > 1 AndAlso column(0) = "P"c AndAlso column.Substring(1).All(AddressOf Char.IsDigit)
    End Function

    ''' <summary>
    ''' A price file that changed on disk: the cells that differ from its last load are set and sent; the lines
    ''' added to systemmsg.txt go to the order feeds of the signed-in users.
    ''' </summary>
    Private Sub CheckFiles(ByVal state As Object)
        For Each f In ServerData.FeedTables
            Try
                If File.GetLastWriteTimeUtc(FileOf(f.Value)) = stamps(f.Value) Then Continue For
                stamps(f.Value) = File.GetLastWriteTimeUtc(FileOf(f.Value))
                Dim fresh As New Table(FileOf(f.Value))
                SyncLock data
                    For Each row In fresh.Rows
                        Dim key = row(fresh.Columns(0))
                        Dim was = loaded(f.Value).Find(key)
                        If data.Tables(f.Value).Find(key) Is Nothing Then
                            data.Tables(f.Value).Rows.Add(New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {{fresh.Columns(0), key}})
                        End If
                        SetFields(f.Key & key, row.Where(Function(kv) was Is Nothing OrElse Not was.ContainsKey(kv.Key) OrElse was(kv.Key) <> kv.Value).ToDictionary(Function(kv) kv.Key, Function(kv) kv.Value))
                    Next
                    loaded(f.Value) = fresh
                End SyncLock
            Catch ex As Exception
                stamps(f.Value) = Nothing ' being written: read it again on the next tick
            End Try
        Next
        Try
            If File.GetLastWriteTimeUtc(FileOf("systemmsg")) = noticesStamp Then Return
            noticesStamp = File.GetLastWriteTimeUtc(FileOf("systemmsg"))
            Dim fresh As New Table(FileOf("systemmsg"))
            SyncLock data
                Dim users = data.Sessions.Values.Where(Function(s) s.LoggedIn).Select(Function(s) s.User.ID).Distinct().ToList()
                For Each row In fresh.Rows.Where(Function(r) notices.Find(r("id")) Is Nothing)
                    For Each u In users
                        PushOrder(u, Announcement(row("id")))
                    Next
                Next
                notices = fresh
            End SyncLock
        Catch ex As Exception
            noticesStamp = Nothing
        End Try
    End Sub

    Private Sub Publish(ByVal topic As String, ByVal fields As IEnumerable(Of KeyValuePair(Of String, String)))
        For Each c In conns.ToList()
            Dim fids As List(Of String) = Nothing
            If c.Subs.TryGetValue(topic, fids) Then c.Send(topic, "", fields.Where(Function(kv) fids.Count = 0 OrElse fids.Contains(kv.Key)))
        Next
    End Sub

    Private Function Current(ByVal topic As String, ByVal fids As List(Of String)) As IEnumerable(Of KeyValuePair(Of String, String))
        If topic.StartsWith(ServerData.OrderFeed, StringComparison.OrdinalIgnoreCase) AndAlso notices.Rows.Count > 0 AndAlso (fids.Count = 0 OrElse fids.Contains("P1")) Then
            Return {New KeyValuePair(Of String, String)("P1", Announcement(notices.Rows.Last()("id")))}
        End If
        Dim row = data.FeedRow(topic)
        If row Is Nothing Then Return {}
        Return row.Where(Function(kv) IsFid(kv.Key) AndAlso (fids.Count = 0 OrElse fids.Contains(kv.Key))).ToList()
    End Function

    Private Sub Accept()
        Do
            Dim c As FeedConnection
            Try
                c = New FeedConnection(listener.AcceptTcpClient())
            Catch ex As Exception
                Exit Do
            End Try
            SyncLock data
                lastID += 1
                conns.Add(c)
                c.Write("OPEN" & vbTab & lastID & vbTab & Guid.NewGuid().ToString("N"))
            End SyncLock
            Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
            t.Start(c)
        Loop
    End Sub

    ''' <summary>
    ''' A subscribe sends the topic's current fields, then every change; again for a topic already
    ''' subscribed, with ErrorCode_Already_Subscribed. An unknown topic or an unsubscribe is answered
    ''' with ErrorCode_Unsubscribed.
    ''' </summary>
    Private Sub Serve(ByVal state As Object)
        Dim c As FeedConnection = state
        Try
            Dim reader As New StreamReader(c.Tcp.GetStream(), Encoding.UTF8)
            Do
                Dim line = reader.ReadLine()
                If line Is Nothing Then Exit Do
                Dim f = line.Split(ControlChars.Tab)
                Dim topic = f(1)
                Dim fids = If(f.Length > 2, f(2).Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries).ToList(), New List(Of String))
                SyncLock data
                    Dim known = data.FeedRow(topic) IsNot Nothing OrElse
                        (topic.StartsWith(ServerData.OrderFeed, StringComparison.OrdinalIgnoreCase) AndAlso data.Users.ContainsKey(topic.Substring(ServerData.OrderFeed.Length)))
                    If f(0) = "UNSUB" OrElse Not known Then
                        c.Subs.Remove(topic)
                        c.Send(topic, "ErrorCode_Unsubscribed", {})
                    ElseIf f(0) = "SUB" Then
                        Dim err = If(c.Subs.ContainsKey(topic), "ErrorCode_Already_Subscribed", "")
                        c.Subs(topic) = fids
                        c.Send(topic, err, Current(topic, fids))
                    ElseIf f(0) = "QUERY" Then
                        c.Send(topic, "", Current(topic, fids))
                    End If
                End SyncLock
            Loop
        Catch ex As Exception
        End Try
        SyncLock data
            conns.Remove(c)
        End SyncLock
        c.Tcp.Close()
    End Sub
End Class

Friend Class FeedConnection
    Public ReadOnly Tcp As TcpClient
    ''' <summary>Subscribed topics and their field ids (none: all fields).</summary>
    Public ReadOnly Subs As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly writer As StreamWriter

    Public Sub New(ByVal tcp As TcpClient)
        Me.Tcp = tcp
        writer = New StreamWriter(tcp.GetStream(), New UTF8Encoding(False)) With {.AutoFlush = True, .NewLine = vbLf}
    End Sub

    Public Sub Send(ByVal topic As String, ByVal errorCode As String, ByVal fields As IEnumerable(Of KeyValuePair(Of String, String)))
        If errorCode = "" AndAlso Not fields.Any() Then Return
        Write("MSG" & vbTab & topic & vbTab & errorCode & String.Concat(fields.Select(Function(kv) vbTab & kv.Key & "=" & Uri.EscapeDataString(kv.Value))))
    End Sub

    Public Sub Write(ByVal line As String)
        Try
            writer.WriteLine(line)
        Catch ex As Exception
            Tcp.Close()
        End Try
    End Sub
End Class

' Stands in for PMPClientAPILib, the market-data and order feed client library: it talks to the feed of
' the server stand-in (stubs/Server/FeedServer.vb, whose header gives the line protocol) over TCP. Both
' connection types use that one plain protocol; EnableSSL is not supported.
Namespace PMPClientAPILib

    Public Enum ConnectionType
        ConnectionType_TCP
        ConnectionType_WebSocket
    End Enum

    Public Enum ErrorCode_t
        ErrorCode_Already_Opened
        ErrorCode_Already_Subscribed
        ErrorCode_Unsubscribed
    End Enum

    ''' <summary>A failure; the calls answer Nothing when they succeed.</summary>
    Public Class ErrorCode
        Public ReadOnly Property Value As ErrorCode_t

        Friend Sub New(ByVal value As ErrorCode_t)
            Me.Value = value
        End Sub
    End Class

    Public Class OpenParam
        Public Property ServerAddress As String
        Public Property EnableSSL As Boolean
        Public Property ConnectionType As ConnectionType
        ''' <summary>When the server drops the connection, open it once more by itself.</summary>
        Public Property AutoReOpen As Boolean = True
        Public Property ConnectionID As String
        Public Property SessionID As String
    End Class

    Public Class FieldList
        Private ReadOnly fields As List(Of KeyValuePair(Of String, String))
        Private pos As Integer

        Friend Sub New(ByVal fields As List(Of KeyValuePair(Of String, String)))
            Me.fields = fields
        End Sub

        Public ReadOnly Property IsEof As Boolean
            Get
                Return pos >= fields.Count
            End Get
        End Property

        Public ReadOnly Property FieldID As String
            Get
                Return fields(pos).Key
            End Get
        End Property

        Public ReadOnly Property FieldValue As String
            Get
                Return fields(pos).Value
            End Get
        End Property

        Public Sub [Next]()
            pos += 1
        End Sub
    End Class

    Public Class TopicData
        Public ReadOnly Property TopicName As String
        Private ReadOnly fields As List(Of KeyValuePair(Of String, String))

        Friend Sub New(ByVal topicName As String, ByVal fields As List(Of KeyValuePair(Of String, String)))
            Me.TopicName = topicName
            Me.fields = fields
        End Sub

        Public Function AsFieldList() As FieldList
            Return New FieldList(fields)
        End Function
    End Class

    Public Class ClientMessage
        Public ReadOnly Property TopicName As String
        Public ReadOnly Property ErrorCode As ErrorCode
        Private ReadOnly data As New List(Of TopicData)
        Private pos As Integer

        ''' <summary>A feed line "MSG topic error fid=value…".</summary>
        Friend Sub New(ByVal line As String)
            Dim f = line.Split(ControlChars.Tab)
            TopicName = f(1)
            If f(2) <> "" Then ErrorCode = New ErrorCode(CType([Enum].Parse(GetType(ErrorCode_t), f(2)), ErrorCode_t))
            Dim fields = f.Skip(3).Select(Function(x) New KeyValuePair(Of String, String)(x.Substring(0, x.IndexOf("=")), Uri.UnescapeDataString(x.Substring(x.IndexOf("=") + 1)))).ToList()
            If fields.Count > 0 Then data.Add(New TopicData(TopicName, fields))
        End Sub

        Public Function GetFirstData() As TopicData
            pos = 0
            Return GetNextData()
        End Function

        Public Function GetNextData() As TopicData
            pos += 1
            Return If(pos <= data.Count, data(pos - 1), Nothing)
        End Function
    End Class

    Public Delegate Sub MessageReceivedHandler(ByVal client As client, ByVal message As ClientMessage)
    Public Delegate Sub CloseReceivedHandler(ByVal client As client, ByVal errorCode As ErrorCode)
    Public Delegate Sub OpenReceivedHandler(ByVal client As client, ByVal address As String)

    ''' <summary>
    ''' One feed connection. The events come on the connection's own thread: OpenReceived after each
    ''' open, MessageReceived per message, CloseReceived when the server drops the connection (not on
    ''' Close) and again when the reopen that AutoReOpen makes fails.
    ''' </summary>
    Public Class client
        Public Event MessageReceived As MessageReceivedHandler
        Public Event CloseReceived As CloseReceivedHandler
        Public Event OpenReceived As OpenReceivedHandler
        Public ReadOnly Property OpenParam As New OpenParam
        Private tcp As System.Net.Sockets.TcpClient
        Private writer As System.IO.StreamWriter
        Private ReadOnly requests As New List(Of String)

        Public ReadOnly Property IsOpenned As Boolean
            Get
                Return tcp IsNot Nothing
            End Get
        End Property

        ''' <summary>Connects to OpenParam.ServerAddress ("host:port"); throws when it cannot.</summary>
        Public Function Open() As ErrorCode
            If tcp IsNot Nothing Then Return New ErrorCode(ErrorCode_t.ErrorCode_Already_Opened)
            Dim address = OpenParam.ServerAddress.Split(":"c)
            Dim c As New System.Net.Sockets.TcpClient(address(0), CInt(address(1)))
            c.ReceiveTimeout = 5000
            Dim reader As New System.IO.StreamReader(c.GetStream(), System.Text.Encoding.UTF8)
            Dim hello = reader.ReadLine().Split(ControlChars.Tab)
            c.ReceiveTimeout = 0
            OpenParam.ConnectionID = hello(1)
            OpenParam.SessionID = hello(2)
            writer = New System.IO.StreamWriter(c.GetStream(), New System.Text.UTF8Encoding(False)) With {.AutoFlush = True, .NewLine = vbLf}
            tcp = c
            Dim t As New System.Threading.Thread(Sub() Receive(c, reader)) With {.IsBackground = True}
            t.Start()
            Return Nothing
        End Function

        Private Sub Receive(ByVal c As System.Net.Sockets.TcpClient, ByVal reader As System.IO.StreamReader)
            RaiseEvent OpenReceived(Me, OpenParam.ServerAddress)
            Try
                Do
                    Dim line = reader.ReadLine()
                    If line Is Nothing Then Exit Do
                    RaiseEvent MessageReceived(Me, New ClientMessage(line))
                Loop
            Catch ex As Exception
            End Try
            If tcp IsNot c Then Return
            tcp = Nothing
            c.Close()
            RaiseEvent CloseReceived(Me, Nothing)
            If OpenParam.AutoReOpen Then
                Try
                    System.Threading.Thread.Sleep(1000)
                    Open()
                Catch ex As Exception
                    RaiseEvent CloseReceived(Me, Nothing)
                End Try
            End If
        End Sub

        Public Sub Close()
            Dim c = tcp
            tcp = Nothing
            If c IsNot Nothing Then c.Close()
        End Sub

        Public Sub Terminate()
            OpenParam.AutoReOpen = False
            Close()
        End Sub

        ''' <summary>Queues a subscribe (True) or unsubscribe of a topic for SubmitRequest.</summary>
        Public Function AddSubscribeRequest(ByVal topic As String, ByVal subscribe As Boolean, ByVal fidJson As String) As ErrorCode
            SyncLock requests
                requests.Add(If(subscribe, "SUB", "UNSUB") & vbTab & topic & vbTab & Fids(fidJson))
            End SyncLock
            Return Nothing
        End Function

        ''' <summary>Queues a query of a topic's current fields; the stand-in ignores the range.</summary>
        Public Function AddQueryRequest(ByVal topic As String, ByVal first As Integer, ByVal last As Integer, ByVal fidJson As String) As ErrorCode
            SyncLock requests
                requests.Add("QUERY" & vbTab & topic & vbTab & Fids(fidJson))
            End SyncLock
            Return Nothing
        End Function

        ''' <summary>Sends the queued requests; ErrorCode_Unsubscribed when the client is not open.</summary>
        Public Function SubmitRequest() As ErrorCode
            SyncLock requests
                Try
                    For Each r In requests
                        writer.WriteLine(r)
                    Next
                    Return If(IsOpenned, Nothing, New ErrorCode(ErrorCode_t.ErrorCode_Unsubscribed))
                Catch ex As Exception
                    Return New ErrorCode(ErrorCode_t.ErrorCode_Unsubscribed)
                Finally
                    requests.Clear()
                End Try
            End SyncLock
        End Function

        ''' <summary>The field ids of {"fids":["P11",…]} joined by commas ("" for {"fids":null}: all fields).</summary>
        Private Shared Function Fids(ByVal fidJson As String) As String
            Return String.Join(",", System.Text.RegularExpressions.Regex.Matches(fidJson & "", """([^""]*)""").Cast(Of System.Text.RegularExpressions.Match)().Select(Function(m) m.Groups(1).Value).Where(Function(x) x <> "fids"))
        End Function
    End Class
End Namespace

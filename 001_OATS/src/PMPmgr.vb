' Wraps one PMPClientAPILib client. It opens the connection, sends batches of subscribe,
' unsubscribe and query requests, and turns the client's open, close and message callbacks into
' events that all carry this manager's uID. _connID holds the server's connection ID while open
' and "0" after a close has been handled, and the close callback uses it to choose between raising
' OnClosed and starting Reconnect on the thread pool. lockObj serializes Open, Close and the state
' properties, and clsLockObj serializes the close bookkeeping. Dispose terminates the client and
' frees the GCHandle, which also ends any running Reconnect loop.
Option Explicit On
Imports PMPClientAPILib

Partial Public Class PMPmgr
    Implements IDisposable
    ''' <summary>
    ''' Every event below passes the manager's uID as a string, the same value StartConnect returns
    ''' on success.
    ''' </summary>
    Public Delegate Sub ConnectedHandler(ByVal address As String, ByVal uID As String)
    ''' <summary>
    ''' feeder is the topic path up to and including its last backslash, and topicName is the final
    ''' segment. fidID and val are one field of the message, and one event is raised per field.
    ''' </summary>
    Public Delegate Sub MsgReceivedHandler(ByVal uID As String, ByVal feeder As String, ByVal topicName As String, ByVal fidID As String, ByVal val As String)
    ''' <summary>
    ''' Both places that raise OnClosed pass state 2.
    ''' </summary>
    Public Delegate Sub OnClosedHandler(ByVal uID As String, ByVal state As Integer)
    Public Delegate Sub OnLoggingHandler(ByVal msg As String)
    ''' <summary>
    ''' success is True only when the server answers that the topic is already subscribed (see
    ''' OnMessageReceived).
    ''' </summary>
    Public Delegate Sub SubscribeReceivedHandler(ByVal uID As String, ByVal topicName As String, ByVal success As Boolean)

    Public Event OnSubscribeReceived As SubscribeReceivedHandler
    Public Event OnMsgReceived As MsgReceivedHandler
    Public Event OnLogging As OnLoggingHandler
    Public Event OnConnected As ConnectedHandler
    Public Event OnClosed As OnClosedHandler
    Protected pmpClient As client
    Private sessionID As String
    ''' <summary>
    ''' Holds the ConnectionID read from OpenParam after an open, or "0" once a close has been
    ''' handled. It is Nothing until the first open, and ConnID reports that case as "0".
    ''' </summary>
    Private _connID As String
    Private reconnInterval As Integer
    ''' <summary>
    ''' Keeps the client object pinned. IsAllocated also serves as the disposed flag: Dispose clears
    ''' it and Reconnect checks it.
    ''' </summary>
    Private rcwHandle As System.Runtime.InteropServices.GCHandle
    Private gettingConn As Boolean
    Private lockObj As Object

    ''' <summary>
    ''' Set from the moment a Reconnect is queued until that Reconnect finishes, so OnCloseRecieved
    ''' queues no second one meanwhile. It is read and written through Volatile because it crosses
    ''' threads.
    ''' </summary>
    Private isWaitReconn As Boolean
    Private clsLockObj As Object
    Protected uID As String
    ''' <summary>
    ''' Shared counter behind uID. Interlocked.Increment gives "1" to the first manager and a
    ''' distinct value to each later one, so "0" is never a uID and can mean failure.
    ''' </summary>
    Private Shared lastUID As Integer

    ''' <summary>
    ''' Each manager gets its own uID, which its events carry; reconnInterval is the wait in ms
    ''' between the tries of Reconnect.
    ''' </summary>
    Public Sub New(Optional ByVal reconnInterval As Integer = 5000)
        lockObj = New Object
        clsLockObj = New Object
        uID = CStr(Threading.Interlocked.Increment(lastUID))
        Me.reconnInterval = reconnInterval
        pmpClient = New client
        ' Dispose frees this handle once, guarded by IsAllocated.
        rcwHandle = System.Runtime.InteropServices.GCHandle.Alloc(pmpClient)
        AddHandler pmpClient.MessageReceived, AddressOf OnMessageReceived
        AddHandler pmpClient.CloseReceived, AddressOf OnCloseRecieved
        AddHandler pmpClient.OpenReceived, AddressOf OnOpenRecieved
    End Sub

    ''' <summary>
    ''' Opens the connection again every reconnInterval ms until it is open or the manager is
    ''' disposed, then lets the client reopen by itself again.
    ''' </summary>
    Private Sub Reconnect(ByVal state As Object)
        ' Connect() reuses the address, SSL flag and connection type already stored in OpenParam
        ' by StartConnect. The loop also stops after the current wait once Dispose has freed the
        ' handle.
        Do Until Not rcwHandle.IsAllocated OrElse Connect()
            Threading.Thread.Sleep(reconnInterval)
        Loop
        ' OnCloseRecieved turned auto reopening off before queuing this. It is turned back on
        ' whether the loop ended by a successful open or by Dispose.
        pmpClient.OpenParam.AutoReOpen = True
        Threading.Volatile.Write(isWaitReconn, False)
    End Sub


    ''' <summary>
    ''' A second call does nothing, since the handle is then no longer allocated.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        If rcwHandle.IsAllocated = True Then
            If pmpClient IsNot Nothing Then
                pmpClient.Terminate()
            End If
            rcwHandle.Free()
        End If
    End Sub

    ''' <summary>
    ''' Returns uID when Open succeeded and produced a connection ID, else "0". OnConnected is
    ''' raised separately, from the client's open callback.
    ''' </summary>
    Public Function StartConnect(ByVal address As String, ByVal ssl As Boolean) As String
        If Me.Connect(address, ssl) = True Then
            Return Me.uID
        Else
            Return "0"
        End If
    End Function


    ''' <summary>
    ''' Same as the overload above, but first sets the transport: TCP when tcp is True, WebSocket
    ''' otherwise.
    ''' </summary>
    Public Function StartConnect(ByVal address As String, ByVal ssl As Boolean, ByVal tcp As Boolean) As String
        If Connect(address, ssl, tcp) = True Then
            Return Me.uID
        Else
            Return "0"
        End If
    End Function


    ''' <summary>
    ''' Holds lockObj across Close so it cannot overlap a Connect. OnClosed is raised unless _connID
    ''' is already "0". _connID is then set to "0", so a close callback the client fires afterwards
    ''' takes the reconnect branch of OnCloseRecieved.
    ''' </summary>
    Public Sub StopPMP()
        SyncLock lockObj
            pmpClient.Close()
            SyncLock clsLockObj
                If Me.OnClosedEvent IsNot Nothing AndAlso _connID <> "0" Then
                    RaiseEvent OnClosed(Me.uID, 2)
                End If
                _connID = "0"
            End SyncLock
        End SyncLock
    End Sub

    ''' <summary>
    ''' Address and SSL flag stay in OpenParam, where later Reconnect tries find them.
    ''' </summary>
    Private Function Connect(ByVal address As String, ByVal ssl As Boolean) As Boolean
        pmpClient.OpenParam.ServerAddress = address
        pmpClient.OpenParam.EnableSSL = ssl
        Return Me.Connect()
    End Function


    Private Function Connect(ByVal address As String, ByVal ssl As Boolean, ByVal tcp As Boolean) As Boolean
        ' IIf returns Object, so the chosen value is cast back to ConnectionType.
        pmpClient.OpenParam.ConnectionType = CType(IIf(tcp, ConnectionType.ConnectionType_TCP, ConnectionType.ConnectionType_WebSocket), ConnectionType)
        Return Me.Connect(address, ssl)
    End Function


    ''' <summary>
    ''' Opens under lockObj. Open returns Nothing on success and an ErrorCode otherwise. On success
    ''' the session and connection IDs are read from OpenParam, and True is returned only if
    ''' ConnectionID is not Nothing. Any exception is logged through OnLogging and gives False.
    ''' </summary>
    Private Function Connect() As Boolean
        Try
            Dim eRet As PMPClientAPILib.ErrorCode
            Dim Ret As Boolean
            SyncLock lockObj
                gettingConn = True
                eRet = pmpClient.Open()
                If eRet IsNot Nothing Then
                    ' An Already_Opened answer gets one more Open after 10 ms. If that Open also
                    ' fails, or the first error was any other code, the result is False.
                    If eRet.Value = ErrorCode_t.ErrorCode_Already_Opened Then
                        System.Threading.Thread.Sleep(10)
                        eRet = pmpClient.Open()
                        If eRet Is Nothing Then
                            sessionID = pmpClient.OpenParam.SessionID
                            Me._connID = pmpClient.OpenParam.ConnectionID
                            If Me._connID Is Nothing Then
                                gettingConn = False
                                Return False
                            Else
                                gettingConn = False
                                Return True
                            End If
                        End If
                    End If
                    Return False
                End If

                Ret = pmpClient.IsOpenned
                ' OnOpenRecieved refreshes these same IDs whenever the client reports an open.
                sessionID = pmpClient.OpenParam.SessionID
                Me._connID = pmpClient.OpenParam.ConnectionID
                If Me._connID Is Nothing Then
                    gettingConn = False
                    Return False
                Else
                    gettingConn = False
                    Return True
                End If
            End SyncLock
        Catch ex As Exception
            writeDebugLog("Error on PMPmanager.PMPmgr.Connect(),  Addr: " & pmpClient.OpenParam.ServerAddress & " , error: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Any exception while unpacking is logged with its stack trace and not rethrown.
    ''' </summary>
    Protected Overridable Sub OnMessageReceived(ByVal client As client, ByVal message As ClientMessage)
        Try
            Dim data As TopicData = message.GetFirstData
            Dim fields As FieldList

            ' A message carrying an ErrorCode is first reported as a subscribe result. Its data,
            ' if any, is still unpacked below.
            If message.ErrorCode IsNot Nothing Then
                Select Case message.ErrorCode.Value
                    ' Already_Subscribed counts as success. Unsubscribed and every other code
                    ' report False.
                    Case ErrorCode_t.ErrorCode_Already_Subscribed
                        If Me.OnSubscribeReceivedEvent IsNot Nothing Then
                            RaiseEvent OnSubscribeReceived(Me.uID, message.TopicName, True)
                        End If
                    Case ErrorCode_t.ErrorCode_Unsubscribed
                        If Me.OnSubscribeReceivedEvent IsNot Nothing Then
                            RaiseEvent OnSubscribeReceived(Me.uID, message.TopicName, False)
                        End If
                    Case Else
                        If Me.OnSubscribeReceivedEvent IsNot Nothing Then
                            RaiseEvent OnSubscribeReceived(Me.uID, message.TopicName, False)
                        End If
                End Select
            End If
            Dim ArrayPath As New ArrayList
            Dim topicNameString As String
            Dim topicNameParts() As String
            Dim topicName As String
            ' Walks every TopicData in the message: GetFirstData before the loop, GetNextData at
            ' the end of each pass, until Nothing.
            Do While (Not data Is Nothing)
                fields = data.AsFieldList

                ' Topic paths are split on backslashes. The last segment is raised as topicName
                ' and the remainder, with its trailing backslash, as feeder. Example: "A\B\C"
                ' gives "C" and "A\B\". Only the trailing segment is cut off, so earlier parts
                ' that repeat its text are kept.
                topicNameString = data.TopicName
                topicNameParts = topicNameString.Split("\"c)
                topicName = topicNameParts(topicNameParts.Length - 1)
                topicNameString = data.TopicName.Substring(0, data.TopicName.Length - topicName.Length)

                ' Raises one OnMsgReceived per field, in list order, advancing the field list's
                ' own cursor.
                Do While (Not fields.IsEof)
                    If Me.OnMsgReceivedEvent IsNot Nothing Then
                        RaiseEvent OnMsgReceived(Me.uID, topicNameString, topicName, fields.FieldID, fields.FieldValue)
                    End If
                    fields.Next()
                Loop

                data = message.GetNextData
            Loop

        Catch ex As Exception
            writeDebugLog("OnMessageReceived: " & ex.Message & ex.StackTrace)

        End Try
    End Sub

    ''' <summary>
    ''' Runs under clsLockObj, so it cannot interleave with StopPMP's bookkeeping. A close while a
    ''' connection ID is set raises OnClosed and sets "0". A close while _connID is already "0"
    ''' turns off the client's own reopening and queues Reconnect, unless one is already waiting.
    ''' </summary>
    Private Sub OnCloseRecieved(ByVal client As client, ByVal errorCode As ErrorCode)
        Try
            SyncLock clsLockObj
                If Me._connID = "0" Then

                    pmpClient.OpenParam.AutoReOpen = False
                    If Not Threading.Volatile.Read(isWaitReconn) Then
                        Threading.Volatile.Write(isWaitReconn, True)
                        Threading.ThreadPool.QueueUserWorkItem(AddressOf Reconnect)
                    End If

                Else
                    If Me.OnClosedEvent IsNot Nothing Then
                        RaiseEvent OnClosed(Me.uID, 2)
                    End If
                    Me._connID = "0"
                End If
            End SyncLock
        Catch ex As Exception
            writeDebugLog("Error on PMPmanager.PMPmgr.OnCloseRecieved, Addr: " & pmpClient.OpenParam.ServerAddress & " Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every open, including reopens the client does by itself. It takes _connID off "0",
    ''' so the next close raises OnClosed again. OnConnected carries the address from OpenParam, not
    ''' the address argument.
    ''' </summary>
    Private Sub OnOpenRecieved(ByVal client As client, ByVal address As String)
        Try
            sessionID = pmpClient.OpenParam.SessionID
            Me._connID = pmpClient.OpenParam.ConnectionID
            If Me.OnConnectedEvent IsNot Nothing Then
                RaiseEvent OnConnected(pmpClient.OpenParam.ServerAddress, Me.uID)
            End If
        Catch ex As Exception
            writeDebugLog("Error on PMPmanager.PMPmgr.OnOpenRecieved, Addr: " & pmpClient.OpenParam.ServerAddress & " Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Queues one subscribe request per topic and sends them all with one SubmitRequest. It returns
    ''' False at the first topic the client rejects, without submitting. Items must be PMPtopic, or
    ''' the For Each cast throws.
    ''' </summary>
    Public Function SubscribeList(ByVal topics As ArrayList) As Boolean
        For Each topic As PMPtopic In topics
            Dim Ret As ErrorCode
            Ret = Me.pmpClient.AddSubscribeRequest(topic.topicName, True, topic.fidJson)
            If Ret IsNot Nothing Then
                Return False
            End If
        Next

        Dim err As ErrorCode = Me.pmpClient.SubmitRequest()
        If err IsNot Nothing Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Same flow as SubscribeList, with False instead of True as AddSubscribeRequest's second
    ''' argument.
    ''' </summary>
    Public Function UnsubscribeList(ByVal topics As ArrayList) As Boolean
        Dim Ret As ErrorCode
        For Each topic As PMPtopic In topics
            Ret = Me.pmpClient.AddSubscribeRequest(topic.topicName, False, topic.fidJson)
            If Ret IsNot Nothing Then
                Return False
            End If
        Next

        Dim err As ErrorCode = Me.pmpClient.SubmitRequest()
        If err IsNot Nothing Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Single topic: one AddQueryRequest, then one SubmitRequest. False if either returns an
    ''' ErrorCode.
    ''' </summary>
    Public Function Query(ByVal topic As PMPtopic) As Boolean

        Dim ret As ErrorCode = Me.pmpClient.AddQueryRequest(topic.topicName, 0, -1, topic.fidJson)
        If ret IsNot Nothing Then
            Return False
        End If

        Dim err As ErrorCode = Me.pmpClient.SubmitRequest()
        If err IsNot Nothing Then
            Return False
        End If
        Return True

    End Function


    'JUST PLAIN OL BULK QUERY FOR NOW
    Public Function Query(ByVal topics As ArrayList) As Boolean
        ' All topics are queued, then one SubmitRequest sends them. The first rejected topic ends
        ' the call with False.
        Dim Ret As ErrorCode
        For Each topic As PMPtopic In topics
            Ret = Me.pmpClient.AddQueryRequest(topic.topicName, 0, -1, topic.fidJson)
            If Ret IsNot Nothing Then
                Return False
            End If
        Next

        Dim err As ErrorCode = Me.pmpClient.SubmitRequest()
        If err IsNot Nothing Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Reads IsOpenned under lockObj, so it waits while Connect or StopPMP is running.
    ''' </summary>
    Public ReadOnly Property Connected() As Boolean
        Get
            SyncLock lockObj
                Return Me.pmpClient.IsOpenned
            End SyncLock
        End Get
    End Property


    ''' <summary>
    ''' Never returns Nothing: before the first open it gives "0".
    ''' </summary>
    Public ReadOnly Property ConnID() As String
        Get
            SyncLock lockObj
                If Me._connID IsNot Nothing Then
                    Return Me._connID
                End If
                Return "0"
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' Messages are dropped when no OnLogging handler is attached.
    ''' </summary>
    Protected Sub writeDebugLog(ByVal errMsg As String)
        If Me.OnLoggingEvent IsNot Nothing Then
            RaiseEvent OnLogging(errMsg)
        End If
    End Sub

End Class

Option Explicit On 
Option Strict On

Imports System.Threading
Imports System.Net
Imports System.IO
''' <summary>
''' Each instance probes one address. Instances share addressIsSet and successGuidanceAddress to
''' record the first address that answered.
''' </summary>
Public Class GuidanceConnector
    'This class is used to try to reach the output_GuidanceAddress to check if there is any available IP address
    'by adding delay between checking so that only one object can successfuly connect if there is more then one
    'connector running

    Public Shared addressIsSet As Boolean = False
    Public Shared successGuidanceAddress As String = ""
    Private Shared ReadOnly addressLock As New Object()

    Public wh As AutoResetEvent

    Public address As String
    Public delay As Integer

    Public Sub New()
        Me.address = ""
        Me.delay = 0
    End Sub

    Public Sub connect()
        Dim client As WebClient
        Dim dataStream As Stream
        Dim reader As StreamReader

        Try
            ' Clamping keeps the sleep between 0 and 10500 ms; a delay of 200 waits 700 ms, so
            ' smaller delays get first chance at the shared address.
            If delay > 10000 Then
                delay = 10000
            ElseIf delay < -500 Then
                delay = -500
            End If
            Thread.Sleep(500 + delay)

            client = New WebClient
            dataStream = client.OpenRead(address)
            reader = New StreamReader(dataStream)

            reader.ReadLine()

            Debug.WriteLine("connected at " & address)

            ' Only the first connector to read a line records its address; later ones leave it
            ' unchanged.
            SyncLock addressLock
                If Not addressIsSet Then
                    addressIsSet = True
                    successGuidanceAddress = address
                End If
            End SyncLock

            ' wh is signalled on success and on failure, so a waiter must check addressIsSet; wh
            ' must be assigned before connect is called.
            wh.Set()

            reader.Close()
            reader = Nothing
            client.Dispose()
            client = Nothing
        Catch ex As Exception
            wh.Set()

            If Not IsNothing(reader) Then
                reader.Close()
                reader = Nothing
            End If

            If Not IsNothing(client) Then
                client.Dispose()
                client = Nothing
            End If
        End Try
    End Sub
End Class

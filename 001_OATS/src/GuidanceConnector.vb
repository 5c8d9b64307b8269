''' <summary>
''' Fetches the first line from one address after a clamped delay and records, in shared state, the
''' first address that answers. The first successful instance sets the flag and address under a
''' lock, and later instances leave them unchanged. The wait handle is set on both success and
''' failure, so a waiting caller is always released.
''' </summary>
Public Class GuidanceConnector
	Public Shared addressIsSet As Boolean = False
	Public Shared successGuidanceAddress As String = ""
	Private Shared ReadOnly addressLock As New Object()

	Public wh As System.Threading.AutoResetEvent
	Public address As String = ""
	Public delay As Integer = 0

	Public Sub connect()
		Dim MyWebClient As System.Net.WebClient = Nothing
		Dim MyStream As System.IO.Stream
		Dim sr As System.IO.StreamReader = Nothing

		Try
			' Clamping keeps the sleep between 0 and 10500 ms; for example, a delay of -800
			' becomes -500, which gives no wait.
			If (delay > 10000) Then
				delay = 10000
			ElseIf (delay < -500) Then
				delay = -500
			End If

			System.Threading.Thread.Sleep(500 + delay)

			MyWebClient = New System.Net.WebClient()
			MyStream = MyWebClient.OpenRead(address)
			sr = New System.IO.StreamReader(MyStream)

			Dim line As String = sr.ReadLine()

			SyncLock addressLock
				If Not addressIsSet Then
					addressIsSet = True
					successGuidanceAddress = address
				End If
			End SyncLock

			wh.Set()
			sr.Close()
			sr = Nothing
			MyWebClient.Dispose()
			MyWebClient = Nothing

		Catch ex As Exception
			wh.Set()

			If Not IsNothing(sr) Then
				sr.Close()
				sr = Nothing
			End If

			If Not IsNothing(MyWebClient) Then
				MyWebClient.Dispose()
				MyWebClient = Nothing
			End If
		End Try
	End Sub
End Class

Imports System.Runtime.InteropServices     ' Required for marshalling 
Imports System.Text

Module modWinAPI
	'********************************************************************************************************************
	'Name: modWinAPI
	'Description: This module includes all declarations for APIs and documents if changes were made to the function call
	'********************************************************************************************************************
	Public Declare Auto Sub PlaySound Lib "winmm.dll" Alias "PlaySound" (ByVal filename As String, ByVal hmodule As IntPtr, ByVal dword As Integer)
	Private Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As IntPtr) As Integer
	Private Const MAX_PATH As Long = 260
	Public Declare Unicode Function GetShortPathName _
	Lib "kernel32.dll" Alias "GetShortPathNameW" (ByVal lpszLongPath As String, _
	ByVal lpszShortPath As System.Text.StringBuilder, ByVal cchBuffer As Integer) As Integer

	Public Const SND_FILENAME As Integer = &H20000 ' name is a file name
	Public Const SND_ASYNC As Integer = &H1 ' play asynchronously

	Public Function playSoundFile(ByVal filename As String) As Boolean
		Try
			Dim winmmcode As Integer = 0

			' SND_FILENAME makes PlaySound treat filename as a path. SND_ASYNC makes the call
			' return at once, and a new PlaySound call stops any sound still playing.
			winmmcode = OATS.modWinAPI.SND_ASYNC Or OATS.modWinAPI.SND_FILENAME
			PlaySound(filename, IntPtr.Zero, winmmcode)
			playSoundFile = True
		Catch ex As Exception
		End Try
	End Function

	''' <summary>
	''' Returns the 8.3 short form of sFileName. The buffer starts at the long name's length. If the
	''' API reports it needs more, for example 41 characters including the terminator, the capacity
	''' becomes 42 and the call is repeated. A path that does not exist gives an empty string.
	''' </summary>
	Private Function getShortFileName(ByVal sFileName As String) As String
		Dim bytesReturned As Integer
		Dim sShortPath As StringBuilder

		' Create StringBuilder to receive result.
		sShortPath = New StringBuilder(sFileName.Length)

		' Make the API call:
		bytesReturned = _
		   GetShortPathName(sFileName, sShortPath, sShortPath.Capacity)

		' See if result is too large for StringBuilder:
		If bytesReturned >= sShortPath.Capacity Then
			' Make room for result:
			sShortPath.Capacity = bytesReturned + 1
			' Call API a second time:
			bytesReturned = _
			  GetShortPathName(sFileName, sShortPath, sShortPath.Capacity)
		End If

		' Convert result to type String and return it:
		getShortFileName = sShortPath.ToString()

	End Function

    Public Sub playSoundFile2(ByVal filename As String)
        Dim playSound As String ' Variable declarations.
        Dim returnString As String

        ' The MCI command string is split on spaces, so the short path keeps a path that contains
        ' spaces as a single argument. Where kernel32 or winmm is missing the caller goes on
        ' without the sound, as with playSoundFile.
        Try
            playSound = "play " & getShortFileName(filename)

            Call mciSendString(playSound, returnString, 0, IntPtr.Zero)
        Catch ex As Exception
        End Try

    End Sub
End Module

' Stores process IDs as named integer values under a fixed key in the local machine registry, and
' finds other running processes by name. writeProcessIDToRegistry first makes sure both levels of
' the key exist, then opens the key writable to set the value. getProcessIDFromRegistry opens it
' read-only and returns 0 when the key or value is absent. getProcessList gathers matching
' processes other than the calling one.
Option Strict On
Option Explicit On 

Imports Microsoft.Win32

Module modProcess

    'check registry if not yet created
    Private Sub createRegistryKey()
        Dim subKey As RegistryKey
        ' Each level is checked and created in turn, and every handle opened here is closed before
        ' the next step.
        subKey = Registry.LocalMachine.OpenSubKey("Software\Cyrirel Securities")
        If IsNothing(subKey) Then
            subKey = Registry.LocalMachine.CreateSubKey("Software\Cyrirel Securities")
        End If
        If Not IsNothing(subKey) Then subKey.Close()

        subKey = Registry.LocalMachine.OpenSubKey("Software\Cyrirel Securities\OATS.NET")
        If IsNothing(subKey) Then
            subKey = Registry.LocalMachine.CreateSubKey("Software\Cyrirel Securities\OATS.NET")
        End If
        If Not IsNothing(subKey) Then subKey.Close()
    End Sub

    Public Sub writeProcessIDToRegistry(ByVal key As String, ByVal id As Integer)
        Dim subKey As RegistryKey

        createRegistryKey()
        subKey = Registry.LocalMachine.OpenSubKey("Software\Cyrirel Securities\OATS.NET", True)
        Try
            subKey.SetValue(key, id)
        Finally
            subKey.Close()
        End Try
    End Sub

    Public Function getProcessIDFromRegistry(ByVal key As String) As Integer
        Dim subKey As RegistryKey
        Dim id As Integer

        subKey = Registry.LocalMachine.OpenSubKey("Software\Cyrirel Securities\OATS.NET", False)
        If IsNothing(subKey) Then
            Return 0
        End If
        Try
            ' GetValue returns Nothing for a missing value and CInt turns that into 0, the same
            ' result as a missing key.
            id = CInt(subKey.GetValue(key))
        Finally
            subKey.Close()
        End Try

        Return id
    End Function

    Public Function getProcessList(ByVal processName() As String) As Collection
        Dim i, j As Integer
        Dim proc() As Process
        Dim currProcess As Process
        Dim procColl As New Collection
        Dim returnValue As New Collection

        currProcess = Process.GetCurrentProcess

        Try
            'retrieve all processes with given process name.
            For i = 0 To processName.Length - 1
                proc = Process.GetProcessesByName(processName(i))

                'only consider the processes which are not the current process
                If proc.Length > 0 Then
                    For j = 0 To proc.Length - 1
                        ' Skipping the current process's Id means a caller looking for another
                        ' copy of its own executable does not find itself.
                        If Not proc(j).Id = currProcess.Id Then
                            procColl.Add(proc(j))
                        End If
                    Next

                End If
            Next

            Return procColl
        Catch ex As Exception
            ' Any failure, including a Nothing name array, gives an empty Collection rather than a
            ' partial one.
            Return New Collection
        End Try

    End Function

End Module

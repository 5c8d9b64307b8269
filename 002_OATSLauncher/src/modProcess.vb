Imports Microsoft.Win32

''' <summary>
''' Keeps process ids as values under one LocalMachine key and finds other running copies of
''' programs by name.
''' </summary>
Module modProcess
    ''# Create registry key if it does not exist
    Private Sub createRegistryKey()
        Dim rk As RegistryKey

        ''# Check if company key has been created
        rk = Registry.LocalMachine.OpenSubKey("Software\Cyrirel Securities")

        If IsNothing(rk) Then
            ''# Create company key
            rk = Registry.LocalMachine.CreateSubKey("Software\Cyrirel Securities")
        End If
        If Not IsNothing(rk) Then rk.Close()

        ''# Check if "OATS.NET" key under company key has been created
        rk = Registry.LocalMachine.OpenSubKey("Software\Cyrirel Securities\OATS.NET")

        If IsNothing(rk) Then
            ''# Create "OATS.NET" key under company key
            rk = Registry.LocalMachine.CreateSubKey("Software\Cyrirel Securities\OATS.NET")
        End If
        If Not IsNothing(rk) Then rk.Close()
    End Sub

    Public Sub writeProcessIDToRegistry(ByVal key As String, ByVal id As Integer)
        Dim rk As RegistryKey

        ''#Create registry path
        createRegistryKey()

        ' Opened for writing; createRegistryKey has just made sure the key exists.
        rk = Registry.LocalMachine.OpenSubKey("Software\Cyrirel Securities\OATS.NET", True)

        Try
            rk.SetValue(key, id)
        Finally
            rk.Close()
        End Try
    End Sub

    Public Function getProcessIDFromRegistry(ByVal key As String) As Integer
        Dim rk As RegistryKey

        rk = Registry.LocalMachine.OpenSubKey("Software\Cyrirel Securities\OATS.NET", False)
        If IsNothing(rk) Then
            Return 0
        End If

        ' A value that was never written comes back as Nothing, which CInt turns into 0.
        Try
            getProcessIDFromRegistry = CInt(rk.GetValue(key))
        Finally
            rk.Close()
        End Try
    End Function

    ''' <summary>
    ''' The name of the program a process runs ("" once it has exited). Mono names every program's
    ''' process after the runtime (mono-sgen); there the program is the file its command line names,
    ''' if it is this folder's.
    ''' </summary>
    Public Function getProcessName(ByVal p As Process) As String
        Try
            If Not IsNothing(Type.GetType("Mono.Runtime")) Then
                Dim args As String() = IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Split(Chr(0))
                Dim prog As String = IO.Path.GetFileName(args.Skip(1).FirstOrDefault(Function(a) Not a.StartsWith("-")))
                If Not IsNothing(prog) AndAlso prog.EndsWith(".exe") AndAlso IO.File.ReadAllText("/proc/" & p.Id & "/maps").Contains(IO.Path.Combine(Application.StartupPath, prog)) Then Return IO.Path.GetFileNameWithoutExtension(prog)
            End If
            Return p.ProcessName
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''# Get list of process with same name (processName)
    Public Function getProcessList(ByVal processName() As String) As Collection
        ''#Declare variable
        Dim processes() As System.Diagnostics.Process
        Dim col As Collection
        Dim rtnCol As Collection
        Dim i, j As Integer
        Dim currentProcess As Process

        col = New Collection
        rtnCol = New Collection

        ''# Get current process info
        currentProcess = Process.GetCurrentProcess

        Try
            ''# Check matches for all process name
            For i = 0 To processName.Length - 1

                ''# Get process which has same name (processName)
                processes = Array.FindAll(System.Diagnostics.Process.GetProcesses(), Function(p) String.Compare(getProcessName(p), processName(i), True) = 0)

                ''# Check if suitable process is array 
                If processes.Length > 0 Then

                    ''# Scan for all suitable process
                    For j = 0 To processes.Length - 1

                        ''# Add process into collection
                        ''  except current one (ensure single instance)
                        If processes(j).Id <> currentProcess.Id Then
                            ' The current process is left out by Id, so the result holds only
                            ' other copies; an empty collection means none run.
                            col.Add(processes(j), , , )
                        End If
                    Next
                End If
            Next

            getProcessList = col
        Catch ex As Exception
            ' Any failure while listing gives an empty collection, the same as finding no copies.
            getProcessList = New Collection

        End Try

    End Function

End Module

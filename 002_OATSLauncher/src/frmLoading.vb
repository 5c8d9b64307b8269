Partial Public Class frmLoading
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Win32 call that brings a window to the front. It is used on the started program's main
	''' window and, after the update scripts run, on this form.
	''' </summary>
	Public Declare Function SetForegroundWindow Lib "user32" Alias "SetForegroundWindow" (ByVal hwnd As IntPtr) As Long


    ''' <summary>
    ''' SOAP proxy created in initGuidanceParameter with its Url set to SOAPAddress. checkUpdate
    ''' must run after it exists, and the Closed handler disposes it.
    ''' </summary>
    Protected webConn As WebServ.RM
    ''' <summary>
    ''' Holds the first "~:~" field of the line read from the chosen guidance address. It stays
    ''' unchanged when that read fails with a WebException.
    ''' </summary>
    Protected SOAPAddress As String
    Protected config As ConfigFile


    ''' <summary>
    ''' Set by checkUpdate only when the server version is strictly newer than the local file's
    ''' version. Together with webServiceOK, it decides whether startProcess downloads anything.
    ''' </summary>
    Protected updateRequired As Boolean = False
    Protected webServiceOK As Boolean = True
    ''' <summary>
    ''' Program that startProcess launches in every path. Its file version is compared with the
    ''' server version, and Load closes the form if it is not found under StartupPath.
    ''' </summary>
    Protected programExe As String = "OATS.exe"
    ''' <summary>
    ''' Process names searched at Load. A match is either refused as the registered running instance
    ''' or killed as a leftover.
    ''' </summary>
    Protected processName As String() = New String() {"OATS", "OATS_Launcher"}
    Protected programLatestVersion As String
    ''' <summary>
    ''' Starts True. downloadFiles clears it on a zero-length response, which deletes every .update
    ''' file and skips runFiles.
    ''' </summary>
    Protected programUpdated As Boolean = True
    ''' <summary>
    ''' filesDownloadPath, filesName, filesSize and filesSizeFromServer are parallel arrays, where
    ''' index k describes the same file. checkUpdate sizes and fills them, except filesSize, which
    ''' downloadFiles fills from each response's ContentLength.
    ''' </summary>
    Protected filesDownloadPath As String()
    Protected filesName As String()
    Protected filesSize As Int64()
    Protected filesSizeFromServer As Int64()
	''' <summary>
	''' Candidate guidance addresses, all probed at the same time by initGuidanceParameter. A config
	''' value can replace them, and index 0 is the fallback when no probe settles the choice.
	''' </summary>
	Protected guidanceAddressArray As String() = New String(1) {"http://guide.trading.example/ats/oatsip.asp", "http://203.0.113.10/ats/oatsip.asp"}
	''' <summary>
	''' Delay handed to the connector of the address at the same index. After a config replacement,
	''' ReDim Preserve keeps existing entries and pads with 0; three configured addresses give {0,
	''' 3000, 0}.
	''' </summary>
	Protected guidanceAddressDelayPenaltyArray As Integer() = New Integer(1) {0, 3000}
	Protected formType As Integer = 1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Delegate matching updateProgress, so other threads can marshal progress updates onto the UI
    ''' thread with Invoke.
    ''' </summary>
    Public Delegate Sub updateProgressDelegate(ByRef progressName As String, ByVal progressPercentage As Double)

    Private Delegate Sub updateStatusBarDelegate(ByVal progress As Double)
    Private Delegate Sub updateCurrentProgressDelegate(ByVal currentProgress As String)

    ''' <summary>
    ''' Shows a step name and maps a 0..1 fraction linearly onto the bar's range. For example, 0.37
    ''' on a 0..100 bar gives 37. Any exception is ignored, so a bad update never stops the caller.
    ''' </summary>
    Public Sub updateProgress(ByRef progressName As String, ByVal progressPercentage As Double)


        Try
            lblProcess.Text = progressName
            ' Clamps the fraction first: -0.2 becomes 0 and 1.5 becomes 1, so the computed Value
            ' cannot fall outside Minimum..Maximum.
            If progressPercentage < 0 Then progressPercentage = 0 Else If progressPercentage > 1 Then progressPercentage = 1

            pBar.Value = CInt(pBar.Minimum + ((pBar.Maximum - pBar.Minimum) * progressPercentage))
            Refresh()
        Catch ee As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Runs when the launcher closes. It writes -1 over the launcher's registered process ID so
    ''' that a later launch does not match it at Load, then releases the web service proxy.
    ''' </summary>
    Private Sub frmLoading_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Try
            Debug.WriteLine("Launcher End")
            Dim p As Process = Process.GetCurrentProcess

            Try
                writeProcessIDToRegistry("OATS_Launcher", -1)
            Catch exe As Exception
            End Try
            If Not IsNothing(webConn) Then
                webConn.Dispose()
                webConn = Nothing
            End If
        Catch ex As Exception
            MessageBox.Show("Error in closing launcher, web service URL!")
        End Try
    End Sub


    ''' <summary>
    ''' Applies the global settings and colour, clears leftover program or launcher processes, and
    ''' checks that the program file exists before the Activated/Shown handler starts the background
    ''' work.
    ''' </summary>
    Private Sub frmLoading_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            loadGlobalSettings()
            lblCompanyName.Text = modSetting.companyName

            If loadingColor <> "" Then
                Panel1.BackColor = System.Drawing.ColorTranslator.FromHtml(loadingColor)
            End If

            'kill running image
            Dim iCount As Integer
            ' Repeats until no matching process remains, or until a pass spends its whole wait
            ' budget on a process that will not exit.
            Dim processList As Collection = getProcessList(processName)

            While processList.Count > 0
                iCount = 0
                For j As Integer = 1 To processList.Count
                    Dim previousProcess As Process = processList.Item(j)

                    ' A registry PID equal to the live process's Id marks that process as the
                    ' registered running instance, so this launch warns and stops. Any other match
                    ' is treated as a stale image and killed.
                    If getProcessIDFromRegistry(getProcessName(previousProcess)) = previousProcess.Id Then
                        MessageBox.Show("OATS.NET is already running!", "OATS.NET", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Warning)
                        Me.Close()
                        Return
                    Else
                        Try
                            previousProcess.Kill()
                        Catch ex As Exception
                        End Try

                        ' Waits one second, then polls every 500 ms. iCount is reset only once per
                        ' pass, so all processes in a pass share 20 polls, about ten more seconds.
                        previousProcess.WaitForExit(1000)

                        'prevent permanent deadlooping
                        While previousProcess.HasExited = False AndAlso iCount < 20

                            Threading.Thread.Sleep(500)
                            iCount += 1
                            'wait for exit in 10 seconds

                        End While
                    End If

                Next

                ' A pass that used all 20 polls ends the search, so a process that survives Kill
                ' cannot keep the launcher looping.
                If iCount >= 20 Then
                    Exit While
                End If

                ' Re-reads the list, because killing one image may leave others, or new ones may
                ' have started.
                processList = getProcessList(processName)
            End While

            'key file not exists
            If Not System.IO.File.Exists(Application.StartupPath & "\" & programExe) Then
                MessageBox.Show(programExe & " is missing!")
                Me.Close()
            End If

            ' Fixes the 0..100 range into which updateProgress and updateStatusBar scale their
            ' fractions.
            pBar.Maximum = 100
            pBar.Minimum = 0

            lblProcess.Text = "-"

        Catch ex As Exception
            MessageBox.Show("Error in initializing launcher")
            MessageBox.Show(ex.ToString)
            Debug.WriteLine(ex.ToString)
        End Try

    End Sub

    ' Also on Shown: with no window manager (Xvfb) a form is never activated; Mono raises Shown
    ' even for a form closed in Load, which is disposed by then.
    Private Sub frmLoading_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Shown

        ' A Static local keeps its value between calls for this form. Both Activated and Shown
        ' come here, so the flag makes the registry write and the worker thread happen once.
        Static firstTime As Boolean = False

        Try
            If firstTime = False AndAlso Not IsDisposed Then
                ''this procedure is only run once when the user first starts the application
                Dim p As Process = Process.GetCurrentProcess
                Try
                    ' Records this launcher's PID, which a second launch compares at Load to
                    ' decide whether an instance is already running.
                    writeProcessIDToRegistry("OATS_Launcher", p.Id)
                Catch ee As Exception
                End Try
                Application.DoEvents()
                firstTime = True 'subsequent activations are possible if the user 
                'switches to another application and reactivates this application
                'before the splash screen is closed.
                'create a thread and begin execution 
                Dim formThread As New System.Threading.Thread(AddressOf startProcess)
                ' A background thread does not keep the process alive once the form and the main
                ' thread end.
                formThread.IsBackground = True
                formThread.Start()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Worker-thread sequence: pick a guidance address and build webConn, compare versions, then
    ''' download and run update scripts only when needed. The Finally block always starts the
    ''' program and closes the form, even after errors or an early Return.
    ''' </summary>
    Protected Sub startProcess()

        Dim p As Process

        Try

            initGuidanceParameter()

            checkUpdate()

            ' Returning here still runs Finally, so the existing program is launched without
            ' updating.
            If Not webServiceOK Then
                MessageBox.Show("Error in loading webservice!")
                Return
            End If

            If updateRequired AndAlso webServiceOK Then
                downloadFiles()

                If programUpdated Then
                    ' The worker thread may not touch controls directly, so label changes go
                    ' through Invoke.
                    Invoke(New updateCurrentProgressDelegate(AddressOf updateCurrentProgress), New Object() {"Post Processing.."})
                    runFiles()
                End If

            End If
        Catch ex As Exception

        Finally
            ' Runs on every exit from the Try, including exceptions that were swallowed above.
            p = New Process()
            Dim startInfo As ProcessStartInfo = New ProcessStartInfo(programExe)
            p.StartInfo = startInfo
            startInfo.WindowStyle = ProcessWindowStyle.Normal
            p.Start()
            ' Gives the new process a moment before its main window handle is read. A failure to
            ' bring it forward is ignored.
            System.Threading.Thread.Sleep(200)
            Try
                SetForegroundWindow(p.MainWindowHandle.ToInt32)
            Catch ee As Exception
            End Try

            Me.Close()

        End Try

    End Sub

    ''' <summary>
    ''' The server reply has the form version~:~path1~:~size1~:~path2~:~size2... For example,
    ''' "V~:~pA~:~100~:~pB~:~200" has 5 fields, which gives (5-1)/2 = 2 files.
    ''' </summary>
    Private Sub checkUpdate()

        Try

            Invoke(New updateCurrentProgressDelegate(AddressOf updateCurrentProgress), New Object() {"Checking updates..."})
            Dim myFile As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(Application.StartupPath & "\" & programExe)
            Dim serverInfo As String = webConn.GetEXEInfoB2B_2()
            Dim serverInfoArray As String() = Split(serverInfo, "~:~")
            programLatestVersion = serverInfoArray(0)
            Dim programLatestVersionArray As String() = Split(programLatestVersion, ".")

            ' With 5 fields, CInt(4/2)-1 = 1, so each array holds indices 0 and 1.
            ReDim filesDownloadPath(CInt((serverInfoArray.Length - 1) / 2) - 1)
            ReDim filesSizeFromServer(CInt((serverInfoArray.Length - 1) / 2) - 1)
            ReDim filesSize(CInt((serverInfoArray.Length - 1) / 2) - 1)
            ReDim filesName(CInt((serverInfoArray.Length - 1) / 2) - 1)
            ' File i's path is in field 2i-1 and its size in field 2i, so field 0, the version, is
            ' skipped.
            For index As Integer = 1 To (serverInfoArray.Length - 1) / 2
                filesDownloadPath(index - 1) = serverInfoArray((index * 2) - 1)
                filesSizeFromServer(index - 1) = CLng(serverInfoArray((index * 2)))
            Next

            For index As Integer = 0 To filesDownloadPath.Length - 1
                ' The local name is the text after the last "/"; downloadFiles writes it relative
                ' to the current directory.
                filesName(index) = filesDownloadPath(index).Substring(filesDownloadPath(index).LastIndexOf("/") + 1)
            Next

            updateRequired = False

            If CInt(programLatestVersionArray(0)) > myFile.FileMajorPart Then
                updateRequired = True
            ElseIf CInt(programLatestVersionArray(0)) = myFile.FileMajorPart Then

                If CInt(programLatestVersionArray(1)) > myFile.FileMinorPart Then
                    updateRequired = True
                ElseIf CInt(programLatestVersionArray(1)) = myFile.FileMinorPart Then

                    If CInt(programLatestVersionArray(2)) > myFile.FileBuildPart Then
                        updateRequired = True
                    ElseIf CInt(programLatestVersionArray(2)) = myFile.FileBuildPart Then

                        If CInt(programLatestVersionArray(3)) > myFile.FilePrivatePart Then
                            updateRequired = True
                        End If
                    End If

                End If

            End If

            ' Reached only if the whole parse succeeded. A version with fewer parts than the
            ' comparison needs, or a non-numeric size, throws and takes the failure branch below
            ' instead.
            webServiceOK = True
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Debug.WriteLine(ex.ToString)
            ' Any failure clears both flags, so startProcess reports the error and launches the
            ' current program.
            webServiceOK = False
            updateRequired = False
        End Try

    End Sub

    ''' <summary>
    ''' Downloads each file to name.update while reporting progress. Once all downloads finish, it
    ''' replaces each original file whose .update length matches either the response length or the
    ''' server-listed size, or it deletes all .update files if a download was refused.
    ''' </summary>
    Private Sub downloadFiles()
        Try
            Dim byteBuffer(1025) As Byte '1KB

            Dim conLength, pageSize, totalPage, readBytesSize, total, iRead, iCount As Int32
            Dim bw As System.IO.BinaryWriter

            For k As Integer = 0 To filesDownloadPath.Length - 1
                Dim hwr As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(filesDownloadPath(k)), System.Net.HttpWebRequest)
                Debug.WriteLine(filesDownloadPath(k))
                Dim hwresp As System.Net.HttpWebResponse = DirectCast(hwr.GetResponse(), System.Net.HttpWebResponse)
                conLength = CInt(hwresp.ContentLength)
                filesSize(k) = conLength
                ' One percent of the content length. Progress is posted whenever the running total
                ' passes the next multiple: for 50000 bytes, the steps are 500 bytes apart, with
                ' at most one post per read.
                pageSize = CInt(conLength / 100)
                totalPage = 0

                ' An empty response stops the remaining downloads and marks the update as failed.
                If conLength = 0 Then
                    MessageBox.Show("Error in connecting! No file exists in server!")
                    programUpdated = False
                    Exit For
                End If

                readBytesSize = 1024
                total = 0
                ' FileMode.Create truncates any .update file left by an earlier attempt.
                bw = New System.IO.BinaryWriter(New System.IO.FileStream(filesName(k) & ".update", System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.None))

                Dim srr As System.IO.BinaryReader = New System.IO.BinaryReader(hwresp.GetResponseStream())


                Invoke(New updateStatusBarDelegate(AddressOf updateStatusBar), New Object() {0})

                Invoke(New updateCurrentProgressDelegate(AddressOf updateCurrentProgress), New Object() {"Downloading " & filesName(k)})

                ' Reads up to readBytesSize bytes at a time, and Read returns 0 at the end of the
                ' stream, which ends the loop.
                iRead = srr.Read(byteBuffer, 0, readBytesSize)
                total += iRead
                While iRead > 0
                    bw.Write(byteBuffer, 0, iRead)
                    bw.Flush()
                    iRead = srr.Read(byteBuffer, 0, readBytesSize)
                    total += iRead
                    If total > (totalPage * pageSize) Then
                        ' BeginInvoke queues the bar update without waiting for the UI thread, so
                        ' the download does not pause on it.
                        BeginInvoke(New updateStatusBarDelegate(AddressOf updateStatusBar), New Object() {CDbl(total) / CDbl(conLength) * 1})
                        totalPage += 1
                    End If
                End While
                bw.Flush()
                bw.Close()
                bw = Nothing
                srr.Close()
                srr = Nothing
                hwresp.Close()
                hwresp = Nothing
            Next

            If programUpdated Then
                For k As Integer = 0 To filesName.Length - 1
                    If System.IO.File.Exists(filesName(k) & ".update") Then
                        Dim fileN As New System.IO.FileInfo(filesName(k) & ".update")
                        ' A size match with either source is accepted. The old file is deleted
                        ' first because File.Move fails when the target exists, and a mismatched
                        ' .update file is left in place.
                        If fileN.Length = filesSize(k) OrElse fileN.Length = filesSizeFromServer(k) Then
                            If System.IO.File.Exists(filesName(k)) Then System.IO.File.Delete(filesName(k))
                            System.IO.File.Move(filesName(k) & ".update", filesName(k))
                        Else
                            'ignore for error
                        End If
                    End If
                Next k
            Else
                'programUpdated is false
                'delete bad update files
                For k As Integer = 0 To filesName.Length - 1
                    ' After a failed download, partial .update files are removed so that no
                    ' half-written file is installed later.
                    If System.IO.File.Exists(filesName(k) & ".update") Then
                        System.IO.File.Delete(filesName(k) & ".update")
                    End If
                Next k
            End If


        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        Finally

        End Try


    End Sub


    Private Sub updateCurrentProgress(ByVal currentProgress As String)
        lblProcess.Text = currentProgress
    End Sub
    ''' <summary>
    ''' Clamps the fraction to the bar's range: 0.42 on a 0..100 bar gives 42.
    ''' </summary>
    Private Sub updateStatusBar(ByVal progress As Double)

        Try

            If progress > 1 Then
                pBar.Value = pBar.Maximum
            ElseIf progress < 0 Then
                pBar.Value = pBar.Minimum
            Else
                pBar.Value = CInt(progress * (pBar.Maximum - pBar.Minimum))
            End If
        Catch ee As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Runs each downloaded .bat file in list order, waiting for each one, then pulls the launcher
    ''' form back to the front.
    ''' </summary>
    Private Sub runFiles()
        Try

            For k As Integer = 0 To filesName.Length - 1
                If filesName(k).EndsWith(".bat") Then
                    Dim p As System.Diagnostics.Process
                    Dim psi As ProcessStartInfo = New ProcessStartInfo(filesName(k))
                    ' Windows runs a .bat through cmd; here the shell runs it
                    If Environment.OSVersion.Platform = PlatformID.Unix Then psi = New ProcessStartInfo("sh", filesName(k))
                    ' Redirecting output requires UseShellExecute to be False.
                    psi.RedirectStandardOutput = True
                    psi.WindowStyle = ProcessWindowStyle.Hidden
                    psi.UseShellExecute = False
                    p = Process.Start(psi)
                    ' Waits up to 100 seconds, then moves on whether or not the script has
                    ' finished.
                    p.WaitForExit(100000)
                End If

            Next

            System.Threading.Thread.Sleep(1000)

            SetForegroundWindow(Handle.ToInt32)

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Races one thread per guidance address to choose one, reads the SOAP address from it, and
    ''' builds webConn. It sets the Console LoadConIme registry value to 0 around the proxy
    ''' construction and restores it afterwards.
    ''' </summary>
    Public Sub initGuidanceParameter()

		' GUIDANCE_ADDRESS in config.txt beside the program (comma-separated) replaces guidanceAddressArray
		config = New ConfigFile(Application.StartupPath & "\config.txt")
		Try
			config.loadFile()
			If config.getValue("GUIDANCE_ADDRESS") <> "" Then
				' Spaces are removed before splitting on commas, so " a , b" becomes {"a", "b"}.
				guidanceAddressArray = Split(Replace(config.getValue("GUIDANCE_ADDRESS"), " ", ""), ",")
				ReDim Preserve guidanceAddressDelayPenaltyArray(guidanceAddressArray.Length - 1)
			End If
		Catch ex As Exception
		End Try

		Dim tempString As String
		' Each address gets its own event. WaitAny returns the index of the first one signalled,
		' or WaitTimeout.
		Dim allDone(guidanceAddressArray.Length - 1) As System.Threading.AutoResetEvent
		Dim pingThreads(guidanceAddressArray.Length - 1) As System.Threading.Thread

		' The shared connector fields are cleared before any probe starts, so only values set
		' during this run are read afterwards.
		GuidanceConnector.addressIsSet = False
		GuidanceConnector.successGuidanceAddress = ""

		Try

			For i As Integer = 0 To guidanceAddressArray.Length - 1
				allDone(i) = New Threading.AutoResetEvent(False)
				Dim gc As GuidanceConnector = New GuidanceConnector
				gc.wh = allDone(i)
				gc.address = guidanceAddressArray(i)
				gc.delay = guidanceAddressDelayPenaltyArray(i)
				pingThreads(i) = New System.Threading.Thread(AddressOf gc.connect) '' initialize thrd object with address of Threadded Function   
			Next

			For i As Integer = 0 To guidanceAddressArray.Length - 1
				pingThreads(i).Start()
			Next

			' Waits at most 20 seconds for any probe's event, then pauses half a second before
			' reading the shared fields.
			Dim iWaitHandleIndex As Integer = Threading.WaitHandle.WaitAny(allDone, 20000, True)

			Threading.Thread.Sleep(500)

			' On a timeout, or when no probe set an address, the first address is used. An
			' exception anywhere above also falls back to index 0.
			If iWaitHandleIndex = System.Threading.WaitHandle.WaitTimeout Then
				GuidanceConnector.addressIsSet = True
				GuidanceConnector.successGuidanceAddress = guidanceAddressArray(0)
			ElseIf Not GuidanceConnector.addressIsSet Then
				GuidanceConnector.addressIsSet = True
				GuidanceConnector.successGuidanceAddress = guidanceAddressArray(0)
			End If


		Catch ex As Exception
			GuidanceConnector.addressIsSet = True
			GuidanceConnector.successGuidanceAddress = guidanceAddressArray(0)
		End Try

		Try

			Dim wc As New System.Net.WebClient()

			' Only the first line of the guidance page is used, and its first "~:~" field is the
			' SOAP endpoint.
			Dim retxtstream As System.IO.Stream = wc.OpenRead(GuidanceConnector.successGuidanceAddress)
			Dim sr As New System.IO.StreamReader(retxtstream)
			tempString = sr.ReadLine
			Dim addressArray() As String = Split(tempString, "~:~")


			If addressArray.Length >= 1 AndAlso Not addressArray(0) Is Nothing Then
				SOAPAddress = addressArray(0)
			End If

			Debug.WriteLine("frmLoading.initGuidanceParameter() SOAP: " + SOAPAddress)

			sr.Close()
			sr = Nothing

			wc.Dispose()

		Catch we As System.Net.WebException
			' A network failure only logs, leaving SOAPAddress as it was. Any other exception
			' below substitutes a fixed endpoint.
			Debug.WriteLine("frmLoading.initGuidanceParameter() Guidance address page is not ready " + Chr(13) + Chr(10) + we.ToString)
		Catch ex As Exception
			SOAPAddress = "http://192.168.15.99:80/ATraderOp/RM.asmx"
			Debug.WriteLine("frmLoading.initGuidanceParameter() " + ex.ToString)
		End Try

		Dim iConsole As Integer
		Dim isReadConsoleIme As Boolean = False

		Try

			' Saves the current LoadConIme value and sets it to 0. If the Console key is missing,
			' OpenSubKey returns Nothing, the call throws, and the flag stays False so nothing is
			' restored.
			iConsole = CType(Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Console", False).GetValue("LoadConIme"), Integer)

			Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Console", True).SetValue("LoadConIme", 0)
			isReadConsoleIme = True

		Catch ex As Exception
			isReadConsoleIme = False
		End Try

		Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls


		Try

			webConn = New OATS_Launcher.WebServ.RM()
			webConn.Url = SOAPAddress
			If Strings.Left(webConn.Url, 5).ToLower = "https" Then
				System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
			End If
		Catch ex2 As System.NotSupportedException

			Dim htmlLink As String() = New String() {"Windows 7 SP1 KB3154518~:~https://support.microsoft.com/zh-hk/help/3154518/support-for-tls-system-default-versions-included-in-the-net-framework", _
													  "Windows 8 KB3154519~:~https://support.microsoft.com/zh-hk/help/3154519/support-for-tls-system-default-versions-included-in-the-net-framework", _
													  "Windows 8.1 KB3154520~:~https://support.microsoft.com/zh-hk/help/3154520/support-for-tls-system-default-versions-included-in-the-net-framework"}

			' Shown when selecting TLS 1.2 raises NotSupportedException. Each link entry uses the
			' same "label~:~target" form, and the modal dialog returns before initialisation
			' continues.
			Dim frmUnsupportOS As New frmCustomMsg("", "The .NET framework version 3.5.1 does not support for TLS system default versions! Minimum support OS version is Windows 7 SP1. Please apply the following Windows update package:", htmlLink)

			frmUnsupportOS.ShowDialog()

		Catch ex As Exception
			MessageBox.Show("Error in initializing, web service URL!")
		End Try

		' Restores the saved LoadConIme value only if it was read and overwritten above.
		If isReadConsoleIme Then
			Try
				Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Console", True).SetValue("LoadConIme", iConsole)
				isReadConsoleIme = True
			Catch ex As Exception
				isReadConsoleIme = False
			End Try

		End If

	End Sub
End Class

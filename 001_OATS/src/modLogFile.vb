' Keeps two daily text logs beside the executable: an event log and an approval log. Each is named
' by the abbreviated weekday, so the same seven files are reused every week. The init routines put
' today's date on the first line and clear a file whose date is from another day. writeNormalLog
' and writeErrorLog call initLogFile on first use and append one line per entry. writeApproveLog
' relies on initApproveLogFile having run, and error and approval entries can also go to the
' server through writeServerLog.
Option Strict On
Option Explicit On 


Imports System.IO

Module modLogFile
    Private logfile As String
    Private approveLogFile As String
    Public isLogInitialized As Boolean = False
    ''' <summary>
    ''' Starts True, so the one-time message boxes in initLogFile, writeNormalLog and writeErrorLog
    ''' stay hidden until this is set to False; once a box is shown it goes back to True.
    ''' </summary>
    Public isLogFileErrorPrompted As Boolean = True
    Public isApproveLogInitialized As Boolean = False

    Public Sub initApproveLogFile()
        Try
            ' With an English culture on a Monday this is ApproveLog_Mon.txt in the startup
            ' folder; last Monday's file has the same name, so the date line below decides whether
            ' it is kept.
            approveLogFile = Application.StartupPath & "\ApproveLog_" & Format(Today, "ddd") & ".txt"
            Dim fr As StreamReader
            Dim logDate As Date
            Dim dateStr As String
            Dim fw As StreamWriter
            If File.Exists(approveLogFile) Then

                fr = New StreamReader(approveLogFile)
                dateStr = Trim(fr.ReadLine())
                fr.Close()
                'check if the process is initialized on the same day
                Try
                    ' A date from an earlier day makes DateDiff non-zero, and a StreamWriter
                    ' opened without append truncates the file to just today's date.
                    logDate = DateTime.ParseExact(dateStr, "dd-MM-yyyy", Nothing)
                    If DateDiff(DateInterval.Day, logDate, Today) <> 0 Then
                        fw = New StreamWriter(approveLogFile)
                        fw.WriteLine(Format(Today, "dd-MM-yyyy"))
                        fw.Flush()
                        fw.Close()
                    End If

                Catch ex As Exception
                    ' An empty file or an unparsable first line is treated like an old file and
                    ' restarted.
                    fw = New StreamWriter(approveLogFile)
                    fw.WriteLine(Format(Today, "dd-MM-yyyy"))
                    fw.Flush()
                    fw.Close()
                End Try

            Else
                fw = New StreamWriter(approveLogFile, False)
                fw.WriteLine(Format(Today, "dd-MM-yyyy"))
                fw.Flush()
                fw.Close()
            End If

            fr = Nothing
            fw = Nothing
            ' Stays False when anything above throws, because the outer handler drops the error
            ' without a prompt.
            isApproveLogInitialized = True
            Exit Sub
        Catch ex As Exception
            'simply leave it here
        End Try
    End Sub

    Public Sub initLogFile()
        Try
            logfile = Application.StartupPath & "\EventLog_" & Format(Today, "ddd") & ".txt"
            Dim fr As StreamReader
            Dim logDate As Date
            Dim dateStr As String
            Dim fw As StreamWriter
            If File.Exists(logfile) Then

                fr = New StreamReader(logfile)
                dateStr = Trim(fr.ReadLine())
                fr.Close()
                'check if the process is initialized on the same day
                Try
                    logDate = DateTime.ParseExact(dateStr, "dd-MM-yyyy", Nothing)
                    If DateDiff(DateInterval.Day, logDate, Today) <> 0 Then
                        fw = New StreamWriter(logfile)
                        fw.WriteLine(Format(Today, "dd-MM-yyyy"))
                        fw.Flush()
                        fw.Close()
                    End If

                Catch ex As Exception
                    fw = New StreamWriter(logfile)
                    fw.WriteLine(Format(Today, "dd-MM-yyyy"))
                    fw.Flush()
                    fw.Close()
                End Try

            Else
                fw = New StreamWriter(logfile, False)
                fw.WriteLine(Format(Today, "dd-MM-yyyy"))
                fw.Flush()
                fw.Close()
            End If

            fr = Nothing
            fw = Nothing
            ' The writers test this flag, so the date check runs once per process; if
            ' initialization failed, each later write retries it.
            isLogInitialized = True
            Exit Sub
        Catch ex As Exception
            If isLogFileErrorPrompted = False Then
                MessageBox.Show("Error in writing the initializing log file !", "Advanced Trading System (.Net version)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                isLogFileErrorPrompted = True
            End If
        End Try
    End Sub


    Public Sub writeNormalLog(ByRef originator As String, ByRef whichFunction As String, ByRef miscMessage1 As String, ByRef miscMessage2 As String, ByRef miscMessage3 As String)
        Try

            If isLogInitialized = False Then
                initLogFile()
            End If

            Dim desc As String
            ' Produces one line in 12-hour time, e.g. Normal (02:05:09 PM): Originator: A.B(): m1
            ' m2 m3).
            desc = "Normal (" & Trim(Format(Now, "hh:mm:ss tt")) & "): Originator: " & originator & "." & whichFunction & "(): " & miscMessage1 & " " & miscMessage2 & " " & miscMessage3 & ")"

            ' Opened in append mode and closed for each entry, so no handle is held between calls.
            Dim fw As New StreamWriter(logfile, True)
            fw.WriteLine(desc)
            fw.Flush()
            fw.Close()
            fw = Nothing

            Exit Sub
        Catch ex As Exception
            If isLogFileErrorPrompted = False Then
                MessageBox.Show("Error in writing the error log file !", "Advanced Trading System (.Net version)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                isLogFileErrorPrompted = True
            End If
        End Try
    End Sub


    Public Sub writeErrorLog(ByRef originator As String, ByRef whichFunction As String, ByRef ex As Exception, Optional ByRef miscMessage1 As String = "", Optional ByRef miscMessage2 As String = "", Optional ByVal writeServer As Boolean = False)
        Try
            Dim excpt As String

            If isLogInitialized = False Then
                initLogFile()
            End If

            If Not IsNothing(ex) Then
                excpt = ex.Message
                ' Carriage returns and line feeds become <BR> so a multi-line message stays on one
                ' log line; a CR LF pair turns into <BR><BR>.
                excpt = excpt.Replace(CStr(Convert.ToChar(13)), "<BR>")
                excpt = excpt.Replace(CStr(Convert.ToChar(10)), "<BR>")
            Else
                excpt = ""
            End If

            Dim desc As String
            desc = "Error (" & Trim(Format(Now, "hh:mm:ss tt")) & "): Originator: " & originator & "." & whichFunction & "(): Exception details: " & excpt & ". " & miscMessage1 & " " & miscMessage2 & ")"

            Dim fw As New StreamWriter(logfile, True)
            fw.WriteLine(desc)
            fw.Flush()
            fw.Close()
            fw = Nothing

            If writeServer Then
                writeServerLog(desc)
            End If

            Exit Sub
        Catch ex1 As Exception
            If isLogFileErrorPrompted = False Then
                MessageBox.Show("Error in writing the error log file !", "Advanced Trading System (.NET version)", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                isLogFileErrorPrompted = True
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Sends the entry to the server's error log under the login name. Nothing is sent before
    ''' login, and a failure is dropped, since logging it would call this again.
    ''' </summary>
    Public Sub writeServerLog(ByVal message As String)
        Try
            If rmOATS IsNot Nothing Then rmOATS.WriteErrorLog(LoginAcct, message, Format(Now, "yyyy-MM-dd HH:mm:ss"))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds a comma-separated line of action, outcome, 12-hour timestamp and description, e.g.
    ''' Reject, Failed, then time and text, appends it locally and then sends it to the server.
    ''' </summary>
    Public Sub writeApproveLog(ByVal isApprove As Boolean, ByVal isSuccessful As Boolean, ByRef description As String)
        Try
            Dim desc As String

            If isApprove Then
                desc = "Approve, "
            Else
                desc = "Reject, "
            End If

            If isSuccessful Then
                desc += "Successful, "
            Else
                desc += "Failed, "
            End If

            desc += Format(Now, "dd-MM-yyyy hh:mm:ss tt") & "," & description

            ' approveLogFile is set only by initApproveLogFile, so that must have succeeded first
            ' or this open fails into the handler.
            Dim fw As New StreamWriter(approveLogFile, True)
            fw.WriteLine(desc)
            fw.Flush()
            fw.Close()
            fw = Nothing

            'write to server log
            writeServerLog(desc)

            Exit Sub

        Catch ex As Exception
            MessageBox.Show("Error in writing approve log!")
            ' The failure goes to the event log and, with writeServer True, to the server as well.
            writeErrorLog("modLogFile", "writeApproveLog", ex, "", "", True)
        End Try
    End Sub

End Module

' Lets the user end running processes whose names are listed in processName. On load the form
' stays hidden while getProcessList fills runningProcess, and it shows itself only if that
' collection has entries; otherwise it closes at once. The button and a double-click both kill the
' chosen process, fetch the list again, and then either close the form when nothing is left or
' redraw the list box. List box position n matches collection item n + 1, so the list box must be
' redrawn after each fetch.
Option Explicit On 
Option Strict On

Imports System.Threading

Public Class frmCloseProcess

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Protected processName() As String = {"OATS", "OATS_Launcher"}
    Protected runningProcess As Collection

#Region "Code"

    Private Sub frmCloseProcess_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stays hidden until the search finds at least one match, so a run with nothing to close
        ' never shows the form.
        Me.Hide()

        Try

            runningProcess = getProcessList(processName)
            If runningProcess.Count > 0 Then
                Me.Show()
                Call refreshProcessList()
            Else
                Me.Close()
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub refreshProcessList()
        Dim i As Integer
        Dim p As Process

        Try
            lstProcess.Items.Clear()

            ' A VB Collection starts at 1, so item i lands at list box position i - 1.
            For i = 1 To runningProcess.Count
                p = CType(runningProcess(i), Process)
                lstProcess.Items.Add(p.ProcessName & " [" & p.StartTime.ToShortTimeString & "]")
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        Try

            If lstProcess.SelectedIndex >= 0 Then
                ' Adds 1 to turn the zero-based list box index into the one-based Collection
                ' index.
                Call closeProcess(lstProcess.SelectedIndex + 1)
            Else
                MessageBox.Show("Select a process first", "Close Process", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try

        ' The list is fetched again instead of one entry being removed, so processes that exited
        ' or started in the meantime also show up.
        runningProcess = getProcessList(processName)
        If runningProcess.Count = 0 Then
            Application.DoEvents()
            Me.Close()
        Else
            Call refreshProcessList()
        End If
    End Sub

    Private Sub closeProcess(ByVal id As Integer)
        Dim delayCount As Integer
        Dim p As Process

        Try
            p = CType(runningProcess(id), Process)
            delayCount = 0
            p.Kill()
            ' Checks every 100 ms for at most 200 rounds, which is about 20 seconds. A process
            ' still running after that is left as it is, and no error is raised.
            While Not p.HasExited AndAlso delayCount < 200
                Thread.Sleep(100)
                delayCount += 1
            End While

            ' Waits another 500 ms before returning, and each caller then searches for processes
            ' again.
            Thread.Sleep(500)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lstProcess_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstProcess.DoubleClick
        Try

            If lstProcess.SelectedIndex >= 0 Then
                If MessageBox.Show("Are you sure", "Close Process", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    closeProcess(lstProcess.SelectedIndex + 1)
                End If
            End If
        Catch ex As Exception

        End Try

        runningProcess = getProcessList(processName)
        If runningProcess.Count = 0 Then
            Application.DoEvents()
            Me.Close()
        Else
            Call refreshProcessList()
        End If
    End Sub

#End Region

End Class

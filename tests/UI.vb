<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test steps on one UI thread with a message loop, as the programs run, and answers
''' every message box (recording its text) so that no test waits on a modal window.
''' </summary>
Public Module UI
    Private host As Form
    Private uiThread As Thread
    Private ReadOnly started As New ManualResetEvent(False)

    ''' <summary>The texts of the message boxes shown so far.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The button pressed on the message boxes that follow.</summary>
    Public Answer As DialogResult = DialogResult.OK
    ''' <summary>Called on the UI thread for each other modal window that opens.</summary>
    Public OnDialog As Action(Of Form)
    ''' <summary>How many times the program asked to end (Application.Exit); refused, so the tests go on.</summary>
    Public ExitCalls As Integer
    ''' <summary>The forms that the last refused Application.Exit would have asked and closed next.</summary>
    Public ExitForms As New List(Of Form)

    Private Sub EnsureStarted()
        SyncLock started
            If uiThread Is Nothing Then
                uiThread = New Thread(AddressOf MessageLoop)
                uiThread.IsBackground = True
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.Start()
            End If
        End SyncLock
        started.WaitOne()
    End Sub

    Private Sub MessageLoop()
        host = New Form With {.ShowInTaskbar = False}
        Dim handle = host.Handle
        ' Shown once, it is the first open form: its refusal stops Application.Exit before any form closes.
        host.Show()
        host.Hide()
        AddHandler host.FormClosing, Sub(sender, e)
                                         If e.CloseReason = CloseReason.ApplicationExitCall Then
                                             e.Cancel = True
                                             ExitCalls += 1
                                             ExitForms = Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot host).ToList()
                                         End If
                                     End Sub
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, AddressOf Answer_Tick
        t.Start()
        started.Set()
        Application.Run()
    End Sub

    Private ReadOnly seen As New HashSet(Of Form)

    Private Sub Answer_Tick(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                If seen.Add(f) Then
                    Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    SyncLock Messages
                        Messages.Add(CStr(text.GetValue(f)))
                    End SyncLock
                    f.DialogResult = Answer
                End If
            ElseIf f.Modal AndAlso f.Visible AndAlso OnDialog IsNot Nothing AndAlso seen.Add(f) Then
                OnDialog(f)
            End If
        Next
    End Sub

    ''' <summary>Runs the step on the UI thread and hands back its result or its exception.</summary>
    Public Function Run(Of T)(f As Func(Of T)) As T
        EnsureStarted()
        Dim result As T
        Dim failure As Exception = Nothing
        host.Invoke(Sub()
                        Try
                            result = f()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure)
        Return result
    End Function

    Public Sub Run(a As Action)
        Run(Function()
                a()
                Return True
            End Function)
    End Sub

    ''' <summary>
    ''' Waits, while the UI thread works, until the condition holds. A condition that throws (a grid read
    ''' while the program's background threads rebuild it) is tried again.
    ''' </summary>
    Public Function WaitFor(cond As Func(Of Boolean), Optional timeoutMs As Integer = 10000) As Boolean
        Dim limit = Now.AddMilliseconds(timeoutMs)
        Do
            Try
                If Run(cond) Then Return True
            Catch ex As TargetInvocationException
            End Try
            Thread.Sleep(50)
        Loop While Now < limit
        Return False
    End Function

    ''' <summary>Raises a form's Load the way Show does, without showing it.</summary>
    Public Sub Load(f As Form)
        GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
    End Sub

    ''' <summary>Texts of the message boxes shown while the step ran.</summary>
    Public Function MessagesDuring(a As Action) As List(Of String)
        Dim first As Integer
        SyncLock Messages
            first = Messages.Count
        End SyncLock
        Run(a)
        SyncLock Messages
            Return Messages.Skip(first).ToList()
        End SyncLock
    End Function
End Module

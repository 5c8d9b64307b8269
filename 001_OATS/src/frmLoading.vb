''' <summary>
''' Shows a progress label and bar, keeping up to two shared instances: one for startup and one for
''' closing. getInstance picks the slot by type, creating the form on demand, and records the type
''' on the instance. updateProgress clamps a 0–1 fraction onto the bar's range and repaints at once.
''' On close, the form clears the slot that matches its recorded type, so a later getInstance call
''' builds a new form.
''' </summary>
Public Class frmLoading

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Shared _formStartUp As frmLoading
    Private Shared _formClosing As frmLoading
    Public Shared STARTUP_FORM As Integer = 1
    Public Shared CLOSING_FORM As Integer = 2
    Protected formType As Integer = frmLoading.STARTUP_FORM

    ''' <summary>
    ''' An unrecognized type shares the startup slot.
    ''' </summary>
    Public Shared Function getInstance(ByVal type As Integer) As frmLoading
        If type = frmLoading.STARTUP_FORM Then
            If IsNothing(_formStartUp) Then
                _formStartUp = New frmLoading
            End If

            getInstance = _formStartUp
        ElseIf type = frmLoading.CLOSING_FORM Then
            If IsNothing(_formClosing) Then
                _formClosing = New frmLoading
            End If

            getInstance = _formClosing
        Else
            If IsNothing(_formStartUp) Then
                _formStartUp = New frmLoading
            End If

            getInstance = _formStartUp
        End If

        ' formType is overwritten on every call, so the most recent requested type is the one used
        ' when the form closes.
        getInstance.formType = type
    End Function

    ''' <summary>
    ''' Has the same signature as updateProgress.
    ''' </summary>
    Public Delegate Sub updateProgressDelegate(ByRef progressName As String, ByVal progressPercentage As Double)
    Public Sub updateProgress(ByRef progressName As String, ByVal progressPercentage As Double)
        Try
            Me.lblProcess.Text = progressName
            ' Clamps the fraction to 0–1. With Minimum 0 and Maximum 100, 0.456 gives 45.6, and
            ' CInt rounds it to 46. An input of 1.5 is clamped to 1 and gives 100.
            If progressPercentage < 0 Then
                progressPercentage = 0
            ElseIf progressPercentage > 1 Then
                progressPercentage = 1
            End If

            Me.pBar.Value = CInt(Me.pBar.Minimum + (Me.pBar.Maximum - Me.pBar.Minimum) * progressPercentage)
            ' Forces an immediate repaint so the new label and bar value appear right away.
            Me.Refresh()
        Catch ex As Exception
            writeErrorLog("frmLoading", "updateProgess", ex, "", "", False)
        End Try
    End Sub

    Private Sub frmLoading_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Clears only the slot that matches this instance's formType before disposing.
        If formType = frmLoading.STARTUP_FORM Then
            _formStartUp = Nothing
        ElseIf formType = frmLoading.CLOSING_FORM Then
            _formClosing = Nothing
        End If

        Me.Dispose()
    End Sub
End Class

' Routes live feed updates and connection events to their handlers and keeps the web service,
' price and order status lights current. updateFid counts every update, then either sends non-"-"
' P1 values from the order connection through muxUpdateBuffer or passes stock and index fields to
' tradeStock and tradeContracts. PmpConnected runs when a connection comes up: it starts order
' recovery or resubscribes contracts, then calls updateStatus, which paints the light for that
' connection. Light painting moves itself onto the UI thread with BeginInvoke when called from
' another thread.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports C1.Win.C1FlexGrid

Imports PMPCLIENTAPILib

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private WithEvents tmAmdGrid As Timers.Timer
    Private Const HEARTBEAT_TICKS As Integer = 10

    Public Sub updateFid(ByVal conID As String, ByVal SvcName As String, ByVal Key As String, ByVal Fid As String, ByVal Value As String)
        Try
            ' The counter wraps to 0 at Long.MaxValue so the increment below can never overflow;
            ' every call is counted, including ones whose value is then dropped.
            If SLS_receivedUpdateCount >= Long.MaxValue Then
                SLS_receivedUpdateCount = 0
            End If
            SLS_receivedUpdateCount += 1

            ' Empty values are counted but go no further.
            If Value = "" Then Exit Sub

            ' Order-connection updates go on only for field P1 with a value other than "-"; other
            ' order fields fall through to the ElseIf tests and are dropped unless the connection
            ' IDs coincide.
            If conID = optConnID And Not Value = "-" And Fid = "P1" Then
                Try
                    ' Holding muxUpdateBuffer makes the flag check and the add or apply one step
                    ' against any other code that holds the same mutex.
                    muxUpdateBuffer.WaitOne()

                    ' VolatileRead sees the flag as last written by another thread; while it is
                    ' set, values queue in arrival order in orderUpdateBuffer instead of reaching
                    ' updateTrade.
                    If Thread.VolatileRead(orderUpdateBlock) Then
                        orderUpdateBuffer.Add(Value)
                    Else
                        Call updateTrade(Value)
                    End If

                Catch ex As Exception
                    Call writeErrorLog("frmMain", "updateFid", ex, "updateTrade", "", False)
                Finally
                    muxUpdateBuffer.ReleaseMutex()
                End Try

            ElseIf conID = stkConnID Then
                Call tradeStock.updateField(Key, Fid, Value)
            ElseIf conID = idxConnID Then
                Call tradeContracts.updateField(Key, Fid, Value)
            End If
        Catch ex As Exception
            Call writeErrorLog("frmMain", "updateFid", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the web service for its heartbeat and shows the answer on the W light: T, TIMEOUT (no
    ''' answer in time), ERROR (another answer) or EX-ERROR (the call failed).
    ''' </summary>
    Private Sub checkWebService()
        Try
            ' Any reply other than "T" counts as ERROR.
            webServiceStatus = IIf(rmOATS.GetHeartBeat() = "T", "T", "ERROR")
        Catch ex As System.Net.WebException When ex.Status = System.Net.WebExceptionStatus.Timeout
            webServiceStatus = "TIMEOUT"
        Catch ex As Exception
            webServiceStatus = "EX-ERROR"
            Call writeErrorLog("frmMain", "checkWebService", ex, "", "", False)
        End Try
        ' The light is repainted after every outcome, success or failure.
        displayWebServiceStatus()
    End Sub

    Public Sub displayWebServiceStatus()
        Try
            ' From a non-UI thread this posts itself to the UI thread and returns at once;
            ' webServiceStatus is read only when the posted call runs, so it shows the value
            ' current at that moment.
            If Me.btn_WebService.InvokeRequired Then
                Dim d As New MethodInvoker(AddressOf displayWebServiceStatus)
                Me.btn_WebService.BeginInvoke(d)
            Else
                ' the current thread and internal control. "InvokeRequired" function is one of Control's member function.
                ' just change the color status according to web service status
                If webServiceStatus = "T" Then
                    Me.toolTipStatusWeb.SetToolTip(Me.btn_WebService, LangStr(368) & LangStr(371))
                    If Not Me.btn_WebService.BackColor.Equals(constStatusOKColour) Then
                        Me.btn_WebService.BackColor = constStatusOKColour
                    End If
                ElseIf webServiceStatus = "TIMEOUT" Then
                    Me.toolTipStatusWeb.SetToolTip(Me.btn_WebService, LangStr(368) & LangStr(372))
                    If Not Me.btn_WebService.BackColor.Equals(constStatusFailColour) Then
                        Me.btn_WebService.BackColor = constStatusFailColour
                    End If
                ElseIf webServiceStatus = "ERROR" Then
                    Me.toolTipStatusWeb.SetToolTip(Me.btn_WebService, LangStr(368) & LangStr(372))
                    If Not Me.btn_WebService.BackColor.Equals(constStatusFailColour) Then
                        Me.btn_WebService.BackColor = constStatusFailColour
                    End If
                ElseIf webServiceStatus = "EX-ERROR" Then
                    Me.toolTipStatusWeb.SetToolTip(Me.btn_WebService, LangStr(368) & LangStr(372))
                    If Not Me.btn_WebService.BackColor.Equals(constStatusFailColour) Then
                        Me.btn_WebService.BackColor = constStatusFailColour
                    End If
                End If
            End If
        Catch ex As Exception
            Call writeErrorLog("frmMain", "displayWebServiceStatus", ex, "", "", False)
        End Try
    End Sub

    Private Sub displayWDSStatus(ByVal b As Button, ByVal status As Integer)
        ' Nothing is painted or posted once the form is closing.
        If isFormClosing Then Exit Sub

        Dim DeleSenwdsStatus As displayWDSStatusDelegate

        Try
            If b.InvokeRequired Then
                DeleSenwdsStatus = New displayWDSStatusDelegate(AddressOf displayWDSStatus)
                ' The arguments are passed in parameter order, b then status.
                b.BeginInvoke(DeleSenwdsStatus, New Object() {b, status})
            Else
                ' The light's tooltip names its feed and says whether it is connected.
                If b Is btn_Price Then
                    ' Status 1 picks text 371 and any other value picks 372, the same pair the web
                    ' service light uses.
                    toolTipStatusPrice.SetToolTip(b, LangStr(369) & LangStr(If(status = 1, 371, 372)))
                ElseIf b Is btn_Order Then
                    toolTipStatusOrder.SetToolTip(b, LangStr(370) & LangStr(If(status = 1, 371, 372)))
                End If
                ' Only status 1 shows OK; 2, 4 and every other value, for example 3, get the fail
                ' colour.
                If status = 1 Then
                    If Not b.BackColor.Equals(constStatusOKColour) Then
                        b.BackColor = constStatusOKColour
                    End If
                ElseIf status = 2 Then
                    If Not b.BackColor.Equals(constStatusFailColour) Then
                        b.BackColor = constStatusFailColour
                    End If
                ElseIf status = 4 Then
                    If Not b.BackColor.Equals(constStatusFailColour) Then
                        b.BackColor = constStatusFailColour
                    End If
                Else
                    If Not b.BackColor.Equals(constStatusFailColour) Then
                        b.BackColor = constStatusFailColour
                    End If
                End If
            End If
        Catch ex As Exception
            Call writeErrorLog("frmMain", "displayWDSStatus", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Each light's tooltip is hidden as soon as the mouse leaves that light.
    ''' </summary>
    Private Sub btn_WebService_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WebService.MouseLeave
        toolTipStatusWeb.Hide(btn_WebService)
    End Sub

    Private Sub btn_Price_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Price.MouseLeave
        toolTipStatusPrice.Hide(btn_Price)
    End Sub

    Private Sub btn_Order_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Order.MouseLeave
        toolTipStatusOrder.Hide(btn_Order)
    End Sub

    Public Sub updateStatus(ByVal conID As String, ByVal State As Integer)
        Try
            writeNormalLog("frmMain", "updateStatus", "ConID: " & conID & " State:" & CStr(State), "", "")
            Select Case conID
                ' Stock connection changes are only logged; they drive no light.
                Case stkConnID
                Case idxConnID
                    Call displayWDSStatus(Me.btn_Price, State)
                Case optConnID
                    Call displayWDSStatus(Me.btn_Order, State)
            End Select
        Catch ex As Exception
            ' Unlike the other handlers here, this one passes True as the last argument to
            ' writeErrorLog.
            Call writeErrorLog("frmMain", "updateStatus", ex, "", "", True)
        End Try
    End Sub

    Public Sub PmpConnected(ByVal addr As String, ByVal uID As String)
        Select Case uID
            Case optConnID
                ' Notification requests are reset before RecoverAllOrder starts.
                Call ResetNotifiRequest()
                Dim asyncSendNotifiDel As New _RecoverAllOrder(AddressOf RecoverAllOrder)
                ' RecoverAllOrder runs asynchronously on the delegate, and the delegate itself is
                ' passed as the async state that recoverOrderCallback receives.
                asyncSendNotifiDel.BeginInvoke(AddressOf recoverOrderCallback, asyncSendNotifiDel)
            Case idxConnID
                Call tradeContracts.ReSubAllMonitorContract()
        End Select
        ' Every connection, matched or not, is then reported as state 1, which paints its light OK
        ' if it has one.
        Call updateStatus(uID, 1)
    End Sub

End Class

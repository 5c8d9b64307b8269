' Stands in for the web browser ActiveX control AxSHDocVw.AxWebBrowser, which needs COM. It keeps the
' address it is sent to and shows it as text, loads nothing from the network, and raises the events
' a browser raises when a page has loaded.
Namespace AxSHDocVw

    Public Class AxWebBrowser
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private completionDue As Boolean

        ''' <summary>Saved control state; the designers read it from resources, where there is none.</summary>
        Public Property OcxState As AxHost.State
        Public Property ContainingControl As ContainerControl
        ''' <summary>True asks for no dialog boxes; the stand-in shows none.</summary>
        Public Property Silent As Boolean
        ''' <summary>The page loaded by the last Navigate; Nothing before any.</summary>
        Public ReadOnly Property Document As Object

        Public Event DownloadComplete(ByVal sender As Object, ByVal e As EventArgs)
        Public Event DocumentComplete(ByVal sender As Object, ByVal e As DWebBrowserEvents2_DocumentCompleteEvent)

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        ''' <summary>Takes the address as the page shown; the events follow once the message loop runs.</summary>
        Public Sub Navigate(ByVal URL As String)
            Text = URL
            _Document = New WebDocument()
            Invalidate()
            If IsHandleCreated Then
                BeginInvoke(New MethodInvoker(AddressOf Complete))
            Else
                completionDue = True
            End If
        End Sub

        Private Sub Complete()
            RaiseEvent DownloadComplete(Me, EventArgs.Empty)
            RaiseEvent DocumentComplete(Me, New DWebBrowserEvents2_DocumentCompleteEvent())
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If completionDue Then
                completionDue = False
                BeginInvoke(New MethodInvoker(AddressOf Complete))
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class DWebBrowserEvents2_DocumentCompleteEvent
        Inherits EventArgs
    End Class

    ''' <summary>The loaded page, as the code reaches it late-bound (Document.body).</summary>
    Public Class WebDocument
        Public ReadOnly body As New WebElement
    End Class

    Public Class WebElement
        Private ReadOnly attributes As New Dictionary(Of String, Object)

        Public Sub setAttribute(ByVal name As String, ByVal value As Object)
            attributes(name) = value
        End Sub
    End Class
End Namespace

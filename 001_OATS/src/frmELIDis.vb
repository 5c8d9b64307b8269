''' <summary>
''' Shows a read-only disclaimer in a text box and keeps at most one live copy of the form in a
''' shared field. Callers get the form through getInstance, which reuses the cached copy until the
''' form closes. The Load handler fills the text, and the Closed handler clears the cache and
''' disposes the form, so the next getInstance call builds a fresh one.
''' </summary>
Public Class frmELIDis

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds the cached form. It is Nothing until the first getInstance call and is set back to
    ''' Nothing when the form closes.
    ''' </summary>
    Protected Shared _form As frmELIDis

    ''' <summary>
    ''' Creates the form only when none is cached, so every caller gets the same object until it is
    ''' closed.
    ''' </summary>
    Public Shared Function getInstance() As frmELIDis
        If IsNothing(_form) Then
            _form = New frmELIDis
        End If

        Return _form
    End Function



    ''' <summary>
    ''' The text is set on every Load, not in the constructor. The paragraphs are joined with two
    ''' vbCrLf pairs, which leaves a blank line between each one in the text box.
    ''' </summary>
    Private Sub frmELIDis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtELIDis.Text = "Whilst care and effort are taken to ensure the reliability of the data provided herein, Example Brokerage Co. does not guarantee such reliability and is not liable for any loss or damage arising from the use of such data." & vbCrLf & vbCrLf _
                & "To facilitate calculation of the value of stock option, some required data are sourced from HKEX. These data are used on an 'as is' basis. Example Brokerage Co. does not accept liability for any loss or damage arising from any inaccuracy or omission." & vbCrLf & vbCrLf _
                & "These data are provided for general information only, and do not constitutes a recommendation, a solicitation or an offer with respect to the purchase or sale of any stock option." & vbCrLf & vbCrLf _
                & "The ELI Calculator is designed to be an informational tool only. It is provided as a rough approximation of the theoretical value of the concerned stock option. The results presented by this calculator are hypothetical and may not reflect the actual performance of the stock option." & vbCrLf & vbCrLf _
                & "You warrant that you shall obtain independent investment advice before making any investment, and shall not rely on the results so presented by this calculator as any investment guidance." & vbCrLf & vbCrLf _
                & "You agree that your use of the ELI Calculator is at your sole risk and acknowledge that Example Brokerage Co. makes no warranty of any kind, express or implied, with regard to the ELI Calculator, including but not limited to its accuracy, reliability, usefulness or fitness for a particular purpose. You further agree that no staff of the Example Brokerage Co. nor any of its officers, employees or agents (1) are responsible for any human or mechanical errors or omissions, and (2) shall be liable in any respect to you or any other person whether in contract, tort or otherwise, for any losses or damages that may be incurred directly or indirectly in connection with the use or misuse of, or any inability for whatever reason to use, the ELI Calculator."
    End Sub

    Private Sub frmELIDis_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' The cache must be cleared before Dispose; otherwise getInstance would keep handing out
        ' the disposed form.
        _form = Nothing
        Me.Dispose()
    End Sub
End Class

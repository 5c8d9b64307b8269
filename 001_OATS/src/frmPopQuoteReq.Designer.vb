<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPopQuoteReq
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents lblPopQuoteMsg As System.Windows.Forms.Label
    Friend WithEvents cmdConfirm As System.Windows.Forms.Button

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPopQuoteMsg = New System.Windows.Forms.Label
        Me.cmdConfirm = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblPopQuoteMsg
        '
        Me.lblPopQuoteMsg.Location = New System.Drawing.Point(16, 16)
        Me.lblPopQuoteMsg.Name = "lblPopQuoteMsg"
        Me.lblPopQuoteMsg.Size = New System.Drawing.Size(256, 48)
        Me.lblPopQuoteMsg.TabIndex = 0
        Me.lblPopQuoteMsg.Text = "Label1"
        Me.lblPopQuoteMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdConfirm
        '
        Me.cmdConfirm.Location = New System.Drawing.Point(104, 80)
        Me.cmdConfirm.Name = "cmdConfirm"
        Me.cmdConfirm.TabIndex = 1
        Me.cmdConfirm.Text = "OK"
        '
        'frmPopQuoteReq
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(288, 118)
        Me.Controls.Add(Me.cmdConfirm)
        Me.Controls.Add(Me.lblPopQuoteMsg)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPopQuoteReq"
        Me.Text = "Quote Request"
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class frm2FA

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bCodeTxtLbl As System.Windows.Forms.Label
    Friend WithEvents closeBtn As System.Windows.Forms.Button
    Friend WithEvents downloadBtn As System.Windows.Forms.Button
    Friend WithEvents qrPBox As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frm2FA))
        Me.qrPBox = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.bCodeTxtLbl = New System.Windows.Forms.Label
        Me.closeBtn = New System.Windows.Forms.Button
        Me.downloadBtn = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'qrPBox
        '
        Me.qrPBox.Location = New System.Drawing.Point(16, 40)
        Me.qrPBox.Name = "qrPBox"
        Me.qrPBox.Size = New System.Drawing.Size(150, 150)
        Me.qrPBox.TabIndex = 0
        Me.qrPBox.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Binding key (QR code form)"
        '
        'bCodeTxtLbl
        '
        Me.bCodeTxtLbl.Location = New System.Drawing.Point(16, 200)
        Me.bCodeTxtLbl.Name = "bCodeTxtLbl"
        Me.bCodeTxtLbl.Size = New System.Drawing.Size(328, 16)
        Me.bCodeTxtLbl.TabIndex = 6
        Me.bCodeTxtLbl.Text = "Binding key (Text form)"
        '
        'closeBtn
        '
        Me.closeBtn.Location = New System.Drawing.Point(288, 224)
        Me.closeBtn.Name = "closeBtn"
        Me.closeBtn.Size = New System.Drawing.Size(56, 24)
        Me.closeBtn.TabIndex = 8
        Me.closeBtn.Text = "Close"
        '
        'downloadBtn
        '
        Me.downloadBtn.Location = New System.Drawing.Point(192, 48)
        Me.downloadBtn.Name = "downloadBtn"
        Me.downloadBtn.Size = New System.Drawing.Size(128, 48)
        Me.downloadBtn.TabIndex = 9
        Me.downloadBtn.Text = "Download Key App"
        '
        'frm2FA
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(360, 262)
        Me.Controls.Add(downloadBtn)
        Me.Controls.Add(closeBtn)
        Me.Controls.Add(bCodeTxtLbl)
        Me.Controls.Add(Label1)
        Me.Controls.Add(qrPBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm2FA"
        Me.Text = "OATS"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class

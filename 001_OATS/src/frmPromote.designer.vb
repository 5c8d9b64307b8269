Partial Class frmPromote
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
    Friend WithEvents lblWeb As System.Windows.Forms.Label
    Friend WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents llbWeb As System.Windows.Forms.LinkLabel
    Friend WithEvents llbEmail As System.Windows.Forms.LinkLabel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPromote))
        Me.lblWeb = New System.Windows.Forms.Label()
        Me.lblTel = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.llbWeb = New System.Windows.Forms.LinkLabel()
        Me.llbEmail = New System.Windows.Forms.LinkLabel()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblWeb
        '
        Me.lblWeb.Location = New System.Drawing.Point(24, 41)
        Me.lblWeb.Name = "lblWeb"
        Me.lblWeb.Size = New System.Drawing.Size(48, 23)
        Me.lblWeb.TabIndex = 0
        Me.lblWeb.Text = "Website:"
        '
        'lblTel
        '
        Me.lblTel.Location = New System.Drawing.Point(24, 83)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(248, 23)
        Me.lblTel.TabIndex = 1
        Me.lblTel.Text = "Tel:"
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(24, 116)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(40, 23)
        Me.lblEmail.TabIndex = 2
        Me.lblEmail.Text = "Email:"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(112, 149)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'llbWeb
        '
        Me.llbWeb.Location = New System.Drawing.Point(80, 41)
        Me.llbWeb.Name = "llbWeb"
        Me.llbWeb.Size = New System.Drawing.Size(192, 32)
        Me.llbWeb.TabIndex = 4
        Me.llbWeb.TabStop = True
        Me.llbWeb.Text = "WebLink"
        '
        'llbEmail
        '
        Me.llbEmail.Location = New System.Drawing.Point(80, 116)
        Me.llbEmail.Name = "llbEmail"
        Me.llbEmail.Size = New System.Drawing.Size(192, 23)
        Me.llbEmail.TabIndex = 5
        Me.llbEmail.TabStop = True
        Me.llbEmail.Text = "Email"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(24, 8)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(248, 23)
        Me.lblMsg.TabIndex = 6
        Me.lblMsg.Text = "Msg"
        '
        'frmPromote
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(292, 190)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.llbEmail)
        Me.Controls.Add(Me.llbWeb)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.lblTel)
        Me.Controls.Add(Me.lblWeb)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPromote"
        Me.Text = "frmPromote"
        Me.ResumeLayout(False)

    End Sub

End Class

Option Strict Off
Option Explicit On
Partial Class frmAgreement
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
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

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAgreement))
		Me.cmdDAgree = New System.Windows.Forms.Button
		Me.cmdAgree = New System.Windows.Forms.Button
		Me.txtMsg = New System.Windows.Forms.TextBox
		Me.SuspendLayout()
		'
		'cmdDAgree
		'
		Me.cmdDAgree.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDAgree.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDAgree.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDAgree.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDAgree.Location = New System.Drawing.Point(218, 464)
		Me.cmdDAgree.Name = "cmdDAgree"
		Me.cmdDAgree.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDAgree.Size = New System.Drawing.Size(117, 25)
		Me.cmdDAgree.TabIndex = 5
		Me.cmdDAgree.Text = "Reject"
		'
		'cmdAgree
		'
		Me.cmdAgree.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAgree.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAgree.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAgree.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAgree.Location = New System.Drawing.Point(78, 464)
		Me.cmdAgree.Name = "cmdAgree"
		Me.cmdAgree.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAgree.Size = New System.Drawing.Size(117, 25)
		Me.cmdAgree.TabIndex = 4
		Me.cmdAgree.Text = "Agree"
		'
		'txtMsg
		'
		Me.txtMsg.AcceptsReturn = True
		Me.txtMsg.AutoSize = False
		Me.txtMsg.BackColor = System.Drawing.SystemColors.Window
		Me.txtMsg.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMsg.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMsg.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMsg.Location = New System.Drawing.Point(1, 1)
		Me.txtMsg.MaxLength = 0
		Me.txtMsg.Multiline = True
		Me.txtMsg.Name = "txtMsg"
		Me.txtMsg.ReadOnly = True
		Me.txtMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMsg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtMsg.Size = New System.Drawing.Size(413, 455)
		Me.txtMsg.TabIndex = 3
		Me.txtMsg.TabStop = False
		Me.txtMsg.Text = ""
		'
		'frmAgreement
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(417, 499)
		Me.Controls.Add(cmdDAgree)
		Me.Controls.Add(cmdAgree)
		Me.Controls.Add(txtMsg)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAgreement"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Agreement"
		Me.ResumeLayout(False)
	End Sub
	Public WithEvents cmdDAgree As System.Windows.Forms.Button
	Public WithEvents cmdAgree As System.Windows.Forms.Button
	Public WithEvents txtMsg As System.Windows.Forms.TextBox
#End Region 
End Class

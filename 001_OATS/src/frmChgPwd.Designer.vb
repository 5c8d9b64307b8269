<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChgPwd
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso Not components Is Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmChgPwd))
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.cmdConfirm = New System.Windows.Forms.Button
		Me.txtOPwd = New System.Windows.Forms.TextBox
		Me.txtLogin = New System.Windows.Forms.TextBox
		Me.txtCNPwd = New System.Windows.Forms.TextBox
		Me.txtNPwd = New System.Windows.Forms.TextBox
		Me.lblOPwd = New System.Windows.Forms.Label
		Me.lblLoginName = New System.Windows.Forms.Label
		Me.lblCPwd = New System.Windows.Forms.Label
		Me.lblNPwd = New System.Windows.Forms.Label
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(cmdConfirm)
		Me.Frame1.Controls.Add(txtOPwd)
		Me.Frame1.Controls.Add(txtLogin)
		Me.Frame1.Controls.Add(txtCNPwd)
		Me.Frame1.Controls.Add(txtNPwd)
		Me.Frame1.Controls.Add(lblOPwd)
		Me.Frame1.Controls.Add(lblLoginName)
		Me.Frame1.Controls.Add(lblCPwd)
		Me.Frame1.Controls.Add(lblNPwd)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(8, 0)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(317, 201)
		Me.Frame1.TabIndex = 6
		Me.Frame1.TabStop = False
        '
        'cmdConfirm
        '
        Me.cmdConfirm.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConfirm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConfirm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConfirm.Location = New System.Drawing.Point(188, 160)
        Me.cmdConfirm.Name = "cmdConfirm"
        Me.cmdConfirm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdConfirm.Size = New System.Drawing.Size(109, 25)
        Me.cmdConfirm.TabIndex = 4
        Me.cmdConfirm.Text = "Confirm"
        '
        'txtOPwd
        '
        Me.txtOPwd.AcceptsReturn = True
        Me.txtOPwd.AutoSize = False
        Me.txtOPwd.BackColor = System.Drawing.SystemColors.Window
        Me.txtOPwd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOPwd.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOPwd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOPwd.Location = New System.Drawing.Point(188, 56)
        Me.txtOPwd.MaxLength = 14
        Me.txtOPwd.Name = "txtOPwd"
        Me.txtOPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOPwd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOPwd.Size = New System.Drawing.Size(109, 25)
        Me.txtOPwd.TabIndex = 1
        Me.txtOPwd.Text = ""
        '
        'txtLogin
        '
        Me.txtLogin.AcceptsReturn = True
        Me.txtLogin.AutoSize = False
        Me.txtLogin.BackColor = System.Drawing.SystemColors.Window
        Me.txtLogin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLogin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLogin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLogin.Location = New System.Drawing.Point(188, 24)
        Me.txtLogin.MaxLength = 0
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLogin.Size = New System.Drawing.Size(109, 25)
        Me.txtLogin.TabIndex = 0
        Me.txtLogin.Text = ""
        '
        'txtCNPwd
        '
        Me.txtCNPwd.AcceptsReturn = True
        Me.txtCNPwd.AutoSize = False
        Me.txtCNPwd.BackColor = System.Drawing.SystemColors.Window
        Me.txtCNPwd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCNPwd.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCNPwd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCNPwd.Location = New System.Drawing.Point(188, 120)
        Me.txtCNPwd.MaxLength = 14
        Me.txtCNPwd.Name = "txtCNPwd"
        Me.txtCNPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtCNPwd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCNPwd.Size = New System.Drawing.Size(109, 25)
        Me.txtCNPwd.TabIndex = 3
        Me.txtCNPwd.Text = ""
        '
        'txtNPwd
        '
        Me.txtNPwd.AcceptsReturn = True
        Me.txtNPwd.AutoSize = False
        Me.txtNPwd.BackColor = System.Drawing.SystemColors.Window
        Me.txtNPwd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNPwd.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNPwd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNPwd.Location = New System.Drawing.Point(188, 88)
        Me.txtNPwd.MaxLength = 14
        Me.txtNPwd.Name = "txtNPwd"
        Me.txtNPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNPwd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNPwd.Size = New System.Drawing.Size(109, 25)
        Me.txtNPwd.TabIndex = 2
        Me.txtNPwd.Text = ""
        '
        'lblOPwd
        '
        Me.lblOPwd.BackColor = System.Drawing.Color.Transparent
        Me.lblOPwd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOPwd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOPwd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOPwd.Location = New System.Drawing.Point(20, 60)
        Me.lblOPwd.Name = "lblOPwd"
        Me.lblOPwd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOPwd.Size = New System.Drawing.Size(145, 21)
        Me.lblOPwd.TabIndex = 9
        Me.lblOPwd.Text = "Original Password"
        '
        'lblLoginName
        '
        Me.lblLoginName.BackColor = System.Drawing.Color.Transparent
        Me.lblLoginName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLoginName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoginName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLoginName.Location = New System.Drawing.Point(20, 28)
        Me.lblLoginName.Name = "lblLoginName"
        Me.lblLoginName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLoginName.Size = New System.Drawing.Size(145, 21)
        Me.lblLoginName.TabIndex = 8
        Me.lblLoginName.Text = "Login Name"
        '
        'lblCPwd
        '
        Me.lblCPwd.BackColor = System.Drawing.Color.Transparent
        Me.lblCPwd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCPwd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCPwd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCPwd.Location = New System.Drawing.Point(20, 124)
        Me.lblCPwd.Name = "lblCPwd"
        Me.lblCPwd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCPwd.Size = New System.Drawing.Size(145, 21)
        Me.lblCPwd.TabIndex = 7
        Me.lblCPwd.Text = "Confirm New Password"
        '
        'lblNPwd
        '
        Me.lblNPwd.BackColor = System.Drawing.Color.Transparent
        Me.lblNPwd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNPwd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNPwd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNPwd.Location = New System.Drawing.Point(20, 92)
        Me.lblNPwd.Name = "lblNPwd"
        Me.lblNPwd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNPwd.Size = New System.Drawing.Size(145, 21)
        Me.lblNPwd.TabIndex = 6
        Me.lblNPwd.Text = "New Password"
        '
        'frmChgPwd
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(336, 214)
        Me.Controls.Add(Frame1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChgPwd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Password"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdConfirm As System.Windows.Forms.Button
	Public WithEvents txtOPwd As System.Windows.Forms.TextBox
	Public WithEvents txtLogin As System.Windows.Forms.TextBox
	Public WithEvents txtCNPwd As System.Windows.Forms.TextBox
	Public WithEvents txtNPwd As System.Windows.Forms.TextBox
	Public WithEvents lblOPwd As System.Windows.Forms.Label
	Public WithEvents lblLoginName As System.Windows.Forms.Label
	Public WithEvents lblCPwd As System.Windows.Forms.Label
	Public WithEvents lblNPwd As System.Windows.Forms.Label
#End Region 
End Class

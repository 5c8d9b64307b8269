<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
#Region "Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLogin))
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.cmdLogin = New System.Windows.Forms.Button
        Me.cmdChgPwd = New System.Windows.Forms.Button
        Me.txtLogin = New System.Windows.Forms.TextBox
        Me.txtPwd = New System.Windows.Forms.TextBox
        Me.lblLoginName = New System.Windows.Forms.Label
        Me.lblPwd = New System.Windows.Forms.Label
        Me.lblComCode = New System.Windows.Forms.Label
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdLogin)
        Me.Frame1.Controls.Add(Me.cmdChgPwd)
        Me.Frame1.Controls.Add(Me.txtLogin)
        Me.Frame1.Controls.Add(Me.txtPwd)
        Me.Frame1.Controls.Add(Me.lblLoginName)
        Me.Frame1.Controls.Add(Me.lblPwd)
        Me.Frame1.Controls.Add(Me.lblComCode)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(317, 153)
        Me.Frame1.TabIndex = 6
        Me.Frame1.TabStop = False
        '
        'lblComCode
        '
        Me.lblComCode.BackColor = System.Drawing.Color.Transparent
        Me.lblComCode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComCode.Location = New System.Drawing.Point(20, 16)
        Me.lblComCode.Name = "lblComCode"
        Me.lblComCode.Size = New System.Drawing.Size(277, 16)
        Me.lblComCode.TabIndex = 9
        Me.lblComCode.Text = "Company Code:"
        '
        'lblLoginName
        '
        Me.lblLoginName.BackColor = System.Drawing.Color.Transparent
        Me.lblLoginName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoginName.Location = New System.Drawing.Point(20, 44)
        Me.lblLoginName.Name = "lblLoginName"
        Me.lblLoginName.Size = New System.Drawing.Size(145, 21)
        Me.lblLoginName.TabIndex = 8
        Me.lblLoginName.Text = "Login Name"
        '
        'txtLogin
        '
        Me.txtLogin.AutoSize = False
        Me.txtLogin.BackColor = System.Drawing.SystemColors.Window
        Me.txtLogin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLogin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogin.Location = New System.Drawing.Point(188, 40)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(109, 25)
        Me.txtLogin.TabIndex = 0
        Me.txtLogin.Text = ""
        '
        'lblPwd
        '
        Me.lblPwd.BackColor = System.Drawing.Color.Transparent
        Me.lblPwd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPwd.Location = New System.Drawing.Point(20, 76)
        Me.lblPwd.Name = "lblPwd"
        Me.lblPwd.Size = New System.Drawing.Size(145, 21)
        Me.lblPwd.TabIndex = 7
        Me.lblPwd.Text = "Password"
        '
        'txtPwd
        '
        Me.txtPwd.AutoSize = False
        Me.txtPwd.BackColor = System.Drawing.SystemColors.Window
        Me.txtPwd.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPwd.Location = New System.Drawing.Point(188, 72)
        Me.txtPwd.MaxLength = 14
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(109, 25)
        Me.txtPwd.TabIndex = 1
        Me.txtPwd.Text = ""
        '
        'cmdChgPwd
        '
        Me.cmdChgPwd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChgPwd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChgPwd.Location = New System.Drawing.Point(20, 112)
        Me.cmdChgPwd.Name = "cmdChgPwd"
        Me.cmdChgPwd.Size = New System.Drawing.Size(145, 25)
        Me.cmdChgPwd.TabIndex = 3
        Me.cmdChgPwd.Text = "Change Password"
        '
        'cmdLogin
        '
        Me.cmdLogin.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLogin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLogin.Location = New System.Drawing.Point(188, 112)
        Me.cmdLogin.Name = "cmdLogin"
        Me.cmdLogin.Size = New System.Drawing.Size(109, 25)
        Me.cmdLogin.TabIndex = 2
        Me.cmdLogin.Text = "Login"
        '
        'frmLogin
        '
        Me.AcceptButton = Me.cmdLogin
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(336, 164)
        Me.Controls.Add(Me.Frame1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdLogin As System.Windows.Forms.Button
    Public WithEvents cmdChgPwd As System.Windows.Forms.Button
    Public WithEvents txtLogin As System.Windows.Forms.TextBox
    Public WithEvents txtPwd As System.Windows.Forms.TextBox
    Public WithEvents lblLoginName As System.Windows.Forms.Label
    Public WithEvents lblPwd As System.Windows.Forms.Label
    Public WithEvents lblComCode As System.Windows.Forms.Label
#End Region
End Class

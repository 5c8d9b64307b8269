Partial Class frmLangSel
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
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents opt_english As System.Windows.Forms.RadioButton
    Public WithEvents opt_tradchi As System.Windows.Forms.RadioButton
    Public WithEvents opt_simpchi As System.Windows.Forms.RadioButton
    Friend WithEvents tmrAutoLogin As System.Windows.Forms.Timer
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLangSel))
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.opt_english = New System.Windows.Forms.RadioButton
        Me.opt_tradchi = New System.Windows.Forms.RadioButton
        Me.opt_simpchi = New System.Windows.Forms.RadioButton
        Me.cmdOK = New System.Windows.Forms.Button
        Me.tmrAutoLogin = New System.Windows.Forms.Timer(Me.components)
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.opt_english)
        Me.Frame1.Controls.Add(Me.opt_tradchi)
        Me.Frame1.Controls.Add(Me.opt_simpchi)
        Me.Frame1.Controls.Add(Me.cmdOK)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(232, 145)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        '
        'opt_english
        '
        Me.opt_english.BackColor = System.Drawing.SystemColors.Control
        Me.opt_english.Checked = True
        Me.opt_english.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt_english.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_english.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_english.Location = New System.Drawing.Point(28, 24)
        Me.opt_english.Name = "opt_english"
        Me.opt_english.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_english.Size = New System.Drawing.Size(172, 21)
        Me.opt_english.TabIndex = 0
        Me.opt_english.TabStop = True
        Me.opt_english.Text = "English"
        '
        'opt_tradchi
        '
        Me.opt_tradchi.BackColor = System.Drawing.SystemColors.Control
        Me.opt_tradchi.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt_tradchi.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_tradchi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_tradchi.Location = New System.Drawing.Point(28, 48)
        Me.opt_tradchi.Name = "opt_tradchi"
        Me.opt_tradchi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_tradchi.Size = New System.Drawing.Size(172, 21)
        Me.opt_tradchi.TabIndex = 1
        Me.opt_tradchi.TabStop = True
        Me.opt_tradchi.Text = "Traditional Chinese"
        '
        'opt_simpchi
        '
        Me.opt_simpchi.BackColor = System.Drawing.SystemColors.Control
        Me.opt_simpchi.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt_simpchi.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_simpchi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_simpchi.Location = New System.Drawing.Point(28, 72)
        Me.opt_simpchi.Name = "opt_simpchi"
        Me.opt_simpchi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_simpchi.Size = New System.Drawing.Size(172, 21)
        Me.opt_simpchi.TabIndex = 2
        Me.opt_simpchi.TabStop = True
        Me.opt_simpchi.Text = "Simplified Chinese"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(80, 104)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(81, 25)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "OK"
        '
        'tmrAutoLogin
        '
        Me.tmrAutoLogin.Interval = 200
        '
        'frmLangSel
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClientSize = New System.Drawing.Size(248, 166)
        Me.Controls.Add(Me.Frame1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLangSel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced Trader (Stock Option)"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class frmPrint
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdConfirm As System.Windows.Forms.Button
    Public WithEvents optSave As System.Windows.Forms.RadioButton
    Public WithEvents optPrint As System.Windows.Forms.RadioButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrint))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmdConfirm = New System.Windows.Forms.Button
        Me.optSave = New System.Windows.Forms.RadioButton
        Me.optPrint = New System.Windows.Forms.RadioButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 40)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'cmdConfirm
        '
        Me.cmdConfirm.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConfirm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConfirm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConfirm.Location = New System.Drawing.Point(6, 45)
        Me.cmdConfirm.Name = "cmdConfirm"
        Me.cmdConfirm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdConfirm.Size = New System.Drawing.Size(205, 25)
        Me.cmdConfirm.TabIndex = 5
        Me.cmdConfirm.Text = "Confirm"
        '
        'optSave
        '
        Me.optSave.BackColor = System.Drawing.SystemColors.Control
        Me.optSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSave.Location = New System.Drawing.Point(112, 8)
        Me.optSave.Name = "optSave"
        Me.optSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSave.Size = New System.Drawing.Size(97, 21)
        Me.optSave.TabIndex = 4
        Me.optSave.TabStop = True
        Me.optSave.Text = "Save to file"
        '
        'optPrint
        '
        Me.optPrint.BackColor = System.Drawing.SystemColors.Control
        Me.optPrint.Checked = True
        Me.optPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPrint.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPrint.Location = New System.Drawing.Point(8, 8)
        Me.optPrint.Name = "optPrint"
        Me.optPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPrint.Size = New System.Drawing.Size(97, 21)
        Me.optPrint.TabIndex = 3
        Me.optPrint.TabStop = True
        Me.optPrint.Text = "Print"
        '
        'frmPrint
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(216, 78)
        Me.Controls.Add(Me.cmdConfirm)
        Me.Controls.Add(Me.optSave)
        Me.Controls.Add(Me.optPrint)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Print"
        Me.ResumeLayout(False)

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransferCfm
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso Not components Is Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTransferCfm))
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdConfirm = New System.Windows.Forms.Button
		Me.lblCFrom = New System.Windows.Forms.Label
		Me.lblCTo = New System.Windows.Forms.Label
		Me.lblCStock = New System.Windows.Forms.Label
		Me.lblCQty = New System.Windows.Forms.Label
		Me.lblCName = New System.Windows.Forms.Label
		Me.lblName = New System.Windows.Forms.Label
		Me.lblFrom = New System.Windows.Forms.Label
		Me.lblTo = New System.Windows.Forms.Label
		Me.lblStock = New System.Windows.Forms.Label
		Me.lblQty = New System.Windows.Forms.Label
		Me.lblDRef = New System.Windows.Forms.Label
		Me.lblCExecDate = New System.Windows.Forms.Label
		Me.lblExecDate = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(160, 156)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(133, 32)
		Me.cmdCancel.TabIndex = 17
		Me.cmdCancel.Text = "CANCEL"
		Me.cmdConfirm.BackColor = System.Drawing.SystemColors.Control
		Me.cmdConfirm.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdConfirm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdConfirm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdConfirm.Location = New System.Drawing.Point(16, 156)
		Me.cmdConfirm.Name = "cmdConfirm"
		Me.cmdConfirm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdConfirm.Size = New System.Drawing.Size(133, 32)
		Me.cmdConfirm.TabIndex = 18
		Me.cmdConfirm.Text = "CONFIRM"
		Me.lblCFrom.BackColor = System.Drawing.Color.Transparent
		Me.lblCFrom.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCFrom.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCFrom.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCFrom.Location = New System.Drawing.Point(8, 32)
		Me.lblCFrom.Name = "lblCFrom"
		Me.lblCFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCFrom.Size = New System.Drawing.Size(162, 17)
		Me.lblCFrom.TabIndex = 19
		Me.lblCFrom.Text = "Debit A/C"
		Me.lblCTo.BackColor = System.Drawing.Color.Transparent
		Me.lblCTo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCTo.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCTo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCTo.Location = New System.Drawing.Point(8, 56)
		Me.lblCTo.Name = "lblCTo"
		Me.lblCTo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCTo.Size = New System.Drawing.Size(162, 17)
		Me.lblCTo.TabIndex = 20
		Me.lblCTo.Text = "Cedit A/C"
		Me.lblCStock.BackColor = System.Drawing.Color.Transparent
		Me.lblCStock.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCStock.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCStock.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCStock.Location = New System.Drawing.Point(8, 80)
		Me.lblCStock.Name = "lblCStock"
		Me.lblCStock.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCStock.Size = New System.Drawing.Size(104, 17)
		Me.lblCStock.TabIndex = 21
		Me.lblCStock.Text = "Stock"
		Me.lblCQty.BackColor = System.Drawing.Color.Transparent
		Me.lblCQty.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCQty.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCQty.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCQty.Location = New System.Drawing.Point(8, 104)
		Me.lblCQty.Name = "lblCQty"
		Me.lblCQty.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCQty.Size = New System.Drawing.Size(97, 17)
		Me.lblCQty.TabIndex = 22
		Me.lblCQty.Text = "Quantity"
		Me.lblCName.BackColor = System.Drawing.Color.Transparent
		Me.lblCName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCName.Location = New System.Drawing.Point(8, 8)
		Me.lblCName.Name = "lblCName"
		Me.lblCName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCName.Size = New System.Drawing.Size(97, 17)
		Me.lblCName.TabIndex = 23
		Me.lblCName.Text = "Name"
		Me.lblName.BackColor = System.Drawing.Color.Transparent
		Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblName.Location = New System.Drawing.Point(128, 8)
		Me.lblName.Name = "lblName"
		Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblName.Size = New System.Drawing.Size(168, 17)
		Me.lblName.TabIndex = 24
		Me.lblName.Text = "#"
		Me.lblName.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblFrom.BackColor = System.Drawing.Color.Transparent
		Me.lblFrom.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFrom.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFrom.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFrom.Location = New System.Drawing.Point(176, 32)
		Me.lblFrom.Name = "lblFrom"
		Me.lblFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFrom.Size = New System.Drawing.Size(120, 17)
		Me.lblFrom.TabIndex = 25
		Me.lblFrom.Text = "#"
		Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblTo.BackColor = System.Drawing.Color.Transparent
		Me.lblTo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTo.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTo.Location = New System.Drawing.Point(176, 56)
		Me.lblTo.Name = "lblTo"
		Me.lblTo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTo.Size = New System.Drawing.Size(120, 17)
		Me.lblTo.TabIndex = 26
		Me.lblTo.Text = "#"
		Me.lblTo.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblStock.BackColor = System.Drawing.Color.Transparent
		Me.lblStock.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblStock.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblStock.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblStock.Location = New System.Drawing.Point(128, 80)
		Me.lblStock.Name = "lblStock"
		Me.lblStock.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblStock.Size = New System.Drawing.Size(168, 17)
		Me.lblStock.TabIndex = 27
		Me.lblStock.Text = "#"
		Me.lblStock.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblQty.BackColor = System.Drawing.Color.Transparent
		Me.lblQty.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblQty.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblQty.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblQty.Location = New System.Drawing.Point(128, 104)
		Me.lblQty.Name = "lblQty"
		Me.lblQty.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblQty.Size = New System.Drawing.Size(168, 17)
		Me.lblQty.TabIndex = 28
		Me.lblQty.Text = "#"
		Me.lblQty.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblDRef.BackColor = System.Drawing.Color.Transparent
		Me.lblDRef.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDRef.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDRef.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDRef.Location = New System.Drawing.Point(8, 156)
		Me.lblDRef.Name = "lblDRef"
		Me.lblDRef.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDRef.Size = New System.Drawing.Size(136, 40)
		Me.lblDRef.TabIndex = 29
		Me.lblDRef.Text = "Duplicate Ref No."
		Me.lblDRef.Visible = False
		Me.lblCExecDate.BackColor = System.Drawing.Color.Transparent
		Me.lblCExecDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCExecDate.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCExecDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCExecDate.Location = New System.Drawing.Point(8, 128)
		Me.lblCExecDate.Name = "lblCExecDate"
		Me.lblCExecDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCExecDate.Size = New System.Drawing.Size(107, 17)
		Me.lblCExecDate.TabIndex = 23
		Me.lblCExecDate.Text = "Execute Date"
		Me.lblExecDate.BackColor = System.Drawing.Color.Transparent
		Me.lblExecDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblExecDate.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblExecDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblExecDate.Location = New System.Drawing.Point(128, 128)
		Me.lblExecDate.Name = "lblExecDate"
		Me.lblExecDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblExecDate.Size = New System.Drawing.Size(168, 17)
		Me.lblExecDate.TabIndex = 23
		Me.lblExecDate.Text = "#"
		Me.lblExecDate.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(304, 202)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDRef, Me.lblQty, Me.lblStock, Me.lblTo, Me.lblFrom, Me.lblName, Me.lblCName, Me.lblCQty, Me.lblCStock, Me.lblCTo, Me.lblCFrom, Me.lblCExecDate, Me.lblExecDate, Me.cmdCancel, Me.cmdConfirm})
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmTransferCfm"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Account Transfer Confirmation"
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdConfirm As System.Windows.Forms.Button
	Public WithEvents lblCFrom As System.Windows.Forms.Label
	Public WithEvents lblCTo As System.Windows.Forms.Label
	Public WithEvents lblCStock As System.Windows.Forms.Label
	Public WithEvents lblCQty As System.Windows.Forms.Label
	Public WithEvents lblCName As System.Windows.Forms.Label
	Public WithEvents lblName As System.Windows.Forms.Label
	Public WithEvents lblFrom As System.Windows.Forms.Label
	Public WithEvents lblTo As System.Windows.Forms.Label
	Public WithEvents lblStock As System.Windows.Forms.Label
	Public WithEvents lblQty As System.Windows.Forms.Label
	Public WithEvents lblDRef As System.Windows.Forms.Label
	Public WithEvents lblCExecDate As System.Windows.Forms.Label
	Public WithEvents lblExecDate As System.Windows.Forms.Label
#End Region 
End Class

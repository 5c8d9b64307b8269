Partial Class frmOrderCfm
#Region "Windows Form Designer generated code "
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdConfirm As System.Windows.Forms.Button
	Public WithEvents lblCAcName As System.Windows.Forms.Label
	Public WithEvents lblAcName As System.Windows.Forms.Label
	Public WithEvents lblBS As System.Windows.Forms.Label
	Public WithEvents lblAC As System.Windows.Forms.Label
	Public WithEvents lblQty As System.Windows.Forms.Label
	Public WithEvents lblPrice As System.Windows.Forms.Label
	Public WithEvents lblCont As System.Windows.Forms.Label
	Public WithEvents lblCAC As System.Windows.Forms.Label
	Public WithEvents lblCQty As System.Windows.Forms.Label
	Public WithEvents lblCPrice As System.Windows.Forms.Label
	Public WithEvents lblCCont As System.Windows.Forms.Label
	Public WithEvents lblBGText As System.Windows.Forms.Label
	Public WithEvents lblOC As System.Windows.Forms.Label
	Public WithEvents lblCMargin As System.Windows.Forms.Label
	Public WithEvents lblMargin As System.Windows.Forms.Label
	Public WithEvents lblPremium As System.Windows.Forms.Label
	Public WithEvents lblCPre As System.Windows.Forms.Label
	Public WithEvents lblPC As System.Windows.Forms.Label
	Public WithEvents lblCCoverPut As System.Windows.Forms.Label
	Public WithEvents lblCoverPut As System.Windows.Forms.Label

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOrderCfm))
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdConfirm = New System.Windows.Forms.Button
		Me.lblCAcName = New System.Windows.Forms.Label
		Me.lblAcName = New System.Windows.Forms.Label
		Me.lblBS = New System.Windows.Forms.Label
		Me.lblAC = New System.Windows.Forms.Label
		Me.lblQty = New System.Windows.Forms.Label
		Me.lblPrice = New System.Windows.Forms.Label
		Me.lblCont = New System.Windows.Forms.Label
		Me.lblCAC = New System.Windows.Forms.Label
		Me.lblCQty = New System.Windows.Forms.Label
		Me.lblCPrice = New System.Windows.Forms.Label
		Me.lblCCont = New System.Windows.Forms.Label
		Me.lblBGText = New System.Windows.Forms.Label
		Me.lblOC = New System.Windows.Forms.Label
		Me.lblCMargin = New System.Windows.Forms.Label
		Me.lblMargin = New System.Windows.Forms.Label
		Me.lblCPre = New System.Windows.Forms.Label
		Me.lblPremium = New System.Windows.Forms.Label
		Me.lblPC = New System.Windows.Forms.Label
		Me.lblCCoverPut = New System.Windows.Forms.Label
		Me.lblCoverPut = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(184, 216)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(133, 37)
		Me.cmdCancel.TabIndex = 15
		Me.cmdCancel.Text = "CANCEL"
		Me.cmdConfirm.BackColor = System.Drawing.SystemColors.Control
		Me.cmdConfirm.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdConfirm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdConfirm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdConfirm.Location = New System.Drawing.Point(16, 216)
		Me.cmdConfirm.Name = "cmdConfirm"
		Me.cmdConfirm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdConfirm.Size = New System.Drawing.Size(133, 37)
		Me.cmdConfirm.TabIndex = 16
		Me.cmdConfirm.Text = "CONFIRM"
		Me.lblCAcName.BackColor = System.Drawing.Color.Transparent
		Me.lblCAcName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCAcName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCAcName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCAcName.Location = New System.Drawing.Point(104, 143)
		Me.lblCAcName.Name = "lblCAcName"
		Me.lblCAcName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCAcName.Size = New System.Drawing.Size(80, 20)
		Me.lblCAcName.TabIndex = 27
		Me.lblCAcName.Text = "Name"
		Me.lblAcName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAcName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAcName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAcName.Location = New System.Drawing.Point(180, 143)
		Me.lblAcName.Name = "lblAcName"
		Me.lblAcName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAcName.Size = New System.Drawing.Size(132, 35)
		Me.lblAcName.TabIndex = 26
		Me.lblAcName.Text = "#"
		Me.lblAcName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblBS.BackColor = System.Drawing.Color.Transparent
		Me.lblBS.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBS.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBS.Location = New System.Drawing.Point(8, 9)
		Me.lblBS.Name = "lblBS"
		Me.lblBS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBS.Size = New System.Drawing.Size(88, 46)
		Me.lblBS.TabIndex = 25
		Me.lblBS.Text = "BUY"
		Me.lblBS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblAC.BackColor = System.Drawing.Color.Transparent
		Me.lblAC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAC.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAC.Location = New System.Drawing.Point(240, 74)
		Me.lblAC.Name = "lblAC"
		Me.lblAC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAC.Size = New System.Drawing.Size(72, 19)
		Me.lblAC.TabIndex = 24
		Me.lblAC.Text = "#"
		Me.lblAC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblQty.BackColor = System.Drawing.Color.Transparent
		Me.lblQty.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblQty.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblQty.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblQty.Location = New System.Drawing.Point(240, 51)
		Me.lblQty.Name = "lblQty"
		Me.lblQty.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblQty.Size = New System.Drawing.Size(72, 19)
		Me.lblQty.TabIndex = 23
		Me.lblQty.Text = "#"
		Me.lblQty.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblPrice.BackColor = System.Drawing.Color.Transparent
		Me.lblPrice.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPrice.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPrice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPrice.Location = New System.Drawing.Point(216, 28)
		Me.lblPrice.Name = "lblPrice"
		Me.lblPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPrice.Size = New System.Drawing.Size(97, 19)
		Me.lblPrice.TabIndex = 22
		Me.lblPrice.Text = "#"
		Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblCont.BackColor = System.Drawing.Color.Transparent
		Me.lblCont.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCont.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCont.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCont.Location = New System.Drawing.Point(200, 5)
		Me.lblCont.Name = "lblCont"
		Me.lblCont.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCont.Size = New System.Drawing.Size(122, 20)
		Me.lblCont.TabIndex = 21
		Me.lblCont.Text = "#"
		Me.lblCont.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblCAC.BackColor = System.Drawing.Color.Transparent
		Me.lblCAC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCAC.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCAC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCAC.Location = New System.Drawing.Point(104, 74)
		Me.lblCAC.Name = "lblCAC"
		Me.lblCAC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCAC.Size = New System.Drawing.Size(83, 19)
		Me.lblCAC.TabIndex = 20
		Me.lblCAC.Text = "A/C"
		Me.lblCQty.BackColor = System.Drawing.Color.Transparent
		Me.lblCQty.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCQty.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCQty.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCQty.Location = New System.Drawing.Point(104, 51)
		Me.lblCQty.Name = "lblCQty"
		Me.lblCQty.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCQty.Size = New System.Drawing.Size(84, 19)
		Me.lblCQty.TabIndex = 19
		Me.lblCQty.Text = "QUANTITY"
		Me.lblCPrice.BackColor = System.Drawing.Color.Transparent
		Me.lblCPrice.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCPrice.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCPrice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCPrice.Location = New System.Drawing.Point(104, 28)
		Me.lblCPrice.Name = "lblCPrice"
		Me.lblCPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCPrice.Size = New System.Drawing.Size(97, 19)
		Me.lblCPrice.TabIndex = 18
		Me.lblCPrice.Text = "PRICE"
		Me.lblCCont.BackColor = System.Drawing.Color.Transparent
		Me.lblCCont.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCCont.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCCont.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCCont.Location = New System.Drawing.Point(104, 5)
		Me.lblCCont.Name = "lblCCont"
		Me.lblCCont.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCCont.Size = New System.Drawing.Size(91, 19)
		Me.lblCCont.TabIndex = 17
		Me.lblCCont.Text = "CONTRACT ID"
		Me.lblBGText.BackColor = System.Drawing.Color.Transparent
		Me.lblBGText.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBGText.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBGText.ForeColor = System.Drawing.Color.DarkGray
		Me.lblBGText.Location = New System.Drawing.Point(16, 138)
		Me.lblBGText.Name = "lblBGText"
		Me.lblBGText.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBGText.Size = New System.Drawing.Size(64, 47)
		Me.lblBGText.TabIndex = 28
		Me.lblBGText.Text = "12"
		Me.lblBGText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblOC.BackColor = System.Drawing.Color.Transparent
		Me.lblOC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOC.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOC.Location = New System.Drawing.Point(8, 60)
		Me.lblOC.Name = "lblOC"
		Me.lblOC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOC.Size = New System.Drawing.Size(84, 37)
		Me.lblOC.TabIndex = 29
		Me.lblOC.Text = "OPEN"
		Me.lblOC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblCMargin.BackColor = System.Drawing.Color.Transparent
		Me.lblCMargin.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCMargin.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCMargin.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCMargin.Location = New System.Drawing.Point(104, 97)
		Me.lblCMargin.Name = "lblCMargin"
		Me.lblCMargin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCMargin.Size = New System.Drawing.Size(108, 20)
		Me.lblCMargin.TabIndex = 30
		Me.lblCMargin.Text = "MARGIN REQ."
		Me.lblMargin.BackColor = System.Drawing.Color.Transparent
		Me.lblMargin.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMargin.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMargin.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMargin.Location = New System.Drawing.Point(216, 97)
		Me.lblMargin.Name = "lblMargin"
		Me.lblMargin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMargin.Size = New System.Drawing.Size(97, 20)
		Me.lblMargin.TabIndex = 31
		Me.lblMargin.Text = "#"
		Me.lblMargin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblCPre.BackColor = System.Drawing.Color.Transparent
		Me.lblCPre.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCPre.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCPre.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCPre.Location = New System.Drawing.Point(104, 120)
		Me.lblCPre.Name = "lblCPre"
		Me.lblCPre.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCPre.Size = New System.Drawing.Size(96, 20)
		Me.lblCPre.TabIndex = 32
		Me.lblCPre.Text = "PREMIUM"
		Me.lblPremium.BackColor = System.Drawing.Color.Transparent
		Me.lblPremium.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPremium.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPremium.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPremium.Location = New System.Drawing.Point(216, 120)
		Me.lblPremium.Name = "lblPremium"
		Me.lblPremium.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPremium.Size = New System.Drawing.Size(97, 20)
		Me.lblPremium.TabIndex = 33
		Me.lblPremium.Text = "#"
		Me.lblPremium.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblPC.BackColor = System.Drawing.Color.Transparent
		Me.lblPC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPC.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPC.ForeColor = System.Drawing.Color.DarkGray
		Me.lblPC.Location = New System.Drawing.Point(8, 102)
		Me.lblPC.Name = "lblPC"
		Me.lblPC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPC.Size = New System.Drawing.Size(84, 36)
		Me.lblPC.TabIndex = 34
		Me.lblPC.Text = "CALL"
		Me.lblPC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblCCoverPut.BackColor = System.Drawing.Color.Transparent
		Me.lblCCoverPut.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCCoverPut.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCCoverPut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCCoverPut.Location = New System.Drawing.Point(104, 192)
		Me.lblCCoverPut.Name = "lblCCoverPut"
		Me.lblCCoverPut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCCoverPut.Size = New System.Drawing.Size(80, 20)
		Me.lblCCoverPut.TabIndex = 35
		Me.lblCCoverPut.Text = "Cover Put"
		Me.lblCoverPut.BackColor = System.Drawing.Color.Transparent
		Me.lblCoverPut.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCoverPut.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCoverPut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCoverPut.Location = New System.Drawing.Point(296, 192)
		Me.lblCoverPut.Name = "lblCoverPut"
		Me.lblCoverPut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCoverPut.Size = New System.Drawing.Size(16, 20)
		Me.lblCoverPut.TabIndex = 36
		Me.lblCoverPut.Text = "#"
		Me.lblCoverPut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
		Me.ClientSize = New System.Drawing.Size(328, 262)
		Me.Controls.Add(lblCoverPut)
		Me.Controls.Add(lblCCoverPut)
		Me.Controls.Add(lblPC)
		Me.Controls.Add(lblPremium)
		Me.Controls.Add(lblCPre)
		Me.Controls.Add(lblMargin)
		Me.Controls.Add(lblCMargin)
		Me.Controls.Add(lblOC)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdConfirm)
		Me.Controls.Add(lblCAcName)
		Me.Controls.Add(lblAcName)
		Me.Controls.Add(lblBS)
		Me.Controls.Add(lblAC)
		Me.Controls.Add(lblQty)
		Me.Controls.Add(lblPrice)
		Me.Controls.Add(lblCont)
		Me.Controls.Add(lblCAC)
		Me.Controls.Add(lblCQty)
		Me.Controls.Add(lblCPrice)
		Me.Controls.Add(lblCCont)
		Me.Controls.Add(lblBGText)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmOrderCfm"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Order Confirmation"
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class

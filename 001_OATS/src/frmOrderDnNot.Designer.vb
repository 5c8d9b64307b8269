Partial Class frmOrderDnNot
#Region "Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOrderDnNot))
        Me.lblDnAC = New System.Windows.Forms.Label
        Me.lblAC = New System.Windows.Forms.Label
        Me.lblDnOC = New System.Windows.Forms.Label
        Me.lblDnSellBuy = New System.Windows.Forms.Label
        Me.lblDnQty = New System.Windows.Forms.Label
        Me.lblDnEPrice = New System.Windows.Forms.Label
        Me.lblDnCont = New System.Windows.Forms.Label
        Me.lblQty = New System.Windows.Forms.Label
        Me.lblEPrice = New System.Windows.Forms.Label
        Me.lblCont = New System.Windows.Forms.Label
        Me.Panel_SMS = New System.Windows.Forms.Panel
        Me.cmdSMS = New System.Windows.Forms.Button
        Me.txtTelSMS = New System.Windows.Forms.TextBox
        Me.lblDnTel = New System.Windows.Forms.Label
        Me.lblTel = New System.Windows.Forms.Label
        Me.Panel_SMS.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDnAC
        '
        Me.lblDnAC.BackColor = System.Drawing.Color.Transparent
        Me.lblDnAC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDnAC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDnAC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDnAC.Location = New System.Drawing.Point(176, 80)
        Me.lblDnAC.Name = "lblDnAC"
        Me.lblDnAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDnAC.Size = New System.Drawing.Size(89, 21)
        Me.lblDnAC.TabIndex = 22
        Me.lblDnAC.Text = "M123456"
        Me.lblDnAC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAC
        '
        Me.lblAC.BackColor = System.Drawing.Color.Transparent
        Me.lblAC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAC.Location = New System.Drawing.Point(88, 80)
        Me.lblAC.Name = "lblAC"
        Me.lblAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAC.Size = New System.Drawing.Size(53, 21)
        Me.lblAC.TabIndex = 20
        Me.lblAC.Text = "A/C"
        '
        'lblDnOC
        '
        Me.lblDnOC.BackColor = System.Drawing.Color.Transparent
        Me.lblDnOC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDnOC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDnOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDnOC.Location = New System.Drawing.Point(8, 72)
        Me.lblDnOC.Name = "lblDnOC"
        Me.lblDnOC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDnOC.Size = New System.Drawing.Size(65, 21)
        Me.lblDnOC.TabIndex = 19
        Me.lblDnOC.Text = "OPEN"
        Me.lblDnOC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDnSellBuy
        '
        Me.lblDnSellBuy.BackColor = System.Drawing.Color.Transparent
        Me.lblDnSellBuy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDnSellBuy.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDnSellBuy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDnSellBuy.Location = New System.Drawing.Point(8, 32)
        Me.lblDnSellBuy.Name = "lblDnSellBuy"
        Me.lblDnSellBuy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDnSellBuy.Size = New System.Drawing.Size(73, 33)
        Me.lblDnSellBuy.TabIndex = 18
        Me.lblDnSellBuy.Text = "SELL"
        Me.lblDnSellBuy.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblDnQty
        '
        Me.lblDnQty.BackColor = System.Drawing.Color.Transparent
        Me.lblDnQty.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDnQty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDnQty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDnQty.Location = New System.Drawing.Point(184, 56)
        Me.lblDnQty.Name = "lblDnQty"
        Me.lblDnQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDnQty.Size = New System.Drawing.Size(85, 21)
        Me.lblDnQty.TabIndex = 17
        Me.lblDnQty.Text = "4"
        Me.lblDnQty.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDnEPrice
        '
        Me.lblDnEPrice.BackColor = System.Drawing.Color.Transparent
        Me.lblDnEPrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDnEPrice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDnEPrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDnEPrice.Location = New System.Drawing.Point(184, 32)
        Me.lblDnEPrice.Name = "lblDnEPrice"
        Me.lblDnEPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDnEPrice.Size = New System.Drawing.Size(85, 21)
        Me.lblDnEPrice.TabIndex = 16
        Me.lblDnEPrice.Text = "12000"
        Me.lblDnEPrice.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDnCont
        '
        Me.lblDnCont.BackColor = System.Drawing.Color.Transparent
        Me.lblDnCont.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDnCont.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDnCont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDnCont.Location = New System.Drawing.Point(148, 8)
        Me.lblDnCont.Name = "lblDnCont"
        Me.lblDnCont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDnCont.Size = New System.Drawing.Size(120, 21)
        Me.lblDnCont.TabIndex = 15
        Me.lblDnCont.Text = "HSI10200S2"
        Me.lblDnCont.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblQty
        '
        Me.lblQty.BackColor = System.Drawing.Color.Transparent
        Me.lblQty.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQty.Location = New System.Drawing.Point(88, 56)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQty.Size = New System.Drawing.Size(85, 21)
        Me.lblQty.TabIndex = 14
        Me.lblQty.Text = "Quantity"
        '
        'lblEPrice
        '
        Me.lblEPrice.BackColor = System.Drawing.Color.Transparent
        Me.lblEPrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEPrice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEPrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEPrice.Location = New System.Drawing.Point(88, 32)
        Me.lblEPrice.Name = "lblEPrice"
        Me.lblEPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEPrice.Size = New System.Drawing.Size(104, 21)
        Me.lblEPrice.TabIndex = 13
        Me.lblEPrice.Text = "Executed Price"
        '
        'lblCont
        '
        Me.lblCont.BackColor = System.Drawing.Color.Transparent
        Me.lblCont.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCont.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCont.Location = New System.Drawing.Point(88, 8)
        Me.lblCont.Name = "lblCont"
        Me.lblCont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCont.Size = New System.Drawing.Size(56, 21)
        Me.lblCont.TabIndex = 12
        Me.lblCont.Text = "Contract"
        '
        'Panel_SMS
        '
        Me.Panel_SMS.BackColor = System.Drawing.Color.Honeydew
        Me.Panel_SMS.Controls.Add(Me.cmdSMS)
        Me.Panel_SMS.Controls.Add(Me.txtTelSMS)
        Me.Panel_SMS.Location = New System.Drawing.Point(0, 120)
        Me.Panel_SMS.Name = "Panel_SMS"
        Me.Panel_SMS.Size = New System.Drawing.Size(280, 32)
        Me.Panel_SMS.TabIndex = 26
        '
        'cmdSMS
        '
        Me.cmdSMS.BackColor = System.Drawing.Color.LimeGreen
        Me.cmdSMS.Location = New System.Drawing.Point(200, 5)
        Me.cmdSMS.Name = "cmdSMS"
        Me.cmdSMS.TabIndex = 26
        Me.cmdSMS.Text = "Send SMS"
        '
        'txtTelSMS
        '
        Me.txtTelSMS.Location = New System.Drawing.Point(88, 5)
        Me.txtTelSMS.Name = "txtTelSMS"
        Me.txtTelSMS.TabIndex = 25
        Me.txtTelSMS.Text = ""
        '
        'lblDnTel
        '
        Me.lblDnTel.BackColor = System.Drawing.Color.Transparent
        Me.lblDnTel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDnTel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDnTel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDnTel.Location = New System.Drawing.Point(168, 104)
        Me.lblDnTel.Name = "lblDnTel"
        Me.lblDnTel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDnTel.Size = New System.Drawing.Size(97, 21)
        Me.lblDnTel.TabIndex = 27
        Me.lblDnTel.Text = "-"
        Me.lblDnTel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTel
        '
        Me.lblTel.BackColor = System.Drawing.Color.Transparent
        Me.lblTel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTel.Location = New System.Drawing.Point(88, 104)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTel.Size = New System.Drawing.Size(77, 21)
        Me.lblTel.TabIndex = 28
        Me.lblTel.Text = "Telephone"
        '
        'frmOrderDnNot
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(280, 152)
        Me.Controls.Add(Me.Panel_SMS)
        Me.Controls.Add(Me.lblTel)
        Me.Controls.Add(Me.lblDnTel)
        Me.Controls.Add(Me.lblDnAC)
        Me.Controls.Add(Me.lblAC)
        Me.Controls.Add(Me.lblDnOC)
        Me.Controls.Add(Me.lblDnSellBuy)
        Me.Controls.Add(Me.lblDnQty)
        Me.Controls.Add(Me.lblDnEPrice)
        Me.Controls.Add(Me.lblDnCont)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.lblEPrice)
        Me.Controls.Add(Me.lblCont)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOrderDnNot"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Order Done"
        Me.Panel_SMS.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtTelSMS As System.Windows.Forms.TextBox
    Public WithEvents lblAC As System.Windows.Forms.Label
    Public WithEvents lblQty As System.Windows.Forms.Label
    Public WithEvents lblEPrice As System.Windows.Forms.Label
    Public WithEvents lblCont As System.Windows.Forms.Label
    Public WithEvents lblDnAC As System.Windows.Forms.Label
    Public WithEvents lblDnQty As System.Windows.Forms.Label
    Public WithEvents lblDnEPrice As System.Windows.Forms.Label
    Public WithEvents lblDnCont As System.Windows.Forms.Label
    Public WithEvents lblDnOC As System.Windows.Forms.Label
    Public WithEvents lblDnSellBuy As System.Windows.Forms.Label
    Friend WithEvents cmdSMS As System.Windows.Forms.Button
    Public WithEvents lblDnTel As System.Windows.Forms.Label
    Friend WithEvents Panel_SMS As System.Windows.Forms.Panel
    Public WithEvents lblTel As System.Windows.Forms.Label
#End Region
End Class

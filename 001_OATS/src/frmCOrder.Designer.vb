Partial Class frmCOrder
#Region "Windows 窗体设计器生成的代码 "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents txtOQty As System.Windows.Forms.TextBox
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdWdrw As System.Windows.Forms.Button
    Public WithEvents cmdAmend As System.Windows.Forms.Button
    Public WithEvents txtOdrNo As System.Windows.Forms.TextBox
    Public WithEvents txtAcct As System.Windows.Forms.TextBox
    Public WithEvents txtQty As System.Windows.Forms.TextBox
    Public WithEvents txtSide As System.Windows.Forms.TextBox
    Public WithEvents txtPrice As System.Windows.Forms.TextBox
    Public WithEvents txtContract As System.Windows.Forms.TextBox
    Public WithEvents lblOpenClose As System.Windows.Forms.Label
    Public WithEvents lblOQty As System.Windows.Forms.Label
    Public WithEvents lblOdrNum As System.Windows.Forms.Label
    Public WithEvents lblAcct As System.Windows.Forms.Label
    Public WithEvents lblNQty As System.Windows.Forms.Label
    Public WithEvents lblBS As System.Windows.Forms.Label
    Public WithEvents lblPrice As System.Windows.Forms.Label
    Public WithEvents lblCont As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCOrder))
		Me.txtOQty = New System.Windows.Forms.TextBox
		Me.cmdExit = New System.Windows.Forms.Button
		Me.cmdWdrw = New System.Windows.Forms.Button
		Me.cmdAmend = New System.Windows.Forms.Button
		Me.txtOdrNo = New System.Windows.Forms.TextBox
		Me.txtAcct = New System.Windows.Forms.TextBox
		Me.txtQty = New System.Windows.Forms.TextBox
		Me.txtSide = New System.Windows.Forms.TextBox
		Me.txtPrice = New System.Windows.Forms.TextBox
		Me.txtContract = New System.Windows.Forms.TextBox
		Me.lblOpenClose = New System.Windows.Forms.Label
		Me.lblOQty = New System.Windows.Forms.Label
		Me.lblOdrNum = New System.Windows.Forms.Label
		Me.lblAcct = New System.Windows.Forms.Label
		Me.lblNQty = New System.Windows.Forms.Label
		Me.lblBS = New System.Windows.Forms.Label
		Me.lblPrice = New System.Windows.Forms.Label
		Me.lblCont = New System.Windows.Forms.Label
		Me.vsPrice = New System.Windows.Forms.VScrollBar
		Me.vsNewQty = New System.Windows.Forms.VScrollBar
		Me.SuspendLayout()
		'
		'txtOQty
		'
		Me.txtOQty.AcceptsReturn = True
		Me.txtOQty.AutoSize = False
		Me.txtOQty.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
		Me.txtOQty.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtOQty.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtOQty.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOQty.Location = New System.Drawing.Point(144, 112)
		Me.txtOQty.MaxLength = 0
		Me.txtOQty.Name = "txtOQty"
		Me.txtOQty.ReadOnly = True
		Me.txtOQty.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtOQty.Size = New System.Drawing.Size(113, 25)
		Me.txtOQty.TabIndex = 27
		Me.txtOQty.Text = ""
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(280, 208)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(105, 25)
		Me.cmdExit.TabIndex = 24
		Me.cmdExit.Text = "X"
		'
		'cmdWdrw
		'
		Me.cmdWdrw.BackColor = System.Drawing.SystemColors.Control
		Me.cmdWdrw.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdWdrw.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdWdrw.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdWdrw.Location = New System.Drawing.Point(280, 168)
		Me.cmdWdrw.Name = "cmdWdrw"
		Me.cmdWdrw.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdWdrw.Size = New System.Drawing.Size(105, 25)
		Me.cmdWdrw.TabIndex = 23
		Me.cmdWdrw.Text = "Withdraw"
		'
		'cmdAmend
		'
		Me.cmdAmend.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAmend.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAmend.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAmend.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAmend.Location = New System.Drawing.Point(280, 128)
		Me.cmdAmend.Name = "cmdAmend"
		Me.cmdAmend.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAmend.Size = New System.Drawing.Size(105, 25)
		Me.cmdAmend.TabIndex = 22
		Me.cmdAmend.Text = "Amend"
		'
		'txtOdrNo
		'
		Me.txtOdrNo.AcceptsReturn = True
		Me.txtOdrNo.AutoSize = False
		Me.txtOdrNo.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
		Me.txtOdrNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtOdrNo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtOdrNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOdrNo.Location = New System.Drawing.Point(144, 208)
		Me.txtOdrNo.MaxLength = 0
		Me.txtOdrNo.Name = "txtOdrNo"
		Me.txtOdrNo.ReadOnly = True
		Me.txtOdrNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtOdrNo.Size = New System.Drawing.Size(113, 25)
		Me.txtOdrNo.TabIndex = 29
		Me.txtOdrNo.Text = ""
		'
		'txtAcct
		'
		Me.txtAcct.AcceptsReturn = True
		Me.txtAcct.AutoSize = False
		Me.txtAcct.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
		Me.txtAcct.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAcct.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAcct.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAcct.Location = New System.Drawing.Point(144, 176)
		Me.txtAcct.MaxLength = 0
		Me.txtAcct.Name = "txtAcct"
		Me.txtAcct.ReadOnly = True
		Me.txtAcct.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAcct.Size = New System.Drawing.Size(113, 25)
		Me.txtAcct.TabIndex = 28
		Me.txtAcct.Text = ""
		'
		'txtQty
		'
		Me.txtQty.AcceptsReturn = True
		Me.txtQty.AutoSize = False
		Me.txtQty.BackColor = System.Drawing.SystemColors.Window
		Me.txtQty.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtQty.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtQty.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtQty.Location = New System.Drawing.Point(144, 144)
		Me.txtQty.MaxLength = 0
		Me.txtQty.Name = "txtQty"
		Me.txtQty.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtQty.Size = New System.Drawing.Size(97, 25)
		Me.txtQty.TabIndex = 21
		Me.txtQty.Text = ""
		'
		'txtSide
		'
		Me.txtSide.AcceptsReturn = True
		Me.txtSide.AutoSize = False
		Me.txtSide.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
		Me.txtSide.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSide.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSide.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSide.Location = New System.Drawing.Point(144, 80)
		Me.txtSide.MaxLength = 0
		Me.txtSide.Name = "txtSide"
		Me.txtSide.ReadOnly = True
		Me.txtSide.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSide.Size = New System.Drawing.Size(113, 25)
		Me.txtSide.TabIndex = 26
		Me.txtSide.Text = ""
		'
		'txtPrice
		'
		Me.txtPrice.AcceptsReturn = True
		Me.txtPrice.AutoSize = False
		Me.txtPrice.BackColor = System.Drawing.SystemColors.Window
		Me.txtPrice.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPrice.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPrice.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPrice.Location = New System.Drawing.Point(144, 48)
		Me.txtPrice.MaxLength = 0
		Me.txtPrice.Name = "txtPrice"
		Me.txtPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPrice.Size = New System.Drawing.Size(97, 25)
		Me.txtPrice.TabIndex = 20
		Me.txtPrice.Text = ""
		'
		'txtContract
		'
		Me.txtContract.AcceptsReturn = True
		Me.txtContract.AutoSize = False
		Me.txtContract.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
		Me.txtContract.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtContract.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtContract.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtContract.Location = New System.Drawing.Point(144, 16)
		Me.txtContract.MaxLength = 0
		Me.txtContract.Name = "txtContract"
		Me.txtContract.ReadOnly = True
		Me.txtContract.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtContract.Size = New System.Drawing.Size(113, 25)
		Me.txtContract.TabIndex = 25
		Me.txtContract.Text = ""
		'
		'lblOpenClose
		'
		Me.lblOpenClose.BackColor = System.Drawing.Color.Transparent
		Me.lblOpenClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOpenClose.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOpenClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOpenClose.Location = New System.Drawing.Point(288, 16)
		Me.lblOpenClose.Name = "lblOpenClose"
		Me.lblOpenClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOpenClose.Size = New System.Drawing.Size(85, 25)
		Me.lblOpenClose.TabIndex = 39
		Me.lblOpenClose.Text = "#"
		Me.lblOpenClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblOQty
		'
		Me.lblOQty.BackColor = System.Drawing.Color.Transparent
		Me.lblOQty.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOQty.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOQty.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOQty.Location = New System.Drawing.Point(16, 112)
		Me.lblOQty.Name = "lblOQty"
		Me.lblOQty.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOQty.Size = New System.Drawing.Size(100, 21)
		Me.lblOQty.TabIndex = 36
		Me.lblOQty.Text = "Original Quantity"
		'
		'lblOdrNum
		'
		Me.lblOdrNum.BackColor = System.Drawing.Color.Transparent
		Me.lblOdrNum.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOdrNum.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOdrNum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOdrNum.Location = New System.Drawing.Point(16, 216)
		Me.lblOdrNum.Name = "lblOdrNum"
		Me.lblOdrNum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOdrNum.Size = New System.Drawing.Size(100, 21)
		Me.lblOdrNum.TabIndex = 35
		Me.lblOdrNum.Text = "Order Number"
		'
		'lblAcct
		'
		Me.lblAcct.BackColor = System.Drawing.Color.Transparent
		Me.lblAcct.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAcct.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAcct.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAcct.Location = New System.Drawing.Point(16, 176)
		Me.lblAcct.Name = "lblAcct"
		Me.lblAcct.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAcct.Size = New System.Drawing.Size(100, 21)
		Me.lblAcct.TabIndex = 34
		Me.lblAcct.Text = "Account"
		'
		'lblNQty
		'
		Me.lblNQty.BackColor = System.Drawing.Color.Transparent
		Me.lblNQty.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNQty.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNQty.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNQty.Location = New System.Drawing.Point(16, 152)
		Me.lblNQty.Name = "lblNQty"
		Me.lblNQty.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNQty.Size = New System.Drawing.Size(123, 21)
		Me.lblNQty.TabIndex = 33
		Me.lblNQty.Text = "New Quantity"
		'
		'lblBS
		'
		Me.lblBS.BackColor = System.Drawing.Color.Transparent
		Me.lblBS.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBS.Location = New System.Drawing.Point(16, 88)
		Me.lblBS.Name = "lblBS"
		Me.lblBS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBS.Size = New System.Drawing.Size(100, 21)
		Me.lblBS.TabIndex = 32
		Me.lblBS.Text = "Buy / Sell"
		'
		'lblPrice
		'
		Me.lblPrice.BackColor = System.Drawing.Color.Transparent
		Me.lblPrice.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPrice.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPrice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPrice.Location = New System.Drawing.Point(16, 48)
		Me.lblPrice.Name = "lblPrice"
		Me.lblPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPrice.Size = New System.Drawing.Size(100, 21)
		Me.lblPrice.TabIndex = 31
		Me.lblPrice.Text = "Price"
		'
		'lblCont
		'
		Me.lblCont.BackColor = System.Drawing.Color.Transparent
		Me.lblCont.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCont.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCont.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCont.Location = New System.Drawing.Point(16, 24)
		Me.lblCont.Name = "lblCont"
		Me.lblCont.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCont.Size = New System.Drawing.Size(100, 21)
		Me.lblCont.TabIndex = 30
		Me.lblCont.Text = "Contract"
		'
		'vsPrice
		'
		Me.vsPrice.Location = New System.Drawing.Point(240, 48)
		Me.vsPrice.Name = "vsPrice"
		Me.vsPrice.Size = New System.Drawing.Size(17, 24)
		Me.vsPrice.TabIndex = 40
		'
		'vsNewQty
		'
		Me.vsNewQty.Location = New System.Drawing.Point(240, 144)
		Me.vsNewQty.Name = "vsNewQty"
		Me.vsNewQty.Size = New System.Drawing.Size(17, 24)
		Me.vsNewQty.TabIndex = 41
		'
		'frmCOrder
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(408, 254)
		Me.Controls.Add(Me.vsNewQty)
		Me.Controls.Add(Me.vsPrice)
		Me.Controls.Add(Me.txtOQty)
		Me.Controls.Add(Me.txtOdrNo)
		Me.Controls.Add(Me.txtAcct)
		Me.Controls.Add(Me.txtQty)
		Me.Controls.Add(Me.txtSide)
		Me.Controls.Add(Me.txtPrice)
		Me.Controls.Add(Me.txtContract)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.cmdWdrw)
		Me.Controls.Add(Me.cmdAmend)
		Me.Controls.Add(Me.lblOpenClose)
		Me.Controls.Add(Me.lblOQty)
		Me.Controls.Add(Me.lblOdrNum)
		Me.Controls.Add(Me.lblAcct)
		Me.Controls.Add(Me.lblNQty)
		Me.Controls.Add(Me.lblBS)
		Me.Controls.Add(Me.lblPrice)
		Me.Controls.Add(Me.lblCont)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCOrder"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Cancel Order"
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents vsPrice As System.Windows.Forms.VScrollBar
    Friend WithEvents vsNewQty As System.Windows.Forms.VScrollBar
#End Region
End Class

Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Imports stdole
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Me.lblSetPop.Size = New System.Drawing.Size(133, 17)
        Me.lblSetPop.TabIndex = 113
        Me.lblSetPop.Text = "Pop Up for Done Order"
        '
        'lblSetSound
        '
        Me.lblSetSound.BackColor = System.Drawing.Color.Transparent
        Me.lblSetSound.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSetSound.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetSound.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSetSound.Location = New System.Drawing.Point(16, 104)
        Me.lblSetSound.Name = "lblSetSound"
        Me.lblSetSound.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSetSound.Size = New System.Drawing.Size(133, 17)
        Me.lblSetSound.TabIndex = 112
        Me.lblSetSound.Text = "Sound for Done Order"
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(216, 152)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(17, 17)
        Me.Label51.TabIndex = 111
        Me.Label51.Text = ">"
        '
        '_sstMisc_TabPage4
        '
        Me._sstMisc_TabPage4.Controls.Add(Me.txtAgreement)
        Me._sstMisc_TabPage4.Controls.Add(Me.txtBCMsg)
        Me._sstMisc_TabPage4.Controls.Add(Me.lblMsgAgree)
        Me._sstMisc_TabPage4.Controls.Add(Me.lblMsgMsg)
        Me._sstMisc_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._sstMisc_TabPage4.Name = "_sstMisc_TabPage4"
        Me._sstMisc_TabPage4.Size = New System.Drawing.Size(642, 510)
        Me._sstMisc_TabPage4.TabIndex = 4
        Me._sstMisc_TabPage4.Text = "Message"
        Me._sstMisc_TabPage4.Visible = False
        '
        'txtAgreement
        '
        Me.txtAgreement.AcceptsReturn = True
        Me.txtAgreement.AutoSize = False
        Me.txtAgreement.BackColor = System.Drawing.SystemColors.Window
        Me.txtAgreement.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAgreement.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgreement.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAgreement.Location = New System.Drawing.Point(8, 268)
        Me.txtAgreement.MaxLength = 0
        Me.txtAgreement.Multiline = True
        Me.txtAgreement.Name = "txtAgreement"
        Me.txtAgreement.ReadOnly = True
        Me.txtAgreement.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAgreement.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAgreement.Size = New System.Drawing.Size(617, 208)
        Me.txtAgreement.TabIndex = 76
        Me.txtAgreement.TabStop = False
        Me.txtAgreement.Text = ""
        '
        'txtBCMsg
        '
        Me.txtBCMsg.AcceptsReturn = True
        Me.txtBCMsg.AutoSize = False
        Me.txtBCMsg.BackColor = System.Drawing.SystemColors.Window
        Me.txtBCMsg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBCMsg.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBCMsg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBCMsg.Location = New System.Drawing.Point(8, 32)
        Me.txtBCMsg.MaxLength = 0
        Me.txtBCMsg.Multiline = True
        Me.txtBCMsg.Name = "txtBCMsg"
        Me.txtBCMsg.ReadOnly = True
        Me.txtBCMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBCMsg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBCMsg.Size = New System.Drawing.Size(617, 188)
        Me.txtBCMsg.TabIndex = 75
        Me.txtBCMsg.TabStop = False
        Me.txtBCMsg.Text = ""
        '
        'lblMsgAgree
        '
        Me.lblMsgAgree.BackColor = System.Drawing.Color.Transparent
        Me.lblMsgAgree.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMsgAgree.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsgAgree.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMsgAgree.Location = New System.Drawing.Point(12, 244)
        Me.lblMsgAgree.Name = "lblMsgAgree"
        Me.lblMsgAgree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMsgAgree.Size = New System.Drawing.Size(81, 17)
        Me.lblMsgAgree.TabIndex = 117
        Me.lblMsgAgree.Text = "Agreement"
        '
        'lblMsgMsg
        '
        Me.lblMsgMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblMsgMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMsgMsg.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsgMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMsgMsg.Location = New System.Drawing.Point(12, 16)
        Me.lblMsgMsg.Name = "lblMsgMsg"
        Me.lblMsgMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMsgMsg.Size = New System.Drawing.Size(189, 17)
        Me.lblMsgMsg.TabIndex = 116
        Me.lblMsgMsg.Text = "Message from Service Provider"
        '
        'lblFullChart
        '
        Me.lblFullChart.ForeColor = System.Drawing.Color.Black
        Me.lblFullChart.Location = New System.Drawing.Point(536, 178)
        Me.lblFullChart.Name = "lblFullChart"
        Me.lblFullChart.Size = New System.Drawing.Size(96, 16)
        Me.lblFullChart.TabIndex = 3
        Me.lblFullChart.Text = "Full Screen Chart"
        Me.lblFullChart.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.lblFullChart.Visible = False
        '
        'cmdFullChart
        '
        Me.cmdFullChart.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdFullChart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFullChart.Location = New System.Drawing.Point(632, 176)
        Me.cmdFullChart.Name = "cmdFullChart"
        Me.cmdFullChart.Size = New System.Drawing.Size(18, 18)
        Me.cmdFullChart.TabIndex = 2
        Me.cmdFullChart.Text = "+"
        Me.cmdFullChart.Visible = False
        '
        'sstOrder
        '
        Me.sstOrder.Controls.Add(Me._sstOrder_TabPage0)
        Me.sstOrder.Controls.Add(Me._sstOrder_TabPage1)
        Me.sstOrder.Controls.Add(Me._sstOrder_TabPage2)
        Me.sstOrder.Controls.Add(Me._sstOrder_TabPage3)
        Me.sstOrder.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sstOrder.ItemSize = New System.Drawing.Size(42, 18)
        Me.sstOrder.Location = New System.Drawing.Point(654, 236)
        Me.sstOrder.Name = "sstOrder"
        Me.sstOrder.SelectedIndex = 0
        Me.sstOrder.Size = New System.Drawing.Size(359, 222)
        Me.sstOrder.TabIndex = 78
        '
        '_sstOrder_TabPage0
        '
        Me._sstOrder_TabPage0.Controls.Add(Me.fgOO)
        Me._sstOrder_TabPage0.Controls.Add(Me.cmdOOCancel)
        Me._sstOrder_TabPage0.Controls.Add(Me.cmdRecover1)
        Me._sstOrder_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._sstOrder_TabPage0.Name = "_sstOrder_TabPage0"
        Me._sstOrder_TabPage0.Size = New System.Drawing.Size(351, 206)
        Me._sstOrder_TabPage0.TabIndex = 0
        Me._sstOrder_TabPage0.Text = "Outstanding"
        Me._sstOrder_TabPage0.Visible = False
        '
        'fgOO
        '
        Me.fgOO.AllowEditing = False
        Me.fgOO.ColumnInfo = "11,0,0,0,0,85,Columns:0{Width:85;Style:""TextAlign:LeftCenter;"";}	1{Width:46;Style:""T" & _
        "extAlign:LeftCenter;"";}	2{Width:35;Style:""TextAlign:LeftCenter;"";}	3{Width:35;Style:""Te" & _
        "xtAlign:LeftCenter;"";}	4{Width:35;Style:""TextAlign:LeftCenter;"";}	5{Width:65;Style:""Tex" & _
        "tAlign:LeftCenter;"";}	6{Width:80;Style:""TextAlign:LeftCenter;"";}	7{Width:55;Style:""TextAl" & _
        "ign:LeftCenter;"";}	8{Width:80;Style:""TextAlign:LeftCenter;"";}	9{Width:120;Style:""TextA" & _
        "lign:LeftCenter;"";}	10{Width:50;Style:""TextAlign:LeftCenter;"";}	"
        Me.fgOO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgOO.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.fgOO.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgOO.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.fgOO.Location = New System.Drawing.Point(0, 0)
        Me.fgOO.Name = "fgOO"
        Me.fgOO.Rows.Count = 1
        Me.fgOO.Rows.DefaultSize = 17
        Me.fgOO.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgOO.ShowSort = False
        Me.fgOO.Size = New System.Drawing.Size(351, 206)
        Me.fgOO.StyleInfo = "Normal{Font:Arial, 8pt;BackColor:Window;}	Alternate{}	Fixed{BackColor:Control;ForeC" & _
        "olor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}	Hi" & _
        "ghlight{BackColor:49, 106, 197;ForeColor:White;}	Focus{}	Editor{}	Search{BackColor:" & _
        "Highlight;ForeColor:HighlightText;}	Frozen{BackColor:Beige;}	NewRow{}	EmptyArea" & _
        "{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}	SelectedColumnHeader{}	Sele" & _
        "ctedRowHeader{}	GrandTotal{BackColor:Black;ForeColor:White;}	Subtotal0{BackColor:Control" & _
        "DarkDark;ForeColor:White;}	Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}	Subtota" & _
        "l2{BackColor:ControlDarkDark;ForeColor:White;}	Subtotal3{BackColor:ControlDarkDark;Fore" & _
        "Color:White;}	Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}	Subtotal5{BackColor:Con" & _
        "trolDarkDark;ForeColor:White;}	Bid{BackColor:255, 192, 192;ForeColor:Black;}	Ask{BackC" & _
        "olor:255, 255, 192;ForeColor:Black;}	"
        Me.fgOO.TabIndex = 179
        '
        'cmdOOCancel
        '
        Me.cmdOOCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOOCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOOCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOOCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOOCancel.Location = New System.Drawing.Point(304, 0)
        Me.cmdOOCancel.Name = "cmdOOCancel"
        Me.cmdOOCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOOCancel.Size = New System.Drawing.Size(69, 17)
        Me.cmdOOCancel.TabIndex = 79
        Me.cmdOOCancel.Text = "CANCEL"
        '
        'cmdRecover1
        '
        Me.cmdRecover1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRecover1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRecover1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRecover1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRecover1.Location = New System.Drawing.Point(227, 0)
        Me.cmdRecover1.Name = "cmdRecover1"
        Me.cmdRecover1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRecover1.Size = New System.Drawing.Size(80, 17)
        Me.cmdRecover1.TabIndex = 178
        Me.cmdRecover1.Text = "RECOVER"
        Me.cmdRecover1.Visible = False
        '
        '_sstOrder_TabPage1
        '
        Me._sstOrder_TabPage1.Controls.Add(Me.fgOP)
        Me._sstOrder_TabPage1.Controls.Add(Me.cmdOPCancel)
        Me._sstOrder_TabPage1.Controls.Add(Me.cmdRecover2)
        Me._sstOrder_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._sstOrder_TabPage1.Name = "_sstOrder_TabPage1"
        Me._sstOrder_TabPage1.Size = New System.Drawing.Size(351, 206)
        Me._sstOrder_TabPage1.TabIndex = 1
        Me._sstOrder_TabPage1.Text = "Pending"
        Me._sstOrder_TabPage1.Visible = False
        '
        'fgOP
        '
        Me.fgOP.AllowEditing = False
        Me.fgOP.ColumnInfo = "11,0,0,0,0,85,Columns:0{Width:85;Style:""TextAlign:LeftCenter;"";}	1{Width:46;Style:""T" & _
        "extAlign:LeftCenter;"";}	2{Width:35;Style:""TextAlign:LeftCenter;"";}	3{Width:35;Style:""Te" & _
        "xtAlign:LeftCenter;"";}	4{Width:35;Style:""TextAlign:LeftCenter;"";}	5{Width:65;Style:""Tex" & _
        "tAlign:LeftCenter;"";}	6{Width:80;Style:""TextAlign:LeftCenter;"";}	7{Width:55;Style:""TextAl" & _
        "ign:LeftCenter;"";}	8{Width:80;Style:""TextAlign:LeftCenter;"";}	9{Width:120;Style:""TextA" & _
        "lign:LeftCenter;"";}	10{Width:50;Style:""TextAlign:LeftCenter;"";}	"
        Me.fgOP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgOP.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.fgOP.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgOP.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.fgOP.Location = New System.Drawing.Point(0, 0)
        Me.fgOP.Name = "fgOP"
        Me.fgOP.Rows.Count = 1
        Me.fgOP.Rows.DefaultSize = 17
        Me.fgOP.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgOP.ShowSort = False
        Me.fgOP.Size = New System.Drawing.Size(351, 206)
        Me.fgOP.StyleInfo = "Normal{Font:Arial, 8pt;}	Alternate{}	Fixed{BackColor:Control;ForeColor:ControlT" & _
        "ext;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}	Highlight{Back" & _
        "Color:49, 106, 197;ForeColor:White;}	Focus{}	Editor{}	Search{BackColor:Highlight;" & _
        "ForeColor:HighlightText;}	Frozen{BackColor:Beige;}	NewRow{}	EmptyArea{BackColor:AppW" & _
        "orkspace;Border:Flat,1,ControlDarkDark,Both;}	SelectedColumnHeader{}	SelectedRowHea" & _
        "der{}	GrandTotal{BackColor:Black;ForeColor:White;}	Subtotal0{BackColor:ControlDarkDark;F" & _
        "oreColor:White;}	Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}	Subtotal2{BackCo" & _
        "lor:ControlDarkDark;ForeColor:White;}	Subtotal3{BackColor:ControlDarkDark;ForeColor:Wh" & _
        "ite;}	Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}	Subtotal5{BackColor:Control" & _
        "DarkDark;ForeColor:White;}	Bid{BackColor:255, 192, 192;ForeColor:Black;}	Ask{BackCol" & _
        "or:255, 255, 192;ForeColor:Black;}	"
        Me.fgOP.TabIndex = 178
        '
        'cmdOPCancel
        '
        Me.cmdOPCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOPCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOPCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOPCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOPCancel.Location = New System.Drawing.Point(304, 0)
        Me.cmdOPCancel.Name = "cmdOPCancel"
        Me.cmdOPCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOPCancel.Size = New System.Drawing.Size(69, 17)
        Me.cmdOPCancel.TabIndex = 81
        Me.cmdOPCancel.Text = "CANCEL"
        '
        'cmdRecover2
        '
        Me.cmdRecover2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRecover2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRecover2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRecover2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRecover2.Location = New System.Drawing.Point(227, 0)
        Me.cmdRecover2.Name = "cmdRecover2"
        Me.cmdRecover2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRecover2.Size = New System.Drawing.Size(80, 17)
        Me.cmdRecover2.TabIndex = 177
        Me.cmdRecover2.Text = "RECOVER"
        Me.cmdRecover2.Visible = False
        '
        '_sstOrder_TabPage2
        '
        Me._sstOrder_TabPage2.Controls.Add(Me.fgONMA)
        Me._sstOrder_TabPage2.Controls.Add(Me.cmdONMAShow)
        Me._sstOrder_TabPage2.Controls.Add(Me.cmdRecover3)
        Me._sstOrder_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._sstOrder_TabPage2.Name = "_sstOrder_TabPage2"
        Me._sstOrder_TabPage2.Size = New System.Drawing.Size(351, 206)
        Me._sstOrder_TabPage2.TabIndex = 2
        Me._sstOrder_TabPage2.Text = "Need My Approval"
        '
        'fgONMA
        '
        Me.fgONMA.AllowEditing = False
        Me.fgONMA.ColumnInfo = "11,0,0,0,0,85,Columns:0{Width:85;Style:""TextAlign:LeftCenter;"";}	1{Width:46;Style:""T" & _
        "extAlign:LeftCenter;"";}	2{Width:35;Style:""TextAlign:LeftCenter;"";}	3{Width:35;Style:""Te" & _
        "xtAlign:LeftCenter;"";}	4{Width:35;Style:""TextAlign:LeftCenter;"";}	5{Width:65;Style:""Tex" & _
        "tAlign:LeftCenter;"";}	6{Width:80;Style:""TextAlign:LeftCenter;"";}	7{Width:55;Style:""TextAl" & _
        "ign:LeftCenter;"";}	8{Width:80;Style:""TextAlign:LeftCenter;"";}	9{Width:120;Style:""TextA" & _
        "lign:LeftCenter;"";}	10{Width:50;Style:""TextAlign:LeftCenter;"";}	"
        Me.fgONMA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgONMA.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.fgONMA.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgONMA.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.fgONMA.Location = New System.Drawing.Point(0, 0)
        Me.fgONMA.Name = "fgONMA"
        Me.fgONMA.Rows.Count = 1
        Me.fgONMA.Rows.DefaultSize = 17
        Me.fgONMA.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgONMA.ShowSort = False
        Me.fgONMA.Size = New System.Drawing.Size(351, 206)
        Me.fgONMA.StyleInfo = "Normal{Font:Arial, 8pt;}	Alternate{}	Fixed{BackColor:Control;ForeColor:ControlT" & _
        "ext;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}	Highlight{Back" & _
        "Color:49, 106, 197;ForeColor:White;}	Focus{}	Editor{}	Search{BackColor:Highlight;" & _
        "ForeColor:HighlightText;}	Frozen{BackColor:Beige;}	NewRow{}	EmptyArea{BackColor:AppW" & _
        "orkspace;Border:Flat,1,ControlDarkDark,Both;}	SelectedColumnHeader{}	SelectedRowHea" & _
        "der{}	GrandTotal{BackColor:Black;ForeColor:White;}	Subtotal0{BackColor:ControlDarkDark;F" & _
        "oreColor:White;}	Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}	Subtotal2{BackCo" & _
        "lor:ControlDarkDark;ForeColor:White;}	Subtotal3{BackColor:ControlDarkDark;ForeColor:Wh" & _
        "ite;}	Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}	Subtotal5{BackColor:Control" & _
        "DarkDark;ForeColor:White;}	Bid{BackColor:255, 192, 192;ForeColor:Black;}	Ask{BackCol" & _
        "or:255, 255, 192;ForeColor:Black;}	"
        Me.fgONMA.TabIndex = 180
        '
        'cmdONMAShow
        '
        Me.cmdONMAShow.BackColor = System.Drawing.SystemColors.Control
        Me.cmdONMAShow.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdONMAShow.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdONMAShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdONMAShow.Location = New System.Drawing.Point(320, 0)
        Me.cmdONMAShow.Name = "cmdONMAShow"
        Me.cmdONMAShow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdONMAShow.Size = New System.Drawing.Size(54, 17)
        Me.cmdONMAShow.TabIndex = 83
        Me.cmdONMAShow.Text = "SHOW"
        '
        'cmdRecover3
        '
        Me.cmdRecover3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRecover3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRecover3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRecover3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRecover3.Location = New System.Drawing.Point(232, 0)
        Me.cmdRecover3.Name = "cmdRecover3"
        Me.cmdRecover3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRecover3.Size = New System.Drawing.Size(80, 17)
        Me.cmdRecover3.TabIndex = 179
        Me.cmdRecover3.Text = "RECOVER"
        '
        '_sstOrder_TabPage3
        '
        Me._sstOrder_TabPage3.Controls.Add(Me.fgPOEMSAmdOrd)
        Me._sstOrder_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._sstOrder_TabPage3.Name = "_sstOrder_TabPage3"
        Me._sstOrder_TabPage3.Size = New System.Drawing.Size(351, 230)
        Me._sstOrder_TabPage3.TabIndex = 3
        Me._sstOrder_TabPage3.Text = "Poems Amend Order"
        '
        'fgPOEMSAmdOrd
        '
        Me.fgPOEMSAmdOrd.AllowEditing = False
        Me.fgPOEMSAmdOrd.ColumnInfo = "11,0,0,0,0,85,Columns:0{Width:60;Style:""TextAlign:LeftCenter;"";}	1{Width:60;Style" & _
        ":""TextAlign:LeftCenter;"";}	2{Width:100;Style:""TextAlign:LeftCenter;"";}	3{Width:60;Sty" & _
        "le:""TextAlign:LeftCenter;"";}	4{Width:35;Style:""TextAlign:LeftCenter;"";}	5{Width:35;S" & _
        "tyle:""TextAlign:LeftCenter;"";}	6{Width:35;Style:""TextAlign:LeftCenter;"";}	7{Width:60;St" & _
        "yle:""TextAlign:LeftCenter;"";}	8{Width:60;Style:""TextAlign:LeftCenter;"";}	9{Width:60;Styl" & _
        "e:""TextAlign:LeftCenter;"";}	10{Width:150;Style:""TextAlign:LeftCenter;"";}	"
        Me.fgPOEMSAmdOrd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgPOEMSAmdOrd.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.fgPOEMSAmdOrd.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgPOEMSAmdOrd.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.fgPOEMSAmdOrd.Location = New System.Drawing.Point(0, 0)
        Me.fgPOEMSAmdOrd.Name = "fgPOEMSAmdOrd"
        Me.fgPOEMSAmdOrd.Rows.Count = 1
        Me.fgPOEMSAmdOrd.Rows.DefaultSize = 17
        Me.fgPOEMSAmdOrd.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgPOEMSAmdOrd.ShowSort = False
        Me.fgPOEMSAmdOrd.Size = New System.Drawing.Size(351, 230)
        Me.fgPOEMSAmdOrd.StyleInfo = "Normal{Font:Arial, 8pt;BackColor:Window;}	Alternate{}	Fixed{BackColor:Control;ForeC" & _
        "olor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}	Hi" & _
        "ghlight{BackColor:49, 106, 197;ForeColor:White;}	Focus{}	Editor{}	Search{BackColor:" & _
        "Highlight;ForeColor:HighlightText;}	Frozen{BackColor:Beige;}	NewRow{}	EmptyArea" & _
        "{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}	SelectedColumnHeader{}	Sele" & _
        "ctedRowHeader{}	GrandTotal{BackColor:Black;ForeColor:White;}	Subtotal0{BackColor:Control" & _
        "DarkDark;ForeColor:White;}	Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}	Subtota" & _
        "l2{BackColor:ControlDarkDark;ForeColor:White;}	Subtotal3{BackColor:ControlDarkDark;Fore" & _
        "Color:White;}	Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}	Subtotal5{BackColor:Con" & _
        "trolDarkDark;ForeColor:White;}	Bid{BackColor:255, 192, 192;ForeColor:Black;}	Ask{BackC" & _
        "olor:255, 255, 192;ForeColor:Black;}	"
        Me.fgPOEMSAmdOrd.TabIndex = 180
        '
        'sstDone
        '
        Me.sstDone.Controls.Add(Me._sstDone_TabPage0)
        Me.sstDone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sstDone.ItemSize = New System.Drawing.Size(42, 18)
        Me.sstDone.Location = New System.Drawing.Point(654, 466)
        Me.sstDone.Name = "sstDone"
        Me.sstDone.SelectedIndex = 0
        Me.sstDone.Size = New System.Drawing.Size(359, 246)
        Me.sstDone.TabIndex = 85
        '
        '_sstDone_TabPage0
        '
        Me._sstDone_TabPage0.Controls.Add(Me.fgODone)
        Me._sstDone_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._sstDone_TabPage0.Name = "_sstDone_TabPage0"
        Me._sstDone_TabPage0.Size = New System.Drawing.Size(351, 230)
        Me._sstDone_TabPage0.TabIndex = 0
        Me._sstDone_TabPage0.Text = "Done"
        '
        'fgODone
        '
        Me.fgODone.AllowEditing = False
        Me.fgODone.ColumnInfo = "17,0,0,0,0,85,Columns:0{Width:85;Style:""TextAlign:LeftCenter;"";}	1{Width:50;Style:""T" & _
        "extAlign:LeftCenter;"";}	2{Width:50;Style:""TextAlign:LeftCenter;"";}	3{Width:35;Style:""Te" & _
        "xtAlign:LeftCenter;"";}	4{Width:35;Style:""TextAlign:LeftCenter;"";}	5{Width:35;Style:""Tex" & _
        "tAlign:LeftCenter;"";}	6{Width:65;Style:""TextAlign:LeftCenter;"";}	7{Width:80;}	8{Width:65" & _
        ";Style:""TextAlign:LeftCenter;"";}	9{Width:55;Style:""TextAlign:LeftCenter;"";}	10{Width:8" & _
        "0;Style:""TextAlign:LeftCenter;"";}	11{Width:80;Style:""TextAlign:LeftCenter;"";}	12{Width" & _
        ":120;Style:""TextAlign:LeftCenter;"";}	13{Width:120;Style:""TextAlign:LeftCenter;"";}	14{W" & _
        "idth:50;Style:""TextAlign:LeftCenter;"";}	15{Width:50;Style:""TextAlign:LeftCenter;"";}	16{" & _
        "Width:200;Style:""TextAlign:LeftCenter;"";}	"
        Me.fgODone.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fgODone.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.fgODone.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgODone.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.fgODone.Location = New System.Drawing.Point(0, 0)
        Me.fgODone.Name = "fgODone"
        Me.fgODone.Rows.Count = 1
        Me.fgODone.Rows.DefaultSize = 17
        Me.fgODone.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgODone.ShowSort = False
        Me.fgODone.Size = New System.Drawing.Size(351, 230)
        Me.fgODone.StyleInfo = "Normal{Font:Arial, 8pt;}	Alternate{}	Fixed{BackColor:Control;ForeColor:ControlT" & _
        "ext;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}	Highlight{Back" & _
        "Color:49, 106, 197;ForeColor:White;}	Focus{}	Editor{}	Search{BackColor:Highlight;" & _
        "ForeColor:HighlightText;}	Frozen{BackColor:Beige;}	NewRow{}	EmptyArea{BackColor:AppW" & _
        "orkspace;Border:Flat,1,ControlDarkDark,Both;}	SelectedColumnHeader{}	SelectedRowHea" & _
        "der{}	GrandTotal{BackColor:Black;ForeColor:White;}	Subtotal0{BackColor:ControlDarkDark;F" & _
        "oreColor:White;}	Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}	Subtotal2{BackCo" & _
        "lor:ControlDarkDark;ForeColor:White;}	Subtotal3{BackColor:ControlDarkDark;ForeColor:Wh" & _
        "ite;}	Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}	Subtotal5{BackColor:Control" & _
        "DarkDark;ForeColor:White;}	Bid{BackColor:255, 192, 192;ForeColor:Black;}	Ask{BackCol" & _
        "or:255, 255, 192;ForeColor:Black;}	Reduced{BackColor:224, 224, 224;ForeColor:Black;}" & _
        "	Rejected{BackColor:Gray;ForeColor:Black;}	"
        Me.fgODone.TabIndex = 100
        '
        'lblDnCnt
        '
        Me.lblDnCnt.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.lblDnCnt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDnCnt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDnCnt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDnCnt.Location = New System.Drawing.Point(704, 466)
        Me.lblDnCnt.Name = "lblDnCnt"
        Me.lblDnCnt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDnCnt.Size = New System.Drawing.Size(56, 17)
        Me.lblDnCnt.TabIndex = 98
        Me.lblDnCnt.Text = "Count"
        Me.lblDnCnt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDnCount
        '
        Me.lblDnCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.lblDnCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDnCount.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDnCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDnCount.Location = New System.Drawing.Point(752, 466)
        Me.lblDnCount.Name = "lblDnCount"
        Me.lblDnCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDnCount.Size = New System.Drawing.Size(56, 17)
        Me.lblDnCount.TabIndex = 99
        Me.lblDnCount.Text = "-"
        Me.lblDnCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkfgODnOnly
        '
        Me.chkfgODnOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.chkfgODnOnly.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkfgODnOnly.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkfgODnOnly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfgODnOnly.Location = New System.Drawing.Point(886, 466)
        Me.chkfgODnOnly.Name = "chkfgODnOnly"
        Me.chkfgODnOnly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkfgODnOnly.Size = New System.Drawing.Size(80, 17)
        Me.chkfgODnOnly.TabIndex = 104
        Me.chkfgODnOnly.Text = "Done Only"
        '
        'chkMyOdrOnly
        '
        Me.chkMyOdrOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.chkMyOdrOnly.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMyOdrOnly.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMyOdrOnly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMyOdrOnly.Location = New System.Drawing.Point(810, 466)
        Me.chkMyOdrOnly.Name = "chkMyOdrOnly"
        Me.chkMyOdrOnly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMyOdrOnly.Size = New System.Drawing.Size(77, 17)
        Me.chkMyOdrOnly.TabIndex = 103
        Me.chkMyOdrOnly.Text = "My Orders"
        '
        'cmdPrintDone
        '
        Me.cmdPrintDone.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrintDone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrintDone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintDone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrintDone.Location = New System.Drawing.Point(968, 466)
        Me.cmdPrintDone.Name = "cmdPrintDone"
        Me.cmdPrintDone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrintDone.Size = New System.Drawing.Size(41, 20)
        Me.cmdPrintDone.TabIndex = 105
        Me.cmdPrintDone.Text = "Print"
        '
        'sstEO
        '
        Me.sstEO.Controls.Add(Me._sstEO_TabPage0)
        Me.sstEO.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sstEO.ItemSize = New System.Drawing.Size(42, 18)
        Me.sstEO.Location = New System.Drawing.Point(654, 2)
        Me.sstEO.Name = "sstEO"
        Me.sstEO.SelectedIndex = 0
        Me.sstEO.Size = New System.Drawing.Size(359, 218)
        Me.sstEO.TabIndex = 86
        '
        '_sstEO_TabPage0
        '
        Me._sstEO_TabPage0.Controls.Add(Me.chkCvPut)
        Me._sstEO_TabPage0.Controls.Add(Me.dtpEffDate)
        Me._sstEO_TabPage0.Controls.Add(Me.lblEffDate)
        Me._sstEO_TabPage0.Controls.Add(Me.lblAcctName2)
        Me._sstEO_TabPage0.Controls.Add(Me.lblEO_block)
        Me._sstEO_TabPage0.Controls.Add(Me.chkSave)
        Me._sstEO_TabPage0.Controls.Add(Me.vsEOQty)
        Me._sstEO_TabPage0.Controls.Add(Me.vsudEOPrice)
        Me._sstEO_TabPage0.Controls.Add(Me.lblEOAC)
        Me._sstEO_TabPage0.Controls.Add(Me.lblEOQty)
        Me._sstEO_TabPage0.Controls.Add(Me.lblEOPrice)
        Me._sstEO_TabPage0.Controls.Add(Me.lblEOID)
        Me._sstEO_TabPage0.Controls.Add(Me.fmOC)
        Me._sstEO_TabPage0.Controls.Add(Me.cmdOESell)
        Me._sstEO_TabPage0.Controls.Add(Me.cmdOEBuy)
        Me._sstEO_TabPage0.Controls.Add(Me.txtEOQty)
        Me._sstEO_TabPage0.Controls.Add(Me.txtEOPrice)
        Me._sstEO_TabPage0.Controls.Add(Me.txtEOID)
        Me._sstEO_TabPage0.Controls.Add(Me.cmdEOIDS)
        Me._sstEO_TabPage0.Controls.Add(Me.cmdEOAcctS)
        Me._sstEO_TabPage0.Controls.Add(Me.cboEOAcct)
        Me._sstEO_TabPage0.Controls.Add(Me.cmdEOQtyP)
        Me._sstEO_TabPage0.Controls.Add(Me.cmdEOQtyM)
        Me._sstEO_TabPage0.Controls.Add(Me.cboEOSetQty)
        Me._sstEO_TabPage0.Controls.Add(Me.cmdCvPutHelp)
        Me._sstEO_TabPage0.Controls.Add(Me.chkAdvisory)
        Me._sstEO_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._sstEO_TabPage0.Name = "_sstEO_TabPage0"
        Me._sstEO_TabPage0.Size = New System.Drawing.Size(351, 172)
        Me._sstEO_TabPage0.TabIndex = 0
        Me._sstEO_TabPage0.Text = "Enter Order"
        '
        'dtpEffDate
        '
        Me.dtpEffDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpEffDate.Location = New System.Drawing.Point(106, 114)
        Me.dtpEffDate.Name = "dtpEffDate"
        Me.dtpEffDate.Size = New System.Drawing.Size(106, 20)
        Me.dtpEffDate.TabIndex = 101
        '
        'lblEffDate
        '
        Me.lblEffDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEffDate.Location = New System.Drawing.Point(2, 116)
        Me.lblEffDate.Name = "lblEffDate"
        Me.lblEffDate.Size = New System.Drawing.Size(100, 19)
        Me.lblEffDate.TabIndex = 100
        Me.lblEffDate.Text = "Effective date"
        '
        'lblAcctName2
        '
        Me.lblAcctName2.ForeColor = System.Drawing.Color.Blue
        Me.lblAcctName2.Location = New System.Drawing.Point(192, 40)
        Me.lblAcctName2.Name = "lblAcctName2"
        Me.lblAcctName2.Size = New System.Drawing.Size(152, 8)
        Me.lblAcctName2.TabIndex = 99
        Me.lblAcctName2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEO_block
        '
        Me.lblEO_block.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEO_block.Location = New System.Drawing.Point(80, 148)
        Me.lblEO_block.Name = "lblEO_block"
        Me.lblEO_block.Size = New System.Drawing.Size(144, 32)
        Me.lblEO_block.TabIndex = 98
        Me.lblEO_block.Text = "N / A"
        Me.lblEO_block.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkSave
        '
        Me.chkSave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSave.ForeColor = System.Drawing.Color.Red
        Me.chkSave.Location = New System.Drawing.Point(296, 148)
        Me.chkSave.Name = "chkSave"
        Me.chkSave.Size = New System.Drawing.Size(50, 24)
        Me.chkSave.TabIndex = 97
        Me.chkSave.Text = "Save"
        '
        'vsEOQty
        '
        Me.vsEOQty.Location = New System.Drawing.Point(160, 80)
        Me.vsEOQty.Name = "vsEOQty"
        Me.vsEOQty.Size = New System.Drawing.Size(20, 26)
        Me.vsEOQty.TabIndex = 96
        '
        'vsudEOPrice
        '
        Me.vsudEOPrice.Location = New System.Drawing.Point(160, 42)
        Me.vsudEOPrice.Name = "vsudEOPrice"
        Me.vsudEOPrice.Size = New System.Drawing.Size(20, 26)
        Me.vsudEOPrice.TabIndex = 95
        '
        'lblEOAC
        '
        Me.lblEOAC.BackColor = System.Drawing.Color.Transparent
        Me.lblEOAC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEOAC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEOAC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEOAC.Location = New System.Drawing.Point(192, 16)
        Me.lblEOAC.Name = "lblEOAC"
        Me.lblEOAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEOAC.Size = New System.Drawing.Size(36, 17)
        Me.lblEOAC.TabIndex = 91
        Me.lblEOAC.Text = "A/C"
        '
        'lblEOQty
        '
        Me.lblEOQty.BackColor = System.Drawing.Color.Transparent
        Me.lblEOQty.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEOQty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEOQty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEOQty.Location = New System.Drawing.Point(2, 88)
        Me.lblEOQty.Name = "lblEOQty"
        Me.lblEOQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEOQty.Size = New System.Drawing.Size(60, 19)
        Me.lblEOQty.TabIndex = 92
        Me.lblEOQty.Text = "Quantity"
        '
        'lblEOPrice
        '
        Me.lblEOPrice.BackColor = System.Drawing.Color.Transparent
        Me.lblEOPrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEOPrice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEOPrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEOPrice.Location = New System.Drawing.Point(2, 50)
        Me.lblEOPrice.Name = "lblEOPrice"
        Me.lblEOPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEOPrice.Size = New System.Drawing.Size(60, 19)
        Me.lblEOPrice.TabIndex = 93
        Me.lblEOPrice.Text = "Price"
        '
        'lblEOID
        '
        Me.lblEOID.BackColor = System.Drawing.Color.Transparent
        Me.lblEOID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEOID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEOID.ForeColor = System.Drawing.SystemColors.ControlText
    End Sub
#End Region 
End Class

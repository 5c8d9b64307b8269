Partial Class frmMain
	Inherits System.Windows.Forms.Form
	
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart2()
		Me.cmdMDMDUs2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMDMDUs2.Location = New System.Drawing.Point(456, 48)
		Me.cmdMDMDUs2.Name = "cmdMDMDUs2"
		Me.cmdMDMDUs2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMDMDUs2.Size = New System.Drawing.Size(90, 21)
		Me.cmdMDMDUs2.TabIndex = 28
		Me.cmdMDMDUs2.Text = "Show"
		Me.cmdMDMDStUs2.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMDMDStUs2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMDMDStUs2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMDMDStUs2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMDMDStUs2.Location = New System.Drawing.Point(456, 32)
		Me.cmdMDMDStUs2.Name = "cmdMDMDStUs2"
		Me.cmdMDMDStUs2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMDMDStUs2.Size = New System.Drawing.Size(90, 21)
		Me.cmdMDMDStUs2.TabIndex = 27
		Me.cmdMDMDStUs2.Text = "Set"
		Me.cmdMDMDUsr.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMDMDUsr.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMDMDUsr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMDMDUsr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMDMDUsr.Location = New System.Drawing.Point(368, 48)
		Me.cmdMDMDUsr.Name = "cmdMDMDUsr"
		Me.cmdMDMDUsr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMDMDUsr.Size = New System.Drawing.Size(90, 21)
		Me.cmdMDMDUsr.TabIndex = 26
		Me.cmdMDMDUsr.Text = "Show"
		Me.cmdMDMDDft.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMDMDDft.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMDMDDft.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMDMDDft.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMDMDDft.Location = New System.Drawing.Point(280, 48)
		Me.cmdMDMDDft.Name = "cmdMDMDDft"
		Me.cmdMDMDDft.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMDMDDft.Size = New System.Drawing.Size(90, 21)
		Me.cmdMDMDDft.TabIndex = 24
		Me.cmdMDMDDft.Text = "Show"
		Me.cmdMDMDStUsr.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMDMDStUsr.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMDMDStUsr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMDMDStUsr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMDMDStUsr.Location = New System.Drawing.Point(368, 32)
		Me.cmdMDMDStUsr.Name = "cmdMDMDStUsr"
		Me.cmdMDMDStUsr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMDMDStUsr.Size = New System.Drawing.Size(90, 21)
		Me.cmdMDMDStUsr.TabIndex = 25
		Me.cmdMDMDStUsr.Text = "Set"
		Me.lblMDUD3.BackColor = System.Drawing.Color.Transparent
		Me.lblMDUD3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMDUD3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMDUD3.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.lblMDUD3.Location = New System.Drawing.Point(544, 16)
		Me.lblMDUD3.Name = "lblMDUD3"
		Me.lblMDUD3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMDUD3.Size = New System.Drawing.Size(88, 17)
		Me.lblMDUD3.TabIndex = 125
		Me.lblMDUD3.Text = "User Defined 3"
		Me.lblMDUD3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblMDUD2.BackColor = System.Drawing.Color.Transparent
		Me.lblMDUD2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMDUD2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMDUD2.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.lblMDUD2.Location = New System.Drawing.Point(456, 16)
		Me.lblMDUD2.Name = "lblMDUD2"
		Me.lblMDUD2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMDUD2.Size = New System.Drawing.Size(88, 17)
		Me.lblMDUD2.TabIndex = 124
		Me.lblMDUD2.Text = "User Defined 2"
		Me.lblMDUD2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblMDUD1.BackColor = System.Drawing.Color.Transparent
		Me.lblMDUD1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMDUD1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMDUD1.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.lblMDUD1.Location = New System.Drawing.Point(368, 16)
		Me.lblMDUD1.Name = "lblMDUD1"
		Me.lblMDUD1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMDUD1.Size = New System.Drawing.Size(88, 17)
		Me.lblMDUD1.TabIndex = 123
		Me.lblMDUD1.Text = "User Defined 1"
		Me.lblMDUD1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblMDDft.BackColor = System.Drawing.Color.Transparent
		Me.lblMDDft.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMDDft.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMDDft.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.lblMDDft.Location = New System.Drawing.Point(280, 16)
		Me.lblMDDft.Name = "lblMDDft"
		Me.lblMDDft.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMDDft.Size = New System.Drawing.Size(88, 17)
		Me.lblMDDft.TabIndex = 122
		Me.lblMDDft.Text = "Default"
		Me.lblMDDft.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblMDStockName.BackColor = System.Drawing.Color.Beige
		Me.lblMDStockName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMDStockName.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMDStockName.ForeColor = System.Drawing.Color.FromARGB(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblMDStockName.Location = New System.Drawing.Point(8, 72)
		Me.lblMDStockName.Name = "lblMDStockName"
		Me.lblMDStockName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMDStockName.Size = New System.Drawing.Size(624, 20)
		Me.lblMDStockName.TabIndex = 121
		Me.lblMDStockName.Text = "-"
		Me.lblMDStockName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblMDMDShow.BackColor = System.Drawing.Color.Transparent
		Me.lblMDMDShow.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMDMDShow.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMDMDShow.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblMDMDShow.Location = New System.Drawing.Point(208, 24)
		Me.lblMDMDShow.Name = "lblMDMDShow"
		Me.lblMDMDShow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMDMDShow.Size = New System.Drawing.Size(80, 17)
		Me.lblMDMDShow.TabIndex = 100
		Me.lblMDMDShow.Text = "Default"
		Me.lblMDMD.BackColor = System.Drawing.Color.Transparent
		Me.lblMDMD.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMDMD.Font = New System.Drawing.Font("Arial", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMDMD.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblMDMD.Location = New System.Drawing.Point(16, 8)
		Me.lblMDMD.Name = "lblMDMD"
		Me.lblMDMD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMDMD.Size = New System.Drawing.Size(153, 25)
		Me.lblMDMD.TabIndex = 97
		Me.lblMDMD.Text = "Market Data"
		Me._sstMisc_TabPage1.Controls.Add(Me.lblAcctType)
		Me._sstMisc_TabPage1.Controls.Add(Me.fgMDEqt1)
		Me._sstMisc_TabPage1.Controls.Add(Me.fgMDEqt3)
		Me._sstMisc_TabPage1.Controls.Add(Me.lblLoadAP)
		Me._sstMisc_TabPage1.Controls.Add(Me.lblAcctName)
		Me._sstMisc_TabPage1.Controls.Add(Me.fgMDPL2)
		Me._sstMisc_TabPage1.Controls.Add(Me.fgMDAV)
		Me._sstMisc_TabPage1.Controls.Add(Me.fgMDEqt2)
		Me._sstMisc_TabPage1.Controls.Add(Me.lblPLAP)
		Me._sstMisc_TabPage1.Controls.Add(Me.lblPLAC)
		Me._sstMisc_TabPage1.Controls.Add(Me.lblPLEquity)
		Me._sstMisc_TabPage1.Controls.Add(Me.lblPLPL)
		Me._sstMisc_TabPage1.Controls.Add(Me.lblPLIndic)
		Me._sstMisc_TabPage1.Controls.Add(Me.chkDT)
		Me._sstMisc_TabPage1.Controls.Add(Me.cmdMDAVAcctS)
		Me._sstMisc_TabPage1.Controls.Add(Me.cmdMDAVCng)
		Me._sstMisc_TabPage1.Controls.Add(Me.cmdRTMarRpt)
		Me._sstMisc_TabPage1.Controls.Add(Me.cboMDAVAcct)
		Me._sstMisc_TabPage1.Controls.Add(Me.cmdMDAVPrint)
		Me._sstMisc_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._sstMisc_TabPage1.Name = "_sstMisc_TabPage1"
		Me._sstMisc_TabPage1.Size = New System.Drawing.Size(642, 510)
		Me._sstMisc_TabPage1.TabIndex = 1
		Me._sstMisc_TabPage1.Text = "P / L"
		Me._sstMisc_TabPage1.Visible = False
		Me.lblAcctType.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAcctType.ForeColor = System.Drawing.Color.DarkBlue
		Me.lblAcctType.Location = New System.Drawing.Point(280, 54)
		Me.lblAcctType.Name = "lblAcctType"
		Me.lblAcctType.Size = New System.Drawing.Size(352, 16)
		Me.lblAcctType.TabIndex = 139
		Me.fgMDEqt1.AllowEditing = False
		Me.fgMDEqt1.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
		Me.fgMDEqt1.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
		Me.fgMDEqt1.ColumnInfo = "3,0,0,0,0,85,Columns:0{Width:107;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:107;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:108;}" & Global.Microsoft.VisualBasic.ChrW(9)
		Me.fgMDEqt1.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
		Me.fgMDEqt1.Location = New System.Drawing.Point(312, 114)
		Me.fgMDEqt1.Name = "fgMDEqt1"
		Me.fgMDEqt1.Rows.Count = 2
		Me.fgMDEqt1.Rows.DefaultSize = 17
		Me.fgMDEqt1.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.fgMDEqt1.Size = New System.Drawing.Size(324, 37)
		Me.fgMDEqt1.StyleInfo = "Normal{Font:Arial, 8pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,Contro" & _
			"lDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightT" & _
			"ext;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
			"EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Bla" & _
			"ck;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor" & _
			":ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2" & _
			"{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackC" & _
			"olor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "BAL{Font:Arial, 9" & _
			"pt, style=Bold;}" & Global.Microsoft.VisualBasic.ChrW(9)
		Me.fgMDEqt1.TabIndex = 138
		Me.fgMDEqt3.AllowEditing = False
		Me.fgMDEqt3.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
		Me.fgMDEqt3.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
		Me.fgMDEqt3.ColumnInfo = "2,0,0,0,0,85,Columns:0{Width:107;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:107;}" & Global.Microsoft.VisualBasic.ChrW(9)
		Me.fgMDEqt3.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
		Me.fgMDEqt3.Location = New System.Drawing.Point(72, 114)
		Me.fgMDEqt3.Name = "fgMDEqt3"
		Me.fgMDEqt3.Rows.Count = 2
		Me.fgMDEqt3.Rows.DefaultSize = 17
		Me.fgMDEqt3.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.fgMDEqt3.Size = New System.Drawing.Size(214, 37)
		Me.fgMDEqt3.StyleInfo = "Normal{Font:Arial, 8pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,Contro" & _
			"lDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightT" & _
			"ext;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
			"EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Bla" & _
			"ck;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor" & _
			":ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2" & _
			"{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackC" & _
			"olor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "BAL{Font:Arial, 9" & _
			"pt, style=Bold;}" & Global.Microsoft.VisualBasic.ChrW(9)
		Me.fgMDEqt3.TabIndex = 139
		Me.lblLoadAP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLoadAP.Location = New System.Drawing.Point(208, 54)
		Me.lblLoadAP.Name = "lblLoadAP"
		Me.lblLoadAP.Size = New System.Drawing.Size(100, 16)
		Me.lblLoadAP.TabIndex = 137
		Me.lblAcctName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAcctName.ForeColor = System.Drawing.Color.DarkBlue
		Me.lblAcctName.Location = New System.Drawing.Point(280, 33)
		Me.lblAcctName.Name = "lblAcctName"
		Me.lblAcctName.Size = New System.Drawing.Size(352, 16)
		Me.lblAcctName.TabIndex = 136
		Me.fgMDPL2.AllowEditing = False
		Me.fgMDPL2.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
		Me.fgMDPL2.ColumnInfo = "7,0,0,0,0,85,Columns:0{Width:92;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:92;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:92;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:92;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:" & _
			"7;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:92;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:92;}" & Global.Microsoft.VisualBasic.ChrW(9)
		Me.fgMDPL2.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
		Me.fgMDPL2.Location = New System.Drawing.Point(1, 161)
		Me.fgMDPL2.Name = "fgMDPL2"
		Me.fgMDPL2.Rows.Count = 2
		Me.fgMDPL2.Rows.DefaultSize = 17
		Me.fgMDPL2.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.fgMDPL2.Size = New System.Drawing.Size(561, 37)
		Me.fgMDPL2.StyleInfo = "Normal{Font:Arial, 8pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,Contro" & _
			"lDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightT" & _
			"ext;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
			"EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:Whit" & _
			"e;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & _
			"" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:C" & _
			"ontrolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
		Me.fgMDPL2.TabIndex = 135
		Me.fgMDAV.ColumnInfo = "18,0,0,0,0,85,Columns:0{Width:30;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:80;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:45;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:30;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:34;" & _
			"}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:34;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:35;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:44;}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Width:44;}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Width:74;}" & Global.Microsoft.VisualBasic.ChrW(9) & "10{Width:74;}" & _
			Global.Microsoft.VisualBasic.ChrW(9) & "11{Width:74;}" & Global.Microsoft.VisualBasic.ChrW(9) & "12{Width:47;}" & Global.Microsoft.VisualBasic.ChrW(9) & "13{Width:47;}" & Global.Microsoft.VisualBasic.ChrW(9) & "14{Width:47;}" & Global.Microsoft.VisualBasic.ChrW(9) & "15{Width:80;}" & Global.Microsoft.VisualBasic.ChrW(9) & "16{Visible:Fals" & _
			"e;}" & Global.Microsoft.VisualBasic.ChrW(9) & "17{Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9)
		Me.fgMDAV.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
		Me.fgMDAV.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
		Me.fgMDAV.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
		Me.fgMDAV.Location = New System.Drawing.Point(1, 204)
		Me.fgMDAV.Name = "fgMDAV"
		Me.fgMDAV.Rows.Count = 1
		Me.fgMDAV.Rows.DefaultSize = 17
		Me.fgMDAV.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
		Me.fgMDAV.ShowSort = False
		Me.fgMDAV.Size = New System.Drawing.Size(642, 280)
		Me.fgMDAV.StyleInfo = "Normal{Font:Arial, 8pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:255, 224, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Contro" & _
			"l;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hid" & _
			"e;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Sear" & _
			"ch{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Empty" & _
			"Area{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Selected" & _
			"ColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtot" & _
			"al0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackC" & _
			"olor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal" & _
			"3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtota" & _
			"l5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "AltRow{BackColor:InactiveCaptionText;}" & Global.Microsoft.VisualBasic.ChrW(9)
		Me.fgMDAV.TabIndex = 134
		Me.fgMDEqt2.AllowEditing = False
		Me.fgMDEqt2.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
		Me.fgMDEqt2.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
		Me.fgMDEqt2.ColumnInfo = "6,0,0,0,0,85,Columns:0{Width:85;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:85;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:90;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:112;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width" & _
			":100;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:90;}" & Global.Microsoft.VisualBasic.ChrW(9)
		Me.fgMDEqt2.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
		Me.fgMDEqt2.Location = New System.Drawing.Point(72, 76)
		Me.fgMDEqt2.Name = "fgMDEqt2"
		Me.fgMDEqt2.Rows.Count = 2
		Me.fgMDEqt2.Rows.DefaultSize = 17
		Me.fgMDEqt2.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.fgMDEqt2.Size = New System.Drawing.Size(564, 37)
		Me.fgMDEqt2.StyleInfo = "Normal{Font:Arial, 8pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,Contro" & _
			"lDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightT" & _
			"ext;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
			"EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Bla" & _
			"ck;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor" & _
			":ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2" & _
			"{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackC" & _
			"olor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
		Me.fgMDEqt2.TabIndex = 133
		Me.lblPLAP.BackColor = System.Drawing.Color.Transparent
		Me.lblPLAP.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPLAP.Font = New System.Drawing.Font("Arial", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPLAP.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblPLAP.Location = New System.Drawing.Point(20, 1)
		Me.lblPLAP.Name = "lblPLAP"
		Me.lblPLAP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPLAP.Size = New System.Drawing.Size(164, 29)
		Me.lblPLAP.TabIndex = 101
		Me.lblPLAP.Text = "Average Price"
		Me.lblPLAP.Visible = False
		Me.lblPLAC.BackColor = System.Drawing.Color.Transparent
		Me.lblPLAC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPLAC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPLAC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPLAC.Location = New System.Drawing.Point(16, 30)
		Me.lblPLAC.Name = "lblPLAC"
		Me.lblPLAC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPLAC.Size = New System.Drawing.Size(48, 17)
		Me.lblPLAC.TabIndex = 102
		Me.lblPLAC.Text = "Account"
		Me.lblPLEquity.BackColor = System.Drawing.Color.Transparent
		Me.lblPLEquity.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPLEquity.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPLEquity.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblPLEquity.Location = New System.Drawing.Point(7, 76)
		Me.lblPLEquity.Name = "lblPLEquity"
		Me.lblPLEquity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPLEquity.Size = New System.Drawing.Size(65, 32)
		Me.lblPLEquity.TabIndex = 103
		Me.lblPLEquity.Text = "Indicative Equity"
		Me.lblPLEquity.Visible = False
		Me.lblPLPL.BackColor = System.Drawing.Color.Transparent
		Me.lblPLPL.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPLPL.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPLPL.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblPLPL.Location = New System.Drawing.Point(8, 138)
		Me.lblPLPL.Name = "lblPLPL"
		Me.lblPLPL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPLPL.Size = New System.Drawing.Size(97, 16)
		Me.lblPLPL.TabIndex = 126
		Me.lblPLPL.Text = "P / L"
		Me.lblPLPL.Visible = False
		Me.lblPLIndic.BackColor = System.Drawing.Color.Transparent
		Me.lblPLIndic.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPLIndic.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPLIndic.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblPLIndic.Location = New System.Drawing.Point(184, 9)
		Me.lblPLIndic.Name = "lblPLIndic"
		Me.lblPLIndic.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPLIndic.Size = New System.Drawing.Size(209, 17)
		Me.lblPLIndic.TabIndex = 132
		Me.lblPLIndic.Text = "( For Indicative Purpose Only )"
		Me.chkDT.BackColor = System.Drawing.SystemColors.Control
		Me.chkDT.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkDT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDT.Location = New System.Drawing.Point(72, 52)
		Me.chkDT.Name = "chkDT"
		Me.chkDT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDT.Size = New System.Drawing.Size(136, 21)
		Me.chkDT.TabIndex = 41
		Me.chkDT.Text = "Show Day Trade Only"
		Me.cmdMDAVAcctS.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMDAVAcctS.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMDAVAcctS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMDAVAcctS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMDAVAcctS.Location = New System.Drawing.Point(176, 30)
		Me.cmdMDAVAcctS.Name = "cmdMDAVAcctS"
		Me.cmdMDAVAcctS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMDAVAcctS.Size = New System.Drawing.Size(17, 21)
		Me.cmdMDAVAcctS.TabIndex = 37
		Me.cmdMDAVAcctS.TabStop = False
		Me.cmdMDAVAcctS.Text = "S"
		Me.cmdMDAVCng.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMDAVCng.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMDAVCng.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMDAVCng.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMDAVCng.Location = New System.Drawing.Point(200, 30)
		Me.cmdMDAVCng.Name = "cmdMDAVCng"
		Me.cmdMDAVCng.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMDAVCng.Size = New System.Drawing.Size(69, 21)
		Me.cmdMDAVCng.TabIndex = 38
		Me.cmdMDAVCng.Text = "Display"
		Me.cmdRTMarRpt.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRTMarRpt.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRTMarRpt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRTMarRpt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRTMarRpt.Location = New System.Drawing.Point(400, 5)
		Me.cmdRTMarRpt.Name = "cmdRTMarRpt"
		Me.cmdRTMarRpt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRTMarRpt.Size = New System.Drawing.Size(99, 21)
		Me.cmdRTMarRpt.TabIndex = 38
		Me.cmdRTMarRpt.Text = "Margin Call Rpt"
		Me.cboMDAVAcct.BackColor = System.Drawing.SystemColors.Window
		Me.cboMDAVAcct.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboMDAVAcct.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboMDAVAcct.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboMDAVAcct.Location = New System.Drawing.Point(72, 30)
		Me.cboMDAVAcct.Name = "cboMDAVAcct"
		Me.cboMDAVAcct.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboMDAVAcct.Size = New System.Drawing.Size(97, 22)
		Me.cboMDAVAcct.TabIndex = 36
		Me.cmdMDAVPrint.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMDAVPrint.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMDAVPrint.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMDAVPrint.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMDAVPrint.Location = New System.Drawing.Point(565, 170)
		Me.cmdMDAVPrint.Name = "cmdMDAVPrint"
		Me.cmdMDAVPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMDAVPrint.Size = New System.Drawing.Size(72, 24)
		Me.cmdMDAVPrint.TabIndex = 44
		Me.cmdMDAVPrint.Text = "Print"
		Me._sstMisc_TabPage2.Controls.Add(Me.cmdSOSubmit)
		Me._sstMisc_TabPage2.Controls.Add(Me.fgSO)
		Me._sstMisc_TabPage2.Controls.Add(Me.fmSOOrder)
		Me._sstMisc_TabPage2.Controls.Add(Me.cmdSOCdRmv)
		Me._sstMisc_TabPage2.Controls.Add(Me.cmdSOCdAmd)
		Me._sstMisc_TabPage2.Controls.Add(Me.lblSOOrder)
		Me._sstMisc_TabPage2.Controls.Add(Me.lblSOSO)
		Me._sstMisc_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._sstMisc_TabPage2.Name = "_sstMisc_TabPage2"
		Me._sstMisc_TabPage2.Size = New System.Drawing.Size(642, 510)
		Me._sstMisc_TabPage2.TabIndex = 2
		Me._sstMisc_TabPage2.Text = "Stored Order"
		Me._sstMisc_TabPage2.Visible = False
		Me.cmdSOSubmit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSOSubmit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSOSubmit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSOSubmit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSOSubmit.Location = New System.Drawing.Point(536, 420)
		Me.cmdSOSubmit.Name = "cmdSOSubmit"
		Me.cmdSOSubmit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSOSubmit.Size = New System.Drawing.Size(88, 32)
		Me.cmdSOSubmit.TabIndex = 112
		Me.cmdSOSubmit.Text = "Submit"
		Me.fgSO.AllowEditing = False
		Me.fgSO.ColumnInfo = "7,0,0,0,0,85,Columns:0{Width:80;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:100;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:80;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:50;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width" & _
			":50;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:50;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:50;}" & Global.Microsoft.VisualBasic.ChrW(9)
		Me.fgSO.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
		Me.fgSO.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
		Me.fgSO.Location = New System.Drawing.Point(24, 80)
		Me.fgSO.Name = "fgSO"
		Me.fgSO.Rows.Count = 1
		Me.fgSO.Rows.DefaultSize = 17
		Me.fgSO.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.fgSO.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.DelayedScroll
		Me.fgSO.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
		Me.fgSO.Size = New System.Drawing.Size(488, 388)
		Me.fgSO.StyleInfo = "Normal{Font:Arial, 8pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:235, 255, 200;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:Contro" & _
			"lText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight" & _
			";ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highli" & _
			"ght;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "New" & _
			"Row{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "S" & _
			"electedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDar" & _
			"kDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDar" & _
			"kDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;" & _
			"ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
		Me.fgSO.TabIndex = 111
		Me.fmSOOrder.BackColor = System.Drawing.SystemColors.Control
		Me.fmSOOrder.Controls.Add(Me.vsudSOOQ)
		Me.fmSOOrder.Controls.Add(Me.vsudSOOP)
		Me.fmSOOrder.Controls.Add(Me.Frame8)
		Me.fmSOOrder.Controls.Add(Me.cboSOOdBS)
		Me.fmSOOrder.Controls.Add(Me.txtSOOdQty)
		Me.fmSOOrder.Controls.Add(Me.txtSOOdPrice)
		Me.fmSOOrder.Controls.Add(Me.cmdSOOdAcctS)
		Me.fmSOOrder.Controls.Add(Me.txtSOOdCont)
		Me.fmSOOrder.Controls.Add(Me.cmdSOOdContS)
		Me.fmSOOrder.Controls.Add(Me.cboSOOdAcct)
		Me.fmSOOrder.Controls.Add(Me.lblSOBS)
		Me.fmSOOrder.Controls.Add(Me.lblSOQty)
		Me.fmSOOrder.Controls.Add(Me.lblSOPrice)
		Me.fmSOOrder.Controls.Add(Me.lblSOCont)
		Me.fmSOOrder.Controls.Add(Me.lblSOAC)
		Me.fmSOOrder.Controls.Add(Me.cmdSOCdAdd)
		Me.fmSOOrder.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fmSOOrder.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fmSOOrder.Location = New System.Drawing.Point(24, 96)
		Me.fmSOOrder.Name = "fmSOOrder"
		Me.fmSOOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fmSOOrder.Size = New System.Drawing.Size(289, 208)
		Me.fmSOOrder.TabIndex = 45
		Me.fmSOOrder.TabStop = False
		Me.fmSOOrder.Text = "Order"
		Me.vsudSOOQ.Location = New System.Drawing.Point(260, 100)
		Me.vsudSOOQ.Name = "vsudSOOQ"
		Me.vsudSOOQ.Size = New System.Drawing.Size(16, 24)
		Me.vsudSOOQ.TabIndex = 110
		Me.vsudSOOP.Location = New System.Drawing.Point(260, 72)
		Me.vsudSOOP.Name = "vsudSOOP"
		Me.vsudSOOP.Size = New System.Drawing.Size(16, 24)
		Me.vsudSOOP.TabIndex = 109
		Me.Frame8.BackColor = System.Drawing.SystemColors.Control
		Me.Frame8.Controls.Add(Me.optSOOdClose)
		Me.Frame8.Controls.Add(Me.optSOOdOpen)
		Me.Frame8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame8.Location = New System.Drawing.Point(16, 160)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame8.Size = New System.Drawing.Size(137, 33)
		Me.Frame8.TabIndex = 55
		Me.Frame8.TabStop = False
		Me.optSOOdClose.BackColor = System.Drawing.SystemColors.Control
		Me.optSOOdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSOOdClose.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSOOdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSOOdClose.Location = New System.Drawing.Point(76, 12)
		Me.optSOOdClose.Name = "optSOOdClose"
		Me.optSOOdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSOOdClose.Size = New System.Drawing.Size(53, 17)
		Me.optSOOdClose.TabIndex = 57
		Me.optSOOdClose.TabStop = True
		Me.optSOOdClose.Text = "Close"
		Me.optSOOdOpen.BackColor = System.Drawing.SystemColors.Control
		Me.optSOOdOpen.Checked = True
		Me.optSOOdOpen.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSOOdOpen.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSOOdOpen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSOOdOpen.Location = New System.Drawing.Point(12, 12)
		Me.optSOOdOpen.Name = "optSOOdOpen"
		Me.optSOOdOpen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSOOdOpen.Size = New System.Drawing.Size(57, 17)
		Me.optSOOdOpen.TabIndex = 56
		Me.optSOOdOpen.TabStop = True
		Me.optSOOdOpen.Text = "Open"
		Me.cboSOOdBS.BackColor = System.Drawing.SystemColors.Window
		Me.cboSOOdBS.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSOOdBS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSOOdBS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSOOdBS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSOOdBS.Location = New System.Drawing.Point(164, 128)
		Me.cboSOOdBS.Name = "cboSOOdBS"
		Me.cboSOOdBS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSOOdBS.Size = New System.Drawing.Size(112, 22)
		Me.cboSOOdBS.TabIndex = 54
		Me.txtSOOdQty.AcceptsReturn = True
		Me.txtSOOdQty.AutoSize = False
		Me.txtSOOdQty.BackColor = System.Drawing.SystemColors.Window
		Me.txtSOOdQty.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSOOdQty.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSOOdQty.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSOOdQty.Location = New System.Drawing.Point(164, 100)
		Me.txtSOOdQty.MaxLength = 6
		Me.txtSOOdQty.Name = "txtSOOdQty"
		Me.txtSOOdQty.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSOOdQty.Size = New System.Drawing.Size(92, 22)
		Me.txtSOOdQty.TabIndex = 52
		Me.txtSOOdQty.Text = ""
		Me.txtSOOdPrice.AcceptsReturn = True
		Me.txtSOOdPrice.AutoSize = False
		Me.txtSOOdPrice.BackColor = System.Drawing.SystemColors.Window
	End Sub
End Class

Option Strict Off
Imports Microsoft.Office.Interop

Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.text.RegularExpressions


Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
#Region " Windows Form Designer generated code "
	
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
		'NOTE: The following procedure is required by the Windows Form Designer
		'It can be modified using the Windows Form Designer.
		'Do not modify it using the code editor.
		Me.lblEOID.Location = New System.Drawing.Point(2, 16)
		Me.lblEOID.Name = "lblEOID"
		Me.lblEOID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEOID.Size = New System.Drawing.Size(60, 19)
		Me.lblEOID.TabIndex = 94
		Me.lblEOID.Text = "Contract"
		Me.fmOC.BackColor = System.Drawing.SystemColors.Control
		Me.fmOC.Controls.Add(Me.optEOClose)
		Me.fmOC.Controls.Add(Me.optEOOpen)
		Me.fmOC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fmOC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fmOC.Location = New System.Drawing.Point(192, 48)
		Me.fmOC.Name = "fmOC"
		Me.fmOC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fmOC.Size = New System.Drawing.Size(145, 32)
		Me.fmOC.TabIndex = 15
		Me.fmOC.TabStop = False
		Me.optEOClose.BackColor = System.Drawing.SystemColors.Control
		Me.optEOClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.optEOClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optEOClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optEOClose.Location = New System.Drawing.Point(76, 12)
		Me.optEOClose.Name = "optEOClose"
		Me.optEOClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optEOClose.Size = New System.Drawing.Size(68, 17)
		Me.optEOClose.TabIndex = 17
		Me.optEOClose.Text = "Close"
		Me.optEOClose.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		Me.optEOOpen.BackColor = System.Drawing.SystemColors.Control
		Me.optEOOpen.Cursor = System.Windows.Forms.Cursors.Default
		Me.optEOOpen.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optEOOpen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optEOOpen.Location = New System.Drawing.Point(12, 12)
		Me.optEOOpen.Name = "optEOOpen"
		Me.optEOOpen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optEOOpen.Size = New System.Drawing.Size(57, 17)
		Me.optEOOpen.TabIndex = 16
		Me.optEOOpen.Text = "Open"
		Me.optEOOpen.TextAlign = System.Drawing.ContentAlignment.BottomLeft
		Me.cmdOESell.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOESell.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOESell.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOESell.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOESell.Location = New System.Drawing.Point(160, 140)
		Me.cmdOESell.Name = "cmdOESell"
		Me.cmdOESell.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOESell.Size = New System.Drawing.Size(128, 45)
		Me.cmdOESell.TabIndex = 22
		Me.cmdOESell.Text = "SELL"
		Me.cmdOEBuy.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOEBuy.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOEBuy.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOEBuy.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOEBuy.Location = New System.Drawing.Point(8, 140)
		Me.cmdOEBuy.Name = "cmdOEBuy"
		Me.cmdOEBuy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOEBuy.Size = New System.Drawing.Size(128, 45)
		Me.cmdOEBuy.TabIndex = 21
		Me.cmdOEBuy.Text = "BUY"
		Me.txtEOQty.AcceptsReturn = True
		Me.txtEOQty.AutoSize = False
		Me.txtEOQty.BackColor = System.Drawing.SystemColors.Window
		Me.txtEOQty.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEOQty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEOQty.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEOQty.Location = New System.Drawing.Point(64, 80)
		Me.txtEOQty.MaxLength = 6
		Me.txtEOQty.Name = "txtEOQty"
		Me.txtEOQty.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEOQty.Size = New System.Drawing.Size(93, 24)
		Me.txtEOQty.TabIndex = 11
		Me.txtEOQty.Text = ""
		Me.txtEOPrice.AcceptsReturn = True
		Me.txtEOPrice.AutoSize = False
		Me.txtEOPrice.BackColor = System.Drawing.SystemColors.Window
		Me.txtEOPrice.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEOPrice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEOPrice.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEOPrice.Location = New System.Drawing.Point(63, 42)
		Me.txtEOPrice.MaxLength = 6
		Me.txtEOPrice.Name = "txtEOPrice"
		Me.txtEOPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEOPrice.Size = New System.Drawing.Size(93, 24)
		Me.txtEOPrice.TabIndex = 9
		Me.txtEOPrice.Text = ""
		Me.txtEOID.AcceptsReturn = True
		Me.txtEOID.AutoSize = False
		Me.txtEOID.BackColor = System.Drawing.SystemColors.Window
		Me.txtEOID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txtEOID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEOID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEOID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEOID.Location = New System.Drawing.Point(63, 8)
		Me.txtEOID.MaxLength = 12
		Me.txtEOID.Name = "txtEOID"
		Me.txtEOID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEOID.Size = New System.Drawing.Size(93, 24)
		Me.txtEOID.TabIndex = 7
		Me.txtEOID.Text = ""
		Me.cmdEOIDS.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEOIDS.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEOIDS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEOIDS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEOIDS.Location = New System.Drawing.Point(160, 8)
		Me.cmdEOIDS.Name = "cmdEOIDS"
		Me.cmdEOIDS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEOIDS.Size = New System.Drawing.Size(20, 24)
		Me.cmdEOIDS.TabIndex = 8
		Me.cmdEOIDS.TabStop = False
		Me.cmdEOIDS.Text = "S"
		Me.cmdEOAcctS.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEOAcctS.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEOAcctS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEOAcctS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEOAcctS.Location = New System.Drawing.Point(324, 8)
		Me.cmdEOAcctS.Name = "cmdEOAcctS"
		Me.cmdEOAcctS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEOAcctS.Size = New System.Drawing.Size(20, 24)
		Me.cmdEOAcctS.TabIndex = 14
		Me.cmdEOAcctS.TabStop = False
		Me.cmdEOAcctS.Text = "S"
		Me.cboEOAcct.BackColor = System.Drawing.SystemColors.Window
		Me.cboEOAcct.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboEOAcct.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboEOAcct.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboEOAcct.Location = New System.Drawing.Point(228, 8)
		Me.cboEOAcct.Name = "cboEOAcct"
		Me.cboEOAcct.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboEOAcct.Size = New System.Drawing.Size(93, 24)
		Me.cboEOAcct.TabIndex = 13
		Me.cmdEOQtyP.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEOQtyP.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEOQtyP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEOQtyP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEOQtyP.Location = New System.Drawing.Point(256, 88)
		Me.cmdEOQtyP.Name = "cmdEOQtyP"
		Me.cmdEOQtyP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEOQtyP.Size = New System.Drawing.Size(41, 25)
		Me.cmdEOQtyP.TabIndex = 19
		Me.cmdEOQtyP.Text = "+ 10"
		Me.cmdEOQtyM.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEOQtyM.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEOQtyM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEOQtyM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEOQtyM.Location = New System.Drawing.Point(296, 88)
		Me.cmdEOQtyM.Name = "cmdEOQtyM"
		Me.cmdEOQtyM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEOQtyM.Size = New System.Drawing.Size(41, 25)
		Me.cmdEOQtyM.TabIndex = 20
		Me.cmdEOQtyM.Text = "- 10"
		Me.cboEOSetQty.BackColor = System.Drawing.SystemColors.Window
		Me.cboEOSetQty.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboEOSetQty.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboEOSetQty.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboEOSetQty.Location = New System.Drawing.Point(192, 88)
		Me.cboEOSetQty.Name = "cboEOSetQty"
		Me.cboEOSetQty.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboEOSetQty.Size = New System.Drawing.Size(57, 24)
		Me.cboEOSetQty.TabIndex = 18
		Me.fg5BA.AllowEditing = False
		Me.fg5BA.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Rows
		Me.fg5BA.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
		Me.fg5BA.ColumnInfo = "10,0,0,0,0,85,Columns:0{Width:64;AllowSorting:False;AllowDragging:False;Allow" & _
		"Resizing:False;AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:64;AllowSorting:False;AllowDragging:False;AllowResizing:Fa" & _
		"lse;AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "2{Width:64;AllowSorting:False;AllowDragging:False;AllowResizing:False;AllowEdi" & _
		"ting:False;}" & Microsoft.VisualBasic.ChrW(9) & "3{Width:64;AllowSorting:False;AllowDragging:False;AllowResizing:False;AllowEditing:Fal" & _
		"se;}" & Microsoft.VisualBasic.ChrW(9) & "4{Width:64;AllowSorting:False;AllowDragging:False;AllowResizing:False;AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "5{Width:64;AllowSorting:False;AllowDragging:False;AllowResizing:False;A" & _
		"llowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "6{Width:64;AllowSorting:False;AllowDragging:False;AllowResizing:False;Allow" & _
		"Editing:False;}" & Microsoft.VisualBasic.ChrW(9) & "7{Width:64;AllowSorting:False;AllowDragging:False;AllowResizing:False;AllowEditi" & _
		"ng:False;}" & Microsoft.VisualBasic.ChrW(9) & "8{Width:64;AllowSorting:False;AllowDragging:False;AllowResizing:False;AllowEditing:Fal" & _
		"se;}" & Microsoft.VisualBasic.ChrW(9) & "9{Width:64;AllowSorting:False;AllowDragging:False;AllowResizing:False;AllowEditing:" & _
		"False;}" & Microsoft.VisualBasic.ChrW(9)
		Me.fg5BA.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
		Me.fg5BA.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
		Me.fg5BA.Location = New System.Drawing.Point(2, 96)
		Me.fg5BA.Name = "fg5BA"
		Me.fg5BA.Rows.Count = 3
		Me.fg5BA.Rows.DefaultSize = 17
		Me.fg5BA.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.fg5BA.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
		Me.fg5BA.Size = New System.Drawing.Size(642, 75)
		Me.fg5BA.StyleInfo = "Normal{Font:Microsoft Sans Serif, 9pt;}" & Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Microsoft.VisualBasic.ChrW(9) & "Fixed{Font:Arial, 9pt, styl" & _
		"e=Bold;BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;B" & _
		"ackgroundImageLayout:Hide;}" & Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Microsoft.VisualBasic.ChrW(9) & _
		"Focus{}" & Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:Highligh" & _
		"tText;}" & Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColo" & _
		"r:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;" & _
		"ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColo" & _
		"r:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeCo" & _
		"lor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeCo" & _
		"lor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Blue{Font:Arial, 12pt, style=Bold;BackColor:AliceBlue;ForeColor:Blue;}" & Microsoft.VisualBasic.ChrW(9) & "Red{Font:Arial, 12pt, style=Bo" & _
		"ld;BackColor:LavenderBlush;ForeColor:Red;}" & Microsoft.VisualBasic.ChrW(9)
		Me.fg5BA.TabIndex = 87
		Me.fgYieldBA.AllowEditing = False
		Me.fgYieldBA.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Rows
		Me.fgYieldBA.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
		Me.fgYieldBA.ColumnInfo = "2,0,0,0,0,85,Columns:0{Width:64;AllowSorting:False;AllowDragging:False;Allow" & _
		"Resizing:False;AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:64;AllowSorting:False;AllowDragging:False;AllowResizing:Fa" & _
		"lse;AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9)
		Me.fgYieldBA.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
		Me.fgYieldBA.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
		Me.fgYieldBA.Location = New System.Drawing.Point(258, 172)
		Me.fgYieldBA.Name = "fgYieldBA"
		Me.fgYieldBA.Rows.Count = 1
		Me.fgYieldBA.Rows.DefaultSize = 25
		Me.fgYieldBA.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.fgYieldBA.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
		Me.fgYieldBA.Size = New System.Drawing.Size(128, 25)
		Me.fgYieldBA.StyleInfo = "Normal{Font:Microsoft Sans Serif, 9pt;}" & Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Microsoft.VisualBasic.ChrW(9) & "Fixed{Font:Arial, 9pt, styl" & _
		"e=Bold;BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;B" & _
		"ackgroundImageLayout:Hide;}" & Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Microsoft.VisualBasic.ChrW(9) & _
		"Focus{}" & Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:Highligh" & _
		"tText;}" & Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColo" & _
		"r:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;" & _
		"ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColo" & _
		"r:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeCo" & _
		"lor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeCo" & _
		"lor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Blue{Font:Arial, 12pt, style=Bold;BackColor:AliceBlue;ForeColor:Blue;}" & Microsoft.VisualBasic.ChrW(9) & "Red{Font:Arial, 12pt, style=Bo" & _
		"ld;BackColor:LavenderBlush;ForeColor:Red;}" & Microsoft.VisualBasic.ChrW(9)
		Me.fgYieldBA.TabIndex = 305
		Me.lblYieldDesc.BackColor = System.Drawing.Color.Transparent
		Me.lblYieldDesc.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblYieldDesc.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblYieldDesc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblYieldDesc.Location = New System.Drawing.Point(145, 172)
		Me.lblYieldDesc.Name = "lblYieldDesc"
		Me.lblYieldDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblYieldDesc.Size = New System.Drawing.Size(105, 25)
		Me.lblYieldDesc.TabIndex = 306
		Me.lblYieldDesc.Text = ""
		Me.lblYieldDesc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.cmdYieldInfo.BackColor = System.Drawing.SystemColors.Control
		Me.cmdYieldInfo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdYieldInfo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdYieldInfo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdYieldInfo.Location = New System.Drawing.Point(95, 172)
		Me.cmdYieldInfo.Name = "cmdYieldInfo"
		Me.cmdYieldInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdYieldInfo.Size = New System.Drawing.Size(40, 25)
		Me.cmdYieldInfo.TabIndex = 307
		Me.cmdYieldInfo.Text = "Info"
		Me.fgPrice.AllowEditing = False
		Me.fgPrice.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
		Me.fgPrice.ColumnInfo = "7,0,0,0,0,85,Columns:0{Width:76;AllowSorting:False;AllowDragging:False;Allow" & _
		"Resizing:False;AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "1{Width:76;AllowSorting:False;AllowDragging:False;AllowResizing:Fa" & _
		"lse;AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "2{Width:76;AllowSorting:False;AllowDragging:False;AllowResizing:False;AllowEdi" & _
		"ting:False;}" & Microsoft.VisualBasic.ChrW(9) & "3{Width:76;AllowSorting:False;AllowDragging:False;AllowResizing:False;AllowEditing:Fal" & _
		"se;}" & Microsoft.VisualBasic.ChrW(9) & "4{Width:76;AllowSorting:False;AllowDragging:False;AllowResizing:False;AllowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "5{Width:76;AllowSorting:False;AllowDragging:False;AllowResizing:False;A" & _
		"llowEditing:False;}" & Microsoft.VisualBasic.ChrW(9) & "6{Width:76;}" & Microsoft.VisualBasic.ChrW(9)
		Me.fgPrice.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
		Me.fgPrice.Location = New System.Drawing.Point(2, 40)
		Me.fgPrice.Name = "fgPrice"
		Me.fgPrice.Rows.Count = 2
		Me.fgPrice.Rows.DefaultSize = 17
		Me.fgPrice.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.fgPrice.Size = New System.Drawing.Size(534, 50)
		Me.fgPrice.StyleInfo = "Normal{Font:Arial, 12pt, style=Bold;}" & Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Microsoft.VisualBasic.ChrW(9) & "Fixed{Font:Arial, 9pt, styl" & _
		"e=Bold;BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;B" & _
		"ackgroundImageLayout:Hide;}" & Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Microsoft.VisualBasic.ChrW(9) & _
		"Focus{}" & Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:Highligh" & _
		"tText;}" & Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColo" & _
		"r:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;" & _
		"ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColo" & _
		"r:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeCo" & _
		"lor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeCo" & _
		"lor:White;}" & Microsoft.VisualBasic.ChrW(9)
		Me.fgPrice.TabIndex = 88
		Me.cmdQReq.BackColor = System.Drawing.SystemColors.Control
		Me.cmdQReq.Location = New System.Drawing.Point(544, 64)
		Me.cmdQReq.Name = "cmdQReq"
		Me.cmdQReq.Size = New System.Drawing.Size(104, 24)
		Me.cmdQReq.TabIndex = 89
		Me.cmdQReq.Text = "QuoteRequest"
		Me.cmd5BADis.BackColor = System.Drawing.SystemColors.Control
		Me.cmd5BADis.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd5BADis.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd5BADis.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd5BADis.Location = New System.Drawing.Point(216, 8)
		Me.cmd5BADis.Name = "cmd5BADis"
		Me.cmd5BADis.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd5BADis.Size = New System.Drawing.Size(69, 24)
		Me.cmd5BADis.TabIndex = 99
		Me.cmd5BADis.Text = "DISPLAY"
		Me.cmd5BASearch.BackColor = System.Drawing.SystemColors.Control
		Me.cmd5BASearch.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd5BASearch.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd5BASearch.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd5BASearch.Location = New System.Drawing.Point(192, 8)
		Me.cmd5BASearch.Name = "cmd5BASearch"
		Me.cmd5BASearch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd5BASearch.Size = New System.Drawing.Size(21, 24)
		Me.cmd5BASearch.TabIndex = 98
		Me.cmd5BASearch.TabStop = False
		Me.cmd5BASearch.Text = "S"
		Me.txt5BAID.AcceptsReturn = True
		Me.txt5BAID.AutoSize = False
		Me.txt5BAID.BackColor = System.Drawing.SystemColors.Window
		Me.txt5BAID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txt5BAID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt5BAID.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt5BAID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt5BAID.Location = New System.Drawing.Point(46, 8)
		Me.txt5BAID.MaxLength = 12
		Me.txt5BAID.Name = "txt5BAID"
		Me.txt5BAID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt5BAID.Size = New System.Drawing.Size(141, 24)
		Me.txt5BAID.TabIndex = 97
		Me.txt5BAID.Text = ""
		Me.txt5BAID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.lbl5BADesc.BackColor = System.Drawing.Color.Transparent
		Me.lbl5BADesc.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl5BADesc.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl5BADesc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl5BADesc.Location = New System.Drawing.Point(296, 10)
		Me.lbl5BADesc.Name = "lbl5BADesc"
		Me.lbl5BADesc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl5BADesc.Size = New System.Drawing.Size(352, 25)
		Me.lbl5BADesc.TabIndex = 101
		Me.lbl5BADesc.Text = "     ........"
		Me.lblID.BackColor = System.Drawing.Color.Transparent
		Me.lblID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblID.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblID.Location = New System.Drawing.Point(8, 12)
		Me.lblID.Name = "lblID"
		Me.lblID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblID.Size = New System.Drawing.Size(41, 21)
		Me.lblID.TabIndex = 100
		Me.lblID.Text = "ID:"
		Me.chkFilterAC.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(233, Byte), Integer))
		Me.chkFilterAC.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkFilterAC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkFilterAC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkFilterAC.Location = New System.Drawing.Point(760, 466)
		Me.chkFilterAC.Name = "chkFilterAC"
		Me.chkFilterAC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkFilterAC.Size = New System.Drawing.Size(50, 17)
		Me.chkFilterAC.TabIndex = 102
		Me.chkFilterAC.Text = "A/C"
		Me.txtFilterAC.AutoSize = False
		Me.txtFilterAC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
		Me.txtFilterAC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFilterAC.Location = New System.Drawing.Point(704, 466)
		Me.txtFilterAC.Name = "txtFilterAC"
		Me.txtFilterAC.Size = New System.Drawing.Size(56, 17)
		Me.txtFilterAC.TabIndex = 101
		Me.txtFilterAC.Text = ""
		Me.timerRefresh.SynchronizingObject = Me
		Me.panel_notifyOutstand.BackColor = System.Drawing.Color.Blue
		Me.panel_notifyOutstand.Location = New System.Drawing.Point(658, 228)
		Me.panel_notifyOutstand.Name = "panel_notifyOutstand"
		Me.panel_notifyOutstand.Size = New System.Drawing.Size(56, 8)
		Me.panel_notifyOutstand.TabIndex = 103
		Me.panel_notifyPend.BackColor = System.Drawing.Color.Blue
		Me.panel_notifyPend.Location = New System.Drawing.Point(728, 228)
		Me.panel_notifyPend.Name = "panel_notifyPend"
		Me.panel_notifyPend.Size = New System.Drawing.Size(40, 8)
		Me.panel_notifyPend.TabIndex = 104
		Me.panel_notifyApproval.BackColor = System.Drawing.Color.Blue
		Me.panel_notifyApproval.Location = New System.Drawing.Point(776, 228)
		Me.panel_notifyApproval.Name = "panel_notifyApproval"
		Me.panel_notifyApproval.Size = New System.Drawing.Size(80, 8)
		Me.panel_notifyApproval.TabIndex = 105
		Me.cmdOFunc.Location = New System.Drawing.Point(944, 236)
		Me.cmdOFunc.Name = "cmdOFunc"
		Me.cmdOFunc.Size = New System.Drawing.Size(64, 20)
		Me.cmdOFunc.TabIndex = 107
		Me.cmdOFunc.Text = "CANCEL"
		Me.cmdAdv.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.cmdAdv.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAdv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAdv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAdv.Location = New System.Drawing.Point(912, 2)
		Me.cmdAdv.Name = "cmdAdv"
		Me.cmdAdv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAdv.Size = New System.Drawing.Size(96, 20)
		Me.cmdAdv.TabIndex = 182
		Me.cmdAdv.Text = "Recover Order"
		Me.lblLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLoad.Location = New System.Drawing.Point(856, 221)
		Me.lblLoad.Name = "lblLoad"
		Me.lblLoad.Size = New System.Drawing.Size(46, 16)
		Me.lblLoad.TabIndex = 183
		Me.btn_WebService.BackColor = System.Drawing.SystemColors.Control
		Me.btn_WebService.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.btn_WebService.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btn_WebService.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btn_WebService.Location = New System.Drawing.Point(728, 3)
		Me.btn_WebService.Name = "btn_WebService"
		Me.btn_WebService.Size = New System.Drawing.Size(18, 18)
		Me.btn_WebService.TabIndex = 188
		Me.btn_WebService.Text = "W"
		Me.btn_Order.BackColor = System.Drawing.SystemColors.Control
		Me.btn_Order.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.btn_Order.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btn_Order.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btn_Order.Location = New System.Drawing.Point(776, 3)
		Me.btn_Order.Name = "btn_Order"
		Me.btn_Order.Size = New System.Drawing.Size(18, 18)
		Me.btn_Order.TabIndex = 189
		Me.btn_Order.Text = "O"
		Me.btn_Price.BackColor = System.Drawing.SystemColors.Control
		Me.btn_Price.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.btn_Price.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btn_Price.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btn_Price.Location = New System.Drawing.Point(752, 3)
		Me.btn_Price.Name = "btn_Price"
		Me.btn_Price.Size = New System.Drawing.Size(18, 18)
		Me.btn_Price.TabIndex = 187
		Me.btn_Price.Text = "P"
		Me.lblSMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSMS.Location = New System.Drawing.Point(880, 220)
		Me.lblSMS.Name = "lblSMS"
		Me.lblSMS.Size = New System.Drawing.Size(128, 16)
		Me.lblSMS.TabIndex = 190
		Me.lblSMS.Text = "SMS Confirm. - Active"
		Me.lblSMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblSMS.Visible = False
		Me.cmdPrintOut.Location = New System.Drawing.Point(920, 236)
		Me.cmdPrintOut.Name = "cmdPrintOut"
		Me.cmdPrintOut.Size = New System.Drawing.Size(32, 20)
		Me.cmdPrintOut.TabIndex = 191
		Me.cmdPrintOut.Text = "P"
		Me.cmdAddCont.Location = New System.Drawing.Point(544, 32)
		Me.cmdAddCont.Name = "cmdAddCont"
		Me.cmdAddCont.Size = New System.Drawing.Size(104, 24)
		Me.cmdAddCont.TabIndex = 192
		Me.cmdAddCont.Text = "Add to Calculator"
		Me.cmdExcelRT.Location = New System.Drawing.Point(544, 172)
		Me.cmdExcelRT.Name = "cmdExcelRT"
		Me.cmdExcelRT.Size = New System.Drawing.Size(75, 24)
		Me.cmdExcelRT.TabIndex = 193
		Me.cmdExcelRT.Text = "Excel RT"
		Me.chkCvPut.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCvPut.Location = New System.Drawing.Point(218, 116)
		Me.chkCvPut.Name = "chkCvPut"
		Me.chkCvPut.Size = New System.Drawing.Size(88, 24)
		Me.chkCvPut.TabIndex = 102
		Me.chkCvPut.Text = "Covered Put"
		Me.cmdCvPutHelp.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCvPutHelp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCvPutHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCvPutHelp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCvPutHelp.Location = New System.Drawing.Point(308, 116)
		Me.cmdCvPutHelp.Name = "cmdCvPutHelp"
		Me.cmdCvPutHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCvPutHelp.Size = New System.Drawing.Size(40, 25)
		Me.cmdCvPutHelp.TabIndex = 303
		Me.cmdCvPutHelp.Text = "Info"
		Me.chkAdvisory.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAdvisory.Location = New System.Drawing.Point(296, 170)
		Me.chkAdvisory.Name = "chkAdvisory"
		Me.chkAdvisory.Size = New System.Drawing.Size(61, 24)
		Me.chkAdvisory.TabIndex = 304
		Me.chkAdvisory.Text = "Advisory"
		Me.AutoScale = False
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(1016, 715)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmdExcelRT, Me.cmdAddCont, Me.cmdPrintOut, Me.lblFullChart, Me.cmdFullChart, Me.lblLoad, Me.lblSMS, Me.chkFilterAC, Me.btn_WebService, Me.btn_Order, Me.btn_Price, Me.cmdAdv, Me.cmdOFunc, Me.panel_notifyApproval, Me.panel_notifyPend, Me.panel_notifyOutstand, Me.txtFilterAC, Me.txt5BAID, Me.fgPrice, Me.fg5BA, Me.fgYieldBA, Me.lblYieldDesc, Me.cmdYieldInfo, Me.lblDnCount, Me.lblDnCnt, Me.chkMyOdrOnly, Me.chkfgODnOnly, Me.cmdPrintDone, Me.cmd5BADis, Me.cmd5BASearch, Me.lbl5BADesc, Me.lblID, Me.cmdQReq, Me.sstEO, Me.sstDone, Me.sstOrder, Me.sstMisc})
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "frmMain"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "OATS.NET"
		Me.sstMisc.ResumeLayout(False)
		Me._sstMisc_TabPage0.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		CType(Me.fgMDPGrid, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fgMDPStock, System.ComponentModel.ISupportInitialize).EndInit()
		Me._sstMisc_TabPage1.ResumeLayout(False)
		CType(Me.fgMDEqt1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fgMDEqt3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fgMDPL2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fgMDAV, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fgMDEqt2, System.ComponentModel.ISupportInitialize).EndInit()
		Me._sstMisc_TabPage2.ResumeLayout(False)
		CType(Me.fgSO, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fmSOOrder.ResumeLayout(False)
		Me.Frame8.ResumeLayout(False)
		Me._sstMisc_TabPage5.ResumeLayout(False)
		CType(Me.fgStk, System.ComponentModel.ISupportInitialize).EndInit()
		Me.sst_Adv2.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage2.ResumeLayout(False)
		CType(Me.fgMiniPositions, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage3.ResumeLayout(False)
		CType(Me.fgInputLog, System.ComponentModel.ISupportInitialize).EndInit()
		Me._sstMisc_TabPage6.ResumeLayout(False)
		CType(Me.AxWebBrowser2, System.ComponentModel.ISupportInitialize).EndInit()
		Me._sstMisc_TabPage7.ResumeLayout(False)
		CType(Me.AxWebBrowser3, System.ComponentModel.ISupportInitialize).EndInit()
		Me._sstMisc_TabPage3.ResumeLayout(False)
		Me.fmSetACList.ResumeLayout(False)
		CType(Me.fgSetAC, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fmSetEOS.ResumeLayout(False)
		Me._sstMisc_TabPage4.ResumeLayout(False)
		Me.sstOrder.ResumeLayout(False)
		Me._sstOrder_TabPage0.ResumeLayout(False)
		CType(Me.fgOO, System.ComponentModel.ISupportInitialize).EndInit()
		Me._sstOrder_TabPage1.ResumeLayout(False)
		CType(Me.fgOP, System.ComponentModel.ISupportInitialize).EndInit()
		Me._sstOrder_TabPage2.ResumeLayout(False)
		CType(Me.fgONMA, System.ComponentModel.ISupportInitialize).EndInit()
		Me._sstOrder_TabPage3.ResumeLayout(False)
		CType(Me.fgPOEMSAmdOrd, System.ComponentModel.ISupportInitialize).EndInit()
		Me.sstDone.ResumeLayout(False)
		Me._sstDone_TabPage0.ResumeLayout(False)
		CType(Me.fgODone, System.ComponentModel.ISupportInitialize).EndInit()
		Me.sstEO.ResumeLayout(False)
		Me._sstEO_TabPage0.ResumeLayout(False)
		Me.fmOC.ResumeLayout(False)
		CType(Me.fg5BA, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fgYieldBA, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fgPrice, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.timerRefresh, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

    End Sub

#End Region
End Class

Imports System
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports Microsoft.Office.Interop


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'txtSOOdPrice
        '
        Me.txtSOOdPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSOOdPrice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSOOdPrice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSOOdPrice.Location = New System.Drawing.Point(164, 72)
        Me.txtSOOdPrice.MaxLength = 6
        Me.txtSOOdPrice.Name = "txtSOOdPrice"
        Me.txtSOOdPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSOOdPrice.Size = New System.Drawing.Size(92, 22)
        Me.txtSOOdPrice.TabIndex = 50
        Me.txtSOOdPrice.Text = ""
        '
        'cmdSOOdAcctS
        '
        Me.cmdSOOdAcctS.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSOOdAcctS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSOOdAcctS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSOOdAcctS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSOOdAcctS.Location = New System.Drawing.Point(260, 16)
        Me.cmdSOOdAcctS.Name = "cmdSOOdAcctS"
        Me.cmdSOOdAcctS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSOOdAcctS.Size = New System.Drawing.Size(17, 21)
        Me.cmdSOOdAcctS.TabIndex = 47
        Me.cmdSOOdAcctS.TabStop = False
        Me.cmdSOOdAcctS.Text = "S"
        '
        'txtSOOdCont
        '
        Me.txtSOOdCont.AcceptsReturn = True
        Me.txtSOOdCont.AutoSize = False
        Me.txtSOOdCont.BackColor = System.Drawing.SystemColors.Window
        Me.txtSOOdCont.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSOOdCont.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSOOdCont.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSOOdCont.Location = New System.Drawing.Point(164, 44)
        Me.txtSOOdCont.MaxLength = 12
        Me.txtSOOdCont.Name = "txtSOOdCont"
        Me.txtSOOdCont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSOOdCont.Size = New System.Drawing.Size(92, 22)
        Me.txtSOOdCont.TabIndex = 48
        Me.txtSOOdCont.Text = ""
        '
        'cmdSOOdContS
        '
        Me.cmdSOOdContS.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSOOdContS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSOOdContS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSOOdContS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSOOdContS.Location = New System.Drawing.Point(260, 44)
        Me.cmdSOOdContS.Name = "cmdSOOdContS"
        Me.cmdSOOdContS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSOOdContS.Size = New System.Drawing.Size(17, 21)
        Me.cmdSOOdContS.TabIndex = 49
        Me.cmdSOOdContS.TabStop = False
        Me.cmdSOOdContS.Text = "S"
        '
        'cboSOOdAcct
        '
        Me.cboSOOdAcct.BackColor = System.Drawing.SystemColors.Window
        Me.cboSOOdAcct.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSOOdAcct.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSOOdAcct.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSOOdAcct.Location = New System.Drawing.Point(164, 16)
        Me.cboSOOdAcct.Name = "cboSOOdAcct"
        Me.cboSOOdAcct.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSOOdAcct.Size = New System.Drawing.Size(93, 22)
        Me.cboSOOdAcct.TabIndex = 46
        '
        'lblSOBS
        '
        Me.lblSOBS.BackColor = System.Drawing.Color.Transparent
        Me.lblSOBS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSOBS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOBS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSOBS.Location = New System.Drawing.Point(20, 132)
        Me.lblSOBS.Name = "lblSOBS"
        Me.lblSOBS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSOBS.Size = New System.Drawing.Size(137, 17)
        Me.lblSOBS.TabIndex = 108
        Me.lblSOBS.Text = "Buy / Sell"
        '
        'lblSOQty
        '
        Me.lblSOQty.BackColor = System.Drawing.Color.Transparent
        Me.lblSOQty.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSOQty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOQty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSOQty.Location = New System.Drawing.Point(20, 104)
        Me.lblSOQty.Name = "lblSOQty"
        Me.lblSOQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSOQty.Size = New System.Drawing.Size(137, 17)
        Me.lblSOQty.TabIndex = 107
        Me.lblSOQty.Text = "Quantity"
        '
        'lblSOPrice
        '
        Me.lblSOPrice.BackColor = System.Drawing.Color.Transparent
        Me.lblSOPrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSOPrice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOPrice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSOPrice.Location = New System.Drawing.Point(20, 76)
        Me.lblSOPrice.Name = "lblSOPrice"
        Me.lblSOPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSOPrice.Size = New System.Drawing.Size(137, 17)
        Me.lblSOPrice.TabIndex = 106
        Me.lblSOPrice.Text = "Price"
        '
        'lblSOCont
        '
        Me.lblSOCont.BackColor = System.Drawing.Color.Transparent
        Me.lblSOCont.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSOCont.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOCont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSOCont.Location = New System.Drawing.Point(20, 48)
        Me.lblSOCont.Name = "lblSOCont"
        Me.lblSOCont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSOCont.Size = New System.Drawing.Size(137, 17)
        Me.lblSOCont.TabIndex = 105
        Me.lblSOCont.Text = "Contract"
        '
        'lblSOAC
        '
        Me.lblSOAC.BackColor = System.Drawing.Color.Transparent
        Me.lblSOAC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSOAC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOAC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSOAC.Location = New System.Drawing.Point(20, 20)
        Me.lblSOAC.Name = "lblSOAC"
        Me.lblSOAC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSOAC.Size = New System.Drawing.Size(137, 17)
        Me.lblSOAC.TabIndex = 104
        Me.lblSOAC.Text = "A/C"
        '
        'cmdSOCdAdd
        '
        Me.cmdSOCdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSOCdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSOCdAdd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSOCdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSOCdAdd.Location = New System.Drawing.Point(200, 168)
        Me.cmdSOCdAdd.Name = "cmdSOCdAdd"
        Me.cmdSOCdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSOCdAdd.Size = New System.Drawing.Size(73, 21)
        Me.cmdSOCdAdd.TabIndex = 58
        Me.cmdSOCdAdd.Text = "Add"
        '
        'cmdSOCdRmv
        '
        Me.cmdSOCdRmv.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSOCdRmv.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSOCdRmv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSOCdRmv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSOCdRmv.Location = New System.Drawing.Point(536, 356)
        Me.cmdSOCdRmv.Name = "cmdSOCdRmv"
        Me.cmdSOCdRmv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSOCdRmv.Size = New System.Drawing.Size(88, 32)
        Me.cmdSOCdRmv.TabIndex = 60
        Me.cmdSOCdRmv.Text = "Remove"
        '
        'cmdSOCdAmd
        '
        Me.cmdSOCdAmd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSOCdAmd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSOCdAmd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSOCdAmd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSOCdAmd.Location = New System.Drawing.Point(536, 300)
        Me.cmdSOCdAmd.Name = "cmdSOCdAmd"
        Me.cmdSOCdAmd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSOCdAmd.Size = New System.Drawing.Size(88, 32)
        Me.cmdSOCdAmd.TabIndex = 59
        Me.cmdSOCdAmd.Text = "Amend"
        '
        'lblSOOrder
        '
        Me.lblSOOrder.BackColor = System.Drawing.Color.Transparent
        Me.lblSOOrder.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSOOrder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOOrder.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSOOrder.Location = New System.Drawing.Point(24, 40)
        Me.lblSOOrder.Name = "lblSOOrder"
        Me.lblSOOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSOOrder.Size = New System.Drawing.Size(81, 17)
        Me.lblSOOrder.TabIndex = 110
        Me.lblSOOrder.Text = "Order"
        '
        'lblSOSO
        '
        Me.lblSOSO.BackColor = System.Drawing.Color.Transparent
        Me.lblSOSO.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSOSO.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSOSO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblSOSO.Location = New System.Drawing.Point(20, 8)
        Me.lblSOSO.Name = "lblSOSO"
        Me.lblSOSO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSOSO.Size = New System.Drawing.Size(153, 29)
        Me.lblSOSO.TabIndex = 109
        Me.lblSOSO.Text = "Stored Order"
        '
        '_sstMisc_TabPage5
        '
        Me._sstMisc_TabPage5.Controls.Add(Me.lblAdvTitle)
        Me._sstMisc_TabPage5.Controls.Add(Me.lblAdvName)
        Me._sstMisc_TabPage5.Controls.Add(Me.cmdAdvDisplay)
        Me._sstMisc_TabPage5.Controls.Add(Me.cmdAdvS)
        Me._sstMisc_TabPage5.Controls.Add(Me.cboAdvAcct)
        Me._sstMisc_TabPage5.Controls.Add(Me.lblAdvAC)
        Me._sstMisc_TabPage5.Controls.Add(Me.fgStk)
        Me._sstMisc_TabPage5.Controls.Add(Me.lblAdvUpTime)
        Me._sstMisc_TabPage5.Controls.Add(Me.lblUpdate)
        Me._sstMisc_TabPage5.Controls.Add(Me.sst_Adv2)
        Me._sstMisc_TabPage5.Location = New System.Drawing.Point(4, 22)
        Me._sstMisc_TabPage5.Name = "_sstMisc_TabPage5"
        Me._sstMisc_TabPage5.Size = New System.Drawing.Size(642, 510)
        Me._sstMisc_TabPage5.TabIndex = 5
        Me._sstMisc_TabPage5.Text = "Misc"
        '
        'lblAdvTitle
        '
        Me.lblAdvTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAdvTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblAdvTitle.Name = "lblAdvTitle"
        Me.lblAdvTitle.Size = New System.Drawing.Size(88, 16)
        Me.lblAdvTitle.TabIndex = 135
        Me.lblAdvTitle.Text = "Stock Asset"
        '
        'lblAdvName
        '
        Me.lblAdvName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvName.Location = New System.Drawing.Point(344, 16)
        Me.lblAdvName.Name = "lblAdvName"
        Me.lblAdvName.Size = New System.Drawing.Size(288, 24)
        Me.lblAdvName.TabIndex = 134
        Me.lblAdvName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdAdvDisplay
        '
        Me.cmdAdvDisplay.Location = New System.Drawing.Point(264, 16)
        Me.cmdAdvDisplay.Name = "cmdAdvDisplay"
        Me.cmdAdvDisplay.Size = New System.Drawing.Size(64, 21)
        Me.cmdAdvDisplay.TabIndex = 133
        Me.cmdAdvDisplay.Text = "Display"
        '
        'cmdAdvS
        '
        Me.cmdAdvS.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdvS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdvS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdvS.Location = New System.Drawing.Point(240, 16)
        Me.cmdAdvS.Name = "cmdAdvS"
        Me.cmdAdvS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdvS.Size = New System.Drawing.Size(17, 21)
        Me.cmdAdvS.TabIndex = 132
        Me.cmdAdvS.TabStop = False
        Me.cmdAdvS.Text = "S"
        '
        'cboAdvAcct
        '
        Me.cboAdvAcct.BackColor = System.Drawing.Color.Gold
        Me.cboAdvAcct.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAdvAcct.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAdvAcct.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAdvAcct.Location = New System.Drawing.Point(136, 16)
        Me.cboAdvAcct.Name = "cboAdvAcct"
        Me.cboAdvAcct.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAdvAcct.Size = New System.Drawing.Size(97, 22)
        Me.cboAdvAcct.TabIndex = 131
        '
        'lblAdvAC
        '
        Me.lblAdvAC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvAC.Location = New System.Drawing.Point(96, 16)
        Me.lblAdvAC.Name = "lblAdvAC"
        Me.lblAdvAC.Size = New System.Drawing.Size(40, 16)
        Me.lblAdvAC.TabIndex = 130
        Me.lblAdvAC.Text = "A/C"
        '
        'fgStk
        '
        Me.fgStk.AllowEditing = False
        Me.fgStk.ColumnInfo = "6,0,0,0,0,90,Columns:0{Width:75;Caption:""Stock"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Caption:""Market Price"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:97;Caption:""Uncover Qty" & _
        """;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:95;Caption:""Cover Qty"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:88;Caption:""Total Qty"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:120;Caption:""Total Value"";" & _
        "}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgStk.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgStk.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgStk.Location = New System.Drawing.Point(8, 40)
        Me.fgStk.Name = "fgStk"
        Me.fgStk.Rows.Count = 1
        Me.fgStk.Rows.DefaultSize = 18
        Me.fgStk.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgStk.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.AlwaysVisible
        Me.fgStk.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgStk.ShowSort = False
        Me.fgStk.Size = New System.Drawing.Size(632, 168)
        Me.fgStk.StyleInfo = "Normal{Font:Arial, 9pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:255, 224, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:Cont" & _
        "rolText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeC" & _
        "olor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackCo" & _
        "lor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Selec" & _
        "tedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtota" & _
        "l0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Sub" & _
        "total2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subto" & _
        "tal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgStk.TabIndex = 129
        '
        'lblAdvUpTime
        '
        Me.lblAdvUpTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblAdvUpTime.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvUpTime.Location = New System.Drawing.Point(416, 200)
        Me.lblAdvUpTime.Name = "lblAdvUpTime"
        Me.lblAdvUpTime.Size = New System.Drawing.Size(224, 24)
        Me.lblAdvUpTime.TabIndex = 125
        Me.lblAdvUpTime.Text = "01/01/2008 00:00:00PM"
        Me.lblAdvUpTime.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblAdvUpTime.Visible = False
        '
        'lblUpdate
        '
        Me.lblUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblUpdate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdate.Location = New System.Drawing.Point(264, 200)
        Me.lblUpdate.Name = "lblUpdate"
        Me.lblUpdate.Size = New System.Drawing.Size(152, 24)
        Me.lblUpdate.TabIndex = 124
        Me.lblUpdate.Text = "Last Update"
        Me.lblUpdate.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.lblUpdate.Visible = False
        '
        'sst_Adv2
        '
        Me.sst_Adv2.Controls.Add(Me.TabPage1)
        Me.sst_Adv2.Controls.Add(Me.TabPage2)
        Me.sst_Adv2.Controls.Add(Me.TabPage3)
        Me.sst_Adv2.Location = New System.Drawing.Point(0, 208)
        Me.sst_Adv2.Name = "sst_Adv2"
        Me.sst_Adv2.SelectedIndex = 0
        Me.sst_Adv2.Size = New System.Drawing.Size(640, 276)
        Me.sst_Adv2.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lblAdvCover)
        Me.TabPage1.Controls.Add(Me.lblAdvTransfer)
        Me.TabPage1.Controls.Add(Me.lblCutOff)
        Me.TabPage1.Controls.Add(Me.lblExecDate)
        Me.TabPage1.Controls.Add(Me.dtpTranExecDate)
        Me.TabPage1.Controls.Add(Me.cmdAdvClear1)
        Me.TabPage1.Controls.Add(Me.txtAdvStockAC2)
        Me.TabPage1.Controls.Add(Me.lblAdvStock2)
        Me.TabPage1.Controls.Add(Me.lblAdvTo2)
        Me.TabPage1.Controls.Add(Me.txtAdvOptionAC2)
        Me.TabPage1.Controls.Add(Me.lblAdvOption2)
        Me.TabPage1.Controls.Add(Me.lblAdvFrom2)
        Me.TabPage1.Controls.Add(Me.vsudAdvQty2)
        Me.TabPage1.Controls.Add(Me.txtAdvQty2)
        Me.TabPage1.Controls.Add(Me.lblAdvQty2)
        Me.TabPage1.Controls.Add(Me.cboAdvStock2)
        Me.TabPage1.Controls.Add(Me.lblStock2)
        Me.TabPage1.Controls.Add(Me.cmdAdvSubmit1)
        Me.TabPage1.Controls.Add(Me.txtAdvOptionAC1)
        Me.TabPage1.Controls.Add(Me.lblAdvOption1)
        Me.TabPage1.Controls.Add(Me.lblAdvTo1)
        Me.TabPage1.Controls.Add(Me.txtAdvStockAC1)
        Me.TabPage1.Controls.Add(Me.lblAdvStock1)
        Me.TabPage1.Controls.Add(Me.lblAdvFrom1)
        Me.TabPage1.Controls.Add(Me.vsudAdvQty1)
        Me.TabPage1.Controls.Add(Me.txtAdvQty1)
        Me.TabPage1.Controls.Add(Me.lblAdvQty1)
        Me.TabPage1.Controls.Add(Me.cboAdvStock1)
        Me.TabPage1.Controls.Add(Me.lblStock1)
        Me.TabPage1.Controls.Add(Me.rAdvBtn2)
        Me.TabPage1.Controls.Add(Me.rAdvBtn1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(632, 269)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Account Transfer"
        '
        'lblAdvCover
        '
        Me.lblAdvCover.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvCover.Location = New System.Drawing.Point(16, 228)
        Me.lblAdvCover.Name = "lblAdvCover"
        Me.lblAdvCover.Size = New System.Drawing.Size(128, 16)
        Me.lblAdvCover.TabIndex = 119
        Me.lblAdvCover.Text = "Cover/Uncover"
        '
        'lblAdvTransfer
        '
        Me.lblAdvTransfer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvTransfer.Location = New System.Drawing.Point(16, 206)
        Me.lblAdvTransfer.Name = "lblAdvTransfer"
        Me.lblAdvTransfer.Size = New System.Drawing.Size(128, 16)
        Me.lblAdvTransfer.TabIndex = 118
        Me.lblAdvTransfer.Text = "Transfer"
        '
        'lblCutOff
        '
        Me.lblCutOff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCutOff.Location = New System.Drawing.Point(16, 180)
        Me.lblCutOff.Name = "lblCutOff"
        Me.lblCutOff.Size = New System.Drawing.Size(88, 16)
        Me.lblCutOff.TabIndex = 117
        Me.lblCutOff.Text = "Cut-Off Time:"
        '
        'lblExecDate
        '
        Me.lblExecDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExecDate.Location = New System.Drawing.Point(160, 180)
        Me.lblExecDate.Name = "lblExecDate"
        Me.lblExecDate.Size = New System.Drawing.Size(88, 16)
        Me.lblExecDate.TabIndex = 310
        Me.lblExecDate.Text = "Execute Date:"
        '
        'dtpTranExecDate
        '
        Me.dtpTranExecDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpTranExecDate.Location = New System.Drawing.Point(250, 180)
        Me.dtpTranExecDate.Name = "dtpTranExecDate"
        Me.dtpTranExecDate.Size = New System.Drawing.Size(106, 20)
        Me.dtpTranExecDate.TabIndex = 309
        Me.dtpTranExecDate.MinDate = Date.Today
        '
        'cmdAdvClear1
        '
        Me.cmdAdvClear1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvClear1.Location = New System.Drawing.Point(536, 204)
        Me.cmdAdvClear1.Name = "cmdAdvClear1"
        Me.cmdAdvClear1.Size = New System.Drawing.Size(88, 32)
        Me.cmdAdvClear1.TabIndex = 116
        Me.cmdAdvClear1.Text = "Reset"
        '
        'txtAdvStockAC2
        '
        Me.txtAdvStockAC2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAdvStockAC2.Enabled = False
        Me.txtAdvStockAC2.Location = New System.Drawing.Point(536, 124)
        Me.txtAdvStockAC2.Name = "txtAdvStockAC2"
        Me.txtAdvStockAC2.Size = New System.Drawing.Size(72, 20)
        Me.txtAdvStockAC2.TabIndex = 115
        Me.txtAdvStockAC2.Text = ""
        '
        'lblAdvStock2
        '
        Me.lblAdvStock2.Enabled = False
        Me.lblAdvStock2.Location = New System.Drawing.Point(448, 124)
        Me.lblAdvStock2.Name = "lblAdvStock2"
        Me.lblAdvStock2.Size = New System.Drawing.Size(88, 23)
        Me.lblAdvStock2.TabIndex = 114
        Me.lblAdvStock2.Text = "Stock A/C"
        '
        'lblAdvTo2
        '
        Me.lblAdvTo2.Enabled = False
        Me.lblAdvTo2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblAdvTo2.Location = New System.Drawing.Point(448, 100)
        Me.lblAdvTo2.Name = "lblAdvTo2"
        Me.lblAdvTo2.Size = New System.Drawing.Size(56, 23)
        Me.lblAdvTo2.TabIndex = 113
        Me.lblAdvTo2.Text = "To"
        '
        'txtAdvOptionAC2
        '
        Me.txtAdvOptionAC2.Enabled = False
        Me.txtAdvOptionAC2.Location = New System.Drawing.Point(328, 124)
        Me.txtAdvOptionAC2.Name = "txtAdvOptionAC2"
        Me.txtAdvOptionAC2.ReadOnly = True
        Me.txtAdvOptionAC2.Size = New System.Drawing.Size(72, 20)
        Me.txtAdvOptionAC2.TabIndex = 112
        Me.txtAdvOptionAC2.Text = ""
        '
        'lblAdvOption2
        '
        Me.lblAdvOption2.Enabled = False
        Me.lblAdvOption2.Location = New System.Drawing.Point(240, 124)
        Me.lblAdvOption2.Name = "lblAdvOption2"
        Me.lblAdvOption2.Size = New System.Drawing.Size(88, 23)
        Me.lblAdvOption2.TabIndex = 111
        Me.lblAdvOption2.Text = "Stock Option A/C"
        '
        'lblAdvFrom2
        '
        Me.lblAdvFrom2.Enabled = False
        Me.lblAdvFrom2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvFrom2.Location = New System.Drawing.Point(240, 100)
        Me.lblAdvFrom2.Name = "lblAdvFrom2"
        Me.lblAdvFrom2.Size = New System.Drawing.Size(56, 23)
        Me.lblAdvFrom2.TabIndex = 110
        Me.lblAdvFrom2.Text = "From"
        '
        'vsudAdvQty2
        '
        Me.vsudAdvQty2.Enabled = False
        Me.vsudAdvQty2.Location = New System.Drawing.Point(592, 156)
        Me.vsudAdvQty2.Name = "vsudAdvQty2"
        Me.vsudAdvQty2.Size = New System.Drawing.Size(16, 20)
        Me.vsudAdvQty2.TabIndex = 109
        '
        'txtAdvQty2
        '
        Me.txtAdvQty2.Enabled = False
        Me.txtAdvQty2.Location = New System.Drawing.Point(496, 156)
        Me.txtAdvQty2.Name = "txtAdvQty2"
        Me.txtAdvQty2.Size = New System.Drawing.Size(96, 20)
        Me.txtAdvQty2.TabIndex = 108
        Me.txtAdvQty2.Text = "0"
        '
        'lblAdvQty2
        '
        Me.lblAdvQty2.Enabled = False
        Me.lblAdvQty2.Location = New System.Drawing.Point(448, 156)
        Me.lblAdvQty2.Name = "lblAdvQty2"
        Me.lblAdvQty2.Size = New System.Drawing.Size(48, 23)
        Me.lblAdvQty2.TabIndex = 107
        Me.lblAdvQty2.Text = "Quantity"
        '
        'cboAdvStock2
        '
        Me.cboAdvStock2.BackColor = System.Drawing.SystemColors.Window
        Me.cboAdvStock2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAdvStock2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdvStock2.Enabled = False
        Me.cboAdvStock2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAdvStock2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAdvStock2.Location = New System.Drawing.Point(304, 156)
        Me.cboAdvStock2.Name = "cboAdvStock2"
        Me.cboAdvStock2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAdvStock2.Size = New System.Drawing.Size(96, 22)
        Me.cboAdvStock2.TabIndex = 106
        '
        'lblStock2
        '
        Me.lblStock2.Enabled = False
        Me.lblStock2.Location = New System.Drawing.Point(240, 156)
        Me.lblStock2.Name = "lblStock2"
        Me.lblStock2.Size = New System.Drawing.Size(64, 23)
        Me.lblStock2.TabIndex = 105
        Me.lblStock2.Text = "Stock"
        '
        'cmdAdvSubmit1
        '
        Me.cmdAdvSubmit1.Enabled = False
        Me.cmdAdvSubmit1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvSubmit1.Location = New System.Drawing.Point(432, 204)
        Me.cmdAdvSubmit1.Name = "cmdAdvSubmit1"
        Me.cmdAdvSubmit1.Size = New System.Drawing.Size(88, 32)
        Me.cmdAdvSubmit1.TabIndex = 104
        Me.cmdAdvSubmit1.Text = "Submit"
        '
        'txtAdvOptionAC1
        '
        Me.txtAdvOptionAC1.Enabled = False
        Me.txtAdvOptionAC1.Location = New System.Drawing.Point(536, 38)
        Me.txtAdvOptionAC1.Name = "txtAdvOptionAC1"
        Me.txtAdvOptionAC1.ReadOnly = True
        Me.txtAdvOptionAC1.Size = New System.Drawing.Size(72, 20)
        Me.txtAdvOptionAC1.TabIndex = 103
        Me.txtAdvOptionAC1.Text = ""
        '
        'lblAdvOption1
        '
        Me.lblAdvOption1.Enabled = False
        Me.lblAdvOption1.Location = New System.Drawing.Point(448, 38)
        Me.lblAdvOption1.Name = "lblAdvOption1"
        Me.lblAdvOption1.Size = New System.Drawing.Size(88, 23)
        Me.lblAdvOption1.TabIndex = 102
        Me.lblAdvOption1.Text = "Stock Option A/C"
        '
        'lblAdvTo1
        '
        Me.lblAdvTo1.Enabled = False
        Me.lblAdvTo1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblAdvTo1.Location = New System.Drawing.Point(448, 14)
        Me.lblAdvTo1.Name = "lblAdvTo1"
        Me.lblAdvTo1.Size = New System.Drawing.Size(56, 23)
        Me.lblAdvTo1.TabIndex = 101
        Me.lblAdvTo1.Text = "To"
        '
        'txtAdvStockAC1
        '
        Me.txtAdvStockAC1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAdvStockAC1.Enabled = False
        Me.txtAdvStockAC1.Location = New System.Drawing.Point(328, 38)
        Me.txtAdvStockAC1.Name = "txtAdvStockAC1"
        Me.txtAdvStockAC1.Size = New System.Drawing.Size(72, 20)
        Me.txtAdvStockAC1.TabIndex = 100
        Me.txtAdvStockAC1.Text = ""
        '
        'lblAdvStock1
        '
        Me.lblAdvStock1.Enabled = False
        Me.lblAdvStock1.Location = New System.Drawing.Point(240, 38)
        Me.lblAdvStock1.Name = "lblAdvStock1"
        Me.lblAdvStock1.Size = New System.Drawing.Size(88, 23)
        Me.lblAdvStock1.TabIndex = 99
        Me.lblAdvStock1.Text = "Stock A/C"
        '
        'lblAdvFrom1
        '
        Me.lblAdvFrom1.Enabled = False
        Me.lblAdvFrom1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvFrom1.Location = New System.Drawing.Point(240, 14)
        Me.lblAdvFrom1.Name = "lblAdvFrom1"
        Me.lblAdvFrom1.Size = New System.Drawing.Size(56, 23)
        Me.lblAdvFrom1.TabIndex = 98
        Me.lblAdvFrom1.Text = "From"
        '
        'vsudAdvQty1
        '
        Me.vsudAdvQty1.Enabled = False
        Me.vsudAdvQty1.Location = New System.Drawing.Point(592, 70)
        Me.vsudAdvQty1.Name = "vsudAdvQty1"
        Me.vsudAdvQty1.Size = New System.Drawing.Size(16, 20)
        Me.vsudAdvQty1.TabIndex = 97
        '
        'txtAdvQty1
        '
        Me.txtAdvQty1.Enabled = False
        Me.txtAdvQty1.Location = New System.Drawing.Point(496, 70)
        Me.txtAdvQty1.Name = "txtAdvQty1"
        Me.txtAdvQty1.Size = New System.Drawing.Size(96, 20)
        Me.txtAdvQty1.TabIndex = 34
        Me.txtAdvQty1.Text = "0"
        '
        'lblAdvQty1
        '
        Me.lblAdvQty1.Enabled = False
        Me.lblAdvQty1.Location = New System.Drawing.Point(448, 70)
        Me.lblAdvQty1.Name = "lblAdvQty1"
        Me.lblAdvQty1.Size = New System.Drawing.Size(48, 23)
        Me.lblAdvQty1.TabIndex = 33
        Me.lblAdvQty1.Text = "Quantity"
        '
        'cboAdvStock1
        '
        Me.cboAdvStock1.BackColor = System.Drawing.SystemColors.Window
        Me.cboAdvStock1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAdvStock1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdvStock1.Enabled = False
        Me.cboAdvStock1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAdvStock1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAdvStock1.Location = New System.Drawing.Point(304, 70)
        Me.cboAdvStock1.Name = "cboAdvStock1"
        Me.cboAdvStock1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAdvStock1.Size = New System.Drawing.Size(96, 22)
        Me.cboAdvStock1.TabIndex = 32
        '
        'lblStock1
        '
        Me.lblStock1.Enabled = False
        Me.lblStock1.Location = New System.Drawing.Point(240, 70)
        Me.lblStock1.Name = "lblStock1"
        Me.lblStock1.Size = New System.Drawing.Size(64, 23)
        Me.lblStock1.TabIndex = 2
        Me.lblStock1.Text = "Stock"
        '
        'rAdvBtn2
        '
        Me.rAdvBtn2.Location = New System.Drawing.Point(16, 100)
        Me.rAdvBtn2.Name = "rAdvBtn2"
        Me.rAdvBtn2.Size = New System.Drawing.Size(216, 24)
        Me.rAdvBtn2.TabIndex = 1
        Me.rAdvBtn2.Text = "From Stock Option A/C to Stock A/C"
        '
        'rAdvBtn1
        '
        Me.rAdvBtn1.Location = New System.Drawing.Point(16, 12)
        Me.rAdvBtn1.Name = "rAdvBtn1"
        Me.rAdvBtn1.Size = New System.Drawing.Size(216, 24)
        Me.rAdvBtn1.TabIndex = 0
        Me.rAdvBtn1.Text = "From Stock A/C to Stock Option A/C"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lblAdvCover2)
        Me.TabPage2.Controls.Add(Me.lblAdvTransfer2)
        Me.TabPage2.Controls.Add(Me.lblCutOff2)
        Me.TabPage2.Controls.Add(Me.cmdAdvClear3)
        Me.TabPage2.Controls.Add(Me.cmdAdvSubmit2)
        Me.TabPage2.Controls.Add(Me.lblAdvCall)
        Me.TabPage2.Controls.Add(Me.fgMiniPositions)
        Me.TabPage2.Controls.Add(Me.vsudAdvQty3)
        Me.TabPage2.Controls.Add(Me.txtAdvQty3)
        Me.TabPage2.Controls.Add(Me.lblAdvQty3)
        Me.TabPage2.Controls.Add(Me.cboAdvStock3)
        Me.TabPage2.Controls.Add(Me.lblStock3)
        Me.TabPage2.Controls.Add(Me.txtAdvOptionAC3)
        Me.TabPage2.Controls.Add(Me.lblAdvOption3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(632, 269)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Cover/ Uncover"
        '
        'lblAdvCover2
        '
        Me.lblAdvCover2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvCover2.Location = New System.Drawing.Point(16, 228)
        Me.lblAdvCover2.Name = "lblAdvCover2"
    End Sub


End Class

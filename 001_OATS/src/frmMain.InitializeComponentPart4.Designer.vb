Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        '
        'lblAdvCover2
        '
        Me.lblAdvCover2.Size = New System.Drawing.Size(128, 16)
        Me.lblAdvCover2.TabIndex = 122
        Me.lblAdvCover2.Text = "Cover/Uncover"
        '
        'lblAdvTransfer2
        '
        Me.lblAdvTransfer2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvTransfer2.Location = New System.Drawing.Point(16, 206)
        Me.lblAdvTransfer2.Name = "lblAdvTransfer2"
        Me.lblAdvTransfer2.Size = New System.Drawing.Size(128, 16)
        Me.lblAdvTransfer2.TabIndex = 121
        Me.lblAdvTransfer2.Text = "Transfer"
        '
        'lblCutOff2
        '
        Me.lblCutOff2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCutOff2.Location = New System.Drawing.Point(16, 180)
        Me.lblCutOff2.Name = "lblCutOff2"
        Me.lblCutOff2.Size = New System.Drawing.Size(88, 16)
        Me.lblCutOff2.TabIndex = 120
        Me.lblCutOff2.Text = "Cut-Off Time:"
        '
        'cmdAdvClear3
        '
        Me.cmdAdvClear3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvClear3.Location = New System.Drawing.Point(536, 204)
        Me.cmdAdvClear3.Name = "cmdAdvClear3"
        Me.cmdAdvClear3.Size = New System.Drawing.Size(88, 32)
        Me.cmdAdvClear3.TabIndex = 117
        Me.cmdAdvClear3.Text = "Reset"
        '
        'cmdAdvSubmit2
        '
        Me.cmdAdvSubmit2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvSubmit2.Location = New System.Drawing.Point(432, 204)
        Me.cmdAdvSubmit2.Name = "cmdAdvSubmit2"
        Me.cmdAdvSubmit2.Size = New System.Drawing.Size(88, 32)
        Me.cmdAdvSubmit2.TabIndex = 112
        Me.cmdAdvSubmit2.Text = "Submit"
        '
        'lblAdvCall
        '
        Me.lblAdvCall.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvCall.Location = New System.Drawing.Point(8, 8)
        Me.lblAdvCall.Name = "lblAdvCall"
        Me.lblAdvCall.Size = New System.Drawing.Size(168, 24)
        Me.lblAdvCall.TabIndex = 111
        Me.lblAdvCall.Text = "Available (Short Call)"
        '
        'fgMiniPositions
        '
        Me.fgMiniPositions.ColumnInfo = "8,0,0,0,0,90,Columns:0{Width:34;Style:""DataType:System.Boolean;TextAlign:LeftCe" & _
            "nter;ImageAlign:CenterCenter;""" & ";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:70;Caption:""Stock"";AllowEditing:F" & _
            "alse;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:100;Caption:""Contract"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:70;Caption:""B Qty"";A" & _
            "llowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:70;Caption:""A Qty"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:70;Caption:""N" & _
            "et Qty"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:70;Caption:""Cover"";AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:" & _
            "90;Caption:""Action"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgMiniPositions.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgMiniPositions.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.fgMiniPositions.Location = New System.Drawing.Point(8, 32)
        Me.fgMiniPositions.Name = "fgMiniPositions"
        Me.fgMiniPositions.Rows.Count = 1
        Me.fgMiniPositions.Rows.DefaultSize = 18
        Me.fgMiniPositions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgMiniPositions.ScrollOptions = CType(1, C1.Win.C1FlexGrid.ScrollFlags)
        Me.fgMiniPositions.ShowButtons = CType(2, C1.Win.C1FlexGrid.ShowButtonsEnum)
        Me.fgMiniPositions.ShowSort = False
        Me.fgMiniPositions.Size = New System.Drawing.Size(616, 110)
        Me.fgMiniPositions.StyleInfo = "Normal{Font:Arial, 9pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:255, 224, 192;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixe" & _
            "d{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;Backgrou" & _
            "ndImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{" & _
            "}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fro" & _
            "zen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;" & _
            "}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor:Black;" & _
            "ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:Con" & _
            "trolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{Back" & _
            "Color:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{" & _
            "BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgMiniPositions.TabIndex = 109
        '
        'vsudAdvQty3
        '
        Me.vsudAdvQty3.Location = New System.Drawing.Point(392, 180)
        Me.vsudAdvQty3.Name = "vsudAdvQty3"
        Me.vsudAdvQty3.Size = New System.Drawing.Size(16, 20)
        Me.vsudAdvQty3.TabIndex = 106
        '
        'txtAdvQty3
        '
        Me.txtAdvQty3.Location = New System.Drawing.Point(296, 180)
        Me.txtAdvQty3.Name = "txtAdvQty3"
        Me.txtAdvQty3.Size = New System.Drawing.Size(96, 20)
        Me.txtAdvQty3.TabIndex = 105
        Me.txtAdvQty3.Text = "0"
        '
        'lblAdvQty3
        '
        Me.lblAdvQty3.Location = New System.Drawing.Point(232, 180)
        Me.lblAdvQty3.Name = "lblAdvQty3"
        Me.lblAdvQty3.Size = New System.Drawing.Size(48, 23)
        Me.lblAdvQty3.TabIndex = 104
        Me.lblAdvQty3.Text = "Quantity"
        '
        'cboAdvStock3
        '
        Me.cboAdvStock3.BackColor = System.Drawing.SystemColors.Window
        Me.cboAdvStock3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAdvStock3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdvStock3.Enabled = False
        Me.cboAdvStock3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAdvStock3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAdvStock3.Location = New System.Drawing.Point(312, 148)
        Me.cboAdvStock3.Name = "cboAdvStock3"
        Me.cboAdvStock3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAdvStock3.Size = New System.Drawing.Size(96, 22)
        Me.cboAdvStock3.TabIndex = 103
        '
        'lblStock3
        '
        Me.lblStock3.Location = New System.Drawing.Point(232, 148)
        Me.lblStock3.Name = "lblStock3"
        Me.lblStock3.Size = New System.Drawing.Size(64, 23)
        Me.lblStock3.TabIndex = 102
        Me.lblStock3.Text = "Stock"
        '
        'txtAdvOptionAC3
        '
        Me.txtAdvOptionAC3.Location = New System.Drawing.Point(112, 148)
        Me.txtAdvOptionAC3.Name = "txtAdvOptionAC3"
        Me.txtAdvOptionAC3.ReadOnly = True
        Me.txtAdvOptionAC3.Size = New System.Drawing.Size(80, 20)
        Me.txtAdvOptionAC3.TabIndex = 101
        Me.txtAdvOptionAC3.Text = ""
        '
        'lblAdvOption3
        '
        Me.lblAdvOption3.Location = New System.Drawing.Point(16, 148)
        Me.lblAdvOption3.Name = "lblAdvOption3"
        Me.lblAdvOption3.Size = New System.Drawing.Size(88, 23)
        Me.lblAdvOption3.TabIndex = 0
        Me.lblAdvOption3.Text = "Stock Option A/C"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtAdvFilterAC)
        Me.TabPage3.Controls.Add(Me.cmdAdvRefresh)
        Me.TabPage3.Controls.Add(Me.chkAdvInput)
        Me.TabPage3.Controls.Add(Me.cmdAdvPrt)
        Me.TabPage3.Controls.Add(Me.chkAdvFilterAC)
        Me.TabPage3.Controls.Add(Me.cmdAdvCancel)
        Me.TabPage3.Controls.Add(Me.fgInputLog)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(632, 269)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Input Status"
        '
        'txtAdvFilterAC
        '
        Me.txtAdvFilterAC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAdvFilterAC.Location = New System.Drawing.Point(8, 8)
        Me.txtAdvFilterAC.Name = "txtAdvFilterAC"
        Me.txtAdvFilterAC.Size = New System.Drawing.Size(56, 20)
        Me.txtAdvFilterAC.TabIndex = 131
        Me.txtAdvFilterAC.Text = ""
        '
        'cmdAdvRefresh
        '
        Me.cmdAdvRefresh.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvRefresh.Location = New System.Drawing.Point(200, 8)
        Me.cmdAdvRefresh.Name = "cmdAdvRefresh"
        Me.cmdAdvRefresh.Size = New System.Drawing.Size(64, 24)
        Me.cmdAdvRefresh.TabIndex = 130
        Me.cmdAdvRefresh.Text = "Display"
        '
        'chkAdvInput
        '
        Me.chkAdvInput.Location = New System.Drawing.Point(128, 8)
        Me.chkAdvInput.Name = "chkAdvInput"
        Me.chkAdvInput.Size = New System.Drawing.Size(72, 24)
        Me.chkAdvInput.TabIndex = 129
        Me.chkAdvInput.Text = "My Input"
        '
        'cmdAdvPrt
        '
        Me.cmdAdvPrt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvPrt.Location = New System.Drawing.Point(272, 8)
        Me.cmdAdvPrt.Name = "cmdAdvPrt"
        Me.cmdAdvPrt.Size = New System.Drawing.Size(64, 24)
        Me.cmdAdvPrt.TabIndex = 128
        Me.cmdAdvPrt.Text = "Print"
        '
        'chkAdvFilterAC
        '
        Me.chkAdvFilterAC.Location = New System.Drawing.Point(72, 8)
        Me.chkAdvFilterAC.Name = "chkAdvFilterAC"
        Me.chkAdvFilterAC.Size = New System.Drawing.Size(56, 24)
        Me.chkAdvFilterAC.TabIndex = 126
        Me.chkAdvFilterAC.Text = "AC"
        '
        'cmdAdvCancel
        '
        Me.cmdAdvCancel.Enabled = False
        Me.cmdAdvCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdvCancel.Location = New System.Drawing.Point(528, 8)
        Me.cmdAdvCancel.Name = "cmdAdvCancel"
        Me.cmdAdvCancel.Size = New System.Drawing.Size(88, 24)
        Me.cmdAdvCancel.TabIndex = 113
        Me.cmdAdvCancel.Text = "Cancel Order"
        '
        'fgInputLog
        '
        Me.fgInputLog.AllowEditing = False
        Me.fgInputLog.ColumnInfo = "13,0,0,0,0,90,Columns:0{Width:75;Caption:""A/C Code"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:120;Caption:""Name"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:50;Caption:" & _
            """Stock"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Caption:""Qty"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:60;Caption:""Status"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:86;Caption:""Type"";}" & _
            Global.Microsoft.VisualBasic.ChrW(9) & "6{Caption:""From"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Caption:""To"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{Caption:""Inputter"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Width:" & _
            "130;Caption:""Input Time"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "10{Caption:""Withdraw"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "11{Caption:""Ref No"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "12{Width:130;Caption:" & _
            """Execute Date"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgInputLog.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgInputLog.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgInputLog.HighLight = C1.Win.C1FlexGrid.HighLightEnum.WithFocus
        Me.fgInputLog.Location = New System.Drawing.Point(0, 40)
        Me.fgInputLog.Name = "fgInputLog"
        Me.fgInputLog.Rows.Count = 1
        Me.fgInputLog.Rows.DefaultSize = 18
        Me.fgInputLog.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgInputLog.Size = New System.Drawing.Size(632, 210)
        Me.fgInputLog.StyleInfo = "Normal{Font:Arial, 9pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:Cont" & _
            "rolText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Hi" & _
            "ghlight{BackColor:49, 106, 197;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "S" & _
            "earch{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyA" & _
            "rea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTo" & _
            "tal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:C" & _
            "ontrolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor" & _
            ":ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:Con" & _
            "trolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "COLOR_MA{BackColor:Khaki;}" & Global.Microsoft.VisualBasic.ChrW(9) & "COL" & _
            "OR_RJ{BackColor:Silver;}" & Global.Microsoft.VisualBasic.ChrW(9) & "COLOR_WD{BackColor:Silver;}" & Global.Microsoft.VisualBasic.ChrW(9) & "COLOR_OP{BackColor:AliceBlue;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgInputLog.TabIndex = 4
        '
        '_sstMisc_TabPage6
        '
        Me._sstMisc_TabPage6.BackColor = System.Drawing.Color.Black
        Me._sstMisc_TabPage6.Controls.Add(Me.AxWebBrowser2)
        Me._sstMisc_TabPage6.Location = New System.Drawing.Point(4, 22)
        Me._sstMisc_TabPage6.Name = "_sstMisc_TabPage6"
        Me._sstMisc_TabPage6.Size = New System.Drawing.Size(642, 510)
        Me._sstMisc_TabPage6.TabIndex = 6
        Me._sstMisc_TabPage6.Text = "Chart"
        '
        'AxWebBrowser2
        '
        Me.AxWebBrowser2.ContainingControl = Me
        Me.AxWebBrowser2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxWebBrowser2.Enabled = True
        Me.AxWebBrowser2.Location = New System.Drawing.Point(0, 0)
        Me.AxWebBrowser2.OcxState = CType(resources.GetObject("AxWebBrowser2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWebBrowser2.Size = New System.Drawing.Size(642, 510)
        Me.AxWebBrowser2.TabIndex = 1
        '
        '_sstMisc_TabPage7
        '
        Me._sstMisc_TabPage7.Controls.Add(Me.AxWebBrowser3)
        Me._sstMisc_TabPage7.Location = New System.Drawing.Point(4, 22)
        Me._sstMisc_TabPage7.Name = "_sstMisc_TabPage7"
        Me._sstMisc_TabPage7.Size = New System.Drawing.Size(642, 490)
        Me._sstMisc_TabPage7.TabIndex = 7
        Me._sstMisc_TabPage7.Text = "News"
        '
        'AxWebBrowser3
        '
        Me.AxWebBrowser3.ContainingControl = Me
        Me.AxWebBrowser3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxWebBrowser3.Enabled = True
        Me.AxWebBrowser3.Location = New System.Drawing.Point(0, 0)
        Me.AxWebBrowser3.OcxState = CType(resources.GetObject("AxWebBrowser3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWebBrowser3.Size = New System.Drawing.Size(642, 490)
        Me.AxWebBrowser3.TabIndex = 2
        '
        '_sstMisc_TabPage3
        '
        Me._sstMisc_TabPage3.Controls.Add(Me.panel_serverAddress)
        Me._sstMisc_TabPage3.Controls.Add(Me.lblOPTADVIP)
        Me._sstMisc_TabPage3.Controls.Add(Me.lblSEHKFeedIP)
        Me._sstMisc_TabPage3.Controls.Add(Me.lblHKFEFeedIP)
        Me._sstMisc_TabPage3.Controls.Add(Me.lblWebservices)
        Me._sstMisc_TabPage3.Controls.Add(Me.cmdMonthCode)
        Me._sstMisc_TabPage3.Controls.Add(Me.cmdResetLayout)
        Me._sstMisc_TabPage3.Controls.Add(Me.fmSetACList)
        Me._sstMisc_TabPage3.Controls.Add(Me.fmSetEOS)
        Me._sstMisc_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._sstMisc_TabPage3.Name = "_sstMisc_TabPage3"
        Me._sstMisc_TabPage3.Size = New System.Drawing.Size(642, 510)
        Me._sstMisc_TabPage3.TabIndex = 3
        Me._sstMisc_TabPage3.Text = "Settings"
        '
        'panel_serverAddress
        '
        Me.panel_serverAddress.Location = New System.Drawing.Point(312, 488)
        Me.panel_serverAddress.Name = "panel_serverAddress"
        Me.panel_serverAddress.Size = New System.Drawing.Size(16, 16)
        Me.panel_serverAddress.TabIndex = 83
        '
        'lblOPTADVIP
        '
        Me.lblOPTADVIP.Location = New System.Drawing.Point(176, 488)
        Me.lblOPTADVIP.Name = "lblOPTADVIP"
        Me.lblOPTADVIP.Size = New System.Drawing.Size(88, 16)
        Me.lblOPTADVIP.TabIndex = 82
        Me.lblOPTADVIP.Text = "203.0.113.10"
        Me.lblOPTADVIP.Visible = False
        '
        'lblSEHKFeedIP
        '
        Me.lblSEHKFeedIP.Location = New System.Drawing.Point(88, 488)
        Me.lblSEHKFeedIP.Name = "lblSEHKFeedIP"
        Me.lblSEHKFeedIP.Size = New System.Drawing.Size(88, 16)
        Me.lblSEHKFeedIP.TabIndex = 81
        Me.lblSEHKFeedIP.Text = "203.0.113.10"
        Me.lblSEHKFeedIP.Visible = False
        '
        'lblHKFEFeedIP
        '
        Me.lblHKFEFeedIP.Location = New System.Drawing.Point(0, 488)
        Me.lblHKFEFeedIP.Name = "lblHKFEFeedIP"
        Me.lblHKFEFeedIP.Size = New System.Drawing.Size(88, 16)
        Me.lblHKFEFeedIP.TabIndex = 80
        Me.lblHKFEFeedIP.Text = "203.0.113.10"
        Me.lblHKFEFeedIP.Visible = False
        '
        'lblWebservices
        '
        Me.lblWebservices.Location = New System.Drawing.Point(0, 472)
        Me.lblWebservices.Name = "lblWebservices"
        Me.lblWebservices.Size = New System.Drawing.Size(288, 16)
        Me.lblWebservices.TabIndex = 79
        Me.lblWebservices.Text = "http://tradeservice.example/ATraderOp/RM.asmx"
        Me.lblWebservices.Visible = False
        '
        'cmdMonthCode
        '
        Me.cmdMonthCode.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMonthCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMonthCode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMonthCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMonthCode.Location = New System.Drawing.Point(8, 288)
        Me.cmdMonthCode.Name = "cmdMonthCode"
        Me.cmdMonthCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMonthCode.Size = New System.Drawing.Size(205, 25)
        Me.cmdMonthCode.TabIndex = 74
        Me.cmdMonthCode.Text = "Month Code"
        '
        'cmdResetLayout
        '
        Me.cmdResetLayout.BackColor = System.Drawing.SystemColors.Control
        Me.cmdResetLayout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResetLayout.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResetLayout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdResetLayout.Location = New System.Drawing.Point(8, 338)
        Me.cmdResetLayout.Name = "cmdResetLayout"
        Me.cmdResetLayout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResetLayout.Size = New System.Drawing.Size(130, 25)
        Me.cmdResetLayout.TabIndex = 308
        Me.cmdResetLayout.Text = "Reset Layout"
        '
        'fmSetACList
        '
        Me.fmSetACList.BackColor = System.Drawing.SystemColors.Control
        Me.fmSetACList.Controls.Add(Me.fgSetAC)
        Me.fmSetACList.Controls.Add(Me.cmdSetACOK)
        Me.fmSetACList.Controls.Add(Me.cmdSetACS)
        Me.fmSetACList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmSetACList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fmSetACList.Location = New System.Drawing.Point(328, 8)
        Me.fmSetACList.Name = "fmSetACList"
        Me.fmSetACList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmSetACList.Size = New System.Drawing.Size(304, 476)
        Me.fmSetACList.TabIndex = 70
        Me.fmSetACList.TabStop = False
        Me.fmSetACList.Text = "A/C List"
        '
        'fgSetAC
        '
        Me.fgSetAC.ColumnInfo = "3,0,0,0,0,85,Columns:0{Width:87;Caption:""Alias"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:78;Caption:""ACCode"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:85;Caption:" & _
            """Telephone"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgSetAC.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgSetAC.Location = New System.Drawing.Point(8, 16)
        Me.fgSetAC.Name = "fgSetAC"
        Me.fgSetAC.Rows.Count = 201
        Me.fgSetAC.Rows.DefaultSize = 17
        Me.fgSetAC.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgSetAC.Size = New System.Drawing.Size(272, 420)
        Me.fgSetAC.StyleInfo = "Normal{Font:Arial, 8pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:Cont" & _
            "rolText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Hi" & _
            "ghlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Sear" & _
            "ch{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyAre" & _
            "a{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTota" & _
            "l{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:Cont" & _
            "rolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:Co" & _
            "ntrolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:Co" & _
            "ntrolDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgSetAC.TabIndex = 74
        '
        'cmdSetACOK
        '
        Me.cmdSetACOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetACOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSetACOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetACOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetACOK.Location = New System.Drawing.Point(216, 444)
        Me.cmdSetACOK.Name = "cmdSetACOK"
        Me.cmdSetACOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSetACOK.Size = New System.Drawing.Size(61, 21)
        Me.cmdSetACOK.TabIndex = 73
        Me.cmdSetACOK.Text = "Set"
        '
        'cmdSetACS
        '
        Me.cmdSetACS.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetACS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSetACS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetACS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetACS.Location = New System.Drawing.Point(282, 32)
        Me.cmdSetACS.Name = "cmdSetACS"
        Me.cmdSetACS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSetACS.Size = New System.Drawing.Size(19, 21)
        Me.cmdSetACS.TabIndex = 72
        Me.cmdSetACS.TabStop = False
        Me.cmdSetACS.Text = "S"
        '
        'fmSetEOS
        '
        Me.fmSetEOS.BackColor = System.Drawing.SystemColors.Control
        Me.fmSetEOS.Controls.Add(Me.cboDefList)
        Me.fmSetEOS.Controls.Add(Me.lblSetDefList)
        Me.fmSetEOS.Controls.Add(Me.chkSetEOQty)
        Me.fmSetEOS.Controls.Add(Me.lblSetQty)
        Me.fmSetEOS.Controls.Add(Me.chkPerWarn)
        Me.fmSetEOS.Controls.Add(Me.txtPerWarn)
        Me.fmSetEOS.Controls.Add(Me.txtSetEODfQty)
        Me.fmSetEOS.Controls.Add(Me.txtSetEOMDfQty)
        Me.fmSetEOS.Controls.Add(Me.chkSetEODnPop)
        Me.fmSetEOS.Controls.Add(Me.chkSetEODnSnd)
        Me.fmSetEOS.Controls.Add(Me.cmdSetEOOK)
        Me.fmSetEOS.Controls.Add(Me.txtIPDevWarn)
        Me.fmSetEOS.Controls.Add(Me.chkIPWarn)
        Me.fmSetEOS.Controls.Add(Me.Label1)
        Me.fmSetEOS.Controls.Add(Me.lblSetDQty)
        Me.fmSetEOS.Controls.Add(Me.lblSetMaxDQty)
        Me.fmSetEOS.Controls.Add(Me.lblSetPop)
        Me.fmSetEOS.Controls.Add(Me.lblSetSound)
        Me.fmSetEOS.Controls.Add(Me.Label51)
        Me.fmSetEOS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmSetEOS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fmSetEOS.Location = New System.Drawing.Point(8, 8)
        Me.fmSetEOS.Name = "fmSetEOS"
        Me.fmSetEOS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmSetEOS.Size = New System.Drawing.Size(312, 272)
        Me.fmSetEOS.TabIndex = 62
        Me.fmSetEOS.TabStop = False
        Me.fmSetEOS.Text = "Enter Order Settings"
        '
        'cboDefList
        '
        Me.cboDefList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefList.Location = New System.Drawing.Point(200, 208)
        Me.cboDefList.Name = "cboDefList"
        Me.cboDefList.Size = New System.Drawing.Size(104, 22)
        Me.cboDefList.TabIndex = 135
        '
        'lblSetDefList
        '
        Me.lblSetDefList.Location = New System.Drawing.Point(16, 208)
        Me.lblSetDefList.Name = "lblSetDefList"
        Me.lblSetDefList.Size = New System.Drawing.Size(176, 16)
        Me.lblSetDefList.TabIndex = 134
        Me.lblSetDefList.Text = "Initial Market Data"
        '
        'chkSetEOQty
        '
        Me.chkSetEOQty.BackColor = System.Drawing.SystemColors.Control
        Me.chkSetEOQty.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSetEOQty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSetEOQty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSetEOQty.Location = New System.Drawing.Point(264, 128)
        Me.chkSetEOQty.Name = "chkSetEOQty"
        Me.chkSetEOQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSetEOQty.Size = New System.Drawing.Size(37, 21)
        Me.chkSetEOQty.TabIndex = 133
        '
        'lblSetQty
        '
        Me.lblSetQty.BackColor = System.Drawing.Color.Transparent
        Me.lblSetQty.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSetQty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetQty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSetQty.Location = New System.Drawing.Point(16, 128)
        Me.lblSetQty.Name = "lblSetQty"
        Me.lblSetQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSetQty.Size = New System.Drawing.Size(224, 17)
        Me.lblSetQty.TabIndex = 132
        Me.lblSetQty.Text = "Closable Contract Quantity Auto Fill"
        '
        'chkPerWarn
        '
        Me.chkPerWarn.BackColor = System.Drawing.SystemColors.Control
        Me.chkPerWarn.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPerWarn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPerWarn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPerWarn.Location = New System.Drawing.Point(16, 176)
        Me.chkPerWarn.Name = "chkPerWarn"
        Me.chkPerWarn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPerWarn.Size = New System.Drawing.Size(200, 21)
        Me.chkPerWarn.TabIndex = 130
        Me.chkPerWarn.Text = "Input Price Deviation Warning (%)"
        '
        'txtPerWarn
        '
        Me.txtPerWarn.AcceptsReturn = True
        Me.txtPerWarn.AutoSize = False
        Me.txtPerWarn.BackColor = System.Drawing.SystemColors.Window
        Me.txtPerWarn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPerWarn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPerWarn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPerWarn.Location = New System.Drawing.Point(240, 176)
        Me.txtPerWarn.MaxLength = 6
        Me.txtPerWarn.Name = "txtPerWarn"
        Me.txtPerWarn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPerWarn.Size = New System.Drawing.Size(61, 22)
        Me.txtPerWarn.TabIndex = 129
        Me.txtPerWarn.Text = ""
        Me.txtPerWarn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSetEODfQty
        '
        Me.txtSetEODfQty.AcceptsReturn = True
        Me.txtSetEODfQty.AutoSize = False
        Me.txtSetEODfQty.BackColor = System.Drawing.SystemColors.Window
        Me.txtSetEODfQty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSetEODfQty.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSetEODfQty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSetEODfQty.Location = New System.Drawing.Point(240, 28)
        Me.txtSetEODfQty.MaxLength = 6
        Me.txtSetEODfQty.Name = "txtSetEODfQty"
        Me.txtSetEODfQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSetEODfQty.Size = New System.Drawing.Size(61, 22)
        Me.txtSetEODfQty.TabIndex = 63
        Me.txtSetEODfQty.Text = ""
        Me.txtSetEODfQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSetEOMDfQty
        '
        Me.txtSetEOMDfQty.AcceptsReturn = True
        Me.txtSetEOMDfQty.AutoSize = False
        Me.txtSetEOMDfQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtSetEOMDfQty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSetEOMDfQty.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSetEOMDfQty.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSetEOMDfQty.Location = New System.Drawing.Point(240, 52)
        Me.txtSetEOMDfQty.MaxLength = 6
        Me.txtSetEOMDfQty.Name = "txtSetEOMDfQty"
        Me.txtSetEOMDfQty.ReadOnly = True
        Me.txtSetEOMDfQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSetEOMDfQty.Size = New System.Drawing.Size(61, 22)
        Me.txtSetEOMDfQty.TabIndex = 64
        Me.txtSetEOMDfQty.TabStop = False
        Me.txtSetEOMDfQty.Text = ""
        Me.txtSetEOMDfQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkSetEODnPop
        '
        Me.chkSetEODnPop.BackColor = System.Drawing.SystemColors.Control
        Me.chkSetEODnPop.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSetEODnPop.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSetEODnPop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSetEODnPop.Location = New System.Drawing.Point(264, 80)
        Me.chkSetEODnPop.Name = "chkSetEODnPop"
        Me.chkSetEODnPop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSetEODnPop.Size = New System.Drawing.Size(37, 21)
        Me.chkSetEODnPop.TabIndex = 65
        '
        'chkSetEODnSnd
        '
        Me.chkSetEODnSnd.BackColor = System.Drawing.SystemColors.Control
        Me.chkSetEODnSnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSetEODnSnd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSetEODnSnd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSetEODnSnd.Location = New System.Drawing.Point(264, 104)
        Me.chkSetEODnSnd.Name = "chkSetEODnSnd"
        Me.chkSetEODnSnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSetEODnSnd.Size = New System.Drawing.Size(37, 21)
        Me.chkSetEODnSnd.TabIndex = 66
        '
        'cmdSetEOOK
        '
        Me.cmdSetEOOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSetEOOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSetEOOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSetEOOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSetEOOK.Location = New System.Drawing.Point(240, 240)
        Me.cmdSetEOOK.Name = "cmdSetEOOK"
        Me.cmdSetEOOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSetEOOK.Size = New System.Drawing.Size(61, 21)
        Me.cmdSetEOOK.TabIndex = 69
        Me.cmdSetEOOK.Text = "Set"
        '
        'txtIPDevWarn
        '
        Me.txtIPDevWarn.AcceptsReturn = True
        Me.txtIPDevWarn.AutoSize = False
        Me.txtIPDevWarn.BackColor = System.Drawing.SystemColors.Window
        Me.txtIPDevWarn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIPDevWarn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIPDevWarn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIPDevWarn.Location = New System.Drawing.Point(240, 152)
        Me.txtIPDevWarn.MaxLength = 6
        Me.txtIPDevWarn.Name = "txtIPDevWarn"
        Me.txtIPDevWarn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIPDevWarn.Size = New System.Drawing.Size(61, 22)
        Me.txtIPDevWarn.TabIndex = 68
        Me.txtIPDevWarn.Text = ""
        Me.txtIPDevWarn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkIPWarn
        '
        Me.chkIPWarn.BackColor = System.Drawing.SystemColors.Control
        Me.chkIPWarn.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkIPWarn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIPWarn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIPWarn.Location = New System.Drawing.Point(16, 152)
        Me.chkIPWarn.Name = "chkIPWarn"
        Me.chkIPWarn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkIPWarn.Size = New System.Drawing.Size(200, 21)
        Me.chkIPWarn.TabIndex = 67
        Me.chkIPWarn.Text = "Input Price Deviation Warning (pt)"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(216, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(17, 17)
        Me.Label1.TabIndex = 131
        Me.Label1.Text = ">"
        '
        'lblSetDQty
        '
        Me.lblSetDQty.BackColor = System.Drawing.Color.Transparent
        Me.lblSetDQty.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSetDQty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetDQty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSetDQty.Location = New System.Drawing.Point(16, 32)
        Me.lblSetDQty.Name = "lblSetDQty"
        Me.lblSetDQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSetDQty.Size = New System.Drawing.Size(133, 17)
        Me.lblSetDQty.TabIndex = 115
        Me.lblSetDQty.Text = "Default Quantity"
        '
        'lblSetMaxDQty
        '
        Me.lblSetMaxDQty.BackColor = System.Drawing.Color.Transparent
        Me.lblSetMaxDQty.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSetMaxDQty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetMaxDQty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSetMaxDQty.Location = New System.Drawing.Point(16, 56)
        Me.lblSetMaxDQty.Name = "lblSetMaxDQty"
        Me.lblSetMaxDQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSetMaxDQty.Size = New System.Drawing.Size(133, 17)
        Me.lblSetMaxDQty.TabIndex = 114
        Me.lblSetMaxDQty.Text = "Max Default Quantity"
        '
        'lblSetPop
        '
        Me.lblSetPop.BackColor = System.Drawing.Color.Transparent
        Me.lblSetPop.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSetPop.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetPop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSetPop.Location = New System.Drawing.Point(16, 80)
        Me.lblSetPop.Name = "lblSetPop"
        Me.lblSetPop.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub

End Class

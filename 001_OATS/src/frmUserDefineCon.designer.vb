<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserDefineCon
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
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
	Friend WithEvents fgSearchList As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents cmdConfirm As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	Friend WithEvents cboCommodity As System.Windows.Forms.ComboBox
	Friend WithEvents cboMthYr As System.Windows.Forms.ComboBox
	Public WithEvents lblAva As System.Windows.Forms.Label
	Public WithEvents lblUsrDef As System.Windows.Forms.Label
	Friend WithEvents cmdRM As System.Windows.Forms.Button
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents lblPut As System.Windows.Forms.Label
	Public WithEvents lblCall As System.Windows.Forms.Label
	Public WithEvents lstTradeCont As System.Windows.Forms.ListBox
	Friend WithEvents cmdRMAll As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUserDefineCon))
        Me.fgSearchList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdConfirm = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cboCommodity = New System.Windows.Forms.ComboBox
        Me.cboMthYr = New System.Windows.Forms.ComboBox
        Me.lblAva = New System.Windows.Forms.Label
        Me.lblUsrDef = New System.Windows.Forms.Label
        Me.cmdRM = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblPut = New System.Windows.Forms.Label
        Me.lblCall = New System.Windows.Forms.Label
        Me.lstTradeCont = New System.Windows.Forms.ListBox
        Me.cmdRMAll = New System.Windows.Forms.Button
        CType(Me.fgSearchList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fgSearchList
        '
        Me.fgSearchList.AllowEditing = False
        Me.fgSearchList.ColumnInfo = "2,0,0,0,0,85,Columns:0{Width:90;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:300;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgSearchList.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgSearchList.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
        Me.fgSearchList.Location = New System.Drawing.Point(208, 56)
        Me.fgSearchList.Name = "fgSearchList"
        Me.fgSearchList.Rows.Count = 1
        Me.fgSearchList.Rows.DefaultSize = 17
        Me.fgSearchList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgSearchList.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.DelayedScroll
        Me.fgSearchList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgSearchList.Size = New System.Drawing.Size(416, 232)
        Me.fgSearchList.StyleInfo = "Normal{Font:Microsoft Sans Serif, 8.25pt;BackColor:Window;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Alternate{BackColor:Info;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Fixed{BackColor:Control;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "EmptyArea{BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "GrandTotal{BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "SelectedRow{BackColor:Info;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgSearchList.TabIndex = 0
        '
        'cmdConfirm
        '
        Me.cmdConfirm.Location = New System.Drawing.Point(456, 296)
        Me.cmdConfirm.Name = "cmdConfirm"
        Me.cmdConfirm.TabIndex = 1
        Me.cmdConfirm.Text = "Confirm"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(544, 296)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        '
        'cboCommodity
        '
        Me.cboCommodity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCommodity.Location = New System.Drawing.Point(208, 24)
        Me.cboCommodity.Name = "cboCommodity"
        Me.cboCommodity.Size = New System.Drawing.Size(312, 21)
        Me.cboCommodity.TabIndex = 5
        '
        'cboMthYr
        '
        Me.cboMthYr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMthYr.Location = New System.Drawing.Point(528, 24)
        Me.cboMthYr.Name = "cboMthYr"
        Me.cboMthYr.Size = New System.Drawing.Size(96, 21)
        Me.cboMthYr.TabIndex = 6
        '
        'lblAva
        '
        Me.lblAva.BackColor = System.Drawing.Color.Transparent
        Me.lblAva.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAva.Location = New System.Drawing.Point(208, 4)
        Me.lblAva.Name = "lblAva"
        Me.lblAva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAva.Size = New System.Drawing.Size(144, 17)
        Me.lblAva.TabIndex = 22
        Me.lblAva.Text = "Available"
        '
        'lblUsrDef
        '
        Me.lblUsrDef.BackColor = System.Drawing.Color.Transparent
        Me.lblUsrDef.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUsrDef.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsrDef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUsrDef.Location = New System.Drawing.Point(16, 8)
        Me.lblUsrDef.Name = "lblUsrDef"
        Me.lblUsrDef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUsrDef.Size = New System.Drawing.Size(176, 17)
        Me.lblUsrDef.TabIndex = 23
        Me.lblUsrDef.Text = "User Defined"
        Me.lblUsrDef.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdRM
        '
        Me.cmdRM.Enabled = False
        Me.cmdRM.Location = New System.Drawing.Point(16, 296)
        Me.cmdRM.Name = "cmdRM"
        Me.cmdRM.TabIndex = 24
        Me.cmdRM.Text = "Remove"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(96, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(16, 17)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "/"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPut
        '
        Me.lblPut.BackColor = System.Drawing.Color.Transparent
        Me.lblPut.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPut.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPut.Location = New System.Drawing.Point(112, 32)
        Me.lblPut.Name = "lblPut"
        Me.lblPut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPut.Size = New System.Drawing.Size(80, 17)
        Me.lblPut.TabIndex = 26
        Me.lblPut.Text = "Put"
        Me.lblPut.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCall
        '
        Me.lblCall.BackColor = System.Drawing.Color.Transparent
        Me.lblCall.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCall.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCall.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCall.Location = New System.Drawing.Point(16, 32)
        Me.lblCall.Name = "lblCall"
        Me.lblCall.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCall.Size = New System.Drawing.Size(80, 17)
        Me.lblCall.TabIndex = 25
        Me.lblCall.Text = "Call"
        Me.lblCall.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lstTradeCont
        '
        Me.lstTradeCont.BackColor = System.Drawing.SystemColors.Window
        Me.lstTradeCont.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstTradeCont.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTradeCont.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstTradeCont.ItemHeight = 14
        Me.lstTradeCont.Location = New System.Drawing.Point(16, 56)
        Me.lstTradeCont.Name = "lstTradeCont"
        Me.lstTradeCont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstTradeCont.ScrollAlwaysVisible = True
        Me.lstTradeCont.Size = New System.Drawing.Size(176, 228)
        Me.lstTradeCont.TabIndex = 28
        '
        'cmdRMAll
        '
        Me.cmdRMAll.Enabled = False
        Me.cmdRMAll.Location = New System.Drawing.Point(112, 296)
        Me.cmdRMAll.Name = "cmdRMAll"
        Me.cmdRMAll.TabIndex = 29
        Me.cmdRMAll.Text = "Remove All"
        '
        'frmUserDefineCon
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(640, 334)
        Me.Controls.Add(Me.cmdRMAll)
        Me.Controls.Add(Me.lstTradeCont)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblPut)
        Me.Controls.Add(Me.lblCall)
        Me.Controls.Add(Me.cmdRM)
        Me.Controls.Add(Me.lblUsrDef)
        Me.Controls.Add(Me.lblAva)
        Me.Controls.Add(Me.cboMthYr)
        Me.Controls.Add(Me.cboCommodity)
        Me.Controls.Add(Me.fgSearchList)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdConfirm)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserDefineCon"
        Me.Text = "User Defined Market Data"
        CType(Me.fgSearchList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class

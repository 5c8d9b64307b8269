<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMarginTable
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cboCommodity As System.Windows.Forms.ComboBox
    Friend WithEvents cboMthYr As System.Windows.Forms.ComboBox
    Friend WithEvents cboCallPut As System.Windows.Forms.ComboBox
    Friend WithEvents fgMargin As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblCont As System.Windows.Forms.Label
    Friend WithEvents txtCont As System.Windows.Forms.TextBox
    Friend WithEvents lblMargin As System.Windows.Forms.Label
    Friend WithEvents lblMarginValue As System.Windows.Forms.Label
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotalValue As System.Windows.Forms.Label
    Friend WithEvents lblNote As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMarginTable))
        Me.cboCommodity = New System.Windows.Forms.ComboBox
        Me.cboMthYr = New System.Windows.Forms.ComboBox
        Me.cboCallPut = New System.Windows.Forms.ComboBox
        Me.fgMargin = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.lblCont = New System.Windows.Forms.Label
        Me.txtCont = New System.Windows.Forms.TextBox
        Me.lblMargin = New System.Windows.Forms.Label
        Me.lblMarginValue = New System.Windows.Forms.Label
        Me.lblQty = New System.Windows.Forms.Label
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblTotalValue = New System.Windows.Forms.Label
        Me.lblNote = New System.Windows.Forms.Label
        CType(Me.fgMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboCommodity
        '
        Me.cboCommodity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCommodity.Location = New System.Drawing.Point(8, 8)
        Me.cboCommodity.Name = "cboCommodity"
        Me.cboCommodity.Size = New System.Drawing.Size(200, 21)
        Me.cboCommodity.TabIndex = 0
        '
        'cboMthYr
        '
        Me.cboMthYr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMthYr.Location = New System.Drawing.Point(216, 8)
        Me.cboMthYr.Name = "cboMthYr"
        Me.cboMthYr.Size = New System.Drawing.Size(96, 21)
        Me.cboMthYr.TabIndex = 1
        '
        'cboCallPut
        '
        Me.cboCallPut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCallPut.Location = New System.Drawing.Point(320, 8)
        Me.cboCallPut.Name = "cboCallPut"
        Me.cboCallPut.Size = New System.Drawing.Size(64, 21)
        Me.cboCallPut.TabIndex = 2
        '
        'fgMargin
        '
        Me.fgMargin.AllowEditing = False
        Me.fgMargin.ColumnInfo = "5,0,0,0,0,85,Columns:0{Width:110;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:110;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:70;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:100;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:130;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgMargin.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgMargin.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
        Me.fgMargin.Location = New System.Drawing.Point(8, 36)
        Me.fgMargin.Name = "fgMargin"
        Me.fgMargin.Rows.Count = 1
        Me.fgMargin.Rows.DefaultSize = 17
        Me.fgMargin.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgMargin.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgMargin.Size = New System.Drawing.Size(544, 232)
        Me.fgMargin.TabIndex = 3
        '
        'lblCont
        '
        Me.lblCont.Location = New System.Drawing.Point(8, 280)
        Me.lblCont.Name = "lblCont"
        Me.lblCont.Size = New System.Drawing.Size(90, 16)
        Me.lblCont.TabIndex = 4
        Me.lblCont.Text = "Contract"
        '
        'txtCont
        '
        Me.txtCont.Location = New System.Drawing.Point(100, 278)
        Me.txtCont.Name = "txtCont"
        Me.txtCont.ReadOnly = True
        Me.txtCont.Size = New System.Drawing.Size(120, 20)
        Me.txtCont.TabIndex = 5
        Me.txtCont.TabStop = False
        '
        'lblMargin
        '
        Me.lblMargin.Location = New System.Drawing.Point(232, 280)
        Me.lblMargin.Name = "lblMargin"
        Me.lblMargin.Size = New System.Drawing.Size(100, 16)
        Me.lblMargin.TabIndex = 6
        Me.lblMargin.Text = "Margin Per Lot"
        '
        'lblMarginValue
        '
        Me.lblMarginValue.Location = New System.Drawing.Point(336, 280)
        Me.lblMarginValue.Name = "lblMarginValue"
        Me.lblMarginValue.Size = New System.Drawing.Size(120, 16)
        Me.lblMarginValue.TabIndex = 7
        '
        'lblQty
        '
        Me.lblQty.Location = New System.Drawing.Point(8, 306)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(90, 16)
        Me.lblQty.TabIndex = 8
        Me.lblQty.Text = "Contract Qty"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(100, 304)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(60, 20)
        Me.txtQty.TabIndex = 9
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(232, 306)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(100, 16)
        Me.lblTotal.TabIndex = 10
        Me.lblTotal.Text = "Total Margin"
        '
        'lblTotalValue
        '
        Me.lblTotalValue.Location = New System.Drawing.Point(336, 306)
        Me.lblTotalValue.Name = "lblTotalValue"
        Me.lblTotalValue.Size = New System.Drawing.Size(120, 16)
        Me.lblTotalValue.TabIndex = 11
        '
        'lblNote
        '
        Me.lblNote.Location = New System.Drawing.Point(8, 334)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(544, 40)
        Me.lblNote.TabIndex = 12
        Me.lblNote.Text = "Delta and Implied Volatility"
        '
        'frmMarginTable
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(560, 382)
        Me.Controls.Add(Me.cboCommodity)
        Me.Controls.Add(Me.cboMthYr)
        Me.Controls.Add(Me.cboCallPut)
        Me.Controls.Add(Me.fgMargin)
        Me.Controls.Add(Me.lblCont)
        Me.Controls.Add(Me.txtCont)
        Me.Controls.Add(Me.lblMargin)
        Me.Controls.Add(Me.lblMarginValue)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lblTotalValue)
        Me.Controls.Add(Me.lblNote)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMarginTable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Margin Table"
        CType(Me.fgMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

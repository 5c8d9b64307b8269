<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPLExcelChart
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblContractCode As System.Windows.Forms.Label
    Friend WithEvents txtContractCode As System.Windows.Forms.TextBox
    Friend WithEvents lblBuySell As System.Windows.Forms.Label
    Friend WithEvents cboBuySell As System.Windows.Forms.ComboBox
    Friend WithEvents lblQuantity As System.Windows.Forms.Label
    Friend WithEvents numQuantity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCovered As System.Windows.Forms.Label
    Friend WithEvents numCovered As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdAddCont As System.Windows.Forms.Button
    Friend WithEvents cmdPLChart As System.Windows.Forms.Button
    Friend WithEvents fgStoredContracts As C1.Win.C1FlexGrid.C1FlexGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPLExcelChart))
        Me.lblContractCode = New System.Windows.Forms.Label
        Me.txtContractCode = New System.Windows.Forms.TextBox
        Me.lblBuySell = New System.Windows.Forms.Label
        Me.cboBuySell = New System.Windows.Forms.ComboBox
        Me.lblQuantity = New System.Windows.Forms.Label
        Me.numQuantity = New System.Windows.Forms.NumericUpDown
        Me.lblCovered = New System.Windows.Forms.Label
        Me.numCovered = New System.Windows.Forms.NumericUpDown
        Me.cmdAddCont = New System.Windows.Forms.Button
        Me.cmdPLChart = New System.Windows.Forms.Button
        Me.fgStoredContracts = New C1.Win.C1FlexGrid.C1FlexGrid
        CType(Me.numQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCovered, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgStoredContracts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblContractCode
        '
        Me.lblContractCode.Location = New System.Drawing.Point(8, 11)
        Me.lblContractCode.Name = "lblContractCode"
        Me.lblContractCode.Size = New System.Drawing.Size(64, 16)
        Me.lblContractCode.TabIndex = 0
        Me.lblContractCode.Text = "Contract"
        '
        'txtContractCode
        '
        Me.txtContractCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtContractCode.Location = New System.Drawing.Point(76, 8)
        Me.txtContractCode.Name = "txtContractCode"
        Me.txtContractCode.Size = New System.Drawing.Size(110, 20)
        Me.txtContractCode.TabIndex = 1
        '
        'lblBuySell
        '
        Me.lblBuySell.Location = New System.Drawing.Point(200, 11)
        Me.lblBuySell.Name = "lblBuySell"
        Me.lblBuySell.Size = New System.Drawing.Size(64, 16)
        Me.lblBuySell.TabIndex = 2
        Me.lblBuySell.Text = "Buy/Sell"
        '
        'cboBuySell
        '
        Me.cboBuySell.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBuySell.Location = New System.Drawing.Point(268, 8)
        Me.cboBuySell.Name = "cboBuySell"
        Me.cboBuySell.Size = New System.Drawing.Size(72, 21)
        Me.cboBuySell.TabIndex = 3
        '
        'lblQuantity
        '
        Me.lblQuantity.Location = New System.Drawing.Point(356, 11)
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Size = New System.Drawing.Size(64, 16)
        Me.lblQuantity.TabIndex = 4
        Me.lblQuantity.Text = "Quantity"
        '
        'numQuantity
        '
        Me.numQuantity.Location = New System.Drawing.Point(424, 8)
        Me.numQuantity.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.numQuantity.Name = "numQuantity"
        Me.numQuantity.Size = New System.Drawing.Size(72, 20)
        Me.numQuantity.TabIndex = 5
        '
        'lblCovered
        '
        Me.lblCovered.Location = New System.Drawing.Point(8, 39)
        Me.lblCovered.Name = "lblCovered"
        Me.lblCovered.Size = New System.Drawing.Size(64, 16)
        Me.lblCovered.TabIndex = 6
        Me.lblCovered.Text = "Covered"
        '
        'numCovered
        '
        Me.numCovered.Location = New System.Drawing.Point(76, 36)
        Me.numCovered.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.numCovered.Name = "numCovered"
        Me.numCovered.Size = New System.Drawing.Size(72, 20)
        Me.numCovered.TabIndex = 7
        '
        'cmdAddCont
        '
        Me.cmdAddCont.Location = New System.Drawing.Point(200, 34)
        Me.cmdAddCont.Name = "cmdAddCont"
        Me.cmdAddCont.Size = New System.Drawing.Size(96, 24)
        Me.cmdAddCont.TabIndex = 8
        Me.cmdAddCont.Text = "Add"
        '
        'cmdPLChart
        '
        Me.cmdPLChart.Location = New System.Drawing.Point(304, 34)
        Me.cmdPLChart.Name = "cmdPLChart"
        Me.cmdPLChart.Size = New System.Drawing.Size(96, 24)
        Me.cmdPLChart.TabIndex = 9
        Me.cmdPLChart.Text = "P/L Chart"
        '
        'fgStoredContracts
        '
        Me.fgStoredContracts.AllowEditing = False
        Me.fgStoredContracts.ColumnInfo = "7,0,0,0,0,85,Columns:0{Width:110;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:60;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:60;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:70;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:70;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:70;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:80;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgStoredContracts.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgStoredContracts.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
        Me.fgStoredContracts.Location = New System.Drawing.Point(8, 66)
        Me.fgStoredContracts.Name = "fgStoredContracts"
        Me.fgStoredContracts.Rows.Count = 1
        Me.fgStoredContracts.Rows.DefaultSize = 17
        Me.fgStoredContracts.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgStoredContracts.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgStoredContracts.Size = New System.Drawing.Size(544, 220)
        Me.fgStoredContracts.TabIndex = 10
        '
        'frmPLExcelChart
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(560, 294)
        Me.Controls.Add(Me.lblContractCode)
        Me.Controls.Add(Me.txtContractCode)
        Me.Controls.Add(Me.lblBuySell)
        Me.Controls.Add(Me.cboBuySell)
        Me.Controls.Add(Me.lblQuantity)
        Me.Controls.Add(Me.numQuantity)
        Me.Controls.Add(Me.lblCovered)
        Me.Controls.Add(Me.numCovered)
        Me.Controls.Add(Me.cmdAddCont)
        Me.Controls.Add(Me.cmdPLChart)
        Me.Controls.Add(Me.fgStoredContracts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPLExcelChart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "P/L Chart and Margin Calculator"
        CType(Me.numQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCovered, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgStoredContracts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSOChg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblAcct As System.Windows.Forms.Label
    Friend WithEvents txtAcct As System.Windows.Forms.TextBox
    Friend WithEvents lblCont As System.Windows.Forms.Label
    Friend WithEvents txtCont As System.Windows.Forms.TextBox
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents lblBS As System.Windows.Forms.Label
    Friend WithEvents cboBuySell As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAmend As System.Windows.Forms.Button
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSOChg))
        Me.lblAcct = New System.Windows.Forms.Label
        Me.txtAcct = New System.Windows.Forms.TextBox
        Me.lblCont = New System.Windows.Forms.Label
        Me.txtCont = New System.Windows.Forms.TextBox
        Me.lblPrice = New System.Windows.Forms.Label
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.lblQty = New System.Windows.Forms.Label
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.lblBS = New System.Windows.Forms.Label
        Me.cboBuySell = New System.Windows.Forms.ComboBox
        Me.cmdAmend = New System.Windows.Forms.Button
        Me.cmdRemove = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblAcct
        '
        Me.lblAcct.Location = New System.Drawing.Point(8, 11)
        Me.lblAcct.Name = "lblAcct"
        Me.lblAcct.Size = New System.Drawing.Size(72, 16)
        Me.lblAcct.TabIndex = 0
        Me.lblAcct.Text = "A/C"
        '
        'txtAcct
        '
        Me.txtAcct.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAcct.Location = New System.Drawing.Point(88, 8)
        Me.txtAcct.Name = "txtAcct"
        Me.txtAcct.Size = New System.Drawing.Size(120, 20)
        Me.txtAcct.TabIndex = 1
        '
        'lblCont
        '
        Me.lblCont.Location = New System.Drawing.Point(8, 39)
        Me.lblCont.Name = "lblCont"
        Me.lblCont.Size = New System.Drawing.Size(72, 16)
        Me.lblCont.TabIndex = 2
        Me.lblCont.Text = "Contract"
        '
        'txtCont
        '
        Me.txtCont.Location = New System.Drawing.Point(88, 36)
        Me.txtCont.Name = "txtCont"
        Me.txtCont.Size = New System.Drawing.Size(120, 20)
        Me.txtCont.TabIndex = 3
        '
        'lblPrice
        '
        Me.lblPrice.Location = New System.Drawing.Point(8, 67)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(72, 16)
        Me.lblPrice.TabIndex = 4
        Me.lblPrice.Text = "Price"
        '
        'txtPrice
        '
        Me.txtPrice.Location = New System.Drawing.Point(88, 64)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(120, 20)
        Me.txtPrice.TabIndex = 5
        '
        'lblQty
        '
        Me.lblQty.Location = New System.Drawing.Point(8, 95)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(72, 16)
        Me.lblQty.TabIndex = 6
        Me.lblQty.Text = "Quantity"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(88, 92)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(120, 20)
        Me.txtQty.TabIndex = 7
        '
        'lblBS
        '
        Me.lblBS.Location = New System.Drawing.Point(8, 123)
        Me.lblBS.Name = "lblBS"
        Me.lblBS.Size = New System.Drawing.Size(72, 16)
        Me.lblBS.TabIndex = 8
        Me.lblBS.Text = "Buy / Sell"
        '
        'cboBuySell
        '
        Me.cboBuySell.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBuySell.Location = New System.Drawing.Point(88, 120)
        Me.cboBuySell.Name = "cboBuySell"
        Me.cboBuySell.Size = New System.Drawing.Size(120, 21)
        Me.cboBuySell.TabIndex = 9
        '
        'cmdAmend
        '
        Me.cmdAmend.Location = New System.Drawing.Point(8, 156)
        Me.cmdAmend.Name = "cmdAmend"
        Me.cmdAmend.Size = New System.Drawing.Size(64, 24)
        Me.cmdAmend.TabIndex = 10
        Me.cmdAmend.Text = "Amend"
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(80, 156)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(64, 24)
        Me.cmdRemove.TabIndex = 11
        Me.cmdRemove.Text = "Remove"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(152, 156)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(64, 24)
        Me.cmdClose.TabIndex = 12
        Me.cmdClose.Text = "Close"
        '
        'frmSOChg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(224, 188)
        Me.Controls.Add(Me.lblAcct)
        Me.Controls.Add(Me.txtAcct)
        Me.Controls.Add(Me.lblCont)
        Me.Controls.Add(Me.txtCont)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.lblBS)
        Me.Controls.Add(Me.cboBuySell)
        Me.Controls.Add(Me.cmdAmend)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSOChg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change Stored Order"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

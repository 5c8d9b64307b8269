Partial Class frmMarginCallRpt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents AcctHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents CNameHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents TotCashHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents EquityHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents IMHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents MMHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents AvaBalHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents TotCPerMMHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents RemarkHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvMarginCall As System.Windows.Forms.ListView
    Friend WithEvents acctCB As System.Windows.Forms.CheckBox
    Friend WithEvents acctCBox As System.Windows.Forms.ComboBox
    Friend WithEvents updateBtn As System.Windows.Forms.Button
    Friend WithEvents updateTimeLbl As System.Windows.Forms.Label
    Friend WithEvents emTb As System.Windows.Forms.TextBox
    Friend WithEvents equityTb As System.Windows.Forms.TextBox
    Friend WithEvents emCb As System.Windows.Forms.CheckBox
    Friend WithEvents eqCb As System.Windows.Forms.CheckBox
    Friend WithEvents exportBtn As System.Windows.Forms.Button
    Friend WithEvents avaBalCb As System.Windows.Forms.CheckBox
    Friend WithEvents avaBalTb As System.Windows.Forms.TextBox
    Friend WithEvents AEHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents StkValHeader As System.Windows.Forms.ColumnHeader
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMarginCallRpt))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.avaBalCb = New System.Windows.Forms.CheckBox
        Me.avaBalTb = New System.Windows.Forms.TextBox
        Me.exportBtn = New System.Windows.Forms.Button
        Me.eqCb = New System.Windows.Forms.CheckBox
        Me.emCb = New System.Windows.Forms.CheckBox
        Me.equityTb = New System.Windows.Forms.TextBox
        Me.emTb = New System.Windows.Forms.TextBox
        Me.updateTimeLbl = New System.Windows.Forms.Label
        Me.updateBtn = New System.Windows.Forms.Button
        Me.acctCBox = New System.Windows.Forms.ComboBox
        Me.acctCB = New System.Windows.Forms.CheckBox
        Me.lvMarginCall = New System.Windows.Forms.ListView
        Me.AcctHeader = New System.Windows.Forms.ColumnHeader
        Me.AEHeader = New System.Windows.Forms.ColumnHeader
        Me.CNameHeader = New System.Windows.Forms.ColumnHeader
        Me.TotCashHeader = New System.Windows.Forms.ColumnHeader
        Me.EquityHeader = New System.Windows.Forms.ColumnHeader
        Me.StkValHeader = New System.Windows.Forms.ColumnHeader
        Me.IMHeader = New System.Windows.Forms.ColumnHeader
        Me.MMHeader = New System.Windows.Forms.ColumnHeader
        Me.AvaBalHeader = New System.Windows.Forms.ColumnHeader
        Me.TotCPerMMHeader = New System.Windows.Forms.ColumnHeader
        Me.RemarkHeader = New System.Windows.Forms.ColumnHeader
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.avaBalCb)
        Me.Panel1.Controls.Add(Me.avaBalTb)
        Me.Panel1.Controls.Add(Me.exportBtn)
        Me.Panel1.Controls.Add(Me.eqCb)
        Me.Panel1.Controls.Add(Me.emCb)
        Me.Panel1.Controls.Add(Me.equityTb)
        Me.Panel1.Controls.Add(Me.emTb)
        Me.Panel1.Controls.Add(Me.updateTimeLbl)
        Me.Panel1.Controls.Add(Me.updateBtn)
        Me.Panel1.Controls.Add(Me.acctCBox)
        Me.Panel1.Controls.Add(Me.acctCB)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(768, 56)
        Me.Panel1.TabIndex = 0
        '
        'avaBalCb
        '
        Me.avaBalCb.Location = New System.Drawing.Point(472, 35)
        Me.avaBalCb.Name = "avaBalCb"
        Me.avaBalCb.Size = New System.Drawing.Size(80, 16)
        Me.avaBalCb.TabIndex = 12
        Me.avaBalCb.Text = "Ava. Bal. <"
        '
        'avaBalTb
        '
        Me.avaBalTb.Location = New System.Drawing.Point(552, 32)
        Me.avaBalTb.Name = "avaBalTb"
        Me.avaBalTb.TabIndex = 11
        Me.avaBalTb.Text = ""
        '
        'exportBtn
        '
        Me.exportBtn.Location = New System.Drawing.Point(552, 5)
        Me.exportBtn.Name = "exportBtn"
        Me.exportBtn.TabIndex = 10
        Me.exportBtn.Text = "Export"
        '
        'eqCb
        '
        Me.eqCb.Location = New System.Drawing.Point(288, 35)
        Me.eqCb.Name = "eqCb"
        Me.eqCb.Size = New System.Drawing.Size(80, 16)
        Me.eqCb.TabIndex = 9
        Me.eqCb.Text = "Equity <"
        '
        'emCb
        '
        Me.emCb.Location = New System.Drawing.Point(288, 8)
        Me.emCb.Name = "emCb"
        Me.emCb.Size = New System.Drawing.Size(80, 16)
        Me.emCb.TabIndex = 8
        Me.emCb.Text = "E/M ratio <"
        '
        'equityTb
        '
        Me.equityTb.Location = New System.Drawing.Point(368, 32)
        Me.equityTb.Name = "equityTb"
        Me.equityTb.TabIndex = 7
        Me.equityTb.Text = ""
        '
        'emTb
        '
        Me.emTb.Location = New System.Drawing.Point(368, 5)
        Me.emTb.Name = "emTb"
        Me.emTb.TabIndex = 6
        Me.emTb.Text = ""
        '
        'updateTimeLbl
        '
        Me.updateTimeLbl.Location = New System.Drawing.Point(184, 40)
        Me.updateTimeLbl.Name = "updateTimeLbl"
        Me.updateTimeLbl.Size = New System.Drawing.Size(96, 16)
        Me.updateTimeLbl.TabIndex = 3
        Me.updateTimeLbl.Text = "updateTimeLbl"
        '
        'updateBtn
        '
        Me.updateBtn.Location = New System.Drawing.Point(184, 8)
        Me.updateBtn.Name = "updateBtn"
        Me.updateBtn.TabIndex = 2
        Me.updateBtn.Text = "Update"
        '
        'acctCBox
        '
        Me.acctCBox.Location = New System.Drawing.Point(80, 0)
        Me.acctCBox.Name = "acctCBox"
        Me.acctCBox.Size = New System.Drawing.Size(96, 20)
        Me.acctCBox.TabIndex = 1
        '
        'acctCB
        '
        Me.acctCB.Location = New System.Drawing.Point(8, 0)
        Me.acctCB.Name = "acctCB"
        Me.acctCB.Size = New System.Drawing.Size(72, 24)
        Me.acctCB.TabIndex = 0
        Me.acctCB.Text = "Account"
        '
        'lvMarginCall
        '
        Me.lvMarginCall.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.AcctHeader, Me.AEHeader, Me.CNameHeader, Me.TotCashHeader, Me.EquityHeader, Me.StkValHeader, Me.IMHeader, Me.MMHeader, Me.AvaBalHeader, Me.TotCPerMMHeader, Me.RemarkHeader})
        Me.lvMarginCall.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvMarginCall.GridLines = True
        Me.lvMarginCall.Location = New System.Drawing.Point(0, 56)
        Me.lvMarginCall.Name = "lvMarginCall"
        Me.lvMarginCall.Size = New System.Drawing.Size(768, 206)
        Me.lvMarginCall.TabIndex = 1
        Me.lvMarginCall.View = System.Windows.Forms.View.Details
        '
        'AcctHeader
        '
        Me.AcctHeader.Text = "A/C"
        Me.AcctHeader.Width = 65
        '
        'AEHeader
        '
        Me.AEHeader.Text = "AE"
        '
        'CNameHeader
        '
        Me.CNameHeader.Text = "Client Name"
        Me.CNameHeader.Width = 100
        '
        'TotCashHeader
        '
        Me.TotCashHeader.Text = "Total Cash"
        Me.TotCashHeader.Width = 70
        '
        'EquityHeader
        '
        Me.EquityHeader.Text = "Equity"
        Me.EquityHeader.Width = 70
        '
        'StkValHeader
        '
        Me.StkValHeader.Text = "Stock value"
        '
        'IMHeader
        '
        Me.IMHeader.Text = "IM"
        Me.IMHeader.Width = 70
        '
        'MMHeader
        '
        Me.MMHeader.Text = "MM"
        Me.MMHeader.Width = 70
        '
        'AvaBalHeader
        '
        Me.AvaBalHeader.Text = "Available Balance"
        Me.AvaBalHeader.Width = 70
        '
        'TotCPerMMHeader
        '
        Me.TotCPerMMHeader.Text = "TCash/MM"
        Me.TotCPerMMHeader.Width = 70
        '
        'RemarkHeader
        '
        Me.RemarkHeader.Text = "Remark"
        Me.RemarkHeader.Width = 150
        '
        'frmMarginCallRpt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(768, 262)
        Me.Controls.Add(Me.lvMarginCall)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMarginCallRpt"
        Me.Text = "Margin Call Report"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApproval
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents grpOrder As System.Windows.Forms.GroupBox
    Friend WithEvents fgOrder As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents grpAcct As System.Windows.Forms.GroupBox
    Friend WithEvents fgAcct As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents grpEquity As System.Windows.Forms.GroupBox
    Friend WithEvents fgEquity As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents txtMsg As System.Windows.Forms.TextBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents cmdApprove As System.Windows.Forms.Button
    Friend WithEvents cmdReject As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmApproval))
        Me.grpOrder = New System.Windows.Forms.GroupBox
        Me.fgOrder = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.grpAcct = New System.Windows.Forms.GroupBox
        Me.fgAcct = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.grpEquity = New System.Windows.Forms.GroupBox
        Me.fgEquity = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.lblMsg = New System.Windows.Forms.Label
        Me.txtMsg = New System.Windows.Forms.TextBox
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.cmdApprove = New System.Windows.Forms.Button
        Me.cmdReject = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.grpOrder.SuspendLayout()
        Me.grpAcct.SuspendLayout()
        Me.grpEquity.SuspendLayout()
        CType(Me.fgOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgEquity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpOrder
        '
        Me.grpOrder.Controls.Add(Me.fgOrder)
        Me.grpOrder.Location = New System.Drawing.Point(8, 8)
        Me.grpOrder.Name = "grpOrder"
        Me.grpOrder.Size = New System.Drawing.Size(244, 130)
        Me.grpOrder.TabIndex = 0
        Me.grpOrder.TabStop = False
        Me.grpOrder.Text = "Order"
        '
        'fgOrder
        '
        Me.fgOrder.AllowEditing = False
        Me.fgOrder.ColumnInfo = "2,1,0,0,0,85,Columns:0{Width:110;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:118;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgOrder.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgOrder.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.fgOrder.Location = New System.Drawing.Point(6, 18)
        Me.fgOrder.Name = "fgOrder"
        Me.fgOrder.Rows.Count = 6
        Me.fgOrder.Rows.DefaultSize = 17
        Me.fgOrder.Rows.Fixed = 0
        Me.fgOrder.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fgOrder.Size = New System.Drawing.Size(232, 104)
        Me.fgOrder.TabIndex = 1
        '
        'grpAcct
        '
        Me.grpAcct.Controls.Add(Me.fgAcct)
        Me.grpAcct.Location = New System.Drawing.Point(260, 8)
        Me.grpAcct.Name = "grpAcct"
        Me.grpAcct.Size = New System.Drawing.Size(264, 130)
        Me.grpAcct.TabIndex = 2
        Me.grpAcct.TabStop = False
        Me.grpAcct.Text = "Account"
        '
        'fgAcct
        '
        Me.fgAcct.AllowEditing = False
        Me.fgAcct.ColumnInfo = "2,1,0,0,0,85,Columns:0{Width:110;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:138;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgAcct.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgAcct.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.fgAcct.Location = New System.Drawing.Point(6, 18)
        Me.fgAcct.Name = "fgAcct"
        Me.fgAcct.Rows.Count = 6
        Me.fgAcct.Rows.DefaultSize = 17
        Me.fgAcct.Rows.Fixed = 0
        Me.fgAcct.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fgAcct.Size = New System.Drawing.Size(252, 104)
        Me.fgAcct.TabIndex = 3
        '
        'grpEquity
        '
        Me.grpEquity.Controls.Add(Me.fgEquity)
        Me.grpEquity.Location = New System.Drawing.Point(8, 144)
        Me.grpEquity.Name = "grpEquity"
        Me.grpEquity.Size = New System.Drawing.Size(516, 198)
        Me.grpEquity.TabIndex = 4
        Me.grpEquity.TabStop = False
        Me.grpEquity.Text = "Equity"
        '
        'fgEquity
        '
        Me.fgEquity.AllowEditing = False
        Me.fgEquity.ColumnInfo = "2,1,0,0,0,85,Columns:0{Width:110;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:390;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgEquity.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgEquity.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.fgEquity.Location = New System.Drawing.Point(6, 18)
        Me.fgEquity.Name = "fgEquity"
        Me.fgEquity.Rows.Count = 10
        Me.fgEquity.Rows.DefaultSize = 17
        Me.fgEquity.Rows.Fixed = 0
        Me.fgEquity.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fgEquity.Size = New System.Drawing.Size(504, 172)
        Me.fgEquity.TabIndex = 5
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(8, 352)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(96, 16)
        Me.lblMsg.TabIndex = 6
        Me.lblMsg.Text = "Message"
        '
        'txtMsg
        '
        Me.txtMsg.Location = New System.Drawing.Point(104, 350)
        Me.txtMsg.Name = "txtMsg"
        Me.txtMsg.Size = New System.Drawing.Size(420, 20)
        Me.txtMsg.TabIndex = 7
        '
        'txtNote
        '
        Me.txtNote.BackColor = System.Drawing.SystemColors.Window
        Me.txtNote.Location = New System.Drawing.Point(8, 376)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ReadOnly = True
        Me.txtNote.Size = New System.Drawing.Size(516, 40)
        Me.txtNote.TabIndex = 8
        Me.txtNote.TabStop = False
        '
        'cmdApprove
        '
        Me.cmdApprove.Location = New System.Drawing.Point(216, 424)
        Me.cmdApprove.Name = "cmdApprove"
        Me.cmdApprove.Size = New System.Drawing.Size(96, 28)
        Me.cmdApprove.TabIndex = 9
        Me.cmdApprove.Text = "APPROVE"
        '
        'cmdReject
        '
        Me.cmdReject.Location = New System.Drawing.Point(320, 424)
        Me.cmdReject.Name = "cmdReject"
        Me.cmdReject.Size = New System.Drawing.Size(96, 28)
        Me.cmdReject.TabIndex = 10
        Me.cmdReject.Text = "REJECT"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(428, 424)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(96, 28)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Text = "CANCEL"
        '
        'frmApproval
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(532, 460)
        Me.Controls.Add(Me.grpOrder)
        Me.Controls.Add(Me.grpAcct)
        Me.Controls.Add(Me.grpEquity)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.txtMsg)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.cmdApprove)
        Me.Controls.Add(Me.cmdReject)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmApproval"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Order Approval"
        CType(Me.fgOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fgEquity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOrder.ResumeLayout(False)
        Me.grpAcct.ResumeLayout(False)
        Me.grpEquity.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

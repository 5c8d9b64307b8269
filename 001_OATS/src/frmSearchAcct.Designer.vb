<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchAcct
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents fgSearchAcct As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSearchAcct))
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.fgSearchAcct = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        CType(Me.fgSearchAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSearch
        '
        Me.txtSearch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSearch.Location = New System.Drawing.Point(8, 8)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(160, 20)
        Me.txtSearch.TabIndex = 0
        '
        'fgSearchAcct
        '
        Me.fgSearchAcct.AllowEditing = False
        Me.fgSearchAcct.ColumnInfo = "7,0,0,0,0,85,Columns:0{Width:70;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:150;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:60;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:90;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:75;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:45;}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:70;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgSearchAcct.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgSearchAcct.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
        Me.fgSearchAcct.Location = New System.Drawing.Point(8, 36)
        Me.fgSearchAcct.Name = "fgSearchAcct"
        Me.fgSearchAcct.Rows.Count = 1
        Me.fgSearchAcct.Rows.DefaultSize = 17
        Me.fgSearchAcct.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgSearchAcct.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgSearchAcct.Size = New System.Drawing.Size(580, 240)
        Me.fgSearchAcct.TabIndex = 1
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(416, 284)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(80, 24)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(508, 284)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        '
        'frmSearchAcct
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(596, 316)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.fgSearchAcct)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearchAcct"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search Account"
        CType(Me.fgSearchAcct, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

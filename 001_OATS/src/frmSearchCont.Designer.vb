<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchCont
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
    Friend WithEvents lblStrike As System.Windows.Forms.Label
    Friend WithEvents txtStrike As System.Windows.Forms.TextBox
    Friend WithEvents fgSearchList As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSearchCont))
        Me.cboCommodity = New System.Windows.Forms.ComboBox
        Me.cboMthYr = New System.Windows.Forms.ComboBox
        Me.cboCallPut = New System.Windows.Forms.ComboBox
        Me.lblStrike = New System.Windows.Forms.Label
        Me.txtStrike = New System.Windows.Forms.TextBox
        Me.fgSearchList = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        CType(Me.fgSearchList, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'lblStrike
        '
        Me.lblStrike.Location = New System.Drawing.Point(8, 40)
        Me.lblStrike.Name = "lblStrike"
        Me.lblStrike.Size = New System.Drawing.Size(56, 16)
        Me.lblStrike.TabIndex = 3
        Me.lblStrike.Text = "Strike"
        '
        'txtStrike
        '
        Me.txtStrike.Location = New System.Drawing.Point(64, 38)
        Me.txtStrike.Name = "txtStrike"
        Me.txtStrike.Size = New System.Drawing.Size(80, 20)
        Me.txtStrike.TabIndex = 4
        '
        'fgSearchList
        '
        Me.fgSearchList.AllowEditing = False
        Me.fgSearchList.ColumnInfo = "2,0,0,0,0,85,Columns:0{Width:110;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:256;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgSearchList.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgSearchList.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Always
        Me.fgSearchList.Location = New System.Drawing.Point(8, 66)
        Me.fgSearchList.Name = "fgSearchList"
        Me.fgSearchList.Rows.Count = 1
        Me.fgSearchList.Rows.DefaultSize = 17
        Me.fgSearchList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgSearchList.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.fgSearchList.Size = New System.Drawing.Size(384, 232)
        Me.fgSearchList.TabIndex = 5
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(224, 306)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(80, 24)
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(312, 306)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 24)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        '
        'frmSearchCont
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(400, 338)
        Me.Controls.Add(Me.cboCommodity)
        Me.Controls.Add(Me.cboMthYr)
        Me.Controls.Add(Me.cboCallPut)
        Me.Controls.Add(Me.lblStrike)
        Me.Controls.Add(Me.txtStrike)
        Me.Controls.Add(Me.fgSearchList)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearchCont"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search Contract"
        CType(Me.fgSearchList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

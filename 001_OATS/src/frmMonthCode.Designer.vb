<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMonthCode
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents fgMonthCode As C1.Win.C1FlexGrid.C1FlexGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMonthCode))
        Me.fgMonthCode = New C1.Win.C1FlexGrid.C1FlexGrid
        CType(Me.fgMonthCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fgMonthCode
        '
        Me.fgMonthCode.ColumnInfo = "4,1,0,0,0,85,Columns:"
        Me.fgMonthCode.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgMonthCode.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.fgMonthCode.Location = New System.Drawing.Point(0, 0)
        Me.fgMonthCode.Name = "fgMonthCode"
        Me.fgMonthCode.Rows.Count = 13
        Me.fgMonthCode.Rows.DefaultSize = 17
        Me.fgMonthCode.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fgMonthCode.Size = New System.Drawing.Size(344, 286)
        Me.fgMonthCode.TabIndex = 0
        '
        'frmMonthCode
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(344, 286)
        Me.Controls.Add(Me.fgMonthCode)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMonthCode"
        Me.Text = "Month Code"
        CType(Me.fgMonthCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDivDate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents fgDivDate As C1.Win.C1FlexGrid.C1FlexGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.fgDivDate = New C1.Win.C1FlexGrid.C1FlexGrid
        CType(Me.fgDivDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fgDivDate
        '
        Me.fgDivDate.ColumnInfo = "4,0,0,0,0,85,Columns:0{Width:80;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:80;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:250;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:120;}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.fgDivDate.Location = New System.Drawing.Point(0, 0)
        Me.fgDivDate.Name = "fgDivDate"
        Me.fgDivDate.Rows.Count = 1
        Me.fgDivDate.Rows.DefaultSize = 17
        Me.fgDivDate.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgDivDate.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.DelayedScroll
        Me.fgDivDate.Size = New System.Drawing.Size(552, 304)
        Me.fgDivDate.TabIndex = 0
        '
        'frmDivDate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(552, 302)
        Me.Controls.Add(Me.fgDivDate)
        Me.Name = "frmDivDate"
        Me.Text = "frmDivDate"
        CType(Me.fgDivDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

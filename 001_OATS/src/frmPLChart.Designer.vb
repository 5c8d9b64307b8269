<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPLChart
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PLChart As AxTeeChart.AxTChart

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPLChart))
        Me.PLChart = New AxTeeChart.AxTChart
        CType(Me.PLChart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PLChart
        '
        Me.PLChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PLChart.Enabled = True
        Me.PLChart.Location = New System.Drawing.Point(0, 0)
        Me.PLChart.Name = "PLChart"
        Me.PLChart.OcxState = CType(resources.GetObject("PLChart.OcxState"), System.Windows.Forms.AxHost.State)
        Me.PLChart.Size = New System.Drawing.Size(928, 454)
        Me.PLChart.TabIndex = 0
        '
        'frmPLChart
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(928, 454)
        Me.Controls.Add(Me.PLChart)
        Me.Name = "frmPLChart"
        Me.Text = "frmPLChart"
        CType(Me.PLChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmChart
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
    Friend WithEvents AxWebBrowser As AxSHDocVw.AxWebBrowser

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmChart))
        Me.AxWebBrowser = New AxSHDocVw.AxWebBrowser
        CType(Me.AxWebBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxWebBrowser
        '
        Me.AxWebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxWebBrowser.Enabled = True
        Me.AxWebBrowser.Location = New System.Drawing.Point(0, 0)
        Me.AxWebBrowser.OcxState = CType(resources.GetObject("AxWebBrowser.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWebBrowser.Size = New System.Drawing.Size(792, 566)
        Me.AxWebBrowser.TabIndex = 0
        '
        'frmChart
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.AxWebBrowser)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmChart"
        Me.Text = "Cyrirel Chart"
        CType(Me.AxWebBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class frmELIDis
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
    Friend WithEvents txtELIDis As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtELIDis = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txtELIDis
        '
        Me.txtELIDis.Location = New System.Drawing.Point(16, 16)
        Me.txtELIDis.Multiline = True
        Me.txtELIDis.Name = "txtELIDis"
        Me.txtELIDis.Size = New System.Drawing.Size(568, 448)
        Me.txtELIDis.TabIndex = 0
        Me.txtELIDis.Text = "TextBox1"
        '
        'frmELIDis
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(600, 478)
        Me.Controls.Add(Me.txtELIDis)
        Me.Name = "frmELIDis"
        Me.Text = "frmELIDis"
        Me.ResumeLayout(False)

    End Sub

End Class

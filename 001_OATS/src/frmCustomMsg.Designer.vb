<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomMsg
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
    Friend WithEvents llbLink1 As System.Windows.Forms.LinkLabel
    Friend WithEvents llbLink2 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCustomMsg))
        Me.llbLink1 = New System.Windows.Forms.LinkLabel
        Me.llbLink2 = New System.Windows.Forms.LinkLabel
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'llbLink1
        '
        Me.llbLink1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.llbLink1.Location = New System.Drawing.Point(16, 8)
        Me.llbLink1.Name = "llbLink1"
        Me.llbLink1.Size = New System.Drawing.Size(344, 96)
        Me.llbLink1.TabIndex = 8
        Me.llbLink1.TabStop = True
        Me.llbLink1.Text = "llbLink1"
        '
        'llbLink2
        '
        Me.llbLink2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.llbLink2.Location = New System.Drawing.Point(16, 112)
        Me.llbLink2.Name = "llbLink2"
        Me.llbLink2.Size = New System.Drawing.Size(344, 120)
        Me.llbLink2.TabIndex = 9
        Me.llbLink2.TabStop = True
        Me.llbLink2.Text = "llbLink2"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(152, 240)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Close"
        '
        'frmCustomMsg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(368, 270)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.llbLink2)
        Me.Controls.Add(Me.llbLink1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCustomMsg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmCustomMsg"
        Me.ResumeLayout(False)

    End Sub

End Class

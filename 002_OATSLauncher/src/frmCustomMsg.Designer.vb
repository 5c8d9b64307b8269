Partial Class frmCustomMsg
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
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents llbLink1 As System.Windows.Forms.LinkLabel
    Friend WithEvents llbLink2 As System.Windows.Forms.LinkLabel
    Friend WithEvents llbLink3 As System.Windows.Forms.LinkLabel
    Friend WithEvents llbLink4 As System.Windows.Forms.LinkLabel
    Friend WithEvents btnClose As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCustomMsg))
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.llbLink1 = New System.Windows.Forms.LinkLabel()
        Me.llbLink2 = New System.Windows.Forms.LinkLabel()
        Me.llbLink3 = New System.Windows.Forms.LinkLabel()
        Me.llbLink4 = New System.Windows.Forms.LinkLabel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(16, 8)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(264, 72)
        Me.lblMsg.TabIndex = 7
        Me.lblMsg.Text = "Msg"
        '
        'llbLink1
        '
        Me.llbLink1.Location = New System.Drawing.Point(16, 88)
        Me.llbLink1.Name = "llbLink1"
        Me.llbLink1.Size = New System.Drawing.Size(264, 23)
        Me.llbLink1.TabIndex = 8
        Me.llbLink1.TabStop = True
        Me.llbLink1.Text = "llbLink1"
        '
        'llbLink2
        '
        Me.llbLink2.Location = New System.Drawing.Point(16, 120)
        Me.llbLink2.Name = "llbLink2"
        Me.llbLink2.Size = New System.Drawing.Size(264, 23)
        Me.llbLink2.TabIndex = 9
        Me.llbLink2.TabStop = True
        Me.llbLink2.Text = "llbLink2"
        '
        'llbLink3
        '
        Me.llbLink3.Location = New System.Drawing.Point(16, 152)
        Me.llbLink3.Name = "llbLink3"
        Me.llbLink3.Size = New System.Drawing.Size(264, 23)
        Me.llbLink3.TabIndex = 10
        Me.llbLink3.TabStop = True
        Me.llbLink3.Text = "llbLink3"
        '
        'llbLink4
        '
        Me.llbLink4.Location = New System.Drawing.Point(16, 184)
        Me.llbLink4.Name = "llbLink4"
        Me.llbLink4.Size = New System.Drawing.Size(264, 23)
        Me.llbLink4.TabIndex = 11
        Me.llbLink4.TabStop = True
        Me.llbLink4.Text = "llbLink4"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(112, 216)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 12
        Me.btnClose.Text = "Close"
        '
        'frmCustomMsg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(292, 246)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.llbLink4)
        Me.Controls.Add(Me.llbLink3)
        Me.Controls.Add(Me.llbLink2)
        Me.Controls.Add(Me.llbLink1)
        Me.Controls.Add(Me.lblMsg)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCustomMsg"
        Me.Text = "frmCustomMsg"
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class frmCloseProcess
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
    Friend WithEvents lstProcess As System.Windows.Forms.ListBox
    Friend WithEvents lblInformation As System.Windows.Forms.Label
    Friend WithEvents cmdStop As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCloseProcess))
        Me.lstProcess = New System.Windows.Forms.ListBox()
        Me.lblInformation = New System.Windows.Forms.Label()
        Me.cmdStop = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lstProcess
        '
        Me.lstProcess.Location = New System.Drawing.Point(8, 56)
        Me.lstProcess.Name = "lstProcess"
        Me.lstProcess.ScrollAlwaysVisible = True
        Me.lstProcess.Size = New System.Drawing.Size(264, 82)
        Me.lstProcess.TabIndex = 2
        '
        'lblInformation
        '
        Me.lblInformation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInformation.Location = New System.Drawing.Point(8, 8)
        Me.lblInformation.Name = "lblInformation"
        Me.lblInformation.Size = New System.Drawing.Size(264, 36)
        Me.lblInformation.TabIndex = 3
        Me.lblInformation.Text = "The following processes are found running. You may choose to stop these processes."
        '
        'cmdStop
        '
        Me.cmdStop.Location = New System.Drawing.Point(104, 152)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.TabIndex = 4
        Me.cmdStop.Text = "Stop"
        '
        'frmCloseProcess
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(280, 182)
        Me.Controls.Add(Me.cmdStop)
        Me.Controls.Add(Me.lblInformation)
        Me.Controls.Add(Me.lstProcess)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCloseProcess"
        Me.Text = "frmCloseProcess"
        Me.ResumeLayout(False)

    End Sub

End Class

Partial Class frmAbout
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
    Friend WithEvents lblProgramName As System.Windows.Forms.Label
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnAboutOK As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblProgramName = New System.Windows.Forms.Label
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnAboutOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblProgramName
        '
        Me.lblProgramName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgramName.Location = New System.Drawing.Point(8, 16)
        Me.lblProgramName.Name = "lblProgramName"
        Me.lblProgramName.Size = New System.Drawing.Size(240, 32)
        Me.lblProgramName.TabIndex = 0
        Me.lblProgramName.Text = "Egg Timer Plus"
        Me.lblProgramName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(40, 64)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(80, 23)
        Me.btnRegister.TabIndex = 1
        Me.btnRegister.Text = "&Register..."
        '
        'btnAboutOK
        '
        Me.btnAboutOK.Location = New System.Drawing.Point(136, 64)
        Me.btnAboutOK.Name = "btnAboutOK"
        Me.btnAboutOK.Size = New System.Drawing.Size(80, 23)
        Me.btnAboutOK.TabIndex = 2
        Me.btnAboutOK.Text = "&OK"
        '
        'frmAbout
        '
        Me.AcceptButton = Me.btnAboutOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(256, 104)
        Me.Controls.Add(Me.btnAboutOK)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.lblProgramName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About Egg Timer Plus"
        Me.ResumeLayout(False)

    End Sub

End Class

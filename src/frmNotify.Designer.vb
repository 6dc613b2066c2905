<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotify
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnMsgOK As System.Windows.Forms.Button
    Friend WithEvents lblNotifyDone As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmNotify))
        Me.btnMsgOK = New System.Windows.Forms.Button
        Me.lblNotifyDone = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnMsgOK
        '
        Me.btnMsgOK.Location = New System.Drawing.Point(72, 88)
        Me.btnMsgOK.Name = "btnMsgOK"
        Me.btnMsgOK.TabIndex = 0
        Me.btnMsgOK.Text = "OK"
        '
        'lblNotifyDone
        '
        Me.lblNotifyDone.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotifyDone.Location = New System.Drawing.Point(9, 0)
        Me.lblNotifyDone.Name = "lblNotifyDone"
        Me.lblNotifyDone.Size = New System.Drawing.Size(208, 80)
        Me.lblNotifyDone.TabIndex = 1
        Me.lblNotifyDone.Text = "lblNotifyDone"
        Me.lblNotifyDone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmNotify
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(226, 128)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnMsgOK, Me.lblNotifyDone})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNotify"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Timer Complete"
        Me.ResumeLayout(False)

    End Sub

 
End Class

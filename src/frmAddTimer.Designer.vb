Partial Class frmAddTimer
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSavePreset As System.Windows.Forms.CheckBox
    Friend WithEvents txtNewName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSeconds As System.Windows.Forms.TextBox
    Friend WithEvents groupAlarmSound As System.Windows.Forms.GroupBox
    Friend WithEvents txtMinutes As System.Windows.Forms.TextBox
    Friend WithEvents btnAddTimerOK As System.Windows.Forms.Button
    Friend WithEvents btnAddTimerCancel As System.Windows.Forms.Button
    Friend WithEvents chkSound As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtSoundName As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSeconds = New System.Windows.Forms.TextBox
        Me.txtMinutes = New System.Windows.Forms.TextBox
        Me.txtHours = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNewName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkSavePreset = New System.Windows.Forms.CheckBox
        Me.btnAddTimerOK = New System.Windows.Forms.Button
        Me.btnAddTimerCancel = New System.Windows.Forms.Button
        Me.groupAlarmSound = New System.Windows.Forms.GroupBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.txtSoundName = New System.Windows.Forms.TextBox
        Me.chkSound = New System.Windows.Forms.CheckBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1.SuspendLayout()
        Me.groupAlarmSound.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtSeconds)
        Me.GroupBox1.Controls.Add(Me.txtMinutes)
        Me.GroupBox1.Controls.Add(Me.txtHours)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtNewName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.chkSavePreset)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(195, 115)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Enter Countdown Time"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(119, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(8, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = ":"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(59, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(8, 16)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = ":"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSeconds
        '
        Me.txtSeconds.Location = New System.Drawing.Point(133, 86)
        Me.txtSeconds.MaxLength = 2
        Me.txtSeconds.Name = "txtSeconds"
        Me.txtSeconds.Size = New System.Drawing.Size(40, 20)
        Me.txtSeconds.TabIndex = 5
        Me.txtSeconds.Text = "00"
        Me.txtSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMinutes
        '
        Me.txtMinutes.Location = New System.Drawing.Point(73, 86)
        Me.txtMinutes.MaxLength = 2
        Me.txtMinutes.Name = "txtMinutes"
        Me.txtMinutes.Size = New System.Drawing.Size(40, 20)
        Me.txtMinutes.TabIndex = 4
        Me.txtMinutes.Text = "00"
        Me.txtMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHours
        '
        Me.txtHours.Location = New System.Drawing.Point(13, 86)
        Me.txtHours.MaxLength = 2
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Size = New System.Drawing.Size(40, 20)
        Me.txtHours.TabIndex = 3
        Me.txtHours.Text = "00"
        Me.txtHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(124, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Seconds"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(62, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Minutes"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(11, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Hours"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNewName
        '
        Me.txtNewName.Enabled = False
        Me.txtNewName.Location = New System.Drawing.Point(40, 43)
        Me.txtNewName.MaxLength = 30
        Me.txtNewName.Name = "txtNewName"
        Me.txtNewName.Size = New System.Drawing.Size(144, 20)
        Me.txtNewName.TabIndex = 1
        Me.txtNewName.Tag = ""
        Me.txtNewName.Text = "Save Unchecked"
        Me.txtNewName.WordWrap = False
        '
        'Label1
        '
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(3, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Name:"
        '
        'chkSavePreset
        '
        Me.chkSavePreset.Location = New System.Drawing.Point(13, 20)
        Me.chkSavePreset.Name = "chkSavePreset"
        Me.chkSavePreset.Size = New System.Drawing.Size(168, 16)
        Me.chkSavePreset.TabIndex = 0
        Me.chkSavePreset.Text = "Save This Time as a Preset"
        '
        'btnAddTimerOK
        '
        Me.btnAddTimerOK.Location = New System.Drawing.Point(8, 224)
        Me.btnAddTimerOK.Name = "btnAddTimerOK"
        Me.btnAddTimerOK.TabIndex = 1
        Me.btnAddTimerOK.Text = "&OK"
        '
        'btnAddTimerCancel
        '
        Me.btnAddTimerCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAddTimerCancel.Location = New System.Drawing.Point(120, 224)
        Me.btnAddTimerCancel.Name = "btnAddTimerCancel"
        Me.btnAddTimerCancel.TabIndex = 2
        Me.btnAddTimerCancel.Text = "&Cancel"
        '
        'groupAlarmSound
        '
        Me.groupAlarmSound.Controls.Add(Me.btnBrowse)
        Me.groupAlarmSound.Controls.Add(Me.txtSoundName)
        Me.groupAlarmSound.Controls.Add(Me.chkSound)
        Me.groupAlarmSound.Location = New System.Drawing.Point(4, 122)
        Me.groupAlarmSound.Name = "groupAlarmSound"
        Me.groupAlarmSound.Size = New System.Drawing.Size(195, 94)
        Me.groupAlarmSound.TabIndex = 3
        Me.groupAlarmSound.TabStop = False
        Me.groupAlarmSound.Text = "Alarm Sound"
        '
        'btnBrowse
        '
        Me.btnBrowse.Enabled = False
        Me.btnBrowse.Location = New System.Drawing.Point(112, 64)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(72, 24)
        Me.btnBrowse.TabIndex = 13
        Me.btnBrowse.Text = "&Browse..."
        '
        'txtSoundName
        '
        Me.txtSoundName.Enabled = False
        Me.txtSoundName.Location = New System.Drawing.Point(8, 38)
        Me.txtSoundName.Name = "txtSoundName"
        Me.txtSoundName.Size = New System.Drawing.Size(176, 20)
        Me.txtSoundName.TabIndex = 12
        Me.txtSoundName.Text = "Default Sound Used"
        '
        'chkSound
        '
        Me.chkSound.Enabled = False
        Me.chkSound.Location = New System.Drawing.Point(12, 17)
        Me.chkSound.Name = "chkSound"
        Me.chkSound.Size = New System.Drawing.Size(168, 16)
        Me.chkSound.TabIndex = 11
        Me.chkSound.Text = "Use Custom Sound"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Title = "Select Custom Sound"
        '
        'frmAddTimer
        '
        Me.AcceptButton = Me.btnAddTimerOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnAddTimerCancel
        Me.ClientSize = New System.Drawing.Size(202, 256)
        Me.Controls.Add(Me.groupAlarmSound)
        Me.Controls.Add(Me.btnAddTimerCancel)
        Me.Controls.Add(Me.btnAddTimerOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmAddTimer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Add New Timer"
        Me.GroupBox1.ResumeLayout(False)
        Me.groupAlarmSound.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class

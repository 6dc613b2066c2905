Option Strict Off
Option Explicit On
Partial Class frmOptions
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents tabOptions As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents txtOptionsDefWav As System.Windows.Forms.TextBox
	Friend WithEvents btnDefSndBrowse As System.Windows.Forms.Button
	Friend WithEvents Panel3 As System.Windows.Forms.Panel
	Friend WithEvents radioStopW As System.Windows.Forms.RadioButton
	Friend WithEvents radioTimer As System.Windows.Forms.RadioButton
	Friend WithEvents chkDisplayTime As System.Windows.Forms.CheckBox
	Friend WithEvents chkPlaySound As System.Windows.Forms.CheckBox
	Friend WithEvents chkPopUp As System.Windows.Forms.CheckBox
	Friend WithEvents lblChooseSound As System.Windows.Forms.Label
	Friend WithEvents btnOptionsOK As System.Windows.Forms.Button
	Friend WithEvents btnOptionsCancel As System.Windows.Forms.Button
	Friend WithEvents btnOptionsApply As System.Windows.Forms.Button
	Friend WithEvents lblRegNotice As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOptions))
		Me.btnOptionsOK = New System.Windows.Forms.Button
		Me.btnOptionsCancel = New System.Windows.Forms.Button
		Me.btnOptionsApply = New System.Windows.Forms.Button
		Me.tabOptions = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.radioStopW = New System.Windows.Forms.RadioButton
		Me.radioTimer = New System.Windows.Forms.RadioButton
		Me.chkDisplayTime = New System.Windows.Forms.CheckBox
		Me.Panel2 = New System.Windows.Forms.Panel
		Me.btnDefSndBrowse = New System.Windows.Forms.Button
		Me.txtOptionsDefWav = New System.Windows.Forms.TextBox
		Me.chkPlaySound = New System.Windows.Forms.CheckBox
		Me.lblChooseSound = New System.Windows.Forms.Label
		Me.Panel3 = New System.Windows.Forms.Panel
		Me.chkPopUp = New System.Windows.Forms.CheckBox
		Me.lblRegNotice = New System.Windows.Forms.Label
		Me.tabOptions.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.Panel1.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.Panel3.SuspendLayout()
		Me.SuspendLayout()
		'
		'btnOptionsOK
		'
		Me.btnOptionsOK.Location = New System.Drawing.Point(212, 232)
		Me.btnOptionsOK.Name = "btnOptionsOK"
		Me.btnOptionsOK.TabIndex = 2
		Me.btnOptionsOK.Text = "&OK"
		'
		'btnOptionsCancel
		'
		Me.btnOptionsCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnOptionsCancel.Location = New System.Drawing.Point(292, 232)
		Me.btnOptionsCancel.Name = "btnOptionsCancel"
		Me.btnOptionsCancel.TabIndex = 3
		Me.btnOptionsCancel.Text = "&Cancel"
		'
		'btnOptionsApply
		'
		Me.btnOptionsApply.Location = New System.Drawing.Point(372, 232)
		Me.btnOptionsApply.Name = "btnOptionsApply"
		Me.btnOptionsApply.TabIndex = 4
		Me.btnOptionsApply.Text = "&Apply"
		'
		'tabOptions
		'
		Me.tabOptions.Controls.Add(Me.TabPage1)
		Me.tabOptions.Location = New System.Drawing.Point(0, 0)
		Me.tabOptions.Name = "tabOptions"
		Me.tabOptions.SelectedIndex = 0
		Me.tabOptions.Size = New System.Drawing.Size(450, 224)
		Me.tabOptions.TabIndex = 5
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.Panel1)
		Me.TabPage1.Controls.Add(Me.Panel2)
		Me.TabPage1.Controls.Add(Me.Panel3)
		Me.TabPage1.Location = New System.Drawing.Point(4, 22)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Size = New System.Drawing.Size(442, 198)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Timer"
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.radioStopW)
		Me.Panel1.Controls.Add(Me.radioTimer)
		Me.Panel1.Controls.Add(Me.chkDisplayTime)
		Me.Panel1.Location = New System.Drawing.Point(8, 24)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(424, 16)
		Me.Panel1.TabIndex = 6
		'
		'radioStopW
		'
		Me.radioStopW.Location = New System.Drawing.Point(336, 0)
		Me.radioStopW.Name = "radioStopW"
		Me.radioStopW.Size = New System.Drawing.Size(80, 16)
		Me.radioStopW.TabIndex = 7
		Me.radioStopW.Text = "StopWatch"
		'
		'radioTimer
		'
		Me.radioTimer.Checked = True
		Me.radioTimer.Location = New System.Drawing.Point(276, 0)
		Me.radioTimer.Name = "radioTimer"
		Me.radioTimer.Size = New System.Drawing.Size(56, 16)
		Me.radioTimer.TabIndex = 0
		Me.radioTimer.TabStop = True
		Me.radioTimer.Text = "Timer"
		'
		'chkDisplayTime
		'
		Me.chkDisplayTime.Checked = True
		Me.chkDisplayTime.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkDisplayTime.Location = New System.Drawing.Point(7, 0)
		Me.chkDisplayTime.Name = "chkDisplayTime"
		Me.chkDisplayTime.Size = New System.Drawing.Size(270, 16)
		Me.chkDisplayTime.TabIndex = 6
		Me.chkDisplayTime.Text = "Display Current Time in The Window Title for:"
		'
		'Panel2
		'
		Me.Panel2.Controls.Add(Me.btnDefSndBrowse)
		Me.Panel2.Controls.Add(Me.txtOptionsDefWav)
		Me.Panel2.Controls.Add(Me.chkPlaySound)
		Me.Panel2.Controls.Add(Me.lblChooseSound)
		Me.Panel2.Location = New System.Drawing.Point(8, 72)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(424, 48)
		Me.Panel2.TabIndex = 8
		'
		'btnDefSndBrowse
		'
		Me.btnDefSndBrowse.Location = New System.Drawing.Point(352, 21)
		Me.btnDefSndBrowse.Name = "btnDefSndBrowse"
		Me.btnDefSndBrowse.Size = New System.Drawing.Size(64, 21)
		Me.btnDefSndBrowse.TabIndex = 8
		Me.btnDefSndBrowse.Text = "&Browse..."
		'
		'txtOptionsDefWav
		'
		Me.txtOptionsDefWav.Location = New System.Drawing.Point(88, 21)
		Me.txtOptionsDefWav.Name = "txtOptionsDefWav"
		Me.txtOptionsDefWav.Size = New System.Drawing.Size(256, 20)
		Me.txtOptionsDefWav.TabIndex = 7
		Me.txtOptionsDefWav.Text = "Ding.wav"
		'
		'chkPlaySound
		'
		Me.chkPlaySound.Checked = True
		Me.chkPlaySound.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkPlaySound.Location = New System.Drawing.Point(7, 0)
		Me.chkPlaySound.Name = "chkPlaySound"
		Me.chkPlaySound.Size = New System.Drawing.Size(270, 16)
		Me.chkPlaySound.TabIndex = 6
		Me.chkPlaySound.Text = "Play Sound When Timer is Complete"
		'
		'lblChooseSound
		'
		Me.lblChooseSound.Location = New System.Drawing.Point(8, 24)
		Me.lblChooseSound.Name = "lblChooseSound"
		Me.lblChooseSound.Size = New System.Drawing.Size(88, 16)
		Me.lblChooseSound.TabIndex = 9
		Me.lblChooseSound.Text = "Choose Sound:"
		'
		'Panel3
		'
		Me.Panel3.Controls.Add(Me.chkPopUp)
		Me.Panel3.Location = New System.Drawing.Point(8, 152)
		Me.Panel3.Name = "Panel3"
		Me.Panel3.Size = New System.Drawing.Size(424, 18)
		Me.Panel3.TabIndex = 9
		'
		'chkPopUp
		'
		Me.chkPopUp.Checked = True
		Me.chkPopUp.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkPopUp.Location = New System.Drawing.Point(7, 0)
		Me.chkPopUp.Name = "chkPopUp"
		Me.chkPopUp.Size = New System.Drawing.Size(270, 16)
		Me.chkPopUp.TabIndex = 6
		Me.chkPopUp.Text = "Pop Up Notification When Timer is Complete"
		'
		'lblRegNotice
		'
		Me.lblRegNotice.Location = New System.Drawing.Point(8, 228)
		Me.lblRegNotice.Name = "lblRegNotice"
		Me.lblRegNotice.Size = New System.Drawing.Size(192, 28)
		Me.lblRegNotice.TabIndex = 6
		Me.lblRegNotice.Text = "NOTE:  Options may only be modified in the Registered Version"
		Me.lblRegNotice.Visible = False
		'
		'frmOptions
		'
		Me.AcceptButton = Me.btnOptionsOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.btnOptionsCancel
		Me.ClientSize = New System.Drawing.Size(450, 264)
		Me.Controls.Add(Me.lblRegNotice)
		Me.Controls.Add(Me.tabOptions)
		Me.Controls.Add(Me.btnOptionsApply)
		Me.Controls.Add(Me.btnOptionsCancel)
		Me.Controls.Add(Me.btnOptionsOK)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "frmOptions"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Options"
		Me.tabOptions.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.Panel1.ResumeLayout(False)
		Me.Panel2.ResumeLayout(False)
		Me.Panel3.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class

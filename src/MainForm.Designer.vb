Partial Class MainForm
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
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmboPresetList As System.Windows.Forms.ComboBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblTimerDisplay As System.Windows.Forms.Label
    Friend WithEvents btnDeletePreset As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents pnlTimerButtons As System.Windows.Forms.Panel
    Friend WithEvents mnuTools As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Tools As System.Windows.Forms.ToolBarButton
    Friend WithEvents menuNewTimer As System.Windows.Forms.MenuItem
    Friend WithEvents menuExit As System.Windows.Forms.MenuItem
    Friend WithEvents toolSystem As System.Windows.Forms.ToolBar
    Friend WithEvents menuOptions As System.Windows.Forms.MenuItem
    Friend WithEvents tbtnStart As System.Windows.Forms.ToolBarButton
    Friend WithEvents menuAonT As System.Windows.Forms.MenuItem
    Friend WithEvents menuPlaySound As System.Windows.Forms.MenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNotifyIcon As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents menuNotifyRestore As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents menuNotifyExit As System.Windows.Forms.MenuItem
    Friend WithEvents SWTimer As System.Windows.Forms.Timer
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents lblStopWatch As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents menuResetSize As System.Windows.Forms.MenuItem
    Friend WithEvents tbtnReset As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents toolSW As System.Windows.Forms.ToolBar
    Friend WithEvents toolTimer As System.Windows.Forms.ToolBar
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainForm))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.pnlTimerButtons = New System.Windows.Forms.Panel
        Me.btnDeletePreset = New System.Windows.Forms.Button
        Me.cmboPresetList = New System.Windows.Forms.ComboBox
        Me.lblTimerDisplay = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblStopWatch = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.toolSystem = New System.Windows.Forms.ToolBar
        Me.Tools = New System.Windows.Forms.ToolBarButton
        Me.mnuTools = New System.Windows.Forms.ContextMenu
        Me.menuNewTimer = New System.Windows.Forms.MenuItem
        Me.menuResetSize = New System.Windows.Forms.MenuItem
        Me.menuAonT = New System.Windows.Forms.MenuItem
        Me.menuPlaySound = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.menuOptions = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.menuExit = New System.Windows.Forms.MenuItem
        Me.toolTimer = New System.Windows.Forms.ToolBar
        Me.tbtnStart = New System.Windows.Forms.ToolBarButton
        Me.tbtnReset = New System.Windows.Forms.ToolBarButton
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.mnuNotifyIcon = New System.Windows.Forms.ContextMenu
        Me.menuNotifyRestore = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.menuNotifyExit = New System.Windows.Forms.MenuItem
        Me.SWTimer = New System.Windows.Forms.Timer(Me.components)
        Me.toolSW = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.pnlTimerButtons.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 25)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(208, 216)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 4
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pnlTimerButtons)
        Me.TabPage1.Controls.Add(Me.lblTimerDisplay)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(200, 190)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Egg Timer"
        '
        'pnlTimerButtons
        '
        Me.pnlTimerButtons.Controls.Add(Me.btnDeletePreset)
        Me.pnlTimerButtons.Controls.Add(Me.cmboPresetList)
        Me.pnlTimerButtons.Location = New System.Drawing.Point(0, 42)
        Me.pnlTimerButtons.Name = "pnlTimerButtons"
        Me.pnlTimerButtons.Size = New System.Drawing.Size(187, 25)
        Me.pnlTimerButtons.TabIndex = 7
        '
        'btnDeletePreset
        '
        Me.btnDeletePreset.Enabled = False
        Me.btnDeletePreset.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDeletePreset.Image = CType(resources.GetObject("btnDeletePreset.Image"), System.Drawing.Image)
        Me.btnDeletePreset.Location = New System.Drawing.Point(164, 0)
        Me.btnDeletePreset.Name = "btnDeletePreset"
        Me.btnDeletePreset.Size = New System.Drawing.Size(21, 20)
        Me.btnDeletePreset.TabIndex = 20
        '
        'cmboPresetList
        '
        Me.cmboPresetList.Location = New System.Drawing.Point(3, 0)
        Me.cmboPresetList.Name = "cmboPresetList"
        Me.cmboPresetList.Size = New System.Drawing.Size(159, 21)
        Me.cmboPresetList.Sorted = True
        Me.cmboPresetList.TabIndex = 5
        Me.cmboPresetList.Text = "Choose Preset Timer..."
        '
        'lblTimerDisplay
        '
        Me.lblTimerDisplay.AutoSize = True
        Me.lblTimerDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTimerDisplay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTimerDisplay.Font = New System.Drawing.Font("Arial", 24.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimerDisplay.Location = New System.Drawing.Point(0, 0)
        Me.lblTimerDisplay.Name = "lblTimerDisplay"
        Me.lblTimerDisplay.Size = New System.Drawing.Size(191, 41)
        Me.lblTimerDisplay.TabIndex = 2
        Me.lblTimerDisplay.Text = "000:00:00.0"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lblStopWatch)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(200, 190)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "StopWatch"
        '
        'lblStopWatch
        '
        Me.lblStopWatch.AutoSize = True
        Me.lblStopWatch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStopWatch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblStopWatch.Font = New System.Drawing.Font("Arial", 24.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopWatch.Location = New System.Drawing.Point(0, 0)
        Me.lblStopWatch.Name = "lblStopWatch"
        Me.lblStopWatch.Size = New System.Drawing.Size(191, 41)
        Me.lblStopWatch.TabIndex = 3
        Me.lblStopWatch.Text = "000:00:00.0"
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'toolSystem
        '
        Me.toolSystem.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.toolSystem.AutoSize = False
        Me.toolSystem.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.Tools})
        Me.toolSystem.ButtonSize = New System.Drawing.Size(150, 22)
        Me.toolSystem.Dock = System.Windows.Forms.DockStyle.None
        Me.toolSystem.DropDownArrows = True
        Me.toolSystem.ImageList = Me.ImageList1
        Me.toolSystem.Location = New System.Drawing.Point(0, 0)
        Me.toolSystem.Name = "toolSystem"
        Me.toolSystem.ShowToolTips = True
        Me.toolSystem.Size = New System.Drawing.Size(80, 25)
        Me.toolSystem.TabIndex = 1
        Me.toolSystem.TabStop = True
        Me.toolSystem.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.toolSystem.Wrappable = False
        '
        'Tools
        '
        Me.Tools.DropDownMenu = Me.mnuTools
        Me.Tools.ImageIndex = 4
        Me.Tools.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.Tools.Text = "Tools..."
        '
        'mnuTools
        '
        Me.mnuTools.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuNewTimer, Me.menuResetSize, Me.menuAonT, Me.menuPlaySound, Me.MenuItem4, Me.menuOptions, Me.MenuItem2, Me.MenuItem6, Me.MenuItem5, Me.MenuItem1, Me.menuExit})
        '
        'menuNewTimer
        '
        Me.menuNewTimer.Index = 0
        Me.menuNewTimer.Text = "NewTimer..."
        '
        'menuResetSize
        '
        Me.menuResetSize.Index = 1
        Me.menuResetSize.Text = "Reset Size"
        '
        'menuAonT
        '
        Me.menuAonT.Index = 2
        Me.menuAonT.Text = "Always On Top"
        '
        'menuPlaySound
        '
        Me.menuPlaySound.Index = 3
        Me.menuPlaySound.Text = "Play Sound"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.Text = "-"
        '
        'menuOptions
        '
        Me.menuOptions.Index = 5
        Me.menuOptions.Text = "Options..."
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 6
        Me.MenuItem2.Text = "-"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 7
        Me.MenuItem6.Text = "Help"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 8
        Me.MenuItem5.Text = "About..."
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 9
        Me.MenuItem1.Text = "-"
        '
        'menuExit
        '
        Me.menuExit.Index = 10
        Me.menuExit.Text = "Exit"
        '
        'toolTimer
        '
        Me.toolTimer.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.toolTimer.AutoSize = False
        Me.toolTimer.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbtnStart, Me.tbtnReset})
        Me.toolTimer.ButtonSize = New System.Drawing.Size(100, 22)
        Me.toolTimer.Dock = System.Windows.Forms.DockStyle.None
        Me.toolTimer.DropDownArrows = True
        Me.toolTimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolTimer.ImageList = Me.ImageList1
        Me.toolTimer.Location = New System.Drawing.Point(212, 0)
        Me.toolTimer.Name = "toolTimer"
        Me.toolTimer.ShowToolTips = True
        Me.toolTimer.Size = New System.Drawing.Size(210, 25)
        Me.toolTimer.TabIndex = 2
        Me.toolTimer.TabStop = True
        Me.toolTimer.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.toolTimer.Wrappable = False
        '
        'tbtnStart
        '
        Me.tbtnStart.DropDownMenu = Me.mnuTools
        Me.tbtnStart.Enabled = False
        Me.tbtnStart.ImageIndex = 1
        Me.tbtnStart.Text = "Start"
        '
        'tbtnReset
        '
        Me.tbtnReset.ImageIndex = 3
        Me.tbtnReset.Text = "Reset"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenu = Me.mnuNotifyIcon
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "NotifyIcon1"
        '
        'mnuNotifyIcon
        '
        Me.mnuNotifyIcon.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuNotifyRestore, Me.MenuItem3, Me.menuNotifyExit})
        '
        'menuNotifyRestore
        '
        Me.menuNotifyRestore.DefaultItem = True
        Me.menuNotifyRestore.Index = 0
        Me.menuNotifyRestore.Text = "Restore"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'menuNotifyExit
        '
        Me.menuNotifyExit.Index = 2
        Me.menuNotifyExit.Text = "Exit"
        '
        'toolSW
        '
        Me.toolSW.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.toolSW.AutoSize = False
        Me.toolSW.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2})
        Me.toolSW.ButtonSize = New System.Drawing.Size(100, 22)
        Me.toolSW.Dock = System.Windows.Forms.DockStyle.None
        Me.toolSW.DropDownArrows = True
        Me.toolSW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolSW.ImageList = Me.ImageList1
        Me.toolSW.Location = New System.Drawing.Point(232, 0)
        Me.toolSW.Name = "toolSW"
        Me.toolSW.ShowToolTips = True
        Me.toolSW.Size = New System.Drawing.Size(210, 25)
        Me.toolSW.TabIndex = 3
        Me.toolSW.TabStop = True
        Me.toolSW.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.toolSW.Visible = False
        Me.toolSW.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.DropDownMenu = Me.mnuTools
        Me.ToolBarButton1.ImageIndex = 1
        Me.ToolBarButton1.Text = "Start"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 3
        Me.ToolBarButton2.Text = "Reset"
        '
        'MainForm
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(432, 278)
        Me.Controls.Add(Me.toolSW)
        Me.Controls.Add(Me.toolTimer)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.toolSystem)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(200, 151)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "000:00:00.0"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.pnlTimerButtons.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

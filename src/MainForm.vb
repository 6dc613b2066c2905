' Runs a countdown timer and a stopwatch side by side. Each is driven by a WinForms timer whose
' Tick adds the GetTickCount difference since the last tick to a running elapsed total. At load,
' presets are read from a random-access data file into aryAllPresets and listed in a combo box,
' and the file is rewritten whole after a delete. Options are loaded into the shared m_OptionsData
' before the presets, and window moves and resizes write back into it so the exit path can save
' them. Closing the window only hides it to the tray unless myExitProgram has set m_ExitNow first.
Imports System.IO

Public Class MainForm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub menuNewTimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNewTimer.Click
        myNewTimerClicked()
    End Sub

    Private Sub menuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuOptions.Click
        ' A new frmOptions replaces the shared myfrmOptions on each open, so menuPlaySound_Click
        ' and myExitProgram later work through whichever instance was opened last.
        myfrmOptions = New frmOptions
        myfrmOptions.ShowDialog()
        ' Cancel and the close box leave edits in the controls, which Exit would save; the stored
        ' options are put back.
        myfrmOptions.mySetUpFormFromOptions()
    End Sub

    Private Sub menuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExit.Click
        myExitProgram()
    End Sub

    Private Sub menuNotifyExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNotifyExit.Click
        myExitProgram()
    End Sub

    Private Sub MainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Only myExitProgram sets m_ExitNow before calling Application.Exit, so the close box and
        ' Me.Close end up here with the close cancelled and the form hidden to the tray.
        If m_ExitNow = False Then
            e.Cancel = True
            Me.Hide()
            NotifyIcon1.Visible = True
            NotifyIcon1.Text = "Egg Timer Plus"
        End If
    End Sub

    Private Sub menuNotifyRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNotifyRestore.Click
        myRestoreWindow()
    End Sub

    Private Sub NotifyIcon1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDown
        ' Only a double click restores the window; a single press does nothing.
        If e.Clicks > 1 Then myRestoreWindow()
    End Sub

    Private Sub menuPlaySound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuPlaySound.Click
        ' The menu check, the options form check box and m_OptionsData are flipped together so
        ' they never disagree, and the options are saved at once rather than waiting for exit.
        Select Case menuPlaySound.Checked
            Case False
                menuPlaySound.Checked = True
                myfrmOptions.chkPlaySound.Checked = True
                m_OptionsData.m_boolPlaySound = True
            Case True
                menuPlaySound.Checked = False
                myfrmOptions.chkPlaySound.Checked = False
                m_OptionsData.m_boolPlaySound = False
        End Select
        myfrmOptions.mySaveOptions()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Me.Close goes through MainForm_Closing, so unless m_ExitNow is already set this hides
        ' the window instead of ending the program.
        Me.Close()
    End Sub

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The program default sound goes into the text box before myLoadOptions runs, so the
        ' options form starts with a value even when no options file exists.
        myfrmOptions.txtOptionsDefWav.Text = myDefaultWav
        ' This 200 by 151 size is the same as menuResetSize, and myLoadOptions replaces it with
        ' the stored size straight after.
        Me.Width = 200
        Me.Height = 151

        ' Both toolbars sit at the same Left, just right of toolSystem, and
        ' TabControl1_SelectedIndexChanged shows only one of them at a time.
        Me.toolTimer.Left = Me.toolSystem.Width
        toolSW.Left = Me.toolSystem.Width
        ' Options must load first because they set position, size, title and TopMost. Presets load
        ' last so the combo is filled once the form is set up.
        myLoadOptions()
        If CBool(GlobalFunctions.myValidateCode()) = True Then
            ' Nothing here sets the flag back to False; it only becomes True when the check
            ' passes.
            m_ProgramIsRegistered = True
        End If
        myLoadPresets()
    End Sub

    Function bogus()
        ' ReDim Preserve keeps any existing strWavPath values in the first three slots, while
        ' their names and times are overwritten. Each time is 5000 ms.
        ReDim Preserve aryAllPresets(2)

        aryAllPresets(0).strTimerName = "Laundry"
        aryAllPresets(0).TimerTime = 5000

        aryAllPresets(1).strTimerName = "Dinner"
        aryAllPresets(1).TimerTime = 5000

        aryAllPresets(2).strTimerName = "Eggs"
        aryAllPresets(2).TimerTime = 5000

    End Function

    Private Sub toolSystem_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles toolSystem.ButtonClick
        ' The menu pops up relative to toolSystem, at the clicked button's left edge and one
        ' button height down, which puts it just below the button.
        Me.mnuTools.Show(Me.toolSystem, New Point(e.Button.Rectangle.Left, e.Button.Rectangle.Height))
    End Sub

    Private Sub toolTimer_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles toolTimer.ButtonClick
        ' The button's text is its state: myChangeButton shows "Stop" while running and "Cont."
        ' while paused, so the case labels must match those strings exactly.
        Select Case e.Button.Text
            Case "Start"
                myStartTimer()
            Case "Stop"
                myPauseTimer()
            Case "Cont."
                myContinueTimer()
            Case "Reset"
                myTimerSetup()
        End Select
    End Sub

    Private Sub toolSW_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles toolSW.ButtonClick
        Select Case e.Button.Text
            Case "Start"
                myStartTimerSW()
            Case "Stop"
                myPauseTimerSW()
            Case "Cont."
                myContinueTimerSW()
            Case "Reset"
                myTimerSetupSW()
        End Select
    End Sub

    Private Sub cmboPresetList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmboPresetList.SelectedIndexChanged
        Dim mytempLoop As Int16

        ' Matching ignores case, and the first matching preset wins. Only the time and sound are
        ' copied into myCurrentSelectedTime, not the name.
        For mytempLoop = 0 To UBound(aryAllPresets)
            If UCase(aryAllPresets(mytempLoop).strTimerName) = UCase(Me.cmboPresetList.Text) Then
                myCurrentSelectedTime.TimerTime = aryAllPresets(mytempLoop).TimerTime
                myCurrentSelectedTime.strWavPath = aryAllPresets(mytempLoop).strWavPath

                ' Set the newly loaded timer to the setup mode
                myTimerSetup()
                Exit For
            End If
        Next
        ' The delete button is enabled even when no preset matched the text, for example when the
        ' placeholder text is still showing.
        btnDeletePreset.Enabled = True
    End Sub

    Private Sub menuResetSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuResetSize.Click
        Me.Width = 200
        Me.Height = 151
    End Sub

    ''' <summary>
    ''' Names match case-insensitively, and every preset with the selected name is dropped. The
    ''' temporary array is cut to the presets that were kept.
    ''' </summary>
    Private Sub btnDeletePreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePreset.Click
        If MsgBox("Delete '" & cmboPresetList.Text & "' Preset?", MsgBoxStyle.YesNo, "Delete PReset") = MsgBoxResult.Yes Then
            Dim mytempLoop As Int16
            Dim iCounter As Int16 = 0
            ' The temp array is sized to hold every preset, and iCounter counts how many survive.
            ' With three presets and one deleted, iCounter ends at 2 and the next line trims the
            ' array to indexes 0 to 1.
            Dim aryTempTimerData(UBound(aryAllPresets)) As myTimerData
            For mytempLoop = 0 To UBound(aryAllPresets)
                If UCase(aryAllPresets(mytempLoop).strTimerName) <> UCase(Me.cmboPresetList.Text) Then
                    aryTempTimerData(iCounter).strTimerName = aryAllPresets(mytempLoop).strTimerName
                    aryTempTimerData(iCounter).TimerTime = aryAllPresets(mytempLoop).TimerTime
                    aryTempTimerData(iCounter).strWavPath = aryAllPresets(mytempLoop).strWavPath
                    iCounter = CType(iCounter + 1, Int16)
                End If
            Next
            ReDim Preserve aryTempTimerData(iCounter - 1)
            ReDim aryAllPresets((UBound(aryTempTimerData)))
            ' aryAllPresets now points at the trimmed array. The file is then rewritten and the
            ' combo is cleared before refilling, because myLoadPreDropdown only appends.
            aryAllPresets = aryTempTimerData
            mySaveTimer()
            cmboPresetList.Items.Clear()
            myLoadPreDropdown()
        End If
    End Sub

    Private Sub MainForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim mynewFont As Font
        Dim myOldFont As Font = lblTimerDisplay.Font
        Dim myNewWidth As Single
        myNewWidth = CType(Me.Width, Single)
        ' The font size scales with form width: a 200-pixel form gives 200/8.32 + 0.005*200 =
        ' 24.04 + 1 = about 25 points. The same Font object is shared by both labels.
        mynewFont = New Font("arial", CType((myNewWidth / 8.32), Single) + (0.005 * myNewWidth))
        lblTimerDisplay.Font = mynewFont
        lblStopWatch.Font = mynewFont
        ' A label keeps its font when the new one equals it; the font left unused is freed.
        If lblTimerDisplay.Font Is mynewFont Then myOldFont.Dispose() Else mynewFont.Dispose()
        ' The tab control fills the form's width and is 34 pixels shorter than the form.
        TabControl1.Height = Me.Height - 34
        TabControl1.Width = Me.Width
        Me.pnlTimerButtons.Top = Me.lblTimerDisplay.Height
        ' This centres the button panel under the display, shifted 8 pixels left. For example, a
        ' 120-wide panel in a 200-wide tab control gets Left 100 - 60 - 8 = 32.
        Me.pnlTimerButtons.Left = CType(Me.TabControl1.Width / 2 - Me.pnlTimerButtons.Width / 2 - 8, Integer)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Code To Determine Current time on Timer
        myTimerElapsedTime += (GetTickCount() - myWhenTimerStarted)
        myWhenTimerStarted = GetTickCount()

        ' The time left is the preset length minus the accumulated time. With a 5000 ms preset,
        ' completion fires on the first tick after 5000 ms have built up, rather than showing zero
        ' or a negative value.
        myCurrentDisplayTime = myCurrentSelectedTime.TimerTime - myTimerElapsedTime


        If myCurrentDisplayTime > 0 Then
            myUpdateDisplay((myCurrentDisplayTime))
        Else
            myTimerComplete()
        End If
    End Sub

    ''' <summary>
    ''' Milliseconds become seconds, then whole hours and whole minutes are taken off with Fix,
    ''' leaving seconds with tenths. For example, 3725400 ms gives 3725.4 s, which is 1 h, then
    ''' Fix(125.4/60) = 2 min, then 5.4 s, shown as "001:02:05.4".
    ''' </summary>
    Function myUpdateDisplay(ByVal myCurrentTime As Double) As Double
        Dim mySec As Single
        Dim myHrs, Minutes As Single
        mySec = CType(myCurrentTime / 1000, Single)

        myHrs = Fix(mySec / 3600)
        Minutes = Fix((mySec - (myHrs * 3600)) / 60)
        mySec = mySec - (myHrs * 3600) - (Minutes * 60)
        lblTimerDisplay.Text = Format(myHrs, "000") & ":" & Format(Minutes, "00") & ":" & Format(mySec, "00.0")
        ' The title and tray tooltip are refreshed on every display change, from either the
        ' countdown or the stopwatch.
        Me.MyTitleBarUpdate()

        myUpdateNotifyIcon()
        Return myCurrentTime
    End Function

    Sub myNewTimerClicked()
        Timer1.Stop()
        Me.myChangeButton("Start")
        ' The start button stays disabled until myTimerSetup sees a selected preset with a time
        ' other than zero.
        toolTimer.Buttons(0).Enabled = False
        ' The countdown display is zeroed, but myCurrentSelectedTime keeps its previous value.
        Me.myUpdateDisplay(0.0)
        myfrmAddTimer = New frmAddTimer
        myfrmAddTimer.Location = New Point(myMainForm.Location.X + 15, myMainForm.Location.Y + 15)
        myfrmAddTimer.ShowDialog()
    End Sub

    Function myStartTimer()
        ' Start clears the accumulated time, while myContinueTimer does not, which is how a
        ' resumed countdown picks up where it paused.
        myTimerElapsedTime = 0.0
        myWhenTimerStarted = GetTickCount()
        Timer1.Start()
        ' The state name "Pause" shows the button text "Stop"; toolTimer_ButtonClick dispatches on
        ' that text.
        myChangeButton("Pause")
    End Function

    Function myPauseTimer()
        Timer1.Stop()
        myChangeButton("Continue")
    End Function

    Function myContinueTimer()
        myWhenTimerStarted = GetTickCount()
        Timer1.Start()
        myChangeButton("Pause")
    End Function

    Function myTimerComplete()
        ' The timer is stopped first so no further tick can fire completion again. myTimerSetup
        ' then reloads the full preset time into the display before the sound plays and the modal
        ' popup shows.
        Timer1.Stop()
        myTimerSetup()
        If m_OptionsData.m_boolPlaySound Then myPlayWav()
        myPopupNotify()
        myChangeButton("Start")
    End Function

    Function myTimerSetup()
        Timer1.Stop()
        ' A zero time means no preset has been chosen, so the button's text and enabled state are
        ' left as they were.
        If myCurrentSelectedTime.TimerTime <> 0.0 Then
            myChangeButton("Start")
            toolTimer.Buttons(0).Enabled = True
        End If
        myCurrentDisplayTime = myCurrentSelectedTime.TimerTime
        myUpdateDisplay(myCurrentSelectedTime.TimerTime)
    End Function

    Function myAddSampleTimer()
        ' The single sample preset lives only in memory until something calls mySaveTimer.
        ReDim aryAllPresets(0)
        aryAllPresets(0).strTimerName = "Sample"
        aryAllPresets(0).TimerTime = 5000
    End Function

    Private Sub SWTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SWTimer.Tick
        ' This uses the same tick-delta accumulation as the countdown, but the stopwatch shows the
        ' elapsed total itself, counting up.
        myTimerElapsedTimeSW += (GetTickCount() - myWhenTimerStartedSW)
        myWhenTimerStartedSW = GetTickCount()
        myCurrentDisplayTimeSW = myTimerElapsedTimeSW
        myUpdateDisplaySW(myCurrentDisplayTimeSW)
    End Sub

    Function myUpdateDisplaySW(ByVal myCurrentTime As Double) As Double
        Dim mySec As Single
        Dim myHrs, Minutes As Single
        mySec = CType(myCurrentTime / 1000, Single)

        myHrs = Fix(mySec / 3600)
        Minutes = Fix((mySec - (myHrs * 3600)) / 60)
        mySec = mySec - (myHrs * 3600) - (Minutes * 60)
        lblStopWatch.Text = Format(myHrs, "000") & ":" & Format(Minutes, "00") & ":" & Format(mySec, "00.0")
        Me.MyTitleBarUpdate()
        myUpdateNotifyIcon()
        Return myCurrentTime
    End Function

    Function myStartTimerSW()
        myTimerElapsedTimeSW = 0.0
        myWhenTimerStartedSW = GetTickCount()
        SWTimer.Start()
        myChangeButtonSW("Pause")
    End Function
    Function myPauseTimerSW()
        SWTimer.Stop()
        myChangeButtonSW("Continue")
    End Function
    Function myContinueTimerSW()
        myWhenTimerStartedSW = GetTickCount()
        SWTimer.Start()
        myChangeButtonSW("Pause")
    End Function
    Function myTimerSetupSW()
        SWTimer.Stop()
        ' The display value is checked before it is cleared, so resetting a stopwatch that is
        ' already at zero leaves the button alone.
        If myCurrentDisplayTimeSW <> 0.0 Then
            myChangeButtonSW("Start")
            toolSW.Buttons(0).Enabled = True
        End If
        myCurrentDisplayTimeSW = 0.0
        myUpdateDisplaySW(myCurrentDisplayTimeSW)
    End Function

    Function myLoadPreDropdown()
        Dim i As Integer
        ' Items are appended without clearing, so a caller that reloads the list must clear it
        ' first, as btnDeletePreset_Click does.
        For i = 0 To UBound(aryAllPresets)
            cmboPresetList.Items.Add(aryAllPresets(i).strTimerName)
        Next
        cmboPresetList.Text = "Choose Preset Timer..."
    End Function

    Function myLoadPresets()
        Dim iTotalRecords As Long = 0
        Dim tmpTimerData As myTimerData
        ' File number 1 is shared by every file routine in this form, so each must close it before
        ' another opens it. Records are m_DataFileLength long.
        FileOpen(1, myDataFile, OpenMode.Random, OpenAccess.Read, OpenShare.LockRead, CInt(m_DataFileLength))
        Do While Not EOF(1)
            FileGet(1, tmpTimerData)
            ' Records with an empty name are skipped, and the array grows by one slot for each
            ' kept record.
            If tmpTimerData.strTimerName <> vbNullString Then
                ReDim Preserve aryAllPresets(CType(iTotalRecords, Integer))
                aryAllPresets(CType(iTotalRecords, Integer)) = tmpTimerData
                iTotalRecords = iTotalRecords + 1
            End If
        Loop
        FileClose(1)
        ' An empty or fully blank data file leaves the combo with just the in-memory sample
        ' preset.
        If iTotalRecords = 0 Then
            Call myAddSampleTimer()
            myLoadPreDropdown()

        Else
            myLoadPreDropdown()
        End If
    End Function

    Sub myLoadOptions()
        Dim tmpOptions As myOptionsData
        If File.Exists(myOptionsFile) Then
            FileOpen(1, myOptionsFile, OpenMode.Random, OpenAccess.Read, OpenShare.LockRead, CInt(m_OptionsFileLength))
            ' Every record is read in turn, so if the file holds more than one, the last record
            ' becomes the options.
            Do While Not EOF(1)
                FileGet(1, tmpOptions)
            Loop
            m_OptionsData = tmpOptions
            myfrmOptions.mySetUpFormFromOptions()
            ' Manual start position lets the stored Location set below take effect instead of a
            ' system-chosen placement.
            Me.StartPosition = FormStartPosition.Manual
        Else
            MsgBox("Either this is the first time you have run Egg Timer Plus" & ControlChars.Lf & " or the Options File was deleted. Resetting to Default Options", MsgBoxStyle.Information)

            ' On first run the options form's current values become the options and are written
            ' straight away, so the next start finds a file.
            myfrmOptions.mySetOptions()
            myfrmOptions.mySaveOptions()
        End If

        If m_OptionsData.m_boolPlaySound = True Then menuPlaySound.Checked = True
        ' myAonTSwitch takes the current on state, so passing False turns always-on-top on.
        If m_OptionsData.m_isAonT = True Then myAonTSwitch(False)

        If m_OptionsData.m_boolDisplayTimeTitle = True Then
            myMainForm.Text = "000:00:00.0"
        Else
            myMainForm.Text = "Egg Timer Plus"
        End If

        ' Position and size come from m_OptionsData in both branches, whether loaded from the file
        ' or taken from the defaults.
        Me.Location = New Point(m_OptionsData.m_StartWindowPosLeft, m_OptionsData.m_StartWindowPosTop)
        Me.Size = New Size(m_OptionsData.m_StartWindowWidth, m_OptionsData.m_StartWindowHeight)

        FileClose(1)
    End Sub

    Function mySaveTimer()
        Dim mytempLoop As Integer
        Me.Cursor = Cursors.WaitCursor
        If File.Exists(myDataFile) Then
            ' The old file is deleted before rewriting so that a shorter preset list leaves no
            ' stale records at the end.
            Kill(myDataFile)
        End If
        FileOpen(1, myDataFile, OpenMode.Random, OpenAccess.Write, OpenShare.LockWrite, CInt(m_DataFileLength))
        For mytempLoop = 0 To UBound(aryAllPresets)
            ' A record number of -1 writes each preset at the next record position, so presets
            ' land in array order.
            FilePut(1, aryAllPresets(mytempLoop), -1)
        Next
        FileClose(1)
        Me.Cursor = Cursors.Default
    End Function

    Sub MyTitleBarUpdate()
        If m_OptionsData.m_boolDisplayTimeTitle = True Then
            If m_OptionsData.m_DisplaySWinTitle = True Then myMainForm.Text = Me.lblStopWatch.Text
            ' When both flags are on, the countdown wins because it is assigned last.
            If m_OptionsData.m_DisplayTimerinTitle = True Then myMainForm.Text = Me.lblTimerDisplay.Text
        End If
    End Sub

    Sub myUpdateNotifyIcon()
        NotifyIcon1.Text = "Timer: " & Me.lblTimerDisplay.Text & ControlChars.Cr & "StopWatch: " & Me.lblStopWatch.Text
    End Sub

    Function myChangeButton(ByVal ToWhat As String)
        ' A state name that is not listed leaves the button unchanged. Image 1 is used for Start
        ' and Cont., and image 2 for Stop.
        Select Case ToWhat
            Case "Start"
                toolTimer.Buttons(0).Text = "Start"
                toolTimer.Buttons(0).ImageIndex = 1
            Case "Pause"
                toolTimer.Buttons(0).Text = "Stop"
                toolTimer.Buttons(0).ImageIndex = 2
            Case "Continue"
                toolTimer.Buttons(0).Text = "Cont."
                toolTimer.Buttons(0).ImageIndex = 1
        End Select
    End Function

    Function myChangeButtonSW(ByVal ToWhat As String)
        Select Case ToWhat
            Case "Start"
                toolSW.Buttons(0).Text = "Start"
                toolSW.Buttons(0).ImageIndex = 1
            Case "Pause"
                toolSW.Buttons(0).Text = "Stop"
                toolSW.Buttons(0).ImageIndex = 2
            Case "Continue"
                toolSW.Buttons(0).Text = "Cont."
                toolSW.Buttons(0).ImageIndex = 1
        End Select
    End Function

    Sub myPlayWav()
        Dim mySounds As New SoundClass
        Dim WarningMessage As String
        Dim m_WavExists As Boolean = True

        ' A missing options sound is replaced in m_OptionsData itself, so the program default is
        ' what gets saved at exit.
        If File.Exists(m_OptionsData.m_PlayWavName) = False Then
            m_WavExists = False
            WarningMessage = "Warning! Default Sound from Options is Missing or Not Found" & ControlChars.Cr & "Filename: " & m_OptionsData.m_PlayWavName & ControlChars.Cr & "Using Egg Timer Plus Program Default Sound."
            m_OptionsData.m_PlayWavName = myDefaultWav
        End If

        ' Sound choice order: the timer's own file if it exists, otherwise the options sound,
        ' which the check above has already fallen back to the program default if needed.
        If myCurrentSelectedTime.strWavPath <> vbNullString Then
            If File.Exists(myCurrentSelectedTime.strWavPath) = True Then
                mySounds.PlaySoundFile(myCurrentSelectedTime.strWavPath)
            Else
                m_WavExists = False
                WarningMessage = "Warning! Custom Sound for This Timer is Missing or Not Found." & ControlChars.Cr & "Filename: " & myCurrentSelectedTime.strWavPath & ControlChars.Cr & "Using Options Default Sound."
                mySounds.PlaySoundFile(m_OptionsData.m_PlayWavName)
            End If
        Else
            mySounds.PlaySoundFile(m_OptionsData.m_PlayWavName)
        End If
    End Sub

    Sub myPopupNotify()
        myfrmNotify = New frmNotify
        ' The notify form is created every time but shown modally only when the popup option is
        ' on, which holds completion until it closes.
        If m_OptionsData.m_boolPopupNotify Then myfrmNotify.ShowDialog()
    End Sub

    Sub myExitProgram()
        NotifyIcon1.Visible = False
        ' m_ExitNow must be set before Application.Exit so MainForm_Closing lets the close
        ' through. The options, including the tracked window position, are saved just before.
        m_ExitNow = True
        myfrmOptions.mySetOptions()
        myfrmOptions.mySaveOptions()
        Application.Exit()
    End Sub

    Sub myRestoreWindow()
        Me.WindowState = FormWindowState.Normal
        Me.Show()       'when your wondow is hidden , the showintaskbar is false so...
        Me.ShowInTaskbar = True 'u need to set this to true.
        NotifyIcon1.Visible = False
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' The selected tab's caption decides which toolbar is visible, so these strings must match
        ' the tab text.
        Select Case Me.TabControl1.SelectedTab.Text
            Case "StopWatch"
                toolTimer.Visible = False
                toolSW.Visible = True
            Case "Egg Timer"
                toolTimer.Visible = True
                toolSW.Visible = False
        End Select
    End Sub

    Private Sub menuAonT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAonT.Click
        ' The current check state is passed in, and myAonTSwitch sets the opposite.
        myAonTSwitch(menuAonT.Checked)
    End Sub

    Function myAonTSwitch(ByVal m_Status As Boolean)
        ' m_Status is the current on state: True turns always-on-top off, and False turns it on,
        ' updating TopMost, the menu check and the saved option together.
        If m_Status Then
            myMainForm.TopMost = False
            menuAonT.Checked = False
            m_OptionsData.m_isAonT = False
        Else
            myMainForm.TopMost = True
            menuAonT.Checked = True
            m_OptionsData.m_isAonT = True
        End If

    End Function

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        myfrmAbout = New frmAbout()
        myfrmAbout.ShowDialog()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        GlobalFunctions.LaunchFile("eggtimerplus.chm")
    End Sub

    Private Sub MainForm_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        ' A minimized window's position is not stored, so the saved restart position stays usable.
        If Me.WindowState <> FormWindowState.Minimized Then
            m_OptionsData.m_StartWindowPosLeft = myMainForm.Left
            m_OptionsData.m_StartWindowPosTop = myMainForm.Top
        End If
    End Sub

    Private Sub MainForm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        If Me.WindowState <> FormWindowState.Minimized Then
            m_OptionsData.m_StartWindowWidth = Me.Width
            m_OptionsData.m_StartWindowHeight = Me.Height
        End If
    End Sub

    Private Sub mnuRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        myfrmRegister = New frmRegister
        myfrmRegister.ShowDialog()
    End Sub
End Class

''' <summary>One test for each job the program offers a user, through its own forms.</summary>
Public Class JobTests

    ''' <summary>Saves a preset through Tools > NewTimer... with Save checked.</summary>
    Friend Shared Sub SavePreset(ByVal name As String, ByVal seconds As String)
        ' The step is queued before the menu click because that click blocks inside frmAddTimer's
        ' modal loop; the harness timer runs the step from within that loop.
        OnDialog("frmAddTimer", Sub(f)
                                    Dim d = CType(f, frmAddTimer)
                                    ' ClickBox goes through OnClick, so the box toggles and its
                                    ' Click handler runs as for a user click, which a plain
                                    ' Checked assignment would skip.
                                    ClickBox(d.chkSavePreset)
                                    d.txtNewName.Text = name
                                    d.txtSeconds.Text = seconds
                                    ' The OK click waits until frmAddTimer is the active form,
                                    ' because the dialog closes itself through Form.ActiveForm.
                                    ClickWhenActive(d.btnAddTimerOK)
                                End Sub)
        ' Returns only after the queued step has closed frmAddTimer.
        myMainForm.menuNewTimer.PerformClick()
    End Sub

    Friend Shared Function Presets() As String()
        ' Reads the preset combo's items as strings, in list order, so the tests can compare the
        ' whole list at once.
        Return myMainForm.cmboPresetList.Items.Cast(Of String)().ToArray()
    End Function

    <Fact>
    Sub FirstStartResetsOptionsAndOffersTheSample()
        ' The answer is queued before Start because the first-run message box opens while Start
        ' builds and shows the main form; Messages.Single then proves that exactly one box
        ' appeared.
        Answer(DialogResult.OK)
        Start()
        Assert.Contains("first time you have run Egg Timer Plus", Messages.Single())
        ' Start switched to a new empty folder, so this options file can only have been written by
        ' this first run.
        Assert.True(File.Exists("_ETPOpt.dat"))
        Assert.Equal({"Sample"}, Presets())
        ' TimerTime is kept in milliseconds: the sample's 5000 is the 5 seconds later shown as
        ' 000:00:05.0.
        Assert.Equal(5000.0, aryAllPresets(0).TimerTime)
        Quit()
    End Sub

    <Fact>
    Sub NewTimerSetsTheCountdownAndEnablesStart()
        StartAgain()
        OnDialog("frmAddTimer", Sub(f)
                                    Dim d = CType(f, frmAddTimer)
                                    d.txtHours.Text = "1"
                                    d.txtMinutes.Text = "02"
                                    d.txtSeconds.Text = "30"
                                    ClickWhenActive(d.btnAddTimerOK)
                                End Sub)
        myMainForm.menuNewTimer.PerformClick()
        ' The display has three hour digits, then minutes, seconds and tenths: 1 h, 02 min, 30 s
        ' gives 001:02:30.0.
        Assert.Equal("001:02:30.0", myMainForm.lblTimerDisplay.Text)
        ' Buttons(0) is the Start button, enabled once a time is set.
        Assert.True(myMainForm.toolTimer.Buttons(0).Enabled)
        ' Save was not checked, so the preset list is unchanged.
        Assert.Equal({"Sample"}, Presets())
        Quit()
    End Sub

    <Fact>
    Sub SavedPresetIsListedAndLastsAfterRestart()
        StartAgain()
        SavePreset("Tea", "3")
        Assert.Equal({"Sample", "Tea"}, Presets())
        Assert.Equal("000:00:03.0", myMainForm.lblTimerDisplay.Text)
        Quit()
        ' A restart keeps the folder, so the list is read back from the data file the save wrote.
        Start(restart:=True)
        Assert.Equal({"Sample", "Tea"}, Presets())
        ' Tea sits after Sample, and its 3 seconds are stored as 3 × 1000 = 3000 ms.
        Assert.Equal(3000.0, aryAllPresets(1).TimerTime)
        Quit()
    End Sub

    <Fact>
    Sub ChoosingAPresetShowsItsTimeAndEnablesStartAndDelete()
        StartAgain()
        ' Setting SelectedIndex raises the combo's change event, as a user's pick does.
        myMainForm.cmboPresetList.SelectedIndex = 0
        Assert.Equal("000:00:05.0", myMainForm.lblTimerDisplay.Text)
        Assert.True(myMainForm.toolTimer.Buttons(0).Enabled)
        Assert.True(myMainForm.btnDeletePreset.Enabled)
        Quit()
    End Sub

    <Fact>
    Sub CountdownStopsContinuesAndEndsWithSoundAndPopup()
        StartAgain()
        Dim bar = myMainForm.toolTimer
        myMainForm.cmboPresetList.SelectedIndex = 0
        Press(bar, "Start")
        ' The plain string comparison orders times correctly because the format is fixed-width and
        ' zero-padded.
        Assert.True(WaitFor(Function() myMainForm.lblTimerDisplay.Text < "000:00:04.5"))
        ' Reset puts the display back to the selected preset's time.
        Press(bar, "Reset")
        Assert.Equal("000:00:05.0", myMainForm.lblTimerDisplay.Text)
        Press(bar, "Start")
        ' Waiting on a condition that never holds just lets the countdown run for one second.
        WaitFor(Function() False, 1)
        Press(bar, "Stop")
        Dim paused = myMainForm.lblTimerDisplay.Text
        ' The paused text goes into the assertion message, so a failure shows the value.
        Assert.True(paused < "000:00:04.5", paused)
        WaitFor(Function() False, 1)
        Assert.Equal(paused, myMainForm.lblTimerDisplay.Text)
        Dim popup As String = Nothing
        ' The popup step is queued before Cont. is pressed so that it is waiting when frmNotify
        ' opens at completion.
        OnDialog("frmNotify", Sub(f)
                                  popup = CType(f, frmNotify).lblNotifyDone.Text
                                  CType(f, frmNotify).btnMsgOK.PerformClick()
                              End Sub)
        ' StdErrOf captures what sound playback writes to standard error, which names the .wav
        ' that played.
        Dim played = StdErrOf(Sub()
                                  Press(bar, "Cont.")
                                  ' While the countdown runs, the first button reads Stop.
                                  Assert.Equal("Stop", bar.Buttons(0).Text)
                                  ' Completion ends once the popup has been handled and the first
                                  ' button reads Start again.
                                  Assert.True(WaitFor(Function() popup IsNot Nothing AndAlso bar.Buttons(0).Text = "Start"))
                              End Sub)
        Assert.StartsWith("Timer Complete!", popup)
        Assert.Contains("Ding.wav", played)
        ' After completion the display shows the preset's full time again.
        Assert.Equal("000:00:05.0", myMainForm.lblTimerDisplay.Text)
        Quit()
    End Sub

    <Fact>
    Sub StopwatchCountsUpOnItsOwnToolbar()
        StartAgain()
        ' Tab 1 holds the stopwatch; selecting it swaps which toolbar is visible.
        myMainForm.TabControl1.SelectedIndex = 1
        Assert.True(myMainForm.toolSW.Visible)
        Assert.False(myMainForm.toolTimer.Visible)
        Dim bar = myMainForm.toolSW
        Press(bar, "Start")
        ' The stopwatch counts up, so the label text must rise above its starting value.
        Assert.True(WaitFor(Function() myMainForm.lblStopWatch.Text > "000:00:00.3"))
        Press(bar, "Stop")
        Dim paused = myMainForm.lblStopWatch.Text
        WaitFor(Function() False, 0.5)
        Assert.Equal(paused, myMainForm.lblStopWatch.Text)
        Press(bar, "Cont.")
        Assert.True(WaitFor(Function() myMainForm.lblStopWatch.Text > paused))
        Press(bar, "Reset")
        Assert.Equal("000:00:00.0", myMainForm.lblStopWatch.Text)
        Assert.Equal("Start", bar.Buttons(0).Text)
        myMainForm.TabControl1.SelectedIndex = 0
        Assert.True(myMainForm.toolTimer.Visible)
        Quit()
    End Sub

    <Fact>
    Sub DeletingAPresetAsksAndRemovesItFromListAndFile()
        StartAgain()
        SavePreset("Tea", "3")
        ' Index 1 is Tea, added after Sample.
        myMainForm.cmboPresetList.SelectedIndex = 1
        ' Answering No keeps the preset; Messages.Single below checks that the question named it.
        Answer(DialogResult.No)
        myMainForm.btnDeletePreset.PerformClick()
        Assert.Equal("Delete 'Tea' Preset?", Messages.Single())
        Assert.Equal({"Sample", "Tea"}, Presets())
        Answer(DialogResult.Yes)
        myMainForm.btnDeletePreset.PerformClick()
        Assert.Equal({"Sample"}, Presets())
        ' Delete stays enabled; the list's prompt text names no preset, so nothing goes.
        Answer(DialogResult.Yes)
        ' This third press runs with Tea already deleted.
        myMainForm.btnDeletePreset.PerformClick()
        Assert.Equal({"Sample"}, Presets())
        Quit()
        ' After the restart, the list must match the data file, which shows the deletion was
        ' saved.
        Start(restart:=True)
        Assert.Equal({"Sample"}, Presets())
        Quit()
    End Sub

    <Fact>
    Sub OptionsShowTheStoredOptionsAndCannotBeSavedUnregistered()
        StartAgain()
        ' The menu toggle turns Play Sound off, which the options dialog should then show.
        myMainForm.menuPlaySound.PerformClick()
        ' Holds the options before the dialog, so that after Cancel they can be compared.
        Dim before = m_OptionsData
        OnDialog("frmOptions", Sub(f)
                                   Dim o = CType(f, frmOptions)
                                   Assert.False(o.chkPlaySound.Checked)
                                   Assert.True(o.chkPopUp.Checked)
                                   ' In an unregistered copy, OK and Apply are disabled and the
                                   ' registration notice is shown.
                                   Assert.False(o.btnOptionsOK.Enabled)
                                   Assert.False(o.btnOptionsApply.Enabled)
                                   Assert.True(o.lblRegNotice.Visible)
                                   ' The popup box is cleared and then Cancel is pressed, so the
                                   ' change must not reach the stored options.
                                   o.chkPopUp.Checked = False
                                   o.btnOptionsCancel.PerformClick()
                               End Sub)
        myMainForm.menuOptions.PerformClick()
        Assert.Equal(before, m_OptionsData)
        ' Exit, unlike Quit, runs the program's own shutdown before the restart reads the files.
        myMainForm.menuExit.PerformClick()
        Start(restart:=True)
        ' The popup setting survives as stored, so the cleared box was never saved.
        Assert.True(m_OptionsData.m_boolPopupNotify)
        Quit()
    End Sub

    <Fact>
    Sub PlaySoundChoiceIsSavedAtOnceAndLastsAcrossStarts()
        StartAgain()
        myMainForm.menuPlaySound.PerformClick()
        ' Menu, options dialog and stored options all show the same choice.
        Assert.False(myMainForm.menuPlaySound.Checked)
        Assert.False(myfrmOptions.chkPlaySound.Checked)
        Assert.False(m_OptionsData.m_boolPlaySound)
        ' Quit saves nothing, so the restart can only see the choice if the toggle itself saved
        ' it.
        Quit()
        ' Two Exit-and-start rounds check that the program's shutdown keeps the choice rather than
        ' flipping it.
        For i = 1 To 2
            Start(restart:=True)
            Assert.False(myMainForm.menuPlaySound.Checked)
            myMainForm.menuExit.PerformClick()
        Next
        Start(restart:=True)
        Assert.False(myMainForm.menuPlaySound.Checked)
        Quit()
    End Sub

    <Fact>
    Sub AlwaysOnTopTogglesAndIsKeptForTheNextStart()
        StartAgain()
        ' The menu item toggles TopMost and its own check mark together.
        myMainForm.menuAonT.PerformClick()
        Assert.True(myMainForm.TopMost)
        Assert.True(myMainForm.menuAonT.Checked)
        ' Exit saves the setting that the restart then reads back.
        myMainForm.menuExit.PerformClick()
        Start(restart:=True)
        Assert.True(myMainForm.TopMost)
        ' A second click toggles it off again.
        myMainForm.menuAonT.PerformClick()
        Assert.False(myMainForm.TopMost)
        Quit()
    End Sub

    <Fact>
    Sub ResetSizeGoesBackTo200By151()
        StartAgain()
        myMainForm.Size = New Drawing.Size(400, 300)
        myMainForm.menuResetSize.PerformClick()
        ' Reset Size ignores the current size and sets 200 by 151.
        Assert.Equal(New Drawing.Size(200, 151), myMainForm.Size)
        Quit()
    End Sub

    <Fact>
    Sub TitleShowsTheCountdownOrStopwatchAndTrayTextShowsBoth()
        StartAgain()
        myMainForm.cmboPresetList.SelectedIndex = 0
        ' By default the title shows the countdown, while the tray text always shows both times,
        ' joined by a carriage return.
        Assert.Equal("000:00:05.0", myMainForm.Text)
        Assert.Equal("Timer: 000:00:05.0" & vbCr & "StopWatch: 000:00:00.0", myMainForm.NotifyIcon1.Text)
        m_OptionsData.m_DisplayTimerinTitle = False
        m_OptionsData.m_DisplaySWinTitle = True
        ' The option flags are changed directly, so the title is redrawn by calling the update
        ' method by hand.
        myMainForm.MyTitleBarUpdate()
        Assert.Equal("000:00:00.0", myMainForm.Text)
        Quit()
    End Sub

    <Fact>
    Sub ClosingHidesToTrayAndExitSavesTheWindow()
        StartAgain()
        ' Closing hides the window and leaves the tray icon rather than ending the program.
        myMainForm.Close()
        Assert.False(myMainForm.Visible)
        Assert.True(myMainForm.NotifyIcon1.Visible)
        myMainForm.menuNotifyRestore.PerformClick()
        Assert.True(myMainForm.Visible)
        ' The tray handler is private and no real mouse is available, so it is reached through
        ' reflection.
        Dim mouseDown = GetType(MainForm).GetMethod("NotifyIcon1_MouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        myMainForm.Close()
        ' A single left click, with a click count of 1, leaves the window hidden.
        mouseDown.Invoke(myMainForm, {Nothing, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        Assert.False(myMainForm.Visible)
        ' A click count of 2 acts as a double-click and restores the window.
        mouseDown.Invoke(myMainForm, {Nothing, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)})
        Assert.True(myMainForm.Visible)
        myMainForm.Bounds = New Drawing.Rectangle(40, 50, 300, 200)
        Dim saved = myMainForm.Bounds
        ' Exiting from the tray saves the window bounds, which the restart must put back.
        myMainForm.menuNotifyExit.PerformClick()
        ' The window may be either disposed or only hidden once the exit has run.
        Assert.True(myMainForm.IsDisposed OrElse Not myMainForm.Visible)
        Start(restart:=True)
        Assert.Equal(saved, myMainForm.Bounds)
        Quit()
    End Sub

    <Fact>
    Sub HelpSaysTheHelpFileDoesNotExist()
        StartAgain()
        Answer(DialogResult.OK)
        ' The fresh folder holds no help file, so the help item reports it missing.
        myMainForm.MenuItem6.PerformClick()
        Assert.Equal("eggtimerplus.chm Does not exist", Messages.Single())
        Quit()
    End Sub

    <Fact>
    Sub AboutOpensRegistrationWhichRefusesWrongCodes()
        StartAgain()
        ' Each call queues one frmRegister step that fills in a name and code and then presses
        ' Button2; in this test each press is answered by a message box.
        Dim register = Sub(name As String, code As String) OnDialog("frmRegister", Sub(f)
                                                                                      Dim r = CType(f, frmRegister)
                                                                                      r.txtRegName.Text = name
                                                                                      r.txtRegCode.Text = code
                                                                                      r.Button2.PerformClick()
                                                                                  End Sub)
        ' About's register button blocks in frmRegister's modal loop, so all the steps below run
        ' inside it, in queue order.
        OnDialog("frmAbout", Sub(f) CType(f, frmAbout).btnRegister.PerformClick())
        ' Each attempt is followed by an OK answer, and the next attempt is again a frmRegister
        ' step, so the register form stays open after a refused code.
        register("Jane Doe", "ETP1234-5678")
        Answer(DialogResult.OK)
        ' An empty name is refused just as a wrong code is.
        register("", "ETP1234-5678")
        Answer(DialogResult.OK)
        register("Jane Doe", "")
        Answer(DialogResult.OK)
        ' Button1 is pressed last, and then About's OK closes the About box.
        OnDialog("frmRegister", Sub(f) CType(f, frmRegister).Button1.PerformClick())
        OnDialog("frmAbout", Sub(f) CType(f, frmAbout).btnAboutOK.PerformClick())
        ' Opening About blocks until every queued step has run.
        myMainForm.MenuItem5.PerformClick()
        ' There is one refusal message for each of the three attempts.
        Assert.Equal(3, Messages.Count)
        Assert.All(Messages, Sub(m) Assert.StartsWith("Invalid Registration Code", m))
        Assert.False(m_ProgramIsRegistered)
        Dim okEnabled = True
        ' Registration failed, so the options dialog still opens with OK disabled.
        OnDialog("frmOptions", Sub(f)
                                   okEnabled = CType(f, frmOptions).btnOptionsOK.Enabled
                                   f.Close()
                               End Sub)
        myMainForm.menuOptions.PerformClick()
        Assert.False(okEnabled)
        Quit()
    End Sub

End Class

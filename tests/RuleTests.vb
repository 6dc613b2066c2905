''' <summary>The rules and error paths that the jobs rest on.</summary>
Public Class RuleTests

    <Fact>
    Sub NewTimerRejectsBadEntriesAndCancelKeepsTheTimer()
        StartAgain()
        ' The Sample preset is chosen first, so there is a timer that Cancel must leave alone.
        myMainForm.cmboPresetList.SelectedIndex = 0
        Dim stayedOpen = False
        OnDialog("frmAddTimer", Sub(f)
                                    Dim d = CType(f, frmAddTimer)
                                    ' Each entry goes into Hours: A, -1 and 123 are refused as
                                    ' invalid numbers, and 00 parses but leaves no time at all.
                                    For Each entry In {"A", "-1", "123", "00"}
                                        d.txtHours.Text = entry
                                        ClickWhenActive(d.btnAddTimerOK)
                                    Next
                                    stayedOpen = d.Visible
                                    ' Cancel leaves the earlier selection in place.
                                    ClickWhenActive(d.btnAddTimerCancel)
                                End Sub)
        ' The four answers are queued after the dialog step because the harness only ever matches
        ' the head of the queue.
        For i = 1 To 4
            Answer(DialogResult.OK)
        Next
        myMainForm.menuNewTimer.PerformClick()
        ' Messages arrive in entry order, so the first three are the invalid-number boxes and the
        ' fourth is the no-time box.
        Assert.All(Messages.Take(3), Sub(m) Assert.StartsWith("You Have Entered an Invalid Number!", m))
        Assert.StartsWith("You Have Not Entered Any Time Value.", Messages(3))
        Assert.True(stayedOpen)
        Assert.Equal("000:00:05.0", myMainForm.lblTimerDisplay.Text)
        ' The Sample selection still enables Start.
        Assert.True(myMainForm.toolTimer.Buttons(0).Enabled)
        Quit()
    End Sub

    <Fact>
    Sub PresetNamesMustBeNewAndAnUnregisteredCopyStopsAtTwo()
        StartAgain()
        Dim soundEnabled = True
        OnDialog("frmAddTimer", Sub(f)
                                    Dim d = CType(f, frmAddTimer)
                                    ClickBox(d.chkSavePreset)
                                    ' The dialog's sound box is read after Save is checked; in
                                    ' this unregistered copy it is disabled.
                                    soundEnabled = d.chkSound.Enabled
                                    d.txtSeconds.Text = "5"
                                    ' A name of only spaces counts as blank, and " sAMPLE "
                                    ' matches Sample once trimmed and compared without case, so
                                    ' only Tea is saved.
                                    For Each name In {"  ", " sAMPLE ", "Tea"}
                                        d.txtNewName.Text = name
                                        ClickWhenActive(d.btnAddTimerOK)
                                    Next
                                End Sub)
        ' Only two boxes open, one for the blank name and one for the duplicate; the Tea save
        ' shows none.
        Answer(DialogResult.OK)
        Answer(DialogResult.OK)
        myMainForm.menuNewTimer.PerformClick()
        Assert.Equal("Please Enter a Non-Blank Preset Name.", Messages(0))
        Assert.StartsWith("Duplicate Preset Name Detected.", Messages(1))
        Assert.False(soundEnabled)
        Assert.Equal({"Sample", "Tea"}, JobTests.Presets())
        Dim saveChecked = True
        OnDialog("frmAddTimer", Sub(f)
                                    Dim d = CType(f, frmAddTimer)
                                    ' With Sample and Tea stored, checking Save hits the
                                    ' evaluation limit of two, shows a message and leaves the box
                                    ' unchecked.
                                    ClickBox(d.chkSavePreset)
                                    saveChecked = d.chkSavePreset.Checked
                                    ClickWhenActive(d.btnAddTimerCancel)
                                End Sub)
        Answer(DialogResult.OK)
        myMainForm.menuNewTimer.PerformClick()
        Assert.StartsWith("You May Only have 2 Saved Presets in the Evaluation Version.", Messages(2))
        Assert.False(saveChecked)
        Quit()
    End Sub

    <Fact>
    Sub DeleteDropsEveryPresetOfThatNameWhateverItsCase()
        StartAgain()
        ' The array is set directly, which bypasses the limit and the duplicate check, so two
        ' presets share a name in different case.
        aryAllPresets = {aryAllPresets(0), New myTimerData With {.strTimerName = "Tea", .TimerTime = 3000}, New myTimerData With {.strTimerName = "TEA", .TimerTime = 4000}}
        ' The three presets are written to the data file, which the restart then loads.
        myMainForm.mySaveTimer()
        Quit()
        Start(restart:=True)
        myMainForm.cmboPresetList.SelectedItem = "Tea"
        Answer(DialogResult.Yes)
        ' Deleting Tea removes TEA as well, leaving only Sample.
        myMainForm.btnDeletePreset.PerformClick()
        Assert.Equal({"Sample"}, JobTests.Presets())
        Quit()
    End Sub

    <Fact>
    Sub SoundIsTheTimersOwnElseTheOptionsDefaultElseDingWav()
        StartAgain()
        ' Empty files are enough, since the choice only checks whether the file exists.
        File.WriteAllBytes("own.wav", {})
        File.WriteAllBytes("default.wav", {})
        myCurrentSelectedTime.strWavPath = "own.wav"
        m_OptionsData.m_PlayWavName = "default.wav"
        ' The timer's own sound is played when its file exists.
        Assert.Contains("own.wav", StdErrOf(AddressOf myMainForm.myPlayWav))
        myCurrentSelectedTime.strWavPath = "missing.wav"
        ' When the timer's file is missing, the options default is played.
        Assert.Contains("default.wav", StdErrOf(AddressOf myMainForm.myPlayWav))
        m_OptionsData.m_PlayWavName = "gone.wav"
        ' When the default is missing too, Ding.wav is played.
        Assert.Contains("Ding.wav", StdErrOf(AddressOf myMainForm.myPlayWav))
        ' The stored default is also reset to myDefaultWav.
        Assert.Equal(myDefaultWav, m_OptionsData.m_PlayWavName)
        Quit()
    End Sub

    <Fact>
    Sub CompletionWithSoundAndPopupOffIsSilent()
        StartAgain()
        myMainForm.cmboPresetList.SelectedIndex = 0
        m_OptionsData.m_boolPlaySound = False
        m_OptionsData.m_boolPopupNotify = False
        ' With both flags off, completion writes nothing to standard error and opens no box.
        Assert.Equal("", StdErrOf(Sub() myMainForm.myTimerComplete()))
        Assert.Empty(Messages)
        ' Completion still puts the first button back to Start.
        Assert.Equal("Start", myMainForm.toolTimer.Buttons(0).Text)
        Quit()
    End Sub

    <Fact>
    Sub DisplaySplitsMillisecondsIntoHoursMinutesAndTenths()
        StartAgain()
        ' 3725500 ms breaks down as 3600000 (1 h) plus 120000 (2 min) plus 5500 (5.5 s), giving
        ' 001:02:05.5.
        myMainForm.myUpdateDisplay(3725500)
        Assert.Equal("001:02:05.5", myMainForm.lblTimerDisplay.Text)
        Quit()
    End Sub

End Class

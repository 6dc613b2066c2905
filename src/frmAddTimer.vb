Public Class frmAddTimer
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region


    Private Sub btnAddTimerCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTimerCancel.Click
        StartHere.myMainForm.myTimerSetup()
        Form.ActiveForm.Close()
    End Sub

    Private Sub btnAddTimerOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTimerOK.Click

        ' VB's And does not short-circuit, so both checks always run and each may show its own
        ' message. The numeric check comes first because it stores TimerTime, which
        ' myAddToDropdown copies.
        If ftnManipulateNumericData() And ftnPresetNameUnique() = True Then
            'Checkmark ON, Save the Preset
            If chkSavePreset.Checked = True Then
                myAddToDropdown()
                'Save the Preset
                StartHere.myMainForm.mySaveTimer()
                ' chkSound can be ticked only by registered users with Save checked; unticked, the
                ' box holds placeholder text, not a sound file.
                If Me.chkSound.Checked = True Then
                    myCurrentSelectedTime.strWavPath = Me.txtSoundName.Text
                End If
            End If
            StartHere.myMainForm.myTimerSetup()
            Form.ActiveForm.Close()
        End If

    End Sub

    Private Sub chkSavePreset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSavePreset.Click
        If m_ProgramIsRegistered = False Then
            ' UBound above 0 means at least two presets (indices 0 and 1) already exist, so
            ' unregistered users stop at two. Setting Checked back to False raises CheckedChanged,
            ' which disables and resets the name and sound controls.
            If UBound(aryAllPresets) > 0 Then
                chkSavePreset.Checked = False
                MsgBox("You May Only have 2 Saved Presets in the Evaluation Version." & Chr(13) & "It Only Costs $5 to Register and Support Bluefin Labs.")
            End If
        End If
    End Sub

    Private Sub chkSavePreset_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSavePreset.CheckedChanged
        'Disable controls when checkbox is false
        Select Case chkSavePreset.Checked
            Case False
                Me.Label1.Enabled = False
                Me.txtNewName.Enabled = False
                Me.chkSound.Enabled = False
                Me.txtSoundName.Enabled = False
                Me.btnBrowse.Enabled = False
                Me.chkSound.Checked = False
                Me.txtNewName.Text = "Save Unchecked"
            Case True
                Me.Label1.Enabled = True
                Me.txtNewName.Enabled = True
                ' Can only Save a custom sound in the registered version
                If m_ProgramIsRegistered Then
                    Me.chkSound.Enabled = True
                End If
                ' Unless the user edits it, this text becomes the preset name.
                Me.txtNewName.Text = "Preset Name"
        End Select
    End Sub

    Private Sub chkSound_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSound.CheckedChanged
        'Disable controls when checkbox is false
        Select Case chkSound.Checked
            Case False
                Me.txtSoundName.Enabled = False
                Me.btnBrowse.Enabled = False
                Me.txtSoundName.Text = "Default Sound Used"
            Case True
                Me.txtSoundName.Enabled = True
                Me.txtSoundName.Text = ""
                Me.btnBrowse.Enabled = True
        End Select
    End Sub

    Public Function ftnManipulateNumericData() As Boolean

        Dim BadData As Boolean
        '  one or two digits, nothing else

        If Me.txtHours.Text Like "##" = False And Me.txtHours.Text Like "#" = False Then
            BadData = True
        End If
        If Me.txtMinutes.Text Like "##" = False And Me.txtMinutes.Text Like "#" = False Then
            BadData = True
        End If
        If Me.txtSeconds.Text Like "##" = False And Me.txtSeconds.Text Like "#" = False Then
            BadData = True
        End If

        Dim strVBStyle As MsgBoxStyle
        strVBStyle = MsgBoxStyle.Critical + MsgBoxStyle.OKOnly
        If BadData = True Then
            MsgBox("You Have Entered an Invalid Number!" & Chr(13) & "Accepted Value Examples:  01, 9, 24, 10, 99" & Chr(13) & "Non-Accepted Examples: -1, 00, .1, 1., A, z1", strVBStyle, "Bad Numeric Data")
            Return False
        End If
        Dim Hours As Single
        Dim Minutes As Single
        Dim Seconds As Single
        Dim TotalTime As Double

        ' Example 01:30:15 gives 3600 + 1800 + 15 = 5415 s, which is 5,415,000 ms. The largest
        ' entry, 99:99:99, gives 362,439 s, which Single holds exactly.
        Hours = CDbl(Me.txtHours.Text) * 3600  ' Time Constant Second in hour
        Minutes = CDbl(Me.txtMinutes.Text) * 60   ' Time Constant Second in Minute
        Seconds = CSng(Me.txtSeconds.Text)

        'convert seconds to milliSeconds   .Timer Works in milliseconds
        TotalTime = (Hours + Minutes + Seconds) * 1000
        'Did you Actually Enter Any Time?
        If TotalTime = 0 Then
            ' This branch has no Return, so the function yields False and the dialog stays open.
            MsgBox("You Have Not Entered Any Time Value." & Chr(13) & "Please Enter a Valid Time.", strVBStyle, "Error")
        Else
            ' Everything checks out with Basic Number Input
            myCurrentSelectedTime.TimerTime = TotalTime
            Return True
        End If

    End Function

    Public Function myAddToDropdown()
        ' This grows the array by one, and the new preset always sits at the last index. A sound
        ' path is stored only when the custom sound box is ticked.
        ReDim Preserve aryAllPresets(UBound(aryAllPresets) + 1)
        aryAllPresets(UBound(aryAllPresets)).strTimerName = Trim(Me.txtNewName.Text)
        aryAllPresets(UBound(aryAllPresets)).TimerTime = myCurrentSelectedTime.TimerTime
        If Me.chkSound.Checked = True Then
            aryAllPresets(UBound(aryAllPresets)).strWavPath = Trim(Me.txtSoundName.Text)
        End If

        StartHere.myMainForm.cmboPresetList.Items.Add(Trim(Me.txtNewName.Text))
        StartHere.myMainForm.cmboPresetList.Text = Trim(Me.txtNewName.Text)
    End Function

    Public Function ftnPresetNameUnique() As Boolean
        'This is only valid when in save mode
        If Me.chkSavePreset.Checked Then
            If Trim(Me.txtNewName.Text) = "" Then
                MsgBox("Please Enter a Non-Blank Preset Name.", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Error")
                Return False
            End If
            Dim y As Integer
            ' IF SAVE PRESET, then insure no duplicate preset names
            For y = 0 To UBound(aryAllPresets)
                ' The comparison trims and ignores case, so "Tea" and " TEA " count as the same
                ' name.
                If Trim(UCase(Me.txtNewName.Text)) = Trim(UCase(aryAllPresets(y).strTimerName)) Then
                    'Attempting to save a preset name that already exists
                    MsgBox("Duplicate Preset Name Detected." & Chr(13) & "Please Enter a Unique Preset Name", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Error")
                    Return False
                End If
            Next
        End If
        ' success!
        Return True
    End Function

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' Displays an OpenFileDialog so the user can select a sound file.
        Dim soundDialog As New OpenFileDialog()
        Dim fileName As String

        ' The folder the dialog starts in.
        soundDialog.InitialDirectory = "c:\"

        ' Show only wav files
        soundDialog.Filter = "wav files (*.wav)|*.wav"
        soundDialog.FilterIndex = 2

        ' The process's current directory is put back after the dialog closes.
        soundDialog.RestoreDirectory = True

        If soundDialog.ShowDialog() = DialogResult.OK Then
            fileName = soundDialog.FileName
            Me.txtSoundName.Text = fileName

        End If

    End Sub

    Private Sub frmAddTimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stay on top when the main form's always-on-top menu item is checked
        If StartHere.myMainForm.menuAonT.Checked = True Then
            Me.TopMost = True
        Else
            Me.TopMost = False
        End If
        If m_ProgramIsRegistered = False Then
            ' chkSound is never enabled for unregistered users, so this message stays in the box.
            Me.txtSoundName.Text = "Please Register for Custom Sounds"
        End If
    End Sub

End Class

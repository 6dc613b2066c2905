' Edits program settings kept in the shared m_OptionsData record through a dialog. On load the
' controls are filled from that record. OK and Apply copy the controls back into it with
' mySetOptions and then write it to disk with mySaveOptions, so those two calls must run in that
' order. Checkbox handlers enable dependent controls only while their checkbox is ticked. Some
' choices also take effect at once on the main form's caption and its sound menu item.
Option Strict Off
Option Explicit On
Public Class frmOptions

  Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' The dialog stays on top only when the main form's menuAonT item is checked.
    If StartHere.myMainForm.menuAonT.Checked Then
      MyBase.TopMost = True
    Else
      MyBase.TopMost = False
    End If
    ' Setting the checkboxes here fires their CheckedChanged handlers, so the dependent controls
    ' start in the matching enabled state.
    mySetUpFormFromOptions()
    ' Without registration OK and Apply are disabled, so changes made here cannot be saved from
    ' this dialog.
    If Not m_ProgramIsRegistered Then
      btnOptionsOK.Enabled = False
      btnOptionsApply.Enabled = False
      lblRegNotice.Visible = True
    End If
  End Sub

  Private Sub chkDisplayTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisplayTime.CheckedChanged
    Select Case chkDisplayTime.Checked
      Case False
        radioTimer.Enabled = False
        radioStopW.Enabled = False
      Case True
        radioTimer.Enabled = True
        radioStopW.Enabled = True
    End Select
  End Sub

  Private Sub chkPlaySound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPlaySound.CheckedChanged
    Select Case chkPlaySound.Checked
      Case False
        lblChooseSound.Enabled = False
        txtOptionsDefWav.Enabled = False
        btnDefSndBrowse.Enabled = False
      Case True
        lblChooseSound.Enabled = True
        txtOptionsDefWav.Enabled = True
        btnDefSndBrowse.Enabled = True
    End Select
  End Sub

  Private Sub btnOptionsOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptionsOK.Click
    mySetOptions()
    mySaveOptions()
    ' Only OK refreshes the main title bar; Apply saves without this refresh.
    StartHere.myMainForm.MyTitleBarUpdate()
    Me.Close()
  End Sub

  Private Sub btnOptionsApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptionsApply.Click
    mySetOptions()
    mySaveOptions()
  End Sub

  Private Sub btnOptionsCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptionsCancel.Click
    Me.Close()
  End Sub

  Public Sub mySetOptions()
    m_OptionsData.m_boolDisplayTimeTitle = chkDisplayTime.Checked
    If m_OptionsData.m_boolDisplayTimeTitle Then
      ' Turning the time display on resets the main caption to a zeroed time placeholder until the
      ' title bar is next updated.
      StartHere.myMainForm.Text = "000:00:00.0"
    Else
      StartHere.myMainForm.Text = "Egg Timer Plus"
    End If
    m_OptionsData.m_DisplayTimerinTitle = radioTimer.Checked
    m_OptionsData.m_DisplaySWinTitle = radioStopW.Checked
    m_OptionsData.m_boolPlaySound = chkPlaySound.Checked
    If m_OptionsData.m_boolPlaySound Then
      StartHere.myMainForm.menuPlaySound.Checked = True
    Else
      StartHere.myMainForm.menuPlaySound.Checked = False
    End If
    m_OptionsData.m_PlayWavName = txtOptionsDefWav.Text
    m_OptionsData.m_boolPopupNotify = chkPopUp.Checked
    m_OptionsData.m_strOptionsFileOK = "OptionsFileOK"
  End Sub

  Public Sub mySaveOptions()
    Me.Cursor = Cursors.WaitCursor
    If System.IO.File.Exists(myOptionsFile) Then
      ' The old file is deleted first, so the new file holds only the one record written below.
      Kill(myOptionsFile)
    End If
    ' The record length m_OptionsFileLength must fit the whole structure. The record goes in slot
    ' 1 under file number 1, which must not already be open.
    FileOpen(1, myOptionsFile, OpenMode.Random, OpenAccess.Write, OpenShare.LockWrite, m_OptionsFileLength)
    FilePut(1, m_OptionsData, 1)
    FileClose(1)
    Me.Cursor = Cursors.Default
  End Sub

  Public Sub mySetUpFormFromOptions()
    chkDisplayTime.Checked = m_OptionsData.m_boolDisplayTimeTitle
    radioTimer.Checked = m_OptionsData.m_DisplayTimerinTitle
    radioStopW.Checked = m_OptionsData.m_DisplaySWinTitle
    chkPlaySound.Checked = m_OptionsData.m_boolPlaySound
    txtOptionsDefWav.Text = m_OptionsData.m_PlayWavName
    chkPopUp.Checked = m_OptionsData.m_boolPopupNotify
  End Sub

  Private Sub btnDefSndBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefSndBrowse.Click
    Dim myFD As New OpenFileDialog()
    myFD.InitialDirectory = "c:\"
    myFD.Filter = "wav files (*.wav)|*.wav"
    myFD.FilterIndex = 2
    myFD.RestoreDirectory = True
    Dim Result As DialogResult = myFD.ShowDialog()
    ' Cancelling the dialog leaves the current sound path unchanged.
    If Result = DialogResult.OK Then
      Dim myFileName As String = myFD.FileName
      txtOptionsDefWav.Text = myFileName
    End If
  End Sub

End Class

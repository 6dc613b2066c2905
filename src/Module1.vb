Option Strict On
Option Explicit On 
Module Module1
    ''' <summary>
    ''' This is a Structure, so a copy of it does not share changes; fields must be set on this
    ''' module variable itself, as frmRegister does.
    ''' </summary>
    Public m_OptionsData As myOptionsData
    Public m_ExitNow As Boolean = False          ' When MainForm_Closing() detects we should load, we set to true, as if to say "We are leaving, don't use this form"
    Public myCurrentSelectedTime As myTimerData     ' This Variable Holds the timer which is going to be shown in the main form
    Public myCurrentDisplayTime As Double           ' This Variable holds how much time is still on the timer while it counts down
    Public myWhenTimerStarted As Double             ' This Variable OF TIME tells us when the timer started (showing 1000 ms from start to go with 1000 ms of time on timer)
    Public myTimerElapsedTime As Double             ' How Many Ticks have elpased since timer was started

    ''' <summary>
    ''' The SW values hold the stopwatch's own start, elapsed and shown time, kept apart from the
    ''' countdown values above.
    ''' </summary>
    Public myCurrentDisplayTimeSW As Double
    Public myWhenTimerStartedSW As Double
    Public myTimerElapsedTimeSW As Double

    ''' <summary>
    ''' Starts False on every run; in this code only frmRegister sets it True, after a code is
    ''' accepted.
    ''' </summary>
    Public m_ProgramIsRegistered As Boolean = False  ' Flag, true if registered

    ' Application Specific Info
    Public myDefaultWav As String = Application.StartupPath & "\Ding.wav"

    ''' <summary>
    ''' PlaySound with SND_FILENAME treats the name as a file path, and SND_ASYNC returns at once so
    ''' the form keeps responding while the wav plays.
    ''' </summary>
    Public Class SoundClass
        ' Routine to make it easier,.   This is used to make sure value passed to dll is ok
        '   so no failures, etc

        Public Declare Auto Function PlaySound Lib "winmm.dll" (ByVal name As String, ByVal hmod As Integer, ByVal flags As Integer) As Integer
        Public Const SND_SYNC As Integer = 0
        Public Const SND_ASYNC As Integer = 1
        Public Const SND_FILENAME As Integer = &H20000
        Public Const SND_RESOURCE As Integer = &H40004

        Public Sub PlaySoundFile(ByVal filename As String)
            PlaySound(filename, 0, SND_FILENAME Or SND_ASYNC)
        End Sub
    End Class ' Playsoundclass

    ''' <summary>
    ''' m_regName and m_regCode hold the registration entry; myValidateCode checks these fields, so
    ''' they must be filled before calling it.
    ''' </summary>
    Public Structure myOptionsData
        Dim m_boolDisplayTimeTitle As Boolean
        Dim m_DisplayTimerinTitle As Boolean
        Dim m_DisplaySWinTitle As Boolean
        Dim m_boolPlaySound As Boolean
        Dim m_PlayWavName As String
        Dim m_boolPopupNotify As Boolean
        Dim m_strOptionsFileOK As String
        Dim m_StartWindowPosLeft As Integer
        Dim m_StartWindowPosTop As Integer
        Dim m_StartWindowWidth As Integer
        Dim m_StartWindowHeight As Integer
        Dim m_isAonT As Boolean
        Dim m_regName As String
        Dim m_regCode As String
    End Structure
    Public Structure myTimerData
        Dim strTimerName As String
        Dim TimerTime As Double
        Dim strWavPath As String
    End Structure

    Public aryAllPresets() As myTimerData

    Public m_currentVersion As Object = 2.02    ' The version in the options file

    Public myDataFile As String = "_ETP.dat"
    Public m_DataFileLength As Short = 900      ' the length in bytes of the data in the data file
    Public myOptionsFile As String = "_ETPOpt.dat"
    Public m_OptionsFileLength As Short = 2500  ' the length in bytes of the data in the options file
End Module

Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: starts the program as StartHere.Main does, in an empty folder, and answers the
''' dialogs it opens while a test waits inside their modal loops.
''' </summary>
Friend Module Harness
    Private ReadOnly Steps As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Private WithEvents Pump As Timer
    Private IdleTicks As Integer
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly StepErrors As New List(Of Exception)

    Private Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal fd2 As Integer) As Integer
    Private Declare Function close Lib "libc" (ByVal fd As Integer) As Integer

    ''' <summary>
    ''' A fresh process's state, then MainForm and frmOptions made and shown as StartHere.Main does;
    ''' restart keeps the folder, and so the data files, of the run before.
    ''' </summary>
    Sub Start(Optional ByVal restart As Boolean = False)
        If Not restart Then
            Directory.SetCurrentDirectory(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName)
            Messages.Clear()
        End If
        m_OptionsData = New myOptionsData
        myCurrentSelectedTime = New myTimerData
        aryAllPresets = Nothing
        m_ExitNow = False
        myCurrentDisplayTime = 0 : myTimerElapsedTime = 0
        myCurrentDisplayTimeSW = 0 : myTimerElapsedTimeSW = 0
        If Pump IsNot Nothing Then Pump.Dispose()
        Pump = New Timer With {.Interval = 50}
        Pump.Start()
        myMainForm = New MainForm
        myfrmOptions = New frmOptions
        myMainForm.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>Starts in a new folder past the first-run message.</summary>
    Sub StartAgain()
        Answer(DialogResult.OK)
        Start()
        Messages.Clear()
    End Sub

    ''' <summary>Ends the run without saving, as if the process were killed.</summary>
    Sub Quit()
        m_ExitNow = True
        myMainForm.NotifyIcon1.Visible = False
        myMainForm.Dispose()
        myfrmOptions.Dispose()
        Application.DoEvents()
        ' Steps and errors are cleared before any assertion, so a failure stays in its own test.
        Dim unanswered = Steps.Count
        Steps.Clear()
        If StepErrors.Count > 0 Then
            Dim first = StepErrors(0)
            StepErrors.Clear()
            Throw New Exception("A dialog step failed", first)
        End If
        Assert.Equal(0, unanswered)
    End Sub

    ''' <summary>Queues an action for the next dialog of this class (MessageBoxForm for MsgBox) to open.</summary>
    Sub OnDialog(ByVal kind As String, ByVal act As Action(Of Form))
        Steps.Enqueue(New KeyValuePair(Of String, Action(Of Form))(kind, act))
    End Sub

    ''' <summary>Answers the next MsgBox; its text goes into Messages.</summary>
    Sub Answer(ByVal result As DialogResult)
        OnDialog("MessageBoxForm", Sub(f) f.DialogResult = result)
    End Sub

    Private Sub Pump_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Pump.Tick
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso Steps.Count > 0 AndAlso f.GetType().Name = Steps.Peek().Key Then
                If f.GetType().Name = "MessageBoxForm" Then Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                IdleTicks = 0
                ' Run from the message loop, so a dialog that the step opens has its own modal loop.
                Dim act = Steps.Dequeue().Value
                f.BeginInvoke(New Action(Sub()
                                             Try
                                                 act(f)
                                             Catch ex As Exception
                                                 StepErrors.Add(ex)
                                             End Try
                                         End Sub))
                Return
            End If
        Next
        ' A dialog that no step expects is closed after ten seconds, so a failing test ends.
        IdleTicks += 1
        If IdleTicks > 200 AndAlso Form.ActiveForm IsNot Nothing AndAlso Form.ActiveForm.Modal Then
            Messages.Add("Unexpected " & Form.ActiveForm.GetType().Name)
            Form.ActiveForm.DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>Lets the program run until the condition holds, at most the given seconds.</summary>
    Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim deadline = Date.Now.AddSeconds(seconds)
        Do Until condition() OrElse Date.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    ''' <summary>
    ''' Clicks a button once its form is the active one, as a user can only then; frmAddTimer closes
    ''' itself through Form.ActiveForm.
    ''' </summary>
    Sub ClickWhenActive(ByVal button As Button)
        WaitFor(Function() Form.ActiveForm Is button.FindForm(), 5)
        button.PerformClick()
    End Sub

    ''' <summary>Clicks a toolbar button by its text, as a mouse click raises ButtonClick.</summary>
    Sub Press(ByVal bar As ToolBar, ByVal text As String)
        Dim button = bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) b.Text = text)
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(button)})
    End Sub

    ''' <summary>Clicks a check box, which toggles it before its Click event.</summary>
    Sub ClickBox(ByVal box As CheckBox)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs act with the process's standard error, where the PlaySound stand-in writes, sent to a file.</summary>
    Function StdErrOf(ByVal act As Action) As String
        Dim file = Path.GetTempFileName()
        Using fs As New FileStream(file, FileMode.Open, FileAccess.Write)
            Dim saved = dup(2)
            dup2(CInt(fs.SafeFileHandle.DangerousGetHandle()), 2)
            Try
                act()
            Finally
                dup2(saved, 2)
                close(saved)
            End Try
        End Using
        Return IO.File.ReadAllText(file)
    End Function
End Module

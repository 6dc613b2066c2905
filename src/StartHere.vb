' Main creates the main form and the options form and stores them in module-level variables that
' other forms use, then runs the main form's message loop until it closes. The other form
' variables are not created here.
Option Strict On
Option Explicit On 
Imports System.Runtime.InteropServices

Module StartHere
    Public myMainForm As MainForm                ' Primary Form
    Public myfrmAddTimer As frmAddTimer
    Public myfrmOptions As frmOptions           ' Options Form
    Public myfrmNotify As frmNotify             ' Popup Notify...
    Public myfrmAbout As frmAbout               ' About Form
    Public myfrmRegister As frmRegister         ' Registration Form
    <DllImport("kernel32", _
     SetLastError:=True, _
     ExactSpelling:=True, _
     CharSet:=CharSet.Ansi)> Public Function GetTickCount() As Int32
    End Function
    Private DebugText As Boolean

    Public Sub Main()
        myMainForm = New MainForm
        ' The options form is created before Application.Run so that frmRegister can call
        ' myfrmOptions.mySaveOptions while the main form is running.
        myfrmOptions = New frmOptions

        Application.Run(myMainForm)

    End Sub


End Module

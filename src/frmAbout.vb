Option Strict On
Option Explicit On 
Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        ' Replaces whatever myfrmRegister held with a new frmRegister, then blocks in its modal
        ' loop, so this handler returns only once registration closes.
        myfrmRegister = New frmRegister
        myfrmRegister.ShowDialog()
    End Sub

    ''' <summary>
    ''' Closes only the About box; the caller's ShowDialog then returns.
    ''' </summary>
    Private Sub btnAboutOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAboutOK.Click
        Me.Close()
    End Sub

End Class

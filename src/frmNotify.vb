''' <summary>
''' Shows a timer-complete message with the current date and time on a second line when loaded, and
''' closes when OK is clicked.
''' </summary>
Public Class frmNotify


#Region "    Private Event Handlers"

    Private Sub frmNotify_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblNotifyDone.Text = "Timer Complete! " & ControlChars.Lf & Now
    End Sub

    Private Sub btnMsgOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMsgOK.Click
        Me.Close()
    End Sub

#End Region

End Class

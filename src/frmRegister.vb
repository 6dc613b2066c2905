' Takes a name and a code, writes them into the shared m_OptionsData and checks them with
' myValidateCode. On success it saves the options, sets m_ProgramIsRegistered and closes both this
' form and the about form. On failure it shows an error and stays open.
Option Strict On
Option Explicit On 
Public Class frmRegister

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Both fields are set before validation because myValidateCode reads them from
        ' m_OptionsData instead of taking parameters. After a failed attempt they stay set, but
        ' mySaveOptions is not called.
        m_OptionsData.m_regName = txtRegName.Text
        m_OptionsData.m_regCode = txtRegCode.Text

        If Not (txtRegName.Text = "") And Not (txtRegCode.Text = "") Then
            ' myValidateCode has no declared return type, so Option Strict requires the CBool
            ' conversion here.
            If CBool(myValidateCode()) = True Then
                MsgBox("SUCCESS!!  Registration Code Accepted!" & Chr(13) & "Thank you for purchasing Egg Timer Plus!!", MsgBoxStyle.Information)
                myfrmOptions.mySaveOptions()
                m_ProgramIsRegistered = True
                Me.Close()
                myfrmAbout.Close()
            Else
                MsgBox("Invalid Registration Code" & Chr(13) & "Please check your registration code and try again", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Invalid Registration Code" & Chr(13) & "Please check your registration code and try again", MsgBoxStyle.Exclamation)
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


End Class

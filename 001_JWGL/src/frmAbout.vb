Partial Class frmAbout
    ''' <summary>
    ''' Name and version as MY_MAIN shows them, the school the copy is licensed to and whether it
    ''' is registered.
    ''' </summary>
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = "V" & MY_MAIN_CAPTION & "版"
        Label3.Text = "授权学校：" & schoolname
        If okBOOL_doupf Then
            Label4.Text = "本系统已注册"
        Else
            Label4.Text = "本系统未注册"
        End If
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class

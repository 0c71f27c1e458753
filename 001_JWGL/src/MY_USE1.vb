Imports System.Data.SqlServerCe
Partial Class MY_USE1
    ''' <summary>
    ''' The form works on the user who logged in through USEMA.
    ''' </summary>
    Private Sub MY_USE1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' MYLOCAUSEMNAME is a shared value set elsewhere. All three password boxes start empty.
        Label5.Text = MYLOCAUSEMNAME
        Text1.Text = "" : Text2.Text = "" : Text3.Text = ""
    End Sub

    ''' <summary>
    ''' The old password is checked in the UPDATE itself: with a wrong one no row changes.
    ''' </summary>
    Private Sub MY_SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MY_SAVE.Click
        ' Both new entries are compared after Trim, so trailing spaces do not cause a mismatch.
        ' The trimmed text is what gets stored.
        If Trim(Text2.Text) <> Trim(Text3.Text) Then
            MsgBox("两次输入的新密码不一致")
            Exit Sub
        End If
        Dim sqlconn As New SqlCeConnection(SQLDATACONNSTRING)
        ' The ID is MYLOCAUSEMID, the logged-in user. The password values go in as parameters, not
        ' pasted into the SQL text.
        Dim sqlcommand As New SqlCeCommand("UPDATE USEM SET PASSE=@PASSE WHERE ID=@ID AND PASSE=@OLDPASSE", sqlconn)
        Dim param1 As New SqlCeParameter("@PASSE", SqlDbType.NVarChar, 20, "PASSE")
        param1.Value = Trim(Text2.Text)
        sqlcommand.Parameters.Add(param1)
        Dim param2 As New SqlCeParameter("@ID", SqlDbType.Int, 0, "ID")
        param2.Value = MYLOCAUSEMID
        sqlcommand.Parameters.Add(param2)
        Dim param3 As New SqlCeParameter("@OLDPASSE", SqlDbType.NVarChar, 20, "PASSE")
        param3.Value = Trim(Text1.Text)
        sqlcommand.Parameters.Add(param3)
        Try
            sqlconn.Open()
            ' One or more changed rows means the old password matched; zero means it did not. The
            ' connection is closed in each branch before the message box blocks.
            If sqlcommand.ExecuteNonQuery() > 0 Then
                sqlconn.Close()
                MsgBox("密码修改成功", , "成功存库")
                Me.Close()
            Else
                sqlconn.Close()
                MsgBox("旧密码不正确")
            End If
        Catch ex As Exception
            sqlconn.Close()
            MsgBox(ex.Message)
        End Try
    End Sub
End Class

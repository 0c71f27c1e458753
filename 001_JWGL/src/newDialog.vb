Partial Class newDialog
    ''' <summary>
    ''' Shows the machine code and school name that frmLogin read from SCHTAB, and whether the
    ''' copy is registered or its code was refused.
    ''' </summary>
    Private Sub newDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = Trim(Str(getval))
        TextBox2.Text = schoolname
        TextBox3.Text = ""
        If okBOOL_doupf Then
            Label4.Text = "本系统已注册"
        ElseIf BOOL_doupf Then
            Label4.Text = "注册码不正确，请重新注册"
        Else
            Label4.Text = "本系统未注册，请输入学校名称和注册码"
        End If
    End Sub

    ''' <summary>
    ''' Stores the typed school name and registration code in the SCHTAB row, as Encoding.Default
    ''' bytes like frmLogin. The code is not judged here: the check in frmLogin decides at the next
    ''' start.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim n = System.Text.Encoding.Default
        Dim Atable As DataTable
        my_sql = "SELECT * FROM SCHTAB "
        Atable = READTABLE(my_sql, SQLDATACONNSTRING)
        Atable.Rows(0)("SCHNAME") = n.GetBytes(Trim(TextBox2.Text))
        Atable.Rows(0)("SCHAD") = n.GetBytes(Trim(TextBox3.Text))
        If SCHTAB_TABL(Atable, SQLDATACONNSTRING, False) Then
            schoolname = Trim(TextBox2.Text)
            MsgBox("注册信息已保存，重新运行本系统后生效")
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MsgBox("注册信息不能保存")
        End If
        Atable.Dispose()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class

Partial Public Class MY_JSYWKH
    Inherits System.Windows.Forms.Form

    Private Sub SQ3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SQ3.SelectedIndexChanged
        Select Case SQ3.SelectedIndex
            Case 0
                Q3.Text = Val(QUZH(13)) * Val(QUZH(21))
            Case 1
                Q3.Text = Val(QUZH(13)) * Val(QUZH(22))
            Case 2
                Q3.Text = Val(QUZH(13)) * Val(QUZH(23))
            Case 3
                Q3.Text = Val(QUZH(13)) * Val(QUZH(24))
        End Select
        QQ.Text = Val(Q1.Text) + Val(Q2.Text) + Val(Q3.Text) + Val(Q4.Text) + Val(Q5.Text) + Val(Q6.Text)
    End Sub

    Private Sub SQ4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SQ4.SelectedIndexChanged
        Select Case SQ4.SelectedIndex
            Case 0
                Q4.Text = Val(QUZH(14)) * Val(QUZH(21))
            Case 1
                Q4.Text = Val(QUZH(14)) * Val(QUZH(22))
            Case 2
                Q4.Text = Val(QUZH(14)) * Val(QUZH(23))
            Case 3
                Q4.Text = Val(QUZH(14)) * Val(QUZH(24))
        End Select
        QQ.Text = Val(Q1.Text) + Val(Q2.Text) + Val(Q3.Text) + Val(Q4.Text) + Val(Q5.Text) + Val(Q6.Text)
    End Sub

    Private Sub SQ5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SQ5.SelectedIndexChanged
        Select Case SQ5.SelectedIndex
            Case 0
                Q5.Text = Val(QUZH(15)) * Val(QUZH(21))
            Case 1
                Q5.Text = Val(QUZH(15)) * Val(QUZH(22))
            Case 2
                Q5.Text = Val(QUZH(15)) * Val(QUZH(23))
            Case 3
                Q5.Text = Val(QUZH(15)) * Val(QUZH(24))
        End Select
        QQ.Text = Val(Q1.Text) + Val(Q2.Text) + Val(Q3.Text) + Val(Q4.Text) + Val(Q5.Text) + Val(Q6.Text)
    End Sub

    Private Sub SQ6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SQ6.SelectedIndexChanged
        Select Case SQ6.SelectedIndex
            Case 0
                Q6.Text = Val(QUZH(16)) * Val(QUZH(21))
            Case 1
                Q6.Text = Val(QUZH(16)) * Val(QUZH(22))
            Case 2
                Q6.Text = Val(QUZH(16)) * Val(QUZH(23))
            Case 3
                Q6.Text = Val(QUZH(16)) * Val(QUZH(24))
        End Select
        QQ.Text = Val(Q1.Text) + Val(Q2.Text) + Val(Q3.Text) + Val(Q4.Text) + Val(Q5.Text) + Val(Q6.Text)
    End Sub

    Private Sub SC1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SC1.SelectedIndexChanged
        Select Case SC1.SelectedIndex
            Case 0
                C1.Text = Val(QUZH(17)) * Val(QUZH(21))
            Case 1
                C1.Text = Val(QUZH(17)) * Val(QUZH(22))
            Case 2
                C1.Text = Val(QUZH(17)) * Val(QUZH(23))
            Case 3
                C1.Text = Val(QUZH(17)) * Val(QUZH(24))
        End Select
        CC.Text = Val(C1.Text) + Val(C2.Text) + Val(C3.Text) + Val(C4.Text) + Val(C5.Text) + Val(C6.Text) + Val(C7.Text)
    End Sub

    Private Sub SC2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SC2.SelectedIndexChanged
        Select Case SC2.SelectedIndex
            Case 0
                C2.Text = Val(QUZH(18)) * Val(QUZH(21))
            Case 1
                C2.Text = Val(QUZH(18)) * Val(QUZH(22))
            Case 2
                C2.Text = Val(QUZH(18)) * Val(QUZH(23))
            Case 3
                C2.Text = Val(QUZH(18)) * Val(QUZH(24))
        End Select
        CC.Text = Val(C1.Text) + Val(C2.Text) + Val(C3.Text) + Val(C4.Text) + Val(C5.Text) + Val(C6.Text) + Val(C7.Text)
    End Sub

    Private Sub SC3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SC3.SelectedIndexChanged
        Select Case SC3.SelectedIndex
            Case 0
                C3.Text = Val(QUZH(19)) * Val(QUZH(21))
            Case 1
                C3.Text = Val(QUZH(19)) * Val(QUZH(22))
            Case 2
                C3.Text = Val(QUZH(19)) * Val(QUZH(23))
            Case 3
                C3.Text = Val(QUZH(19)) * Val(QUZH(24))
        End Select
        CC.Text = Val(C1.Text) + Val(C2.Text) + Val(C3.Text) + Val(C4.Text) + Val(C5.Text) + Val(C6.Text) + Val(C7.Text)
    End Sub

    Private Sub SC4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SC4.SelectedIndexChanged
        Select Case SC4.SelectedIndex
            Case 0
                C4.Text = Val(QUZH(20)) * Val(QUZH(21))
            Case 1
                C4.Text = Val(QUZH(20)) * Val(QUZH(22))
            Case 2
                C4.Text = Val(QUZH(20)) * Val(QUZH(23))
            Case 3
                C4.Text = Val(QUZH(20)) * Val(QUZH(24))
        End Select
        CC.Text = Val(C1.Text) + Val(C2.Text) + Val(C3.Text) + Val(C4.Text) + Val(C5.Text) + Val(C6.Text) + Val(C7.Text)
    End Sub

    Private Sub C5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C5.TextChanged
        CC.Text = Val(C1.Text) + Val(C2.Text) + Val(C3.Text) + Val(C4.Text) + Val(C5.Text) + Val(C6.Text) + Val(C7.Text)
    End Sub

    Private Sub C6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C6.TextChanged
        CC.Text = Val(C1.Text) + Val(C2.Text) + Val(C3.Text) + Val(C4.Text) + Val(C5.Text) + Val(C6.Text) + Val(C7.Text)
    End Sub

    Private Sub C7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C7.TextChanged
        CC.Text = Val(C1.Text) + Val(C2.Text) + Val(C3.Text) + Val(C4.Text) + Val(C5.Text) + Val(C6.Text) + Val(C7.Text)
    End Sub

    Private Sub DD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DD.TextChanged
        XQ11.Text = Val(DD.Text) + Val(QQ.Text) + Val(CC.Text) + Val(NN.Text)
    End Sub

    Private Sub NN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NN.TextChanged
        XQ11.Text = Val(DD.Text) + Val(QQ.Text) + Val(CC.Text) + Val(NN.Text)
    End Sub

    Private Sub QQ_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles QQ.TextChanged
        XQ11.Text = Val(DD.Text) + Val(QQ.Text) + Val(CC.Text) + Val(NN.Text)
    End Sub

    Private Sub CC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CC.TextChanged
        XQ11.Text = Val(DD.Text) + Val(QQ.Text) + Val(CC.Text) + Val(NN.Text)
    End Sub


    Private Sub MY_ADD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MY_ADD.Click
        MY_addiw = True
        MY_SAVE.Enabled = True
        MY_EDIT.Enabled = False
        MY_ADD.Enabled = False
        MY_DELE.Enabled = False
        MY_CLA.Enabled = True
        trimtext()
        EDIT(True)
    End Sub

    Private Sub MY_EDIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MY_EDIT.Click
        MY_addiw = False
        MY_SAVE.Enabled = True
        MY_ADD.Enabled = False
        MY_EDIT.Enabled = False
        MY_DELE.Enabled = False
        MY_CLA.Enabled = True
        EDIT(True)
    End Sub

    Private Sub MY_SAVE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MY_SAVE.Click
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        If MY_addiw = True Then
            my_sql = "INSERT INTO JSYWKH (学年度,学期,姓名,学期总分,学期排名,学期等级,全年总分,全年排名,全年等级,思想政治,思政分,师德师风,师德分,遵纪守法,遵纪分,德计分,年级类型,年类分,社会工作,社会分,公开课质,公开分,班主任能,班任分,上课计量,上课分,备课情况,备课分,第二课堂,第二分,教研情况,教研分,能计分,出勤情况,出勤分,科组评价,科评分,级组评价,组评分,领导评价,领评分,学生评价,学评分,培优补差,培优分,勤计分,均分情况,均分分,优秀率,优率分,合格率,合率分,学困率,困率分,论文情况,论文分,竞赛情况,竞赛分,其他分,绩计分) VALUES ('" & xydstr & "','" & xqstr & "','" & objNodename & "'," & XQ11.Text & "," & XQ12.Text & ",'" & XQ13.Text & "'," & QN1.Text & "," & QN2.Text & ",'" & QN3.Text & "','" & SD1.Text & "'," & D1.Text & ",'" & SD2.Text & "'," & D2.Text & ",'" & SD3.Text & "'," & D3.Text & "," & DD.Text & ",'" & SN1.Text & "'," & N1.Text & ",'" & SN3.Text & "'," & N3.Text & ",'" & SN5.Text & "'," & N5.Text & ",'" & SN7.Text & "'," & N7.Text & ",'" & SN2.Text & "'," & N2.Text & ",'" & SN4.Text & "'," & N4.Text & ",'" & SN6.Text & "'," & N6.Text & ",'" & SN8.Text & "'," & N8.Text & "," & NN.Text & ",'" & SQ1.Text & "'," & Q1.Text & ",'" & SQ3.Text & "'," & Q3.Text & ",'" & SQ5.Text & "'," & Q5.Text & ",'" & SQ2.Text & "'," & Q2.Text & ",'" & SQ6.Text & "'," & Q6.Text & ",'" & SQ4.Text & "'," & Q4.Text & "," & QQ.Text & ",'" & SC1.Text & "'," & C1.Text & ",'" & SC3.Text & "'," & C3.Text & ",'" & SC2.Text & "'," & C2.Text & ",'" & SC4.Text & "'," & C4.Text & ",'" & SC5.Text & "'," & C5.Text & ",'" & SC6.Text & "'," & C6.Text & "," & C7.Text & "," & CC.Text & ")"
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then
                MsgBox("新增成功保存", MsgBoxStyle.OkOnly, "成功")
            Else
                MsgBox("新增不能存入", MsgBoxStyle.OkOnly, "错误")
            End If
        Else
            my_sql = "UPDATE JSYWKH SET 学期总分=" & XQ11.Text & ",学期排名=" & XQ12.Text & ",学期等级='" & XQ13.Text & "',全年总分=" & QN1.Text & ",全年排名=" & QN2.Text & ",全年等级='" & QN3.Text & "',思想政治='" & SD1.Text & "',思政分=" & D1.Text & ",师德师风='" & SD2.Text & "',师德分=" & D2.Text & ",遵纪守法='" & SD3.Text & "',遵纪分=" & D3.Text & ",德计分=" & DD.Text & ",年级类型='" & SN1.Text & "',年类分=" & N1.Text & ",社会工作='" & SN3.Text & "',社会分=" & N3.Text & ",公开课质='" & SN5.Text & "',公开分=" & N5.Text & ",班主任能='" & SN7.Text & "',班任分=" & N7.Text & ",上课计量='" & SN2.Text & "',上课分=" & N2.Text & ",备课情况='" & SN4.Text & "',备课分=" & N4.Text & ",第二课堂='" & SN6.Text & "',第二分=" & N6.Text & ",教研情况='" & SN8.Text & "',教研分=" & N8.Text & ",能计分=" & NN.Text & ",出勤情况='" & SQ1.Text & "',出勤分=" & Q1.Text & ",科组评价='" & SQ3.Text & "',科评分=" & Q3.Text & ",级组评价='" & SQ5.Text & "',组评分=" & Q5.Text & ",领导评价='" & SQ2.Text & "',领评分=" & Q2.Text & ",学生评价='" & SQ6.Text & "',学评分=" & Q6.Text & ",培优补差='" & SQ4.Text & "',培优分=" & Q4.Text & ",勤计分=" & QQ.Text & ",均分情况='" & SC1.Text & "',均分分=" & C1.Text & ",优秀率='" & SC3.Text & "',优率分=" & C3.Text & ",合格率='" & SC2.Text & "',合率分=" & C2.Text & ",学困率='" & SC4.Text & "',困率分=" & C4.Text & ",论文情况='" & SC5.Text & "',论文分=" & C5.Text & ",竞赛情况='" & SC6.Text & "',竞赛分=" & C6.Text & ",其他分=" & C7.Text & ",绩计分=" & CC.Text & " WHERE 姓名='" & objNodename & "' AND 学年度='" & xydstr & "' AND 学期='" & xqstr & "'"
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then
                MsgBox("编辑成功保存", MsgBoxStyle.OkOnly, "成功")
            Else
                MsgBox("编辑不能存入", MsgBoxStyle.OkOnly, "错误")
            End If
        End If
        MY_SAVE.Enabled = False
        MY_ADD.Enabled = True
        MY_EDIT.Enabled = True
        MY_DELE.Enabled = True
        EDIT(False)
        Dim nodes() As TreeNode = TreeView1.Nodes.Find(ID_STR_loca, True)   ' 搜索所有节点
        Dim tnode As TreeNode = nodes.First ' 选中第一个节点
        On Error Resume Next
        TreeView1.SelectedNode = tnode
        tnode.Checked = True
        tnode.ForeColor = Color.Red
    End Sub

End Class

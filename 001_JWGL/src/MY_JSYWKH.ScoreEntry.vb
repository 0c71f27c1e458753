Partial Public Class MY_JSYWKH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each SQ and SC handler scores one item as that item's weight times one of four grade
    ''' multipliers, QUZH(21) to QUZH(24), picked by the selected index. QUZH(13) is the weight from
    ''' the Q3 box of the weight form. For example, QUZH(13) = "10" and index 1 picking QUZH(22) =
    ''' "0.8" gives Q3 = 8. Val turns an empty or unparsable entry into 0, so a missing weight
    ''' scores 0 instead of failing.
    ''' </summary>
    Private Sub SQ3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SQ3.SelectedIndexChanged
        ' Index -1 (nothing selected) or any index above 3 matches no case. Q3 then keeps its
        ' previous score, but the subtotal below is still recomputed.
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
        ' QQ is rebuilt from all six Q boxes each time rather than adjusted, so it stays
        ' consistent whichever item changed. Writing QQ.Text fires QQ_TextChanged, which carries
        ' the change on into XQ11.
        QQ.Text = Val(Q1.Text) + Val(Q2.Text) + Val(Q3.Text) + Val(Q4.Text) + Val(Q5.Text) + Val(Q6.Text)
    End Sub

    ''' <summary>
    ''' Same pattern as SQ3, using the weight at QUZH(14), the Q4 box of the weight form.
    ''' </summary>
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

    ''' <summary>
    ''' Same pattern, using the weight at QUZH(15).
    ''' </summary>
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

    ''' <summary>
    ''' Same pattern, using the weight at QUZH(16); Q1 and Q2 have no selector handler here but
    ''' still count in QQ.
    ''' </summary>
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

    ''' <summary>
    ''' The SC handlers feed the CC subtotal instead of QQ. SC1 to SC4 use the weights at QUZH(17)
    ''' to QUZH(20), the C1 to C4 boxes of the weight form, with the same four multipliers.
    ''' </summary>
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
        ' CC adds seven boxes. C5, C6 and C7 have no selector here and are typed directly, which
        ' is why each has its own TextChanged handler below.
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

    ''' <summary>
    ''' Typing in C5, C6 or C7 refreshes CC, and CC_TextChanged then refreshes XQ11, so one
    ''' keystroke updates both totals.
    ''' </summary>
    Private Sub C5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C5.TextChanged
        CC.Text = Val(C1.Text) + Val(C2.Text) + Val(C3.Text) + Val(C4.Text) + Val(C5.Text) + Val(C6.Text) + Val(C7.Text)
    End Sub

    Private Sub C6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C6.TextChanged
        CC.Text = Val(C1.Text) + Val(C2.Text) + Val(C3.Text) + Val(C4.Text) + Val(C5.Text) + Val(C6.Text) + Val(C7.Text)
    End Sub

    Private Sub C7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C7.TextChanged
        CC.Text = Val(C1.Text) + Val(C2.Text) + Val(C3.Text) + Val(C4.Text) + Val(C5.Text) + Val(C6.Text) + Val(C7.Text)
    End Sub

    ''' <summary>
    ''' XQ11 is the term total DD + QQ + CC + NN, and each of the four parts triggers this same sum.
    ''' For example, DD 20, QQ 30, CC 25 and NN 15 give 100. A non-numeric part counts as 0 through
    ''' Val.
    ''' </summary>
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


    ''' <summary>
    ''' Add mode sets MY_addiw so that MY_SAVE_Click builds an INSERT. Save and MY_CLA stay enabled,
    ''' while Add, Edit and Delete are locked until a save resets them.
    ''' </summary>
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

    ''' <summary>
    ''' Edit mode clears MY_addiw so the next save issues an UPDATE. Unlike add mode, trimtext is
    ''' not called, so the fields keep the values already shown.
    ''' </summary>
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
        ' The year and term are trimmed once here. The same pair is written as values on insert
        ' and used as the key on update.
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        If MY_addiw = True Then
            ' Every text value has its single quotes doubled before being wrapped in quotes, and
            ' every score goes through Val so it lands as a bare number. The value list must keep
            ' the column list's order. The controls are not in numeric order (社会工作 takes SN3/N3,
            ' 上课计量 takes SN2/N2), so moving a column means moving its pair of values too.
            my_sql = "INSERT INTO JSYWKH (学年度,学期,姓名,学期总分,学期排名,学期等级,全年总分,全年排名,全年等级,思想政治,思政分,师德师风,师德分,遵纪守法,遵纪分,德计分,年级类型,年类分,社会工作,社会分,公开课质,公开分,班主任能,班任分,上课计量,上课分,备课情况,备课分,第二课堂,第二分,教研情况,教研分,能计分,出勤情况,出勤分,科组评价,科评分,级组评价,组评分,领导评价,领评分,学生评价,学评分,培优补差,培优分,勤计分,均分情况,均分分,优秀率,优率分,合格率,合率分,学困率,困率分,论文情况,论文分,竞赛情况,竞赛分,其他分,绩计分) VALUES ('" & Replace(xydstr, "'", "''") & "','" & Replace(xqstr, "'", "''") & "','" & Replace(objNodename, "'", "''") & "'," & Val(XQ11.Text) & "," & Val(XQ12.Text) & ",'" & Replace(XQ13.Text, "'", "''") & "'," & Val(QN1.Text) & "," & Val(QN2.Text) & ",'" & Replace(QN3.Text, "'", "''") & "','" & Replace(SD1.Text, "'", "''") & "'," & Val(D1.Text) & ",'" & Replace(SD2.Text, "'", "''") & "'," & Val(D2.Text) & ",'" & Replace(SD3.Text, "'", "''") & "'," & Val(D3.Text) & "," & Val(DD.Text) & ",'" & Replace(SN1.Text, "'", "''") & "'," & Val(N1.Text) & ",'" & Replace(SN3.Text, "'", "''") & "'," & Val(N3.Text) & ",'" & Replace(SN5.Text, "'", "''") & "'," & Val(N5.Text) & ",'" & Replace(SN7.Text, "'", "''") & "'," & Val(N7.Text) & ",'" & Replace(SN2.Text, "'", "''") & "'," & Val(N2.Text) & ",'" & Replace(SN4.Text, "'", "''") & "'," & Val(N4.Text) & ",'" & Replace(SN6.Text, "'", "''") & "'," & Val(N6.Text) & ",'" & Replace(SN8.Text, "'", "''") & "'," & Val(N8.Text) & "," & Val(NN.Text) & ",'" & Replace(SQ1.Text, "'", "''") & "'," & Val(Q1.Text) & ",'" & Replace(SQ3.Text, "'", "''") & "'," & Val(Q3.Text) & ",'" & Replace(SQ5.Text, "'", "''") & "'," & Val(Q5.Text) & ",'" & Replace(SQ2.Text, "'", "''") & "'," & Val(Q2.Text) & ",'" & Replace(SQ6.Text, "'", "''") & "'," & Val(Q6.Text) & ",'" & Replace(SQ4.Text, "'", "''") & "'," & Val(Q4.Text) & "," & Val(QQ.Text) & ",'" & Replace(SC1.Text, "'", "''") & "'," & Val(C1.Text) & ",'" & Replace(SC3.Text, "'", "''") & "'," & Val(C3.Text) & ",'" & Replace(SC2.Text, "'", "''") & "'," & Val(C2.Text) & ",'" & Replace(SC4.Text, "'", "''") & "'," & Val(C4.Text) & ",'" & Replace(SC5.Text, "'", "''") & "'," & Val(C5.Text) & ",'" & Replace(SC6.Text, "'", "''") & "'," & Val(C6.Text) & "," & Val(C7.Text) & "," & Val(CC.Text) & ")"
            ' INSERTTABLE's Boolean result only chooses which message is shown; the buttons below
            ' are reset either way.
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then
                MsgBox("新增成功保存", MsgBoxStyle.OkOnly, "成功")
            Else
                MsgBox("新增不能存入", MsgBoxStyle.OkOnly, "错误")
            End If
        Else
            ' The UPDATE rewrites every score and grade but not 姓名, 学年度 or 学期, which form its
            ' WHERE key. If no row has that name, year and term, no row is changed.
            my_sql = "UPDATE JSYWKH SET 学期总分=" & Val(XQ11.Text) & ",学期排名=" & Val(XQ12.Text) & ",学期等级='" & Replace(XQ13.Text, "'", "''") & "',全年总分=" & Val(QN1.Text) & ",全年排名=" & Val(QN2.Text) & ",全年等级='" & Replace(QN3.Text, "'", "''") & "',思想政治='" & Replace(SD1.Text, "'", "''") & "',思政分=" & Val(D1.Text) & ",师德师风='" & Replace(SD2.Text, "'", "''") & "',师德分=" & Val(D2.Text) & ",遵纪守法='" & Replace(SD3.Text, "'", "''") & "',遵纪分=" & Val(D3.Text) & ",德计分=" & Val(DD.Text) & ",年级类型='" & Replace(SN1.Text, "'", "''") & "',年类分=" & Val(N1.Text) & ",社会工作='" & Replace(SN3.Text, "'", "''") & "',社会分=" & Val(N3.Text) & ",公开课质='" & Replace(SN5.Text, "'", "''") & "',公开分=" & Val(N5.Text) & ",班主任能='" & Replace(SN7.Text, "'", "''") & "',班任分=" & Val(N7.Text) & ",上课计量='" & Replace(SN2.Text, "'", "''") & "',上课分=" & Val(N2.Text) & ",备课情况='" & Replace(SN4.Text, "'", "''") & "',备课分=" & Val(N4.Text) & ",第二课堂='" & Replace(SN6.Text, "'", "''") & "',第二分=" & Val(N6.Text) & ",教研情况='" & Replace(SN8.Text, "'", "''") & "',教研分=" & Val(N8.Text) & ",能计分=" & Val(NN.Text) & ",出勤情况='" & Replace(SQ1.Text, "'", "''") & "',出勤分=" & Val(Q1.Text) & ",科组评价='" & Replace(SQ3.Text, "'", "''") & "',科评分=" & Val(Q3.Text) & ",级组评价='" & Replace(SQ5.Text, "'", "''") & "',组评分=" & Val(Q5.Text) & ",领导评价='" & Replace(SQ2.Text, "'", "''") & "',领评分=" & Val(Q2.Text) & ",学生评价='" & Replace(SQ6.Text, "'", "''") & "',学评分=" & Val(Q6.Text) & ",培优补差='" & Replace(SQ4.Text, "'", "''") & "',培优分=" & Val(Q4.Text) & ",勤计分=" & Val(QQ.Text) & ",均分情况='" & Replace(SC1.Text, "'", "''") & "',均分分=" & Val(C1.Text) & ",优秀率='" & Replace(SC3.Text, "'", "''") & "',优率分=" & Val(C3.Text) & ",合格率='" & Replace(SC2.Text, "'", "''") & "',合率分=" & Val(C2.Text) & ",学困率='" & Replace(SC4.Text, "'", "''") & "',困率分=" & Val(C4.Text) & ",论文情况='" & Replace(SC5.Text, "'", "''") & "',论文分=" & Val(C5.Text) & ",竞赛情况='" & Replace(SC6.Text, "'", "''") & "',竞赛分=" & Val(C6.Text) & ",其他分=" & Val(C7.Text) & ",绩计分=" & Val(CC.Text) & " WHERE 姓名='" & Replace(objNodename, "'", "''") & "' AND 学年度='" & Replace(xydstr, "'", "''") & "' AND 学期='" & Replace(xqstr, "'", "''") & "'"
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then
                MsgBox("编辑成功保存", MsgBoxStyle.OkOnly, "成功")
            Else
                MsgBox("编辑不能存入", MsgBoxStyle.OkOnly, "错误")
            End If
        End If
        ' Buttons return to browse mode whether or not the save succeeded. MY_addiw keeps its
        ' value until Add or Edit sets it again.
        MY_SAVE.Enabled = False
        MY_ADD.Enabled = True
        MY_EDIT.Enabled = True
        MY_DELE.Enabled = True
        EDIT(False)
        ' The tree is searched at every level for nodes keyed by ID_STR_loca, and the first match
        ' is taken.
        Dim nodes() As TreeNode = TreeView1.Nodes.Find(ID_STR_loca, True)   ' 搜索所有节点
        Dim tnode As TreeNode = nodes.First ' 选中第一个节点
        ' From here, errors while selecting, checking or colouring the node are skipped without a
        ' message. This cannot affect the save, which has already run. After each save the matched
        ' node ends up selected, checked and drawn in red.
        On Error Resume Next
        TreeView1.SelectedNode = tnode
        tnode.Checked = True
        tnode.ForeColor = Color.Red
    End Sub

End Class

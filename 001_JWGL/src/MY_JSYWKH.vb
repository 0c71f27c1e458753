' A form that loads a table of scoring weights into QUZH and lists the school years in a combo
' box. It then builds a tree with one node per teacher in JSDATA, and recalculates score text
' boxes whenever a rating combo changes. Load must fill QUZH before any SelectedIndexChanged
' handler runs, because every handler reads it. Each handler multiplies one item's base value,
' QUZH(0) to QUZH(12), by one of four multipliers, QUZH(21) to QUZH(24), chosen by the combo
' index. It then rewrites that group's total box.
Partial Public Class MY_JSYWKH
    Inherits System.Windows.Forms.Form

    Private Sub MY_JSYWKH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The weights file sits next to the executable. Each line becomes one QUZH entry in file
        ' order, so the file's line order must match the index layout used by the handlers.
        Dim QUZHDATA As String = Application.StartupPath + "\JWGLQUZH.998"
        If IO.File.Exists(QUZHDATA) = True Then
            ' ReadAllLines replaces the whole array, so its length equals the file's line count.
            ' The handlers read up to index 24, so the file needs at least 25 lines.
            QUZH = IO.File.ReadAllLines(QUZHDATA)
        Else
            ' Without the file, 31 default values are copied from the text boxes of MY_JSYWKHQZ.
            ' Indexes 0-2, 3-10 and 11-16 are the base values for the D, N and Q items. Indexes
            ' 21-24 are the multipliers that the rating handlers apply.
            QUZH(0) = MY_JSYWKHQZ.D1.Text
            QUZH(1) = MY_JSYWKHQZ.D2.Text
            QUZH(2) = MY_JSYWKHQZ.D3.Text
            QUZH(3) = MY_JSYWKHQZ.N1.Text
            QUZH(4) = MY_JSYWKHQZ.N2.Text
            QUZH(5) = MY_JSYWKHQZ.N3.Text
            QUZH(6) = MY_JSYWKHQZ.N4.Text
            QUZH(7) = MY_JSYWKHQZ.N5.Text
            QUZH(8) = MY_JSYWKHQZ.N6.Text
            QUZH(9) = MY_JSYWKHQZ.N7.Text
            QUZH(10) = MY_JSYWKHQZ.N8.Text
            QUZH(11) = MY_JSYWKHQZ.Q1.Text
            QUZH(12) = MY_JSYWKHQZ.Q2.Text
            QUZH(13) = MY_JSYWKHQZ.Q3.Text
            QUZH(14) = MY_JSYWKHQZ.Q4.Text
            QUZH(15) = MY_JSYWKHQZ.Q5.Text
            QUZH(16) = MY_JSYWKHQZ.Q6.Text
            QUZH(17) = MY_JSYWKHQZ.C1.Text
            QUZH(18) = MY_JSYWKHQZ.C2.Text
            QUZH(19) = MY_JSYWKHQZ.C3.Text
            QUZH(20) = MY_JSYWKHQZ.C4.Text
            QUZH(21) = MY_JSYWKHQZ.F1.Text
            QUZH(22) = MY_JSYWKHQZ.F2.Text
            QUZH(23) = MY_JSYWKHQZ.F3.Text
            QUZH(24) = MY_JSYWKHQZ.F4.Text
            QUZH(25) = MY_JSYWKHQZ.X1.Text
            QUZH(26) = MY_JSYWKHQZ.X2.Text
            QUZH(27) = MY_JSYWKHQZ.J1.Text
            QUZH(28) = MY_JSYWKHQZ.J2.Text
            QUZH(29) = MY_JSYWKHQZ.J3.Text
            QUZH(30) = MY_JSYWKHQZ.J4.Text
        End If
        ' Both loops start at 2020, so the list holds NOW_year - 2019 entries. In 2024 that is
        ' five entries, beginning at "2019-2020" in the first half of the year or "2020-2021"
        ' otherwise. Str puts a leading space before positive numbers, which Trim removes.
        Dim NOW_D As Date
        NOW_D = Date.Now
        Dim NOW_year As Integer = NOW_D.Year
        Dim NOW_month As Integer = NOW_D.Month
        XYDCOMM.Items.Clear()
        ' From January to July the current school year began the previous calendar year. In March
        ' 2024 the last entry is "2023-2024"; in September 2024 it is "2024-2025".
        If NOW_month >= 1 And NOW_month <= 7 Then
            For SE As Integer = 2020 To NOW_year
                XYDCOMM.Items.Add(Trim(Str(SE - 1)) + "-" + Trim(Str(SE)))
            Next
        Else
            For SE As Integer = 2020 To NOW_year
                XYDCOMM.Items.Add(Trim(Str(SE)) + "-" + Trim(Str(SE + 1)))
            Next
        End If
        ' The newest year is selected before tree11 runs, because tree11 reads XYDCOMM.Text to
        ' filter the records.
        XYDCOMM.SelectedIndex = XYDCOMM.Items.Count - 1
        Call tree11()
        ' LOADBOOT is set only after the year list and the teacher tree have been built.
        LOADBOOT = True
    End Sub

#Region "加载老师名单"
    ''' <summary>
    ''' Clears the tree and selection, then adds one root node per JSDATA row in ascending ID order.
    ''' Each node's key is "tree_id" plus the ID, so ID 7 gives "tree_id7", and its text is the
    ''' trimmed name. The chosen year and term come from XYDCOMM and xqcass at call time.
    ''' </summary>
    Private Sub tree11()
        Call trimtext()
        Call EDIT(False)
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        PRINTDATATAB = Nothing
        TreeView1.SelectedNode = Nothing
        TreeView1.Nodes.Clear()
        my_sql = "SELECT * FROM JSDATA ORDER BY ID ASC"
        Dim TreeView_node1 As TreeNode
        Dim SDSP_STRQQ As String
        Dim md As Integer
        Dim EXAMDATATABLE As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        ' With no teachers, every edit and action button is disabled and the tree stays empty.
        If EXAMDATATABLE.Rows.Count = 0 Then '数据库没有数据
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            MY_ADD.Enabled = False
            MY_EDIT.Enabled = False
            MY_DELE.Enabled = False
            MY_SAVE.Enabled = False
            MY_CLA.Enabled = False
            MsgBox("无教师名单")
        Else
            For md = 0 To EXAMDATATABLE.Rows.Count - 1 '刷新老师名单
                ' ID_STR_NAME ends the loop holding the key of the last row. That key becomes the
                ' default selection below.
                Dim REC_id As Integer = CInt(EXAMDATATABLE.Rows(md)("id"))
                Dim name1_str As String = Trim(CStr(EXAMDATATABLE.Rows(md)("姓名")))
                ID_STR_NAME = "tree_id" & Trim(Str(REC_id))
                SDSP_STRQQ = "tree_id" & Trim(Str(REC_id))
                TreeView_node1 = TreeView1.Nodes.Add(SDSP_STRQQ, name1_str)
                ' Single quotes are doubled so that a name, year or term containing an apostrophe
                ' stays inside its SQL literal.
                my_sql = "SELECT ID FROM JSYWKH WHERE 姓名='" + Replace(name1_str, "'", "''") + "' AND 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='" + Replace(xqstr, "'", "''") + "'"
                Dim EXAMDATATABLE1 As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
                ' A node is checked and coloured red only when exactly one JSYWKH row matches.
                ' Zero or several matches leave the node plain.
                If EXAMDATATABLE1.Rows.Count = 1 Then
                    TreeView_node1.Checked = True
                    TreeView_node1.ForeColor = Color.Red
                End If
                EXAMDATATABLE1.Dispose()
            Next
            EXAMDATATABLE.Dispose()
            ' From here on, runtime errors skip to the next statement. When Nodes.Find returns no
            ' node, First fails and the selection is simply not changed.
            On Error Resume Next
            ' A non-blank ID_STR_loca overrides the default, so a previously chosen teacher can be
            ' reselected after the rebuild.
            If Trim(ID_STR_loca) <> "" Then
                ID_STR_NAME = ID_STR_loca
            End If
            If ID_STR_NAME <> "" Then
                Dim findNode As TreeNode() = TreeView1.Nodes.Find(ID_STR_NAME, True)
                Dim TEESELESIAO As TreeNode
                TEESELESIAO = findNode.First
                On Error Resume Next
                TreeView1.SelectedNode = TEESELESIAO
            End If
            ' The key is cleared so the next rebuild starts from an empty value.
            ID_STR_NAME = ""
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The item base is QUZH(0) and the multiplier is QUZH(21 + SelectedIndex). For example, a base
    ''' of "10" with index 2 and QUZH(23) = "0.8" gives D1 = 8. Val turns non-numeric text into 0.
    ''' An index outside 0-3, such as -1 when cleared, leaves D1 as it was, but DD is still
    ''' recomputed.
    ''' </summary>
    Private Sub SD1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SD1.SelectedIndexChanged
        Select Case SD1.SelectedIndex
            Case 0
                D1.Text = Val(QUZH(0)) * Val(QUZH(21))
            Case 1
                D1.Text = Val(QUZH(0)) * Val(QUZH(22))
            Case 2
                D1.Text = Val(QUZH(0)) * Val(QUZH(23))
            Case 3
                D1.Text = Val(QUZH(0)) * Val(QUZH(24))
        End Select
        ' DD is summed from the three text boxes rather than from QUZH, so manual edits to D1-D3
        ' also count.
        DD.Text = Val(D1.Text) + Val(D2.Text) + Val(D3.Text)
    End Sub

    ''' <summary>
    ''' Same scheme as SD1, using base QUZH(1) for D2.
    ''' </summary>
    Private Sub SD2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SD2.SelectedIndexChanged
        Select Case SD2.SelectedIndex
            Case 0
                D2.Text = Val(QUZH(1)) * Val(QUZH(21))
            Case 1
                D2.Text = Val(QUZH(1)) * Val(QUZH(22))
            Case 2
                D2.Text = Val(QUZH(1)) * Val(QUZH(23))
            Case 3
                D2.Text = Val(QUZH(1)) * Val(QUZH(24))
        End Select
        DD.Text = Val(D1.Text) + Val(D2.Text) + Val(D3.Text)
    End Sub

    ''' <summary>
    ''' Same scheme, using base QUZH(2) for D3.
    ''' </summary>
    Private Sub SD3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SD3.SelectedIndexChanged
        Select Case SD3.SelectedIndex
            Case 0
                D3.Text = Val(QUZH(2)) * Val(QUZH(21))
            Case 1
                D3.Text = Val(QUZH(2)) * Val(QUZH(22))
            Case 2
                D3.Text = Val(QUZH(2)) * Val(QUZH(23))
            Case 3
                D3.Text = Val(QUZH(2)) * Val(QUZH(24))
        End Select
        DD.Text = Val(D1.Text) + Val(D2.Text) + Val(D3.Text)
    End Sub

    ''' <summary>
    ''' The N group uses bases QUZH(3) to QUZH(10) for N1 to N8 and the same four multipliers. Every
    ''' N handler rebuilds NN from all eight boxes.
    ''' </summary>
    Private Sub SN1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SN1.SelectedIndexChanged
        Select Case SN1.SelectedIndex
            Case 0
                N1.Text = Val(QUZH(3)) * Val(QUZH(21))
            Case 1
                N1.Text = Val(QUZH(3)) * Val(QUZH(22))
            Case 2
                N1.Text = Val(QUZH(3)) * Val(QUZH(23))
            Case 3
                N1.Text = Val(QUZH(3)) * Val(QUZH(24))
        End Select
        ' A blank N box adds 0 to NN because Val returns 0 for it.
        NN.Text = Val(N1.Text) + Val(N2.Text) + Val(N3.Text) + Val(N4.Text) + Val(N5.Text) + Val(N6.Text) + Val(N7.Text) + Val(N8.Text)
    End Sub

    ''' <summary>
    ''' Base QUZH(4) for N2.
    ''' </summary>
    Private Sub SN2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SN2.SelectedIndexChanged
        Select Case SN2.SelectedIndex
            Case 0
                N2.Text = Val(QUZH(4)) * Val(QUZH(21))
            Case 1
                N2.Text = Val(QUZH(4)) * Val(QUZH(22))
            Case 2
                N2.Text = Val(QUZH(4)) * Val(QUZH(23))
            Case 3
                N2.Text = Val(QUZH(4)) * Val(QUZH(24))
        End Select
        NN.Text = Val(N1.Text) + Val(N2.Text) + Val(N3.Text) + Val(N4.Text) + Val(N5.Text) + Val(N6.Text) + Val(N7.Text) + Val(N8.Text)
    End Sub

    ''' <summary>
    ''' Base QUZH(5) for N3.
    ''' </summary>
    Private Sub SN3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SN3.SelectedIndexChanged
        Select Case SN3.SelectedIndex
            Case 0
                N3.Text = Val(QUZH(5)) * Val(QUZH(21))
            Case 1
                N3.Text = Val(QUZH(5)) * Val(QUZH(22))
            Case 2
                N3.Text = Val(QUZH(5)) * Val(QUZH(23))
            Case 3
                N3.Text = Val(QUZH(5)) * Val(QUZH(24))
        End Select
        NN.Text = Val(N1.Text) + Val(N2.Text) + Val(N3.Text) + Val(N4.Text) + Val(N5.Text) + Val(N6.Text) + Val(N7.Text) + Val(N8.Text)
    End Sub

    ''' <summary>
    ''' Base QUZH(6) for N4.
    ''' </summary>
    Private Sub SN4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SN4.SelectedIndexChanged
        Select Case SN4.SelectedIndex
            Case 0
                N4.Text = Val(QUZH(6)) * Val(QUZH(21))
            Case 1
                N4.Text = Val(QUZH(6)) * Val(QUZH(22))
            Case 2
                N4.Text = Val(QUZH(6)) * Val(QUZH(23))
            Case 3
                N4.Text = Val(QUZH(6)) * Val(QUZH(24))
        End Select
        NN.Text = Val(N1.Text) + Val(N2.Text) + Val(N3.Text) + Val(N4.Text) + Val(N5.Text) + Val(N6.Text) + Val(N7.Text) + Val(N8.Text)
    End Sub

    ''' <summary>
    ''' Base QUZH(7) for N5.
    ''' </summary>
    Private Sub SN5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SN5.SelectedIndexChanged
        Select Case SN5.SelectedIndex
            Case 0
                N5.Text = Val(QUZH(7)) * Val(QUZH(21))
            Case 1
                N5.Text = Val(QUZH(7)) * Val(QUZH(22))
            Case 2
                N5.Text = Val(QUZH(7)) * Val(QUZH(23))
            Case 3
                N5.Text = Val(QUZH(7)) * Val(QUZH(24))
        End Select
        NN.Text = Val(N1.Text) + Val(N2.Text) + Val(N3.Text) + Val(N4.Text) + Val(N5.Text) + Val(N6.Text) + Val(N7.Text) + Val(N8.Text)
    End Sub

    ''' <summary>
    ''' Base QUZH(8) for N6.
    ''' </summary>
    Private Sub SN6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SN6.SelectedIndexChanged
        Select Case SN6.SelectedIndex
            Case 0
                N6.Text = Val(QUZH(8)) * Val(QUZH(21))
            Case 1
                N6.Text = Val(QUZH(8)) * Val(QUZH(22))
            Case 2
                N6.Text = Val(QUZH(8)) * Val(QUZH(23))
            Case 3
                N6.Text = Val(QUZH(8)) * Val(QUZH(24))
        End Select
        NN.Text = Val(N1.Text) + Val(N2.Text) + Val(N3.Text) + Val(N4.Text) + Val(N5.Text) + Val(N6.Text) + Val(N7.Text) + Val(N8.Text)
    End Sub

    ''' <summary>
    ''' Base QUZH(9) for N7.
    ''' </summary>
    Private Sub SN7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SN7.SelectedIndexChanged
        Select Case SN7.SelectedIndex
            Case 0
                N7.Text = Val(QUZH(9)) * Val(QUZH(21))
            Case 1
                N7.Text = Val(QUZH(9)) * Val(QUZH(22))
            Case 2
                N7.Text = Val(QUZH(9)) * Val(QUZH(23))
            Case 3
                N7.Text = Val(QUZH(9)) * Val(QUZH(24))
        End Select
        NN.Text = Val(N1.Text) + Val(N2.Text) + Val(N3.Text) + Val(N4.Text) + Val(N5.Text) + Val(N6.Text) + Val(N7.Text) + Val(N8.Text)
    End Sub

    ''' <summary>
    ''' Base QUZH(10) for N8, the last N base before the Q group starts at index 11.
    ''' </summary>
    Private Sub SN8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SN8.SelectedIndexChanged
        Select Case SN8.SelectedIndex
            Case 0
                N8.Text = Val(QUZH(10)) * Val(QUZH(21))
            Case 1
                N8.Text = Val(QUZH(10)) * Val(QUZH(22))
            Case 2
                N8.Text = Val(QUZH(10)) * Val(QUZH(23))
            Case 3
                N8.Text = Val(QUZH(10)) * Val(QUZH(24))
        End Select
        NN.Text = Val(N1.Text) + Val(N2.Text) + Val(N3.Text) + Val(N4.Text) + Val(N5.Text) + Val(N6.Text) + Val(N7.Text) + Val(N8.Text)
    End Sub

    ''' <summary>
    ''' The Q group uses bases from QUZH(11) upward with the shared multipliers. QQ sums Q1 to Q6.
    ''' </summary>
    Private Sub SQ1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SQ1.SelectedIndexChanged
        Select Case SQ1.SelectedIndex
            Case 0
                Q1.Text = Val(QUZH(11)) * Val(QUZH(21))
            Case 1
                Q1.Text = Val(QUZH(11)) * Val(QUZH(22))
            Case 2
                Q1.Text = Val(QUZH(11)) * Val(QUZH(23))
            Case 3
                Q1.Text = Val(QUZH(11)) * Val(QUZH(24))
        End Select
        ' Q3 to Q6 are summed from whatever text they currently hold.
        QQ.Text = Val(Q1.Text) + Val(Q2.Text) + Val(Q3.Text) + Val(Q4.Text) + Val(Q5.Text) + Val(Q6.Text)
    End Sub

    ''' <summary>
    ''' Base QUZH(12) for Q2. QQ is recomputed from all six Q boxes.
    ''' </summary>
    Private Sub SQ2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SQ2.SelectedIndexChanged
        Select Case SQ2.SelectedIndex
            Case 0
                Q2.Text = Val(QUZH(12)) * Val(QUZH(21))
            Case 1
                Q2.Text = Val(QUZH(12)) * Val(QUZH(22))
            Case 2
                Q2.Text = Val(QUZH(12)) * Val(QUZH(23))
            Case 3
                Q2.Text = Val(QUZH(12)) * Val(QUZH(24))
        End Select
        QQ.Text = Val(Q1.Text) + Val(Q2.Text) + Val(Q3.Text) + Val(Q4.Text) + Val(Q5.Text) + Val(Q6.Text)
    End Sub

End Class

' Builds grade-wide and per-class score statistics for the QSSCRFR form. The click handlers read
' the subject list and full marks from DataGridView2, copy the ratio boxes MF1–MF4 into MFB1–MFB4,
' and bind a result table to DataGridView1. allsdt1 compares each class listed in OBJPB with the
' whole grade ("全级") for each subject. For each class it counts sat, pass, excellent and
' struggling scores and builds a composite score weighted by pF1–pF4. MFB1–MFB4 must be set before
' allsdt1 runs, and both statistics handlers set them before computing. The TextChanged handlers
' keep the weight and ratio boxes in range by resetting bad input to a default.
Partial Public Class QSSCRFR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns one row per class and subject whose class average is above zero, with every column
    ''' typed as String. KIMDATA supplies 科目 and 满分 for each subject, and ALLmy_dataset is filtered
    ''' through allpbjdatatab by the grade text in NEJBOX.
    ''' </summary>
    Public Function allsdt1(ALLmy_dataset As DataTable, KIMDATA As DataTable) As DataTable
        Dim aaa = New DataTable("MYNEW_QS")
        aaa.Columns.Add("班级", System.Type.GetType("System.String")).Caption = "班级"
        aaa.Columns.Add("科目", System.Type.GetType("System.String")).Caption = "科目"
        aaa.Columns.Add("应考", System.Type.GetType("System.String")).Caption = "应考"
        aaa.Columns.Add("实考", System.Type.GetType("System.String")).Caption = "实考"
        aaa.Columns.Add("平均分", System.Type.GetType("System.String")).Caption = "平均分"
        aaa.Columns.Add("合格", System.Type.GetType("System.String")).Caption = "合格"
        aaa.Columns.Add("合格率", System.Type.GetType("System.String")).Caption = "合格率"
        aaa.Columns.Add("优秀", System.Type.GetType("System.String")).Caption = "优秀"
        aaa.Columns.Add("优秀率", System.Type.GetType("System.String")).Caption = "优秀率"
        aaa.Columns.Add("学困", System.Type.GetType("System.String")).Caption = "学困"
        aaa.Columns.Add("学困率", System.Type.GetType("System.String")).Caption = "学困率"
        aaa.Columns.Add("四项综合分", System.Type.GetType("System.String")).Caption = "四项综合分"
        aaa.Columns.Add("任课教师", System.Type.GetType("System.String")).Caption = "任课教师"
        ' These grade-wide values are the divisors of the composite score. They start at 1, and
        ' when a subject has no valid score they keep the value left from the previous subject.
        Dim xk As Double = 1
        Dim hgl0 As Double = 1
        Dim yxl0 As Double = 1
        Dim xkl0 As Double = 1
        Dim bj As String
        bj = Trim(NEJBOX.Text)
        ' The whole-grade rows are fetched once, but the grade statistics below are recomputed
        ' from them for every class, giving the same values on each pass.
        Dim tmptab = allpbjdatatab(ALLmy_dataset, Trim(NEJBOX.Text), "全级", KIMDATA)
        Dim i, j As Integer
        Dim XK0, HGF0, XKF0 As Integer
        For i = 0 To KIMDATA.Rows.Count - 1 '科目
            Dim kim1 As String = Trim(KIMDATA.Rows(i)("科目"))
            ' Thresholds are Integer, so full mark times ratio is rounded. A 150-point subject
            ' with MFB1 0.85 gives 127.5, which becomes 128 as the excellent line. MFB3 sets the
            ' pass line and MFB4 the struggling line.
            XK0 = KIMDATA.Rows(i)("满分") * MFB1
            HGF0 = KIMDATA.Rows(i)("满分") * MFB3
            XKF0 = KIMDATA.Rows(i)("满分") * MFB4
            For x = 0 To OBJPB.Items.Count - 1 '班级计算，每科
                ' With no whole-grade rows, no class is processed for this subject.
                If tmptab.Rows.Count = 0 Then
                    Exit For
                End If
                '计算校均值 合格 优秀 学困 
                Dim sl0 As Integer = 0 '实到人数
                Dim zf0 As Single = 0
                For j = 0 To tmptab.Rows.Count - 1
                    If IsDBNull(tmptab.Rows(j).Item(kim1)) Then
                        Continue For
                    End If
                    ' Blank cells and the absence markers 缺考 and 缺 are left out of every count, so
                    ' they touch neither the sat count nor the average. Any other text goes
                    ' through Val, and non-numeric text becomes a score of 0.
                    If Trim(tmptab.Rows(j).Item(kim1)) = "" Or Trim(tmptab.Rows(j).Item(kim1)) = "缺考" Or Trim(tmptab.Rows(j).Item(kim1)) = "缺" Then
                    Else
                        ' Negative values are skipped, so sl0 counts sat students with a score of
                        ' zero or more.
                        If Val(tmptab.Rows(j).Item(kim1).ToString) >= 0 Then
                            zf0 += Val(tmptab.Rows(j).Item(kim1).ToString)
                            sl0 += 1
                        End If
                    End If
                Next
                If sl0 <> 0 Then xk = Math.Round(zf0 / sl0, 2)
                ' A zero grade average is set to 1 here, and the three grade rates below get the
                ' same treatment, so no composite term divides by zero.
                If xk = 0 Then xk = 1
                Dim hgsl0 As Integer = 0
                For j = 0 To tmptab.Rows.Count - 1
                    If IsDBNull(tmptab.Rows(j).Item(kim1)) Then
                        Continue For
                    End If
                    If Trim(tmptab.Rows(j).Item(kim1)) = "" Or Trim(tmptab.Rows(j).Item(kim1)) = "缺考" Or Trim(tmptab.Rows(j).Item(kim1)) = "缺" Then
                    Else
                        If Val(tmptab.Rows(j).Item(kim1).ToString) >= HGF0 Then
                            hgsl0 += 1
                        End If
                    End If

                Next
                ' Rates are percentages rounded to one decimal: 45 passing out of 60 sat gives
                ' 75.0.
                If sl0 <> 0 Then hgl0 = Math.Round(hgsl0 / sl0 * 100, 1)
                If hgl0 = 0 Then hgl0 = 1
                hgsl0 = 0
                For j = 0 To tmptab.Rows.Count - 1
                    If IsDBNull(tmptab.Rows(j).Item(kim1)) Then
                        Continue For
                    End If
                    If Trim(tmptab.Rows(j).Item(kim1)) = "" Or Trim(tmptab.Rows(j).Item(kim1)) = "缺考" Or Trim(tmptab.Rows(j).Item(kim1)) = "缺" Then
                    Else
                        If Val(tmptab.Rows(j).Item(kim1).ToString) >= XK0 Then '优秀
                            hgsl0 += 1
                        End If
                    End If
                Next
                If sl0 <> 0 Then yxl0 = Math.Round(hgsl0 / sl0 * 100, 1)
                If yxl0 = 0 Then yxl0 = 1
                hgsl0 = 0
                For j = 0 To tmptab.Rows.Count - 1
                    If IsDBNull(tmptab.Rows(j).Item(kim1)) Then
                        Continue For
                    End If
                    If Trim(tmptab.Rows(j).Item(kim1)) = "" Or Trim(tmptab.Rows(j).Item(kim1)) = "缺考" Or Trim(tmptab.Rows(j).Item(kim1)) = "缺" Then
                    Else
                        ' Struggling means below XKF0 but not negative. With full mark 100 and
                        ' MFB4 0.3, a score of 29 counts and a score of 30 does not.
                        If Val(tmptab.Rows(j).Item(kim1).ToString) < XKF0 And Val(tmptab.Rows(j).Item(kim1).ToString) >= 0 Then '学困
                            hgsl0 += 1
                        End If
                    End If
                Next
                If sl0 <> 0 Then xkl0 = Math.Round(hgsl0 / sl0 * 100, 1)
                If xkl0 = 0 Then xkl0 = 1
                '计算班级
                Dim pj0 As Double = 0
                Dim hgl As Double = 0
                Dim yxl As Double = 0
                Dim xkl As Double = 0
                Dim sl As Integer = 0 '实到人数
                Dim bjdata = New DataTable
                ' An OBJPB item of 全级 produces a whole-grade row, and any other item is passed as
                ' the class filter.
                If Trim(OBJPB.Items.Item(x).ToString) = "全级" Then
                    bjdata = allpbjdatatab(ALLmy_dataset, Trim(NEJBOX.Text), "全级", KIMDATA)
                Else
                    bjdata = allpbjdatatab(ALLmy_dataset, Trim(NEJBOX.Text), Trim(OBJPB.Items.Item(x).ToString), KIMDATA)
                End If

                ' A class with no rows, with no valid scores, or whose sat students all scored 0
                ' gets no output row, because pj0 stays at 0.
                If bjdata.Rows.Count > 0 Then
                    zf0 = 0
                    For j = 0 To bjdata.Rows.Count - 1
                        If IsDBNull(bjdata.Rows(j).Item(kim1)) Then
                            Continue For
                        End If
                        If Trim(bjdata.Rows(j).Item(kim1)) = "" Or Trim(bjdata.Rows(j).Item(kim1)) = "缺考" Or Trim(bjdata.Rows(j).Item(kim1)) = "缺" Then
                        Else
                            If Val(bjdata.Rows(j).Item(kim1).ToString) >= 0 Then
                                zf0 += Val(bjdata.Rows(j).Item(kim1).ToString)
                                sl += 1
                            End If
                        End If
                    Next
                    If sl <> 0 Then pj0 = Math.Round(zf0 / sl, 2)
                    If pj0 > 0 Then
                        '合格人数
                        Dim gg As DataRow = aaa.NewRow
                        gg("班级") = bj & Trim(OBJPB.Items.Item(x).ToString)
                        gg("科目") = kim1
                        gg("平均分") = pj0
                        ' 应考 counts every row of the class, including blank and absent cells,
                        ' while 实考 is the sat count sl. Str puts a leading space before
                        ' non-negative numbers.
                        gg("应考") = Str(bjdata.Rows.Count)
                        gg("实考") = Str(sl)

                        Dim hgsl As Integer = 0
                        For j = 0 To bjdata.Rows.Count - 1
                            If IsDBNull(bjdata.Rows(j).Item(kim1)) Then
                                Continue For
                            End If
                            If Trim(bjdata.Rows(j).Item(kim1)) = "" Or Trim(bjdata.Rows(j).Item(kim1)) = "缺考" Or Trim(bjdata.Rows(j).Item(kim1)) = "缺" Then
                            Else
                                If Val(bjdata.Rows(j).Item(kim1).ToString) >= HGF0 Then
                                    hgsl += 1
                                End If
                            End If
                        Next
                        ' The class rates use the same percentage scale and rounding as the grade
                        ' rates, so each ratio in the composite compares like with like.
                        If sl <> 0 Then hgl = Math.Round(hgsl / sl * 100, 1)
                        gg("合格") = Str(hgsl)
                        gg("合格率") = Str(hgl) & "%"
                        Dim yxsl As Integer = 0
                        For j = 0 To bjdata.Rows.Count - 1
                            If IsDBNull(bjdata.Rows(j).Item(kim1)) Then
                                Continue For
                            End If
                            If Trim(bjdata.Rows(j).Item(kim1)) = "" Or Trim(bjdata.Rows(j).Item(kim1)) = "缺考" Or Trim(bjdata.Rows(j).Item(kim1)) = "缺" Then
                            Else
                                If Val(bjdata.Rows(j).Item(kim1).ToString) >= XK0 Then
                                    yxsl += 1
                                End If
                            End If

                        Next
                        If sl <> 0 Then yxl = Math.Round(yxsl / sl * 100, 1)
                        gg("优秀") = Str(yxsl)
                        gg("优秀率") = Str(yxl) & "%"
                        Dim xksl As Integer = 0
                        For j = 0 To bjdata.Rows.Count - 1
                            If IsDBNull(bjdata.Rows(j).Item(kim1)) Then
                                Continue For
                            End If
                            If Trim(bjdata.Rows(j).Item(kim1)) = "" Or Trim(bjdata.Rows(j).Item(kim1)) = "缺考" Or Trim(bjdata.Rows(j).Item(kim1)) = "缺" Then
                            Else
                                If Val(bjdata.Rows(j).Item(kim1).ToString) < XKF0 And Val(bjdata.Rows(j).Item(kim1).ToString) >= 0 Then
                                    xksl += 1
                                End If
                            End If
                        Next
                        If sl <> 0 Then xkl = Math.Round(xksl / sl * 100, 1)
                        gg("学困") = Str(xksl)
                        gg("学困率") = Str(xkl) & "%"
                        ' The struggling rate is stored as computed, and only afterwards is a zero
                        ' replaced by 1, because it is the divisor of the last term.
                        If xkl = 0 Then
                            xkl = 1

                            If xkl0 = 0 Then xkl0 = 1
                        End If

                        If pj0 = 0 Then
                            gg("四项综合分") = "0"
                        Else
                            ' Three terms reward a class above the grade figure, and the
                            ' struggling term is inverted so a lower class rate scores higher.
                            ' Example with weights 30, 30, 20, 20: average 80 vs 75 gives 32, pass
                            ' 90 vs 80 gives 33.75, excellent 40 vs 30 gives 26.67, struggling 5
                            ' vs 10 gives 40. The total is 132.42.
                            gg("四项综合分") = Str(Math.Round(pj0 / xk * Val(Trim(pF1.Text)) +
                                             hgl / hgl0 * Val(Trim(pF2.Text)) + yxl / yxl0 * Val(Trim(pF3.Text)) +
                                             xkl0 / xkl * Val(Trim(pF4.Text)), 2))
                        End If
                        ' gg is added before the teacher lookup, and the later assignment still
                        ' reaches the stored row because gg is that row.
                        aaa.Rows.Add(gg)
                        '任课教师
                        Dim nj, xq As String
                        nj = Trim(XYDCOMM.Text)
                        xq = Trim(xqcass.Text)
                        ' The teacher is matched by full class name (grade text plus class),
                        ' subject, school year from XYDCOMM and term from xqcass. Single quotes
                        ' are doubled inside each SQL literal.
                        my_sql = "SELECT 姓名  FROM JCBW2   where 班别='" & Replace(Trim(NEJBOX.Text) & Trim(OBJPB.Items.Item(x).ToString), "'", "''") & "' AND 科目='" & Replace(kim1, "'", "''") & "' AND  学年度='" & Replace(nj, "'", "''") & "' AND 学期='" & Replace(xq, "'", "''") & "'"
                        gg("任课教师") = ""
                        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
                        If adonej.Rows.Count <> 0 Then
                            ' Only the first matching name is used, and with no match the cell
                            ' stays empty.
                            gg("任课教师") = adonej.Rows(0).Item("姓名")
                        End If

                    End If
                End If

            Next
        Next

        Return aaa

    End Function
    ''' <summary>
    ''' Shows statistics for the class chosen in OBJPB over the checked subjects. The ratios are
    ''' copied first so that the thresholds and the note below use the current MF1–MF4 values.
    ''' </summary>
    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        MFB1 = Val(MF1.Text)
        MFB2 = Val(MF2.Text)
        MFB3 = Val(MF3.Text)
        MFB4 = Val(MF4.Text)
        ' Without loaded score data the handler stops before building anything.
        If publdatatab.Rows.Count = 0 Then
            MsgBox("请打开原成绩数据")
            Exit Sub
        End If
        Dim checktabnew = New DataTable("CHECKKIM")
        checktabnew.Columns.Add("科目")
        checktabnew.Columns.Add("满分")
        Dim KK = 1
        ' Only rows with the checkbox in cell 0 ticked are taken. A missing subject becomes an
        ' empty string, and a missing full mark defaults to 100.
        For row = 0 To Me.DataGridView2.Rows.Count - 1
            If Me.DataGridView2.Rows(row).Cells(0).Value = True Then
                Dim rownew As DataRow = checktabnew.Rows.Add
                If IsDBNull(Me.DataGridView2.Rows(row).Cells(1).Value) Then
                    rownew("科目") = ""
                Else
                    rownew("科目") = Trim(Me.DataGridView2.Rows(row).Cells(1).Value)
                End If
                If IsDBNull(Me.DataGridView2.Rows(row).Cells(2).Value) Then
                    rownew("满分") = "100"
                Else
                    rownew("满分") = Trim(Me.DataGridView2.Rows(row).Cells(2).Value)
                End If
            End If
        Next
        If checktabnew.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
            Exit Sub
        End If
        Me.ProgressBar1.Visible = True
        Me.ProgressBar1.Value = 50
        Dim tmptabnew As DataTable

        ' connecttodata1 receives the whole-grade table first. The table for the class in
        ' OBJPB.Text is then built and passed through connecttodata to fill DataGridView1.
        tmptabnew = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), "全级", checktabnew)

        connecttodata1(tmptabnew, checktabnew)
        Me.DataGridView1.DataSource = Nothing
        tmptabnew = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), Trim(OBJPB.Text), checktabnew)
        Me.DataGridView1.DataSource = connecttodata(tmptabnew, checktabnew)
        Label9.Text = NEJBOX.Text & OBJPB.Text & "成绩统计表"
        Button3.Enabled = True
        ' The note restates the thresholds as fractions of the full mark and the composite formula
        ' with the current weights.
        Label11.Text = "备注：1.优秀:满分X" & Str(MFB1) & "分 良好:满分X" & Str(MFB2) & "分 合格:满分X" & Str(MFB3) & "分 学困:满分X" & Str(MFB4) & "分以下 " & vbCr & "2.综合分=平均分/校平均分*" & Trim(pF1.Text) & " + 合格率/校合格率*" & Trim(pF2.Text) & " + 优秀率/校优秀率*" & Trim(pF3.Text) & " + 校学困率/学困率*" & Trim(pF4.Text)
        Me.ProgressBar1.Value = 100
        Me.ProgressBar1.Visible = False

    End Sub
    ''' <summary>
    ''' Builds the per-class summary from allsdt1 over every subject listed in DataGridView2, ticked
    ''' or not. Unlike Button10, it checks for loaded data before reading MF1–MF4.
    ''' </summary>
    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        If publdatatab.Rows.Count = 0 Then
            MsgBox("请打开原成绩数据")
            Exit Sub
        End If
        MFB1 = Val(MF1.Text)
        MFB2 = Val(MF2.Text)
        MFB3 = Val(MF3.Text)
        MFB4 = Val(MF4.Text)
        Dim checktabnew = New DataTable("CHECKKIM")
        checktabnew.Columns.Add("科目")
        checktabnew.Columns.Add("满分")
        Dim KK = 1
        For row = 0 To Me.DataGridView2.Rows.Count - 1
            Dim rownew As DataRow = checktabnew.Rows.Add
            If IsDBNull(Me.DataGridView2.Rows(row).Cells(1).Value) Then
                rownew("科目") = ""
            Else
                rownew("科目") = Trim(Me.DataGridView2.Rows(row).Cells(1).Value)
            End If
            If IsDBNull(Me.DataGridView2.Rows(row).Cells(2).Value) Then
                rownew("满分") = "100"
            Else
                rownew("满分") = Trim(Me.DataGridView2.Rows(row).Cells(2).Value)
            End If
        Next
        ' Because every grid row is taken, this fails only when DataGridView2 has no rows.
        If checktabnew.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
            Exit Sub
        End If
        Me.ProgressBar1.Visible = True
        Me.ProgressBar1.Value = 50

        Me.DataGridView1.DataSource = Nothing
        Me.DataGridView1.DataSource = allsdt1(publdatatab, checktabnew)
        Label9.Text = NEJBOX.Text & "一分三率统计表"
        Label11.Text = "备注：综合分=平均分/校平均分*" & Trim(pF1.Text) & " + 合格率/校合格率*" & Trim(pF2.Text) & " + 优秀率/校优秀率*" & Trim(pF3.Text) & " + 校学困率/学困率*" & Trim(pF4.Text)
        Me.ProgressBar1.Value = 100
        Me.ProgressBar1.Visible = False
        Button3.Enabled = True

    End Sub

    ''' <summary>
    ''' Builds the ticked-subject table by the same rules as Button10 and requires at least one
    ''' subject, then hides this form and shows SCRFR2.
    ''' </summary>
    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs)
        Dim checktabnew = New DataTable("CHECKKIM")
        checktabnew.Columns.Add("科目")
        checktabnew.Columns.Add("满分")
        Dim KK = 1
        For row = 0 To Me.DataGridView2.Rows.Count - 1
            If Me.DataGridView2.Rows(row).Cells(0).Value = True Then
                Dim rownew As DataRow = checktabnew.Rows.Add
                If IsDBNull(Me.DataGridView2.Rows(row).Cells(1).Value) Then
                    rownew("科目") = ""
                Else
                    rownew("科目") = Trim(Me.DataGridView2.Rows(row).Cells(1).Value)
                End If
                If IsDBNull(Me.DataGridView2.Rows(row).Cells(2).Value) Then
                    rownew("满分") = "100"
                Else
                    rownew("满分") = Trim(Me.DataGridView2.Rows(row).Cells(2).Value)
                End If
            End If
        Next
        If checktabnew.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
            Exit Sub
        End If
        Me.Hide()
        SCRFR2.Show()
    End Sub

    ''' <summary>
    ''' Weights outside 1 to 100 are reset to a default, and the defaults 30, 30, 20, 20 for pF1–pF4
    ''' add up to 100. Setting Text raises TextChanged again, but the default is in range, so it
    ''' stops there.
    ''' </summary>
    Private Sub pF1_TextChanged(sender As Object, e As System.EventArgs) Handles pF1.TextChanged
        If Val(pF1.Text) > 100 Or Val(Me.pF1.Text) < 1 Then
            MsgBox("格式不对，应为大于1小于100")
            Me.pF1.Text = 30
        End If
    End Sub

    Private Sub pF2_TextChanged(sender As Object, e As System.EventArgs) Handles pF2.TextChanged
        If Val(pF2.Text) > 100 Or Val(Me.pF2.Text) < 1 Then
            MsgBox("格式不对，应为大于1小于100")
            Me.pF2.Text = 30
        End If
    End Sub

    Private Sub pF3_TextChanged(sender As Object, e As System.EventArgs) Handles pF3.TextChanged
        If Val(pF3.Text) > 100 Or Val(Me.pF3.Text) < 1 Then
            MsgBox("格式不对，应为大于1小于100")
            Me.pF3.Text = 20
        End If
    End Sub

    Private Sub pF4_TextChanged(sender As Object, e As System.EventArgs) Handles pF4.TextChanged
        If Val(pF4.Text) > 100 Or Val(Me.pF4.Text) < 1 Then
            MsgBox("格式不对，应为大于1小于100")
            Me.pF4.Text = 20
        End If
        ' Only pF4 checks that the four weights total 100, and it only warns, leaving the values
        ' as they are.
        Dim all As Integer = Val(pF1.Text) + Val(pF2.Text) + Val(pF3.Text) + Val(pF4.Text)
        If all <> 100 Then
            MsgBox("四项参数之和不等于100")
        End If
    End Sub

    ''' <summary>
    ''' Ratios must lie within 0 to 1. The defaults are 0.85 excellent, 0.75 good, 0.6 pass and 0.3
    ''' struggling, matching how MFB1–MFB4 are used. Resetting Text raises the event again with an
    ''' in-range value.
    ''' </summary>
    Private Sub MF1_TextChanged(sender As Object, e As System.EventArgs) Handles MF1.TextChanged
        If Val(MF1.Text) > 1 Or Val(Me.MF1.Text) < 0 Then
            MsgBox("格式不对，应为大于0小于1")
            Me.MF1.Text = 0.85
        End If
    End Sub

    Private Sub MF2_TextChanged(sender As Object, e As System.EventArgs) Handles MF2.TextChanged
        If Val(MF2.Text) > 1 Or Val(Me.MF2.Text) < 0 Then
            MsgBox("格式不对，应为大于0小于1")
            Me.MF2.Text = 0.75
        End If
    End Sub

    Private Sub MF3_TextChanged(sender As Object, e As System.EventArgs) Handles MF3.TextChanged
        If Val(MF3.Text) > 1 Or Val(Me.MF3.Text) < 0 Then
            MsgBox("格式不对，应为大于0小于1")
            Me.MF3.Text = 0.6
        End If
    End Sub

    Private Sub MF4_TextChanged(sender As Object, e As System.EventArgs) Handles MF4.TextChanged
        If Val(MF4.Text) > 1 Or Val(Me.MF4.Text) < 0 Then
            MsgBox("格式不对，应为大于0小于1")
            Me.MF4.Text = 0.3
        End If
    End Sub

    Private Sub YSPFB_TextChanged(sender As Object, e As System.EventArgs) Handles YSPFB.TextChanged
        ' The share of sat scores whose top and bottom averages are shown (newcoun, connecttodata).
        If Val(YSPFB.Text) > 100 Or Val(Me.YSPFB.Text) < 1 Then
            MsgBox("格式不对，应为大于1小于100")
            Me.YSPFB.Text = 20
        End If
    End Sub

    Private Sub DJFB5_TextChanged(sender As Object, e As System.EventArgs) Handles DJFB5.TextChanged
        ' DJFB5 closes the five grade shares, which must add up to 100 (Button9, checkgoexcel).
        Dim all As Integer = Val(DJFB1.Text) + Val(DJFB2.Text) + Val(DJFB3.Text) + Val(DJFB4.Text) + Val(DJFB5.Text)
        ' A wrong total only brings up a warning, and the five shares keep their values.
        If all <> 100 Then
            MsgBox("等级参数不等于100")
        End If
    End Sub


End Class

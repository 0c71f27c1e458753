' Turns the loaded score table publdatatab into per-class statistics shown in DataGridView1, and
' keeps the weight and threshold boxes within range. Each report button copies the MF boxes into
' the shared fractions MFB1 to MFB4 and builds a subject list of name and full mark from
' DataGridView2. Button10 passes that list through allpbjdatatab and connecttodata, while Button11
' hands it to allsdt1. allsdt1 measures each subject first for the whole grade and then for each
' class in OBJPB, and scores every class against the grade with the pF weights. Because allsdt1
' reads MFB1 to MFB4 and the pF boxes directly, the fractions must be copied before it is called.
Partial Public Class EXCELQSSCRFR
    Inherits System.Windows.Forms.Form

    '************成绩统计表按班级****************
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' MFB1 to MFB4 are shared with allsdt1 and with the note built below, so they are
        ' refreshed from the boxes before anything else runs.
        MFB1 = Val(MF1.Text)
        MFB2 = Val(MF2.Text)
        MFB3 = Val(MF3.Text)
        MFB4 = Val(MF4.Text)


        If publdatatab.Rows.Count = 0 Then
            MsgBox("请打开EXCEL原成绩数据")
            Exit Sub
        End If

        ' Subject list handed to the statistics code: one row per ticked row of DataGridView2,
        ' where cell 0 is the tick, cell 1 the subject name and cell 2 the full mark as text.
        Dim CHECKDT As New DataTable("CHECKKIM")
        CHECKDT.Columns.Add("科目")
        CHECKDT.Columns.Add("满分")
        Dim MYINDEX As Integer = 1
        For ng As Integer = 0 To DataGridView2.Rows.Count - 1
            If DataGridView2.Rows(ng).Cells(0).Value = True Then
                Dim dddrd As DataRow = CHECKDT.Rows.Add
                ' A DBNull subject name becomes an empty string instead of being skipped, so the
                ' row still reaches the statistics.
                If IsDBNull(DataGridView2.Rows(ng).Cells(1).Value) Then
                    dddrd("科目") = ""
                Else
                    dddrd("科目") = Trim(DataGridView2.Rows(ng).Cells(1).Value)
                End If
                ' A missing full mark falls back to 100, so the thresholds later become fractions
                ' of 100.
                If IsDBNull(DataGridView2.Rows(ng).Cells(2).Value) Then
                    dddrd("满分") = "100"
                Else
                    dddrd("满分") = Trim(DataGridView2.Rows(ng).Cells(2).Value)
                End If
            End If
        Next
        
        ' Empty only when no row of DataGridView2 is ticked.
        If CHECKDT.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
        Else
            ProgressBar1.Visible = True
            ProgressBar1.Value = 50
            ' The whole-grade pass through connecttodata1 runs ahead of the selected class in
            ' OBJPB, and only the second result is bound to the grid.
            Dim my_dataset As DataTable = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), "全级", CHECKDT)
            connecttodata1(my_dataset, CHECKDT)
            DataGridView1.DataSource = Nothing
            my_dataset = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), Trim(OBJPB.Text), CHECKDT)
            DataGridView1.DataSource = connecttodata(my_dataset, CHECKDT)
            Label9.Text = NEJBOX.Text + OBJPB.Text + "成绩统计表"

            Button3.Enabled = True
            ' The note repeats the composite formula that allsdt1 applies; Str puts a leading
            ' space before each non-negative fraction.
            Label11.Text = "备注：1.优秀:满分X" + Str(MFB1) + "分 良好:满分X" + Str(MFB2) + "分 合格:满分X" + Str(MFB3) + "分 学困:满分X" + Str(MFB4) + "分以下 " + vbCr + "2.综合分=平均分/校平均分*" + Trim(pF1.Text) + " + 合格率/校合格率*" + Trim(pF2.Text) + " + 优秀率/校优秀率*" + Trim(pF3.Text) + " + 校学困率/学困率*" + Trim(pF4.Text)
            ProgressBar1.Value = 100
            ProgressBar1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Returns one row per subject and class that has sitters, holding counts, rates, a composite
    ''' score and the teacher, with every column stored as text. The whole-grade figures for a
    ''' subject serve as the denominators of each class's composite.
    ''' </summary>
    Function allsdt1(ALLmy_dataset As DataTable, KIMDATA As DataTable) As DataTable
        Dim tabb As New DataTable("MYNEW_QS")
        tabb.Columns.Add("班级", Type.GetType("System.String")).Caption = "班级"
        tabb.Columns.Add("科目", Type.GetType("System.String")).Caption = "科目"
        tabb.Columns.Add("应考", Type.GetType("System.String")).Caption = "应考"
        tabb.Columns.Add("实考", Type.GetType("System.String")).Caption = "实考"
        tabb.Columns.Add("平均分", Type.GetType("System.String")).Caption = "平均分"
        tabb.Columns.Add("合格", Type.GetType("System.String")).Caption = "合格"
        tabb.Columns.Add("合格率", Type.GetType("System.String")).Caption = "合格率"
        tabb.Columns.Add("优秀", Type.GetType("System.String")).Caption = "优秀"
        tabb.Columns.Add("优秀率", Type.GetType("System.String")).Caption = "优秀率"
        tabb.Columns.Add("学困", Type.GetType("System.String")).Caption = "学困"
        tabb.Columns.Add("学困率", Type.GetType("System.String")).Caption = "学困率"
        tabb.Columns.Add("四项综合分", Type.GetType("System.String")).Caption = "四项综合分"
        tabb.Columns.Add("任课教师", Type.GetType("System.String")).Caption = "任课教师"

        ' Grade-level denominators for the composite; they start at 1 and are set back to 1
        ' whenever a grade figure comes out as 0, so no division below is by zero. If nobody in
        ' the grade sat a subject, the value from the previous subject stays.
        Dim quanxx As Double = 1     '全校平均分
        Dim HGLXX As Double = 1     '全校合格率
        Dim YXLXX As Double = 1     '全校优秀率
        Dim XTLXX As Double = 1     '全校学困率
        Dim GDNJ As String = Trim(NEJBOX.Text)
        ' Whole-grade rows, fetched once and reused for every subject and every class item.
        Dim mys_dataset As DataTable = allpbjdatatab(ALLmy_dataset, Trim(NEJBOX.Text), "全级", KIMDATA)
        Dim PJFDONG As Single
        For stc As Integer = 0 To KIMDATA.Rows.Count - 1

            Dim curkim As String = Trim(KIMDATA.Rows(stc)("科目"))

            ' Thresholds are full mark times a fraction, rounded to whole numbers as in 单科统计. For
            ' example, a full mark of 150 with MFB3 = 0.6 gives a pass line of 90, and MFB1 = 0.85
            ' gives an excellence line of 128.
            Dim HGFXX As Integer = KIMDATA.Rows(stc)("满分") * MFB3
            Dim YXFXX As Integer = KIMDATA.Rows(stc)("满分") * MFB1
            ' Scores strictly below this line count as struggling: a full mark of 100 with MFB4 =
            ' 0.3 gives 30, so 29.5 counts and 30 does not.
            Dim XTFXX As Integer = KIMDATA.Rows(stc)("满分") * MFB4

            '一、求年级的的平均分，合格，优秀，学困数
            For n As Integer = 0 To OBJPB.Items.Count - 1

                ' An empty grade table ends the class loop at once, so that subject gets no rows
                ' at all.
                If mys_dataset.Rows.Count = 0 Then Exit For
                Dim ZS%, YXZS%
                ' The grade figures are recomputed for each class item, but they depend only on
                ' mys_dataset and curkim, so every pass yields the same values.
                PJFDONG = 0.0
                YXZS = 0
                '1.求实考人数
                For m As Integer = 0 To mys_dataset.Rows.Count - 1
                    ' DBNull, blank, 缺考 and 缺 entries are skipped in every tally, counting neither
                    ' as sitters nor toward any total.
                    If IsDBNull(mys_dataset.Rows(m)(curkim)) = True Then Continue For
                    '不是空格的才可以参加**************
                    If Trim(mys_dataset.Rows(m)(curkim)) = "" Or Trim(mys_dataset.Rows(m)(curkim)) = "缺考" Or Trim(mys_dataset.Rows(m)(curkim)) = "缺" Then Continue For
                    ' Val reads leading digits and gives 0 for text without them, so any other
                    ' entry counts as a sitter scoring 0. Negative values stay out of both the sum
                    ' and the sitter count.
                    If Val(mys_dataset.Rows(m)(curkim).ToString) >= 0 Then
                        PJFDONG += Val(mys_dataset.Rows(m)(curkim).ToString)
                        YXZS += 1
                    End If
                Next
                '求年级平均分
                If YXZS <> 0 Then quanxx = Math.Round(PJFDONG / YXZS, 2)
                ' The grade average divides the class average in the composite, so a 0 is replaced
                ' by 1.
                If quanxx = 0 Then quanxx = 1
                '3.求年级合格数
                ZS = 0
                For m As Integer = 0 To mys_dataset.Rows.Count - 1
                    If IsDBNull(mys_dataset.Rows(m)(curkim)) = True Then Continue For
                    '不是空格的才可以参加**************
                    If Trim(mys_dataset.Rows(m)(curkim)) = "" Or Trim(mys_dataset.Rows(m)(curkim)) = "缺考" Or Trim(mys_dataset.Rows(m)(curkim)) = "缺" Then Continue For
                    ' A pass means at or above HGFXX, so 90 passes on a pass line of 90.
                    If Val(mys_dataset.Rows(m)(curkim).ToString) >= HGFXX Then ZS += 1
                Next
                ' Rates are percentages rounded to one decimal; for example, 47 passes out of 52
                ' sitters gives 90.4.
                If YXZS <> 0 Then HGLXX = Math.Round(ZS / YXZS * 100, 1)
                If HGLXX = 0 Then HGLXX = 1

                '4.求年级优秀数
                ZS = 0
                For m As Integer = 0 To mys_dataset.Rows.Count - 1
                    If IsDBNull(mys_dataset.Rows(m)(curkim)) = True Then Continue For
                    '不是空格的才可以参加**************
                    If Trim(mys_dataset.Rows(m)(curkim)) = "" Or Trim(mys_dataset.Rows(m)(curkim)) = "缺考" Or Trim(mys_dataset.Rows(m)(curkim)) = "缺" Then Continue For
                    If Val(mys_dataset.Rows(m)(curkim).ToString) >= YXFXX Then ZS += 1
                Next
                If YXZS <> 0 Then YXLXX = Math.Round(ZS / YXZS * 100, 1)
                If YXLXX = 0 Then YXLXX = 1

                '5.求学困数
                ZS = 0
                For m As Integer = 0 To mys_dataset.Rows.Count - 1
                    If IsDBNull(mys_dataset.Rows(m)(curkim)) = True Then Continue For
                    '不是空格的才可以参加**************
                    If Trim(mys_dataset.Rows(m)(curkim)) = "" Or Trim(mys_dataset.Rows(m)(curkim)) = "缺考" Or Trim(mys_dataset.Rows(m)(curkim)) = "缺" Then Continue For
                    ' Struggling needs a score below XTFXX that is not negative, matching the
                    ' sitter rule above.
                    If Val(mys_dataset.Rows(m)(curkim).ToString) < XTFXX And Val(mys_dataset.Rows(m)(curkim).ToString) >= 0 Then ZS += 1
                Next
                If YXZS <> 0 Then XTLXX = Math.Round(ZS / YXZS * 100, 1)
                ' A zero grade struggling rate also becomes 1, so the last composite term never
                ' drops to zero from the grade side.
                If XTLXX = 0 Then XTLXX = 1

                '一、求班级的平均分，合格，优秀，学困数
                Dim PJF As Double = 0.0
                Dim HGL As Double = 0.0
                Dim YXL As Double = 0.0
                Dim XTL As Double = 0.0
                Dim SHIK As Integer = 0
                Dim bbdtr As DataTable = New DataTable
                ' The 全级 item fetches the whole grade again, so the grade gets its own row,
                ' labelled with the grade name followed by 全级.
                If Trim(OBJPB.Items(n).ToString) = "全级" Then
                    bbdtr = allpbjdatatab(ALLmy_dataset, Trim(NEJBOX.Text), "全级", KIMDATA)
                Else
                    bbdtr = allpbjdatatab(ALLmy_dataset, Trim(NEJBOX.Text), Trim(OBJPB.Items(n).ToString), KIMDATA)
                End If
                ' A class with no rows adds nothing.
                If bbdtr.Rows.Count > 0 Then

                    '1.求实考人数
                    PJFDONG = 0.0
                    For m As Integer = 0 To bbdtr.Rows.Count - 1
                        If IsDBNull(bbdtr.Rows(m)(curkim)) = True Then Continue For
                        '不是空格的才可以参加**************
                        If Trim(bbdtr.Rows(m)(curkim)) = "" Or Trim(bbdtr.Rows(m)(curkim)) = "缺考" Or Trim(bbdtr.Rows(m)(curkim)) = "缺" Then Continue For
                        If Val(bbdtr.Rows(m)(curkim).ToString) >= 0 Then
                            PJFDONG += Val(bbdtr.Rows(m)(curkim).ToString)
                            SHIK += 1
                        End If
                    Next
                    '求班级平均分
                    If SHIK <> 0 Then PJF = Math.Round(PJFDONG / SHIK, 2)
                    '添加新行
                    If PJF > 0 Then
                        ' Only a class whose average is above 0 gets a row, so a class with no
                        ' sitters, or where every sitter scored 0, is left out.
                        Dim newr As DataRow = tabb.NewRow

                        newr("班级") = GDNJ & Trim(OBJPB.Items(n).ToString)
                        newr("科目") = curkim
                        newr("平均分") = PJF
                        ' 应考 counts every row fetched for the class, including blank and absent
                        ' entries, while 实考 counts only sitters.
                        newr("应考") = Str(bbdtr.Rows.Count)
                        newr("实考") = Str(SHIK)

                        '3.求班合格数
                        ZS = 0
                        For m As Integer = 0 To bbdtr.Rows.Count - 1
                            If IsDBNull(bbdtr.Rows(m)(curkim)) = True Then Continue For
                            '不是空格的才可以参加**************
                            If Trim(bbdtr.Rows(m)(curkim)) = "" Or Trim(bbdtr.Rows(m)(curkim)) = "缺考" Or Trim(bbdtr.Rows(m)(curkim)) = "缺" Then Continue For
                            If Val(bbdtr.Rows(m)(curkim).ToString) >= HGFXX Then ZS += 1
                        Next
                        If SHIK <> 0 Then HGL = Math.Round(ZS / SHIK * 100, 1)
                        newr("合格") = Str(ZS)
                        ' Rates are stored as text with a percent sign, such as " 90.4%".
                        newr("合格率") = Str(HGL) + "%"

                        '4.求班优秀数
                        ZS = 0
                        For m As Integer = 0 To bbdtr.Rows.Count - 1
                            If IsDBNull(bbdtr.Rows(m)(curkim)) = True Then Continue For
                            '不是空格的才可以参加**************
                            If Trim(bbdtr.Rows(m)(curkim)) = "" Or Trim(bbdtr.Rows(m)(curkim)) = "缺考" Or Trim(bbdtr.Rows(m)(curkim)) = "缺" Then Continue For
                            If Val(bbdtr.Rows(m)(curkim).ToString) >= YXFXX Then ZS += 1
                        Next
                        If SHIK <> 0 Then YXL = Math.Round(ZS / SHIK * 100, 1)
                        newr("优秀") = Str(ZS)
                        newr("优秀率") = Str(YXL) + "%"

                        '5.求学困数
                        ZS = 0
                        For m As Integer = 0 To bbdtr.Rows.Count - 1
                            If IsDBNull(bbdtr.Rows(m)(curkim)) = True Then Continue For
                            '不是空格的才可以参加**************
                            If Trim(bbdtr.Rows(m)(curkim)) = "" Or Trim(bbdtr.Rows(m)(curkim)) = "缺考" Or Trim(bbdtr.Rows(m)(curkim)) = "缺" Then Continue For
                            If Val(bbdtr.Rows(m)(curkim).ToString) < XTFXX And Val(bbdtr.Rows(m)(curkim).ToString) >= 0 Then ZS += 1
                        Next
                        If SHIK <> 0 Then XTL = Math.Round(ZS / SHIK * 100, 1)
                        newr("学困") = Str(ZS)
                        newr("学困率") = Str(XTL) + "%"
                        ' The struggling rate text has already been written, so the row shows the
                        ' true 0%, and the 1 serves only as the divisor in the composite.
                        If XTL = 0 Then
                            XTL = 1
                            If XTLXX = 0 Then XTLXX = 1
                        End If
                        '计算综合分
                        If PJF = 0.0 Then
                            newr("四项综合分") = "0"
                        Else
                            ' Worked case: class average 80 against a grade average of 75 with pF1
                            ' 30 gives 32; a pass rate of 90 against 85 at 30 gives 31.76;
                            ' excellence of 40 against 35 at 20 gives 22.86; grade struggling 10
                            ' over class struggling 8 at 20 gives 25. The total rounds to 111.62.
                            ' The struggling term is inverted, so fewer struggling students raise
                            ' it, and a class equal to the grade on all four scores the weight
                            ' sum.
                            newr("四项综合分") = Str(Math.Round(PJF / quanxx * Val(Trim(pF1.Text)) + HGL / HGLXX * Val(Trim(pF2.Text)) + YXL / YXLXX * Val(Trim(pF3.Text)) + XTLXX / XTL * Val(Trim(pF4.Text)), 2))
                        End If
                        ' The row is added before the teacher is filled in; newr is the same
                        ' DataRow object, so the later assignment still shows in tabb.
                        tabb.Rows.Add(newr)

                        Dim a_xnd As String = Trim(XYDCOMM.Text)
                        Dim a_xq As String = Trim(xqcass.Text)
                        '添加任课教师
                        my_sql = "SELECT 姓名  FROM JCBW2   where 班别='" & Replace(Trim(NEJBOX.Text) & Trim(OBJPB.Items(n).ToString), "'", "''") & "' AND 科目='" & Replace(curkim, "'", "''") & "' AND  学年度='" & Replace(a_xnd, "'", "''") & "' AND 学期='" & Replace(a_xq, "'", "''") & "'"
                        newr("任课教师") = ""
                        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
                        ' Only the first match is used, and no match leaves the column empty.
                        If adonej.Rows.Count <> 0 Then newr("任课教师") = adonej.Rows(0)("姓名")

                    End If
                End If

            Next
        Next
        allsdt1 = tabb
    End Function

    ''' <summary>
    ''' Unlike Button10, this checks publdatatab before reading the fractions and takes every row of
    ''' DataGridView2 whether or not it is ticked.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        If publdatatab.Rows.Count = 0 Then
            MsgBox("请打开EXCEL原成绩数据")
            Exit Sub
        End If

        MFB1 = Val(MF1.Text)
        MFB2 = Val(MF2.Text)
        MFB3 = Val(MF3.Text)
        MFB4 = Val(MF4.Text)
        Dim CHECKDT As New DataTable("CHECKKIM")
        CHECKDT.Columns.Add("科目")
        CHECKDT.Columns.Add("满分")
        Dim MYINDEX As Integer = 1
        For ng As Integer = 0 To DataGridView2.Rows.Count - 1
            ' Every grid row becomes a subject, so CHECKDT is empty only when the grid has no
            ' rows.
            Dim dddrd As DataRow = CHECKDT.Rows.Add
            If IsDBNull(DataGridView2.Rows(ng).Cells(1).Value) Then
                dddrd("科目") = ""
            Else
                dddrd("科目") = Trim(DataGridView2.Rows(ng).Cells(1).Value)
            End If
            If IsDBNull(DataGridView2.Rows(ng).Cells(2).Value) Then
                dddrd("满分") = "100"
            Else
                dddrd("满分") = Trim(DataGridView2.Rows(ng).Cells(2).Value)
            End If
        Next

        If CHECKDT.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
        Else
            ProgressBar1.Visible = True
            ProgressBar1.Value = 50
            DataGridView1.DataSource = Nothing
            DataGridView1.DataSource = allsdt1(publdatatab, CHECKDT)
            Label9.Text = NEJBOX.Text + "一分三率统计表"
            Label11.Text = "备注：综合分=平均分/校平均分*" + Trim(pF1.Text) + " + 合格率/校合格率*" + Trim(pF2.Text) + " + 优秀率/校优秀率*" + Trim(pF3.Text) + " + 校学困率/学困率*" + Trim(pF4.Text)
            ProgressBar1.Value = 100
            ProgressBar1.Visible = False


            Button3.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Requires at least one ticked subject before hiding this form and showing SCRFR2; the subject
    ''' list is used only for that count.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs)
        Dim CHECKDT As New DataTable("CHECKKIM")
        CHECKDT.Columns.Add("科目")
        CHECKDT.Columns.Add("满分")
        Dim MYINDEX As Integer = 1
        For ng As Integer = 0 To DataGridView2.Rows.Count - 1
            If DataGridView2.Rows(ng).Cells(0).Value = True Then
                Dim dddrd As DataRow = CHECKDT.Rows.Add
                If IsDBNull(DataGridView2.Rows(ng).Cells(1).Value) Then
                    dddrd("科目") = ""
                Else
                    dddrd("科目") = Trim(DataGridView2.Rows(ng).Cells(1).Value)
                End If
                If IsDBNull(DataGridView2.Rows(ng).Cells(2).Value) Then
                    dddrd("满分") = "100"
                Else
                    dddrd("满分") = Trim(DataGridView2.Rows(ng).Cells(2).Value)
                End If
            End If
        Next

        If CHECKDT.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
        Else
            Me.Hide()
            SCRFR2.Show()
        End If
    End Sub


    ''' <summary>
    ''' Weights are percentages from 1 to 100. Val reads an empty or non-numeric box as 0, so
    ''' clearing the box shows the message and resets it to 30. Setting Text here raises TextChanged
    ''' again, but the new value is in range, so it stops there.
    ''' </summary>
    Private Sub pF1_TextChanged(sender As Object, e As EventArgs) Handles pF1.TextChanged
        If Val(pF1.Text) > 100 Or Val(pF1.Text) < 1 Then
            MsgBox("格式不对，应为大于1小于100")
            pF1.Text = 30
        End If
    End Sub


    ''' <summary>
    ''' Same range rule; the reset value is 30.
    ''' </summary>
    Private Sub pF2_TextChanged(sender As Object, e As EventArgs) Handles pF2.TextChanged
        If Val(pF2.Text) > 100 Or Val(pF2.Text) < 1 Then
            MsgBox("格式不对，应为大于1小于100")
            pF2.Text = 30
        End If
    End Sub

    ''' <summary>
    ''' The reset value is 20; together the four defaults of 30, 30, 20 and 20 total 100.
    ''' </summary>
    Private Sub pF3_TextChanged(sender As Object, e As EventArgs) Handles pF3.TextChanged
        If Val(pF3.Text) > 100 Or Val(pF3.Text) < 1 Then
            MsgBox("格式不对，应为大于1小于100")
            pF3.Text = 20
        End If
    End Sub

    Private Sub pF4_TextChanged(sender As Object, e As EventArgs) Handles pF4.TextChanged
        If Val(pF4.Text) > 100 Or Val(pF4.Text) < 1 Then
            MsgBox("格式不对，应为大于1小于100")
            pF4.Text = 20
        End If

        ' The sum is checked only when pF4 changes. The Double total is rounded on conversion to
        ' Integer, so 29.6 + 30 + 20 + 20 = 99.6 becomes 100 and passes.
        Dim zo_32 As Integer = Val(pF1.Text) + Val(pF2.Text) + Val(pF3.Text) + Val(pF4.Text)
        If zo_32 <> 100 Then MsgBox("四项参数之和不等于100")
    End Sub

    ''' <summary>
    ''' Fractions of the full mark from 0 to 1. MF1 feeds MFB1, which allsdt1 uses as the excellence
    ''' line; it resets to 0.85.
    ''' </summary>
    Private Sub MF1_TextChanged(sender As Object, e As EventArgs) Handles MF1.TextChanged
        If Val(MF1.Text) > 1 Or Val(MF1.Text) < 0 Then
            MsgBox("格式不对，应为大于0小于1")
            MF1.Text = 0.85
        End If
    End Sub

    ''' <summary>
    ''' MF2 feeds MFB2, which appears only in Button10's note as the 良好 line; it resets to 0.75.
    ''' </summary>
    Private Sub MF2_TextChanged(sender As Object, e As EventArgs) Handles MF2.TextChanged
        If Val(MF2.Text) > 1 Or Val(MF2.Text) < 0 Then
            MsgBox("格式不对，应为大于0小于1")
            MF2.Text = 0.75
        End If
    End Sub

    ''' <summary>
    ''' MF3 feeds MFB3, the pass line in allsdt1; it resets to 0.6.
    ''' </summary>
    Private Sub MF3_TextChanged(sender As Object, e As EventArgs) Handles MF3.TextChanged
        If Val(MF3.Text) > 1 Or Val(MF3.Text) < 0 Then
            MsgBox("格式不对，应为大于0小于1")
            MF3.Text = 0.6
        End If
    End Sub

    ''' <summary>
    ''' MF4 feeds MFB4, the struggling line in allsdt1; it resets to 0.3.
    ''' </summary>
    Private Sub MF4_TextChanged(sender As Object, e As EventArgs) Handles MF4.TextChanged
        If Val(MF4.Text) > 1 Or Val(MF4.Text) < 0 Then
            MsgBox("格式不对，应为大于0小于1")
            MF4.Text = 0.3
        End If
    End Sub

    Private Sub DJFB5_TextChanged(sender As Object, e As EventArgs) Handles DJFB5.TextChanged
        ' As with pF4, the five grade shares are summed only when the last one changes.
        Dim zo_32 As Integer = Val(DJFB1.Text) + Val(DJFB2.Text) + Val(DJFB3.Text) + Val(DJFB4.Text) + Val(DJFB5.Text)
        ' As with pF4, the Double total is rounded to Integer before it is compared with 100.
        If zo_32 <> 100 Then MsgBox("等级参数不等于100")
    End Sub

    Private Sub YSPFB_TextChanged(sender As Object, e As EventArgs) Handles YSPFB.TextChanged
        ' A percentage, as in the pF boxes; the default is 20.
        If Val(YSPFB.Text) > 100 Or Val(YSPFB.Text) < 1 Then
            MsgBox("格式不对，应为大于1小于100")
            ' Same rule as the pF boxes; setting Text raises TextChanged once more with an
            ' in-range value.
            YSPFB.Text = 20
        End If
    End Sub

End Class

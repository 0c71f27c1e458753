' Builds a ranked score statistics table for the selected subjects and works out per-subject
' averages and rate percentages. Button9_Click checks the band percentages and the subject choice,
' then gathers the chosen subjects with their full marks into a table. It passes that table, with
' publdatatab, through allpbjdatatab, my_conndata_qs and allmy_conndata_qs2, binds the result to
' DataGridView1 and sets the title and legend labels. connecttodata1 takes a score table and the
' same kind of subject table and fills the shared arrays BALL_PJF, BALL_ISL, BALL_HGL, BALL_ZXR
' and BALL_QSKZCOUN, one slot per subject in subject-table row order.
Imports System.Data.SqlServerCe
Partial Public Class QSSCRFR
    Inherits System.Windows.Forms.Form

    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        ' Nothing runs without loaded source scores, and each early exit leaves the grid and
        ' Button3 untouched.
        If publdatatab.Rows.Count = 0 Then MsgBox("请打开原成绩数据") : Exit Sub
        ' djfh1 to djfh4 are running totals of the band percentages. With DJFB1 to DJFB4 of 10,
        ' 20, 30 and 25 they become 10, 30, 60 and 85, so a DJFB5 of 15 reaches exactly 100 and
        ' passes, while 16 is rejected.
        djfh1 = Val(DJFB1.Text)
        djfh2 = djfh1 + Val(DJFB2.Text)
        djfh3 = djfh2 + Val(DJFB3.Text)
        djfh4 = djfh3 + Val(DJFB4.Text)
        If djfh4 + Val(DJFB5.Text) > 100 Then MsgBox("等级参数超过100") : Exit Sub

        Dim i As Integer
        Dim CHECKKIM As New DataTable("CHECKKIM")
        CHECKKIM.Columns.Add("科目")
        CHECKKIM.Columns.Add("满分")

        i = 0
        For i = 0 To DataGridView2.Rows.Count - 1
            ' Only ticked rows that have a subject name are taken. A blank full-mark cell falls
            ' back to 100, and both values are stored as trimmed text.
            If DataGridView2.Rows(i).Cells(0).Value = True Then
                If Not IsDBNull(DataGridView2.Rows(i).Cells(1).Value) Then
                    Dim CHECKrow = CHECKKIM.Rows.Add()
                    CHECKrow("科目") = Trim((DataGridView2.Rows(i).Cells(1).Value))
                    If IsDBNull(DataGridView2.Rows(i).Cells(2).Value) Then
                        CHECKrow("满分") = "100"
                    Else
                        CHECKrow("满分") = Trim((DataGridView2.Rows(i).Cells(2).Value))

                    End If
                End If
            End If
        Next
        If CHECKKIM.Rows.Count = 0 Then MsgBox("请选择统计成绩科目") : Exit Sub

        Dim oldkimnum As Integer
        Dim mydataset1 As DataTable
        DataGridView1.DataSource = Nothing
        ProgressBar1.Visible = True
        ProgressBar1.Value = 10


        mydataset1 = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), "全级", CHECKKIM)
        ' The total, average, grade-rank and class-rank columns are added before the row count is
        ' taken and before the table goes on to my_conndata_qs.
        mydataset1.Columns.Add("总分", GetType(Single)) : mydataset1.Columns.Add("均分", GetType(Single))
        mydataset1.Columns.Add("级名", GetType(Integer)) : mydataset1.Columns.Add("班名", GetType(Integer))

        ' The row count is saved before my_conndata_qs replaces mydataset1 and is then handed to
        ' allmy_conndata_qs2.
        oldkimnum = mydataset1.Rows.Count

        ProgressBar1.Value = 50
        DataGridView1.DataSource = Nothing
        ProgressBar1.Value = 70

        mydataset1 = my_conndata_qs(mydataset1, CHECKKIM, Trim(NEJBOX.Text), Trim(OBJPB.Text), False)

        DataGridView1.DataSource = allmy_conndata_qs2(mydataset1, CHECKKIM, oldkimnum, Trim(OBJPB.Text))

        mydataset1.Dispose()

        Label9.Text = NEJBOX.Text & OBJPB.Text & "成绩统计表"
        ' With CheckBox1 ticked, the legend explains A to E either by score lines (CheckBox2) or
        ' by the cumulative percentages above, where the E share is 100 minus djfh4.
        If CheckBox1.Checked Then

            If CheckBox2.Checked Then
                Label11.Text = "备注：(级名/班名) A 大(等于)优分；  B 大(等于)良分；  C 大合(等于)分；  D 大差(等于)分；  E 小于差分"
            Else
                Label11.Text = "备注：(级名/班名) A 前" & Str(djfh1) & "%   B 前" & Str(djfh2) & "%  C 前" & Str(djfh3) & "%  D 前" & Str(djfh4) & "%  E 后" & Str(100 - djfh4) & "%"
            End If
        Else
            Label11.Text = "备注:(级名/班名)"
        End If

        ProgressBar1.Value = 100
        ProgressBar1.Visible = False

        Button3.Enabled = True
    End Sub

    Public Sub connecttodata1(ByVal my_dataset As DataTable, ByVal KIMDATA As DataTable)


        ' Any runtime error, such as a subject column missing from my_dataset, continues at the
        ' next statement instead of stopping the method.
        On Error Resume Next
        Dim MFB1num(KIMDATA.Rows.Count - 1) As Integer, MFB2num(KIMDATA.Rows.Count - 1) As Integer, MFB3num(KIMDATA.Rows.Count - 1) As Integer, MFB4num(KIMDATA.Rows.Count - 1) As Integer
        ' ReDim without Preserve resizes and clears the shared arrays on every call, giving one
        ' slot per subject row.
        ReDim BALL_PJF(KIMDATA.Rows.Count - 1), BALL_HGL(KIMDATA.Rows.Count - 1), BALL_ISL(KIMDATA.Rows.Count - 1), BALL_ZXR(KIMDATA.Rows.Count - 1), BALL_QSKZCOUN(KIMDATA.Rows.Count - 1)
        Dim m As Integer
        Dim j As Integer

        Dim kim As String
        For m = 0 To KIMDATA.Rows.Count - 1
            ' Each threshold is the full mark times an MFB factor, stored as Integer so that
            ' fractions are rounded. For example, 150 with 0.6 gives 90, and 150 with 0.85 gives
            ' 127.5, which is stored as 128.
            MFB1num(m) = Val(KIMDATA.Rows(m).Item("满分")) * MFB1
        Next m


        For m = 0 To KIMDATA.Rows.Count - 1
            MFB2num(m) = Val(KIMDATA.Rows(m).Item("满分")) * MFB2
        Next m

        For m = 0 To KIMDATA.Rows.Count - 1
            MFB3num(m) = Val(KIMDATA.Rows(m).Item("满分")) * MFB3
        Next m

        For m = 0 To KIMDATA.Rows.Count - 1
            MFB4num(m) = Val(KIMDATA.Rows(m).Item("满分")) * MFB4
        Next m


        Dim kim1(KIMDATA.Rows.Count - 1) As String
        For i = 0 To KIMDATA.Rows.Count - 1

            kim = KIMDATA.Rows(i).Item("科目")
            kim1(i) = kim

        Next i

        For k = 0 To KIMDATA.Rows.Count - 1

            For j = 0 To my_dataset.Rows.Count - 1

                ' A score is counted only if it is not null, not blank, not marked 缺考 or 缺, and
                ' not below zero. The later loops repeat this filter.
                If IsDBNull(my_dataset.Rows(j).Item(kim1(k))) Then
                ElseIf Trim(my_dataset.Rows(j).Item(kim1(k))) = "" Or Trim(my_dataset.Rows(j).Item(kim1(k))) = "缺考" Or Trim(my_dataset.Rows(j).Item(kim1(k))) = "缺" Then
                ElseIf my_dataset.Rows(j).Item(kim1(k)) >= 0 Then
                    BALL_QSKZCOUN(k) = BALL_QSKZCOUN(k) + 1

                End If
            Next j

            ' A subject with no valid scores gets a count of 1 so that the later divisions cannot
            ' divide by zero, and its average and rates then come out as 0.
            If BALL_QSKZCOUN(k) = 0 Then BALL_QSKZCOUN(k) = 1

        Next k
        ' Only the second row of mfz2 holds the per-subject sums, and Val reads each cell's text.
        Dim mfz2(1, KIMDATA.Rows.Count - 1) As Single
        For k = 0 To KIMDATA.Rows.Count - 1
            For j = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(j).Item(kim1(k))) Then
                ElseIf Trim(my_dataset.Rows(j).Item(kim1(k))) = "" Or Trim(my_dataset.Rows(j).Item(kim1(k))) = "缺考" Or Trim(my_dataset.Rows(j).Item(kim1(k))) = "缺" Then
                ElseIf my_dataset.Rows(j).Item(kim1(k)) >= 0 Then
                    mfz2(1, k) = mfz2(1, k) + Val(my_dataset.Rows(j).Item(kim1(k)).ToString)
                End If
            Next j

        Next k


        For k = 0 To KIMDATA.Rows.Count - 1

            If my_dataset.Rows.Count <> 0 Then
                If BALL_QSKZCOUN(k) <> 0 Then
                    ' The average is the sum divided by the counted scores, rounded to two
                    ' decimals, so 3,410 over 40 gives 85.25.
                    BALL_PJF(k) = Math.Round((mfz2(1, k) / BALL_QSKZCOUN(k)), 2)
                End If

            End If
        Next k


        '''''''优秀率
        Dim A1 As Integer
        For k = 0 To KIMDATA.Rows.Count - 1
            ' The excellence rate counts scores at or above the MFB1 line as a percent of counted
            ' scores, rounded to one decimal, so 12 of 40 gives 30.0.
            A1 = 0
            For j = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(j).Item(kim1(k))) Then
                ElseIf Trim(my_dataset.Rows(j).Item(kim1(k))) = "" Or Trim(my_dataset.Rows(j).Item(kim1(k))) = "缺考" Or Trim(my_dataset.Rows(j).Item(kim1(k))) = "缺" Then
                ElseIf Val(my_dataset.Rows(j).Item(kim1(k)).ToString) >= MFB1num(k) Then
                    A1 = A1 + 1
                End If
            Next j
            If my_dataset.Rows.Count <> 0 Then
                If BALL_QSKZCOUN(k) <> 0 Then
                    BALL_ISL(k) = Math.Round(A1 / BALL_QSKZCOUN(k) * 100, 1)
                End If
            End If

        Next k
        '''''合格率
        For k = 0 To KIMDATA.Rows.Count - 1
            ' The pass rate uses the MFB3 line and counts scores at or above it.
            A1 = 0
            For j = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(j).Item(kim1(k))) Then
                ElseIf Trim(my_dataset.Rows(j).Item(kim1(k))) = "" Or Trim(my_dataset.Rows(j).Item(kim1(k))) = "缺考" Or Trim(my_dataset.Rows(j).Item(kim1(k))) = "缺" Then
                ElseIf Val(my_dataset.Rows(j).Item(kim1(k)).ToString) >= MFB3num(k) Then
                    A1 = A1 + 1
                End If
            Next j
            If my_dataset.Rows.Count <> 0 Then
                If BALL_QSKZCOUN(k) <> 0 Then
                    BALL_HGL(k) = Math.Round(A1 / BALL_QSKZCOUN(k) * 100, 1)
                End If
            End If
        Next k

        '''''''不及率
        For k = 0 To KIMDATA.Rows.Count - 1
            ' The failure rate counts scores from zero up to, but not including, the MFB4 line, so
            ' 8 of 40 gives 20.0.
            A1 = 0
            For j = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(j).Item(kim1(k))) Then
                ElseIf Trim(my_dataset.Rows(j).Item(kim1(k))) = "" Or Trim(my_dataset.Rows(j).Item(kim1(k))) = "缺考" Or Trim(my_dataset.Rows(j).Item(kim1(k))) = "缺" Then
                ElseIf Val(my_dataset.Rows(j).Item(kim1(k)).ToString) < MFB4num(k) And Val(my_dataset.Rows(j).Item(kim1(k)).ToString) >= 0 Then
                    A1 = A1 + 1
                End If
            Next j
            If my_dataset.Rows.Count <> 0 Then
                If BALL_QSKZCOUN(k) <> 0 Then
                    BALL_ZXR(k) = Math.Round(A1 / BALL_QSKZCOUN(k) * 100, 1)
                End If
            End If
        Next k

    End Sub



End Class

' Builds a grade-wide score statistics table for the subjects the user ticks, and works out
' per-subject averages and threshold rates. The click handler checks the loaded score table and
' the five grade-band percentages. It collects the ticked subjects and their full marks into a
' two-column table, adds total, average and rank columns to the table that allpbjdatatab returns,
' then passes it through my_conndata_qs and allmy_conndata_qs2 and binds the result to
' DataGridView1. connecttodata1 takes a score table and the same kind of subject table, and fills
' the shared BALL_ arrays, one slot per subject in subject-table order, with averages and with the
' share of sat papers above or below fractions of the full mark.
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.Util
Imports System.Data.SqlServerCe
Imports System.Drawing.Printing
Partial Public Class EXCELQSSCRFR
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Stops with a message and rebuilds nothing when no score data is loaded, the band percentages
    ''' add up to more than 100, or no subject is ticked.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If publdatatab.Rows.Count = 0 Then
            MsgBox("请打开EXCEL原成绩数据")
            Exit Sub
        End If
        ' djfh1 to djfh4 are cumulative band boundaries: DJFB1 to DJFB4 of 10, 20, 30 and 20 give
        ' 10, 30, 60 and 80. Val turns empty or non-numeric text into 0.
        djfh1 = Val(DJFB1.Text)
        djfh2 = djfh1 + Val(DJFB2.Text)
        djfh3 = djfh2 + Val(DJFB3.Text)
        djfh4 = djfh3 + Val(DJFB4.Text)
        ' The fifth band is only checked here, never stored; for example 80 + 25 = 105 rejects the
        ' run.
        If djfh4 + Val(DJFB5.Text) > 100 Then
            MsgBox("等级参数超过100")
            Exit Sub
        End If
        Dim i As Integer = 0
        Dim CHECKKIMDATA As New DataTable("CHECKKIM")
        CHECKKIMDATA.Columns.Add("科目")
        CHECKKIMDATA.Columns.Add("满分")

        ' Only ticked rows (column 0) that have a subject name in column 1 are taken. Column 2
        ' gives the full mark, or "100" when it is DBNull.
        For i = 0 To DataGridView2.Rows.Count - 1
            If DataGridView2.Rows(i).Cells(0).Value = True Then
                If Not IsDBNull(DataGridView2.Rows(i).Cells(1).Value) Then
                    Dim droww As DataRow = CHECKKIMDATA.Rows.Add()
                    droww.Item("科目") = Trim(DataGridView2.Rows(i).Cells(1).Value)
                    If IsDBNull(DataGridView2.Rows(i).Cells(2).Value) Then
                        droww.Item("满分") = "100"
                    Else
                        droww.Item("满分") = Trim(DataGridView2.Rows(i).Cells(2).Value)
                    End If
                End If

            End If
        Next
        If CHECKKIMDATA.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
            Exit Sub
        End If
        ' The grid is unbound first so it does not show stale data while the table is rebuilt.
        DataGridView1.DataSource = Nothing
        ProgressBar1.Visible = True
        ProgressBar1.Value = 10
        Dim My_dataset As DataTable = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), "全级", CHECKKIMDATA)
        ' These columns for total, average, grade rank and class rank are added empty here, for
        ' the later calls to fill.
        My_dataset.Columns.Add("总分", GetType(System.Single))
        My_dataset.Columns.Add("均分", GetType(System.Single))
        My_dataset.Columns.Add("级名", GetType(System.Int32))
        My_dataset.Columns.Add("班名", GetType(System.Int32))
        ' The row count is taken before my_conndata_qs replaces My_dataset, and allmy_conndata_qs2
        ' receives this earlier count.
        Dim KKIMRD As Integer = My_dataset.Rows.Count
        ProgressBar1.Value = 50
        DataGridView1.DataSource = Nothing
        ProgressBar1.Value = 70
        My_dataset = my_conndata_qs(My_dataset, CHECKKIMDATA, Trim(NEJBOX.Text), Trim(OBJPB.Text), False)
        DataGridView1.DataSource = allmy_conndata_qs2(My_dataset, CHECKKIMDATA, KKIMRD, Trim(OBJPB.Text))
        My_dataset.Dispose()

        Label9.Text = NEJBOX.Text & OBJPB.Text & "成绩统计表"

        ' With CheckBox2 ticked, the legend describes the bands by score levels; otherwise it uses
        ' the cumulative percentages, so 10, 30, 60 and 80 read as A 前 10% through E 后 20%. Str
        ' puts a leading space before each positive number.
        If CheckBox1.Checked = True Then
            If CheckBox2.Checked = True Then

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

    ''' <summary>
    ''' Returns nothing; results go into BALL_PJF, BALL_ISL, BALL_HGL, BALL_ZXR and BALL_QSKZCOUN,
    ''' indexed in the same order as the KIMDATA rows.
    ''' </summary>
    Sub connecttodata1(ByVal my_dataset As DataTable, ByVal KIMDATA As DataTable)
        ' Any failing statement is skipped and execution goes on with the next one, so a bad cell
        ' leaves that count or sum unchanged instead of stopping the routine.
        On Error Resume Next
        ' Each subject's threshold mark is its full mark times an MFB factor, stored as a whole
        ' number: a full mark of 100 and a factor of 0.6 give 60.
        Dim DJFS1(KIMDATA.Rows.Count - 1) As Integer

        Dim DJFS2(KIMDATA.Rows.Count - 1) As Integer
        Dim DJFS3(KIMDATA.Rows.Count - 1) As Integer
        Dim DJFS4(KIMDATA.Rows.Count - 1) As Integer

        ' ReDim without Preserve resets each array to zeros, and the counting below depends on
        ' that.
        ReDim BALL_PJF(KIMDATA.Rows.Count - 1)
        ReDim BALL_HGL(KIMDATA.Rows.Count - 1)
        ReDim BALL_ISL(KIMDATA.Rows.Count - 1)
        ReDim BALL_ZXR(KIMDATA.Rows.Count - 1)
        ReDim BALL_QSKZCOUN(KIMDATA.Rows.Count - 1)
        Dim i As Integer = 0
        Dim i2 As Integer = 0
        For i = 0 To KIMDATA.Rows.Count - 1
            DJFS1(i) = Val(KIMDATA.Rows(i).Item("满分")) * MFB1

        Next
        For i = 0 To KIMDATA.Rows.Count - 1
            DJFS2(i) = Val(KIMDATA.Rows(i).Item("满分")) * MFB2

        Next
        For i = 0 To KIMDATA.Rows.Count - 1
            DJFS3(i) = Val(KIMDATA.Rows(i).Item("满分")) * MFB3

        Next
        For i = 0 To KIMDATA.Rows.Count - 1
            DJFS4(i) = Val(KIMDATA.Rows(i).Item("满分")) * MFB4

        Next
        Dim KIM As String
        Dim KIMCS(KIMDATA.Rows.Count - 1) As String
        For i = 0 To KIMDATA.Rows.Count - 1
            KIM = KIMDATA.Rows(i).Item("科目")
            KIMCS(i) = KIM

        Next
        ' Counts the sat papers for each subject. DBNull, blank, 缺考 and 缺 cells are skipped, and
        ' only values of 0 or more are counted.
        For i = 0 To KIMDATA.Rows.Count - 1
            For i2 = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(i2).Item(KIMCS(i))) = True Then
                    Continue For
                End If

                If Trim(my_dataset.Rows(i2).Item(KIMCS(i))) = "" Or Trim(my_dataset.Rows(i2).Item(KIMCS(i))) = "缺考" Or Trim(my_dataset.Rows(i2).Item(KIMCS(i))) = "缺" Then Continue For
                If my_dataset.Rows(i2).Item(KIMCS(i)) >= 0 Then BALL_QSKZCOUN(i) = BALL_QSKZCOUN(i) + 1
            Next
            ' A subject with no sat papers gets a divisor of 1, so its average and rates come out
            ' as 0 instead of dividing by zero.
            If BALL_QSKZCOUN(i) = 0 Then BALL_QSKZCOUN(i) = 1
        Next
        Dim BALL(1, KIMDATA.Rows.Count - 1) As Single

        ' Adds up the same set of valid scores for each subject into BALL(1, i).
        For i = 0 To KIMDATA.Rows.Count - 1
            For i2 = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(i2).Item(KIMCS(i))) = True Then
                    Continue For
                End If
                If Trim(my_dataset.Rows(i2).Item(KIMCS(i))) = "" Or Trim(my_dataset.Rows(i2).Item(KIMCS(i))) = "缺考" Or Trim(my_dataset.Rows(i2).Item(KIMCS(i))) = "缺" Then Continue For
                If my_dataset.Rows(i2).Item(KIMCS(i)) >= 0 Then BALL(1, i) = BALL(1, i) + Val(my_dataset.Rows(i2).Item(KIMCS(i)).ToString())
            Next

        Next
        ' The average is rounded to two decimals: 80, 90, 缺考 and 75 give a count of 3, a sum of
        ' 245 and an average of 81.67.
        For i = 0 To KIMDATA.Rows.Count - 1
            If my_dataset.Rows.Count <> 0 Then
                If BALL_QSKZCOUN(i) <> 0 Then BALL_PJF(i) = Math.Round(BALL(1, i) / BALL_QSKZCOUN(i), 2)
            End If
        Next

        ' Share of sat papers at or above DJFS1, as a percentage to one decimal place: 2 out of 3
        ' gives 66.7.
        For i = 0 To KIMDATA.Rows.Count - 1
            Dim BALL0 As Integer = 0

            For i2 = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(i2).Item(KIMCS(i))) = True Then
                    Continue For
                End If

                If Trim(my_dataset.Rows(i2).Item(KIMCS(i))) = "" Or Trim(my_dataset.Rows(i2).Item(KIMCS(i))) = "缺考" Or Trim(my_dataset.Rows(i2).Item(KIMCS(i))) = "缺" Then Continue For
                If Val(my_dataset.Rows(i2).Item(KIMCS(i)).ToString()) >= DJFS1(i) Then BALL0 = BALL0 + 1
            Next
            If my_dataset.Rows.Count <> 0 Then
                If BALL_QSKZCOUN(i) <> 0 Then BALL_ISL(i) = Math.Round(BALL0 / BALL_QSKZCOUN(i) * 100, 1)
            End If
        Next

        ' The same rate, measured against the DJFS3 threshold and stored in BALL_HGL.
        For i = 0 To KIMDATA.Rows.Count - 1
            Dim BALL0 As Integer = 0

            For i2 = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(i2).Item(KIMCS(i))) = True Then
                    Continue For
                End If

                If Trim(my_dataset.Rows(i2).Item(KIMCS(i))) = "" Or Trim(my_dataset.Rows(i2).Item(KIMCS(i))) = "缺考" Or Trim(my_dataset.Rows(i2).Item(KIMCS(i))) = "缺" Then Continue For
                If Val(my_dataset.Rows(i2).Item(KIMCS(i)).ToString()) >= DJFS3(i) Then BALL0 = BALL0 + 1
            Next
            If my_dataset.Rows.Count <> 0 Then
                If BALL_QSKZCOUN(i) <> 0 Then BALL_HGL(i) = Math.Round(BALL0 / BALL_QSKZCOUN(i) * 100, 1)
            End If
        Next
        ' Counts scores from 0 up to, but not including, DJFS4: with DJFS4 = 40, scores of 35 and
        ' 0 count, and 40 does not.
        For i = 0 To KIMDATA.Rows.Count - 1
            Dim BALL0 As Integer = 0

            For i2 = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(i2).Item(KIMCS(i))) = True Then
                    Continue For
                End If

                If Trim(my_dataset.Rows(i2).Item(KIMCS(i))) = "" Or Trim(my_dataset.Rows(i2).Item(KIMCS(i))) = "缺考" Or Trim(my_dataset.Rows(i2).Item(KIMCS(i))) = "缺" Then Continue For
                If (Val(my_dataset.Rows(i2).Item(KIMCS(i)).ToString()) < DJFS4(i)) And (Val(my_dataset.Rows(i2).Item(KIMCS(i)).ToString()) >= 0) Then BALL0 = BALL0 + 1
            Next
            If my_dataset.Rows.Count <> 0 Then
                If BALL_QSKZCOUN(i) <> 0 Then BALL_ZXR(i) = Math.Round(BALL0 / BALL_QSKZCOUN(i) * 100, 1)
            End If
        Next
    End Sub
End Class

Imports System.IO
Imports System.Reflection
Imports NPOI.SS.UserModel

' Score analysis from the database (QSSCRFR), through the form's own buttons, on 初三 with two
' classes and three subjects (语文 out of 120): ties in totals and in subjects, and 张三 absent in 数学.
'   初三(1): 张一 90/80/70 = 240, 张二 90/70/80 = 240, 张三 60/—/50 = 110
'   初三(2): 李一 100/95/90 = 285, 李二 80/80/40 = 200, 李三 50/30/20 = 100
Public Class QsscrfrTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets its own freshly
    ''' created database and reopened form.
    ''' </summary>
    Private ReadOnly conn As String = TestDatabase.Fresh()
    Private ReadOnly form As QSSCRFR

    ''' <summary>
    ''' Builds 初三 with two classes, the 中段 exam type and the three subjects before any score row,
    ''' because each XSQS insert names the subject columns that the ALTER TABLE adds.
    ''' </summary>
    Public Sub New()
        INSERTTABLE("INSERT INTO NEJ (年级)VALUES ('初三')", conn)
        INSERTTABLE("INSERT INTO PBJ (班数)VALUES (2)", conn)
        INSERTTABLE("INSERT INTO KSRX (考试类型)VALUES ('中段')", conn)
        ' A subject as MY_KM adds it: its KM row and its XSQS column.
        For Each km In {"语文,120", "数学,100", "英语,100"}
            Dim s() As String = km.Split(","c)
            Assert.True(INSERTTABLE("INSERT INTO KM (科目,满分)VALUES ('" & s(0) & "'," & s(1) & " )", conn))
            Assert.True(ALTERTABLEBOOT("ALTER TABLE XSQS ADD " & s(0) & " float null ", conn))
        Next
        ' The literal NULL goes straight into the INSERT, so 张三 has no 数学 score, which is
        ' different from a score of 0; the tests below expect 缺考 and a 实考 one lower for it.
        For Each qs In {"张一,初三(1),90,80,70", "张二,初三(1),90,70,80", "张三,初三(1),60,NULL,50",
                        "李一,初三(2),100,95,90", "李二,初三(2),80,80,40", "李三,初三(2),50,30,20"}
            Dim s() As String = qs.Split(","c)
            ' 学年度, 学期 and 考试类型 match what Opened selects, so all six rows are loaded when the form
            ' opens.
            Assert.True(INSERTTABLE("INSERT INTO XSQS (姓名,班别,学年度,学期,考试类型,学生ID,语文,数学,英语)VALUES ('" & s(0) & "','" & s(1) &
                                    "','2024-2025','第一学期','中段',0," & s(2) & "," & s(3) & "," & s(4) & ")", conn))
        Next
        ' The settings file lives in the test folder and is deleted, and KIMSC1 is emptied, so
        ' opening the form finds no parameters in memory or on disk and writes the defaults that
        ' SettingsFileIsWrittenWhenMissingAndReadBack reads back.
        KMIMYLILENAME = Path.Combine(TestDatabase.Folder, "成绩分析参数.xml")
        File.Delete(KMIMYLILENAME)
        KIMSC1 = New DataSet
        ' Opened runs only after the inserts, because the button it clicks reads the scores from
        ' the database at that moment.
        form = Opened()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ' Shows a form and opens 初三 2024-2025 第一学期 中段 from the database (打开数据库).
    Private Function Opened() As QSSCRFR
        Dim f As New QSSCRFR
        ' Any message box raised while the form opens is answered and recorded in Dialogs.Shown,
        ' and the assert after this call requires that none appeared.
        Dialogs.Answering(Sub()
                              f.Show()
                              f.XYDCOMM.Text = "2024-2025" : f.xqcass.Text = "第一学期" : f.kscass.Text = "中段"
                              f.Button5.PerformClick()
                          End Sub)
        Assert.Empty(Dialogs.Shown)
        Return f
    End Function

    ''' <summary>
    ''' Cell 0 is set in every row, so subjects left out are unticked; each call replaces the whole
    ''' selection rather than adding to it. For example, Tick("数学") leaves only the 数学 row ticked.
    ''' </summary>
    Private Sub Tick(ByVal ParamArray subjects() As String)
        For Each row As DataGridViewRow In form.DataGridView2.Rows
            row.Cells(0).Value = subjects.Contains(row.Cells(1).Value.ToString)
        Next
    End Sub

    ''' <summary>
    ''' Every analysis button shows its result in DataGridView1, so this reads whatever the last
    ''' button produced.
    ''' </summary>
    Private Function Result() As DataTable
        Return CType(form.DataGridView1.DataSource, DataTable)
    End Function

    ' The cell of column col in the row whose column key holds value.
    Private Shared Function Cell(ByVal table As DataTable, ByVal key As String, ByVal value As String, ByVal col As String) As String
        ' The value is quoted into a DataTable.Select filter and the first match is taken; no
        ' match throws. Trim removes padding around the cell text, while a key such as "总  分" must
        ' still be given with its inner spaces.
        Return Trim(table.Select(key & "='" & value & "'")(0)(col).ToString)
    End Function

    <Fact>
    Public Sub SingleSubjectStatisticsCountAndRateEachClassAndTheGrade()
        ' Only 初三(1) 数学 has a teacher, so 任课教师 stays empty for 初三(2) and the whole grade.
        INSERTTABLE("INSERT INTO JCBW2 (学年度,学期,班别,姓名,科目)VALUES ('2024-2025','第一学期','初三(1)','王老师','数学')", conn)
        Tick("数学")
        Dialogs.Answering(Sub() form.Button2.PerformClick())
        Assert.Empty(Dialogs.Shown)
        Dim t As DataTable = Result()
        Assert.Equal({"项目", "初三(1)", "初三(2)", "初三全级"}, t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray)
        ' Traced for 数学. In 初三(1), 80 + 70 = 150 over 2 sat gives 75, with deviations of ±5 and a
        ' standard deviation of 5. In 初三(2), 95 + 80 + 30 = 205 over 3 gives 68.33 and a
        ' population standard deviation of 27.79. For the grade, 355 over 5 gives 71; the squared
        ' deviations sum to 2420, 2420 / 5 = 484, and the root is 22. Only 95 reaches 85, the
        ' excellence line.
        For Each expected In {"应考人数,3,3,6", "实考人数,2,3,5", "总  分,150,205,355", "平均分,75,68.33,71",
                              "及格人数,2,2,4", "及格率,100%,66.7%,80%", "优秀人数,0,1,1", "优秀率,0%,33.3%,20%", "学困人数,0,0,0", "标准差,5,27.79,22", "任课教师,王老师,,"}
            Dim s() As String = expected.Split(","c)
            Assert.Equal(s.Skip(1).ToArray, {Cell(t, "项目", s(0), "初三(1)"), Cell(t, "项目", s(0), "初三(2)"), Cell(t, "项目", s(0), "初三全级")})
        Next
    End Sub

    <Fact>
    Public Sub TotalRankingRanksTotalsInGradeAndClassAndEachSubjectByKimtoint()
        ' All three subjects are ticked so the total and 均分 cover 语文, 数学 and 英语; OBJPB limits the
        ' listed rows to 初三(1).
        Tick("语文", "数学", "英语")
        form.OBJPB.Text = "(1)"
        form.CheckBox3.Checked = True : form.CheckBox6.Checked = True
        Dialogs.Answering(Sub() form.Button9.PerformClick())
        Assert.Empty(Dialogs.Shown)
        Dim t As DataTable = Result()
        Assert.Equal({"张一", "张二", "张三"}, t.Rows.Cast(Of DataRow).Select(Function(r) r("姓名").ToString).ToArray)
        ' 姓名: 总分, 级名, 班名, then 语文, 数学, 英语 as score(grade rank/class rank).
        For Each expected In {"张一,240,2,1,90(2/1),80(2/1),70(3/2)", "张二,240,2,1,90(2/1),70(4/2),80(2/1)", "张三,110,5,3,60(5/3),缺考,50(4/3)"}
            Dim s() As String = expected.Split(","c)
            Assert.Equal(s.Skip(1).ToArray, {"总分", "级名", "班名", "语文", "数学", "英语"}.Select(Function(c) Cell(t, "姓名", s(0), c)).ToArray)
        Next
        ' 张三's 110 is divided by the two subjects sat, not by three, which gives 55.
        Assert.Equal("55", Cell(t, "姓名", "张三", "均分"))
    End Sub

    <Fact>
    Public Sub GradesFollowTheSharesOrTheScoreBands()
        Tick("语文", "数学", "英语")
        form.OBJPB.Text = "(2)"
        form.CheckBox6.Checked = True
        form.CheckBox1.Checked = True
        ' Ticking CheckBox1 ticks CheckBox3 as well.
        Assert.True(form.CheckBox3.Checked)
        ' Shares 15/30/30/20/5: among 6 in the grade ranks 1 A, 2-3 B, 4 C, 5-6 D; among 3 in the class 1 B, 2 C, 3 D.
        Dialogs.Answering(Sub() form.Button9.PerformClick())
        Dim t As DataTable = Result()
        ' Each subject cell reads as grade letter / class letter; 李一's 语文 100 is grade rank 1 (A)
        ' and class rank 1 of 3 (B).
        For Each expected In {"李一,A,B,A/B,A/B", "李二,C,C,C/C,B/C", "李三,D,D,D/D,D/D"}
            Dim s() As String = expected.Split(","c)
            Assert.Equal(s.Skip(1).ToArray, {"级名", "班名", "语文", "数学"}.Select(Function(c) Cell(t, "姓名", s(0), c)).ToArray)
        Next
        ' Score bands: 0.85/0.75/0.6/0.3 of each subject's full mark (语文 120) or of all three (320).
        form.CheckBox2.Checked = True
        Dialogs.Answering(Sub() form.Button9.PerformClick())
        t = Result()
        ' Under score bands, rank plays no part, so 级名 and 班名 get the same letter. 李一's total of
        ' 285 is at least 0.85 × 320 = 272, giving A. 李二's 200 lies between 0.6 × 320 = 192 and
        ' 240, giving C. 李一's 语文 100 is below 102 but at least 90, giving B.
        For Each expected In {"李一,A,A,B,A", "李二,C,C,C,B", "李三,D,D,D,D"}
            Dim s() As String = expected.Split(","c)
            Assert.Equal(s.Skip(1).ToArray, {"级名", "班名", "语文", "数学"}.Select(Function(c) Cell(t, "姓名", s(0), c)).ToArray)
        Next
        Assert.StartsWith("备注：(级名/班名) A 大(等于)优分", form.Label11.Text)
    End Sub

    <Fact>
    Public Sub GradeSummaryGivesEachClassAndTheGradePerSubject()
        ' No Tick before this click, and the summary still covers all three subjects: 3 class or
        ' grade groups × 3 subjects = 9 rows.
        Dialogs.Answering(Sub() form.Button11.PerformClick())
        Dim t As DataTable = Result()
        Assert.Equal(9, t.Rows.Count)
        Dim row = Function(bj As String, km As String) t.Select("班级='" & bj & "' AND 科目='" & km & "'")(0)
        Assert.Equal({"3", "2", "75", "2", "100%", "0", "0%"}, {"应考", "实考", "平均分", "合格", "合格率", "优秀", "学困率"}.Select(Function(c) Trim(row("初三(1)", "数学")(c).ToString)).ToArray)
        Assert.Equal({"5", "71", "80%", "1", "20%", "100"}, {"实考", "平均分", "合格率", "优秀", "优秀率", "四项综合分"}.Select(Function(c) Trim(row("初三全级", "数学")(c).ToString)).ToArray)
        ' 语文 is out of 120: pass 72, excellent 102.
        Assert.Equal({"76.67", "2", "0"}, {"平均分", "合格", "优秀"}.Select(Function(c) Trim(row("初三(2)", "语文")(c).ToString)).ToArray)
        ' 李三's 30 in 数学 is on the 学困 line (30 of 100), so not below it, as in 单科统计.
        Assert.Equal("0", Trim(row("初三(2)", "数学")("学困").ToString))
    End Sub

    ''' <summary>
    ''' The workbook is fully read from the stream before the Using block closes the file, so the
    ''' same path can be written again by the next export.
    ''' </summary>
    Private Shared Function Sheets(ByVal file As String) As IWorkbook
        Using stream As New FileStream(file, FileMode.Open, FileAccess.Read)
            Return WorkbookFactory.Create(stream)
        End Using
    End Function

    <Fact>
    Public Sub OneClickExportWritesTheWorkbookWithAndWithoutAllSubjects()
        Dim xls As String = Path.Combine(TestDatabase.Folder, "导出.xls")
        Dim xlsx As String = Path.Combine(TestDatabase.Folder, "全科导出.xlsx")
        ' Old files are deleted so that only this run's export can satisfy the sheet checks.
        File.Delete(xls) : File.Delete(xlsx)
        Tick("数学")
        ' With CheckBox4 cleared, only the ticked 数学 gets a subject sheet after the seven fixed
        ' sheets.
        form.CheckBox4.Checked = False
        ' Dialogs.Choosing supplies the path to the save dialog, and Cancel answers the "open in
        ' EXCEL" question, so no other program is started.
        Dialogs.Choosing(xls, Sub() form.Button4.PerformClick(), DialogResult.Cancel)
        Assert.Equal({"成功导出！是否用EXCEL打开"}, Dialogs.Shown)
        Dim book As IWorkbook = Sheets(xls)
        Assert.Equal({"一分三率统计表", "(1)成绩", "(2)成绩", "全级成绩", "(1)分析", "(2)分析", "全级分析", "数学"},
                     Enumerable.Range(0, book.NumberOfSheets).Select(Function(i) book.GetSheetName(i)).ToArray)
        Assert.Equal("初三数学科成绩分析表", book.GetSheet("数学").GetRow(0).GetCell(0).StringCellValue)

        ' 全科: 语文 and 数学 are the main subjects, 英语 the rest; every subject gets its sheet.
        Tick("语文", "数学")
        form.CheckBox4.Checked = True
        Dialogs.Choosing(xlsx, Sub() form.Button4.PerformClick(), DialogResult.Cancel)
        Assert.Equal({"成功导出！是否用EXCEL打开"}, Dialogs.Shown)
        book = Sheets(xlsx)
        Assert.Equal({"一分三率统计表", "(1)成绩", "(2)成绩", "全级成绩", "(1)分析", "(2)分析", "全级分析", "语文", "数学", "英语"},
                     Enumerable.Range(0, book.NumberOfSheets).Select(Function(i) book.GetSheetName(i)).ToArray)
        Dim all As ISheet = book.GetSheet("全级成绩")
        ' Row 0 holds the title, so the column headers are read from row 1.
        Dim header = all.GetRow(1).Cells.Select(Function(c) c.StringCellValue).ToArray
        Assert.Equal({"姓名", "班别", "语文", "数学", "主科总分", "主科均分", "主科级名", "主科班名", "英语", "总分", "均分", "级名", "班名"}, header)
        ' The first data row is the top total, 李一: 语文+数学 195, all three 285.
        Dim top = all.GetRow(2)
        ' Columns are found by header name, so the check does not depend on where 主科总分 and 总分 sit.
        Assert.Equal({"李一", "195", "285"}, {0, Array.IndexOf(header, "主科总分"), Array.IndexOf(header, "总分")}.Select(Function(i) Trim(top.GetCell(i).StringCellValue)).ToArray)
    End Sub

    <Fact>
    Public Sub ShareAndPercentageBoxesAreChecked()
        ' With DJFB5 at 10 the shares are 15 + 30 + 30 + 20 + 10 = 105, so the message appears as
        ' the value is typed, and Button9 then refuses to run; going back to 5 restores 100.
        Dialogs.Answering(Sub() form.DJFB5.Text = "10")
        Assert.Equal({"等级参数不等于100"}, Dialogs.Shown)
        Tick("语文")
        Dialogs.Answering(Sub() form.Button9.PerformClick())
        Assert.Equal({"等级参数超过100"}, Dialogs.Shown)
        Dialogs.Answering(Sub() form.DJFB5.Text = "5")
        Assert.Empty(Dialogs.Shown)

        Dialogs.Answering(Sub() form.YSPFB.Text = "150")
        ' An out-of-range value is refused and the box returns to its previous value, 20.
        Assert.Equal({"格式不对，应为大于1小于100"}, Dialogs.Shown)
        Assert.Equal("20", form.YSPFB.Text)
        Dialogs.Answering(Sub() form.YSPFB.Text = "25")
        Assert.Empty(Dialogs.Shown)

        ' Grades need the subject ranks (CheckBox3); the band choice shows only with grades.
        form.CheckBox1.Checked = True
        Assert.True(form.CheckBox3.Checked And form.CheckBox2.Visible)
        form.CheckBox2.Checked = True
        ' Choosing score bands disables the share boxes, since the shares are not used in that
        ' case.
        Assert.False(form.DJFB1.Enabled Or form.DJFB5.Enabled)
        form.CheckBox3.Checked = False
        ' Clearing the subject ranks also clears and hides the grade options that depend on them,
        ' and the share boxes are enabled again.
        Assert.False(form.CheckBox1.Checked Or form.CheckBox2.Checked Or form.CheckBox2.Visible)
        Assert.True(form.DJFB1.Enabled)
    End Sub

    <Fact>
    Public Sub SettingsFileIsWrittenWhenMissingAndReadBack()
        ' The file exists only because the constructor's form wrote it after the file was deleted.
        Dim written As New DataSet
        written.ReadXml(KMIMYLILENAME)
        Assert.Equal({"30", "0.85", "15", "5"}, {"apfso1", "bpfso1", "cpfso1", "cpfso5"}.Select(Function(c) written.Tables(0).Rows(0)(c).ToString).ToArray)
        Assert.Equal({"110", "10", "20"}, {"FSD1", "FSD11", "FSD12"}.Select(Function(c) written.Tables(1).Rows(0)(c).ToString).ToArray)

        form.pF1.Text = "40" : form.MF1.Text = "0.9" : form.sc1.Text = "120" : form.YSPFB.Text = "25"
        Dialogs.Answering(Sub() form.Button1.PerformClick())
        Assert.Equal({"成功保存成绩参数"}, Dialogs.Shown)
        ' As at the next start of the program: nothing in memory, the file is read.
        KIMSC1 = New DataSet
        Using again As QSSCRFR = Opened()
            ' sc11 was not changed and keeps its default of 20, while the four edited boxes return
            ' with their saved values.
            Assert.Equal({"40", "0.9", "120", "20", "25"}, {again.pF1.Text, again.MF1.Text, again.sc1.Text, again.sc11.Text, again.YSPFB.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ExcelMergeEmptiesItsGridBeforeShowingTheMerge()
        Dim merge As New SCRFR1
        merge.Show()
        Dim source As New DataTable
        source.Columns.Add("姓名") : source.Columns.Add("班别") : source.Columns.Add("数学")
        source.Rows.Add("张一", "初三(1)", "88") : source.Rows.Add("王五", "初三(2)", "66")
        Dim target As DataTable = CType(merge.DataGridView2.DataSource, DataTable)
        ' The target row has no 数学 value; the merge fills that blank from the matching source row,
        ' and 王五, who is not in the target, is added with only 数学.
        target.Rows.Add("张一", "初三(1)", "90", Nothing, "70")
        merge.DataGridView1.DataSource = source
        Dialogs.Answering(Sub() merge.Button3.PerformClick())
        Assert.Equal({"成功汇总"}, Dialogs.Shown)
        Dim merged As DataTable = CType(merge.DataGridView2.DataSource, DataTable)
        Assert.Equal({"张一,初三(1),90,88,70", "王五,初三(2),,66,"}, merged.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray)).ToArray)
        merge.Dispose()
    End Sub
End Class

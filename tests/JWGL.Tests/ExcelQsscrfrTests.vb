Imports System.IO
Imports System.Reflection
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

' EXCELQSSCRFR (Excel成绩分析) through its own buttons on a workbook made here: grade 初一,
' classes (1) and (2), subjects 语文/数学/英语 (满分 100), a 缺考 mark and tied scores. Every cell of the
' workbook is filled, so the reading does not meet btnImportexcel's blank-cell shift.
Public Class ExcelQsscrfrTests
    Implements IDisposable

    ''' <summary>
    ''' Columns are 姓名, 班别, 语文, 数学, 英语. There are three students per class, so each class expects 3
    ''' and the grade 6; 李二's text 缺考 sits among numbers.
    ''' </summary>
    Private Shared ReadOnly Students()() As Object = {
        New Object() {"张一", "初一(1)", 90, 80, 70},
        New Object() {"李二", "初一(1)", 90, 70, "缺考"},
        New Object() {"王三", "初一(1)", 60, 100, 80},
        New Object() {"赵四", "初一(2)", 85, 80, 95},
        New Object() {"钱五", "初一(2)", 40, 20, 30},
        New Object() {"孙六", "初一(2)", 75, 65, 60}}

    Private ReadOnly conn As String = TestDatabase.Fresh()
    Private ReadOnly folder As String = Path.Combine(TestDatabase.Folder, "excelqs")
    Private ReadOnly form As EXCELQSSCRFR

    Public Sub New()
        INSERTTABLE("INSERT INTO NEJ (年级) VALUES ('初一')", conn)
        INSERTTABLE("INSERT INTO PBJ (班数) VALUES (2)", conn)
        INSERTTABLE("INSERT INTO KM (科目,满分) VALUES ('语文',100)", conn)
        INSERTTABLE("INSERT INTO KM (科目,满分) VALUES ('数学',100)", conn)
        INSERTTABLE("INSERT INTO KM (科目,满分) VALUES ('英语',100)", conn)
        Directory.CreateDirectory(folder)
        ' The parameter file is a module-level path. Deleting it makes each new form start from
        ' its own defaults.
        KMIMYLILENAME = Path.Combine(folder, "成绩分析参数.xml")
        File.Delete(KMIMYLILENAME)
        ' KIMSC1 is module-level state, so it is reset before the form is built; otherwise one
        ' test's data set would leak into the next.
        KIMSC1 = New DataSet
        form = New EXCELQSSCRFR
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ' The first `columns` columns of 姓名, 班别, 语文, 数学, 英语 as an .xls workbook.
    Private Function MakeWorkbook(ByVal columns As Integer) As String
        Dim header() As String = {"姓名", "班别", "语文", "数学", "英语"}
        Dim wb As New HSSFWorkbook
        Dim sheet As ISheet = wb.CreateSheet("成绩")
        Dim row As IRow = sheet.CreateRow(0)
        ' The header stops at `columns`, so MakeWorkbook(4) leaves out 英语, which KM still lists.
        For c As Integer = 0 To columns - 1
            row.CreateCell(c).SetCellValue(header(c))
        Next
        For r As Integer = 0 To Students.Length - 1
            row = sheet.CreateRow(r + 1)
            For c As Integer = 0 To columns - 1
                ' Numbers are written as numeric cells and 缺考 as a text cell, so the reader meets
                ' both kinds of cell.
                If TypeOf Students(r)(c) Is String Then row.CreateCell(c).SetCellValue(CStr(Students(r)(c))) Else row.CreateCell(c).SetCellValue(CDbl(Students(r)(c)))
            Next
        Next
        ' The column count is part of the file name, so the 4- and 5-column books never overwrite
        ' each other.
        Dim file As String = Path.Combine(folder, "成绩" & columns & ".xls")
        Using stream As New FileStream(file, FileMode.Create)
            wb.Write(stream)
        End Using
        Return file
    End Function

    Private Sub Open()
        Dim file As String = MakeWorkbook(5)
        ' Button5 opens the file dialog, and Choosing types this path into it.
        Dialogs.Choosing(file, Sub() form.Button5.PerformClick())
    End Sub

    Private Sub Tick(ByVal ParamArray subjects() As String)
        For Each row As DataGridViewRow In form.DataGridView2.Rows
            ' Column 1 holds the subject name and column 0 the tick box. Every row is set, so any
            ' subject not listed is unticked.
            row.Cells(0).Value = subjects.Contains(CStr(row.Cells(1).Value))
        Next
    End Sub

    Private Function Grid() As DataTable
        ' Each statistics button replaces DataGridView1's source, so this always reads the last
        ' result.
        Return CType(form.DataGridView1.DataSource, DataTable)
    End Function

    Private Function Cell(ByVal key As String, ByVal value As String, ByVal column As String) As String
        ' This takes the first row matching key='value' and throws when none matches.
        Return CStr(Grid().Select(key & "='" & value & "'")(0)(column))
    End Function

    <Fact>
    Public Sub OpeningTheWorkbookFillsTheGrid()
        Open()
        ' No message means all three KM subjects were found as columns.
        Assert.Empty(Dialogs.Shown)
        Assert.Equal(6, Grid().Rows.Count)
        Assert.Equal({"姓名", "班别", "语文", "数学", "英语"}, Grid().Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        Assert.Equal("缺考", Cell("姓名", "李二", "英语"))
        Assert.Equal("原成绩表", form.Label9.Text)
    End Sub

    <Fact>
    Public Sub AWorkbookWithoutASubjectColumnIsRefused()
        Dim file As String = MakeWorkbook(4)
        Dialogs.Choosing(file, Sub() form.Button5.PerformClick())
        Assert.Equal("Excel中第一行没有 英语  列,请增加此列", Dialogs.Shown(0))
        Assert.StartsWith("Excel文件中无", Dialogs.Shown(1))
        ' The refused book leaves no data source, so Button9 then refuses with its own message.
        Assert.Null(form.DataGridView1.DataSource)
        Dialogs.Answering(Sub() form.Button9.PerformClick())
        Assert.Equal({"请打开EXCEL原成绩数据"}, Dialogs.Shown)
    End Sub

    <Fact>
    Public Sub SingleSubjectStatisticsPerClassAndItsExport()
        Open()
        Tick("英语", "数学")
        Dialogs.Answering(Sub() form.Button2.PerformClick())
        ' Single-subject statistics need exactly one ticked subject; two are refused.
        Assert.Equal({"请选择 1 科统计成绩科目"}, Dialogs.Shown)
        Tick("英语")
        ' The JCBW2 row uses the form's own year and term texts, so it matches the 初一(1) 英语 lookup
        ' that fills 任课教师.
        INSERTTABLE("INSERT INTO JCBW2 (学年度,学期,班别,姓名,科目)VALUES ('" & Trim(form.XYDCOMM.Text) & "','" & Trim(form.xqcass.Text) & "','初一(1)','王老师','英语')", conn)
        form.Button2.PerformClick()
        Assert.Equal({"项目", "初一(1)", "初一(2)", "初一全级"}, Grid().Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        ' Worked numbers for 初一(1) 英语 (70, 缺考, 80): 应考 3, 实考 2, mean 75, deviation 5. For the
        ' grade, (70+80+95+30+60)/5 = 67. Values carry a leading space.
        Assert.Equal(" 3", Cell("项目", "应考人数", "初一(1)"))
        Assert.Equal(" 2", Cell("项目", "实考人数", "初一(1)"))
        Assert.Equal(" 75", Cell("项目", "平均分", "初一(1)"))
        Assert.Equal(" 67", Cell("项目", "平均分", "初一全级"))
        Assert.Equal(" 5", Cell("项目", "标准差", "初一(1)"))
        Assert.Equal("王老师", Cell("项目", "任课教师", "初一(1)"))
        Assert.Equal("初一英语科各班成绩统计表", form.Label9.Text)

        Dim book As String = Path.Combine(folder, "单项导出.xls")
        File.Delete(book)
        ' Cancel answers the "open with Excel?" question, so nothing is launched.
        Dialogs.Choosing(book, Sub() form.Button3.PerformClick(), DialogResult.Cancel)
        Assert.Equal({"成功导出！是否用EXCEL打开"}, Dialogs.Shown)
        Using stream As New FileStream(book, FileMode.Open, FileAccess.Read)
            Dim sheet As ISheet = New HSSFWorkbook(stream).GetSheetAt(0)
            Assert.Equal("初一英语科各班成绩统计表", sheet.SheetName)
            Assert.Equal("实考人数", sheet.GetRow(2).GetCell(0).StringCellValue)
            Assert.Equal(" 2", sheet.GetRow(2).GetCell(1).StringCellValue)
        End Using
    End Sub

    <Fact>
    Public Sub OneClassStatisticsAndGradeSummary()
        Open()
        Tick("英语")
        ' Index 0 is class (1).
        form.OBJPB.SelectedIndex = 0
        form.Button10.PerformClick()
        Assert.Equal("初一(1)成绩统计表", form.Label9.Text)
        ' 应考人数 is written here without the leading space the other rows carry.
        Assert.Equal("3", Cell("项目", "应考人数", "英语"))
        Assert.Equal(" 2", Cell("项目", "实考人数", "英语"))
        Assert.Equal(" 75", Cell("项目", "平均分", "英语"))

        form.Button11.PerformClick()
        Assert.Equal("初一一分三率统计表", form.Label9.Text)
        ' Nine rows come from 3 subjects × (class (1), class (2), 初一全级).
        Assert.Equal(9, Grid().Rows.Count)
        Dim english As DataRow = Grid().Select("班级='初一(1)' AND 科目='英语'")(0)
        Assert.Equal(" 3", english("应考"))
        Assert.Equal(" 2", english("实考"))
        Assert.Equal("75", english("平均分"))
        ' 语文 for 初一(1): (90+90+60)/3 = 80.
        Assert.Equal("80", Grid().Select("班级='初一(1)' AND 科目='语文'")(0)("平均分"))
        Assert.Equal("67", Grid().Select("班级='初一全级' AND 科目='英语'")(0)("平均分"))
        ' Scores on the lines: 王三's 60 in 语文 passes, 钱五's 30 in 英语 is not below the 学困 line.
        Assert.Equal("3", Trim(Grid().Select("班级='初一(1)' AND 科目='语文'")(0)("合格").ToString))
        Assert.Equal("0", Trim(Grid().Select("班级='初一(2)' AND 科目='英语'")(0)("学困").ToString))
    End Sub

    <Fact>
    Public Sub TotalRankingWithSubjectPlacesAndLetters()
        Open()
        Tick("语文", "数学", "英语")
        form.OBJPB.SelectedIndex = 0
        ' With these boxes ticked, each score is written as "score(grade place/class place)" and
        ' the totals are ranked as 级名/班名.
        form.CheckBox3.Checked = True
        form.CheckBox6.Checked = True
        form.Button9.PerformClick()
        Assert.Equal(3, Grid().Rows.Count)
        ' score(grade place/class place); ties share a place, the 缺考 mark stays
        Assert.Equal("90(1/ 1)", Cell("姓名", "张一", "语文"))
        Assert.Equal("90(1/ 1)", Cell("姓名", "李二", "语文"))
        Assert.Equal("60(5/ 3)", Cell("姓名", "王三", "语文"))
        ' 数学 across the grade is 100, 80, 80, …, so 张一's 80 ties for 2nd; in the class, 100, 80,
        ' 70 makes it 2nd.
        Assert.Equal("80(2/ 2)", Cell("姓名", "张一", "数学"))
        Assert.Equal("缺考", Cell("姓名", "李二", "英语"))
        ' Totals: 赵四 260, then 张一 and 王三 both 240. They share grade place 2 and class place 1.
        Assert.Equal(" 2", Cell("姓名", "张一", "级名"))
        Assert.Equal(" 2", Cell("姓名", "王三", "级名"))
        Assert.Equal(" 1", Cell("姓名", "王三", "班名"))

        ' Letters by the DJFB shares 15/30/30/20/5 of the grade (6) and of the class (3)
        form.CheckBox1.Checked = True
        form.Button9.PerformClick()
        Assert.Equal("A/B", Cell("姓名", "张一", "语文"))
        Assert.Equal("D/D", Cell("姓名", "王三", "语文"))
        Assert.Equal("缺考", Cell("姓名", "李二", "英语"))
        Assert.Equal("B", Cell("姓名", "张一", "级名"))
        Assert.Equal("B", Cell("姓名", "张一", "班名"))
    End Sub

    <Fact>
    Public Sub OneClickExportWritesTheWorkbook()
        Open()
        Tick("语文", "数学")
        Dim all As String = Path.Combine(folder, "全科.xls")
        File.Delete(all)
        ' With CheckBox4 ticked, every KM subject gets its own sheet, even though only two
        ' subjects are ticked.
        Dialogs.Choosing(all, Sub() form.Button4.PerformClick(), DialogResult.Cancel)
        Assert.Equal({"成功导出！是否用EXCEL打开"}, Dialogs.Shown)
        Assert.Equal({"一分三率统计表", "(1)成绩", "(2)成绩", "全级成绩", "(1)分析", "(2)分析", "全级分析", "语文", "数学", "英语"}, SheetNames(all))

        ' Unticking CheckBox4 limits the subject sheets to the ticked subjects.
        form.CheckBox4.Checked = False
        Dim ticked As String = Path.Combine(folder, "选科.xls")
        File.Delete(ticked)
        Dialogs.Choosing(ticked, Sub() form.Button4.PerformClick(), DialogResult.Cancel)
        Assert.Equal({"成功导出！是否用EXCEL打开"}, Dialogs.Shown)
        Assert.Equal({"一分三率统计表", "(1)成绩", "(2)成绩", "全级成绩", "(1)分析", "(2)分析", "全级分析", "语文", "数学"}, SheetNames(ticked))

        ' 15+30+30+20+4 = 99. The change's own message is swallowed here, and the export then
        ' refuses with the same text.
        Dialogs.Answering(Sub() form.DJFB5.Text = "4")
        Dialogs.Answering(Sub() form.Button4.PerformClick())
        Assert.Equal({"等级参数不等于100"}, Dialogs.Shown)
    End Sub

    Private Shared Function SheetNames(ByVal file As String) As String()
        Using stream As New FileStream(file, FileMode.Open, FileAccess.Read)
            Dim wb As New HSSFWorkbook(stream)
            Return Enumerable.Range(0, wb.NumberOfSheets).Select(Function(i) wb.GetSheetName(i)).ToArray()
        End Using
    End Function

    <Fact>
    Public Sub ParameterBoxesCheckTheirValuesAndTheLetterBoxesFollowEachOther()
        ' A value outside its range is refused and the box goes back to its earlier value, 0.3
        ' here and 20 for YSPFB.
        Dialogs.Answering(Sub() form.MF4.Text = "2")
        Assert.Equal({"格式不对，应为大于0小于1"}, Dialogs.Shown)
        Assert.Equal("0.3", form.MF4.Text)
        Dialogs.Answering(Sub() form.YSPFB.Text = "0")
        Assert.Equal({"格式不对，应为大于1小于100"}, Dialogs.Shown)
        Assert.Equal("20", form.YSPFB.Text)
        ' 10 makes the shares add up to 105, which is refused; 5 brings them back to 100 and no
        ' message appears.
        Dialogs.Answering(Sub() form.DJFB5.Text = "10")
        Assert.Equal({"等级参数不等于100"}, Dialogs.Shown)
        Dialogs.Answering(Sub() form.DJFB5.Text = "5")
        Assert.Empty(Dialogs.Shown)

        ' Ticking CheckBox2 also ticks CheckBox1 and CheckBox3, and unticking CheckBox3 clears
        ' both of the others.
        form.CheckBox2.Checked = True
        Assert.True(form.CheckBox1.Checked AndAlso form.CheckBox3.Checked)
        form.CheckBox3.Checked = False
        Assert.False(form.CheckBox1.Checked OrElse form.CheckBox2.Checked)
    End Sub

    <Fact>
    Public Sub SavedParametersAreLoadedByTheNextForm()
        form.MF1.Text = "0.9"
        form.YSPFB.Text = "25"
        Dialogs.Answering(Sub() form.Button1.PerformClick())
        Assert.Equal({"成功保存成绩参数"}, Dialogs.Shown)
        ' KIMSC1 is reset after saving, so the second form can only get 0.9 and 25 from the saved
        ' file.
        KIMSC1 = New DataSet
        Using again As New EXCELQSSCRFR
            again.Show()
            Assert.Equal("0.9", again.MF1.Text)
            Assert.Equal("25", again.YSPFB.Text)
        End Using
    End Sub
End Class

Imports System.IO
Imports System.Reflection
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

' 取消 in the one-field record forms, the picked record in the award and punishment
' forms, and the Excel import, each through the program's own code on a fresh database.
Public Class RecordFormTests
    Private ReadOnly conn As String = TestDatabase.Fresh()

    <Theory>
    <InlineData(GetType(MY_NEJ), "INSERT INTO NEJ (年级)VALUES ('初一')", "初一")>
    <InlineData(GetType(MY_KSRX), "INSERT INTO KSRX (考试类型)VALUES ('期中')", "期中")>
    <InlineData(GetType(MY_KZ), "INSERT INTO KZNAME (科组)VALUES ('理科')", "理科")>
    <InlineData(GetType(MY_TETAB), "INSERT INTO TEZHKMTAB (特种课)VALUES ('体育')", "体育")>
    Public Sub CancelAfterEditShowsTheStoredRowAgain(ByVal formType As Type, ByVal insert As String, ByVal stored As String)
        INSERTTABLE(insert, conn)
        Using form As Form = Activator.CreateInstance(formType)
            Dim f As Object = form
            form.Show()
            f.MY_EDIT.PerformClick()
            f.Text2.Text = "初二"
            f.MY_CLEA.PerformClick()
            Assert.Equal(stored, f.Text2.Text)
            Assert.True(f.MY_EDIT.Enabled)
            Assert.True(f.MY_DELE.Enabled)
        End Using
    End Sub

    ' Saving an edit rebuilds the tree; the edited record stays chosen (Mono's Nodes.Clear raised
    ' AfterSelect for the removed nodes, which chose the next one).
    <Theory>
    <InlineData(GetType(MY_NEJ), "INSERT INTO NEJ (年级)VALUES ('{0}')")>
    <InlineData(GetType(MY_KSRX), "INSERT INTO KSRX (考试类型)VALUES ('{0}')")>
    <InlineData(GetType(MY_KZ), "INSERT INTO KZNAME (科组)VALUES ('{0}')")>
    <InlineData(GetType(MY_TETAB), "INSERT INTO TEZHKMTAB (特种课)VALUES ('{0}')")>
    Public Sub SavedEditStaysChosen(ByVal formType As Type, ByVal insert As String)
        For Each name As String In {"初一", "初二", "初三"}
            INSERTTABLE(String.Format(insert, name), conn)
        Next
        Using form As Form = Activator.CreateInstance(formType)
            Dim f As Object = form
            form.Show()
            f.TreeView1.SelectedNode = f.TreeView1.Nodes(1)
            f.MY_EDIT.PerformClick()
            f.Text2.Text = "初四"
            Dialogs.Answering(Sub() f.MY_SAVE.PerformClick())
            Assert.Equal({"初四", "初四"}, {f.Text2.Text, f.TreeView1.SelectedNode.Text})
            Dialogs.Answering(Sub() f.MY_DELE.PerformClick(), DialogResult.No)
            Assert.Contains("初四", Dialogs.Shown(0))
        End Using
    End Sub

    ' 增加 after a teacher is shown, then picking the items that teacher had: they are saved (Mono
    ' kept the old selection when the lists were emptied, so the pick changed nothing); 语文, the
    ' first subject of KM, is in the list.
    <Fact>
    Public Sub AddedTeacherKeepsTheItemsPickedAgain()
        For Each km As String In {"语文", "数学", "英语"}
            INSERTTABLE("INSERT INTO KM (科目)VALUES ('" & km & "')", conn)
        Next
        INSERTTABLE("INSERT INTO JSDATA (姓名,性别,学历,职称,科组)VALUES ('王老师','男','本科','高级教师','语文')", conn)
        Using f As New MY_JSDATA
            f.Show()
            f.MY_ADD.PerformClick()
            f.JSname.Text = "李老师"
            f.XSSB.SelectedIndex = f.XSSB.FindStringExact("男")
            f.JSXL.SelectedIndex = f.JSXL.FindStringExact("本科")
            f.ZHCH.SelectedIndex = f.ZHCH.FindStringExact("高级教师")
            f.KEZU.SelectedIndex = f.KEZU.FindStringExact("语文")
            Dialogs.Answering(Sub() f.MY_SAVE.PerformClick())
        End Using
        Dim added As DataRow = READTABLE("SELECT * FROM JSDATA WHERE 姓名='李老师'", conn).Rows(0)
        Assert.Equal({"男", "本科", "高级教师", "语文"}, {added("性别"), added("学历"), added("职称"), added("科组")})
    End Sub

    ' With one subject in KM the picked teacher's record is still shown.
    <Fact>
    Public Sub TeacherIsShownWhenKMHoldsOneSubject()
        INSERTTABLE("INSERT INTO KM (科目)VALUES ('语文')", conn)
        INSERTTABLE("INSERT INTO JSDATA (姓名,电话)VALUES ('王老师','111')", conn)
        Using f As New MY_JSDATA
            f.Show()
            f.TreeView1.SelectedNode = f.TreeView1.Nodes(0)
            Assert.Equal({"王老师", "111"}, {f.JSname.Text, f.DIHUMA.Text})
        End Using
    End Sub

    ' Two students of one name in a class: picking the second shows its own record, in the student
    ' and graduate forms and lists.
    <Theory>
    <InlineData(GetType(MY_XSXJ), 0)>
    <InlineData(GetType(MY_XSXJLIST), 0)>
    <InlineData(GetType(MY_BYXSXJ), 1)>
    <InlineData(GetType(MY_BYXSXJLIST), 1)>
    Public Sub EachOfTwoNamesakesShowsItsOwnRecord(ByVal formType As Type, ByVal kind As Integer)
        INSERTTABLE("INSERT INTO NEJ (年级)VALUES ('初一')", conn)
        INSERTTABLE("INSERT INTO PBJ (班数)VALUES (1)", conn)
        For Each phone As String In {"111", "222"}
            INSERTTABLE("INSERT INTO XSXJ (姓名,班别,类别,毕业时间,电话)VALUES ('张三','初一(1)'," & kind & "," & Now.Year & ",'" & phone & "')", conn)
        Next
        Using form As Form = Activator.CreateInstance(formType)
            Dim f As Object = form
            form.Show()
            f.TreeView1.SelectedNode = f.TreeView1.Nodes(1)
            Assert.Equal("222", f.XSTC.Text)
        End Using
    End Sub

    ' 保存 with a full score that is not a number refuses the subject: no KM row, no XSQS column.
    <Fact>
    Public Sub SubjectWithoutANumericFullScoreIsRefused()
        Using f As New MY_KM
            f.Show()
            f.MY_ADD.PerformClick()
            f.Text2.Text = "物理" : f.Text1.Text = ""
            Dialogs.Answering(Sub() f.MY_SAVE.PerformClick())
            Assert.Equal({"满分必须是数字"}, Dialogs.Shown)
        End Using
        Assert.Equal(0, READTABLE("SELECT * FROM KM", conn).Rows.Count)
        Assert.False(READTABLE("SELECT * FROM XSQS", conn).Columns.Contains("物理"))
    End Sub

    ' A record picked in one term, then 确定 on another term: 更新 asks for a row instead of
    ' changing the record that is no longer listed (and patching the first listed row).
    <Theory>
    <InlineData(GetType(MY_HUJI), "HUJITAB", "奖名", "学生")>
    <InlineData(GetType(MY_XSCHUFA), "XSJSCHUFA", "处分内容", "学生")>
    <InlineData(GetType(MY_JSHUJI), "HUJITAB", "奖名", "教师")>
    Public Sub UpdateAfterReloadAsksForARow(ByVal formType As Type, ByVal table As String, ByVal content As String, ByVal kind As String)
        INSERTTABLE("INSERT INTO NEJ (年级)VALUES ('初一')", conn)
        INSERTTABLE("INSERT INTO PBJ (班数)VALUES (1)", conn)
        INSERTTABLE("INSERT INTO JSDATA (姓名)VALUES ('王老师')", conn)
        INSERTTABLE("INSERT INTO XSXJ (姓名,班别,类别)VALUES ('张三','初一(1)',0)", conn)
        Using form As Form = Activator.CreateInstance(formType)
            Dim c = Function(name As String) CObj(form.Controls.Find(name, True)(0))
            Dim cellClick As MethodInfo = formType.GetMethod("DataGridView1_CellClick", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dialogs.Answering(Sub()
                                  form.Show()
                                  For Each term As String In {"第一学期", "第二学期"}
                                      INSERTTABLE("INSERT INTO " & table & " (学年度,学期,类别," & content & ")VALUES ('" & c("XYDCOMM").Text & "','" & term & "','" & kind & "','甲')", conn)
                                  Next
                                  c("Button5").PerformClick()
                                  cellClick.Invoke(form, {c("DataGridView1"), New DataGridViewCellEventArgs(0, 0)})
                                  c("xqcass").Text = "第二学期" : c("Button5").PerformClick()
                                  c("hujiname").Text = "乙" : c("hutime").Text = "2024-05-01" : c("Button3").PerformClick()
                              End Sub, DialogResult.Yes)
            Assert.Equal("请在表中选择更新的数据", Dialogs.Shown.Last())
            Assert.Equal("甲", READTABLE("SELECT * FROM " & table & " WHERE ID=1", conn).Rows(0)(content))
        End Using
    End Sub
End Class

Public Class ExcelImportTests
    ' An absent cell (a student's missing score) stays in its own column, also in a table that
    ' begins in column B.
    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    Public Sub ImportKeepsValuesInTheirColumnsPastABlankCell(ByVal first As Integer)
        Dim file As String = Path.Combine(Path.GetTempPath(), "jwgl-成绩.xls")
        Dim book As New HSSFWorkbook()
        Dim sheet As ISheet = book.CreateSheet("成绩")
        Dim header As IRow = sheet.CreateRow(0)
        header.CreateCell(first).SetCellValue("姓名") : header.CreateCell(first + 1).SetCellValue("语文")
        header.CreateCell(first + 2).SetCellValue("数学") : header.CreateCell(first + 3).SetCellValue("英语")
        Dim row As IRow = sheet.CreateRow(1)
        row.CreateCell(first).SetCellValue("张三") : row.CreateCell(first + 2).SetCellValue(90) : row.CreateCell(first + 3).SetCellValue(85)
        Using fs As New FileStream(file, FileMode.Create)
            book.Write(fs)
        End Using
        Dim table As DataTable = btnImportexcel(file)
        Assert.Equal(New String() {"张三", " ", "90", "85"}, table.Rows(0).ItemArray.Select(Function(v) v.ToString()).ToArray())
    End Sub
End Class

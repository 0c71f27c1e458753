
' Special-course slots (TEZHKM), subject-group slots (MY_KEZU) and the timetable run
' (MY_PAKE) on a small school entered through the program's own forms.
Public Class TimetableTests
    ''' <summary>
    ''' Each test gets a new instance, so each starts from a freshly built database; Fresh also
    ''' points Module1 at it, which is the connection EnterSchool writes through.
    ''' </summary>
    Private ReadOnly conn As String = TestDatabase.Fresh()

    ' 班会 in 初一(1) on Monday period 2; the 语文 group meets Monday period 1.
    Private Sub EnterSlots()
        Dim t As New TEZHKM
        t.Show()
        t.NEJBOX.Text = "初一" : t.OBJPB.Text = "(1)"
        ' Row index is period minus one and cell index is the day, as the KECHBI2 checks below
        ' show (Rows(1).Cells(3) is 星期32), so this is 星期12, Monday period 2.
        t.DataGridView1.Rows(1).Cells(1).Value = "班会"
        Dialogs.Answering(Sub() t.Button2.PerformClick())
        t.Close()
        ChineseGroupMeetsOnMondayFirst()
    End Sub

    Private Sub ChineseGroupMeetsOnMondayFirst()
        Dim k As New MY_KEZU
        k.Show()
        ' Row 0, cell 1 is 星期11, Monday period 1, the slot MY_PAKE must keep free of 语文 for every
        ' class.
        k.DataGridView1.Rows(0).Cells(1).Value = "语文"
        Dialogs.Answering(Sub() k.Button2.PerformClick())
        k.Close()
    End Sub

    ''' <summary>
    ''' Gives the 54 slots day by day, so index (day-1)*9 + (period-1): Monday period 2 is 1 and
    ''' Tuesday starts at 9. Null slots become "", and the first matching row is read.
    ''' </summary>
    Private Function Cells(ByVal table As String, ByVal key As String, ByVal value As String) As String()
        Dim row As DataRow = READTABLE("SELECT * FROM " & table & " WHERE " & key & "='" & value & "'", conn).Rows(0)
        Return (From d In Enumerable.Range(1, 6) From p In Enumerable.Range(1, 9)
                Select If(IsDBNull(row("星期" & d & p)), "", CStr(row("星期" & d & p)))).ToArray()
    End Function

    <Fact>
    Public Sub TezhkmSavesOneRowPerClassAndUpdatesIt()
        INSERTTABLE("INSERT INTO NEJ (年级) VALUES ('初一')", conn)
        INSERTTABLE("INSERT INTO PBJ (班数) VALUES (2)", conn)
        INSERTTABLE("INSERT INTO TEZHKMTAB (特种课) VALUES ('班会')", conn)
        INSERTTABLE("INSERT INTO TEZHKMTAB (特种课) VALUES ('劳动')", conn)
        Dim t As New TEZHKM
        t.Show()
        ' The slot column offers an empty entry first, then each TEZHKMTAB course.
        Assert.Equal({"", "班会", "劳动"}, CType(t.DataGridView1.Columns(1), DataGridViewComboBoxColumn).Items.Cast(Of String)())
        ' One class entry per class for the 班数 of 2 in PBJ.
        Assert.Equal({"(1)", "(2)"}, t.OBJPB.Items.Cast(Of String)())
        t.OBJPB.Text = "(2)"
        t.DataGridView1.Rows(1).Cells(3).Value = "班会"
        Dialogs.Answering(Sub() t.Button2.PerformClick())
        t.DataGridView1.Rows(1).Cells(3).Value = ""
        t.DataGridView1.Rows(8).Cells(6).Value = "劳动"
        ' The second save of the same class must update the row it made, not add another.
        Dialogs.Answering(Sub() t.Button2.PerformClick())
        Dim rows As DataTable = READTABLE("SELECT * FROM KECHBI2", conn)
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("初一(2)", rows.Rows(0)("班别"))
        Assert.Equal(t.XYDCOMM.Text, rows.Rows(0)("学年度"))
        ' A cleared slot is stored as "", not left null.
        Assert.Equal("", rows.Rows(0)("星期32"))
        Assert.Equal("劳动", rows.Rows(0)("星期69"))
        t.DataGridView1.Rows(8).Cells(6).Value = ""
        ' Button1 reloads the saved row for the chosen class, bringing back the unsaved clearing
        ' of 星期69; 初一(1) has no row, so its grid is empty.
        t.Button1.PerformClick()
        Assert.Equal("劳动", t.DataGridView1.Rows(8).Cells(6).Value)
        t.OBJPB.Text = "(1)"
        t.Button1.PerformClick()
        Assert.Equal("", t.DataGridView1.Rows(8).Cells(6).Value)
        t.Close()
    End Sub

    <Fact>
    Public Sub MyKezuSavesOneRowPerTermAndUpdatesIt()
        INSERTTABLE("INSERT INTO KM (科目) VALUES ('语文')", conn)
        INSERTTABLE("INSERT INTO KM (科目) VALUES ('数学')", conn)
        Dim k As New MY_KEZU
        k.Show()
        k.DataGridView1.Rows(0).Cells(1).Value = "语文"
        Dialogs.Answering(Sub() k.Button2.PerformClick())
        k.DataGridView1.Rows(0).Cells(1).Value = "数学"
        Dialogs.Answering(Sub() k.Button2.PerformClick())
        Dim rows As DataTable = READTABLE("SELECT * FROM KECHBI1", conn)
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("第一学期", rows.Rows(0)("学期"))
        Assert.Equal("数学", rows.Rows(0)("星期11"))
        Assert.Equal("", rows.Rows(0)("星期12"))
        k.Close()
    End Sub

    <Fact>
    Public Sub TimetableRunHonoursSlotsAndDailyLimitsAndReportsTheRest()
        EnterSchool()
        EnterSlots()
        Dim f As New MY_PAKE
        ' Run gives Nothing when nothing was thrown inside the dialog.
        Assert.Null(Run(f, ""))
        Assert.Contains("排课完成", Dialogs.Shown)
        Dim jobs As DataTable = READTABLE("SELECT * FROM JCBW2", conn)
        ' One KECHBI row per class (four) and one KECHBI3 row per teacher (five).
        Assert.Equal(4, READTABLE("SELECT * FROM KECHBI", conn).Rows.Count)
        Assert.Equal(5, READTABLE("SELECT * FROM KECHBI3", conn).Rows.Count)
        Assert.Equal("班会", Cells("KECHBI", "班别", "初一(1)")(1))
        ' 初一(1)'s 班会 keeps only 初一(1) free of lessons on Monday period 2.
        Assert.True({"初一(2)", "初二(1)", "初二(2)"}.Any(Function(k) Cells("KECHBI", "班别", k)(1) <> ""))
        For Each klass As String In {"初一(1)", "初一(2)", "初二(1)", "初二(2)"}
            Dim c As String() = Cells("KECHBI", "班别", klass)
            ' Index 0 is the 语文 group's Monday period 1.
            Assert.False(c(0).StartsWith("语文"), klass)
            For d As Integer = 0 To 5
                For Each s As String In {"语文", "数学", "英语", "体育"}
                    ' No subject appears more than twice in one class on one day.
                    Assert.True(c.Skip(d * 9).Take(9).Count(Function(x) x.StartsWith(s)) <= 2, klass & s)
                Next
            Next
        Next
        For Each job As DataRow In jobs.Rows
            Dim mine As String() = Cells("KECHBI3", "姓名", job("姓名"))
            Dim klass As String() = Cells("KECHBI", "班别", job("班别"))
            ' A lesson counts only when both sides agree at the same slot, for example 张三's cell
            ' "语文初一(1)" opposite 初一(1)'s cell "语文张三".
            Dim placed As Integer = Enumerable.Range(0, 54).Count(Function(i) mine(i) = job("科目") & job("班别") AndAlso klass(i) = job("科目") & job("姓名"))
            Assert.Equal(job("已排节数"), placed)
            Assert.Equal(job("节数") - placed, job("少排节数"))
            For d As Integer = 0 To 5
                ' A teacher has at most four lessons a day.
                Assert.True(mine.Skip(d * 9).Take(9).Count(Function(x) x <> "") <= 4)
            Next
        Next
        ' Exactly one job is left short, and it must be 孙八's.
        Dim left As DataRow = jobs.Select("少排节数<>0").Single()
        Assert.Equal("孙八", left("姓名"))
        Dim report As String = ""
        ' Button2 lists the short jobs in DataGridView1; joined as class, subject and shortfall,
        ' they must name only 初二(2) 体育.
        Assert.Null(InDialog(f, Sub()
                                    f.Button2.PerformClick()
                                    report = String.Join(",", f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("班别").Value & r.Cells("科目").Value & r.Cells("少排节数").Value))
                                End Sub))
        Assert.Equal("初二(2)体育" & left("少排节数"), report)
    End Sub

    ' 张三 has 25 语文 lessons in five classes, four a day at most, and the 语文 group meets on Monday
    ' period 1: the lessons left over are not put into the group's period, and no error is shown.
    <Fact>
    Public Sub LeftOverLessonsStayOutOfTheGroupsPeriod()
        For Each sql As String In {"INSERT INTO NEJ (年级) VALUES ('初一')", "INSERT INTO PBJ (班数) VALUES (5)",
                                   "INSERT INTO KM (科目) VALUES ('语文')", "INSERT INTO JSDATA (姓名) VALUES ('张三')"}
            INSERTTABLE(sql, conn)
        Next
        Dim j As New JSREKE
        j.Show()
        j.NEJBOX.Text = "初一" : j.JSNAME.Text = "张三" : j.KMBOX.Text = "语文" : j.SKCOUN.Text = "5" : j.CheckBox1.Checked = True
        For Each row As DataGridViewRow In j.DataGridView2.Rows
            row.Cells("选择").Value = True
        Next
        ' Five classes at five lessons each give 张三 25 lessons.
        Dialogs.Answering(Sub() j.Button1.PerformClick(), DialogResult.Yes)
        j.Close()
        ChineseGroupMeetsOnMondayFirst()
        Assert.Null(Run(New MY_PAKE, ""))
        ' Only the confirmation and the completion message are shown, with no error between them.
        Assert.Equal({"是否排 全校 课，排课时将会删除原有的课表", "排课完成"}, Dialogs.Shown)
        ' Only 20 of the 25 lessons are placed; the rest stay counted as short.
        Assert.Equal(20, READTABLE("SELECT * FROM JCBW2", conn).Rows.Cast(Of DataRow)().Sum(Function(r) CInt(r("已排节数"))))
        ' 张三's Monday period 1 stays empty, as his group meets then.
        Assert.Equal("", Cells("KECHBI3", "姓名", "张三")(0))
    End Sub

    ' A row of 初一(1) picked, then 初一(2) listed: 更新 asks for a row instead of changing the
    ' 初一(1) row that is no longer listed.
    <Fact>
    Public Sub UpdateAfterAnotherClassIsListedAsksForARow()
        EnterSchool()
        Dim j As New JSREKE
        j.Show()
        j.RadioButton1.Checked = True
        j.NEJBOX.Text = "初一" : j.OBJPB.Text = "(1)"
        j.Button5.PerformClick()
        ' DataGridView1_CellClick is not public, so reflection stands in for clicking the first
        ' listed row.
        Dim cellClick = GetType(JSREKE).GetMethod("DataGridView1_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        cellClick.Invoke(j, {j.DataGridView1, New DataGridViewCellEventArgs(0, 0)})
        j.OBJPB.Text = "(2)"
        j.Button5.PerformClick()
        j.SKCOUN.Text = "3"
        Dialogs.Answering(Sub() j.Button3.PerformClick(), DialogResult.Yes)
        j.Close()
        Assert.Equal("请在表中选择更新的数据", Dialogs.Shown.Last())
        ' No job with 节数 3 shows that the update changed nothing.
        Assert.Empty(READTABLE("SELECT * FROM JCBW2 WHERE 节数=3", conn).Rows)
    End Sub

    <Fact>
    Public Sub SecondOpeningRunsAgainAndOneGradeRunLeavesTheOtherGrade()
        EnterSchool()
        Dim f As New MY_PAKE
        ' The same form instance is run twice, once for the whole school and then for 初一 alone.
        Assert.Null(Run(f, ""))
        Dim before As String() = Cells("KECHBI", "班别", "初二(1)")
        Dim teacher As String() = Cells("KECHBI3", "姓名", "钱七")
        Assert.Null(Run(f, "初一"))
        Assert.Contains("排课完成", Dialogs.Shown)
        ' A 初一-only run leaves 初二(1)'s timetable as it was.
        Assert.Equal(before, Cells("KECHBI", "班别", "初二(1)"))
        ' Only 钱七's slots ending in 初二(1) are compared, since his 初一 lessons are redone.
        Assert.Equal(teacher.Select(Function(x) If(x.EndsWith("初二(1)"), x, "")), Cells("KECHBI3", "姓名", "钱七").Select(Function(x) If(x.EndsWith("初二(1)"), x, "")))
        ' 初二(1)'s 英语 job keeps all four placed lessons.
        Assert.Equal(4, READTABLE("SELECT * FROM JCBW2 WHERE 班别='初二(1)' AND 科目='英语'", conn).Rows(0)("已排节数"))
    End Sub
End Class

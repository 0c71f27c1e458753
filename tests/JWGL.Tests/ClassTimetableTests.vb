
' The class timetable (NEJPBJKB: view, 调课, print) and the teacher timetable (JSTYPEJKB:
' view, print).
Public Class ClassTimetableTests
    ''' <summary>
    ''' Field initializers run once per instance, and xUnit builds a new instance for each test, so
    ''' every test gets its own fresh database behind this connection string.
    ''' </summary>
    Private ReadOnly conn As String = TestDatabase.Fresh()

    ' 初一(1) has 数学李四, 班会 (a TEZHKM slot), 语文张三 and 英语钱七; in 初一(2) 钱七 teaches on
    ' Monday period 1 and 李四 on Monday period 3; Monday period 5 is the 语文 group's (MY_KEZU).
    Private Sub EnterTimetable()
        ' Slot columns are named 星期{day}{period}, so 星期13 is Monday period 3. Class rows (KECHBI)
        ' and teacher rows (KECHBI3) mirror each other, so a consistent move has to rewrite both.
        ' 李四's 星期13 in 初一(2) and 钱七's 星期11 in 初一(2) are the clashes the refused cases rely on.
        For Each sql As String In {"INSERT INTO NEJ (年级) VALUES ('初一')", "INSERT INTO PBJ (班数) VALUES (2)",
                                   "INSERT INTO JSDATA (姓名) VALUES ('李四')",
                                   "INSERT INTO KECHBI (学年度, 学期, 班别, 星期11, 星期12, 星期13, 星期21) VALUES ('2024-2025', '第一学期', '初一(1)', '数学李四', '班会', '语文张三', '英语钱七')",
                                   "INSERT INTO KECHBI (学年度, 学期, 班别, 星期11, 星期13) VALUES ('2024-2025', '第一学期', '初一(2)', '英语钱七', '数学李四')",
                                   "INSERT INTO KECHBI3 (学年度, 学期, 姓名, 星期11, 星期13) VALUES ('2024-2025', '第一学期', '李四', '数学初一(1)', '数学初一(2)')",
                                   "INSERT INTO KECHBI3 (学年度, 学期, 姓名, 星期13) VALUES ('2024-2025', '第一学期', '张三', '语文初一(1)')",
                                   "INSERT INTO KECHBI3 (学年度, 学期, 姓名, 星期11, 星期21) VALUES ('2024-2025', '第一学期', '钱七', '英语初一(2)', '英语初一(1)')",
                                   "INSERT INTO KECHBI2 (学年度, 学期, 班别, 星期12) VALUES ('2024-2025', '第一学期', '初一(1)', '班会')",
                                   "INSERT INTO KECHBI1 (学年度, 学期, 星期15) VALUES ('2024-2025', '第一学期', '语文')"}
            INSERTTABLE(sql, conn)
        Next
    End Sub

    ' The class form on 2024-2025 第一学期 初一(1).
    Private Function OpenClass() As NEJPBJKB
        Dim f As New NEJPBJKB
        f.Show()
        f.XYDCOMM.Text = "2024-2025"
        ' Button1 reloads the grid after the year is set; without it the grid would not show the
        ' 2024-2025 rows.
        f.Button1.PerformClick()
        Return f
    End Function

    ' Selects the two slots (星期{day}{period}) in the grid and clicks 调课.
    Private Shared Sub Move(ByVal f As NEJPBJKB, ByVal a As String, ByVal b As String)
        f.DataGridView1.ClearSelection()
        For Each slot As String In {a, b}
            ' For "星期22", Substring(2,1) gives day 2, used as the column index, and Substring(3,1)
            ' gives period 2, used as row 1. This works only for one-digit days and periods.
            f.DataGridView1.Rows(CInt(slot.Substring(3, 1)) - 1).Cells(CInt(slot.Substring(2, 1))).Selected = True
        Next
        ' Answering collects whatever refusal message the click shows; a move that is accepted
        ' shows none.
        Dialogs.Answering(Sub() f.Button2.PerformClick())
    End Sub

    ' The filled day cells of a KECHBI/KECHBI3 row, "星期{day}{period}=text" in day order.
    Private Shared Function Filled(ByVal row As DataRow) As String
        ' Days form the outer loop, so the text is ordered by day and then by period, as in the
        ' expected strings. Both null and empty cells are skipped.
        Return String.Join(" ", From d In Enumerable.Range(1, 7) From p In Enumerable.Range(1, 9)
                                Let c = "星期" & d & p Where Not IsDBNull(row(c)) AndAlso row(c) <> ""
                                Select c & "=" & row(c))
    End Function

    ' The same of a form's grid of periods by days.
    Private Shared Function Filled(ByVal grid As DataGridView) As String
        ' Grid rows are periods and columns are days. Column 0 is never read, so the grid needs at
        ' least 9 rows and 8 columns.
        Return String.Join(" ", From d In Enumerable.Range(1, 7) From p In Enumerable.Range(1, 9)
                                Where grid.Rows(p - 1).Cells(d).Value <> ""
                                Select "星期" & d & p & "=" & grid.Rows(p - 1).Cells(d).Value)
    End Function

    ' Every class's and teacher's filled cells.
    Private Function Stored() As String
        ' A class row leaves 姓名 empty and a teacher row leaves 班别 empty, so each row is labelled
        ' by whichever of the two it fills. Comparing this text before and after an action shows
        ' whether anything was written.
        Return String.Join(" | ", From t In {"KECHBI", "KECHBI3"} From r In READTABLE("SELECT * FROM " & t, conn).Rows.Cast(Of DataRow)()
                                  Select r("班别") & r("姓名") & ": " & Filled(r))
    End Function

    <Fact>
    Public Sub BothFormsShowTheTimetableMyPakeMade()
        Timetables.EnterSchool()
        Assert.Null(Timetables.Run(New MY_PAKE, ""))
        Dim c As New NEJPBJKB
        c.Show()
        ' The class list holds only the class suffixes; the grade chosen in NEJBOX supplies the
        ' rest of 初二(2).
        Assert.Equal({"(1)", "(2)"}, c.OBJPB.Items.Cast(Of String)())
        c.NEJBOX.Text = "初二" : c.OBJPB.Text = "(2)"
        c.Button1.PerformClick()
        Dim klass As String = Filled(READTABLE("SELECT * FROM KECHBI WHERE 班别='初二(2)'", conn).Rows(0))
        Assert.Contains("=体育孙八", klass)
        ' Comparing against the whole stored row proves that every filled slot is shown and that
        ' no extra slot is.
        Assert.Equal(klass, Filled(c.DataGridView1))
        c.Close()
        Dim t As New JSTYPEJKB
        t.Show()
        Assert.Equal({"张三", "李四", "王五", "钱七", "孙八"}, t.JSNAME.Items.Cast(Of String)())
        t.JSNAME.Text = "钱七"
        t.Button1.PerformClick()
        Dim teacher As String = Filled(READTABLE("SELECT * FROM KECHBI3 WHERE 姓名='钱七'", conn).Rows(0))
        Assert.Contains("=英语初二(1)", teacher)
        Assert.Equal(teacher, Filled(t.DataGridView1))
        t.Close()
    End Sub

    <Fact>
    Public Sub MoveToAnEmptySlotAndSwapChangeTheClassAndItsTeachers()
        EnterTimetable()
        Dim f As NEJPBJKB = OpenClass()
        ' 李四 has nothing at 星期22, so 数学李四 moves into the empty slot. His teacher row loses 星期11
        ' and gains 星期22=数学初一(1).
        Move(f, "星期11", "星期22")
        ' This is a swap: 语文张三 goes to 星期21 and 英语钱七 to 星期13. Neither teacher has a lesson at the
        ' new slot, so no message appears.
        Move(f, "星期13", "星期21")
        Assert.Empty(Dialogs.Shown)
        ' The 初一(2) row is left as entered; only 初一(1) and its three teachers change.
        Assert.Equal("初一(1): 星期12=班会 星期13=英语钱七 星期21=语文张三 星期22=数学李四 | 初一(2): 星期11=英语钱七 星期13=数学李四 | " &
                     "李四: 星期13=数学初一(2) 星期22=数学初一(1) | 张三: 星期21=语文初一(1) | 钱七: 星期11=英语初一(2) 星期13=英语初一(1)", Stored())
        Assert.Equal("星期12=班会 星期13=英语钱七 星期21=语文张三 星期22=数学李四", Filled(f.DataGridView1))
        f.Close()
    End Sub

    ' The teacher of the earlier lesson, or of the later one, teaching elsewhere at the other slot; a
    ' TEZHKM slot; a MY_KEZU slot; one cell selected.
    <Theory>
    <InlineData("星期11", "星期13", "李四教师星期13已有课：数学初一(2)")>
    <InlineData("星期11", "星期21", "钱七教师星期11已有课：英语初一(2)")>
    <InlineData("星期11", "星期12", "特种课程或科组活动的节次不能调课")>
    <InlineData("星期15", "星期11", "特种课程或科组活动的节次不能调课")>
    <InlineData("星期11", "星期11", "请选定要互换的两节（按住Ctrl点选）")>
    Public Sub RefusedMoveChangesNothing(ByVal a As String, ByVal b As String, ByVal message As String)
        EnterTimetable()
        Dim before As String = Stored()
        Dim f As NEJPBJKB = OpenClass()
        Move(f, a, b)
        Assert.Equal({message}, Dialogs.Shown)
        ' An unchanged snapshot shows that a refusal writes nothing, not even to the class row
        ' alone.
        Assert.Equal(before, Stored())
        f.Close()
    End Sub

    <Fact>
    Public Sub EachFormPrintsItsRowWithItsReport()
        EnterTimetable()
        schoolname = "XX市XX学校"
        Dim f As NEJPBJKB = OpenClass()
        f.OBJPB.Text = "(2)"
        f.Button1.PerformClick()
        ' The class title is the school name plus year and term. 初一(2)'s 星期13 holds 数学李四.
        Assert.Equal("JWGL.班级课程表.rdlc    SCHOOLNAME: XX市XX学校2024-2025第一学期 | 数学李四", Got(Print(f, f.Button3), "星期13"))
        Assert.Null(PRINTDATATAB)
        Dim t As New JSTYPEJKB
        t.Show()
        t.XYDCOMM.Text = "2024-2025"
        t.Button1.PerformClick()
        ' No teacher is picked, so the default shown teacher is printed. 数学初一(1) at 星期11 is 李四's
        ' entry, and this title carries no school name.
        Assert.Equal("JWGL.教师课程表.rdlc    SCHOOLNAME: 2024-2025第一学期  | 数学初一(1)", Got(Print(t, t.Button2), "星期11"))
        Assert.Null(PRINTDATATAB)
    End Sub
End Class

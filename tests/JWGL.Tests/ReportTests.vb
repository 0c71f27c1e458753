Imports Microsoft.Reporting.WinForms

' The print buttons of the forms that open MY_REPORT, each run on rows it made: what the report
' window's viewer got (the report, its parameter, the rows).
Public Class ReportTests
    ''' <summary>
    ''' Each test gets its own database. The constructor below seeds it before any form is made.
    ''' </summary>
    Private ReadOnly conn As String = TestDatabase.Fresh()

    Public Sub New()
        ' Only some reports fill their SCHOOLNAME parameter from this global. The card and info
        ' reports leave it empty, as the expected strings show.
        schoolname = "XX市XX学校"
        ' The constructor seeds one grade, a class count of 2, three subjects worth 100 each and
        ' one exam type.
        For Each sql As String In {"INSERT INTO NEJ (年级) VALUES ('初一')", "INSERT INTO PBJ (班数) VALUES (2)",
                                   "INSERT INTO KM (科目, 满分) VALUES ('语文', 100)", "INSERT INTO KM (科目, 满分) VALUES ('数学', 100)",
                                   "INSERT INTO KM (科目, 满分) VALUES ('英语', 100)", "INSERT INTO KSRX (考试类型) VALUES ('期中')"}
            INSERTTABLE(sql, conn)
        Next
        ' Each subject's XSQS column, as MY_KM adds it (MY_JSDANGAN reads the subject's scores).
        For Each km As String In {"语文", "数学", "英语"}
            ' ALTERTABLEBOOT adds one nullable float column per subject to XSQS.
            ALTERTABLEBOOT("ALTER TABLE XSQS ADD " & km & " float null ", conn)
        Next
    End Sub

    <Theory>
    <InlineData(True, "JWGL.学生卡.rdlc    SCHOOLNAME:  | XX市XX学校,XX市XX学校")>
    <InlineData(False, "JWGL.学生基本信息.rdlc    SCHOOLNAME:  | 张三,李四")>
    Public Sub StudentCardAndInfoPrintTheClass(ByVal card As Boolean, ByVal expected As String)
        INSERTTABLE("INSERT INTO XSXJ (姓名, 班别, 类别) VALUES ('张三', '初一(1)', 0)", conn)
        INSERTTABLE("INSERT INTO XSXJ (姓名, 班别, 类别) VALUES ('李四', '初一(1)', 0)", conn)
        ' 王五 is in another class and must appear in neither report.
        INSERTTABLE("INSERT INTO XSXJ (姓名, 班别, 类别) VALUES ('王五', '初一(2)', 0)", conn)
        Dim form As New MY_XSXJ()
        form.Show()
        ' Without CheckBox1 no student is chosen, and the print opens no report (see the next
        ' test).
        form.CheckBox1.Checked = True
        ' RadioButton1 picks the student card rather than the basic information report.
        form.RadioButton1.Checked = card
        ' The card rows carry 校名, so each of the two students in 初一(1) gives XX市XX学校. The
        ' information report is checked by 姓名 instead.
        Assert.Equal(expected, Got(Print(form, form.Button5), If(card, "校名", "姓名")))
    End Sub

    <Fact>
    Public Sub PrintWithNoStudentChosenOpensNoReport()
        Dim form As New MY_XSXJ()
        form.Show()
        ' Print returns Nothing when the click opened no report window.
        Assert.Null(Print(form, form.Button5))
        Assert.Equal({"请选择学生"}, Dialogs.Shown)
    End Sub

    <Fact>
    Public Sub GraduateInfoPrintsTheClassOfTheYear()
        ' 类别 1 marks a graduate. Only the row whose 毕业时间 is the current year is printed, so 李四
        ' with 2001 is left out.
        INSERTTABLE("INSERT INTO XSXJ (姓名, 班别, 类别, 毕业时间) VALUES ('张三', '初一(1)', 1, " & Now.Year & ")", conn)
        INSERTTABLE("INSERT INTO XSXJ (姓名, 班别, 类别, 毕业时间) VALUES ('李四', '初一(1)', 1, 2001)", conn)
        Dim form As New MY_BYXSXJ()
        form.Show()
        form.CheckBox1.Checked = True
        Assert.Equal("JWGL.毕业生信息.rdlc    SCHOOLNAME:  | 张三", Got(Print(form, form.Button5), "姓名"))
    End Sub

    <Fact>
    Public Sub TeacherInfoPrintsEveryTeacher()
        INSERTTABLE("INSERT INTO JSDATA (姓名, 科组) VALUES ('赵老师', '语文')", conn)
        INSERTTABLE("INSERT INTO JSDATA (姓名, 科组) VALUES ('钱老师', '数学')", conn)
        Dim form As New MY_JSDATA()
        form.Show()
        form.CheckBox1.Checked = True
        ' Both teachers are printed whatever their 科组.
        Assert.Equal("JWGL.教师信息.rdlc    SCHOOLNAME:  | 赵老师,钱老师", Got(Print(form, form.Button5), "姓名"))
    End Sub

    <Fact>
    Public Sub TeacherFilePrintsTheTermWithTheSchoolName()
        INSERTTABLE("INSERT INTO JSDATA (姓名) VALUES ('赵老师')", conn)
        INSERTTABLE("INSERT INTO JSDANGAN (学年度, 学期, 姓名, 科目, 平均) VALUES ('2024-2025', '第一学期', '赵老师', '语文', 81.5)", conn)
        ' The second-term row has another average. Only the first term's 81.5 must come through.
        INSERTTABLE("INSERT INTO JSDANGAN (学年度, 学期, 姓名, 科目, 平均) VALUES ('2024-2025', '第二学期', '赵老师', '语文', 90)", conn)
        Dim form As New MY_JSDANGAN()
        form.Show()
        form.XYDCOMM.Text = "2024-2025"
        form.xqcass.Text = "第一学期"
        form.CheckBox1.Checked = True
        ' This report is one that does fill SCHOOLNAME, from the global set in the constructor.
        Assert.Equal("JWGL.教师业务表.rdlc    SCHOOLNAME: XX市XX学校 | 81.5", Got(Print(form, form.Button5), "平均"))
    End Sub

    <Fact>
    Public Sub WholeSchoolTimetablePrintsTheChosenClassesCompact()
        For Each bj As String In {"初一(1)", "初一(2)", "初一(3)"}
            ' Each class gets the same 星期11 cell, 语文赵.
            INSERTTABLE("INSERT INTO KECHBI (学年度, 学期, 班别, 星期11) VALUES ('2024-2025', '第一学期', '" & bj & "', '语文赵')", conn)
        Next
        Dim form As New ALLKBLIST()
        form.Show()
        form.XYDCOMM.Text = "2024-2025"
        form.Button1.PerformClick()
        ' With CheckBox2 off, each cell keeps only its first character, so 语文赵 prints as 语
        ' (checked below).
        form.CheckBox2.Checked = False
        ' The range 2 to 3 picks the second and third of the three classes: 初一(2) and 初一(3), not
        ' 初一(1).
        form.N2.Value = 3 : form.N1.Value = 2
        Dim viewer As ReportViewer = Print(form, form.Button2)
        Assert.Equal("JWGL.全校课总表.rdlc    SCHOOLNAME: XX市XX学校2024-2025第一学期 课程总表 | 初一(2),初一(3)", Got(viewer, "班别"))
        ' Splitting on | drops the parameter line and keeps the joined 星期11 values.
        Assert.Equal("语,语", Got(viewer, "星期11").Split("|"c)(1).Trim())
    End Sub

    ' With the grade filter on, the chosen range counts that grade's classes.
    <Fact>
    Public Sub WholeSchoolTimetableOfOneGradePrintsItsChosenClasses()
        ' A second grade is added so the filter has something to leave out.
        INSERTTABLE("INSERT INTO NEJ (年级) VALUES ('初二')", conn)
        For Each bj As String In {"初一(1)", "初一(2)", "初二(1)", "初二(2)"}
            INSERTTABLE("INSERT INTO KECHBI (学年度, 学期, 班别, 星期11) VALUES ('2024-2025', '第一学期', '" & bj & "', '语文赵')", conn)
        Next
        Dim form As New ALLKBLIST()
        form.Show()
        form.XYDCOMM.Text = "2024-2025"
        form.CheckBox1.Checked = True : form.NEJBOX.Text = "初二"
        form.Button1.PerformClick()
        form.CheckBox2.Checked = False
        ' With the grade filter on, positions 1 to 2 count within 初二's classes. They give 初二(1)
        ' and 初二(2), not 初一(1) and 初一(2).
        form.N2.Value = 2 : form.N1.Value = 1
        Assert.EndsWith("| 初二(1),初二(2)", Got(Print(form, form.Button2), "班别"))
    End Sub
End Class

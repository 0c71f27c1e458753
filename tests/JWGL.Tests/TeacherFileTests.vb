Imports Microsoft.Reporting.WinForms

' 教师业务档案录入 (MY_JSDANGAN) through its own buttons: 王老师 teaches 语文, the first subject of KM,
' in 初一(1); two files of his, one per term.
Public Class TeacherFileTests
    Private ReadOnly conn As String = TestDatabase.Fresh()

    Public Sub New()
        schoolname = "XX市XX学校"
        For Each km As String In {"语文", "数学"}
            INSERTTABLE("INSERT INTO KM (科目,满分)VALUES ('" & km & "',100)", conn)
            ALTERTABLEBOOT("ALTER TABLE XSQS ADD " & km & " float null ", conn)
        Next
        For Each sql As String In {"INSERT INTO KSRX (考试类型)VALUES ('期中')", "INSERT INTO JSDATA (姓名)VALUES ('王老师')",
                                   "INSERT INTO JCBW2 (姓名,班别,科目,学年度,学期,节数)VALUES ('王老师','初一(1)','语文','2024-2025','第一学期',5)",
                                   "INSERT INTO XSQS (姓名,班别,学年度,学期,考试类型,学生ID,语文)VALUES ('甲','初一(1)','2024-2025','第一学期','期中',0,80)",
                                   "INSERT INTO XSQS (姓名,班别,学年度,学期,考试类型,学生ID,语文)VALUES ('乙','初一(1)','2024-2025','第一学期','期中',0,60)",
                                   "INSERT INTO JSDANGAN (姓名,学年度,学期,科目,平均)VALUES ('王老师','2024-2025','第一学期','语文',70)",
                                   "INSERT INTO JSDANGAN (姓名,学年度,学期,科目,平均)VALUES ('王老师','2024-2025','第二学期','语文',75)"}
            INSERTTABLE(sql, conn)
        Next
    End Sub

    ' A file picked in the tree is the one printed and named in the delete question.
    <Fact>
    Public Sub ThePickedFileIsPrintedAndNamed()
        Dim f As New MY_JSDANGAN
        f.Show()
        Dialogs.Answering(Sub()
                              f.TreeView1.SelectedNode = f.TreeView1.Nodes(0)
                              f.MY_DELE.PerformClick()
                          End Sub, DialogResult.No)
        Assert.Equal({"是否删除王老师 2024-2025第一学期本记录"}, Dialogs.Shown)
        Dim viewer As ReportViewer = ReportWindow.Print(f, f.Button5)
        Assert.Equal("JWGL.教师业务表.rdlc    SCHOOLNAME: XX市XX学校 | 70", ReportWindow.Got(viewer, "平均"))
    End Sub

    ' The first subject can be picked for a new file and gets its figures (80 and 60: mean 70, both
    ' pass, none below the struggling line of 30).
    <Fact>
    Public Sub ANewFileOfTheFirstSubjectGetsItsFigures()
        INSERTTABLE("DELETE FROM JSDANGAN", conn)
        Using f As New MY_JSDANGAN
            f.Show()
            f.MY_ADD.PerformClick()
            f.XYDCOMM.SelectedIndex = f.XYDCOMM.FindStringExact("2024-2025")
            f.xqcass.SelectedIndex = 0
            f.KEZU.SelectedIndex = f.KEZU.FindStringExact("语文")
            Dialogs.Answering(Sub() f.MY_SAVE.PerformClick())
        End Using
        Dim saved As DataRow = READTABLE("SELECT * FROM JSDANGAN", conn).Rows(0)
        Assert.Equal({"语文", "70", "初一(1)", "100", "0", "0"}, {"科目", "平均", "任教班级", "合格率", "学困率", "校学困率"}.Select(Function(c) saved(c).ToString()))
    End Sub

    ' Changing the term to and fro while editing lists the term's awards once.
    <Fact>
    Public Sub TermChangeWhileEditingListsTheAwardsOnce()
        For Each award As String In {"'第一学期','甲奖'", "'第二学期','乙奖'"}
            INSERTTABLE("INSERT INTO HUJITAB (学年度,学期,奖名,班别,姓名,类别)VALUES ('2024-2025'," & award & ",'初一(1)','王老师','教师')", conn)
        Next
        Using f As New MY_JSDANGAN
            f.Show()
            f.TreeView1.SelectedNode = f.TreeView1.Nodes(0)
            f.MY_EDIT.PerformClick()
            f.xqcass.SelectedIndex = 1
            f.xqcass.SelectedIndex = 0
            Assert.Equal({" 1:初一(1)王老师甲奖"}, f.JSJL.Lines.Where(Function(l) l <> ""))
        End Using
    End Sub
End Class

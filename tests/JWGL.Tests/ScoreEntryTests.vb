' Score entry (addqs, addqs_dk) through the forms' own buttons, on 初一(1) with three
' students and the subjects 语文, 数学, 英语 added as MY_KM adds them.
Public Class ScoreEntryTests
    ''' <summary>
    ''' Each test gets its own database. The constructor seeds it before the form is built.
    ''' </summary>
    Private ReadOnly conn As String = TestDatabase.Fresh()

    Public Sub New()
        ' A class count of 3 and one exam type, 期中, which the messages below name.
        For Each sql As String In {"INSERT INTO NEJ (年级)VALUES ('初一')", "INSERT INTO PBJ (班数)VALUES (3)", "INSERT INTO KSRX (考试类型)VALUES ('期中')"}
            INSERTTABLE(sql, conn)
        Next
        For Each km As String In {"语文", "数学", "英语"}
            INSERTTABLE("INSERT INTO KM (科目,满分)VALUES ('" & km & "',100)", conn)
            ' Each subject gets its KM row and its XSQS score column together.
            ALTERTABLEBOOT("ALTER TABLE XSQS ADD " & km & " float null ", conn)
        Next
        For Each name As String In {"张一", "张二", "张三"}
            ' 类别 0 puts the three students in 初一(1), the class the sheets below are for.
            INSERTTABLE("INSERT INTO XSXJ (姓名,班别,类别)VALUES ('" & name & "','初一(1)',0)", conn)
        Next
    End Sub

    Private Function Scores() As String
        ' The XSQS rows are taken in ID order, as name and the three subject scores. A null score
        ' prints as nothing, so 张一,90,, means only 语文 is set.
        Return String.Join(";", READTABLE("SELECT * FROM XSQS ORDER BY ID", conn).Rows.Cast(Of DataRow)().Select(
                           Function(r) r("姓名") & "," & r("语文").ToString() & "," & r("数学").ToString() & "," & r("英语").ToString()))
    End Function

    <Fact>
    Public Sub AddqsCreatesTheSheetShowsItsStudentsAndSavesTypedScores()
        Using f As New addqs
            Dialogs.Answering(Sub()
                                  f.Show()
                                  ' Button1 creates the empty score sheet for the class. Its
                                  ' success message is the first one expected below.
                                  f.Button1.PerformClick()
                                  ' Scores are typed straight into the grid cells. Nothing reaches
                                  ' XSQS until Button4.
                                  f.qsGridView.Rows(0).Cells("语文").Value = 90
                                  f.qsGridView.Rows(1).Cells("数学").Value = 75.5
                                  f.Button4.PerformClick()
                              End Sub, DialogResult.Yes)
            Assert.Equal({f.XYDCOMM.Text & "第一学期期中初一(1)成绩空表新增成功", "是否更新" & f.XYDCOMM.Text & "第一学期初一(1)期中成绩数据", "更新完毕"}, Dialogs.Shown)
            Assert.Equal({"张一", "张二", "张三"}, f.qsGridView.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value))
        End Using
        ' The IDs follow insertion order, so the rows come back as 张一, 张二, 张三 with only the two
        ' typed cells set.
        Assert.Equal("张一,90,,;张二,,75.5,;张三,,,", Scores())
    End Sub

    <Fact>
    Public Sub AddqsDkShowsOneSubjectAndSavesIt()
        Using f As New addqs_dk
            Dialogs.Answering(Sub()
                                  f.Show()
                                  For Each name As String In {"张一", "张二", "张三"}
                                      ' addqs_dk does not create the sheet, so the rows are
                                      ' inserted here after the form shows, using the year the
                                      ' form itself picked.
                                      INSERTTABLE("INSERT INTO XSQS (姓名,班别,学年度,学期,考试类型,学生ID)VALUES ('" & name & "','初一(1)','" & f.XYDCOMM.Text & "','第一学期','期中',0)", conn)
                                  Next
                                  ' Index 1 is 数学, the second subject seeded. The grid then holds
                                  ' only 姓名 and that subject.
                                  f.OBJKM.SelectedIndex = 1
                                  ' Row 2 is 张三, so only that student's 数学 gets a value.
                                  f.qsGridView.Rows(2).Cells("数学").Value = 88
                                  f.Button4.PerformClick()
                              End Sub, DialogResult.Yes)
            Assert.Equal({"是否保存更新" & f.XYDCOMM.Text & "第一学期初一(1)期中成绩数据", "更新完毕"}, Dialogs.Shown)
            Assert.Equal({"姓名", "数学"}, f.qsGridView.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.Name))
        End Using
        Assert.Equal("张一,,,;张二,,,;张三,,88,", Scores())
    End Sub
End Class

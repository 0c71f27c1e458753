Imports System.IO

' Teacher appraisal (MY_JSYWKH) and its weights (MY_JSYWKHQZ), through the forms' own
' buttons on a fresh database. The weights file is the program's own, in Application.StartupPath.
Public Class AppraisalTests
    Implements IDisposable

    Private ReadOnly conn As String = TestDatabase.Fresh()
    Private ReadOnly weightFile As String = Application.StartupPath + "\JWGLQUZH.998"

    Public Sub New()
        File.Delete(weightFile)
        Module1.ID_STR_loca = ""
        schoolname = "XX市XX学校"
        For Each name As String In {"张三", "李四"}
            INSERTTABLE("INSERT INTO JSDATA (姓名) VALUES ('" & name & "')", conn)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(weightFile)
        JWGL.My.MyProject.Forms.MY_JSYWKHQZ = Nothing
    End Sub

    ' The appraisal form on 2024-2025, the given term, with the teacher picked.
    Private Function Open(ByVal teacher As String, Optional ByVal term As String = "第一学期") As MY_JSYWKH
        Dim form As New MY_JSYWKH()
        Dialogs.Answering(Sub()
                              form.Show()
                              form.XYDCOMM.Text = "2024-2025"
                              form.xqcass.Text = term
                              form.TreeView1.SelectedNode = form.TreeView1.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = teacher)
                          End Sub)
        Return form
    End Function

    ' 增加, ratings with the designer weights, 保存: 思想政治 良 10×0.8, 上课计量 不足 5×0.6,
    ' 培优补差 良 3×0.8, 学生评价 差 3×0.4, 均分情况 二等奖 5×0.8, 其他加分 2.
    Private Sub Score(ByVal form As MY_JSYWKH)
        form.MY_ADD.PerformClick()
        form.SD1.SelectedIndex = 1
        form.SN2.SelectedIndex = 2
        form.SQ4.SelectedIndex = 1
        form.SQ6.SelectedIndex = 3
        form.SC1.SelectedIndex = 1
        form.C7.Text = "2"
        Dialogs.Answering(Sub() form.MY_SAVE.PerformClick())
    End Sub

    Private Function Stored(ByVal fields As String, Optional ByVal term As String = "第一学期") As String
        Dim rows As DataTable = READTABLE("SELECT " & fields & " FROM JSYWKH WHERE 学期='" & term & "' ORDER BY ID", conn)
        Return String.Join(",", rows.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray)))
    End Function

    <Fact>
    Public Sub ScoringATeacherAddsTheWeightedRatingsAndSavesThem()
        Using form As MY_JSYWKH = Open("张三")
            Score(form)
            Assert.Equal({"新增成功保存"}, Dialogs.Shown)
            Assert.Equal("8 3 3.6 6 20.6", String.Join(" ", form.DD.Text, form.NN.Text, form.QQ.Text, form.CC.Text, form.XQ11.Text))
            Assert.True(form.TreeView1.SelectedNode.Checked)
        End Using
        Assert.Equal("2024-2025 第一学期 张三 良 8 不足 3 良 2.4 差 1.2 20.6", Stored("学年度,学期,姓名,思想政治,思政分,上课计量,上课分,培优补差,培优分,学生评价,学评分,学期总分"))
    End Sub

    ' SQ4 sits beside 培优补差 and SQ6 beside 学生评价: an edit saves each there and shows it back.
    <Fact>
    Public Sub EditKeepsEachRatingUnderItsOwnLabel()
        Using form As MY_JSYWKH = Open("张三")
            Score(form)
            form.MY_EDIT.PerformClick()
            form.SQ4.SelectedIndex = 2
            Dialogs.Answering(Sub() form.MY_SAVE.PerformClick())
            Assert.Equal("中 1.8 差 1.2", Stored("培优补差,培优分,学生评价,学评分"))
            Dialogs.Answering(Sub()
                                  form.TreeView1.SelectedNode = form.TreeView1.Nodes(1)
                                  form.TreeView1.SelectedNode = form.TreeView1.Nodes(0)
                              End Sub)
            Assert.Equal("中 1.8 差 1.2", String.Join(" ", form.SQ4.Text, form.Q4.Text, form.SQ6.Text, form.Q6.Text))
        End Using
    End Sub

    ' A rating typed with a quote is saved as typed, on add and on edit, and an emptied score as 0.
    <Fact>
    Public Sub TypedQuotesAndEmptyScoresAreSaved()
        Using form As MY_JSYWKH = Open("张三")
            form.MY_ADD.PerformClick()
            form.SD1.Text = "良'"
            form.C7.Text = ""
            Dialogs.Answering(Sub() form.MY_SAVE.PerformClick())
            Assert.Equal({"新增成功保存"}, Dialogs.Shown)
            form.MY_EDIT.PerformClick()
            form.SD2.Text = "中'"
            Dialogs.Answering(Sub() form.MY_SAVE.PerformClick())
            Assert.Equal({"编辑成功保存"}, Dialogs.Shown)
        End Using
        Assert.Equal("良' 中' 0", Stored("思想政治,师德师风,其他分"))
    End Sub

    ' With no file the designer weights score; 权重参数设置 opens the weight form, whose 保存
    ' writes the file and hands the weights to the open form; a form opened later reads the file.
    <Fact>
    Public Sub WeightsSavedInTheWeightFormAreTheOnesScoredWith()
        Dim form As MY_JSYWKH = Open("张三")
        form.MY_ADD.PerformClick()
        form.SD1.SelectedIndex = 1
        Assert.Equal("8", form.D1.Text)
        Dim setter As New Timer With {.Interval = 50}
        AddHandler setter.Tick, Sub()
                                    For Each weights As MY_JSYWKHQZ In Application.OpenForms.OfType(Of MY_JSYWKHQZ)().Where(Function(f) f.Visible).ToList()
                                        setter.Stop()
                                        weights.D1.Text = "20"
                                        weights.MY_SAVE.PerformClick()
                                        weights.Close()
                                    Next
                                End Sub
        setter.Start()
        Dialogs.Answering(Sub() form.Button4.PerformClick())
        setter.Dispose()
        Assert.Equal({"权重参数成功保存"}, Dialogs.Shown)
        Assert.Equal({"20", "5", "5", "5"}, File.ReadAllLines(weightFile).Take(4))
        Assert.Equal(31, File.ReadAllLines(weightFile).Length)
        form.SD1.SelectedIndex = 2
        Assert.Equal("12", form.D1.Text)
        form.Dispose()

        Module1.QUZH = New String(30) {}
        Using again As MY_JSYWKH = Open("张三"), weights As New MY_JSYWKHQZ()
            again.MY_ADD.PerformClick()
            again.SD1.SelectedIndex = 3
            Assert.Equal("8", again.D1.Text)
            weights.Show()
            Assert.Equal("20", weights.D1.Text)
        End Using
    End Sub

    ' Ties share a rank and the next rank skips past them; the bands (20% 优秀, 60% 合格, 15%
    ' 基本合格, 5% 不合格 of 5) go by rank, so both teachers ranked 1st are 优秀.
    <Fact>
    Public Sub RankingATermSharesTiedRanksAndGrades()
        For Each row As String In {"'甲', 90", "'乙', 90", "'丙', 85", "'丁', 80", "'戊', 70"}
            INSERTTABLE("INSERT INTO JSYWKH (学年度, 学期, 姓名, 学期总分) VALUES ('2024-2025', '第一学期', " & row & ")", conn)
        Next
        Using form As MY_JSYWKH = Open("张三")
            Dialogs.Answering(Sub() form.Button1.PerformClick())
        End Using
        Assert.Equal({"学期统计完毕，请查询结果"}, Dialogs.Shown)
        Assert.Equal("1 优秀,1 优秀,3 合格,4 合格,5 基本合格", Stored("学期排名,学期等级"))
    End Sub

    ' The second term ranks the year too: 全年总分 = 0.5 × first term + 0.5 × second term.
    <Fact>
    Public Sub RankingTheSecondTermRanksTheYear()
        For Each row As String In {"'第一学期', '甲', 80", "'第一学期', '乙', 90", "'第二学期', '甲', 100", "'第二学期', '乙', 80", "'第二学期', '丙', 70"}
            INSERTTABLE("INSERT INTO JSYWKH (学年度, 学期, 姓名, 学期总分) VALUES ('2024-2025', " & row & ")", conn)
        Next
        Using form As MY_JSYWKH = Open("张三", "第二学期")
            Dialogs.Answering(Sub() form.Button1.PerformClick())
        End Using
        Assert.Equal({"全年统计完毕，请查询结果"}, Dialogs.Shown)
        Assert.Equal("90 1 优秀,85 2 合格,35 3 基本合格", Stored("全年总分,全年排名,全年等级", "第二学期"))
    End Sub

    <Fact>
    Public Sub DeleteAsksFirstThenRemovesTheTermRecord()
        Using form As MY_JSYWKH = Open("张三")
            Score(form)
            Dialogs.Answering(Sub() form.MY_DELE.PerformClick(), DialogResult.No)
            Assert.Equal("20.6", Stored("学期总分"))
            Dialogs.Answering(Sub() form.MY_DELE.PerformClick(), DialogResult.Yes)
            Assert.Equal({"是否删除张三2024-2025第一学期业务量化考核数据", "成功删除"}, Dialogs.Shown.Take(2))
            Assert.Equal("", Stored("学期总分"))
            Assert.False(form.TreeView1.Nodes(0).Checked)
        End Using
    End Sub

    <Fact>
    Public Sub CancelDropsTheEditAndShowsTheStoredRow()
        Using form As MY_JSYWKH = Open("张三")
            Score(form)
            form.MY_EDIT.PerformClick()
            form.SD1.SelectedIndex = 3
            Assert.Equal("4", form.D1.Text)
            form.MY_CLA.PerformClick()
            Assert.Equal("良 8 20.6", String.Join(" ", form.SD1.Text, form.D1.Text, form.XQ11.Text))
            Assert.False(form.SD1.Enabled)
            Assert.False(form.MY_SAVE.Enabled)
            Assert.True(form.MY_EDIT.Enabled)
        End Using
        Assert.Equal("良 8", Stored("思想政治,思政分"))
    End Sub

    ' The report gets the school name, the 31 weights and the four section sums, and the teacher's
    ' row, or with 打印全部记录 every row of the year and term.
    <Theory>
    <InlineData(False, "张三")>
    <InlineData(True, "李四,张三")>
    Public Sub PersonalPrintHandsTheReportTheRowAndTheWeights(ByVal all As Boolean, ByVal names As String)
        INSERTTABLE("INSERT INTO JSYWKH (学年度, 学期, 姓名, 学期总分) VALUES ('2024-2025', '第一学期', '李四', 50)", conn)
        INSERTTABLE("INSERT INTO JSYWKH (学年度, 学期, 姓名, 学期总分) VALUES ('2024-2025', '第二学期', '王五', 60)", conn)
        Dim form As MY_JSYWKH = Open("张三")
        Score(form)
        form.CheckBox1.Checked = all
        Assert.Equal("JWGL.教师业务量化表.rdlc    SCHOOLNAME: XX市XX学校 10 5 5 5 5 5 5 5 5 5 5 5 3 3 3 3 3 5 5 5 5 1 0.8 0.6 0.4 0.5 0.5 0.2 0.6 0.15 0.05 20 40 20 20 | " & names,
                     Got(Print(form, form.Button3), "姓名"))
    End Sub

    <Fact>
    Public Sub PersonalPrintOfATeacherWithoutRecordOpensNoReport()
        Dim form As MY_JSYWKH = Open("张三")
        Assert.Null(Print(form, form.Button3))
        Assert.Equal({"无业务量化考核数据"}, Dialogs.Shown)
    End Sub

    ' 打印报表 hands the grid printer the term's list, best first.
    <Fact>
    Public Sub ReportPrintsTheTermListThroughTheGridPrinter()
        For Each row As String In {"'第一学期', '甲', 80", "'第一学期', '乙', 90", "'第二学期', '丙', 70"}
            INSERTTABLE("INSERT INTO JSYWKH (学年度, 学期, 姓名, 学期总分) VALUES ('2024-2025', " & row & ")", conn)
        Next
        Using form As MY_JSYWKH = Open("张三")
            Dim closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick, Sub()
                                        For Each preview As PrintPreviewDialog In Application.OpenForms.OfType(Of PrintPreviewDialog)().Where(Function(f) f.Visible).ToList()
                                            preview.Close()
                                        Next
                                    End Sub
            closer.Start()
            Dialogs.Answering(Sub() form.Button2.PerformClick())
            closer.Dispose()
        End Using
        Assert.Equal("XX市XX学校2024-2025第一学期教师业务考核表", MYP.Title)
        Assert.Equal("乙 90,甲 80", String.Join(",", MYP.MyDataGridView.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("姓名").Value & " " & r.Cells("学期总分").Value)))
    End Sub
End Class

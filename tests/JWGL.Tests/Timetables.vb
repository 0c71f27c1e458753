' A small school and its timetable made through the program's own forms (JSREKE, MY_PAKE), for the
' timetable tests.
Public Module Timetables
    ' Grades 初一/初二 of two classes each, five teachers; assignments through JSREKE. 钱七 teaches
    ' both grades; 孙八's twelve 体育 lessons exceed 5 days x 2 a day, so some stay unplaced.
    Public Sub EnterSchool()
        For Each sql As String In {"INSERT INTO NEJ (年级) VALUES ('初一')", "INSERT INTO NEJ (年级) VALUES ('初二')",
                                   "INSERT INTO PBJ (班数) VALUES (2)", "INSERT INTO TEZHKMTAB (特种课) VALUES ('班会')",
                                   "INSERT INTO KM (科目) VALUES ('语文')", "INSERT INTO KM (科目) VALUES ('数学')",
                                   "INSERT INTO KM (科目) VALUES ('英语')", "INSERT INTO KM (科目) VALUES ('体育')"}
            INSERTTABLE(sql, SQLDATACONNSTRING)
        Next
        For Each name As String In {"张三", "李四", "王五", "钱七", "孙八"}
            INSERTTABLE("INSERT INTO JSDATA (姓名) VALUES ('" & name & "')", SQLDATACONNSTRING)
        Next
        Dim f As New JSREKE
        f.Show()
        Assign(f, "初一", "张三", "语文", 5, True, 1, 2)
        Assign(f, "初一", "李四", "数学", 5, True, 1, 2)
        Assign(f, "初二", "王五", "语文", 5, True, 1, 2)
        Assign(f, "初二", "李四", "数学", 5, True, 1, 2)
        Assign(f, "初一", "钱七", "英语", 4, False, 1)
        Assign(f, "初二", "钱七", "英语", 4, False, 1)
        Assign(f, "初二", "孙八", "体育", 12, False, 2)
        f.Close()
    End Sub

    Private Sub Assign(ByVal f As JSREKE, ByVal grade As String, ByVal teacher As String, ByVal subject As String,
                       ByVal count As Integer, ByVal main As Boolean, ByVal ParamArray classes() As Integer)
        f.NEJBOX.Text = grade : f.JSNAME.Text = teacher : f.KMBOX.Text = subject
        f.SKCOUN.Text = count.ToString() : f.CheckBox1.Checked = main
        For Each c As Integer In classes
            f.DataGridView2.Rows(c - 1).Cells("选择").Value = True
        Next
        Dialogs.Answering(Sub() f.Button1.PerformClick(), DialogResult.Yes)
    End Sub

    ' Opens the form modally as the menu does and runs body in it; gives what body threw.
    Public Function InDialog(ByVal f As MY_PAKE, ByVal body As Action) As Exception
        Dim failure As Exception = Nothing
        Dim shown As EventHandler = Sub()
                                        Try
                                            body()
                                        Catch ex As Exception
                                            failure = ex
                                        Finally
                                            f.BeginInvoke(New MethodInvoker(AddressOf f.Close))
                                        End Try
                                    End Sub
        AddHandler f.Shown, shown
        Dialogs.Answering(Sub() f.ShowDialog(), DialogResult.Yes)
        RemoveHandler f.Shown, shown
        Return failure
    End Function

    ' 系统排课 for the whole school, or for one grade with 按年级排 ticked.
    Public Function Run(ByVal f As MY_PAKE, ByVal grade As String) As Exception
        Return InDialog(f, Sub()
                               f.CheckBox3.Checked = grade <> ""
                               f.NEJBOX.Text = grade
                               f.Button1.PerformClick()
                           End Sub)
    End Function
End Module

''' <summary>
''' Manages student punishment records in a WinForms form: on load it fills grade, class and
''' school-year pickers, then shows the records for the chosen year and term in DataGridView1.
''' Clicking a grid row copies it into the edit boxes and remembers its ID, which the update and
''' delete handlers need. The add handler looks up the student's ID by class and name before
''' inserting. A successful add or delete reloads the grid through LOADDATA. That reload resets the
''' remembered ID to 0, so another row click is needed before the next update or delete.
''' </summary>
Public Class MY_XSCHUFA
    Dim CHMYINDEX As Integer = 0 '当前行号
    Dim CHMYNAMESTR As String = "" '姓名
    Dim CHMYDESTR As String = "" '时间
    ''' <summary>
    ''' A value of 0 means no row is picked, and the update and delete handlers refuse to run; only
    ''' a grid row click sets a real ID.
    ''' </summary>
    Dim CHMYDESTRID As Integer = 0 '数据表ID

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal, for example
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SQLSTR(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    Private Sub MY_BZR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '班级录入代码


        my_sql = "SELECT * FROM NEJ "
        NEJBOX.Items.Clear() '添加年级下拉选项
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)

        ' An empty grade table ends loading here, so the class, school-year and record lists stay
        ' unfilled and LOADDATA is not called.
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")
            Exit Sub
        End If

        If (adonej.Rows.Count <> 0) Then
            For i As Integer = 0 To adonej.Rows.Count - 1 Step 1
                NEJBOX.Items.Add(Trim(adonej.Rows(i).Item("年级"))) '添加年级下拉选项

            Next i

        End If


        ' Rows(0) exists here because an empty table already exited above.
        If (IsDBNull(adonej.Rows(0).Item("年级")) = False) Then
            NEJBOX.Text = Trim(adonej.Rows(0).Item("年级"))
        End If

            my_sql = "SELECT * FROM PBJ "
            OBJPB.Items.Clear() '清空
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            If adonej.Rows.Count = 0 Then
                MsgBox("请输入班级数据")
                Exit Sub
            End If

            Dim bbb As Integer = 0
            If (adonej.Rows.Count <> 0) Then
                ' Only the first PBJ row is read; its 班数 of, say, 3 gives the class items "(1)",
                ' "(2)" and "(3)".
                bbb = adonej.Rows(0).Item("班数")
                Dim c As Integer = 0
                For c = 1 To bbb Step 1 '添加下拉选项
                    OBJPB.Items.Add("(" & c & ")")
                Next


                ' Selecting the first class raises OBJPB_SelectedIndexChanged, which fills the
                ' student name list through loadxsname.
                OBJPB.SelectedIndex = 0

            End If

            Dim MyDate As Date = DateTime.Now
            Dim MY_myuseday As Integer = MyDate.Year
            Dim MY_mymonth As Integer = MyDate.Month

            XYDCOMM.Items.Clear()

            ' January to July belong to the school year that began the previous autumn. In May
            ' 2024 the last item is "2023-2024"; in September 2024 it is "2024-2025". Both lists
            ' start from 2020.
            If (MY_mymonth >= 1) And (MY_mymonth <= 7) Then '今年的1月-7月，到去年的1--7月



                For i As Integer = 2020 To MY_myuseday
                    XYDCOMM.Items.Add(Trim(Str(i - 1)) & "-" & Trim(Str(i)))

                Next

            Else
                For i As Integer = 2020 To MY_myuseday
                    XYDCOMM.Items.Add(Trim(Str(i)) & "-" & Trim(Str(i + 1)))
                Next


            End If

            ' Picks the newest school year so that the LOADDATA call below shows the current
            ' year's records.
            XYDCOMM.SelectedIndex = XYDCOMM.Items.Count - 1

            LOADDATA()

        End Sub
    Public Sub loadxsname()
        XSNAME.Text = ""
        XSNAME.Items.Clear() '清空
        ' The class key joins grade and class text, so a grade "高一" with "(2)" gives "高一(2)", the
        ' form stored in 班别.
        mynej = Trim(NEJBOX.Text) & Trim(OBJPB.Text)
        my_sql = "SELECT 姓名 FROM XSXJ where 班别='" & SQLSTR(mynej) & "'  AND 类别=0"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' With no students the name box is left empty and the first-row default below is skipped.
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入学生名单")
            Exit Sub
        End If

        If (adonej.Rows.Count <> 0) Then
            For i As Integer = 0 To adonej.Rows.Count - 1 Step 1
                XSNAME.Items.Add(Trim(adonej.Rows(i).Item("姓名"))) '添加学生名单下拉选项

            Next i

        End If

        If (IsDBNull(adonej.Rows(0).Item("姓名")) = False) Then
            XSNAME.Text = Trim(adonej.Rows(0).Item("姓名"))
        End If
    End Sub
    Public Sub LOADDATA()
        Dim MYLEIBIE As String = "学生"
        Dim myxn As String = Trim(XYDCOMM.Text)
        Dim MYxq As String = Trim(xqcass.Text)
        ' Rows are filtered by school year, term and the fixed 类别 '学生'; only the year and term
        ' come from the form and are quoted with SQLSTR.
        my_sql = "SELECT ID,学年度,学期,班别,姓名,处分内容,处分等级,处分时间,撤消时间 FROM XSJSCHUFA where 学年度='" & SQLSTR(myxn) & "' AND 学期='" & SQLSTR(MYxq) & "' AND 类别='" & MYLEIBIE & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If (adonej.Rows.Count <> 0) Then
            DataGridView1.DataSource = adonej
            CHMYINDEX = 0
            ' Clearing the selected ID after every reload makes update and delete wait for a fresh
            ' row click, so they never act on a row that is gone.
            CHMYDESTRID = 0
            CHMYNAMESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("学年度").Value.ToString)
            CHMYDESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("学期").Value.ToString)
            ' The ID column stays in the bound data for the click and update handlers but is
            ' hidden from the user.
            DataGridView1.Columns("ID").Visible = False
            Button4.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
        Else
            Button4.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        mynej = Trim(NEJBOX.Text) & Trim(OBJPB.Text)
        Dim myxn As String = Trim(XYDCOMM.Text)
        Dim MYxq As String = Trim(xqcass.Text)
        If (Trim(hujiname.Text) = "") Then
            MsgBox("请录入处分内容")
            Exit Sub
        End If
        If (Trim(Trim(hutime.Text)) = "") Then
            MsgBox("请录入处分日期")
            Exit Sub
        End If
        ' If several students in the class share the name, the insert below takes the ID of the
        ' first row returned.
        my_sql = "SELECT ID,姓名 FROM XSXJ where 班别='" & SQLSTR(mynej) & "' AND 类别=0 AND 姓名='" & SQLSTR(Trim(XSNAME.Text)) & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("所选择班级无学籍数据")
            Exit Sub
        End If
        Dim MYID As Integer = adonej.Rows(0).Item("ID")
        my_sql = "INSERT INTO XSJSCHUFA (学年度,学期,班别,姓名,处分内容,处分等级,处分时间,撤消时间,学生ID,类别)" & _
        "VALUES ('" & SQLSTR(myxn) & "','" & SQLSTR(MYxq) & "','" & SQLSTR(mynej) & "','" & SQLSTR(Trim(XSNAME.Text)) & "','" & SQLSTR(Trim(hujiname.Text)) & "','" & SQLSTR(Trim(dengji.Text)) & "','" & SQLSTR(Trim(hutime.Text)) & "','" & SQLSTR(Trim(CHEXIAO.Text)) & "'," & MYID & ",'学生')"


        ' INSERTTABLE is also used for the UPDATE and DELETE statements below; its Boolean result
        ' picks the success or failure message.
        If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then
            MsgBox("新增处分信息成功")
            LOADDATA()
        Else
            MsgBox("新增处分信息不成功")
            Exit Sub
        End If



    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If (CHMYDESTRID = 0) Then
            MsgBox("请在表中选择更新的数据")
            Exit Sub
        End If
        If (Trim(hujiname.Text) = "") Then
            MsgBox("请录入获奖内容")
            Exit Sub
        End If
        If (Trim(hutime.Text) = "") Then
            MsgBox("请录入获奖日期")
            Exit Sub
        End If


        ' CHMYNAMESTR holds the student name here when a row click set it, as the ID check above
        ' requires.
        If MsgBox("是否更新选择  " & CHMYNAMESTR & "  的处分信息", MsgBoxStyle.YesNo, "更新") = MsgBoxResult.No Then
            Exit Sub
        End If

        my_sql = "UPDATE XSJSCHUFA SET 处分内容='" & SQLSTR(Trim(hujiname.Text)) & "',  处分等级='" & SQLSTR(Trim(dengji.Text)) & "', 处分时间='" & SQLSTR(Trim(hutime.Text)) & "',  撤消时间='" & SQLSTR(Trim(CHEXIAO.Text)) & "'  where ID=" & CHMYDESTRID
        If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then

            MsgBox("数据成功更新", , "成功")
            ' Updates the grid in place instead of reloading, in the row with CHMYDESTRID (a header
            ' click may have sorted the grid since it was picked).
            For Each r As DataGridViewRow In DataGridView1.Rows
                ' If no row matches, CHMYINDEX keeps the index of the clicked row.
                If r.Cells("ID").Value = CHMYDESTRID Then CHMYINDEX = r.Index
            Next
            DataGridView1.Rows(CHMYINDEX).Cells("处分内容").Value = Trim(hujiname.Text)
            DataGridView1.Rows(CHMYINDEX).Cells("处分等级").Value = Trim(dengji.Text)
            DataGridView1.Rows(CHMYINDEX).Cells("处分时间").Value = Trim(hutime.Text)
            DataGridView1.Rows(CHMYINDEX).Cells("撤消时间").Value = Trim(CHEXIAO.Text)
        Else
            MsgBox("数据不能更新", , "错误")

            Exit Sub
        End If
    End Sub


    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' A click on the column header row gives -1 and is ignored.
        If (e.RowIndex = -1) Then
            Exit Sub
        End If
        CHMYINDEX = e.RowIndex
        CHMYNAMESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("姓名").Value.ToString)
        CHMYDESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("处分时间").Value.ToString)
        ' The ID text is converted to Integer when assigned, giving the key used by the UPDATE and
        ' DELETE statements.
        CHMYDESTRID = Trim(DataGridView1.Rows(CHMYINDEX).Cells("ID").Value.ToString)
        hujiname.Text = Trim(DataGridView1.Rows(CHMYINDEX).Cells("处分内容").Value.ToString)
        dengji.Text = Trim(DataGridView1.Rows(CHMYINDEX).Cells("处分等级").Value.ToString)
        hutime.Text = Trim(DataGridView1.Rows(CHMYINDEX).Cells("处分时间").Value.ToString)
        CHEXIAO.Text = Trim(DataGridView1.Rows(CHMYINDEX).Cells("撤消时间").Value.ToString)
        XSNAME.Text = CHMYNAMESTR


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If (CHMYDESTRID = 0) Then
            MsgBox("请在表中选择数据")
            Exit Sub
        End If

        ' The prompt shows the student name joined with the punishment time saved by the last row
        ' click.
        If MsgBox("是否删除选择的" & Trim(CHMYNAMESTR & CHMYDESTR) & "本记录", MsgBoxStyle.YesNo, "删除") = MsgBoxResult.Yes Then
            my_sql = "DELETE FROM XSJSCHUFA  where ID=" & CHMYDESTRID
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then
                MsgBox("成功删除")
                ' Reloading removes the deleted row and sets the selected ID back to 0.
                LOADDATA()
            Else
                MsgBox("不能删除")
            End If

        Else
            Exit Sub
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If Not (IsNothing(DataGridView1)) Then
            ' The title takes year and term from the first row; all rows share them because
            ' LOADDATA filters on both.
            CHMYNAMESTR = Trim(DataGridView1.Rows(0).Cells("学年度").Value.ToString)
            CHMYDESTR = Trim(DataGridView1.Rows(0).Cells("学期").Value.ToString)
            MYP.Rowzoom = 100
            MYP.Title = CHMYNAMESTR & CHMYDESTR & "学生处分信息表"
            ' Year and term are hidden only while the preview runs and are shown again afterwards,
            ' so the title holds them once instead of in every row.
            DataGridView1.Columns("学年度").Visible = False
            DataGridView1.Columns("学期").Visible = False
            MYP.MyDataGridView = DataGridView1
            MYP.PrintPreview()
            DataGridView1.Columns("学年度").Visible = True
            DataGridView1.Columns("学期").Visible = True
            Exit Sub
        End If
    End Sub

    Private Sub OBJPB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OBJPB.SelectedIndexChanged
        ' Changing the class refills the student names for the new class.
        loadxsname()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Requeries after the school year or term has been changed, since changing them does not
        ' reload the grid.
        LOADDATA()
    End Sub
End Class

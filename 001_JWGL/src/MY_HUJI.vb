''' <summary>
''' Records student awards in HUJITAB (rows with 类别 '学生') and lists, edits, deletes and prints them
''' for one school year and term. On load, the grade, class, teacher and school-year pickers are
''' filled from NEJ, PBJ, JSDATA and the current date, and then LOADDATA fills the grid. Picking a
''' class runs loadxsname, which lists that class's students from XSXJ. Clicking a grid row copies
''' the row into the inputs and stores its ID in CHMYDESTRID. Update and delete refuse to run while
''' that ID is 0, and LOADDATA sets it back to 0, so a row must be clicked again after every reload.
''' </summary>
Public Class MY_HUJI
    ''' <summary>
    ''' Grid row index of the current selection, used by Button3 to patch that row after an update.
    ''' </summary>
    Dim CHMYINDEX As Integer = 0
    ''' <summary>
    ''' CHMYNAMESTR and CHMYDESTR form the text of the delete prompt. LOADDATA sets them to the
    ''' first row's 学年度 and 学期, and a cell click sets them to the row's 姓名 and 时间.
    ''' </summary>
    Dim CHMYNAMESTR As String = ""
    Dim CHMYDESTR As String = ""
    ''' <summary>
    ''' HUJITAB ID of the clicked row. A value of 0 means no row is picked.
    ''' </summary>
    Dim CHMYDESTRID As Integer = 0

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Each lookup table is checked in turn. If one is empty, a message is shown, TYBT disables all
    ''' five buttons and loading stops, so the later pickers and the grid stay empty.
    ''' </summary>
    Private Sub MY_BZR_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        my_sql = "SELECT * FROM NEJ "
        NEJBOX.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count() = 0 Then

            MsgBox("请输入年级数据")
            Call TYBT()
            Exit Sub

        End If

        If adonej.Rows.Count() <> 0 Then

            For i = 0 To adonej.Rows.Count() - 1

                NEJBOX.Items.Add(Trim(adonej.Rows(i)("年级")))

            Next

        End If

        ' Rows(0) exists here because an empty table already left the method above.
        If Not IsDBNull(adonej.Rows(0).Item("年级")) Then

            NEJBOX.Text = Trim(adonej.Rows(0).Item("年级"))

        End If

        my_sql = "SELECT * FROM PBJ "
        OBJPB.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count() = 0 Then

            MsgBox("请输入班级数据")
            Call TYBT()
            Exit Sub

        End If

        If adonej.Rows.Count() <> 0 Then

            ' Only the first PBJ row's 班数 is read. A value of 3 gives the items (1), (2) and (3).
            Dim studentheadcount As Integer = adonej.Rows(0).Item("班数")
            Dim j As Integer = 0
            For j = 1 To studentheadcount Step 1

                OBJPB.Items.Add("(" & j & ")")

            Next

            ' After Clear the index is -1, so setting it to 0 raises SelectedIndexChanged, which
            ' fills the student list through loadxsname.
            OBJPB.SelectedIndex = 0

        End If

        my_sql = "SELECT 姓名 FROM JSDATA "
        JSNAME.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count() = 0 Then

            MsgBox("请输入教师名单")
            Call TYBT()
            Exit Sub

        End If

        If adonej.Rows.Count() <> 0 Then

            For i = 0 To adonej.Rows.Count() - 1

                JSNAME.Items.Add(Trim(adonej.Rows(i)("姓名")))

            Next

        End If

        If Not IsDBNull(adonej.Rows(0).Item("姓名")) Then


            JSNAME.Text = Trim(adonej.Rows(0).Item("姓名"))

        End If

        Dim mydata As Date = Date.Now
        Dim myyear, mymonth As Integer

        myyear = mydata.Year
        mymonth = mydata.Month

        XYDCOMM.Items.Clear()

        ' January to July belongs to the school year that began the previous autumn. In March
        ' 2024 the list runs 2019-2020 … 2023-2024; in September 2024 it runs 2020-2021 …
        ' 2024-2025.
        If mymonth >= 1 And mymonth <= 7 Then

            For i = 2020 To myyear

                XYDCOMM.Items.Add(Trim(Str(i - 1)) + "-" + Trim(Str(i)))

            Next

        Else

            For i = 2020 To myyear

                XYDCOMM.Items.Add(Trim(Str(i)) + "-" + Trim(Str(i + 1)))

            Next

        End If

        ' Selects the last, newest school year before the grid is loaded.
        XYDCOMM.SelectedIndex = XYDCOMM.Items.Count - 1
        Call LOADDATA()

    End Sub

    ''' <summary>
    ''' Disables every action button, including add and refresh, when reference data is missing.
    ''' </summary>
    Sub TYBT()

        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = False

    End Sub

    Sub loadxsname()

        XSNAME.Text = ""
        XSNAME.Items.Clear()
        ' The class key is the grade text followed by the class item, e.g. G and (2) give G(2),
        ' which is compared with 班别. 类别=0 limits the result to rows of that type.
        mynej = Trim(NEJBOX.Text) + Trim(OBJPB.Text)
        my_sql = "SELECT 姓名 FROM XSXJ where 班别='" & SqlText(mynej) & "'  AND 类别=0"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count() = 0 Then

            MsgBox("请输入学生名单")
            Exit Sub

        End If

        If adonej.Rows.Count() <> 0 Then

            For i = 0 To adonej.Rows.Count() - 1

                XSNAME.Items.Add(Trim(adonej.Rows(i)("姓名")))

            Next

        End If

        If Not IsDBNull(adonej.Rows(0).Item("姓名")) Then

            XSNAME.Text = Trim(adonej.Rows(0).Item("姓名"))

        End If

    End Sub

    ''' <summary>
    ''' Binds the grid to the awards for the picked school year and xqcass term. When rows are
    ''' found, it hides ID and enables update, delete and print. When none are found, it clears the
    ''' grid and disables those three buttons. Button1 and Button5 are not touched.
    ''' </summary>
    Sub LOADDATA()

        Dim leix, xqc, nien As String
        leix = "学生"
        nien = Trim(XYDCOMM.Text)
        xqc = Trim(xqcass.Text)
        my_sql = "SELECT ID,学年度,学期,班别,姓名,奖名,等级,时间,指导教师 FROM HUJITAB where 学年度='" & SqlText(nien) & "' AND 学期='" & SqlText(xqc) & "' AND 类别='" & leix & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count() <> 0 Then

            DataGridView1.DataSource = adonej
            CHMYINDEX = 0
            CHMYDESTRID = 0
            ' Sets the prompt texts from the first row until a row is clicked.
            CHMYNAMESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("学年度").Value.ToString())
            CHMYDESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("学期").Value.ToString())
            DataGridView1.Columns("ID").Visible = False
            Button3.Enabled = True
            Button2.Enabled = True
            Button4.Enabled = True

        Else

            DataGridView1.DataSource = Nothing
            Button3.Enabled = False
            Button2.Enabled = False
            Button4.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Adds an award for the student picked in XSNAME. Award name and date must be non-blank. The
    ''' student's XSXJ ID is stored as 学生ID, and the grid is reloaded on success.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        Dim hardstr As String
        Dim xqc, nien As String
        mynej = Trim(NEJBOX.Text) + Trim(OBJPB.Text)
        nien = Trim(XYDCOMM.Text)
        xqc = Trim(xqcass.Text)

        hardstr = Trim(hujiname.Text)
        If hardstr = "" Then

            MsgBox("请录入获奖内容")
            Exit Sub

        End If

        hardstr = Trim(Trim(hutime.Text))
        If hardstr = "" Then

            MsgBox("请录入获奖日期")
            Exit Sub

        End If

        ' If two students in the class share a name, the ID of the first returned row is used.
        my_sql = "SELECT ID,姓名 FROM XSXJ where 班别='" & SqlText(mynej) & "' AND 类别=0 AND 姓名='" & SqlText(Trim(XSNAME.Text)) & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count() = 0 Then

            MsgBox("所选择班级无学籍数据")
            Exit Sub

        End If

        Dim studentid As Integer = adonej.Rows(0).Item("ID")
        Dim leix As String

        leix = "学生"
        my_sql = "INSERT INTO HUJITAB (学年度,学期,班别,姓名,奖名,等级,时间,指导教师,学生ID,类别)VALUES ('" & SqlText(nien) & "','" & SqlText(xqc) & "','" & SqlText(mynej) & "','" & SqlText(Trim(XSNAME.Text)) & "','" & SqlText(Trim(hujiname.Text)) & "','" & SqlText(Trim(dengji.Text)) & "','" & SqlText(Trim(hutime.Text)) & "','" & SqlText(Trim(JSNAME.Text)) & "'," & studentid & ",'" & leix & "')"
        If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

            MsgBox("新增奖励信息成功")
            Call LOADDATA()
        Else

            MsgBox("新增奖励信息不成功")
        End If

    End Sub

    ''' <summary>
    ''' Changes only the award name, level, time and teacher of the picked row. Year, term, class
    ''' and student stay as stored, even if the pickers were changed.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

        Dim hardstr As String

        If CHMYDESTRID = 0 Then

            MsgBox("请在表中选择更新的数据")
            Exit Sub

        End If


        hardstr = Trim(hujiname.Text)
        If hardstr = "" Then

            MsgBox("请录入获奖内容")
            Exit Sub

        End If

        hardstr = Trim(hutime.Text)
        If hardstr = "" Then

            MsgBox("请录入获奖日期")
            Exit Sub

        End If

        ' Answering No leaves the database and the grid untouched.
        If MsgBox("是否更新本记录的获得奖项的时间，等级，奖名，指导教师", MsgBoxStyle.YesNo, "更新") = MsgBoxResult.No Then

            Exit Sub
        End If

        my_sql = "UPDATE HUJITAB SET 奖名='" & SqlText(Trim(hujiname.Text)) & "', " & _
        " 等级='" & SqlText(Trim(dengji.Text)) & "', " & _
        "时间='" & SqlText(Trim(hutime.Text)) & "', " & _
        " 指导教师='" & SqlText(Trim(JSNAME.Text)) & "' " & _
        " where ID=" & CHMYDESTRID

        If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

            MsgBox("数据成功更新", MsgBoxStyle.OkOnly, "成功")

            ' The grid row with CHMYDESTRID is patched in place instead of reloading, so the current
            ' position is kept (a header click may have sorted the grid since it was picked).
            For Each r As DataGridViewRow In DataGridView1.Rows
                If r.Cells("ID").Value = CHMYDESTRID Then CHMYINDEX = r.Index
            Next
            DataGridView1.Rows(CHMYINDEX).Cells("奖名").Value = Trim(hujiname.Text)
            DataGridView1.Rows(CHMYINDEX).Cells("等级").Value = Trim(dengji.Text)
            DataGridView1.Rows(CHMYINDEX).Cells("时间").Value = Trim(hutime.Text)
            DataGridView1.Rows(CHMYINDEX).Cells("指导教师").Value = Trim(JSNAME.Text)

        Else

            MsgBox("数据不能更新", MsgBoxStyle.OkOnly, "错误")
        End If

    End Sub

    ''' <summary>
    ''' A header click gives RowIndex -1. That case only resets the index to 0 and keeps the
    ''' previously picked ID.
    ''' </summary>
    Private Sub DataGridView1_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        CHMYINDEX = e.RowIndex
        If CHMYINDEX = -1 Then

            CHMYINDEX = 0
        Else

            CHMYNAMESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("姓名").Value.ToString())
            CHMYDESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("时间").Value.ToString())
            CHMYDESTRID = CInt(Trim(DataGridView1.Rows(CHMYINDEX).Cells("ID").Value.ToString()))

            ' Copies the stored values into the inputs, so an update starts from the row's current
            ' data.
            hujiname.Text = Trim(DataGridView1.Rows(CHMYINDEX).Cells("奖名").Value.ToString())
            dengji.Text = Trim(DataGridView1.Rows(CHMYINDEX).Cells("等级").Value.ToString())
            hutime.Text = Trim(DataGridView1.Rows(CHMYINDEX).Cells("时间").Value.ToString())
            JSNAME.Text = Trim(DataGridView1.Rows(CHMYINDEX).Cells("指导教师").Value.ToString())
            XSNAME.Text = CHMYNAMESTR
        End If

    End Sub

    ''' <summary>
    ''' Deletes the picked row after a Yes answer. The reload on success sets CHMYDESTRID back to 0,
    ''' so the same ID is not deleted twice without a new click.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        If CHMYDESTRID = 0 Then

            MsgBox("请在表中选择数据")
            Exit Sub

        End If

        If MsgBox("是否删除选择的" + Trim(CHMYNAMESTR + CHMYDESTR) + "本记录", MsgBoxStyle.YesNo, "删除") = MsgBoxResult.Yes Then

            my_sql = "DELETE FROM HUJITAB  where ID=" & CHMYDESTRID
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                MsgBox("成功删除")
                Call LOADDATA()
            Else

                MsgBox("不能删除")
            End If

        End If


    End Sub

    ''' <summary>
    ''' The print title is built from the first row's year and term. Those two columns are hidden
    ''' only while the preview runs, since the title already carries them.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click

        If Not IsNothing(DataGridView1) Then

            CHMYNAMESTR = Trim(DataGridView1.Rows(0).Cells("学年度").Value.ToString())
            CHMYDESTR = Trim(DataGridView1.Rows(0).Cells("学期").Value.ToString())
            ' Rowzoom, Title and MyDataGridView are set before PrintPreview is called.
            MYP.Rowzoom = 100
            MYP.Title = CHMYNAMESTR + CHMYDESTR + "学生获奖信息表"
            DataGridView1.Columns("学年度").Visible = False
            DataGridView1.Columns("学期").Visible = False
            MYP.MyDataGridView = DataGridView1
            MYP.PrintPreview()
            DataGridView1.Columns("学年度").Visible = True
            DataGridView1.Columns("学期").Visible = True

        End If


    End Sub

    ''' <summary>
    ''' Each class change refills the student list and selects that class's first student.
    ''' </summary>
    Private Sub OBJPB_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles OBJPB.SelectedIndexChanged
        Call loadxsname()
    End Sub

    ''' <summary>
    ''' Reloads the grid after the year or term picker has been changed.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click

        Call LOADDATA()

    End Sub
End Class

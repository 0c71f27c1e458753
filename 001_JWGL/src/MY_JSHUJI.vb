''' <summary>
''' Records, edits, deletes and prints teacher awards in the HUJITAB table for a chosen school year
''' and term. On load it fills the teacher list from JSDATA and builds the school-year list, then
''' LOADDATA queries awards whose 类别 is '教师' and binds them to the grid. Clicking a grid row copies
''' its values into the edit boxes and stores its ID in CHMYDESTRID. The update and delete buttons
''' refuse to run while CHMYDESTRID is 0, and LOADDATA resets it to 0, so every reload needs a fresh
''' row click. Text from the boxes passes through SQLSTR before it is placed into SQL.
''' </summary>
Public Class MY_JSHUJI
    Dim CHMYINDEX As Integer = 0
    Dim CHMYNAMESTR As String = ""
    Dim CHMYDESTR As String = ""

    Dim CHMYDESTRID As Integer = 0
    Private Sub MY_BZR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim thisdatetime As DateTime
        Dim YY As Integer
        Dim MM As Integer
        ''================================取现在的日期
        my_sql = "SELECT * FROM JSDATA ORDER BY ID ASC"
        JSNAME.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' With no teachers, all five buttons are disabled and the rest of the load is skipped, so
        ' the school-year list and the grid stay empty.
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入教师名单")
            TYBT()
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            For j As Integer = 0 To adonej.Rows.Count - 1
                JSNAME.Items.Add(Trim(adonej.Rows(j)("姓名")))
            Next
        End If
        ' Reading Rows(0) is safe here because the empty case already exited above.
        If IsDBNull(adonej.Rows(0)("姓名")) = False Then
            JSNAME.Text = Trim(adonej.Rows(0)("姓名"))
        End If
        thisdatetime = DateTime.Now
        YY = thisdatetime.Year
        MM = thisdatetime.Month
        XYDCOMM.Items.Clear()
        ' Months 1 to 7 belong to the school year that began the previous calendar year. For
        ' example, March 2024 ends the list with "2023-2024", while September 2024 ends it with
        ' "2024-2025". The list always starts from 2020.
        If MM >= 1 And MM <= 7 Then
            For j As Integer = 2020 To YY
                XYDCOMM.Items.Add(Trim(Str(j - 1)) + "-" + Trim(Str(j)))
            Next
        Else
            For j As Integer = 2020 To YY
                XYDCOMM.Items.Add(Trim(Str(j)) + "-" + Trim(Str(j + 1)))
            Next
        End If
        ' Selecting the last entry (the current school year) must come before LOADDATA, because
        ' LOADDATA reads XYDCOMM.Text for its query.
        XYDCOMM.SelectedIndex = XYDCOMM.Items.Count - 1
        LOADDATA()

    End Sub
    Sub TYBT()
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        Button1.Enabled = False
        Button5.Enabled = False
    End Sub
    Private Function SQLSTR(ByVal s As String) As String
        ' Doubles each single quote so the value stays inside its SQL string literal, e.g. O'Neil
        ' becomes O''Neil.
        Return Replace(s, "'", "''")
    End Function
    Sub LOADDATA()

        Dim xymyy As String
        Dim xqcas As String
        Dim my_leibie As String
        my_leibie = "教师"
        xymyy = Trim(XYDCOMM.Text)
        xqcas = Trim(xqcass.Text)
        my_sql = "SELECT ID,学年度,学期,姓名,奖名,等级,时间 " _
            & " FROM HUJITAB where 学年度='" & SQLSTR(xymyy) & "' AND 学期='" & SQLSTR(xqcas) _
            & "' AND 类别='" & my_leibie & "'"
        ' Clearing the selected ID forces the user to click a row again before updating or
        ' deleting, since the reloaded grid may no longer hold the old row.
        CHMYDESTRID = 0
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            DataGridView1.DataSource = adonej
            CHMYINDEX = 0
            ' Only runs when rows exist, so Rows(0) is present; these year and term values are
            ' later overwritten by a row click.
            CHMYNAMESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("学年度").Value.ToString())
            CHMYDESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("学期").Value.ToString())
            DataGridView1.Columns("ID").Visible = False
            Button3.Enabled = True
            Button2.Enabled = True
            Button4.Enabled = True
        Else
            Button3.Enabled = False
            Button2.Enabled = False
            Button4.Enabled = False
            DataGridView1.DataSource = Nothing
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim xymyy As String
        Dim xqcas As String
        Dim JSIDSTR As Integer
        xymyy = Trim(XYDCOMM.Text)
        xqcas = Trim(xqcass.Text)
        If Trim(hujiname.Text) = "" Then
            MsgBox("请录入获奖内容")
            Exit Sub
        End If
        If Trim(Trim(hutime.Text)) = "" Then
            MsgBox("请录入获奖日期")
            Exit Sub
        End If
        my_sql = "SELECT ID,姓名 FROM JSDATA where 姓名='" & SQLSTR(Trim(JSNAME.Text)) & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("教师名单中没有该教师")
            Exit Sub
        End If
        ' With duplicate teacher names, the first match's ID is used; it is stored in the 学生ID
        ' column of the award.
        JSIDSTR = adonej.Rows(0)("ID")
        my_sql = "INSERT INTO HUJITAB (学年度,学期,姓名,奖名,等级,时间,学生ID,类别)" _
        & "VALUES ('" & SQLSTR(xymyy) & "','" & SQLSTR(xqcas) & "','" & SQLSTR(Trim(JSNAME.Text)) & "','" & SQLSTR(Trim(hujiname.Text)) & "','" & SQLSTR(Trim(dengji.Text)) & "','" & SQLSTR(Trim(hutime.Text)) & "'," & JSIDSTR & ",'教师')"
        If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then
            MsgBox("新增奖励信息成功", MsgBoxStyle.OkOnly)
            ' Reloading shows the new row but also clears the current selection.
            Call LOADDATA()
        Else
            MsgBox("新增奖励信息不成功", MsgBoxStyle.OkOnly)
        End If
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If CHMYDESTRID = 0 Then
            MsgBox("请在表中选择更新的数据")
            Exit Sub
        End If
        If Trim(hujiname.Text) = "" Then
            MsgBox("请录入获奖内容")
            Exit Sub
        End If
        If Trim(hutime.Text) = "" Then
            MsgBox("请录入获奖日期")
            Exit Sub
        End If
        ' Only 奖名, 等级 and 时间 are written; a changed teacher name, year or term is not applied to
        ' the record.
        If MsgBox("是否更新本记录的获得奖项的 时间，等级，奖名", MsgBoxStyle.YesNo, "更新") = MsgBoxResult.No Then
            Exit Sub
        End If
        my_sql = "UPDATE HUJITAB SET 奖名='" & SQLSTR(Trim(hujiname.Text)) & "',  等级='" & SQLSTR(Trim(dengji.Text)) & "', 时间='" & SQLSTR(Trim(hutime.Text)) & "'   where ID=" & CHMYDESTRID
        If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then
            MsgBox("数据成功更新", MsgBoxStyle.OkOnly, "成功")
            ' The edited cells are patched in place instead of reloading, in the row with CHMYDESTRID
            ' (a header click may have sorted the grid since it was picked).
            For Each r As DataGridViewRow In DataGridView1.Rows
                If r.Cells("ID").Value = CHMYDESTRID Then CHMYINDEX = r.Index
            Next
            DataGridView1.Rows(CHMYINDEX).Cells("奖名").Value = Trim(hujiname.Text)
            DataGridView1.Rows(CHMYINDEX).Cells("等级").Value = Trim(dengji.Text)
            DataGridView1.Rows(CHMYINDEX).Cells("时间").Value = Trim(hutime.Text)
        Else

            MsgBox("数据不能更新", MsgBoxStyle.OkOnly, "错误")
        End If
    End Sub
    Private Sub DataGridView1_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        CHMYINDEX = e.RowIndex
        ' A header click gives row index -1; the index falls back to 0 and the earlier selection
        ' in CHMYDESTRID is kept.
        If CHMYINDEX = -1 Then
            CHMYINDEX = 0
            Exit Sub
        End If
        CHMYNAMESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("姓名").Value.ToString())
        CHMYDESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("时间").Value.ToString())
        ' The grid's hidden ID column supplies the key that the update and delete statements use
        ' in their WHERE clause.
        CHMYDESTRID = CInt(Trim(DataGridView1.Rows(CHMYINDEX).Cells("ID").Value.ToString()))
        hujiname.Text = Trim(DataGridView1.Rows(CHMYINDEX).Cells("奖名").Value.ToString())
        dengji.Text = Trim(DataGridView1.Rows(CHMYINDEX).Cells("等级").Value.ToString())
        hutime.Text = Trim(DataGridView1.Rows(CHMYINDEX).Cells("时间").Value.ToString())
        ' Setting the teacher box means a following Add would create an award for the same
        ' teacher.
        JSNAME.Text = CHMYNAMESTR
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If CHMYDESTRID = 0 Then
            MsgBox("请在表中选择数据")
            Exit Sub
        End If
        ' CHMYNAMESTR and CHMYDESTR hold the teacher name and award date here, because the row
        ' click that set CHMYDESTRID also set them.
        If MsgBox("是否删除选择的" + Trim(CHMYNAMESTR + CHMYDESTR) + "本记录", MsgBoxStyle.YesNo, "删除") = MsgBoxResult.Yes Then
            my_sql = "DELETE FROM HUJITAB  where ID=" & CHMYDESTRID
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then
                MsgBox("成功删除", MsgBoxStyle.OkOnly)
                Call LOADDATA()
            Else

                MsgBox("不能删除", MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If IsNothing(DataGridView1) = True Then
            Exit Sub
        End If
        ' Year and term are taken from the first row to build the print title; every row shares
        ' them because LOADDATA filters on both.
        CHMYNAMESTR = Trim(DataGridView1.Rows(0).Cells("学年度").Value.ToString())
        CHMYDESTR = Trim(DataGridView1.Rows(0).Cells("学期").Value.ToString())
        MYP.Rowzoom = 100
        MYP.Title = CHMYNAMESTR + CHMYDESTR + "教师获奖信息表"

        ' The year and term columns are hidden during the preview because the title already
        ' carries them, then shown again after PrintPreview returns.
        DataGridView1.Columns("学年度").Visible = False
        DataGridView1.Columns("学期").Visible = False
        MYP.MyDataGridView = DataGridView1
        MYP.PrintPreview()
        DataGridView1.Columns("学年度").Visible = True
        DataGridView1.Columns("学期").Visible = True
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' A manual reload picks up a changed year or term and also clears the selected record.
        LOADDATA()
    End Sub
End Class

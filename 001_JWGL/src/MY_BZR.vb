''' <summary>
''' A Windows Forms window that keeps BZRTAB records, each linking a class, school year and term to
''' a teacher from JSDATA, along with boy, girl and total student counts taken from XSXJ. On load it
''' fills the grade, class, teacher and school-year lists from NEJ, PBJ and JSDATA. If any of those
''' tables is empty, it disables the buttons and stops. LOADDATA then shows the records for the
''' chosen year and term. The selected row, set by LOADDATA or a grid click, is held in the CH*
''' fields. Update and delete need that row's ID to be non-zero, and update clears it afterwards, so
''' each update needs a fresh selection.
''' </summary>
Public Class MY_BZR
    ''' <summary>
    ''' Index of the selected grid row, used by update to write the new values back into that row.
    ''' </summary>
    Dim CHMYINDEX As Integer = 1
    Dim CHMYNAMESTR As String = ""
    Dim CHMYDESTR As String = ""
    Dim CHMYDESTRBK As String = ""
    ''' <summary>
    ''' ID of the selected record. Zero means no row is selected, and both update and delete refuse
    ''' to run.
    ''' </summary>
    Dim CHID As Integer = 0

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal, so O'Neil becomes
    ''' O''Neil. Numbers and the ID are appended to the SQL without it.
    ''' </summary>
    Private Function SqlText(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    Private Sub MY_BZR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        my_sql = "SELECT * FROM NEJ "
        NEJBOX.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")
            TYBT()
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            For qrj = 0 To adonej.Rows.Count - 1
                NEJBOX.Items.Add(Trim(adonej.Rows(qrj).Item("年级")))
            Next
        End If
        ' Row 0 exists here because an empty NEJ exits above. The first grade becomes the default
        ' selection.
        If Not IsDBNull(adonej.Rows(0).Item("年级")) Then
            NEJBOX.Text = Trim(adonej.Rows(0).Item("年级"))
        End If

        my_sql = "SELECT * FROM PBJ "
        OBJPB.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入班级数据")
            TYBT()
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            ' Only the first PBJ row's class count is read. With 班数 = 3 the list is (1), (2), (3),
            ' 全级, and the chosen item is appended to the grade text to form the class name.
            Dim P As Integer = adonej.Rows(0).Item("班数")
            Dim i As Integer = 0
            For i = 1 To P
                OBJPB.Items.Add("(" & i & ")")
            Next
            OBJPB.Items.Add("全级")
            OBJPB.SelectedIndex = 0
        End If
        my_sql = "SELECT 姓名 FROM JSDATA "
        JSNAME.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入教师名单")
            TYBT()
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            For qrj = 0 To adonej.Rows.Count - 1
                JSNAME.Items.Add(Trim(adonej.Rows(qrj).Item("姓名")))
            Next
        End If
        If Not IsDBNull(adonej.Rows(0).Item("姓名")) Then
            JSNAME.Text = Trim(adonej.Rows(0).Item("姓名"))
        End If

        Dim nowtime As DateTime = Date.Now()
        Dim mtimeY As Integer = nowtime.Year
        Dim mtimeM As Integer = nowtime.Month
        XYDCOMM.Items.Clear()
        ' From January to July the current year is treated as the end of the school year. In
        ' March 2024 the last item is "2023-2024"; in October 2024 it is "2024-2025".
        If mtimeM >= 1 And mtimeM <= 7 Then
            For tmj = 2020 To mtimeY
                XYDCOMM.Items.Add(Trim(Str(tmj - 1)) & "-" & Trim(Str(tmj)))
            Next
        Else
            For tmj = 2020 To mtimeY
                XYDCOMM.Items.Add(Trim(Str(tmj)) & "-" & Trim(Str(tmj + 1)))
            Next
        End If
        ' Selects the newest school year, so it must run before LOADDATA, which filters on this
        ' text.
        XYDCOMM.SelectedIndex = XYDCOMM.Items.Count - 1
        LOADDATA()

    End Sub
    ''' <summary>
    ''' Disables all five buttons. LOADDATA re-enables only Button2, Button3 and Button4, and only
    ''' when it finds rows.
    ''' </summary>
    Public Sub TYBT()
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        Button1.Enabled = False
        Button5.Enabled = False
    End Sub
    ''' <summary>
    ''' Loads the records matching the current year and term texts. When rows exist it selects the
    ''' first row, so CHID is non-zero. Otherwise it clears the grid and CHID and disables update,
    ''' delete and print.
    ''' </summary>
    Public Sub LOADDATA()
        Dim xyd_comm = Trim(XYDCOMM.Text)
        Dim xqc_ass = Trim(xqcass.Text)
        my_sql = "SELECT ID,学年度,学期,班别,男生,女生,总人数,班主任 FROM BZRTAB where 学年度='" & SqlText(xyd_comm) & "' AND 学期='" & SqlText(xqc_ass) & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            DataGridView1.DataSource = adonej
            CHMYINDEX = 0
            CHMYNAMESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("学年度").Value.ToString)
            CHMYDESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("学期").Value.ToString)
            CHMYDESTRBK = Trim(DataGridView1.Rows(CHMYINDEX).Cells("班别").Value.ToString)
            ' Relies on implicit conversion of the trimmed text to Integer. The ID column is
            ' hidden but still read here and on cell click.
            CHID = Trim(DataGridView1.Rows(CHMYINDEX).Cells("ID").Value.ToString)
            DataGridView1.Columns("ID").Visible = False
            Button2.Enabled = True
            Button3.Enabled = True
            Button4.Enabled = True
        Else
            CHID = 0
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            DataGridView1.DataSource = Nothing
            Exit Sub
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The class name is the grade text plus the class item, for example the grade text
        ' followed by "(2)". The same string is used for the duplicate check and the insert.
        mynej = Trim(NEJBOX.Text) & Trim(OBJPB.Text)
        Dim xyd_comm = Trim(XYDCOMM.Text)
        Dim xqc_ass = Trim(xqcass.Text)
        my_sql = "SELECT 学年度,学期,班别,男生,女生,总人数,班主任 FROM BZRTAB where 班别='" & SqlText(mynej) & "' AND 学年度='" & SqlText(xyd_comm) & "' AND 学期='" & SqlText(xqc_ass) & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' Only one record is allowed per class, year and term, so an existing match blocks the
        ' insert.
        If adonej.Rows.Count <> 0 Then
            MsgBox(xyd_comm & xqc_ass & mynej & "班主任信息已存在,只能更新数据！")
            Exit Sub
        End If

        Dim MY_BOY As Integer = 0
        Dim MY_ALL As Integer = 0
        ' For 全级, every student whose 班别 starts with the grade text is counted. In both branches
        ' only rows with 类别 = 0 count.
        If Trim(OBJPB.Text) = "全级" Then

            my_sql = "SELECT 性别,班别 FROM XSXJ where 班别 LIKE '" & SqlText(Trim(NEJBOX.Text)) & "%'  AND 类别=0"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            MY_ALL = adonej.Rows.Count
            my_sql = "SELECT 性别,班别 FROM XSXJ where 性别='男' AND 班别 LIKE '" & SqlText(Trim(NEJBOX.Text)) & "%'  AND 类别=0"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            MY_BOY = adonej.Rows.Count
        Else
            my_sql = "SELECT 性别,班别 FROM XSXJ where 班别='" & SqlText(mynej) & "'  AND 类别=0"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            MY_ALL = adonej.Rows.Count
            my_sql = "SELECT 性别,班别 FROM XSXJ where 性别='男' AND 班别='" & SqlText(mynej) & "'   AND 类别=0"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            MY_BOY = adonej.Rows.Count
        End If
        ' Girls are total minus 男, so any other 性别 value counts as a girl. For example, 40
        ' students with 22 男 gives 18.
        Dim MY_GIRL As Integer = MY_ALL - MY_BOY
        ' An entry is refused whenever the total is zero. A class with only girls
        ' is accepted.
        If MY_ALL = 0 Then
            MsgBox("所选择班级人数为0，下次再新增加!")
            Exit Sub
        End If
        my_sql = "INSERT INTO BZRTAB (学年度,学期,班别,男生,女生,总人数,班主任)VALUES ('" & SqlText(xyd_comm) & "','" & SqlText(xqc_ass) & "','" & SqlText(mynej) _
            & "'," & MY_BOY & "," & MY_GIRL & "," & MY_ALL & ",'" & SqlText(Trim(JSNAME.Text)) & "')"
        ' On success the reload moves the selection back to the first row.
        If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then
            MsgBox("新增班主任信息成功")
            LOADDATA()
        Else
            MsgBox("新增班主任信息不成功")
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If CHID = 0 Then
            MsgBox("请在表中选择更新的班级")
            Exit Sub
        End If
        If MsgBox("是否更新" & Trim(CHMYDESTRBK) & "本记录", MsgBoxStyle.YesNo, "更新") _
            = MsgBoxResult.No Then Exit Sub
        Dim MY_BOY As Integer = 0
        Dim MY_GIRL As Integer = 0
        Dim MY_ALL As Integer = 0
        ' Takes everything after the first two characters, so "XX全级" yields "全级". The grade is
        ' then assumed to be the first two characters. A grade name of another length falls to the
        ' single-class branch.
        If Mid(CHMYDESTRBK, 3, CHMYDESTRBK.Length - 2) = "全级" Then
            Dim nej As String = Mid(CHMYDESTRBK, 1, 2)
            my_sql = "SELECT 性别,班别 FROM XSXJ where 班别 LIKE '" & SqlText(nej) & "%'  AND 类别=0"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            MY_ALL = adonej.Rows.Count

            my_sql = "SELECT 性别,班别 FROM XSXJ where 性别='男' AND 班别 LIKE '" & SqlText(nej) & "%'  AND 类别=0"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            MY_BOY = adonej.Rows.Count
            MY_GIRL = MY_ALL - MY_BOY
            ' Only the counts and the teacher change. The teacher comes from the current JSNAME
            ' selection, not from the stored row.
            my_sql = "UPDATE BZRTAB SET 男生=" & MY_BOY & ",  女生=" & MY_GIRL & ", 总人数=" & MY_ALL & ", 班主任='" & SqlText(Trim(JSNAME.Text)) & "'" _
            & "  where ID=" & CHID

        Else
            my_sql = "SELECT 性别,班别 FROM XSXJ where 班别='" & SqlText(CHMYDESTRBK) & "'  AND 类别=0"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            MY_ALL = adonej.Rows.Count
            my_sql = "SELECT 性别,班别 FROM XSXJ where 性别='男' AND 班别='" & SqlText(CHMYDESTRBK) & "'   AND 类别=0"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            MY_BOY = adonej.Rows.Count
            MY_GIRL = MY_ALL - MY_BOY

            my_sql = "UPDATE BZRTAB SET 男生=" & MY_BOY & ",  女生=" & MY_GIRL & ", 总人数=" & MY_ALL & ",  班主任='" & SqlText(Trim(JSNAME.Text)) & "'" _
            & "  where ID=" & CHID
        End If

        If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then
            MsgBox("数据成功更新", , "成功")
            ' Writes the new values into the selected grid row instead of reloading, so the grid
            ' shows them without a new query.
            DataGridView1.Rows(CHMYINDEX).Cells("男生").Value = MY_BOY
            DataGridView1.Rows(CHMYINDEX).Cells("女生").Value = MY_GIRL
            DataGridView1.Rows(CHMYINDEX).Cells("总人数").Value = MY_ALL
            DataGridView1.Rows(CHMYINDEX).Cells("班主任").Value = Trim(JSNAME.Text)

        Else
            MsgBox("数据不能更新", , "错误")
        End If
        ' Cleared whether or not the update succeeded, so the next update or delete needs another
        ' row click.
        CHID = 0
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' A header click gives RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        CHMYINDEX = e.RowIndex
        CHMYNAMESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("学年度").Value.ToString)
        CHMYDESTR = Trim(DataGridView1.Rows(CHMYINDEX).Cells("学期").Value.ToString)
        CHMYDESTRBK = Trim(DataGridView1.Rows(CHMYINDEX).Cells("班别").Value.ToString)
        CHID = Trim(DataGridView1.Rows(CHMYINDEX).Cells("ID").Value.ToString)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If CHID = 0 Then
            MsgBox("请在表中选择班级")
            Exit Sub
        End If
        If MsgBox("是否删除" & Trim(CHMYDESTRBK) & "本记录", MsgBoxStyle.YesNo, "删除") _
            = MsgBoxResult.Yes Then
            ' Deletes by ID. The reload that follows resets the selection to the first remaining
            ' row.
            my_sql = "DELETE FROM BZRTAB  where ID=" & CHID
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then
                MsgBox("成功删除" + Trim(CHMYDESTRBK))
                LOADDATA()
            Else
                MsgBox("不能删除" + Trim(CHMYDESTRBK))
            End If
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If IsNothing(DataGridView1) Then Exit Sub
        ' The title's year and term come from row 0, not the clicked row. Every displayed row
        ' shares them because LOADDATA filters on both.
        CHMYNAMESTR = Trim(DataGridView1.Rows(0).Cells("学年度").Value.ToString)
        CHMYDESTR = Trim(DataGridView1.Rows(0).Cells("学期").Value.ToString)
        ' Prints the grid itself through MYP at 100 zoom, with the school name in front of the
        ' title.
        MYP.Rowzoom = 100
        MYP.Title = schoolname & CHMYNAMESTR & CHMYDESTR & "班主任名单"
        MYP.MyDataGridView = DataGridView1
        MYP.PrintPreview()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Reloads using the current year and term texts, which also resets the selection to the
        ' first row.
        LOADDATA()
    End Sub
End Class

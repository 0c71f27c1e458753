''' <summary>
''' Maintains teaching assignments in table JCBW2 (year, term, class, teacher, subject, lesson
''' count, type) through a form. Load fills the grade, class, teacher, subject and school-year lists
''' from NEJ, PBJ, JSDATA and KM, and disables every action button when any of these lists is empty.
''' LOADDATA shows the year and term's rows, filtered by class or by teacher, and can offer to copy
''' first-term rows into the second term through ADDDATA. A grid click stores the row's ID and
''' values in the form fields, which delete and update then act on. The shared my_sql and adonej are
''' overwritten by each query, so each method reads results right after its own READTABLE call.
''' </summary>
Public Class JSREKE
    ''' <summary>
    ''' Grid row index of the last clicked record; Button3 writes the updated values back into this
    ''' row.
    ''' </summary>
    Dim CHMYINDEX As Integer = 0
    Dim JSSHNAME As String = ""
    Dim SHKMNAME As String = ""
    Dim SHKMINT As Integer = 0
    Dim SHKMCASS As String = ""
    ''' <summary>
    ''' ID of the selected JCBW2 row; 0 means nothing is selected, and LOADDATA resets it to 0 after
    ''' each reload.
    ''' </summary>
    Dim CHMYDESTRID As Integer = 0
    Private Sub JSREKE_Load(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs _
                            ) Handles MyBase.Load
        my_sql = "SELECT * FROM NEJ "
        Me.NEJBOX.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim i As Integer
        ' With no grades the form stops here, so the class, teacher, subject and year lists below
        ' are never filled.
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")
            Call tybt()
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            For i = 0 To adonej.Rows.Count - 1
                Me.NEJBOX.Items.Add(Trim(adonej.Rows(i)("年级")))
            Next
        End If
        ' The first grade row becomes the default text.
        If IsDBNull(adonej.Rows(0)("年级")) = False Then
            Me.NEJBOX.Text = Trim(adonej.Rows(0)("年级"))
        End If
        '----------------已添加年级进入年级框--------------

        '------------进入班级选择下拉列表框中--------------
        my_sql = "SELECT * FROM PBJ "
        Me.OBJPB.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入班级数据")
            Call tybt()
            Exit Sub
        End If
        Dim dtb = New DataTable()
        dtb.Columns.Add("班级")
        If adonej.Rows.Count <> 0 Then
            ' Only the first PBJ row's 班数 is used; for example 3 gives "(1)", "(2)" and "(3)",
            ' both in OBJPB and as grid rows.
            Dim bsum As Integer = adonej.Rows(0)("班数")
            Dim j As Integer = 0
            For j = 1 To bsum
                Dim R = dtb.NewRow()
                R.Item("班级") = "(" & j & ")"
                OBJPB.Items.Add("(" & j & ")")
                dtb.Rows.Add(R)
            Next j
            OBJPB.SelectedIndex = 0
            DataGridView2.DataSource = dtb
            DataGridView2.Columns("班级").ReadOnly = True
        End If
        '-------------------------------------
        my_sql = "SELECT 姓名 FROM JSDATA "
        Me.JSNAME.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入教师名单")
            Call tybt()
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            For i = 0 To adonej.Rows.Count - 1
                Me.JSNAME.Items.Add(Trim(adonej.Rows(i)("姓名")))
            Next
        End If
        If IsDBNull(adonej.Rows(0)("姓名")) = False Then
            Me.JSNAME.Text = Trim(adonej.Rows(0)("姓名"))
        End If
        '-------------------------------------
        my_sql = "SELECT 科目 FROM KM "
        Me.KMBOX.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入科目")
            Call tybt()
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            For i = 0 To adonej.Rows.Count - 1
                Me.KMBOX.Items.Add(Trim(adonej.Rows(i)("科目")))
            Next
        End If
        If IsDBNull(adonej.Rows(0)("科目")) = False Then
            Me.KMBOX.Text = Trim(adonej.Rows(0)("科目"))
        End If
        '-------------------------------------
        Dim thisY As Date = Now()
        Dim YY As Integer = thisY.Year
        Dim Mon As Integer = thisY.Month
        Me.XYDCOMM.Items.Clear()
        Dim j2 As Integer = 0

        ' From January to July the school year began in the previous calendar year: in March 2022
        ' the list runs 2019-2020 to 2021-2022, while from August it runs 2020-2021 to 2022-2023.
        If Mon >= 1 And Mon <= 7 Then
            For j2 = 2020 To YY
                Me.XYDCOMM.Items.Add(Trim(Str(j2 - 1)) & "-" & Trim(Str(j2)))
            Next j2
        Else
            For j2 = 2020 To YY
                Me.XYDCOMM.Items.Add(Trim(Str(j2)) & "-" & Trim(Str(j2 + 1)))
            Next j2
        End If
        ' The newest school year is preselected.
        Me.XYDCOMM.SelectedIndex = Me.XYDCOMM.Items.Count - 1
    End Sub
    ''' <summary>
    ''' Turns off the five action buttons so that no query or write can run without the base data.
    ''' </summary>
    Sub tybt()
        Me.Button1.Enabled = False
        Me.Button2.Enabled = False
        Me.Button3.Enabled = False
        Me.Button4.Enabled = False
        Me.Button5.Enabled = False
    End Sub

    Sub LOADDATA()
        ' The grade text plus the class text, such as a grade followed by "(2)", matches the 班别
        ' value that Button1 stores.
        mynej = Trim(Me.NEJBOX.Text) & Trim(Me.OBJPB.Text)
        Dim XND As String = Trim(XYDCOMM.Text)
        Dim XQ As String = Trim(xqcass.Text)
        Me.DataGridView1.DataSource = Nothing
        ' Clearing the selected ID means delete and update need a fresh click after each reload.
        CHMYDESTRID = 0
        ' RadioButton1 filters by class; otherwise the rows are filtered by the selected teacher.
        If RadioButton1.Checked = True Then
            my_sql = "SELECT ID,学年度,学期,班别,姓名,科目,节数,类型 FROM JCBW2 where 学年度='" & XND & "' AND 学期='" & XQ & "' AND 班别='" & mynej & "'"
        Else
            my_sql = "SELECT ID,学年度,学期,班别,姓名,科目,节数,类型 FROM JCBW2 where 学年度='" & XND & "' AND 学期='" & XQ & "' AND 姓名='" & Replace(Trim(Me.JSNAME.Text), "'", "''") & "'"
        End If

        Dim ZSJS As Integer = 0
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            Me.DataGridView1.DataSource = adonej
            CHMYINDEX = 0
            Me.DataGridView1.Columns("ID").Visible = False
            For I = 0 To adonej.Rows.Count - 1
                ' Adds up 节数 over the rows shown for the total label.
                ZSJS += adonej.Rows(I)("节数")
            Next
        Else       '第一学期的安排如果添加 第二学期的数据由第一学期数据安排    
            ' Copying is offered only when the whole year has no second-term rows. If another
            ' class or teacher already has any, the method returns and leaves the label unchanged.
            If XQ = "第二学期" Then
                my_sql = "SELECT ID,学年度,学期,班别,姓名,科目,节数,类型 FROM JCBW2 where 学年度='" & XND & "' AND 学期='第二学期'"
                adonej = READTABLE(my_sql, SQLDATACONNSTRING)
                If adonej.Rows.Count <> 0 Then
                    Exit Sub
                Else
                    Dim r = MsgBox("第二学期任课安排不存在，是否从第一学期数据自动升迁过来？", vbYesNo + vbOKOnly, "提示")
                    If r = vbNo Then
                        Exit Sub
                    Else
                        ' ADDDATA calls LOADDATA again once the copy is done, so the new rows get
                        ' displayed.
                        Call ADDDATA()
                    End If
                End If
            End If
        End If
        ' The label shows 0 when no rows matched.
        Me.Label11.Text = "已排总:" & Str(ZSJS) & "节"
    End Sub

    ''' <summary>
    ''' Copies each first-term row of the selected year into a new second-term row, keeping class,
    ''' teacher, subject, type and all three counts. It overwrites the fields that a grid click
    ''' fills.
    ''' </summary>
    Sub ADDDATA()
        Dim XND As String = Trim(XYDCOMM.Text)
        Try
            my_sql = "SELECT * FROM JCBW2 where 学年度='" & XND & "' AND 学期='第一学期'"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            Dim i As Integer
            If adonej.Rows.Count <> 0 Then
                For i = 0 To adonej.Rows.Count - 1
                    mynej = Trim(adonej.Rows(i)("班别"))
                    JSSHNAME = Trim(adonej.Rows(i)("姓名"))
                    SHKMNAME = Trim(adonej.Rows(i)("科目"))
                    ' 类型, 节数 and the two counts go into the INSERT without quotes, as numbers.
                    SHKMCASS = adonej.Rows(i)("类型")
                    SHKMINT = adonej.Rows(i)("节数")
                    Dim ln = adonej.Rows(i)("少排节数")
                    Dim dx = adonej.Rows(i)("已排节数")
                    my_sql = "INSERT INTO JCBW2 (学年度,学期,班别,姓名,科目,类型,节数,少排节数,已排节数)VALUES ('" & XND & "','第二学期','" & mynej & "','" _
                    & Replace(JSSHNAME, "'", "''") & "','" & Replace(SHKMNAME, "'", "''") & "'," & SHKMCASS & "," & SHKMINT & "," & ln & "," & dx & ")"
                    Call INSERTTABLE(my_sql, SQLDATACONNSTRING)
                Next
                Call LOADDATA()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                           Handles Button5.Click
        Call LOADDATA()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                 Handles Button1.Click
        ' Adds one assignment for each checked class row of DataGridView2, all with the same
        ' teacher, subject, count and type.
        If Trim(SKCOUN.Text) = "" Then
            MsgBox("请录入排课节数")
            Exit Sub
        End If
        Dim AMY As String = ""
        Dim i As Integer
        Dim BJNAME As String
        ' Builds the checked class names into one string, such as "(1)(3)", for the confirmation
        ' text.
        For i = 0 To DataGridView2.Rows.Count - 1
            If DataGridView2.Rows(i).Cells("选择").Value = True Then
                AMY = AMY & Trim(DataGridView2.Rows(i).Cells("班级").Value)
            End If
        Next i

        Dim XND As String = Trim(XYDCOMM.Text)
        Dim XQ As String = Trim(xqcass.Text)
        Dim JSN As String = Trim(JSNAME.Text)
        Dim KMN As String = Trim(KMBOX.Text)
        If AMY = "" Then
            MsgBox("请选择批量任教所有的班级")
            Exit Sub
        End If
        Dim q = MsgBox("是否增加 " & JSN & KMN & Trim(Me.NEJBOX.Text) & AMY & " 任课信息", vbYesNo, "更新")
        If q = vbNo Then
            Exit Sub
        End If
        Dim SNUM As Integer = 0
        ' A count that is not a whole number stops the method before anything is written.
        If Integer.TryParse(Trim(SKCOUN.Text), SNUM) = False Then
            MsgBox("请录入排课节数")
            Exit Sub
        End If
        Dim ADDERR As Boolean = False
        Dim SCASS As Integer = 0
        ' A ticked CheckBox1 stores 类型 = 1; unticked stores 0.
        If CheckBox1.Checked = True Then
            SCASS = 1
        Else
            SCASS = 0
        End If
        For i = 0 To DataGridView2.Rows.Count - 1
            If DataGridView2.Rows(i).Cells("选择").Value = True Then
                If IsDBNull(DataGridView2.Rows(i).Cells("班级").Value) = False Then
                    BJNAME = Trim(DataGridView2.Rows(i).Cells("班级").Value)
                    mynej = Trim(NEJBOX.Text) & BJNAME
                    ' A class that already has this subject in the same year and term is skipped
                    ' and counted as a failure, so one subject gets only one row per class.
                    my_sql = "SELECT 姓名 FROM JCBW2 where 班别='" & mynej & "' AND 科目='" & Replace(KMN, "'", "''") & "' AND 学年度='" & XND & "' AND 学期='" & XQ & "'"
                    adonej = READTABLE(my_sql, SQLDATACONNSTRING)
                    If adonej.Rows.Count = 0 Then
                        ' 少排节数 starts equal to 节数.
                        my_sql = "INSERT INTO JCBW2 (学年度,学期,班别,姓名,科目,类型,节数,少排节数)VALUES ('" & XND & "','" & XQ & "','" & mynej & "','" _
                         & Replace(JSN, "'", "''") & "','" & Replace(KMN, "'", "''") & "'," & SCASS & "," & SNUM & "," & SNUM & ")"
                        If INSERTTABLE(my_sql, SQLDATACONNSTRING) = False Then
                            ADDERR = True
                        End If
                    Else
                        ADDERR = True
                    End If
                End If
            End If
        Next i
        ' Runs after all inserts so that the teacher's new rows are counted too; the name is
        ' passed with its quotes already doubled.
        Call UPJSCOUN(Replace(JSN, "'", "''"))
        If ADDERR = True Then
            MsgBox("部分任课信息新增失败")
        Else
            MsgBox("新增任课信息成功")
        End If
        Call LOADDATA()
        ' Unticks every class so the next batch starts empty.
        For i = 0 To DataGridView2.Rows.Count - 1
            DataGridView2.Rows(i).Cells("选择").Value = False
        Next i

    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' A row index of -1 means the header was clicked.
        CHMYINDEX = e.RowIndex
        If CHMYINDEX <> -1 Then
            JSSHNAME = Trim(DataGridView1.Rows(CHMYINDEX).Cells("姓名").Value.ToString)
            SHKMNAME = Trim(DataGridView1.Rows(CHMYINDEX).Cells("科目").Value.ToString)
            ' The ID text is converted to the integer field used by delete and update.
            CHMYDESTRID = Trim(DataGridView1.Rows(CHMYINDEX).Cells("ID").Value.ToString)
            SHKMCASS = Trim(DataGridView1.Rows(CHMYINDEX).Cells("类型").Value.ToString)
            ' Type "1" ticks CheckBox1, so an update keeps the type unless the user changes it.
            If SHKMCASS = "1" Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            SHKMINT = Trim(DataGridView1.Rows(CHMYINDEX).Cells("节数").Value.ToString)
            Me.JSNAME.Text = JSSHNAME
            Me.KMBOX.Text = SHKMNAME
            SKCOUN.Text = Trim(Str(SHKMINT))
        Else
            ' A header click resets the row index but keeps the earlier CHMYDESTRID.
            CHMYINDEX = 0
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If CHMYDESTRID = 0 Then
            MsgBox("请在表中选择数据")
            Exit Sub
        End If
        Dim mning = "是否删除选择的" & Trim(JSSHNAME & SHKMNAME) & "本记录"
        Dim RES = MsgBox(mning, vbYesNo, "删除")
        If RES = vbYes Then
            ' Deletes by ID only; INSERTTABLE returning True is taken as success.
            my_sql = "DELETE FROM JCBW2  where ID=" & CHMYDESTRID
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then
                MsgBox("成功删除")
                Call LOADDATA()
            Else
                MsgBox("不能删除")
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If CHMYDESTRID = 0 Then
            MsgBox("请在表中选择更新的数据")
            Exit Sub
        End If
        Dim mning = "是否更新本记录的  任课节数和科目类型"
        Dim r = MsgBox(mning, vbYesNo, "更新")
        If r = vbNo Then
            Exit Sub
        End If
        Dim CNUM As Integer = 0
        If Integer.TryParse(Trim(SKCOUN.Text), CNUM) = False Then
            MsgBox("请录入排课节数")
            Exit Sub
        End If
        Dim CCASS As Integer = 0
        If CheckBox1.Checked = True Then
            CCASS = 1
        Else
            CCASS = 0
        End If
        ' Only 节数 and 类型 change; teacher, subject and class stay as stored.
        my_sql = "UPDATE JCBW2 SET 节数=" & CNUM & ",类型=" & CCASS & "   where ID=" & CHMYDESTRID
        If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then
            MsgBox("数据成功更新", , "成功")
            ' Writes the new values into the grid without reloading, so the total label keeps its
            ' old sum.
            Me.DataGridView1.Rows(CHMYINDEX).Cells("节数").Value = Trim(SKCOUN.Text)
            Me.DataGridView1.Rows(CHMYINDEX).Cells("类型").Value = CCASS
        Else
            MsgBox("数据不能更新", , "错误")
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The print title takes year, term and class from the first grid row.
        If IsNothing(DataGridView1) = False AndAlso DataGridView1.Rows.Count > 0 Then
            Dim mnrs As Integer = 0
            Dim ZXND As String = Trim(DataGridView1.Rows(mnrs).Cells("学年度").Value.ToString)
            Dim ZXQ As String = Trim(DataGridView1.Rows(mnrs).Cells("学期").Value.ToString)
            Dim ZBJ As String = Trim(DataGridView1.Rows(mnrs).Cells("班别").Value.ToString)
            MYP.Rowzoom = 100
            MYP.Title = ZXND & ZXQ & ZBJ & "教师任课信息表"
            ' Year and term are hidden during the preview, since the title already shows them, and
            ' shown again afterwards.
            DataGridView1.Columns("学年度").Visible = False
            DataGridView1.Columns("学期").Visible = False
            MYP.MyDataGridView = DataGridView1
            MYP.PrintPreview()
            DataGridView1.Columns("学年度").Visible = True
            DataGridView1.Columns("学期").Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Switching options raises CheckedChanged on both radio buttons, so LOADDATA runs twice.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Call LOADDATA()
    End Sub
    ''' <summary>
    ''' Counts the teacher's rows in the selected year and term and writes that count into 排课次序 on
    ''' each of those rows; for example, 3 rows each get 排课次序 = 3.
    ''' </summary>
    Sub UPJSCOUN(ByVal JSUPNAME As String)
        Dim XND As String = Trim(XYDCOMM.Text)
        Dim XQ As String = Trim(xqcass.Text)
        my_sql = "SELECT 姓名 FROM JCBW2 where 学年度='" & XND & "' AND 学期='" & XQ & "' AND 姓名='" & JSUPNAME & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim RECNUM As Integer = adonej.Rows.Count
        my_sql = "UPDATE JCBW2 SET 排课次序=" & RECNUM & " where 学年度='" & XND & "' AND 学期='" & XQ & "' AND 姓名='" & JSUPNAME & "'"
        Call INSERTTABLE(my_sql, SQLDATACONNSTRING)
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Call LOADDATA()
    End Sub
End Class

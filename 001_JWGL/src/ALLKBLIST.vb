''' <summary>
''' A form that lists every class timetable of one school year and term in a grid, then prints or
''' exports it. Loading fills the year picker and the grade box. Button1 runs one of four loaders,
''' chosen by the radio buttons, which query KECHBI, build the shared PRINTDATATAB, limit the N1/N2
''' range pickers to the row count and bind the grid. Printing either sends the grid to MyP or, for
''' the five-day simplified choice, queries again and passes PRINTDATATAB, optionally cut to the
''' N1–N2 rows, to MY_REPORT. Export reads back whatever table the grid is bound to.
''' </summary>
Public Class ALLKBLIST

    ''' <summary>
    ''' Runs when the form opens; both pickers it fills are read by every loader, the grade text
    ''' serving as a class-name prefix when CheckBox1 is checked.
    ''' </summary>
    Private Sub ALLKBLIST_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        Dim nowdatetime As Date
        Dim nowyear, nowmonth As Integer
        nowdatetime = Date.Now
        nowyear = nowdatetime.Year
        nowmonth = nowdatetime.Month
        XYDCOMM.Items.Clear()
        ' From January to July the current school year began the previous calendar year. For
        ' example, in March 2024 the last entry is "2023-2024", while in September 2024 it is
        ' "2024-2025". The list always starts from the year that 2020 yields and ends at the
        ' current one.
        If (nowmonth >= 1 And nowmonth <= 7) Then
            For RT = 2020 To nowyear
                XYDCOMM.Items.Add(Trim(Str(RT - 1)) & "-" & Trim(Str(RT)))
            Next
        Else
            For RT = 2020 To nowyear
                XYDCOMM.Items.Add(Trim(Str(RT)) & "-" & Trim(Str(RT + 1)))
            Next
        End If
        ' The last entry, the current school year, is preselected, so loaders query this year
        ' unless the user picks another.
        XYDCOMM.SelectedIndex = XYDCOMM.Items.Count - 1

        '读取所有年级
        my_sql = "SELECT * FROM NEJ "
        NEJBOX.Items.Clear()
        ' READTABLE runs the query against SQLDATACONNSTRING, and the grade rows come back as a
        ' table in adonej.
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' With no grades the method stops before NEJBOX.Text is set, leaving the year list filled
        ' but the grade prefix empty.
        If (adonej.Rows.Count = 0) Then
            MsgBox("请输入年级数据")
            Exit Sub
        End If
        If (adonej.Rows.Count <> 0) Then
            For RI As Integer = 0 To adonej.Rows.Count - 1
                NEJBOX.Items.Add(Trim(adonej.Rows(RI)("年级")))
            Next
        End If
        ' The first grade becomes the default text, which the loaders use as a LIKE prefix on 班别.
        If Not IsDBNull(adonej.Rows(0)("年级")) Then
            NEJBOX.Text = Trim(adonej.Rows(0)("年级"))
        End If

    End Sub

    ''' <summary>
    ''' Builds the table for the report print of the five-day simplified layout. It queries the
    ''' database again instead of reading the grid, so it uses the current picker values even if
    ''' they changed after loading.
    ''' </summary>
    Sub LOADDATA51PRINT()
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        ' The ID=0 query serves as a template: rows copied below go into this result, so it
        ' carries the full KECHBI column set, including the columns the loaders strip.
        my_sql = "SELECT * FROM KECHBI  where ID=0"
        PRINTDATATAB = READTABLE(my_sql, SQLDATACONNSTRING)
        ' Day columns are capped at 4 characters, enough for the single character each cell
        ' receives below.
        For RI As Integer = 0 To PRINTDATATAB.Columns.Count - 1
            If (Mid((PRINTDATATAB.Columns(RI).ColumnName), 1, 2)) = "星期" Then
                PRINTDATATAB.Columns(RI).MaxLength = 4
            End If
        Next

        ' The grade filter follows CheckBox1, as in the loaders, so the class range matches the
        ' grid that sized the range pickers.
        If CheckBox1.Checked = True Then
            ' Each single quote in the text is doubled so it stays inside the quoted SQL literal;
            ' the trailing % makes the grade a prefix, so grade text "G" matches any 班别 starting
            ' with "G".
            my_sql = "SELECT * FROM KECHBI where 学年度='" & Replace(xydstr, "'", "''") & "' AND 学期='" & Replace(xqstr, "'", "''") & "' AND 班别 LIKE '" & Replace(Trim(NEJBOX.Text), "'", "''") & "%'  ORDER BY 班别 ASC "
        Else
            my_sql = "SELECT * FROM KECHBI where 学年度='" & Replace(xydstr, "'", "''") & "' AND 学期='" & Replace(xqstr, "'", "''") & "'  ORDER BY 班别 ASC "
        End If
        Dim ADOTHIST2 As DataTable = Nothing
        ADOTHIST2 = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim theNEWROW As DataRow
        For RI As Integer = 0 To ADOTHIST2.Rows.Count - 1
            theNEWROW = PRINTDATATAB.NewRow
            ' Copies field by field by name; null fields stay unset, and every column whose name
            ' starts with 星期 keeps only the first character of its trimmed text, so a cell "ABC"
            ' becomes "A".
            For RC As Integer = 0 To ADOTHIST2.Columns.Count - 1
                Dim COLNAME As String = ADOTHIST2.Columns(RC).ColumnName
                If Not IsDBNull(ADOTHIST2.Rows(RI)(COLNAME)) Then
                    If (Mid(COLNAME, 1, 2)) = "星期" Then
                        theNEWROW(COLNAME) = Mid(Trim(ADOTHIST2.Rows(RI)(COLNAME)), 1, 1)
                    Else
                        theNEWROW(COLNAME) = Trim(ADOTHIST2.Rows(RI)(COLNAME))
                    End If

                End If
            Next
            PRINTDATATAB.Rows.Add(theNEWROW)
        Next

        If IsNothing(PRINTDATATAB) = True Then
            MsgBox("请选择课程表")
            Exit Sub
        End If
        If PRINTDATATAB.Rows.Count = 0 Then
            MsgBox("请选择课程表")
            Exit Sub
        Else
            ' When CheckBox2 is unchecked only the classes in the N1–N2 range are printed;
            ' PRINT_N1_GO_N2 reads PRINTDATATAB, so it must run while that still holds the full
            ' result.
            If CheckBox2.Checked = False Then
                PRINTDATATAB = PRINT_N1_GO_N2()
            End If

            ' The report name and PRINTDATATAB are set before MY_REPORT opens modally; clearing
            ' PRINTDATATAB afterwards leaves the grid untouched, since it stays bound to the table
            ' a loader built earlier.
            MY_PRINT_ROPOTR_NAME = "全校课程报表"
            MY_REPORT.ShowDialog()
            PRINTDATATAB = Nothing

        End If

    End Sub
    ''' <summary>
    ''' Five-day simplified loader: the same query and first-character truncation as the print path,
    ''' then bookkeeping columns and 星期61 to 星期69 are dropped before binding.
    ''' </summary>
    Sub LOADDATA51()
        ' With On Error Resume Next a failing statement is skipped and the next one runs; removing
        ' a column the table lacks, for example, raises an error that is passed over, so the
        ' remaining removals still happen.
        On Error Resume Next
        PRINTDATATAB = Nothing
        DataGridView1.DataSource = Nothing
        Dim xydstr As String
        Dim xqstr As String
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        my_sql = "SELECT * FROM KECHBI  where ID=0"
        PRINTDATATAB = READTABLE(my_sql, SQLDATACONNSTRING)
        For RI As Integer = 0 To PRINTDATATAB.Columns.Count - 1
            If (Mid((PRINTDATATAB.Columns(RI).ColumnName), 1, 2)) = "星期" Then
                PRINTDATATAB.Columns(RI).MaxLength = 2
            End If
        Next

        If CheckBox1.Checked = True Then
            my_sql = "SELECT * FROM KECHBI where 学年度='" & Replace(xydstr, "'", "''") & "' AND 学期='" & Replace(xqstr, "'", "''") & "' AND 班别 LIKE '" & Replace(Trim(NEJBOX.Text), "'", "''") & "%'  ORDER BY 班别 ASC "
        Else
            my_sql = "SELECT * FROM KECHBI where 学年度='" & Replace(xydstr, "'", "''") & "' AND 学期='" & Replace(xqstr, "'", "''") & "'  ORDER BY 班别 ASC "
        End If

        Dim ADOTHIST2 As DataTable = Nothing
        ADOTHIST2 = READTABLE(my_sql, SQLDATACONNSTRING)
        If ADOTHIST2.Rows.Count = 0 Then
            MsgBox("无课表")
            Exit Sub
        Else
            ' Both range pickers are limited to the number of classes found, so N1 and N2 count
            ' classes from 1 in 班别 order.
            N1.Maximum = ADOTHIST2.Rows.Count
            N2.Maximum = ADOTHIST2.Rows.Count

            Dim theNEWROW As DataRow
            For RI As Integer = 0 To ADOTHIST2.Rows.Count - 1
                theNEWROW = PRINTDATATAB.NewRow
                For RC As Integer = 0 To ADOTHIST2.Columns.Count - 1
                    Dim COLNAME As String = ADOTHIST2.Columns(RC).ColumnName
                    If Not IsDBNull(ADOTHIST2.Rows(RI)(COLNAME)) Then
                        If (Mid(COLNAME, 1, 2)) = "星期" Then
                            theNEWROW(COLNAME) = Mid(Trim(ADOTHIST2.Rows(RI)(COLNAME)), 1, 1)
                        Else
                            theNEWROW(COLNAME) = Trim(ADOTHIST2.Rows(RI)(COLNAME))
                        End If

                    End If
                Next
                PRINTDATATAB.Rows.Add(theNEWROW)
            Next
            ' ID, year, term and 姓名 are removed only from this display table; the print path
            ' builds its own table.
            PRINTDATATAB.Columns.Remove("ID")
            PRINTDATATAB.Columns.Remove("学年度")
            PRINTDATATAB.Columns.Remove("学期")
            PRINTDATATAB.Columns.Remove("姓名")
            ' Dropping 星期61 to 星期69 is what separates the five-day layouts from the six-day
            ' loaders, which keep those columns.
            PRINTDATATAB.Columns.Remove("星期61")
            PRINTDATATAB.Columns.Remove("星期62")
            PRINTDATATAB.Columns.Remove("星期63")
            PRINTDATATAB.Columns.Remove("星期64")
            PRINTDATATAB.Columns.Remove("星期65")
            PRINTDATATAB.Columns.Remove("星期66")
            PRINTDATATAB.Columns.Remove("星期67")
            PRINTDATATAB.Columns.Remove("星期68")
            PRINTDATATAB.Columns.Remove("星期69")
            ''''''''''''''''''2013/03/12增加
            If PRINTDATATAB.Rows.Count <> 0 Then
                ' Print and export are enabled once a table with rows is bound.
                Button2.Enabled = True '打印  
                Button3.Enabled = True '导出
            Else
                Button2.Enabled = False '打印  
                Button3.Enabled = False '导出
            End If
            DataGridView1.DataSource = PRINTDATATAB
        End If


    End Sub

    ''' <summary>
    ''' Five-day detailed loader: binds the query result directly, so cells keep their full text;
    ''' only the column removal is shared with LOADDATA51.
    ''' </summary>
    Sub LOADDATA52()
        On Error Resume Next
        DataGridView1.DataSource = Nothing
        PRINTDATATAB = Nothing
        Dim xydstr As String
        Dim xqstr As String
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        If CheckBox1.Checked = True Then
            my_sql = "SELECT * FROM KECHBI where 学年度='" & Replace(xydstr, "'", "''") & "' AND 学期='" & Replace(xqstr, "'", "''") & "' AND 班别 LIKE '" & Replace(Trim(NEJBOX.Text), "'", "''") & "%'  ORDER BY 班别 ASC "
        Else
            my_sql = "SELECT * FROM KECHBI where 学年度='" & Replace(xydstr, "'", "''") & "' AND 学期='" & Replace(xqstr, "'", "''") & "'  ORDER BY 班别 ASC "
        End If

        ' No template copy is needed here because no column is shortened; the result table itself
        ' becomes PRINTDATATAB.
        PRINTDATATAB = READTABLE(my_sql, SQLDATACONNSTRING)

        If PRINTDATATAB.Rows.Count = 0 Then
            MsgBox("无课表")
            Exit Sub
        Else
            N1.Maximum = PRINTDATATAB.Rows.Count
            N2.Maximum = PRINTDATATAB.Rows.Count


            PRINTDATATAB.Columns.Remove("ID")
            PRINTDATATAB.Columns.Remove("学年度")
            PRINTDATATAB.Columns.Remove("学期")
            PRINTDATATAB.Columns.Remove("姓名")
            PRINTDATATAB.Columns.Remove("星期61")
            PRINTDATATAB.Columns.Remove("星期62")
            PRINTDATATAB.Columns.Remove("星期63")
            PRINTDATATAB.Columns.Remove("星期64")
            PRINTDATATAB.Columns.Remove("星期65")
            PRINTDATATAB.Columns.Remove("星期66")
            PRINTDATATAB.Columns.Remove("星期67")
            PRINTDATATAB.Columns.Remove("星期68")
            PRINTDATATAB.Columns.Remove("星期69")
            ''''''''''''''''''2013/03/12增加
            If PRINTDATATAB.Rows.Count <> 0 Then
                Button2.Enabled = True '打印  
                Button3.Enabled = True '导出
            Else
                Button2.Enabled = False '打印  
                Button3.Enabled = False '导出
            End If
            DataGridView1.DataSource = PRINTDATATAB


        End If


    End Sub
    '如出错那么注意语法，在WHERE之前一定要加 空格
    Sub LOADDATA61()
        ' Six-day simplified loader: like LOADDATA51 but keeps 星期61 to 星期69, removing only ID,
        ' year, term and 姓名.
        On Error Resume Next
        DataGridView1.DataSource = Nothing
        PRINTDATATAB = Nothing
        Dim xydstr As String
        Dim xqstr As String
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        my_sql = "SELECT * FROM KECHBI  where ID=0"
        PRINTDATATAB = READTABLE(my_sql, SQLDATACONNSTRING)
        For RI As Integer = 0 To PRINTDATATAB.Columns.Count - 1
            If (Mid((PRINTDATATAB.Columns(RI).ColumnName), 1, 2)) = "星期" Then
                PRINTDATATAB.Columns(RI).MaxLength = 2
            End If
        Next

        If CheckBox1.Checked = True Then
            my_sql = "SELECT * FROM KECHBI where 学年度='" & Replace(xydstr, "'", "''") & "' AND 学期='" & Replace(xqstr, "'", "''") & "' AND 班别 LIKE '" & Replace(Trim(NEJBOX.Text), "'", "''") & "%'  ORDER BY 班别 ASC "
        Else
            my_sql = "SELECT * FROM KECHBI where 学年度='" & Replace(xydstr, "'", "''") & "' AND 学期='" & Replace(xqstr, "'", "''") & "'  ORDER BY 班别 ASC "
        End If
        Dim ADOTHIST2 As DataTable = Nothing
        ADOTHIST2 = READTABLE(my_sql, SQLDATACONNSTRING)
        If ADOTHIST2.Rows.Count = 0 Then
            MsgBox("无课表")
            Exit Sub
        Else
            N1.Maximum = ADOTHIST2.Rows.Count
            N2.Maximum = ADOTHIST2.Rows.Count
            Dim theNEWROW As DataRow
            For RI As Integer = 0 To ADOTHIST2.Rows.Count - 1

                theNEWROW = PRINTDATATAB.NewRow
                For RC As Integer = 0 To ADOTHIST2.Columns.Count - 1
                    Dim COLNAME As String = ADOTHIST2.Columns(RC).ColumnName
                    If Not IsDBNull(ADOTHIST2.Rows(RI)(COLNAME)) Then
                        If (Mid(COLNAME, 1, 2)) = "星期" Then
                            theNEWROW(COLNAME) = Mid(Trim(ADOTHIST2.Rows(RI)(COLNAME)), 1, 1)
                        Else
                            theNEWROW(COLNAME) = Trim(ADOTHIST2.Rows(RI)(COLNAME))
                        End If

                    End If
                Next
                PRINTDATATAB.Rows.Add(theNEWROW)

            Next
            '2013/06/08

            PRINTDATATAB.Columns.Remove("ID")
            PRINTDATATAB.Columns.Remove("学年度")
            PRINTDATATAB.Columns.Remove("学期")
            PRINTDATATAB.Columns.Remove("姓名")
            ''''''''''''''''''2013/03/12增加
            If PRINTDATATAB.Rows.Count <> 0 Then
                Button2.Enabled = True '打印  
                Button3.Enabled = True '导出
            Else
                Button2.Enabled = False '打印  
                Button3.Enabled = False '导出
            End If
            DataGridView1.DataSource = PRINTDATATAB
        End If


    End Sub

    ''' <summary>
    ''' Six-day detailed loader: full cell text, with every day column kept.
    ''' </summary>
    Sub LOADDATA62()
        On Error Resume Next
        DataGridView1.DataSource = Nothing
        PRINTDATATAB = Nothing
        Dim xydstr As String
        Dim xqstr As String
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        If CheckBox1.Checked = True Then
            my_sql = "SELECT * FROM KECHBI where 学年度='" & Replace(xydstr, "'", "''") & "' AND 学期='" & Replace(xqstr, "'", "''") & "' AND 班别 LIKE '" & Replace(Trim(NEJBOX.Text), "'", "''") & "%'  ORDER BY 班别 ASC "
        Else
            my_sql = "SELECT * FROM KECHBI where 学年度='" & Replace(xydstr, "'", "''") & "' AND 学期='" & Replace(xqstr, "'", "''") & "'  ORDER BY 班别 ASC "
        End If
        PRINTDATATAB = READTABLE(my_sql, SQLDATACONNSTRING)

        If PRINTDATATAB.Rows.Count = 0 Then
            MsgBox("无课表")
            Exit Sub
        Else
            N1.Maximum = PRINTDATATAB.Rows.Count
            N2.Maximum = PRINTDATATAB.Rows.Count

            PRINTDATATAB.Columns.Remove("ID")
            PRINTDATATAB.Columns.Remove("学年度")
            PRINTDATATAB.Columns.Remove("学期")
            PRINTDATATAB.Columns.Remove("姓名")
            ''''''''''''''''''2013/03/12增加
            If PRINTDATATAB.Rows.Count <> 0 Then
                Button2.Enabled = True '打印  
                Button3.Enabled = True '导出
            Else
                Button2.Enabled = False '打印  
                Button3.Enabled = False '导出
            End If
            DataGridView1.DataSource = PRINTDATATAB

        End If


    End Sub

    ''' <summary>
    ''' Runs the loader for the checked radio button; each loader clears the grid and PRINTDATATAB
    ''' first, so the grid shows only the latest load.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        If RadioButton1.Checked = True Then
            LOADDATA51() '五天简化版
        End If
        If RadioButton2.Checked = True Then
            LOADDATA52() '五天详细版
        End If
        If RadioButton3.Checked = True Then
            LOADDATA61() '六天简化版
        End If

        If RadioButton4.Checked = True Then
            LOADDATA62() '六天详细版
        End If


    End Sub

    ''' <summary>
    ''' Opens MyP's page settings on their own, without printing.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        MyP.PageSetup()

    End Sub

    ''' <summary>
    ''' The five-day simplified choice goes to the report path; every other choice prints the grid
    ''' through MyP after the A3 landscape prompt, and answering No cancels.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If RadioButton1.Checked = True Then
            LOADDATA51PRINT()
            Exit Sub
        End If

        If (MsgBox("是否设置A3纸张横向打印？", MsgBoxStyle.YesNo, "提示")) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The title joins the school name, year and term; for example, year "2024-2025" and term
        ' "X" give schoolname & "2024-2025X课程总表".
        MyP.PageSetup() '作好需要打印的斐页表格
        MyP.Rowzoom = 150
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        MyP.Title = schoolname & xydstr & xqstr & "课程总表"
        ' MyP prints from the grid itself, so columns the loader removed do not appear and the
        ' N1–N2 range is not applied here.
        MyP.MyDataGridView = DataGridView1
        MyP.PrintPreview()

    End Sub

    ''' <summary>
    ''' Exports the table the grid is bound to, read back from DataSource as a DataTable, which is
    ''' what every loader binds.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Try
            xydstr = Trim(XYDCOMM.Text)
            xqstr = Trim(xqcass.Text)
            Dim ADOTHIST10 As DataTable = DataGridView1.DataSource
            newdatatabgotoexcel2(ADOTHIST10, schoolname & xydstr & xqstr & "课程总表", "")
        Catch ex As Exception
            ' If the Excel export throws, the user may instead write the same table as XML to the
            ' program's startup folder, named like the print title, and open it with newopenexcel.
            If MsgBox("是否用EXCEL打开,若是后再选<作为XML表>项,最后另保存XLS保存", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim PRINTSTR As String = Application.StartupPath & "\" & schoolname & xydstr & xqstr & "课程总表" & ".xml"
                Dim ADOTHIST As DataTable = DataGridView1.DataSource
                ADOTHIST.WriteXml(PRINTSTR, True)
                newopenexcel(PRINTSTR)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Checked means print every loaded class, so the range pickers and their labels are hidden;
    ''' LOADDATA51PRINT reads the same box to skip the range cut.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            Label1.Visible = False
            Label2.Visible = False
            N1.Visible = False
            N2.Visible = False
        Else
            Label1.Visible = True
            Label2.Visible = True
            N1.Visible = True
            N2.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Returns a new table holding rows N1 to N2 of PRINTDATATAB, both inclusive and counted from
    ''' 1. With N1=3 and N2=5 the loop runs RI over 2, 3 and 4, copying three classes. The decimal
    ''' counter matches the NumericUpDown values.
    ''' </summary>
    Function PRINT_N1_GO_N2() As DataTable
        Dim DT As DataTable

        ' The ID=0 template supplies the full KECHBI column set, so every column name in
        ' PRINTDATATAB finds a match here.
        my_sql = "SELECT * FROM KECHBI  where ID=0"
        DT = READTABLE(my_sql, SQLDATACONNSTRING)
        If PRINTDATATAB.Rows.Count = 0 Then
            Return DT
        End If

        For RI As Decimal = N1.Value - 1 To N2.Value - 1
            Dim theNEWROW As DataRow
            theNEWROW = DT.NewRow
            For RC As Integer = 0 To PRINTDATATAB.Columns.Count - 1
                Dim COLNAME As String = Trim(PRINTDATATAB.Columns(RC).ColumnName)
                ' ID is skipped so the template's own ID column stays unset.
                If COLNAME = "ID" Then
                    Continue For
                End If
                If Not IsDBNull(PRINTDATATAB.Rows(RI)(COLNAME)) Then
                    theNEWROW(COLNAME) = PRINTDATATAB.Rows(RI)(COLNAME)
                End If
            Next
            DT.Rows.Add(theNEWROW)

        Next

        Return DT

    End Function

    ''' <summary>
    ''' CheckBox2 only affects the report path, so it is shown just for the five-day simplified
    ''' choice.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            CheckBox2.Visible = True
        Else
            CheckBox2.Visible = False
        End If

    End Sub

    Private Sub N1_ValueChanged(sender As System.Object, e As System.EventArgs) Handles N1.ValueChanged
        ' Raising N1 lifts N2's minimum, so N2 cannot fall below N1; with N1=5, N2 can go no lower
        ' than 5.
        N2.Minimum = N1.Value

    End Sub

    Private Sub N2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles N2.ValueChanged
        ' Lowering N2 caps N1, so together with the handler above N1 never exceeds N2; with N2=12,
        ' N1 can go no higher than 12.
        N1.Maximum = N2.Value

    End Sub
End Class

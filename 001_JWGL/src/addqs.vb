''' <summary>
''' Lets a user pick a grade, class number, school year, term and exam type, then create, view, edit
''' and import score rows in XSQS for that class. Load fills the pickers from NEJ, PBJ and KSRX and
''' sets LOADIN last, so the SelectedIndexChanged handlers call listqs only after filling is done.
''' Button1 seeds one score row per student found in XSXJ, Button4 writes grid edits back, and
''' Button2 reads an Excel sheet through OPEXCEL_GO_QS and writes its numeric scores; Button1 and
''' the import end by reloading the grid through listqs. Subject columns are not fixed: each query
''' builds its column list from the rows of KM, and Button5 exports a sample sheet in that same
''' layout.
''' </summary>
Public Class addqs
    ''' <summary>
    ''' Stays False until Load has filled every picker. Load exits early on an empty lookup table
    ''' and then leaves it False, so in that case picker changes never reload the grid.
    ''' </summary>
    Dim LOADIN As Boolean = False

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL string literal; O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlStr(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Accepts text only if it parses as a finite Double under invariant culture with float style:
    ''' "89.5" and "1e2" pass, while "abc", "89,5", "NaN" and "Infinity" fail. Only values that pass
    ''' are written unquoted into the UPDATE statements.
    ''' </summary>
    Private Function IsSqlNumber(ByVal value As String) As Boolean
        Dim d As Double
        If Not Double.TryParse(value, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d) Then
            Return False
        End If
        Return Not Double.IsNaN(d) AndAlso Not Double.IsInfinity(d)
    End Function

    ''' <summary>
    ''' Fills the pickers in a fixed order. If NEJ, PBJ or KSRX has no rows, a message shows and the
    ''' later pickers stay unfilled.
    ''' </summary>
    Private Sub addqs_Load(sender As Object, e As EventArgs) Handles Me.Load
        my_sql = "SELECT * FROM NEJ "
        CoBKIM.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            Dim n As Integer = adonej.Rows.Count - 1
            For i As Integer = 0 To n
                CoBKIM.Items.Add(Trim(adonej.Rows(i)("年级")))
            Next
        End If
        ' Row 0 exists here because an empty table has already returned, so the first grade
        ' becomes the default text.
        If Not IsDBNull(adonej.Rows(0)("年级")) Then
            CoBKIM.Text = Trim(adonej.Rows(0)("年级"))
        End If

        my_sql = "SELECT * FROM PBJ "
        objpbj.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入班级数据")
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            ' Class choices come only from 班数 in the first PBJ row; a value of 3 gives (1), (2),
            ' (3). The other handlers append this parenthesised text to the grade to form the
            ' class label matched against 班别.
            Dim n As Integer = adonej.Rows(0)("班数")
            Dim i As Integer = 0
            For i = 1 To n
                objpbj.Items.Add("(" & i & ")")
            Next
            objpbj.SelectedIndex = 0
        End If
        My_sql = "SELECT * FROM KSRX "
        kscass.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入考试类型")
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            Dim n As Integer = adonej.Rows.Count - 1
            For i As Integer = 0 To n
                kscass.Items.Add(Trim(adonej.Rows(i)("考试类型")))
            Next

        End If
        If Not IsDBNull(adonej.Rows(0)("考试类型")) Then
            kscass.Text = Trim(adonej.Rows(0)("考试类型"))
        End If

        Dim xtime As Date = System.DateTime.Now
        Dim xyear, xmonth As Integer
        xyear = xtime.Year
        xmonth = xtime.Month
        XYDCOMM.Items.Clear()
        ' From January to July the current school year began in the previous calendar year. In
        ' March 2023 the list runs 2019-2020 to 2022-2023; in October 2023 it runs 2020-2021 to
        ' 2023-2024. The last item, the current school year, is selected.
        If xmonth >= 1 And xmonth <= 7 Then
            For i = 2020 To xyear
                XYDCOMM.Items.Add(Trim(Str(i - 1)) & "-" & Trim(Str(i)))
            Next
        Else
            For i = 2020 To xyear
                XYDCOMM.Items.Add(Trim(Str(i)) & "-" & Trim(Str((i + 1))))
            Next
        End If
        ' Setting the index raises XYDCOMM_SelectedIndexChanged, but LOADIN is still False here,
        ' so no grid load happens during Load.
        XYDCOMM.SelectedIndex = XYDCOMM.Items.Count - 1
        LOADIN = True

    End Sub

    ''' <summary>
    ''' Seeds empty score rows for each XSXJ student whose 班别 equals the chosen label and whose 类别
    ''' is 0. An XSQS row is inserted only when none matches the same name, class, year, term, exam
    ''' type and student ID, so pressing the button again adds no duplicates. The first failed
    ''' insert stops the loop, and earlier inserts stay in place.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The class label is grade text plus class text; 初三 and (1) give 初三(1).
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
        Dim myxyear As String = Trim(XYDCOMM.Text)
        Dim myskstype As String = Trim(kscass.Text)
        Dim myxueqi As String = Trim(xqcass.Text)
        my_sql = "SELECT * FROM XSXJ WHERE 班别='" & SqlStr(mynej) & "' AND 类别=0"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("学籍库无" & mynej & "数据")
            Exit Sub
        End If

        If adonej.Rows.Count <> 0 Then
            Dim n As Integer = adonej.Rows.Count - 1
            For i As Integer = 0 To n
                Dim nname As String = Trim(adonej.Rows(i)("姓名"))
                Dim nbj As String = Trim(adonej.Rows(i)("班别"))
                Dim oid As Integer = adonej.Rows(i)("ID")
                my_sql = "SELECT  姓名,班别,学年度,学期,考试类型,学生ID FROM XSQS WHERE 班别='" & SqlStr(nbj) & "' AND 学年度='" & SqlStr(myxyear) & "' AND 学期='" & SqlStr(myxueqi) & "' AND 考试类型='" & SqlStr(myskstype) & "' AND 姓名='" & SqlStr(nname) & "' AND 学生ID=" & oid
                Dim MYDT As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
                If MYDT.Rows.Count = 0 Then
                    my_sql = "INSERT INTO XSQS (姓名,班别,学年度,学期,考试类型,学生ID)" & "VALUES ('" & SqlStr(nname) & "','" & SqlStr(nbj) & "','" & SqlStr(myxyear) & "','" & SqlStr(myxueqi) & "','" & SqlStr(myskstype) & "'," & oid & ")"
                    Dim xin As Boolean = INSERTTABLE(my_sql, SQLDATACONNSTRING)
                    If xin = False Then
                        MsgBox(nname & "成绩空表新增失败")
                        MYDT.Dispose()
                        Exit Sub
                    End If
                End If
                MYDT.Dispose()
            Next
        End If
        MsgBox(myxyear & myxueqi & myskstype & mynej & "成绩空表新增成功")
        listqs()
    End Sub

    ''' <summary>
    ''' Shows the scores for the chosen class, year, term and exam type. The column list starts with
    ''' 姓名 and then adds each KM 科目 in table order, so subjects 语文 and 数学 give SELECT 姓名,语文,数学. Each
    ''' 科目 value is used directly as a column identifier and so must match an XSQS column name.
    ''' </summary>
    Sub listqs()
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
        Dim myxyear As String = Trim(XYDCOMM.Text)
        Dim myskstype As String = Trim(kscass.Text)
        Dim myxueqi As String = Trim(xqcass.Text)
        Dim scn As String = "姓名"
        my_sql = "SELECT * FROM KM "
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            Dim n As Integer = adonej.Rows.Count - 1
            For i As Integer = 0 To n
                scn = scn & "," & Trim(adonej.Rows(i)("科目"))
            Next
        Else
            MsgBox("请先录入科目")
            Exit Sub
        End If

        my_sql = "SELECT " & scn & "  FROM XSQS WHERE 班别='" & SqlStr(mynej) & "' AND 学年度='" & SqlStr(myxyear) & "' AND 学期='" & SqlStr(myxueqi) & "' AND 考试类型='" & SqlStr(myskstype) & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            qsGridView.AllowUserToAddRows = False
            qsGridView.DataSource = adonej
            ' Column 0 is always 姓名 here; Button4 relies on this when it starts its cell loop at
            ' column 1.
            qsGridView.Columns(0).ReadOnly = True
            qsGridView.AllowUserToDeleteRows = False
            qsGridView.AllowUserToResizeColumns = True
            ' Button4 is enabled only while rows are shown, and disabled again when the selection
            ' has no score rows.
            Button4.Enabled = True
        Else
            MsgBox(mynej & "无成绩数据")
            qsGridView.DataSource = Nothing
            Button4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' After a Yes confirmation, writes the grid back one row at a time. Rows are matched by name
    ''' plus the chosen class, year, term and exam type. Empty or non-numeric cells are left out of
    ''' the SET list, so those fields keep their stored value instead of being cleared.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
        Dim myxyear As String = Trim(XYDCOMM.Text)
        Dim myskstype As String = Trim(kscass.Text)
        Dim myxueqi As String = Trim(xqcass.Text)
        If MsgBox("是否更新" & myxyear & myxueqi & mynej & myskstype & "成绩数据", vbYesNo, "更新") = vbNo Then
            Exit Sub
        End If
        For i As Integer = 0 To qsGridView.Rows.Count - 1
            Dim usname As String = Trim(qsGridView.Rows(i).Cells("姓名").Value)
            Dim qsbj As String = ""
            ' Starts at 1 to skip the read-only 姓名 column.
            For ii As Integer = 1 To qsGridView.Columns.Count - 1
                Dim myzgname As String = Trim(qsGridView.Columns(ii).Name)
                Dim myzg As String = " "

                If Not IsDBNull(qsGridView.Rows(i).Cells(myzgname).Value) Then
                    myzg = Trim(qsGridView.Rows(i).Cells(myzgname).Value)
                    If IsSqlNumber(myzg) Then
                        ' The last column gets trailing spaces instead of a comma. If the last
                        ' cell is skipped, the string ends in a comma that the check below
                        ' removes; 语文=90 with 数学=abc gives "语文=90," and then "语文=90".
                        If ii = qsGridView.Columns.Count - 1 Then
                            qsbj = qsbj & myzgname & "=" & myzg & "  "
                        Else
                            qsbj = qsbj & myzgname & "=" & myzg & ","
                        End If
                    End If

                End If
            Next

            ' A row with no numeric cells produces no UPDATE.
            If qsbj <> "" Then
                Dim nn As Integer = qsbj.Length
                If Mid(qsbj, nn, 1) = "," Then
                    qsbj = Mid(qsbj, 1, nn - 1)
                End If
                My_sql = "UPDATE XSQS SET " & qsbj & "  WHERE 姓名='" & SqlStr(usname) & "' AND  班别='" & SqlStr(mynej) & "'  AND 学年度='" & SqlStr(myxyear) & "' AND 学期='" & SqlStr(myxueqi) & "' AND 考试类型='" & SqlStr(myskstype) & "'"
                Dim xin As Boolean = INSERTTABLE(my_sql, SQLDATACONNSTRING)
                ' The first failed update stops the loop, and rows written before it stay updated.
                If xin = False Then
                    MsgBox(usname & "成绩更新失败")
                    Exit Sub
                End If
            End If
        Next
        MsgBox("更新完毕")
    End Sub

    ''' <summary>
    ''' Lets the user choose an Excel file, checks that the header has 班别, 姓名 and every KM subject,
    ''' and returns a string-typed table holding only rows whose 班别 equals checkpbj and whose 姓名 is
    ''' not blank. Cancel, an empty sheet and every failed check all return a table with zero rows,
    ''' which is how callers detect failure.
    ''' </summary>
    Function OPEXCEL_GO_QS(ByVal checkpbj As String) As DataTable
        Dim mydbtable As New DataTable
        Dim myexceltable As New DataTable("NEWMYEXCEL1")
        Dim ologn As New OpenFileDialog
        ologn.Filter = "Excel|*.xl*"
        If (ologn.ShowDialog = Windows.Forms.DialogResult.Cancel) Then
            Return myexceltable
        End If
        Dim myfilename As String = ologn.FileName '获取excel 文件名称
        myexceltable = btnImportexcel(myfilename)  '导入excel
        If myexceltable.Rows.Count = 0 Then
            Return mydbtable
        End If
        ' Headers named F plus their 1-based position, such as F3 for the third column, are
        ' skipped. The copy loop below repeats the same test so columnindex lines up with the
        ' columns added here.
        For j As Integer = 0 To myexceltable.Columns.Count - 1
            If IsDBNull(myexceltable.Columns(j).ColumnName) Or myexceltable.Columns(j).ColumnName = "F" & Trim(Str(j + 1)) Then
                Continue For
            End If
            mydbtable.Columns.Add(Trim(myexceltable.Columns(j).ColumnName), GetType(System.String))
        Next
        '开始检测Excel字段名是否符合标准
        Dim mynamelist(myexceltable.Columns.Count) As String
        For k As Integer = 0 To myexceltable.Columns.Count - 1
            mynamelist(k) = Trim(myexceltable.Columns(k).ColumnName)
        Next
        '检测首行是否存在班别列
        Dim zbieok As Boolean = False
        For kk As Integer = 0 To myexceltable.Columns.Count - 1
            If mynamelist(kk) = "班别" Then
                zbieok = True
                Exit For
            Else
                zbieok = False
            End If
        Next
        If zbieok = False Then
            MsgBox("Excel第一行没有 班别 列,请增加此列.请注意班别的录入如:初三(1),高二(12),不是初三[1]等")
            Return mydbtable
        End If
        '再检测 姓名 列
        zbieok = False
        For kk As Integer = 0 To myexceltable.Columns.Count - 1
            If mynamelist(kk) = "姓名" Then
                zbieok = True
                Exit For
            Else
                zbieok = False
            End If
        Next
        If zbieok = False Then
            MsgBox("电子表格第一行中没有 姓名 列,请增加此列")
            Return mydbtable
        End If

        '再检测各科成绩列 根据科目表中科目作为列检测

        my_sql = "SELECT * FROM KM "
        Dim mayKMdt As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        If mayKMdt.Rows.Count <> 0 Then
            Dim kmlist(mayKMdt.Rows.Count - 1) As String
            For k As Integer = 0 To mayKMdt.Rows.Count - 1
                kmlist(k) = Trim(mayKMdt.Rows(k)("科目"))
            Next
            ' Every KM subject must appear as an exact trimmed header name; the first one missing
            ' aborts with a message naming it.
            For k As Integer = 0 To kmlist.Length - 1
                zbieok = False
                For kk As Integer = 0 To myexceltable.Columns.Count - 1
                    If Trim(mynamelist(kk)) = Trim(kmlist(k)) Then

                        zbieok = True
                        Exit For
                    Else
                        zbieok = False

                    End If
                Next
                If zbieok = False Then
                    MsgBox("Excel中第一行没有 " & kmlist(k) & "  列,请增加此列")
                    Return mydbtable
                End If
            Next
        End If
        myexceltable = repldatanej(myexceltable) '进行替换班别中的'变为空
        '再处理数据
        For i As Integer = 0 To myexceltable.Rows.Count - 1
            If Not IsDBNull(myexceltable.Rows(i)("班别")) And Not IsDBNull(myexceltable.Rows(i)("姓名")) Then  '判断姓名,班别不能为空
                If Trim(myexceltable.Rows(i)("班别")) = Trim(checkpbj) And Trim(myexceltable.Rows(i)("姓名")) <> "" Then  '目的 只导入班别,班级相等的学科数据
                    Dim myrow As DataRow = mydbtable.NewRow
                    Dim columnindex = 0
                    For j As Integer = 0 To myexceltable.Columns.Count - 1
                        If IsDBNull(myexceltable.Columns(j).ColumnName) Or myexceltable.Columns(j).ColumnName = "F" & Trim(Str(j + 1)) Then

                            Continue For
                        End If
                        If Not IsDBNull(myexceltable.Rows(i)(j)) Then
                            ' Values are copied as strings. Whether a score is numeric is checked
                            ' only later, by the caller.
                            myrow(columnindex) = CStr(myexceltable.Rows(i)(j))
                        Else
                            myrow(columnindex) = ""
                        End If
                        columnindex += 1
                    Next
                    mydbtable.Rows.Add(myrow)
                End If
            End If
        Next
        Return mydbtable
    End Function


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        extoxsqs()

    End Sub

    ''' <summary>
    ''' Imports Excel scores into existing XSQS rows. The score rows for the chosen class, year,
    ''' term and exam type must already exist, as created by Button1. For each stored student, every
    ''' sheet row with the same class and name runs its own UPDATE, so when a name is repeated in
    ''' the sheet, later rows overwrite earlier ones for shared subjects.
    ''' </summary>
    Sub extoxsqs()
        qsGridView.DataSource = Nothing
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
        Dim myxyear As String = Trim(XYDCOMM.Text)
        Dim myskstype As String = Trim(kscass.Text)
        Dim myxueqi As String = Trim(xqcass.Text)
        Dim scn As String = "姓名"
        my_sql = "SELECT * FROM KM "
        Dim mykmdt As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        If mykmdt.Rows.Count <> 0 Then
            Dim n As Integer = mykmdt.Rows.Count - 1
            For i As Integer = 0 To n
                scn = scn & "," & Trim(mykmdt.Rows(i)("科目"))
            Next
        Else
            MsgBox("请先录入科目")
            Exit Sub
        End If

        my_sql = "SELECT " & scn & "  FROM XSQS WHERE 班别='" & SqlStr(mynej) & "' AND 学年度='" & SqlStr(myxyear) & "' AND 学期='" & SqlStr(myxueqi) & "' AND 考试类型='" & SqlStr(myskstype) & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("无" & myxyear & myxueqi & mynej & myskstype & "成绩数据,请先从学籍库中创建成绩库")
            Exit Sub
        End If
        Dim mynewsqdt As New DataTable("NEWMYQS")
        ' Cancel or a failed header check yields zero rows, which the loop below reports as no
        ' data for this class.
        mynewsqdt = OPEXCEL_GO_QS(mynej)
        Dim ybcz As Boolean = False
        For i As Integer = 0 To mynewsqdt.Rows.Count - 1
            If mynej = Trim(mynewsqdt.Rows(i)("班别")) Then
                ybcz = True
                Exit For
            End If
        Next
        If ybcz = False Then
            MsgBox("Excel中无" & mynej & "班成绩数据")
            Exit Sub
        End If
        For i As Integer = 0 To adonej.Rows.Count - 1
            Dim xname As String = Trim(adonej.Rows(i)("姓名"))
            For j As Integer = 0 To mynewsqdt.Rows.Count - 1
                If mynej = Trim(mynewsqdt.Rows(j)("班别")) And xname = Trim(mynewsqdt.Rows(j)("姓名")) Then
                    Dim myqs As String = ""
                    For k As Integer = 0 To mykmdt.Rows.Count - 1
                        Dim mykmn As String = Trim(mykmdt.Rows(k)("科目"))
                        ' Each subject is present as a column because OPEXCEL_GO_QS rejects sheets
                        ' that lack any KM subject.
                        If Not IsDBNull(mynewsqdt.Rows(j)(mykmn)) Then
                            If Trim(mynewsqdt.Rows(j)(mykmn)) <> "" AndAlso IsSqlNumber(Trim(mynewsqdt.Rows(j)(mykmn))) Then
                                ' With 语文 = 88 and 数学 blank, myqs becomes "语文=88,", and the
                                ' trailing comma is trimmed before the UPDATE.
                                myqs = myqs & mykmn & "=" & Trim(mynewsqdt.Rows(j)(mykmn)) & ","
                            End If
                        End If
                    Next
                    If myqs <> "" Then
                        Dim nn As Integer = myqs.Length
                        If Mid(myqs, nn, 1) = "," Then
                            myqs = Mid(myqs, 1, nn - 1)
                        End If
                        my_sql = "UPDATE XSQS SET " & myqs & "  WHERE 姓名='" & SqlStr(xname) & "' AND  班别='" & SqlStr(mynej) & "'  AND 学年度='" & SqlStr(myxyear) & "' AND 学期='" & SqlStr(myxueqi) & "' AND 考试类型='" & SqlStr(myskstype) & "'"
                        Dim xin As Boolean = INSERTTABLE(my_sql, SQLDATACONNSTRING)
                        If xin = False Then
                            MsgBox(xname & "成绩更新失败")
                            Exit Sub
                        End If
                    End If
                End If
            Next
        Next
        MsgBox("从Excel更新成绩保存数据库完成 ")
        listqs()
    End Sub

    ''' <summary>
    ''' Each picker change reloads the grid, but only after Load has finished.
    ''' </summary>
    Private Sub objpbj_SelectedIndexChanged(sender As Object, e As EventArgs) Handles objpbj.SelectedIndexChanged
        If LOADIN Then
            listqs()
        End If

    End Sub

    Private Sub CoBKIM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoBKIM.SelectedIndexChanged
        If LOADIN Then
            listqs()
        End If
    End Sub

    Private Sub kscass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles kscass.SelectedIndexChanged
        If LOADIN Then
            listqs()
        End If
    End Sub

    Private Sub xqcass_SelectedIndexChanged(sender As Object, e As EventArgs) Handles xqcass.SelectedIndexChanged
        If LOADIN Then
            listqs()
        End If
    End Sub

    Private Sub XYDCOMM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles XYDCOMM.SelectedIndexChanged
        If LOADIN Then
            listqs()
        End If
    End Sub

    ''' <summary>
    ''' Builds an import template with 班别, 姓名 and then every KM subject, the same headers
    ''' OPEXCEL_GO_QS checks for. The XSQS query supplies the column layout, and one sample row with
    ''' a class label, a name and 89.5 in each subject is added before export.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim scn As String = "班别,姓名"
        my_sql = "SELECT * FROM KM "
        Dim mykmdt As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        If mykmdt.Rows.Count <> 0 Then
            Dim n As Integer = mykmdt.Rows.Count - 1
            For i As Integer = 0 To n
                scn = scn & "," & Trim(mykmdt.Rows(i)("科目"))
            Next
        Else
            MsgBox("请先录入科目")
            Exit Sub
        End If
        my_sql = "SELECT " & scn & "  FROM XSQS WHERE ID=0"
        Dim mybt As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        '可添加一行数据到datatable中；            
        Dim dr = mybt.NewRow()
        dr("班别") = "初一(1)"
        dr("姓名") = "张三"
        For i As Integer = 0 To mykmdt.Rows.Count - 1
            dr(Trim(mykmdt.Rows(i)("科目"))) = "89.5"
        Next


        mybt.Rows.Add(dr)

        btnExporttoexcel(mybt, "导入全科成绩模板")
    End Sub
End Class

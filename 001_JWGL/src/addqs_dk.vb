''' <summary>
''' Lets a user view and edit one subject's scores for a class in a grid, and update those scores
''' from an Excel sheet. On load, the grade, class-number, exam-type, school-year and subject
''' selectors are filled from the NEJ, PBJ, KSRX and KM tables. After loading finishes, any selector
''' change calls listqs, which reads 姓名 and the chosen subject column from XSQS for the selected
''' class, school year, term and exam type. Button4 writes edited cells back row by row, Button1
''' runs extoxsqs to match Excel rows by class and name through OPEXCEL_GO_QS, and Button2 exports a
''' template sheet. The methods share my_sql, adonej and mynej, so each one overwrites what the
''' previous one left there.
''' </summary>
Public Class addqs_dk
    ''' <summary>
    ''' Stays False until addqs_Load has filled every selector, and the change handlers check it so
    ''' that filling the lists does not trigger grid queries. It also stays False if Load exits
    ''' early on an empty table.
    ''' </summary>
    Private LOADIN As Boolean = False

    ''' <summary>
    ''' Each lookup table is read into adonej in turn. If NEJ, PBJ, KSRX or KM is empty, a message
    ''' is shown and loading stops, which leaves the later selectors unfilled.
    ''' </summary>
    Private Sub addqs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        my_sql = "SELECT * FROM NEJ "
        CoBKIM.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")
            Exit Sub
        End If
        If adonej.Rows.Count = 0 Or adonej.Rows.Count = 0 Then
        Else
            For i = 0 To adonej.Rows.Count - 1
                CoBKIM.Items.Add(Trim(adonej.Rows(i).Item("年级")))
            Next
        End If
        ' Rows(0) exists here because the empty case has already exited; the first grade becomes
        ' the default selection.
        If (IsDBNull(adonej.Rows(0).Item("年级"))) Then
        Else
            CoBKIM.Text = Trim(adonej.Rows(0).Item("年级"))
        End If
        my_sql = "SELECT * FROM PBJ "
        objpbj.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入班级数据")
            Exit Sub
        End If

        If adonej.Rows.Count = 0 Or adonej.Rows.Count = 0 Then
        Else
            ' Only the first PBJ row's 班数 is used. A value of 3 gives the items (1), (2) and (3),
            ' and listqs appends the chosen one to the grade text to form the 班别 value.
            Dim B As Integer = adonej.Rows(0).Item("班数")
            Dim J As Integer = 0
            For J = 1 To B
                objpbj.Items.Add("(" & CStr(J) & ")")
            Next
            objpbj.SelectedIndex = 0
        End If
        my_sql = "SELECT * FROM KSRX "
        kscass.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入考试类型")
            Exit Sub
        End If
        If adonej.Rows.Count = 0 Or adonej.Rows.Count = 0 Then
        Else
            For i = 0 To adonej.Rows.Count - 1
                kscass.Items.Add(Trim(adonej.Rows(i).Item("考试类型")))
            Next
        End If
        If (IsDBNull(adonej.Rows(0).Item("考试类型"))) Then
        Else
            kscass.Text = Trim(adonej.Rows(0).Item("考试类型"))
        End If

        Dim mynow As DateTime = DateTime.Now

        Dim objyear As Integer = mynow.Year
        Dim objmonth As Integer = mynow.Month
        XYDCOMM.Items.Clear()
        ' In months 1 to 7 the school year is treated as having started in the previous calendar
        ' year. There is one item per year from 2020 up to the current year: in March 2021 the
        ' list is 2019-2020 and 2020-2021, and in September 2021 it is 2020-2021 and 2021-2022.
        If (objmonth >= 1 And objmonth <= 7) Then
            For I = 2020 To objyear
                ' Str puts a leading space before non-negative numbers, and Trim removes it.
                XYDCOMM.Items.Add(Trim(Str(I - 1)) & "-" & Trim(Str(I)))
            Next
        Else
            For I = 2020 To objyear
                XYDCOMM.Items.Add(Trim(Str(I)) & "-" & Trim(Str(I + 1)))
            Next
        End If
        XYDCOMM.SelectedIndex = XYDCOMM.Items.Count - 1

        my_sql = "SELECT * FROM KM "

        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        OBJKM.Items.Clear()
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入科目")
            Exit Sub
        End If
        If adonej.Rows.Count = 0 Or adonej.Rows.Count = 0 Then
        Else
            For i = 0 To adonej.Rows.Count - 1
                OBJKM.Items.Add(Trim(adonej.Rows(i).Item("科目")))
            Next
        End If
        If (IsDBNull(adonej.Rows(0).Item("科目"))) Then
        Else
            OBJKM.Text = Trim(adonej.Rows(0).Item("科目"))
        End If
        ' This is set last, so only selector changes made after a complete load refresh the grid.
        LOADIN = True
    End Sub
    ''' <summary>
    ''' Builds the class name from the grade text plus the class number, then selects 姓名 and the
    ''' chosen subject column for that class, school year, term and exam type. The subject name is
    ''' inserted into the column list as text, so it must match an XSQS column.
    ''' </summary>
    Public Sub listqs()
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
        Dim objxnd As String = Trim(XYDCOMM.Text)
        Dim objkscass As String = Trim(kscass.Text)
        Dim objxqcass As String = Trim(xqcass.Text)
        Dim objkm As String = "姓名," & Trim(Me.OBJKM.Text)
        ' Single quotes in filter values are doubled so that each value stays inside its quoted
        ' literal.
        my_sql = "SELECT " & objkm & "  FROM XSQS WHERE 班别='" & Replace(mynej, "'", "''") & "' AND 学年度='" & Replace(objxnd, "'", "''") & "' AND 学期='" & Replace(objxqcass, "'", "''") & "' AND 考试类型='" & Replace(objkscass, "'", "''") & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            ' Turning off the new-row line keeps Rows.Count equal to the number of data rows,
            ' which Button4_Click relies on when it loops over the grid. Column 0 is 姓名, and it is
            ' made read-only because it identifies the row in the UPDATE.
            qsGridView.AllowUserToAddRows = False
            qsGridView.DataSource = adonej
            qsGridView.Columns(0).ReadOnly = True
            qsGridView.AllowUserToDeleteRows = False
            qsGridView.AllowUserToResizeColumns = True
            Button4.Enabled = True
        Else
            ' When no rows match, the grid is cleared and saving is disabled, so Button4 cannot
            ' write from a stale grid.
            MsgBox(mynej & "无成绩数据,请先创建")
            qsGridView.DataSource = Nothing
            Button4.Enabled = False
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the same filter from the current selectors. The change handlers keep the grid
    ''' loaded for that same filter through listqs.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
        Dim objxnd As String = Trim(XYDCOMM.Text)
        Dim objkscass As String = Trim(kscass.Text)
        Dim objxqcass As String = Trim(xqcass.Text)
        Dim ANSWERX As Microsoft.VisualBasic.MsgBoxResult
        ANSWERX = MsgBox("是否保存更新" & objxnd & objxqcass & mynej & objkscass & "成绩数据", MsgBoxStyle.YesNo, "保存")
        If ANSWERX = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim saveOK As Boolean = True
        ' Issues one UPDATE per grid row, keyed by 姓名 plus the class, year, term and exam filters.
        ' A failed row clears saveOK, but the loop continues with the remaining rows.
        For J = 0 To qsGridView.Rows.Count - 1
            Dim myxm As String = Trim(qsGridView.Rows(J).Cells("姓名").Value)
            Dim objnoteX As String = ""
            ' The loop starts at 1 to skip 姓名, which is the key rather than a value to set. Null
            ' cells are left out of the SET list, so their stored values are kept.
            For I = 1 To qsGridView.Columns.Count - 1
                Dim objcname As String = Trim(qsGridView.Columns(I).Name)
                Dim CELLCONT As String = " "
                If (IsDBNull(qsGridView.Rows(J).Cells(objcname).Value)) Then
                Else
                    CELLCONT = Trim(qsGridView.Rows(J).Cells(objcname).Value)
                    ' Every column except the last gets a trailing comma. If the last column is
                    ' null, the list therefore ends in a comma, which is trimmed below. For
                    ' example, with columns 姓名, A and B where B is null, the text A='90', becomes
                    ' A='90'.
                    If I = qsGridView.Columns.Count - 1 Then
                        objnoteX = objnoteX & objcname & "='" & Replace(CELLCONT, "'", "''") & "'  "
                    Else
                        objnoteX = objnoteX & objcname & "='" & Replace(CELLCONT, "'", "''") & "',"
                    End If

                End If
            Next
            ' A row whose value cells are all null produces an empty list, and no UPDATE is sent
            ' for it.
            If objnoteX <> "" Then
                Dim objlong As Integer = objnoteX.Length
                Dim objcode As String = Mid(objnoteX, objlong, 1)
                If objcode = "," Then
                    objnoteX = Mid(objnoteX, 1, objlong - 1)
                End If
                ' Column names go into SET unquoted, taken from the grid columns that listqs
                ' selected.
                my_sql = "UPDATE XSQS SET " & objnoteX & "  WHERE 姓名='" & Replace(myxm, "'", "''") & "' AND  班别='" & Replace(mynej, "'", "''") & "'  AND 学年度='" & Replace(objxnd, "'", "''") & "' AND 学期='" & Replace(objxqcass, "'", "''") & "' AND 考试类型='" & Replace(objkscass, "'", "''") & "'"
                Dim myadoOK As Boolean = INSERTTABLE(my_sql, SQLDATACONNSTRING)
                If (myadoOK = False) Then
                    saveOK = False
                End If
            End If

        Next
        If saveOK Then
            MsgBox("更新完毕")
        Else
            MsgBox("部分成绩数据更新失败")
        End If
    End Sub

    Private Sub OBJKM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OBJKM.SelectedIndexChanged
        If LOADIN Then
            listqs()
        End If
    End Sub

    Private Sub objpbj_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles objpbj.SelectedIndexChanged
        If LOADIN Then
            listqs()
        End If
    End Sub

    Private Sub CoBKIM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoBKIM.SelectedIndexChanged
        If LOADIN Then
            listqs()
        End If
    End Sub

    Private Sub kscass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kscass.SelectedIndexChanged
        If LOADIN Then
            listqs()
        End If
    End Sub

    Private Sub xqcass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xqcass.SelectedIndexChanged
        If LOADIN Then
            listqs()
        End If
    End Sub

    Private Sub XYDCOMM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XYDCOMM.SelectedIndexChanged
        If LOADIN Then
            listqs()
        End If
    End Sub

    ''' <summary>
    ''' Imports one subject's scores from Excel for the selected class, year, term and exam type. It
    ''' first requires existing XSQS rows for that selection, because it only updates students
    ''' already stored and never inserts. It then gets this class's sheet rows from OPEXCEL_GO_QS
    ''' and writes each non-empty subject cell to the student with the same name.
    ''' </summary>
    Public Sub extoxsqs()
        ' The grid is detached first. listqs rebinds it at the end, but an early exit leaves it
        ' empty.
        qsGridView.DataSource = Nothing
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
        Dim objxnd As String = Trim(XYDCOMM.Text)
        Dim objkscass As String = Trim(kscass.Text)
        Dim objxqcass As String = Trim(xqcass.Text)
        Dim objkm As String = "姓名," & Trim(Me.OBJKM.Text)
        my_sql = "SELECT " & objkm & "  FROM XSQS WHERE 班别='" & Replace(mynej, "'", "''") & "' AND 学年度='" & Replace(objxnd, "'", "''") & "' AND 学期='" & Replace(objxqcass, "'", "''") & "' AND 考试类型='" & Replace(objkscass, "'", "''") & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("无" & objxnd & objxqcass & mynej & objkscass & "成绩数据,请先从学籍库中创建成绩库")
            Exit Sub
        End If
        Dim adoverique As New DataTable("NEWMYQS")
        ' The returned table replaces the one just created. If the dialog is cancelled or a
        ' required column is missing, the returned table has no rows, so the check below reports
        ' that the class has no data.
        adoverique = OPEXCEL_GO_QS(mynej)
        Dim Objveri As Boolean = False
        For i = 0 To adoverique.Rows.Count - 1
            If mynej = Trim(adoverique.Rows(i).Item("班别")) Then
                Objveri = True
                Exit For
            End If
        Next
        If Objveri = False Then
            MsgBox("Excel中无" & mynej & "班成绩数据")
            Exit Sub
        End If

        Dim importOK As Boolean = True
        For I = 0 To adonej.Rows.Count - 1

            Dim myxm As String = Trim(adonej.Rows(I).Item("姓名"))
            ' Every Excel row with a matching class and name is applied. If a name appears twice,
            ' both updates run and the later row's value remains.
            For J = 0 To adoverique.Rows.Count - 1
                If mynej = Trim(adoverique.Rows(J).Item("班别")) And myxm = Trim(adoverique.Rows(J).Item("姓名")) Then
                    Dim CLONAME As String = Trim(Me.OBJKM.Text)
                    If (IsDBNull(adoverique.Rows(J).Item(CLONAME))) Then
                    Else
                        ' Blank cells are skipped, so the stored score stays unchanged.
                        If Trim(adoverique.Rows(J).Item(CLONAME)) <> "" Then
                            my_sql = "UPDATE XSQS SET " & CLONAME & "='" & Replace(Trim(adoverique.Rows(J).Item(CLONAME)), "'", "''") & "'  WHERE 姓名='" & Replace(myxm, "'", "''") & "' AND  班别='" & Replace(mynej, "'", "''") & "'  AND 学年度='" & Replace(objxnd, "'", "''") & "' AND 学期='" & Replace(objxqcass, "'", "''") & "' AND 考试类型='" & Replace(objkscass, "'", "''") & "'"
                            Dim myadoOK As Boolean = INSERTTABLE(my_sql, SQLDATACONNSTRING)
                            If myadoOK = False Then
                                importOK = False
                            End If
                        End If

                    End If

                End If
            Next
        Next

        If importOK Then
            MsgBox("从Excel中更新数据库完成 ")
        Else
            MsgBox("从Excel中更新数据库时部分数据更新失败")
        End If
        ' Reloads the grid so it shows the values just written.
        listqs()

    End Sub

    ''' <summary>
    ''' Lets the user pick an Excel file, loads it through btnImportexcel, and returns a table of
    ''' String columns. The table holds only rows whose trimmed 班别 equals checkpbj and whose 姓名 is
    ''' not blank. If the sheet lacks a 班别, 姓名 or selected-subject column, a message is shown and an
    ''' empty table is returned.
    ''' </summary>
    Public Function OPEXCEL_GO_QS(ByVal checkpbj As String) As DataTable
        Dim cout As Integer
        Dim IFOK As Boolean
        Dim AD_EXCEL_NEJ As DataTable
        AD_EXCEL_NEJ = New DataTable
        Dim ADO_EXCEL_RETURN As New DataTable("NEWMYEXCEL1")
        Dim fdlg As New OpenFileDialog
        fdlg.Filter = "Excel|*.xl*"
        ' On cancel, the returned table has neither columns nor rows.
        If fdlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Return ADO_EXCEL_RETURN
        End If
        Dim epath As String = fdlg.FileName
        ADO_EXCEL_RETURN = btnImportexcel(epath)
        If ADO_EXCEL_RETURN.Rows.Count = 0 Then
            Return AD_EXCEL_NEJ
        Else
            ' Columns named F followed by their one-based position, such as F3 at index 2, are
            ' left out. The row copy below repeats the same test so that objcol stays in step with
            ' the columns added here.
            For cout = 0 To ADO_EXCEL_RETURN.Columns.Count - 1
                If IsDBNull(ADO_EXCEL_RETURN.Columns(cout).ColumnName) Or ADO_EXCEL_RETURN.Columns(cout).ColumnName = "F" & Trim(Str(cout + 1)) Then
                    Continue For
                End If
                AD_EXCEL_NEJ.Columns.Add(Trim(ADO_EXCEL_RETURN.Columns(cout).ColumnName), GetType(String))
            Next
            Dim cln As String = ""
            ' VB array bounds are upper indices, so this array has one more slot than there are
            ' columns; only the first Columns.Count slots are filled.
            Dim colnt(ADO_EXCEL_RETURN.Columns.Count) As String
            For cout = 0 To ADO_EXCEL_RETURN.Columns.Count - 1
                colnt(cout) = Trim(ADO_EXCEL_RETURN.Columns(cout).ColumnName)
            Next
            IFOK = False
            For cout = 0 To ADO_EXCEL_RETURN.Columns.Count - 1
                If colnt(cout) = "班别" Then
                    IFOK = True
                    Exit For
                Else
                    IFOK = False
                End If

            Next
            If IFOK = False Then
                MsgBox("Excel第一行没有 班别 列,请增加此列.请注意班别的录入如:初三(1),高二(12),不是初三[1]等")
                Return AD_EXCEL_NEJ
            End If
            IFOK = False
            For cout = 0 To ADO_EXCEL_RETURN.Columns.Count - 1
                If colnt(cout) = "姓名" Then
                    IFOK = True
                    Exit For
                Else
                    IFOK = False
                End If

            Next
            If IFOK = False Then
                MsgBox("电子表格第一行中没有 姓名 列,请增加此列")
                Return AD_EXCEL_NEJ
            End If
            IFOK = False
            For cout = 0 To ADO_EXCEL_RETURN.Columns.Count - 1
                If colnt(cout) = Trim(OBJKM.Text) Then
                    IFOK = True
                    Exit For
                Else
                    IFOK = False
                End If

            Next
            If IFOK = False Then
                MsgBox("电子表格第一行中没有" & Trim(OBJKM.Text) & "列,请增加此列")
                Return AD_EXCEL_NEJ
            End If

            ' repldatanej is applied to the whole sheet before the rows are filtered by class.
            ADO_EXCEL_RETURN = repldatanej(ADO_EXCEL_RETURN)
            For i = 0 To ADO_EXCEL_RETURN.Rows.Count - 1
                If IsDBNull(ADO_EXCEL_RETURN.Rows(i).Item("班别")) = False And IsDBNull(ADO_EXCEL_RETURN.Rows(i).Item("姓名")) = False Then

                    If Trim(ADO_EXCEL_RETURN.Rows(i).Item("班别")) = Trim(checkpbj) And Trim(ADO_EXCEL_RETURN.Rows(i).Item("姓名")) <> "" Then
                        '增加数据行
                        Dim objadorow As DataRow = AD_EXCEL_NEJ.NewRow()
                        Dim objcol As Integer = 0
                        For cout = 0 To ADO_EXCEL_RETURN.Columns.Count - 1   ' 从EXCEL文件建成DATATABLE
                            If IsDBNull(ADO_EXCEL_RETURN.Columns(cout).ColumnName) Or ADO_EXCEL_RETURN.Columns(cout).ColumnName = "F" & Trim(Str(cout + 1)) Then
                                Continue For
                            End If
                            ' Null cells become empty strings, which extoxsqs then skips.
                            If IsDBNull(ADO_EXCEL_RETURN.Rows(i).Item(cout)) = False Then
                                objadorow(objcol) = CStr(ADO_EXCEL_RETURN.Rows(i).Item(cout))
                            Else
                                objadorow(objcol) = ""
                            End If
                            objcol += 1
                        Next
                        AD_EXCEL_NEJ.Rows.Add(objadorow)
                    End If
                End If
            Next
            Return AD_EXCEL_NEJ
        End If
    End Function


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        extoxsqs()


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The ID=0 query supplies a table with the 班别, 姓名 and subject columns. One sample row is
        ' added, and the table is exported as a template whose headers match what OPEXCEL_GO_QS
        ' checks for.
        my_sql = "SELECT 班别,姓名," & Trim(OBJKM.Text) & "  FROM XSQS WHERE ID=0"
        Dim ADOX As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim rowadd As DataRow = ADOX.NewRow
        rowadd("班别") = "初一(1)"
        rowadd("姓名") = "张三"
        rowadd(Trim(OBJKM.Text)) = "89.5"
        ADOX.Rows.Add(rowadd)
        btnExporttoexcel(ADOX, "导入" & Trim(OBJKM.Text) & " 科成绩模板")
    End Sub
End Class

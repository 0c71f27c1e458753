' Drives a per-class score statistics form for one school subject. On load it fills the grade,
' class, exam-type, school-year and subject pickers from the database, then restores the scoring
' settings from the XML file KMIMYLILENAME, or creates that file from the form's current values.
' Button2 checks that exactly one subject is ticked and that it matches a column of the
' already-loaded score table publdatatab. It then builds the statistics through newcoun and fills
' the title and note labels. Button3 exports that result, and Button1 writes the edited settings
' back into the same two tables in KIMSC1, so the load step must run first.
Imports System.Data.SqlServerCe
Imports System.IO
Imports System.Data.OleDb
Imports Microsoft.Reporting.WinForms
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.UserModel
Imports NPOI.POIFS.FileSystem
Imports NPOI.HSSF.Extractor

Partial Public Class QSSCRFR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the four ratio boxes into MFB1–MFB4 before any check, so they are updated even when
    ''' the handler exits early. Val turns non-numeric or empty text into 0. Only the first ticked
    ''' subject row is used, and only when it is the sole one.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MFB1 = Val(MF1.Text)
        MFB2 = Val(MF2.Text)
        MFB3 = Val(MF3.Text)
        MFB4 = Val(MF4.Text)
        If publdatatab.Rows.Count = 0 Then
            MsgBox("请打开原成绩数据")
            Exit Sub
        End If
        ' Holds the ticked subject rows as plain strings. Its row count decides whether the
        ' handler continues.
        Dim CHECKKIM As New DataTable("CHECKKIM")
        CHECKKIM.Columns.Add("科目")
        CHECKKIM.Columns.Add("满分")

        Dim ROWSINT As Integer = 1
        Dim PUBLDATACOLNAME() As String
        Dim IFHERE As Boolean
        For I As Integer = 0 To DataGridView2.Rows.Count - 1
            ' Column 0 is the tick column; columns 1 and 2 are read as subject name and full
            ' marks, matching the order of the KM query in loadobj.
            If DataGridView2.Rows(I).Cells(0).Value = True Then
                Dim R As DataRow = CHECKKIM.Rows.Add()
                If IsDBNull(DataGridView2.Rows(I).Cells(1).Value) Then
                    R("科目") = ""
                Else
                    R("科目") = Trim(DataGridView2.Rows(I).Cells(1).Value)
                End If
                ' A subject with no full-mark value falls back to "100".
                If IsDBNull(DataGridView2.Rows(I).Cells(2).Value) Then
                    R("满分") = "100"
                Else
                    R("满分") = Trim(DataGridView2.Rows(I).Cells(2).Value)
                End If
            End If
        Next
        ' No tick and more than one tick are both rejected, so the code below can rely on Rows(0)
        ' being the only subject.
        If CHECKKIM.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
            Exit Sub

        End If
        If CHECKKIM.Rows.Count > 1 Then
            MsgBox("请选择 1 科统计成绩科目")
            Exit Sub

        Else

            If Trim(CHECKKIM.Rows(0)("科目")) = "" Then
                MsgBox("科目是空白")
                Exit Sub
            Else
                ' The column names are trimmed before comparing, so a spreadsheet header with
                ' stray spaces still matches the trimmed subject name.
                ReDim PUBLDATACOLNAME(publdatatab.Columns.Count)
                Dim CI As Integer
                IFHERE = False
                For CI = 0 To publdatatab.Columns.Count - 1
                    PUBLDATACOLNAME(CI) = Trim(publdatatab.Columns(CI).ColumnName)
                Next


                ' Linear search that stops at the first match; IFHERE ends True only if some
                ' column name equals the subject exactly.
                For CI = 0 To publdatatab.Columns.Count - 1
                    If PUBLDATACOLNAME(CI) = Trim(CHECKKIM.Rows(0)("科目")) Then
                        IFHERE = True
                        Exit For
                    Else
                        IFHERE = False
                    End If
                Next
                If IFHERE = False Then
                    MsgBox("电子表格中没有 " & Trim(CHECKKIM.Rows(0)("科目")) & " 列")
                    Exit Sub
                End If
            End If
        End If
        ProgressBar1.Visible = True
        ProgressBar1.Value = 50
        If publdatatab.Rows.Count > 0 Then


            ' DKKIMNAME is kept outside this method: the Button3 fallback uses it to name the XML
            ' file, and datatabgotoexcel uses it in its title row.
            DKKIMNAME = Trim(CHECKKIM.Rows(0)("科目"))
            Dim kimdatatab As DataTable

            ' KMMF only feeds the note text; newcoun receives the raw full-mark string instead.
            Dim KMMF As Single = Val(Trim(CHECKKIM.Rows(0)("满分")))

            kimdatatab = newcoun(Trim(CHECKKIM.Rows(0)("科目")), Trim(CHECKKIM.Rows(0)("满分")))
            DataGridView1.DataSource = kimdatatab

            ' Label9 and Label11 are more than display text, because Button3 passes both to the
            ' export as title and footer.
            Label9.Text = NEJBOX.Text & Trim(CHECKKIM.Rows(0)("科目")) & "科各班成绩统计表"
            ' The thresholds are full marks times each ratio, e.g. full marks "150" and MF1 "0.85"
            ' give 127.5. Str puts a leading space before positive numbers, so the text reads "优秀
            ' 127.5分". The weights pF1–pF4 are copied as typed, not validated.
            Label11.Text = "备注：1.优秀" & Str(KMMF * MFB1) & "分 良好" & Str(KMMF * MFB2) & "分 合格" & Str(KMMF * MFB3) & "分 学困" & Str(KMMF * MFB4) & "分以下 " & vbCr & "2.综合分=平均分/校平均分*" & Trim(pF1.Text) & " + 合格率/校合格率*" & Trim(pF2.Text) & " + 优秀率/校优秀率*" & Trim(pF3.Text) & " + 校学困率/学困率*" & Trim(pF4.Text)


            ' Export becomes possible only after a result has been bound to DataGridView1.
            Button3.Enabled = True


        Else
            MsgBox("请打开Excel格式文件的原成绩表")
        End If
        ProgressBar1.Value = 100
        ProgressBar1.Visible = False
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ' The grid's DataSource is the table returned by newcoun, so the cast holds once
            ' Button2 has succeeded.
            Dim RSLTTAB As DataTable = CType(DataGridView1.DataSource, DataTable)
            newdatatabgotoexcel2(RSLTTAB, Label9.Text, Label11.Text)
        Catch ex As Exception
            ' Any exception from the export leads to this fallback. It writes the grid table as
            ' XML beside the executable, named from grade, subject and a fixed suffix, then opens
            ' it.
            If MsgBox("是否用EXCEL打开,若是后再选<作为XML表>项,最后另保存XLS保存", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim xmlfilename As String = Application.StartupPath & "\" & NEJBOX.Text & DKKIMNAME & "科各班成绩统计表.xml"
                Dim RSLTTAB As DataTable = CType(DataGridView1.DataSource, DataTable)
                RSLTTAB.WriteXml(xmlfilename, True)
                newopenexcel(xmlfilename)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Lays out one sheet: row 0 holds a title, row 1 the column captions, rows 2 onward the data,
    ''' and the row after the data holds PZQSTR. excelfile is used both as the suggested file name
    ''' and as the sheet name. Cancelling the dialog returns without writing anything.
    ''' </summary>
    Public Sub datatabgotoexcel(ByVal outdatatab As DataTable, ByVal excelfile As String, ByVal PZQSTR As String)
        Try


            Dim savefiledlg As New SaveFileDialog
            savefiledlg.Filter = "97-2003Excel(*.xls)|*.xls|2007Excel(*.xlsx)|*.xlsx"
            savefiledlg.FileName = excelfile

            If savefiledlg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If


            Dim workBook As IWorkbook = Nothing
            ' Filter index 1 is the .xls entry, so it gets an HSSF workbook; the .xlsx entry gets
            ' an XSSF workbook.
            If savefiledlg.FilterIndex = 1 Then
                workBook = New HSSFWorkbook()

            Else
                workBook = New NPOI.XSSF.UserModel.XSSFWorkbook()
            End If
            Dim newsheet As ISheet
            newsheet = workBook.CreateSheet(excelfile) 'sheet命名
            Dim newrow As IRow = newsheet.CreateRow(0)
            Dim ROUTcell0 As ICell = newrow.CreateCell(0)
            ROUTcell0.SetCellType(CellType.STRING)
            ROUTcell0.SetCellValue(NEJBOX.Text & DKKIMNAME & "科成绩分析表")
            newrow = newsheet.CreateRow(1)
            Dim ROUJINT As Integer = 0
            Dim MYDC2 As System.Data.DataColumn
            ' Header cells take each column's Caption, which defaults to the ColumnName.
            For Each MYDC2 In outdatatab.Columns
                Dim ROUTcell2 As ICell = newrow.CreateCell(ROUJINT)
                ROUTcell2.SetCellType(CellType.STRING)
                ROUTcell2.SetCellValue(MYDC2.Caption)
                ROUJINT = ROUJINT + 1
            Next
            Dim I As Integer
            For I = 0 To outdatatab.Rows.Count - 1
                ROUJINT = 0

                newrow = newsheet.CreateRow(I + 2)
                Dim MYDC3 As System.Data.DataColumn
                For Each MYDC3 In outdatatab.Columns
                    Dim ROUTcell3 As ICell = newrow.CreateCell(ROUJINT)
                    ROUTcell3.SetCellType(CellType.STRING)
                    ' Values are looked up by Caption, so this relies on each caption still
                    ' matching its column name. Every value is written as text via ToString, and
                    ' DBNull becomes an empty cell text.
                    ROUTcell3.SetCellValue(outdatatab.Rows(I)(MYDC3.Caption).ToString)
                    ROUJINT = ROUJINT + 1
                Next

            Next


            newrow = newsheet.CreateRow(I + 2)
            Dim ROUTcell5 As ICell = newrow.CreateCell(0)

            ROUTcell5.SetCellType(CellType.STRING)
            ROUTcell5.SetCellValue(PZQSTR)
            ' The workbook is serialised to memory first and then copied out. FileMode.Create
            ' replaces any existing file of that name.
            Dim ms2 As MemoryStream = New MemoryStream()
            workBook.Write(ms2)
            workBook = Nothing
            Using fs As New System.IO.FileStream(savefiledlg.FileName, System.IO.FileMode.Create, System.IO.FileAccess.Write)

                Dim data As Byte() = ms2.ToArray()
                fs.Write(data, 0, data.Length)
                fs.Flush()
                ms2.Close()
                ms2.Dispose()


                If MsgBox("成功导出！是否用EXCEL打开", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    newopenexcel(savefiledlg.FileName)
                End If


            End Using
            savefiledlg.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' CheckBox4 selects between the two export routines.
        If CheckBox4.Checked Then
            allgoexcel()
        Else
            checkgoexcel()
        End If
    End Sub


    Private Sub SCRFR_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    ''' <summary>
    ''' Each lookup table is read into adonej, which is reused for the next query. An empty NEJ, PBJ
    ''' or KSRX table shows a prompt and stops, leaving the remaining pickers and the subject grid
    ''' unfilled.
    ''' </summary>
    Public Sub loadobj()
        my_sql = "SELECT * FROM NEJ "
        NEJBOX.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")
            Exit Sub
        End If


        If adonej.Rows.Count Then
            For I = 0 To adonej.Rows.Count - 1
                NEJBOX.Items.Add(Trim(adonej.Rows(I).Item("年级")))
            Next
        End If

        ' Preselects the first grade as the default.
        If IsDBNull(adonej.Rows(0).Item("年级")) = False Then
            NEJBOX.Text = Trim(adonej.Rows(0).Item("年级"))
        End If
        my_sql = "SELECT * FROM PBJ "
        OBJPB.Items.Clear()


        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入班级数据")
            Exit Sub
        End If
        If adonej.Rows.Count Then
            ' Only the first PBJ row's 班数 is used. For example, 3 yields "(1)", "(2)", "(3)" and
            ' then "全级", with "(1)" selected.
            Dim PCLSCT As Integer = adonej.Rows(0).Item("班数")
            For Z As Integer = 0 To PCLSCT - 1
                OBJPB.Items.Add("(" & Z + 1 & ")")
            Next
            OBJPB.Items.Add("全级")
            OBJPB.SelectedIndex = 0
        End If
        my_sql = "SELECT * FROM KSRX "
        kscass.Items.Clear()


        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入考试类型")
            Exit Sub
        End If
        If adonej.Rows.Count Then
            For I = 0 To adonej.Rows.Count - 1
                kscass.Items.Add(Trim(adonej.Rows(I).Item("考试类型")))
            Next
        End If
        If IsDBNull(adonej.Rows(0).Item("考试类型")) = False Then
            kscass.Text = Trim(adonej.Rows(0).Item("考试类型"))
        End If
        Dim RIQI As Date = Date.Now
        Dim YEARDATA As Integer = RIQI.Year
        Dim MONHDATA As Integer = RIQI.Month
        XYDCOMM.Items.Clear()
        ' Months 1 to 7 are treated as the second half of a school year, so the year runs from X-1
        ' to X. Otherwise it runs from X to X+1. In March 2024 the list ends with "2023-2024"; in
        ' October 2024 it ends with "2024-2025".
        If MONHDATA >= 1 And MONHDATA <= 7 Then
            ' The list always starts at 2020, so in March 2024 the first entry is "2019-2020" and
            ' in October 2024 it is "2020-2021".
            For X = 2020 To YEARDATA
                XYDCOMM.Items.Add(Trim(Str(X - 1)) & "-" & Trim(Str(X)))
            Next
        Else
            For X = 2020 To YEARDATA
                XYDCOMM.Items.Add(Trim(Str(X)) & "-" & Trim(Str(X + 1)))
            Next
        End If
        ' Selects the last entry, which is the school year for the current date.
        XYDCOMM.SelectedIndex = XYDCOMM.Items.Count - 1


        my_sql = "SELECT 科目,满分 FROM KM "
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count Then
            ' Columns 1 and 2 come from the query, so locking them leaves only the tick column
            ' editable, and Button2 relies on that column order.
            DataGridView2.DataSource = adonej
            DataGridView2.AllowUserToAddRows = False
            DataGridView2.Columns(1).ReadOnly = True
            DataGridView2.Columns(2).ReadOnly = True
        Else
            DataGridView2.DataSource = Nothing
            MsgBox("请先录入科目")
        End If
    End Sub
    ''' <summary>
    ''' loadobj must run before the settings are restored, so that the pickers and subject grid
    ''' exist.
    ''' </summary>
    Private Sub SCRFR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        loadobj()


        ' The saved file holds two tables: table 0 holds the pF, MF and DJFB values, and table 1
        ' holds sc1–sc11 in FSD1–FSD11 and YSPFB in FSD12.
        If IO.File.Exists(KMIMYLILENAME) Then
            KIMSC1.ReadXml(KMIMYLILENAME)

            pF1.Text = Trim(KIMSC1.Tables(0).Rows(0).Item("apfso1"))
            pF2.Text = Trim(KIMSC1.Tables(0).Rows(0).Item("apfso2"))
            pF3.Text = Trim(KIMSC1.Tables(0).Rows(0).Item("apfso3"))
            pF4.Text = Trim(KIMSC1.Tables(0).Rows(0).Item("apfso4"))

            MF1.Text = Trim(KIMSC1.Tables(0).Rows(0).Item("bpfso1"))
            MF2.Text = Trim(KIMSC1.Tables(0).Rows(0).Item("bpfso2"))
            MF3.Text = Trim(KIMSC1.Tables(0).Rows(0).Item("bpfso3"))
            MF4.Text = Trim(KIMSC1.Tables(0).Rows(0).Item("bpfso4"))

            DJFB1.Text = Trim(KIMSC1.Tables(0).Rows(0).Item("cpfso1"))
            DJFB2.Text = Trim(KIMSC1.Tables(0).Rows(0).Item("cpfso2"))
            DJFB3.Text = Trim(KIMSC1.Tables(0).Rows(0).Item("cpfso3"))
            DJFB4.Text = Trim(KIMSC1.Tables(0).Rows(0).Item("cpfso4"))
            DJFB5.Text = Trim(KIMSC1.Tables(0).Rows(0).Item("cpfso5"))

            sc1.Text = Trim(KIMSC1.Tables(1).Rows(0).Item("FSD1"))
            sc2.Text = Trim(KIMSC1.Tables(1).Rows(0).Item("FSD2"))
            sc3.Text = Trim(KIMSC1.Tables(1).Rows(0).Item("FSD3"))
            sc4.Text = Trim(KIMSC1.Tables(1).Rows(0).Item("FSD4"))
            sc5.Text = Trim(KIMSC1.Tables(1).Rows(0).Item("FSD5"))
            sc6.Text = Trim(KIMSC1.Tables(1).Rows(0).Item("FSD6"))
            sc7.Text = Trim(KIMSC1.Tables(1).Rows(0).Item("FSD7"))
            sc8.Text = Trim(KIMSC1.Tables(1).Rows(0).Item("FSD8"))
            sc9.Text = Trim(KIMSC1.Tables(1).Rows(0).Item("FSD9"))
            sc10.Text = Trim(KIMSC1.Tables(1).Rows(0).Item("FSD10"))
            sc11.Text = Trim(KIMSC1.Tables(1).Rows(0).Item("FSD11"))

            YSPFB.Text = Trim(KIMSC1.Tables(1).Rows(0).Item("FSD12"))
        Else

            ' With no file yet, the two tables are built from whatever the boxes currently hold
            ' and written out. KIMSC1 then has the rows Button1 later edits.
            Dim newqa1 As New DataTable("newqa1")

            newqa1.Columns.Add("apfso1")
            newqa1.Columns.Add("apfso2")
            newqa1.Columns.Add("apfso3")
            newqa1.Columns.Add("apfso4")

            newqa1.Columns.Add("bpfso1")
            newqa1.Columns.Add("bpfso2")
            newqa1.Columns.Add("bpfso3")
            newqa1.Columns.Add("bpfso4")

            newqa1.Columns.Add("cpfso1")
            newqa1.Columns.Add("cpfso2")
            newqa1.Columns.Add("cpfso3")
            newqa1.Columns.Add("cpfso4")
            newqa1.Columns.Add("cpfso5")

            Dim NR1 As DataRow = newqa1.Rows.Add()
            NR1("apfso1") = Trim(pF1.Text)
            NR1("apfso2") = Trim(pF2.Text)
            NR1("apfso3") = Trim(pF3.Text)
            NR1("apfso4") = Trim(pF4.Text)

            NR1("bpfso1") = Trim(MF1.Text)
            NR1("bpfso2") = Trim(MF2.Text)
            NR1("bpfso3") = Trim(MF3.Text)
            NR1("bpfso4") = Trim(MF4.Text)

            NR1("cpfso1") = Trim(DJFB1.Text)
            NR1("cpfso2") = Trim(DJFB2.Text)
            NR1("cpfso3") = Trim(DJFB3.Text)
            NR1("cpfso4") = Trim(DJFB4.Text)
            NR1("cpfso5") = Trim(DJFB5.Text)
            KIMSC1.Tables.Add(newqa1)

            Dim newqa12 As New DataTable("newqa12")
            newqa12.Columns.Add("FSD1")
            newqa12.Columns.Add("FSD2")
            newqa12.Columns.Add("FSD3")
            newqa12.Columns.Add("FSD4")
            newqa12.Columns.Add("FSD5")
            newqa12.Columns.Add("FSD6")
            newqa12.Columns.Add("FSD7")
            newqa12.Columns.Add("FSD8")
            newqa12.Columns.Add("FSD9")
            newqa12.Columns.Add("FSD10")
            newqa12.Columns.Add("FSD11")
            newqa12.Columns.Add("FSD12")
            newqa12.Columns.Add("FSD13")

            Dim NR12 As DataRow = newqa12.Rows.Add()
            NR12("FSD1") = Trim(sc1.Text)
            NR12("FSD2") = Trim(sc2.Text)
            NR12("FSD3") = Trim(sc3.Text)
            NR12("FSD4") = Trim(sc4.Text)
            NR12("FSD5") = Trim(sc5.Text)
            NR12("FSD6") = Trim(sc6.Text)
            NR12("FSD7") = Trim(sc7.Text)
            NR12("FSD8") = Trim(sc8.Text)
            NR12("FSD9") = Trim(sc9.Text)
            NR12("FSD10") = Trim(sc10.Text)
            NR12("FSD11") = Trim(sc11.Text)
            NR12("FSD12") = Trim(YSPFB.Text)

            KIMSC1.Tables.Add(newqa12)

            ' A failed write only shows the message; the tables remain in KIMSC1, so Button1 still
            ' works in this session.
            Try
                KIMSC1.WriteXml(KMIMYLILENAME, True)

            Catch ex As Exception
                MsgBox(ex.Message)

            End Try
            newqa12.Dispose()
            newqa1.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Overwrites row 0 of both KIMSC1 tables in place and rewrites the whole file. It depends on
    ''' the load step having left those tables and rows in KIMSC1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim filesdr As DataRow = KIMSC1.Tables(0).Rows(0)
        filesdr("apfso1") = Trim(pF1.Text)
        filesdr("apfso2") = Trim(pF2.Text)
        filesdr("apfso3") = Trim(pF3.Text)
        filesdr("apfso4") = Trim(pF4.Text)

        filesdr("bpfso1") = Trim(MF1.Text)
        filesdr("bpfso2") = Trim(MF2.Text)
        filesdr("bpfso3") = Trim(MF3.Text)
        filesdr("bpfso4") = Trim(MF4.Text)

        filesdr("cpfso1") = Trim(DJFB1.Text)
        filesdr("cpfso2") = Trim(DJFB2.Text)
        filesdr("cpfso3") = Trim(DJFB3.Text)
        filesdr("cpfso4") = Trim(DJFB4.Text)
        filesdr("cpfso5") = Trim(DJFB5.Text)

        Dim filesdr2 As DataRow = KIMSC1.Tables(1).Rows(0)
        filesdr2("FSD1") = Trim(sc1.Text)
        filesdr2("FSD2") = Trim(sc2.Text)
        filesdr2("FSD3") = Trim(sc3.Text)
        filesdr2("FSD4") = Trim(sc4.Text)
        filesdr2("FSD5") = Trim(sc5.Text)
        filesdr2("FSD6") = Trim(sc6.Text)
        filesdr2("FSD7") = Trim(sc7.Text)
        filesdr2("FSD8") = Trim(sc8.Text)
        filesdr2("FSD9") = Trim(sc9.Text)
        filesdr2("FSD10") = Trim(sc10.Text)
        filesdr2("FSD11") = Trim(sc11.Text)
        filesdr2("FSD12") = Trim(YSPFB.Text)

        Try
            KIMSC1.WriteXml(KMIMYLILENAME, True)
            MsgBox("成功保存成绩参数")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class

' Drives a score-statistics form. On load it fills the grade, class, school-year and subject lists
' from the database, then restores scoring parameters from an XML settings file, or creates that
' file from the form's current values if it is absent. Button2_Click checks that a score sheet is
' loaded and exactly one subject is ticked. It then builds the per-class statistics table through
' newcoun, plus the title and note labels that Button3_Click exports. The shared KIMSC1 dataset
' must hold two one-row parameter tables before Button1_Click saves edited values back to the same
' file. datatabgotoexcel writes a DataTable to a new .xls or .xlsx workbook through NPOI.
Imports NPOI
Imports NPOI.HSSF
Imports NPOI.HSSF.UserModel
Imports NPOI.HSSF.Util
Imports NPOI.SS
Imports NPOI.XSSF
Imports NPOI.XSSF.UserModel
Imports NPOI.SS.UserModel

Imports System.IO

Partial Public Class EXCELQSSCRFR
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Val turns each rate box into a number and yields 0 for non-numeric text instead of
        ' throwing. The results go to shared fields MFB1–MFB4, and the note label below multiplies
        ' them by the subject's full mark.
        MFB1 = Val(MF1.Text)
        MFB2 = Val(MF2.Text)
        MFB3 = Val(MF3.Text)
        MFB4 = Val(MF4.Text)
        If publdatatab.Rows.Count = 0 Then
            MsgBox("请打开EXCEL原成绩数据")
            Return
        End If
        Dim kicheck As New DataTable("CHECKKIM")
        kicheck.Columns.Add("科目")
        kicheck.Columns.Add("满分")
        Dim KIMN As Integer = 1
        ' Collects each ticked subject row, reading column 0 as the tick flag. A null full mark
        ' falls back to 100, and a null subject name becomes an empty string, which the blank
        ' check further down rejects.
        For I = 0 To DataGridView2.Rows.Count - 1
            If DataGridView2.Rows(I).Cells(0).Value = True Then
                Dim R As DataRow = kicheck.Rows.Add()
                If IsDBNull(DataGridView2.Rows(I).Cells(1).Value) Then R("科目") = "" Else R("科目") = Trim(DataGridView2.Rows(I).Cells(1).Value)
                If IsDBNull(DataGridView2.Rows(I).Cells(2).Value) Then R("满分") = "100" Else R("满分") = Trim(DataGridView2.Rows(I).Cells(2).Value)
            End If
        Next
        If kicheck.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
            Return
        End If
        ' Only one subject is handled per run, so a second tick is refused rather than resolved by
        ' taking the first.
        If kicheck.Rows.Count > 1 Then
            MsgBox("请选择 1 科统计成绩科目")
            Return
        End If

        If Trim(kicheck.Rows(0).Item("科目")) = "" Then
            MsgBox("科目是空白")
            Return
        End If
        '===========================================
        Dim dgvcolums(publdatatab.Columns.Count) As String
        ' The subject must match a column header of the loaded sheet once both sides are trimmed,
        ' so a header " 语文 " still matches "语文".
        For I = 0 To publdatatab.Columns.Count - 1
            dgvcolums(I) = Trim(publdatatab.Columns(I).ColumnName)
        Next
        Dim DKKIM As Boolean = False
        For K = 0 To publdatatab.Columns.Count - 1
            If dgvcolums(K) = Trim(kicheck.Rows(0).Item("科目")) Then
                DKKIM = True
                Exit For
            Else
                DKKIM = False
            End If
        Next
        If DKKIM = False Then
            MsgBox("电子表格中没有 " & Trim(kicheck.Rows(0).Item("科目")) & " 列")
            Return
        End If
        Me.ProgressBar1.Visible = True
        Me.ProgressBar1.Value = 50
        If publdatatab.Rows.Count > 0 Then
            ' DKKIMNAME keeps the chosen subject for the export handlers, which build titles and
            ' file names from it.
            DKKIMNAME = Trim(kicheck.Rows(0).Item("科目"))
            Dim TTS As Single = Val(Trim(kicheck.Rows(0).Item("满分")))
            DataGridView1.DataSource = newcoun(Trim(kicheck.Rows(0).Item("科目")), Trim(kicheck.Rows(0).Item("满分")))
            Label9.Text = NEJBOX.Text & Trim(kicheck.Rows(0).Item("科目")) & "科各班成绩统计表"
            ' Each threshold shown is the full mark times a rate. With a full mark of 150 and MF1
            ' holding 0.9, Str(150 * 0.9) gives " 135", so the note reads "优秀 135分". The second
            ' line spells out the composite-score formula with the four pF weights.
            Label11.Text = "备注：1.优秀" & Str(TTS * MFB1) & "分 良好" & Str(TTS * MFB2) & "分 合格" & Str(TTS * MFB3) & "分 学困" & Str(TTS * MFB4) & "分以下 " & vbCr _
                        & "2.综合分=平均分/校平均分*" & Trim(pF1.Text) & " + 合格率/校合格率*" & Trim(pF2.Text) & " + 优秀率/校优秀率*" & Trim(pF3.Text) & " + 校学困率/学困率*" & Trim(pF4.Text)
            ' Export is enabled only once a statistics table is bound, because Button3_Click reads
            ' DataGridView1.DataSource.
            Button3.Enabled = True
        Else
            MsgBox("请打开Excel格式文件的原成绩表")
        End If
        Me.ProgressBar1.Value = 100
        Me.ProgressBar1.Visible = False
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' If the workbook export throws, the user may instead write the bound table as XML into
        ' the program folder. That file is named from the grade, the subject and the title suffix,
        ' and is then opened through newopenexcel.
        Try
            newdatatabgotoexcel2(DataGridView1.DataSource, Label9.Text, Label11.Text)
        Catch ex As Exception
            If MsgBox("是否用EXCEL打开,若是后再选<作为XML表>项,最后另保存XLS保存", MsgBoxStyle.YesNo) = vbYes Then
                Dim xmlfilenmae As String = Application.StartupPath & "\" & NEJBOX.Text & DKKIMNAME & "科各班成绩统计表.xml"
                DirectCast(DataGridView1.DataSource, DataTable).WriteXml(xmlfilenmae, True)
                newopenexcel(xmlfilenmae)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Writes outdatatab to a workbook. Row 0 holds a title built from the grade box and DKKIMNAME
    ''' rather than from excelfile, row 1 holds the column captions, data starts at row 2, and
    ''' PZQSTR goes in a footer row. excelfile serves as both the suggested file name and the sheet
    ''' name. Every cell is written as text, so numbers arrive in Excel as strings.
    ''' </summary>
    Public Sub datatabgotoexcel(ByVal outdatatab As DataTable, ByVal excelfile As String, ByVal PZQSTR As String)
        Try
            Dim sfd As New SaveFileDialog()
            sfd.Filter = "97-2003Excel(*.xls)|*.xls|2007Excel(*.xlsx)|*.xlsx"
            sfd.FileName = excelfile
            ' Cancelling leaves before any workbook or file is created.
            If sfd.ShowDialog = DialogResult.Cancel Then Exit Sub
            Dim workbook As IWorkbook = Nothing
            ' The format follows the chosen filter, not the typed extension: the first filter
            ' gives the binary .xls workbook, and the second gives .xlsx.
            If sfd.FilterIndex = 1 Then '如果是.xls
                workbook = New HSSFWorkbook() '创建一个Excel工作簿
            Else
                workbook = New XSSFWorkbook() '创建一个Excel工作簿
            End If
            '创建工作表
            Dim sheet As ISheet = workbook.CreateSheet(excelfile)
            Dim row As IRow = sheet.CreateRow(0)    '创建行  
            Dim cell As ICell = row.CreateCell(0)
            cell.SetCellType(CellType.STRING)
            cell.SetCellValue(NEJBOX.Text & DKKIMNAME & "科成绩分析表")
            row = sheet.CreateRow(1)
            Dim j As Integer = 0
            For Each column As DataColumn In outdatatab.Columns
                cell = row.CreateCell(j)                '构建列
                cell.SetCellType(CellType.STRING)
                cell.SetCellValue(column.Caption)
                j = j + 1
            Next
            ' 写入数据行'
            Dim i As Integer

            Dim COLS As Integer
            For i = 0 To outdatatab.Rows.Count - 1
                COLS = 0
                row = sheet.CreateRow(i + 2)                                '构建行
                For Each column As DataColumn In outdatatab.Columns
                    cell = row.CreateCell(COLS)                        '构建列
                    cell.SetCellType(CellType.STRING)
                    cell.SetCellValue(outdatatab.Rows(i)(column.Caption).ToString)  '赋值
                    COLS = COLS + 1
                Next
            Next

            ' After the loop, VB leaves i at Rows.Count, so the footer sits directly below the
            ' data. With 3 data rows in sheet rows 2–4, i is 3 and the footer goes to row 5. With
            ' no rows, i stays 0 and the footer takes row 2, just under the headers.
            row = sheet.CreateRow(i + 2)                                '构建行      
            cell = row.CreateCell(0)
            cell.SetCellType(CellType.STRING)
            cell.SetCellValue(PZQSTR)

            ' The workbook is serialized to memory first and only then copied to disk.
            ' FileMode.Create replaces an existing file of the same name.
            Dim ms As New MemoryStream()
            workbook.Write(ms)
            workbook = Nothing

            Using fl As New FileStream(sfd.FileName, FileMode.Create, FileAccess.Write)
                Dim data As Byte() = ms.ToArray()
                fl.Write(data, 0, data.Length)
                fl.Flush()
                ms.Close()
                ms.Dispose()
                If MsgBox("成功导出！是否用EXCEL打开", MsgBoxStyle.OkCancel) = vbOK Then
                    newopenexcel(sfd.FileName)
                End If
            End Using
            sfd.Dispose()
        Catch ex As Exception
            ' Any failure here, such as a target file held open elsewhere, is only reported in a
            ' message box.
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' CheckBox4 picks which of the two export routines runs.
        If CheckBox4.Checked = True Then
            allgoexcel()
        Else
            checkgoexcel()
        End If
    End Sub
    Private Sub SCRFR_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub
    ''' <summary>
    ''' Fills the selection controls from database tables read through READTABLE into the shared
    ''' adonej table, and each query overwrites that table in turn. An empty grade or class table
    ''' shows a prompt and returns early, which skips every later list, including the subject grid.
    ''' </summary>
    Public Sub loadobj()
        my_sql = "SELECT * FROM NEJ "
        NEJBOX.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            For I As Integer = 0 To adonej.Rows.Count - 1
                NEJBOX.Items.Add(Trim(adonej.Rows(I)("年级")))
            Next
        End If

        ' The first grade read is preselected.
        If Not IsDBNull(adonej.Rows(0)("年级")) Then NEJBOX.Text = Trim(adonej.Rows(0)("年级"))

        my_sql = "SELECT * FROM PBJ "
        OBJPB.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入班级数据")
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            ' Only the first PBJ row is used. Its 班数 value N produces the entries "(1)" through
            ' "(N)" followed by "全级"; for example, 3 gives (1), (2), (3), 全级, with the first entry
            ' selected.
            Dim BS As Integer = adonej.Rows(0)("班数")
            For I As Integer = 1 To BS
                OBJPB.Items.Add("(" & I & ")")
            Next
            OBJPB.Items.Add("全级")
            OBJPB.SelectedIndex = 0
        End If
        Dim DT As DateTime
        DT = Now()
        Dim XNN As Integer
        XNN = DT.Year
        Dim XYD As Integer
        XYD = DT.Month
        XYDCOMM.Items.Clear()
        ' January to July count as the second half of a school year. In March 2024 the last entry
        ' is "2023-2024", and in September 2024 it is "2024-2025". The list always starts from
        ' 2020.
        If XYD >= 1 And XYD <= 7 Then
            For I = 2020 To XNN
                XYDCOMM.Items.Add(Trim(Str(I - 1)) & "-" & Trim(Str(I)))
            Next
        Else
            For I = 2020 To XNN
                XYDCOMM.Items.Add(Trim(Str(I)) & "-" & Trim(Str(I + 1)))
            Next
        End If
        ' Selects the last, newest school year in the list.
        XYDCOMM.SelectedIndex = XYDCOMM.Items.Count - 1

        '================================================================
        my_sql = "SELECT 科目,满分 FROM KM "
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            DataGridView2.DataSource = adonej
            DataGridView2.AllowUserToAddRows = False
            ' Columns 1 and 2 carry 科目 and 满分, which Button2_Click reads from these positions.
            ' Locking them lets users change the selection without editing subject names or full
            ' marks.
            DataGridView2.Columns(1).ReadOnly = True
            DataGridView2.Columns(2).ReadOnly = True
        Else
            DataGridView2.DataSource = Nothing
            MsgBox("请先录入科目")
        End If
    End Sub
    Private Sub SCRFR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadobj()
        ' When the settings file exists, KIMSC1 is filled from it. Row 0 of table 0 feeds the pF,
        ' MF and DJFB boxes, and row 0 of table 1 feeds sc1–sc11 and YSPFB. The method then
        ' returns without rewriting the file. A file that lacks either table or a listed column
        ' makes these lookups throw.
        If IO.File.Exists(KMIMYLILENAME) Then
            KIMSC1.ReadXml(KMIMYLILENAME)
            pF1.Text = Trim(KIMSC1.Tables(0).Rows(0)("apfso1"))
            pF2.Text = Trim(KIMSC1.Tables(0).Rows(0)("apfso2"))
            pF3.Text = Trim(KIMSC1.Tables(0).Rows(0)("apfso3"))
            pF4.Text = Trim(KIMSC1.Tables(0).Rows(0)("apfso4"))
            MF1.Text = Trim(KIMSC1.Tables(0).Rows(0)("bpfso1"))
            MF2.Text = Trim(KIMSC1.Tables(0).Rows(0)("bpfso2"))
            MF3.Text = Trim(KIMSC1.Tables(0).Rows(0)("bpfso3"))
            MF4.Text = Trim(KIMSC1.Tables(0).Rows(0)("bpfso4"))
            DJFB1.Text = Trim(KIMSC1.Tables(0).Rows(0)("cpfso1"))
            DJFB2.Text = Trim(KIMSC1.Tables(0).Rows(0)("cpfso2"))
            DJFB3.Text = Trim(KIMSC1.Tables(0).Rows(0)("cpfso3"))
            DJFB4.Text = Trim(KIMSC1.Tables(0).Rows(0)("cpfso4"))
            DJFB5.Text = Trim(KIMSC1.Tables(0).Rows(0)("cpfso5"))

            sc1.Text = Trim(KIMSC1.Tables(1).Rows(0)("FSD1"))
            sc2.Text = Trim(KIMSC1.Tables(1).Rows(0)("FSD2"))
            sc3.Text = Trim(KIMSC1.Tables(1).Rows(0)("FSD3"))
            sc4.Text = Trim(KIMSC1.Tables(1).Rows(0)("FSD4"))
            sc5.Text = Trim(KIMSC1.Tables(1).Rows(0)("FSD5"))
            sc6.Text = Trim(KIMSC1.Tables(1).Rows(0)("FSD6"))
            sc7.Text = Trim(KIMSC1.Tables(1).Rows(0)("FSD7"))
            sc8.Text = Trim(KIMSC1.Tables(1).Rows(0)("FSD8"))
            sc9.Text = Trim(KIMSC1.Tables(1).Rows(0)("FSD9"))
            sc10.Text = Trim(KIMSC1.Tables(1).Rows(0)("FSD10"))
            sc11.Text = Trim(KIMSC1.Tables(1).Rows(0)("FSD11"))
            YSPFB.Text = Trim(KIMSC1.Tables(1).Rows(0)("FSD12"))
            Exit Sub
        End If
        '========
        Dim DYIY As DataTable = New DataTable("newqa1")
        DYIY.Columns.Add("apfso1")
        DYIY.Columns.Add("apfso2")
        DYIY.Columns.Add("apfso3")
        DYIY.Columns.Add("apfso4")

        DYIY.Columns.Add("bpfso1")
        DYIY.Columns.Add("bpfso2")
        DYIY.Columns.Add("bpfso3")
        DYIY.Columns.Add("bpfso4")

        DYIY.Columns.Add("cpfso1")
        DYIY.Columns.Add("cpfso2")
        DYIY.Columns.Add("cpfso3")
        DYIY.Columns.Add("cpfso4")
        DYIY.Columns.Add("cpfso5")

        Dim DYIR As DataRow = DYIY.Rows.Add()
        DYIR("apfso1") = Trim(pF1.Text)
        DYIR("apfso2") = Trim(pF2.Text)
        DYIR("apfso3") = Trim(pF3.Text)
        DYIR("apfso4") = Trim(pF4.Text)

        DYIR("bpfso1") = Trim(MF1.Text)
        DYIR("bpfso2") = Trim(MF2.Text)
        DYIR("bpfso3") = Trim(MF3.Text)
        DYIR("bpfso4") = Trim(MF4.Text)

        DYIR("cpfso1") = Trim(DJFB1.Text)
        DYIR("cpfso2") = Trim(DJFB2.Text)
        DYIR("cpfso3") = Trim(DJFB3.Text)
        DYIR("cpfso4") = Trim(DJFB4.Text)
        DYIR("cpfso5") = Trim(DJFB5.Text)

        ' Both tables stay in KIMSC1 after the write, which is what Button1_Click later edits in
        ' place.
        KIMSC1.Tables.Add(DYIY)

        Dim DEIY As DataTable = New DataTable("newqa12")
        DEIY.Columns.Add("FSD1")
        DEIY.Columns.Add("FSD2")
        DEIY.Columns.Add("FSD3")
        DEIY.Columns.Add("FSD4")
        DEIY.Columns.Add("FSD5")
        DEIY.Columns.Add("FSD6")
        DEIY.Columns.Add("FSD7")
        DEIY.Columns.Add("FSD8")
        DEIY.Columns.Add("FSD9")
        DEIY.Columns.Add("FSD10")
        DEIY.Columns.Add("FSD11")
        DEIY.Columns.Add("FSD12")
        DEIY.Columns.Add("FSD13")

        Dim DEIR As DataRow = DEIY.Rows.Add()
        DEIR("FSD1") = Trim(sc1.Text)
        DEIR("FSD2") = Trim(sc2.Text)
        DEIR("FSD3") = Trim(sc3.Text)
        DEIR("FSD4") = Trim(sc4.Text)
        DEIR("FSD5") = Trim(sc5.Text)
        DEIR("FSD6") = Trim(sc6.Text)
        DEIR("FSD7") = Trim(sc7.Text)
        DEIR("FSD8") = Trim(sc8.Text)
        DEIR("FSD9") = Trim(sc9.Text)
        DEIR("FSD10") = Trim(sc10.Text)
        DEIR("FSD11") = Trim(sc11.Text)
        DEIR("FSD12") = Trim(YSPFB.Text)

        KIMSC1.Tables.Add(DEIY)
        Try
            KIMSC1.WriteXml(KMIMYLILENAME, CType(-1, XmlWriteMode))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        DEIY.Dispose()
        DYIY.Dispose()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Copies the boxes back into the first rows of the two tables already in KIMSC1, then
        ' rewrites the settings file. This relies on SCRFR_Load having put those tables into
        ' KIMSC1, either from the file or from the defaults branch.
        Dim DYIR As DataRow = KIMSC1.Tables(0).Rows(0)

        DYIR("apfso1") = Trim(pF1.Text)
        DYIR("apfso2") = Trim(pF2.Text)
        DYIR("apfso3") = Trim(pF3.Text)
        DYIR("apfso4") = Trim(pF4.Text)

        DYIR("bpfso1") = Trim(MF1.Text)
        DYIR("bpfso2") = Trim(MF2.Text)
        DYIR("bpfso3") = Trim(MF3.Text)
        DYIR("bpfso4") = Trim(MF4.Text)

        DYIR("cpfso1") = Trim(DJFB1.Text)
        DYIR("cpfso2") = Trim(DJFB2.Text)
        DYIR("cpfso3") = Trim(DJFB3.Text)
        DYIR("cpfso4") = Trim(DJFB4.Text)
        DYIR("cpfso5") = Trim(DJFB5.Text)

        Dim DEIR As DataRow = KIMSC1.Tables(1).Rows(0)
        DEIR("FSD1") = Trim(sc1.Text)
        DEIR("FSD2") = Trim(sc2.Text)
        DEIR("FSD3") = Trim(sc3.Text)
        DEIR("FSD4") = Trim(sc4.Text)
        DEIR("FSD5") = Trim(sc5.Text)
        DEIR("FSD6") = Trim(sc6.Text)
        DEIR("FSD7") = Trim(sc7.Text)
        DEIR("FSD8") = Trim(sc8.Text)
        DEIR("FSD9") = Trim(sc9.Text)
        DEIR("FSD10") = Trim(sc10.Text)
        DEIR("FSD11") = Trim(sc11.Text)
        DEIR("FSD12") = Trim(YSPFB.Text)
        Try
            KIMSC1.WriteXml(KMIMYLILENAME, CType(-1, XmlWriteMode))
            MsgBox("成功保存成绩参数")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class

' Exports an exam-score workbook built from the loaded score table publdatatab, using settings on
' the form: score multipliers, grade-band percentages, subject ticks in DataGridView2, and the
' class list in OBJPB. It first turns the grid into three subject tables (ticked, unticked, all),
' each with a full mark. It then writes the workbook in four passes: a summary sheet, a score
' sheet per class, an analysis sheet per class, and a sheet per subject. Each pass gets its rows
' from helper functions on this form and writes them under the same title-row and caption-row
' layout. The workbook is held in memory and is saved to disk only after all sheets are built.
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel

Partial Public Class EXCELQSSCRFR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs score data already loaded into publdatatab and at least one ticked subject, otherwise
    ''' it stops with a message. It also stores MFB1–MFB4 and djfh1–djfh4 in form-level fields as a
    ''' side effect.
    ''' </summary>
    Public Sub allgoexcel()
        Dim checktksdt As DataTable
        Dim checkbtksdt As DataTable
        Dim allchecktksdt As DataTable
        Dim i As Integer
        Try
            If publdatatab.Rows.Count = 0 Then
                MsgBox("请打开EXCEL原成绩数据")
                Exit Sub
            End If
            ' These multipliers are later applied to each subject's full mark to give its band
            ' cut-offs, as shown in the per-subject note below.
            MFB1 = Val(MF1.Text)
            MFB2 = Val(MF2.Text)
            MFB3 = Val(MF3.Text)
            MFB4 = Val(MF4.Text)
            ' djfh1–djfh4 are running totals of the five band percentages. For inputs 10, 20, 30,
            ' 25, 15 they become 10, 30, 60, 85, and 85 + 15 = 100 passes the check. Val turns
            ' non-numeric text into 0, so a blank box counts as 0%.
            djfh1 = Val(DJFB1.Text)
            djfh2 = djfh1 + Val(DJFB2.Text)
            djfh3 = djfh2 + Val(DJFB3.Text)
            djfh4 = djfh3 + Val(DJFB4.Text)
            If djfh4 + Val(DJFB5.Text) <> 100 Then
                MsgBox("等级参数不等于100")
                Exit Sub
            End If

            ' Ticked grid rows become the subjects used for the main ranking. A row with no
            ' subject name is skipped, and a blank full mark defaults to "100".
            checktksdt = New DataTable("CHECKKIM")
            checktksdt.Columns.Add("科目")
            checktksdt.Columns.Add("满分")
            For i = 0 To DataGridView2.Rows.Count - 1
                If DataGridView2.Rows(i).Cells(0).Value = True Then
                    If IsDBNull(DataGridView2.Rows(i).Cells(1).Value) = False Then
                        With checktksdt.Rows.Add()
                            .Item("科目") = Trim(DataGridView2.Rows(i).Cells(1).Value)
                            If IsDBNull(DataGridView2.Rows(i).Cells(2).Value) = True Then
                                .Item("满分") = "100"
                            Else
                                .Item("满分") = Trim(DataGridView2.Rows(i).Cells(2).Value)
                            End If
                        End With
                    End If
                End If
            Next
            ' Without a ticked subject nothing is written, not even the save dialog.
            If checktksdt.Rows.Count = 0 Then
                MsgBox("1.请选择主科成绩排名的科目" & vbCr & "2.其它的按全科统计完成")
                Exit Sub
            End If
            ' Unticked rows get the same treatment and go into a separate table, which is passed
            ' next to the ticked table when the grade-wide data is built.
            checkbtksdt = New DataTable("CHECKKIM")
            checkbtksdt.Columns.Add("科目")
            checkbtksdt.Columns.Add("满分")
            For i = 0 To DataGridView2.Rows.Count - 1
                If DataGridView2.Rows(i).Cells(0).Value = False Then
                    If IsDBNull(DataGridView2.Rows(i).Cells(1).Value) = False Then
                        With checkbtksdt.Rows.Add()
                            .Item("科目") = Trim(DataGridView2.Rows(i).Cells(1).Value)
                            If IsDBNull(DataGridView2.Rows(i).Cells(2).Value) = True Then
                                .Item("满分") = "100"
                            Else
                                .Item("满分") = Trim(DataGridView2.Rows(i).Cells(2).Value)
                            End If
                        End With
                    End If
                End If
            Next

            ' Every named subject in the grid goes in here, whether it is ticked or not. This is
            ' the table used for the summary, the totals and the per-subject sheets.
            allchecktksdt = New DataTable("ALLCHECKKIM")
            allchecktksdt.Columns.Add("科目")
            allchecktksdt.Columns.Add("满分")
            For i = 0 To DataGridView2.Rows.Count - 1

                    If IsDBNull(DataGridView2.Rows(i).Cells(1).Value) = False Then
                        With allchecktksdt.Rows.Add()
                            .Item("科目") = Trim(DataGridView2.Rows(i).Cells(1).Value)
                            If IsDBNull(DataGridView2.Rows(i).Cells(2).Value) = True Then
                                .Item("满分") = "100"
                            Else
                                .Item("满分") = Trim(DataGridView2.Rows(i).Cells(2).Value)
                            End If
                        End With
                    End If

            Next

            Dim savef As New SaveFileDialog
            savef.Filter = "97-2003Excel(*.xls)|*.xls|2007Excel(*.xlsx)|*.xlsx"
            ' The year, month and day are joined without padding, so single-digit months and days
            ' give shorter default names.
            savef.FileName = System.DateTime.Now.Year.ToString & System.DateTime.Now.Month.ToString & System.DateTime.Now.Day.ToString & NEJBOX.Text & "考试成绩综合统计表"
            ' Cancelling returns before any workbook or progress-bar work starts.
            If savef.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                savef.Dispose()
                Exit Sub
            End If
            Dim filepath = savef.FileName
            savef.Dispose()
            Me.Refresh()
            ProgressBar1.Visible = True
            ProgressBar1.Value = 10
            ' The workbook format follows the chosen extension. A name containing "xlsx" gets the
            ' XLSX model, and anything else gets the legacy XLS model.
            Dim fileExt As String = System.IO.Path.GetExtension(filepath).ToLower()
            Dim wb As IWorkbook = Nothing
            If fileExt.Contains("xlsx") Then
                wb = New XSSFWorkbook()
            Else
                wb = New HSSFWorkbook()
            End If
            '---------------------------------------

            Dim oudtab As DataTable = allsdt1(publdatatab, allchecktksdt)

            ' Every sheet uses the same layout: a title in row 0, column captions in row 1, and
            ' data from row 2. All cells are written as text.
            Dim psheet, fsheet As ISheet
            fsheet = wb.CreateSheet("一分三率统计表")
            Dim cr As IRow = fsheet.CreateRow(0)
            Dim cx As ICell = cr.CreateCell(0)
            cx.SetCellType(CellType.STRING)
            cx.SetCellValue(NEJBOX.Text & "一分三率统计表")
            cr = fsheet.CreateRow(1)
            Dim columnIndex As Integer = 0
            For Each column As DataColumn In oudtab.Columns
                Dim cel As ICell = cr.CreateCell(columnIndex)
                cel.SetCellType(CellType.STRING)
                cel.SetCellValue(column.Caption)
                columnIndex = columnIndex + 1
            Next
            For i = 0 To oudtab.Rows.Count - 1
                ' The bar moves from 10 to 30 across the summary rows. Dividing by count + 1 keeps
                ' it below 30. For example, with 4 rows and i = 2 it shows 10 + 40/5 = 18.
                ProgressBar1.Value = 10 + 20 * i / (oudtab.Rows.Count + 1)
                columnIndex = 0
                cr = fsheet.CreateRow(i + 2)
                For Each column As DataColumn In oudtab.Columns
                    Dim cel As ICell = cr.CreateCell(columnIndex)
                    cel.SetCellType(CellType.STRING)
                    cel.SetCellValue(oudtab.Rows(i).Item(column.Caption).ToString)
                    columnIndex = columnIndex + 1
                Next
            Next
            ' After the For loop, i equals the row count, so the note lands right below the last
            ' data row. With 5 rows the data fills rows 2–6 and the note goes in row 7. With none,
            ' it goes in row 2.
            cr = fsheet.CreateRow(i + 2)
            Dim js1 As String
            ' The note spells out the composite-score weights taken from pF1–pF4. These are the
            ' same weights repeated in each subject sheet's note.
            js1 = "备注：综合分=平均分/校平均分*" & Trim(pF1.Text) & " + 合格率/校合格率*" & Trim(pF2.Text) & " + 优秀率/校优秀率*" & Trim(pF3.Text) & " + 校学困率/学困率*" & Trim(pF4.Text)
            cx = cr.CreateCell(0)
            cx.SetCellType(CellType.STRING)
            cx.SetCellValue(js1)
            oudtab.Dispose()
            ProgressBar1.Value = 30
            '--------------------------------------------------
            Dim obb As Integer = 0
            ' First class pass: one score sheet per OBJPB item, with the bar moving from 30 to 50.
            For obb = 0 To OBJPB.Items.Count - 1
                ProgressBar1.Value = 30 + 20 * obb / (OBJPB.Items.Count + 1)
                Dim isbfok As Boolean = False
                Dim titem As New DataTable
                ' The grade-wide table, built from the ticked and unticked subjects, is the
                ' starting point that is narrowed to the current item below.
                titem = allpbjdatatabTF(publdatatab, Trim(NEJBOX.Text), "全级", checktksdt, checkbtksdt)
                ' "全级" (whole grade) is always accepted. Any other item counts only if some row's
                ' 班别 equals the grade name followed by the item text, for example grade "高一" plus
                ' item "3班" gives "高一3班". Items with no matching rows get no sheet.
                If Trim(OBJPB.Items(obb).ToString) = "全级" Then
                    isbfok = True
                Else
                    For i = 0 To publdatatab.Rows.Count - 1
                        If Trim(publdatatab.Rows(i).Item("班别")) = Trim(NEJBOX.Text) & Trim(OBJPB.Items(obb).ToString) Then
                            isbfok = True
                            Exit For
                        Else
                            isbfok = False
                        End If
                    Next
                End If
                If isbfok = True Then
                    ' oudnum stores the row count right after the first step and is handed to both
                    ' later steps. The three calls must stay in this order because each one takes
                    ' the previous step's table.
                    titem = my_conndata_qs(titem, allchecktksdt, Trim(NEJBOX.Text), Trim(OBJPB.Items(obb).ToString), True)
                    Dim oudnum As Integer = titem.Rows.Count
                        titem = allmy_conndata_qs1(titem, checktksdt, Trim(NEJBOX.Text), Trim(OBJPB.Items(obb).ToString), oudnum)
                        Dim newpobib As DataTable = allmy_conndata_qs2(titem, allchecktksdt, oudnum, Trim(OBJPB.Items(obb).ToString))
                        titem.Dispose()
                        '------------------------------------------------------
                    psheet = wb.CreateSheet(OBJPB.Items(obb).ToString & "成绩")
                    Dim rows As IRow = psheet.CreateRow(0)
                    Dim cels As ICell = rows.CreateCell(0)
                    cels.SetCellType(CellType.STRING)
                    cels.SetCellValue(NEJBOX.Text & OBJPB.Items(obb).ToString & "成绩表")
                    rows = psheet.CreateRow(1)
                    Dim cqss As Integer = 0
                    For Each column As DataColumn In newpobib.Columns
                        Dim cel As ICell = rows.CreateCell(cqss)
                        cel.SetCellType(CellType.STRING)
                        cel.SetCellValue(column.Caption)
                        cqss = cqss + 1
                    Next
                    Dim zz As Integer
                    For zz = 0 To newpobib.Rows.Count - 1
                        cqss = 0
                        rows = psheet.CreateRow(zz + 2)
                        For Each column As DataColumn In newpobib.Columns
                            Dim cel As ICell = rows.CreateCell(cqss)
                            cel.SetCellType(CellType.STRING)
                            cel.SetCellValue(newpobib.Rows(zz).Item(column.Caption).ToString)
                            cqss = cqss + 1
                        Next
                    Next zz

                    ' CheckBox1 turns on the band legend. CheckBox2 picks the score-threshold
                    ' wording, and otherwise the legend uses the running percentages. With djfh
                    ' 10/30/60/85 it reads A 前 10%, B 前 30%, C 前 60%, D 前 85%, E 后 15%. Str$ puts
                    ' a leading space before positive numbers.
                    If CheckBox1.Checked Then
                        If CheckBox2.Checked Then
                            js1 = "备注：(级名/班名) A 大(等于)优分；  B 大(等于)良分；  C 大合(等于)分；  D 大差(等于)分；  E 小于差分"
                        Else
                            js1 = "备注：(级名/班名) A 前" & Str$(djfh1) & "%   B 前" & Str$(djfh2) & "%  C 前" & Str$(djfh3) & "%  D 前" & Str$(djfh4) & "%  E 后" & Str$(100 - djfh4) & "%"
                        End If

                    Else
                        js1 = "备注:(级名/班名)"
                    End If
                    ' zz has run one past the last index, so the legend sits directly under the
                    ' table, as in the summary sheet.
                    rows = psheet.CreateRow(zz + 2)
                    cels = rows.CreateCell(0)
                    cels.SetCellType(CellType.STRING)
                    cels.SetCellValue(js1)
                    newpobib.Dispose()
                    '-------------------------------------------------------------------
                End If
            Next
            '----------------------------------------
            For obb = 0 To OBJPB.Items.Count - 1
                ' Second class pass: one analysis sheet per accepted item, with the bar moving
                ' from 50 to 70. The class check repeats the first pass's rule.
                ProgressBar1.Value = 50 + 20 * obb / (OBJPB.Items.Count + 1)
                Dim isbfok As Boolean = False
                If Trim(OBJPB.Items(obb).ToString) <> "全级" Then
                    For i = 0 To publdatatab.Rows.Count - 1
                        If Trim(publdatatab.Rows(i).Item("班别")) = Trim(NEJBOX.Text) & Trim(OBJPB.Items(obb).ToString) Then
                            isbfok = True
                            Exit For
                        Else
                            isbfok = False
                        End If
                    Next
                Else
                    isbfok = True
                End If
                If isbfok = True Then
                    ' The grade-wide table built from all subjects is passed to connecttodata1
                    ' before the per-class table goes through connecttodata. That per-class result
                    ' is what fills the sheet.
                    Dim areadatatab = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), "全级", allchecktksdt)
                    connecttodata1(areadatatab, allchecktksdt)
                    Dim olbjaddtab As DataTable = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), Trim(OBJPB.Items(obb).ToString), allchecktksdt)
                    Dim newoudtab As DataTable = connecttodata(olbjaddtab, allchecktksdt)
                    olbjaddtab.Dispose()
                    Dim asheet As ISheet
                    Dim arow As IRow
                    Dim acell As ICell
                    ' Sheet names come from the class item plus "分析". They must differ from the
                    ' "成绩" sheets and subject sheets already in the workbook, or CreateSheet fails
                    ' and the catch below runs.
                    asheet = wb.CreateSheet(OBJPB.Items(obb).ToString & "分析")
                    arow = asheet.CreateRow(0)
                    acell = arow.CreateCell(0)
                    acell.SetCellType(CellType.STRING)
                    acell.SetCellValue(NEJBOX.Text & OBJPB.Items(obb).ToString & "分析表")
                    Dim z As Integer
                    arow = asheet.CreateRow(1)
                    Dim clumcount As Integer = 0
                    For Each column As DataColumn In newoudtab.Columns
                        Dim cel As ICell = arow.CreateCell(clumcount)
                        cel.SetCellType(CellType.STRING)
                        cel.SetCellValue(column.Caption)
                        clumcount = clumcount + 1
                    Next
                    For z = 0 To newoudtab.Rows.Count - 1
                        clumcount = 0
                        arow = asheet.CreateRow(z + 2)
                        For Each column As DataColumn In newoudtab.Columns
                            Dim cel As ICell = arow.CreateCell(clumcount)
                            cel.SetCellType(CellType.STRING)
                            cel.SetCellValue(newoudtab.Rows(z).Item(column.Caption).ToString)
                            clumcount = clumcount + 1
                        Next
                    Next z
                    newoudtab.Dispose()
                End If
            Next
            '---------------------------------------------------------------
            Dim ik As Integer
            For ik = 0 To allchecktksdt.Rows.Count - 1
                ' Subject pass: one sheet per subject, with the bar moving from 70 to 95.
                ProgressBar1.Value = 70 + 25 * ik / (allchecktksdt.Rows.Count + 1)
                Dim kmname As String = Trim(allchecktksdt.Rows(ik).Item("科目"))
                Dim kmfz As String = Trim(allchecktksdt.Rows(ik).Item("满分"))
                '----------------------------------------------------------------------------
                Dim oldkmarra(publdatatab.Columns.Count) As String '原数据表科目列表
                Dim j As Integer
                For j = 0 To publdatatab.Columns.Count - 1
                    oldkmarra(j) = Trim(publdatatab.Columns(j).ColumnName)
                Next
                Dim isokname As Boolean = False
                For j = 0 To publdatatab.Columns.Count - 1
                    If oldkmarra(j) = kmname Then
                        isokname = True
                        Exit For
                    Else
                        isokname = False
                    End If
                Next

                If isokname = True Then
                    '-----------------------------------------------------
                    If publdatatab.Rows.Count > 0 Then
                        ' newcoun builds the subject's analysis table from the subject name and
                        ' its full-mark text.
                        Dim selkmdatatab As DataTable = newcoun(kmname, kmfz)
                        Dim csheet As ISheet
                        Dim brow As IRow
                        Dim bcell As ICell
                        csheet = wb.CreateSheet(kmname)
                        brow = csheet.CreateRow(0)
                        bcell = brow.CreateCell(0)
                        bcell.SetCellType(CellType.STRING)
                        bcell.SetCellValue(NEJBOX.Text & kmname & "科成绩分析表")
                        brow = csheet.CreateRow(1)
                        Dim clumcount As Integer = 0
                        For Each column As DataColumn In selkmdatatab.Columns
                            Dim cel As ICell = brow.CreateCell(clumcount)
                            cel.SetCellType(CellType.STRING)
                            cel.SetCellValue(column.Caption)
                            clumcount = clumcount + 1
                        Next
                        Dim z As Integer
                        For z = 0 To selkmdatatab.Rows.Count - 1
                            clumcount = 0
                            brow = csheet.CreateRow(z + 2)
                            For Each column As DataColumn In selkmdatatab.Columns
                                Dim cel As ICell = brow.CreateCell(clumcount)
                                cel.SetCellType(CellType.STRING)
                                cel.SetCellValue(selkmdatatab.Rows(z).Item(column.Caption).ToString)
                                clumcount = clumcount + 1
                            Next
                        Next
                        ' As before, z points just past the data, so the note follows the last
                        ' row.
                        brow = csheet.CreateRow(z + 2)
                        Dim kmFLZ As Single
                        kmFLZ = Val(kmfz)
                        '---------------------------------------------------------------------------
                        js1 = "备注：1.优秀" & Str(kmFLZ * MFB1) & "分 良好" & Str(kmFLZ * MFB2) & "分 合格" & Str(kmFLZ * MFB3) & "分 学困" & Str(kmFLZ * MFB4) & "分以下 " & vbCr & "2.综合分=平均分/校平均分*" & Trim(pF1.Text) & " + 合格率/校合格率*" & Trim(pF2.Text) & " + 优秀率/校优秀率*" & Trim(pF3.Text) & " + 校学困率/学困率*" & Trim(pF4.Text)
                        bcell = brow.CreateCell(0)
                        bcell.SetCellType(CellType.STRING)
                        bcell.SetCellValue(js1)
                        selkmdatatab.Dispose()
                    End If
                End If
            Next
            checktksdt.Dispose()
            allchecktksdt.Dispose()
            ' The whole workbook is serialized into memory first, then copied to the file.
            ' FileMode.Create replaces any existing file at that path.
            Dim ms As System.IO.MemoryStream = New System.IO.MemoryStream()
            wb.Write(ms)
            wb = Nothing
            Using outfile As New FileStream(filepath, FileMode.Create, FileAccess.Write)
                Dim filedata As Byte() = ms.ToArray()
                outfile.Write(filedata, 0, filedata.Length)
                outfile.Flush()
                ms.Close()
                ms.Dispose()
            End Using
            ProgressBar1.Value = 100
            ProgressBar1.Visible = False
            ' Opening in Excel is offered only after a successful write, through newopenexcel.
            If MsgBox("成功导出！是否用EXCEL打开", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                newopenexcel(filepath)
            End If
        Catch ex As Exception
            ' Any exception in the export ends up here: the progress bar is hidden and a generic
            ' message is shown. Because the file is only opened at the very end, failures while
            ' building sheets leave no file behind.
            ProgressBar1.Value = 100
            ProgressBar1.Visible = False
            MsgBox("导出错误")
            Exit Sub
        End Try
    End Sub


End Class

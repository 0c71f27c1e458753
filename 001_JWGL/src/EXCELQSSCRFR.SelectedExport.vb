' Exports exam statistics to a multi-sheet Excel workbook, and also holds a median helper, the
' linked grade-option checkboxes and the print and load button handlers. checkgoexcel checks the
' form inputs and builds a table of selected subjects with their full marks. It then writes four
' kinds of sheet in order: one summary sheet, a score sheet and an analysis sheet for each OBJPB
' entry whose class is found in publdatatab, and one sheet per selected subject. Each sheet has a
' title in row 0, headers in row 1, data from row 2 and a note row right after the data. The sheet
' tables come from helper functions fed with the shared publdatatab, the NEJBOX text and the
' subject table. The workbook is kept in memory and written to the chosen file only after every
' sheet has been built.
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports System.Data.SqlServerCe
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.Model
Imports NPOI.HSSF.Model
Imports NPOI.XSSF.UserModel
Imports NPOI.POIFS.FileSystem
Imports NPOI.HSSF.Extractor
Partial Public Class EXCELQSSCRFR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any exception in the steps below goes to the single Catch, which hides the progress bar and
    ''' shows one generic error. Because the file is written last, a failure leaves no partial
    ''' workbook on disk.
    ''' </summary>
    Sub checkgoexcel()

        Try


            '打印excel
            If publdatatab.Rows.Count = 0 Then
                MsgBox("请打开EXCEL原成绩数据")
                Exit Sub

            End If

            ' MFB1–MFB4 hold the score-line factors used later in each subject sheet's note, where
            ' they are multiplied by the subject's full mark.
            MFB1 = Val(MF1.Text)
            MFB2 = Val(MF2.Text)
            MFB3 = Val(MF3.Text)
            MFB4 = Val(MF4.Text)
            ' djfh1–djfh4 are running totals of the grade percentages. For example, inputs 10, 20,
            ' 30, 30 and 10 give 10, 30, 60 and 90, and 90 + 10 = 100 passes the check below.
            djfh1 = Val(DJFB1.Text)
            djfh2 = djfh1 + Val(DJFB2.Text)
            djfh3 = djfh2 + Val(DJFB3.Text)
            djfh4 = djfh3 + Val(DJFB4.Text)
            If djfh4 + Val(DJFB5.Text) <> 100 Then
                MsgBox("等级参数不等于100")
                Exit Sub
            End If

            ' Holds one row per ticked subject, with the trimmed subject name and its full mark as
            ' text. Every later sheet is limited to these subjects.
            Dim datatable As New DataTable("CHECKKIM")
            datatable.Columns.Add("科目")
            datatable.Columns.Add("满分")
            '筛选科目
            Dim i As Integer
            For i = 0 To (DataGridView2.Rows.Count - 1)

                ' Column 0 is the tick box, column 1 the subject name and column 2 the full mark.
                ' A row with a DBNull name is skipped even if it is ticked.
                If DataGridView2.Rows(i).Cells(0).Value = True Then
                    If IsDBNull(DataGridView2.Rows(i).Cells(1).Value) = False Then


                        Dim row As DataRow = datatable.Rows.Add
                        row("科目") = Trim(DataGridView2.Rows(i).Cells(1).Value)
                        If IsDBNull(DataGridView2.Rows(i).Cells(2).Value) = True Then
                            ' A blank (DBNull) full mark is taken as 100.
                            row("满分") = "100"
                        Else
                            row("满分") = Trim(DataGridView2.Rows(i).Cells(2).Value)
                        End If
                    End If
                End If

            Next
            If datatable.Rows.Count = 0 Then
                MsgBox("请选择科目")
                Exit Sub
            End If


            Dim saveFiledialog As SaveFileDialog = New SaveFileDialog() '创建保存文件对话框
            saveFiledialog.Filter = "97-2003Excel(*.xls)|*.xls|2007Excel(*.xlsx)|*.xlsx"
            ' The default name joins the year, month and day numbers without padding, then the
            ' NEJBOX text and a fixed suffix.
            saveFiledialog.FileName = Date.Now.Year & Date.Now.Month & Date.Now.Day & NEJBOX.Text & "考试成绩综合统计表"
            If saveFiledialog.ShowDialog() = DialogResult.Cancel Then '显示保存文件对话框
                saveFiledialog.Dispose()
                Exit Sub
            End If
            Dim strfile As String = saveFiledialog.FileName '获取文件路径
            saveFiledialog.Dispose()
            Me.Refresh()
            ProgressBar1.Visible = True
            ProgressBar1.Value = 10
            Dim namestr As String = System.IO.Path.GetExtension(strfile).ToLower '获取文件扩展名
            Dim workbook As IWorkbook = Nothing '创建工作簿
            ' A ".xlsx" extension selects the XSSF (2007+) workbook; any other extension gets the
            ' HSSF (97-2003) format.
            If namestr.Contains("xlsx") Then
                workbook = New XSSFWorkbook()
            Else
                workbook = New HSSFWorkbook()

            End If

            ' The summary sheet's table is built from the whole data set and the selected
            ' subjects.
            Dim putongdatatab As DataTable = allsdt1(publdatatab, datatable)

            Dim sheet As ISheet = workbook.CreateSheet("一分三率统计表") '创建工作表
            Dim row1 As IRow = sheet.CreateRow(0) '创建行

            Dim cell1 = row1.CreateCell(0)
            cell1.SetCellType(CellType.STRING)
            cell1.SetCellValue(NEJBOX.Text & "一分三率统计表")

            row1 = sheet.CreateRow(1)
            Dim columncountint As Integer = 0
            ' Header cells use each column's Caption. The data loop below looks values up by that
            ' same caption, so captions must equal column names, which is the DataColumn default
            ' when no caption is set.
            For Each column As DataColumn In putongdatatab.Columns
                Dim row0col As ICell = row1.CreateCell(columncountint)
                row0col.SetCellType(CellType.String)
                row0col.SetCellValue(column.Caption)
                columncountint = columncountint + 1
            Next
            Dim rowcountint As Integer
            For rowcountint = 0 To putongdatatab.Rows.Count - 1
                columncountint = 0
                row1 = sheet.CreateRow(rowcountint + 2)

                For Each column As DataColumn In putongdatatab.Columns
                    Dim row0col As ICell = row1.CreateCell(columncountint)
                    row0col.SetCellType(CellType.String)
                    row0col.SetCellValue(putongdatatab.Rows(rowcountint)(column.Caption).ToString)

                    columncountint += 1
                Next
            Next


            ' After the For loop, rowcountint is one past the last index, equal to Rows.Count.
            ' With 5 data rows in sheet rows 2–6, the note lands in row 7. With no rows it lands
            ' in row 2.
            row1 = sheet.CreateRow(rowcountint + 2)
            Dim datestr1 As String = "备注：综合分=平均分/校平均分*" & Trim(pF1.Text) & " + 合格率/校合格率*" & Trim(pF2.Text) & " + 优秀率/校优秀率*" & Trim(pF3.Text) & " + 校学困率/学困率*" & Trim(pF4.Text)
            Dim ececellqs = row1.CreateCell(0)
            ececellqs.SetCellType(CellType.String)
            ececellqs.SetCellValue(datestr1)

            ProgressBar1.Value = 30
            Dim qsi As Integer = 0
            For qsi = 0 To (OBJPB.Items.Count - 1)
                ' Spreads this loop over 30–50%. With 3 entries, the third (qsi = 2) sets 30 +
                ' 20*2/4 = 40.
                ProgressBar1.Value = 30 + 20 * qsi / (OBJPB.Items.Count + 1)
                Dim checkistrue As Boolean = False
                Dim datatabkk As New DataTable
                ' The table is rebuilt from the whole grade ("全级") on every pass, so the column
                ' changes below never pile up across entries.
                datatabkk = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), "全级", datatable)

                Dim checkcounif As Boolean = False
                Dim columnsddi As Integer = 0
                ' If a "总分" column exists, Exit For leaves columnsddi at its index so it can be
                ' removed. It is then added again as a Single column at the end, so the column is
                ' typed and empty whatever the source held. The same is done for 均分, 级名 and 班名.
                For columnsddi = 0 To (datatabkk.Columns.Count - 1)
                    If Trim(datatabkk.Columns(columnsddi).ColumnName) = "总分" Then
                        checkcounif = True
                        Exit For
                    Else
                        checkcounif = False
                    End If
                Next
                If checkcounif Then
                    datatabkk.Columns.RemoveAt(columnsddi)
                End If

                datatabkk.Columns.Add("总分", GetType(Single))

                checkcounif = False
                For columnsddi = 0 To (datatabkk.Columns.Count - 1)
                    If Trim(datatabkk.Columns(columnsddi).ColumnName) = "均分" Then
                        checkcounif = True
                        Exit For
                    Else
                        checkcounif = False
                    End If
                Next
                If checkcounif Then
                    datatabkk.Columns.RemoveAt(columnsddi)
                End If
                datatabkk.Columns.Add("均分", GetType(Single))

                checkcounif = False
                For columnsddi = 0 To (datatabkk.Columns.Count - 1)
                    If Trim(datatabkk.Columns(columnsddi).ColumnName) = "级名" Then
                        checkcounif = True
                        Exit For
                    Else
                        checkcounif = False
                    End If
                Next
                If checkcounif Then
                    datatabkk.Columns.RemoveAt(columnsddi)
                End If
                datatabkk.Columns.Add("级名", GetType(Integer))

                checkcounif = False
                For columnsddi = 0 To (datatabkk.Columns.Count - 1)
                    If Trim(datatabkk.Columns(columnsddi).ColumnName) = "班名" Then
                        checkcounif = True
                        Exit For
                    Else
                        checkcounif = False
                    End If
                Next
                If checkcounif Then
                    datatabkk.Columns.RemoveAt(columnsddi)
                End If
                datatabkk.Columns.Add("班名", GetType(Integer))
                ' "全级" is always exported. Any other entry is exported only if some row's 班别
                ' equals the NEJBOX text followed by the entry text.
                If Trim(OBJPB.Items(qsi).ToString) = "全级" Then
                    checkistrue = True
                Else

                    For jji As Integer = 0 To (publdatatab.Rows.Count - 1)
                        If Trim(publdatatab.Rows(jji)("班别")) = Trim(NEJBOX.Text) & Trim(OBJPB.Items(qsi).ToString) Then
                            checkistrue = True
                            Exit For
                        Else : checkistrue = False


                        End If
                    Next

                End If

                If checkistrue Then
                    ' The whole-grade table is passed with the entry name, so the entry decides
                    ' which class the result is for.
                    datatabkk = my_conndata_qs(datatabkk, datatable, Trim(NEJBOX.Text), Trim(OBJPB.Items(qsi).ToString), False)


                    Dim counjii As Integer = datatabkk.Rows.Count
                    ' Takes the row count of the processed table together with the subject table
                    ' and the entry name, and returns the table written to this entry's score
                    ' sheet.
                    Dim datatasbkjj As DataTable = allmy_conndata_qs2(datatabkk, datatable, counjii, Trim(OBJPB.Items(qsi).ToString))


                    sheet = workbook.CreateSheet(OBJPB.Items(qsi).ToString & "成绩") '创建工作表
                    row1 = sheet.CreateRow(0) '创建行
                    Dim cellqs = row1.CreateCell(0)
                    cellqs.SetCellType(CellType.STRING)
                    cellqs.SetCellValue(NEJBOX.Text & OBJPB.Items(qsi).ToString & "成绩表")

                    row1 = sheet.CreateRow(1)
                    columncountint = 0
                    For Each column As DataColumn In datatasbkjj.Columns
                        Dim row0col As ICell = row1.CreateCell(columncountint)
                        row0col.SetCellType(CellType.String)
                        row0col.SetCellValue(column.Caption)
                        columncountint += 1
                    Next
                    Dim rowcountint1 As Integer = 0
                    For rowcountint1 = 0 To datatasbkjj.Rows.Count - 1
                        columncountint = 0
                        row1 = sheet.CreateRow(rowcountint1 + 2)

                        For Each column As DataColumn In datatasbkjj.Columns
                            Dim row0col As ICell = row1.CreateCell(columncountint)
                            row0col.SetCellType(CellType.String)
                            row0col.SetCellValue(datatasbkjj.Rows(rowcountint1)(column.Caption).ToString)

                            columncountint = columncountint + 1
                        Next
                    Next

                    ' The note describes the letter columns. With score bands (CheckBox2) it lists
                    ' score limits; otherwise it uses the running percentages, for example A 前10 B
                    ' 前30 C 前60 D 前90 E 后10. Without letters (CheckBox1 off) it only names the
                    ' rank columns.
                    If CheckBox1.Checked Then


                        If CheckBox2.Checked Then
                            datestr1 = "备注：(级名/班名) A 大(等于)优分；  B 大(等于)良分；  C 大合(等于)分；  D 大差(等于)分；  E 小于差分"
                        Else
                            datestr1 = "备注：(级名/班名) A 前" & Str(djfh1) & "%   B 前" & Str(djfh2) & "%  C 前" & Str(djfh3) & "%  D 前" & Str(djfh4) & "%  E 后" & Str(100 - djfh4) & "%"

                        End If
                    Else
                        datestr1 = "备注:(级名/班名)"
                    End If

                    ' rowcountint1 equals Rows.Count after the loop, so the note sits just below
                    ' the last data row.
                    row1 = sheet.CreateRow(rowcountint1 + 2)
                    ececellqs = row1.CreateCell(0)
                    ececellqs.SetCellType(CellType.String)
                    ececellqs.SetCellValue(datestr1)


                End If
            Next

            ' Second pass, covering 50–70% of the bar. It uses the same class-exists check as the
            ' first pass and writes an analysis sheet for each matching entry.
            For qsi = 0 To (OBJPB.Items.Count - 1)
                ProgressBar1.Value = 50 + 20 * qsi / (OBJPB.Items.Count + 1)
                Dim checkistrue As Boolean = False

                If Trim(OBJPB.Items(qsi).ToString) <> "全级" Then


                    For jji As Integer = 0 To (publdatatab.Rows.Count - 1)
                        If Trim(publdatatab.Rows(jji)("班别")) = Trim(NEJBOX.Text) & Trim(OBJPB.Items(qsi).ToString) Then
                            checkistrue = True
                            Exit For
                        Else : checkistrue = False


                        End If
                    Next

                Else
                    checkistrue = True

                End If
                If checkistrue Then


                    ' connecttodata1 runs on the whole-grade table before the entry's own table is
                    ' built and passed to connecttodata. Its return value, if any, is not kept.
                    Dim datatabkk As DataTable = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), "全级", datatable)

                    connecttodata1(datatabkk, datatable)
                    datatabkk = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), Trim(OBJPB.Items(qsi).ToString), datatable)
                    Dim datatasbkjj As DataTable = connecttodata(datatabkk, datatable)

                    sheet = workbook.CreateSheet(OBJPB.Items(qsi).ToString & "分析") '创建工作表
                    row1 = sheet.CreateRow(0) '创建行


                    Dim cellqs = row1.CreateCell(0)
                    cellqs.SetCellType(CellType.STRING)
                    cellqs.SetCellValue(NEJBOX.Text & OBJPB.Items(qsi).ToString & "分析表")

                    row1 = sheet.CreateRow(1)
                    columncountint = 0
                    For Each column As DataColumn In datatasbkjj.Columns
                        Dim row0col As ICell = row1.CreateCell(columncountint)
                        row0col.SetCellType(CellType.String)
                        row0col.SetCellValue(column.Caption)
                        columncountint += 1
                    Next
                    For rowcountint1 As Integer = 0 To datatasbkjj.Rows.Count - 1
                        columncountint = 0
                        row1 = sheet.CreateRow(rowcountint1 + 2)

                        For Each column As DataColumn In datatasbkjj.Columns
                            Dim row0col As ICell = row1.CreateCell(columncountint)
                            row0col.SetCellType(CellType.String)
                            row0col.SetCellValue(datatasbkjj.Rows(rowcountint1)(column.Caption).ToString)

                            columncountint += 1
                        Next
                    Next
                End If
            Next

            ' Third pass, covering 70–95% of the bar, with one sheet for each selected subject.
            For projvii As Integer = 0 To datatable.Rows.Count - 1
                ProgressBar1.Value = 70 + 25 * projvii / (datatable.Rows.Count + 1)

                Dim kemustr As String = Trim(datatable.Rows(projvii)("科目"))
                Dim kemumust As String = Trim(datatable.Rows(projvii)("满分"))

                ' A VB array bound gives Columns.Count + 1 elements. Only the first Columns.Count
                ' are filled and compared.
                Dim datgaa() As String = New String(publdatatab.Columns.Count) {}
                For iii As Integer = 0 To publdatatab.Columns.Count - 1
                    datgaa(iii) = Trim(publdatatab.Columns(iii).ColumnName)
                Next
                Dim checkiftru As Boolean = False
                ' The subject gets a sheet only if a column of publdatatab has exactly its trimmed
                ' name.
                For jjcoii As Integer = 0 To publdatatab.Columns.Count - 1
                    If datgaa(jjcoii) = kemustr Then
                        checkiftru = True
                        Exit For
                    Else : checkiftru = False

                    End If

                Next

                If checkiftru Then
                    If publdatatab.Rows.Count > 0 Then
                        ' CInt on the full-mark text throws for non-numeric text, which ends the
                        ' export through the Catch. Fractional text is rounded, so "120.5" becomes
                        ' 120.
                        Dim datatabkk As DataTable = newcoun(kemustr, CInt(kemumust))
                        sheet = workbook.CreateSheet(kemustr) '创建工作表
                        row1 = sheet.CreateRow(0) '创建行
                        Dim cellqs = row1.CreateCell(0)
                        cellqs.SetCellType(CellType.STRING)
                        cellqs.SetCellValue(NEJBOX.Text & kemustr & "科成绩分析表")
                        row1 = sheet.CreateRow(1)
                        Dim columncj As Integer = 0
                        For Each column As DataColumn In datatabkk.Columns

                            Dim row0col As ICell = row1.CreateCell(columncj)
                            row0col.SetCellType(CellType.String)
                            row0col.SetCellValue(column.Caption)
                            columncj += 1
                        Next

                        Dim rowcji As Integer = 0
                        For rowcji = 0 To datatabkk.Rows.Count - 1
                            columncj = 0
                            row1 = sheet.CreateRow(rowcji + 2)

                            For Each column As DataColumn In datatabkk.Columns
                                Dim row0col As ICell = row1.CreateCell(columncj)
                                row0col.SetCellType(CellType.String)
                                row0col.SetCellValue(datatabkk.Rows(rowcji)(column.Caption).ToString)

                                columncj = columncj + 1
                            Next
                        Next

                        row1 = sheet.CreateRow(rowcji + 2)
                        Dim mfen As Single = Val(kemumust)
                        ' The score lines are the full mark times each factor. For example, a full
                        ' mark of 150 with MF1 = 0.9 shows 135 as the excellent line.
                        datestr1 = "备注：1.优秀" & Str(mfen * MFB1) & "分 良好" & Str(mfen * MFB2) & "分 合格" & Str(mfen * MFB3) & "分 学困" & Str(mfen * MFB4) & "分以下 " & vbCr & "2.综合分=平均分/校平均分*" & Trim(pF1.Text) & " + 合格率/校合格率*" & Trim(pF2.Text) & " + 优秀率/校优秀率*" & Trim(pF3.Text) & " + 校学困率/学困率*" & Trim(pF4.Text)
                        ececellqs = row1.CreateCell(0)
                        ececellqs.SetCellType(CellType.String)
                        ececellqs.SetCellValue(datestr1)

                    End If

                End If
            Next
            datatable.Dispose()

            ' The workbook is written to memory first. FileMode.Create then replaces any existing
            ' file at the chosen path.
            Dim ms As MemoryStream = New MemoryStream() '创建内存流
            workbook.Write(ms)
            workbook = Nothing
            Using fs As New FileStream(strfile, FileMode.Create, FileAccess.Write) '创建文件流
                Dim data As Byte() = ms.ToArray()
                fs.Write(data, 0, data.Length)
                fs.Flush()
                ms.Close()
                ms.Dispose()
            End Using

            ProgressBar1.Value = 100
            ProgressBar1.Visible = False
            If MsgBox("成功导出！是否用EXCEL打开", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then newopenexcel(strfile)

        Catch ex As Exception
            ProgressBar1.Value = 100
            ProgressBar1.Visible = False
            MsgBox("导出错误")
        End Try

    End Sub


    ''' <summary>
    ''' Returns the median of the input as text formatted by Str, which adds a leading space for
    ''' non-negative numbers. The input must have at least one element, because datasin(0) is read
    ''' unconditionally. Example: {3,1,3,2} → distinct {3,1,2} with counts {2,1,1} → ascending
    ''' {1,2,3} → expanded {1,2,3,3} → even count, so the result is (2+3)/2 = 2.5.
    ''' </summary>
    Function zws(ByVal datasin() As Single) As String
        ' datas keeps each distinct value once, in the order first seen, and lkps keeps how often
        ' each occurs, at the same index.
        Dim datas(0), lkps(0) As Single
        datas(0) = datasin(0)
        lkps(0) = 1
        Dim linti As Integer
        For linti = 1 To datasin.Length - 1
            Dim ubdamu As Integer = datas.Length
            Dim checkiftru As Boolean = False
            If datas.Length > 0 Then
                For plii As Integer = 0 To datas.Length - 1
                    ' checkiftru ends True only when no existing value matched. A match sets it
                    ' False and leaves the loop.
                    If datas(plii) = datasin(linti) Then
                        lkps(plii) = lkps(plii) + 1
                        checkiftru = False
                        Exit For
                    Else
                        checkiftru = True
                    End If
                Next
            End If
            If checkiftru Then

                ' These arrays have ubdamu + 1 slots. They are needed because ReDim without
                ' Preserve clears datas and lkps, so the old values are saved here and copied
                ' back.
                Dim datdd(ubdamu) As Single
                Dim linshi(ubdamu) As Integer
                For plii2 As Integer = 0 To datas.Length - 1
                    datdd(plii2) = datas(plii2)
                    linshi(plii2) = lkps(plii2)
                Next
                ReDim datas(ubdamu)
                ReDim lkps(ubdamu)
                For plii2 As Integer = 0 To datas.Length - 1
                    datas(plii2) = datdd(plii2)

                    lkps(plii2) = linshi(plii2)
                Next
                ' The new distinct value takes the added last slot with a count of 1.
                datas(ubdamu) = datasin(linti)
                lkps(ubdamu) = 1
            End If
        Next

        Dim jo(datas.Length - 1) As Single
        Dim jjojo(datas.Length - 1) As Single
        ' Finds the smallest distinct value and its count, which start the sorted arrays.
        Dim checkc As Single = datas(0)
        Dim checkc1 As Single = lkps(0)
        Dim liti As Integer
        For liti = 0 To datas.Length - 1
            If checkc > datas(liti) Then
                checkc = datas(liti)
                checkc1 = lkps(liti)
            End If
        Next
        jo(0) = checkc
        jjojo(0) = checkc1

        For lijj As Integer = 1 To jo.Length - 1
            ' For each later slot, take the first value above the previous one, then narrow it to
            ' the smallest such value. Since the values are distinct, this puts them in ascending
            ' order.
            Dim lii1 As Single = datas(0)
            Dim lii2 As Single = lkps(0)
            For lijj2 As Integer = 0 To datas.Length - 1
                If datas(lijj2) > jo(lijj - 1) Then
                    lii1 = datas(lijj2)
                    lii2 = lkps(lijj2)
                    Exit For
                End If
            Next
            For lijj3 As Integer = 0 To datas.Length - 1
                If lii1 > datas(lijj3) And datas(lijj3) > jo(lijj - 1) Then
                    lii1 = datas(lijj3)
                    lii2 = lkps(lijj3)
                End If
            Next
            jo(lijj) = lii1
            jjojo(lijj) = lii2
        Next
        ' count1 is the total number of input values, the sum of all counts.
        Dim count1 As Integer = 0
        For pi As Integer = 0 To datas.Length - 1
            count1 = count1 + lkps(pi)
        Next

        Dim jjldd(count1 - 1) As Single
        Dim ooi As Integer = 0
        ' Writes each sorted value as many times as it occurred, giving a fully sorted copy of the
        ' input.
        For ll As Integer = 0 To jo.Length - 1
            For lip As Single = 0 To jjojo(ll) - 1
                jjldd(lip + ooi) = jo(ll)
            Next
            ooi = ooi + jjojo(ll)

        Next

        Dim ojjjc, ojjjc1 As Integer
        ' DivRem puts count1 \ 2 in ojjjc1 and the remainder in ojjjc. An odd count of 5 gives
        ' quotient 2 and remainder 1, so jjldd(2) is the middle value.
        ojjjc1 = Math.DivRem(count1, 2, ojjjc)

        Dim odo As String
        If ojjjc = 0 Then

            ' For an even count, the two middle items are at indexes q - 1 and q, and their mean
            ' is returned.
            Dim csumdd1 As Single = jjldd(ojjjc1 - 1)
            Dim csumdd2 As Single = jjldd(ojjjc1)

            odo = Str((csumdd1 + csumdd2) / 2)
        Else
            odo = Str(jjldd(ojjjc1))

        End If
        Return odo

    End Function

    Private Sub CheckBox3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' Turning off CheckBox3 turns off CheckBox1, and through its handler CheckBox2 as well.
        If CheckBox3.Checked = False Then CheckBox1.Checked = False

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The subject letters are made from the subject places that CheckBox3 turns on; the
        ' hidden CheckBox2 (letters by score) needs the letters.
        If CheckBox1.Checked = True Then CheckBox3.Checked = True
        ' Setting Checked runs the other boxes' handlers. The chain stops because setting a box to
        ' its current value raises no event.
        If CheckBox1.Checked = False Then CheckBox2.Checked = False
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Checking CheckBox2 checks CheckBox1, which in turn checks CheckBox3.
        If CheckBox2.Checked = True Then CheckBox1.Checked = True
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' CheckBox5 decides whether MYP2 or MYP is used for this button and the other print
        ' buttons.
        If CheckBox5.Checked Then MYP2.PrintPreviewFont() Else MYP.PrintPreviewFont()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If CheckBox5.Checked Then MYP2.PageSetup() Else MYP.PageSetup()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click


        If CheckBox5.Checked Then

            ' Val turns non-numeric ComboBox1 text into 0. Title and grid are set before
            ' PrintPreview so the preview uses the current values.
            MYP2.Rowzoom = Val(Trim(ComboBox1.Text))
            MYP2.Title = Trim(Label9.Text)
            MYP2.MyDataGridView = DataGridView1
            MYP2.PrintPreview()
        Else
            MYP.Rowzoom = Val(Trim(ComboBox1.Text))
            MYP.Title = Trim(Label9.Text)
            MYP.MyDataGridView = DataGridView1
            MYP.PrintPreview()
        End If

    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        If CheckBox5.Checked Then MYP2.PrintName() Else MYP.PrintName()
    End Sub


    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        ' Reloads the form's data through loadqsdata.
        loadqsdata()
    End Sub
End Class

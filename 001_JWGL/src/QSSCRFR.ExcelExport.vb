' Builds a multi-sheet Excel workbook of exam statistics from the loaded score table publdatatab,
' using NPOI and taking the .xls or .xlsx format from the extension the user saves under.
' checkgoexcel and allgoexcel share one flow. They read the score-band fractions and grade shares
' into the shared fields MFB1–MFB4 and djfh1–djfh4 and gather subject names and full marks from
' DataGridView2. They then write a summary sheet, a score sheet and an analysis sheet for each
' qualifying OBJPB entry, and one sheet per subject, before saving the file and offering to open
' it. zws returns the median of a score array as text, and the remaining handlers keep the option
' check boxes consistent and send print actions to MYP or MYP2 depending on CheckBox5.
Imports NPOI.HSSF.UserModel
Imports NPOI.OpenXml4Net.OPC
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util.CellUtil
Imports NPOI.XSSF.UserModel
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.IO
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Partial Public Class QSSCRFR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports only the subjects ticked in DataGridView2. It stops with a message box when
    ''' publdatatab has no rows, when the five grade shares do not add up to 100, when no subject is
    ''' ticked, or when the save dialog is cancelled. Sheets are created in a fixed order: the
    ''' summary, then the score sheets for all entries, then the analysis sheets, then the subject
    ''' sheets, so the tab order in the file follows that order. Any exception is caught and
    ''' reported with one generic message.
    ''' </summary>
    Sub checkgoexcel()
        Try
            If publdatatab.Rows.Count = 0 Then
                MsgBox("请打开原成绩数据")
                Exit Sub
            End If
            ' Val turns each box's text into a number and gives 0 for text that does not start
            ' with one; these shared fields are read again when the band and grade notes are
            ' composed.
            MFB1 = Val(MF1.Text)
            MFB2 = Val(MF2.Text)
            MFB3 = Val(MF3.Text)
            MFB4 = Val(MF4.Text)
            ' The grade shares are kept as running totals, so each djfh value is the cumulative
            ' percentage up to that grade; shares 10, 20, 30, 25 and 15 give 10, 30, 60 and 85,
            ' and 85 + 15 passes the check below.
            djfh1 = Val(DJFB1.Text)
            djfh2 = djfh1 + Val(DJFB2.Text)
            djfh3 = djfh2 + Val(DJFB3.Text)
            djfh4 = djfh3 + Val(DJFB4.Text)
            ' DJFB5 is used only in this test; the notes later show grade E as 100 minus djfh4.
            If Not djfh4 + Val(DJFB5.Text) = 100 Then
                MsgBox("等级参数不等于100")
                Exit Sub
            End If
            ' The subject list is a two-column string table of subject name and full mark, in grid
            ' order; rows whose name cell is DBNull are skipped.
            Dim AllowedTypeTab As New DataTable("CHECKKIM")
            AllowedTypeTab.Columns.Add("科目")
            AllowedTypeTab.Columns.Add("满分")
            Dim ix As Integer
            For ix = 0 To DataGridView2.Rows.Count - 1
                ' Column 0 of the grid is the tick box, column 1 the subject name and column 2 the
                ' full mark.
                If DataGridView2.Rows(ix).Cells(0).Value = True Then
                    If IsDBNull(DataGridView2.Rows(ix).Cells(1).Value) = False Then
                        Dim newdatarow As DataRow
                        newdatarow = AllowedTypeTab.Rows.Add()
                        newdatarow.Item("科目") = Trim(DataGridView2.Rows(ix).Cells(1).Value)
                        ' A blank full mark falls back to "100", so the band scores in that
                        ' subject's note are then the MFB fractions of 100.
                        If IsDBNull(DataGridView2.Rows(ix).Cells(2).Value) = True Then
                            newdatarow.Item("满分") = "100"
                        Else
                            newdatarow.Item("满分") = Trim(DataGridView2.Rows(ix).Cells(2).Value)
                        End If
                    End If
                End If
            Next
            If AllowedTypeTab.Rows.Count = 0 Then
                MsgBox("请选择科目")
                Exit Sub
            End If
            '-----------------------------------------------
            Dim goadd As SaveFileDialog = New SaveFileDialog()
            goadd.Filter = "97-2003Excel(*.xls)|*.xls|2007Excel(*.xlsx)|*.xlsx"
            ' Suggested file name: the current year, month and day joined without padding or
            ' separators, then the grade text from NEJBOX and a fixed title.
            goadd.FileName = Date.Now.Year & Date.Now.Month & Date.Now.Day & NEJBOX.Text & "考试成绩综合统计表"
            ' Only Cancel ends the export; on the other path the file name is read before the
            ' dialog is disposed.
            If goadd.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                goadd.Dispose()
                Exit Sub
            End If
            Dim myFile As String = goadd.FileName
            goadd.Dispose()
            ' Refresh repaints the form where the dialog was, before the export runs on the UI
            ' thread.
            Refresh()
            ProgressBar1.Visible = True
            ProgressBar1.Value = 10
            Dim excelext As String = Path.GetExtension(myFile).ToLower()
            Dim workbook As IWorkbook = Nothing
            ' Any extension containing "xlsx" gives the XSSF (.xlsx) format; everything else,
            ' including .xls, gives the older HSSF format.
            If excelext.Contains("xlsx") Then
                workbook = New XSSFWorkbook()
            Else
                workbook = New HSSFWorkbook()
            End If
            ' allsdt1 builds the summary from the full scores and the ticked subjects; its column
            ' captions become sheet row 1 and its data starts at row 2, under the title in row 0.
            Dim sdt1 As DataTable = allsdt1(publdatatab, AllowedTypeTab)
            Dim sheet As ISheet = workbook.CreateSheet("一分三率统计表")
            Dim row As IRow = sheet.CreateRow(0)
            Dim cell As ICell = row.CreateCell(0)
            ' Every cell is written as a string, so numbers in all sheets reach Excel as text.
            cell.SetCellType(CellType.[String])
            cell.SetCellValue(NEJBOX.Text & "一分三率统计表")
            row = sheet.CreateRow(1)
            Dim n As Integer = 0
            For Each column As DataColumn In sdt1.Columns
                Dim cell1 = row.CreateCell(n)
                cell1.SetCellType(CellType.[String])
                cell1.SetCellValue(column.Caption)
                n = n + 1
            Next
            Dim m As Integer
            For m = 0 To sdt1.Rows.Count - 1
                n = 0
                row = sheet.CreateRow(m + 2)
                For Each column As DataColumn In sdt1.Columns
                    Dim cell1 = row.CreateCell(n)
                    cell1.SetCellType(CellType.[String])
                    cell1.SetCellValue(sdt1.Rows(m)(column.Caption).ToString())
                    n = n + 1
                Next
            Next
            ' After a VB For loop ends, m holds Rows.Count, so this note row lands directly under
            ' the last data row; with 5 data rows in rows 2–6, m is 5 and the note goes in row 7.
            row = sheet.CreateRow(m + 2)
            Dim mm As String
            ' The note only echoes the weight texts pF1–pF4 beside the formula; no calculation is
            ' done with them here.
            mm = "备注：综合分=平均分/校平均分*" & Trim(pF1.Text) _
                & " + 合格率/校合格率*" & Trim(pF2.Text) _
                & " + 优秀率/校优秀率*" & Trim(pF3.Text) _
                & " + 校学困率/学困率*" & Trim(pF4.Text)
            cell = row.CreateCell(0)
            cell.SetCellType(CellType.[String])
            cell.SetCellValue(mm)
            ProgressBar1.Value = 30
            Dim iy As Integer = 0
            For iy = 0 To OBJPB.Items.Count - 1
                ' Progress runs from 30 to just under 50 across the entries; with 4 entries the
                ' third (iy = 2) shows 30 + 20 × 2 / 5 = 38.
                ProgressBar1.Value = 30 + 20 * iy / (OBJPB.Items.Count + 1)
                Dim gopdd As Boolean = False
                Dim mydsotb As DataTable = New DataTable()
                ' The whole-grade table is rebuilt on every pass because the column changes below
                ' alter it, so each entry starts from a fresh copy.
                mydsotb = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), "全级", AllowedTypeTab)              '得到一个只包含所选科目的成绩数据表
                Dim haav As Boolean = False
                Dim kl As Integer = 0
                ' Each of these four blocks finds a column by trimmed name, removes it if present,
                ' and adds it back empty at the end with a fixed type: 总分 and 均分 as Single, 级名 and
                ' 班名 as Int32. If the name is absent, the loop ends with kl equal to the column
                ' count and haav False, so nothing is removed.
                For kl = 0 To mydsotb.Columns.Count - 1
                    If Trim(mydsotb.Columns(kl).ColumnName) = "总分" Then
                        haav = True
                        Exit For
                    Else
                        haav = False
                    End If
                Next
                If haav = True Then
                    ' RemoveAt uses the index where the search stopped with Exit For.
                    mydsotb.Columns.RemoveAt(kl)
                End If
                mydsotb.Columns.Add("总分", GetType(Single))

                haav = False
                For kl = 0 To mydsotb.Columns.Count - 1
                    If Trim(mydsotb.Columns(kl).ColumnName) = "均分" Then
                        haav = True
                        Exit For
                    Else
                        haav = False
                    End If
                Next
                If haav = True Then
                    mydsotb.Columns.RemoveAt(kl)
                End If
                mydsotb.Columns.Add("均分", GetType(Single))

                haav = False
                For kl = 0 To mydsotb.Columns.Count - 1
                    If Trim(mydsotb.Columns(kl).ColumnName) = "级名" Then
                        haav = True
                        Exit For
                    Else
                        haav = False
                    End If
                Next
                If haav = True Then
                    mydsotb.Columns.RemoveAt(kl)
                End If
                mydsotb.Columns.Add("级名", GetType(Int32))

                haav = False
                For kl = 0 To mydsotb.Columns.Count - 1
                    If Trim(mydsotb.Columns(kl).ColumnName) = "班名" Then
                        haav = True
                        Exit For
                    Else
                        haav = False
                    End If
                Next
                If haav = True Then
                    mydsotb.Columns.RemoveAt(kl)
                End If
                mydsotb.Columns.Add("班名", GetType(Int32))

                ' An entry named 全级 means the whole grade and is always exported. Any other entry
                ' is exported only if some row's 班别 equals the NEJBOX text followed by the entry
                ' text, both trimmed; grade "G1" and entry "03" need a row whose 班别 is "G103".
                If Trim(OBJPB.Items(iy).ToString) = "全级" Then
                    gopdd = True
                Else
                    For m = 0 To publdatatab.Rows.Count - 1
                        If Trim(publdatatab.Rows(m)("班别")) = Trim(NEJBOX.Text) & Trim(OBJPB.Items(iy).ToString) Then
                            gopdd = True
                            Exit For
                        Else
                            gopdd = False
                        End If
                    Next
                End If
                If gopdd = True Then
                    ' my_conndata_qs is called here with False as its last argument and with True
                    ' in allgoexcel; its result's row count goes to allmy_conndata_qs2 together
                    ' with the entry name, which builds the table for this entry's score sheet.
                    mydsotb = my_conndata_qs(mydsotb, AllowedTypeTab, Trim(NEJBOX.Text), Trim(OBJPB.Items(iy).ToString), False)
                    Dim aab As Integer = mydsotb.Rows.Count
                    Dim sdtfo As DataTable = allmy_conndata_qs2(mydsotb, AllowedTypeTab, aab, Trim(OBJPB.Items(iy).ToString))
                    '-----------------------------------
                    Dim sheett As ISheet = workbook.CreateSheet(OBJPB.Items(iy).ToString & "成绩")
                    Dim rowq As IRow = sheett.CreateRow(0)
                    Dim cellt As ICell = rowq.CreateCell(0)
                    cellt.SetCellType(CellType.[String])
                    cellt.SetCellValue(NEJBOX.Text & OBJPB.Items(iy).ToString & "成绩表")
                    rowq = sheett.CreateRow(1)
                    Dim d As Integer = 0
                    For Each column As DataColumn In sdtfo.Columns
                        Dim cell1 = rowq.CreateCell(d)
                        cell1.SetCellType(CellType.[String])
                        cell1.SetCellValue(column.Caption)
                        d = d + 1
                    Next
                    For m = 0 To sdtfo.Rows.Count - 1
                        d = 0
                        rowq = sheett.CreateRow(m + 2)
                        For Each column As DataColumn In sdtfo.Columns
                            Dim cell1 = rowq.CreateCell(d)
                            cell1.SetCellType(CellType.[String])
                            cell1.SetCellValue(sdtfo.Rows(m)(column.Caption).ToString())
                            d = d + 1
                        Next
                    Next
                    ' m again holds the row count after the loop, so the grade note follows the
                    ' last student row.
                    rowq = sheett.CreateRow(m + 2)
                    ' The note explains the 级名/班名 columns. With CheckBox1 and CheckBox2 ticked it
                    ' names the score bands. With only CheckBox1 ticked it lists the cumulative
                    ' shares, e.g. A 10, B 30, C 60, D 85 and E the last 15 percent. Without
                    ' CheckBox1 it is just the column label. Str puts a leading space before each
                    ' non-negative number.
                    If CheckBox1.Checked = True Then
                        If CheckBox2.Checked = True Then
                            mm = "备注：(级名/班名) A 大(等于)优分；  B 大(等于)良分；  C 大合(等于)分；  D 大差(等于)分；  E 小于差分"
                        Else
                            mm = "备注：(级名/班名) A 前" & Str(djfh1) & "%   B 前" & Str(djfh2) & "%  C 前" & Str(djfh3) & "%  D 前" & Str(djfh4) & "%  E 后" & Str(100 - djfh4) & "%"
                        End If
                    Else
                        mm = "备注:(级名/班名)"
                    End If
                    cellt = rowq.CreateCell(0)
                    cellt.SetCellType(CellType.[String])
                    cellt.SetCellValue(mm)
                End If
            Next
            ' Second pass over the same entries, with the same membership test, writing the
            ' analysis sheets while progress moves from 50 toward 70.
            For iy = 0 To OBJPB.Items.Count - 1
                ProgressBar1.Value = 50 + 20 * iy / (OBJPB.Items.Count + 1)
                Dim gopdd As Boolean = False
                If Trim(OBJPB.Items(iy).ToString) <> "全级" Then
                    For m = 0 To publdatatab.Rows.Count - 1
                        If Trim(publdatatab.Rows(m)("班别")) = Trim(NEJBOX.Text) & Trim(OBJPB.Items(iy).ToString) Then
                            gopdd = True
                            Exit For
                        Else
                            gopdd = False
                        End If
                    Next
                Else
                    gopdd = True
                End If
                If gopdd = True Then
                    ' connecttodata1 is run on the whole-grade table first, and that table is not
                    ' written out; the sheet shows the table that connecttodata returns for the
                    ' entry's own rows, which allpbjdatatab selects with the entry name.
                    Dim mydsotb As DataTable = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), "全级", AllowedTypeTab)               '得到一个只包含所选科目的成绩数据表
                    connecttodata1(mydsotb, AllowedTypeTab)
                    Dim pbjg As String = Trim(OBJPB.Items(iy).ToString)                                   '得到一个只包含所选科目的成绩数据表
                    Dim xkj As DataTable = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), pbjg, AllowedTypeTab)
                    Dim xkj1 As DataTable = connecttodata(xkj, AllowedTypeTab)
                    '-----------------------------------
                    Dim sheett As ISheet = workbook.CreateSheet(OBJPB.Items(iy).ToString & "分析")
                    Dim rowq As IRow = sheett.CreateRow(0)
                    Dim cellt As ICell = rowq.CreateCell(0)
                    cellt.SetCellType(CellType.[String])
                    cellt.SetCellValue(NEJBOX.Text & OBJPB.Items(iy).ToString & "分析表")
                    rowq = sheett.CreateRow(1)
                    Dim n1 As Integer = 0
                    For Each column As DataColumn In xkj1.Columns
                        Dim cell1 = rowq.CreateCell(n1)
                        cell1.SetCellType(CellType.[String])
                        cell1.SetCellValue(column.Caption)
                        n1 = n1 + 1
                    Next
                    ' As before, the header row takes the column captions and each data row is
                    ' looked up by caption, so caption and column name must agree for the lookup
                    ' to find the column.
                    For m = 0 To xkj1.Rows.Count - 1
                        n1 = 0
                        rowq = sheett.CreateRow(m + 2)
                        For Each column As DataColumn In xkj1.Columns
                            Dim cell1 = rowq.CreateCell(n1)
                            cell1.SetCellType(CellType.[String])
                            cell1.SetCellValue(xkj1.Rows(m)(column.Caption).ToString())
                            n1 = n1 + 1
                        Next
                    Next
                End If
            Next
            Dim ik As Integer
            ' Third pass: one sheet per ticked subject, with progress from 70 toward 95; with 3
            ' subjects the second (ik = 1) gives 70 + 25 × 1 / 4 = 76.25, stored as 76.
            For ik = 0 To AllowedTypeTab.Rows.Count - 1
                ProgressBar1.Value = 70 + 25 * ik / (AllowedTypeTab.Rows.Count + 1)
                Dim kmmc As String = Trim(AllowedTypeTab.Rows(ik)("科目"))
                Dim man As String = Trim(AllowedTypeTab.Rows(ik)("满分"))
                ' The trimmed column names of publdatatab are copied into an array one slot larger
                ' than the column count; only the first Count slots are filled and searched.
                Dim fieldnamesstring() As String = New String(publdatatab.Columns.Count) {}
                Dim ipi As Integer = 0
                For ipi = 0 To publdatatab.Columns.Count - 1
                    fieldnamesstring(ipi) = Trim(publdatatab.Columns(ipi).ColumnName)
                Next
                Dim gonn As Boolean = False
                Dim ipo As Integer
                ' A subject gets a sheet only if its name equals a trimmed column name of
                ' publdatatab; ticked grid rows with no matching column produce no sheet and no
                ' message.
                For ipo = 0 To publdatatab.Columns.Count - 1
                    If fieldnamesstring(ipo) = kmmc Then
                        gonn = True
                        Exit For
                    Else
                        gonn = False
                    End If
                Next
                If gonn = True Then
                    If publdatatab.Rows.Count > 0 Then
                        ' newcoun builds this subject's table from its name and its full-mark
                        ' text.
                        Dim tempdd As DataTable = newcoun(kmmc, man)
                        Dim sheett As ISheet = workbook.CreateSheet(kmmc)
                        Dim rowq As IRow = sheett.CreateRow(0)
                        Dim cellt As ICell = rowq.CreateCell(0)
                        cellt.SetCellType(CellType.[String])
                        cellt.SetCellValue(NEJBOX.Text & kmmc & "科成绩分析表")
                        rowq = sheett.CreateRow(1)
                        Dim d As Integer = 0
                        For Each column As DataColumn In tempdd.Columns
                            Dim cell1 = rowq.CreateCell(d)
                            cell1.SetCellType(CellType.[String])
                            cell1.SetCellValue(column.Caption)
                            d = d + 1
                        Next
                        For m = 0 To tempdd.Rows.Count - 1
                            d = 0
                            rowq = sheett.CreateRow(m + 2)
                            For Each column As DataColumn In tempdd.Columns
                                Dim cell1 = rowq.CreateCell(d)
                                cell1.SetCellType(CellType.[String])
                                cell1.SetCellValue(tempdd.Rows(m)(column.Caption).ToString())
                                d = d + 1
                            Next
                        Next
                        ' m holds tempdd's row count here, placing the note under the last data
                        ' row.
                        rowq = sheett.CreateRow(m + 2)
                        ' Band scores in the note are the full mark times each MFB fraction; with
                        ' a full mark of 150 and MFB1 of 0.8, the excellent line reads " 120".
                        ' vbCr puts the formula on a second line inside the same cell.
                        Dim gg As Single = Val(man)
                        mm = "备注：1.优秀" & Str(gg * MFB1) & "分 良好" & Str(gg * MFB2) & "分 合格" & Str(gg * MFB3) & "分 学困" & Str(gg * MFB4) & "分以下 " & vbCr & "2.综合分=平均分/校平均分*" & Trim(pF1.Text) _
                        & " + 合格率/校合格率*" & Trim(pF2.Text) _
                        & " + 优秀率/校优秀率*" & Trim(pF3.Text) _
                        & " + 校学困率/学困率*" & Trim(pF4.Text)
                        cellt = rowq.CreateCell(0)
                        cellt.SetCellType(CellType.[String])
                        cellt.SetCellValue(mm)
                    End If
                End If
            Next
            AllowedTypeTab.Dispose()


            ' The whole workbook is serialised to memory before the target file is opened, so a
            ' failure inside NPOI's Write leaves any existing file untouched; FileMode.Create then
            ' replaces an existing file of that name.
            Dim m1 As New MemoryStream()
            workbook.Write(m1)
            workbook = Nothing
            ' The Using block closes the file stream even if the write throws; the memory stream
            ' is closed inside it once its bytes have been copied.
            Using fs As New FileStream(myFile, FileMode.Create, FileAccess.Write)
                Dim data As Byte() = m1.ToArray()
                fs.Write(data, 0, data.Length)
                fs.Flush()
                m1.Close()
                m1.Dispose()
            End Using
            ProgressBar1.Value = 100
            ProgressBar1.Visible = False
            ' newopenexcel receives the saved path only when the user answers OK.
            If MsgBox("成功导出！是否用EXCEL打开", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                newopenexcel(myFile)
            End If
        Catch ex As Exception
            ProgressBar1.Value = 100
            ProgressBar1.Visible = False
            MsgBox("导出错误")
        End Try
    End Sub
    ''' <summary>
    ''' Exports every subject named in DataGridView2, using the tick box to split the rows into a
    ''' ticked set (checktksdt), an unticked set (checkbtksdt) and a full set (allchecktksdt). The
    ''' full set drives the summary, the analysis sheets and the per-subject sheets. The score
    ''' sheets pass both split sets to allpbjdatatabTF and the ticked set to allmy_conndata_qs1. At
    ''' least one ticked subject is required. Validation, sheet order, saving and error handling
    ''' follow checkgoexcel, with extra progress updates while the summary rows are written.
    ''' </summary>
    Public Sub allgoexcel()
        Dim checktksdt As DataTable
        Dim checkbtksdt As DataTable
        Dim allchecktksdt As DataTable
        Dim i As Integer
        Try
            If publdatatab.Rows.Count = 0 Then
                MsgBox("请打开原成绩数据")
                Exit Sub
            End If
            ' Same reading of band fractions and cumulative grade shares as in checkgoexcel.
            MFB1 = Val(MF1.Text)
            MFB2 = Val(MF2.Text)
            MFB3 = Val(MF3.Text)
            MFB4 = Val(MF4.Text)
            djfh1 = Val(DJFB1.Text)
            djfh2 = djfh1 + Val(DJFB2.Text)
            djfh3 = djfh2 + Val(DJFB3.Text)
            djfh4 = djfh3 + Val(DJFB4.Text)
            ' The five grade shares must add up to exactly 100; the notes show E as 100 - djfh4.
            If djfh4 + Val(DJFB5.Text) <> 100 Then
                MsgBox("等级参数不等于100")
                Exit Sub
            End If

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
            ' The message asks for the subjects used to rank by main subjects and says the rest
            ' are counted over all subjects; without a ticked row the export stops here.
            If checktksdt.Rows.Count = 0 Then
                MsgBox("1.请选择主科成绩排名的科目" & vbCr & "2.其它的按全科统计完成")
                Exit Sub
            End If
            ' Rows whose tick compares equal to False collect here, with the same DBNull skip and
            ' the same "100" default for a blank full mark.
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

            ' The full set takes every grid row that has a name, in grid order, whatever its tick.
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
            savef.FileName = System.DateTime.Now.Year.ToString & System.DateTime.Now.Month.ToString & System.DateTime.Now.Day.ToString & NEJBOX.Text & "考试成绩综合统计表"
            If savef.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                savef.Dispose()
                Exit Sub
            End If
            Dim filepath = savef.FileName
            savef.Dispose()
            Me.Refresh()
            ProgressBar1.Visible = True
            ProgressBar1.Value = 10
            ' Same format choice as checkgoexcel: "xlsx" in the extension gives XSSF, anything
            ' else HSSF.
            Dim fileExt As String = System.IO.Path.GetExtension(filepath).ToLower()
            Dim wb As IWorkbook = Nothing
            If fileExt.Contains("xlsx") Then
                wb = New XSSFWorkbook()
            Else
                wb = New HSSFWorkbook()
            End If
            '---------------------------------------

            Dim oudtab As DataTable = allsdt1(publdatatab, allchecktksdt)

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
                ' Progress moves from 10 toward 30 over the summary rows; with 9 rows, row i = 4
                ' shows 10 + 20 × 4 / 10 = 18.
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
            ' i ends equal to the summary's row count, so the formula note sits directly below the
            ' data.
            cr = fsheet.CreateRow(i + 2)
            Dim js1 As String
            js1 = "备注：综合分=平均分/校平均分*" & Trim(pF1.Text) & " + 合格率/校合格率*" & Trim(pF2.Text) & " + 优秀率/校优秀率*" & Trim(pF3.Text) & " + 校学困率/学困率*" & Trim(pF4.Text)
            cx = cr.CreateCell(0)
            cx.SetCellType(CellType.STRING)
            cx.SetCellValue(js1)
            ' Each intermediate table is disposed as soon as its sheet has been written.
            oudtab.Dispose()
            ProgressBar1.Value = 30
            '--------------------------------------------------
            Dim obb As Integer = 0
            For obb = 0 To OBJPB.Items.Count - 1
                ProgressBar1.Value = 30 + 20 * obb / (OBJPB.Items.Count + 1)
                Dim isbfok As Boolean = False
                Dim titem As New DataTable
                ' allpbjdatatabTF receives both the ticked and unticked subject sets and is
                ' rebuilt for every entry. The result then passes through my_conndata_qs (full
                ' set, True), allmy_conndata_qs1 (ticked set) and allmy_conndata_qs2 (full set).
                ' Both of the last two get the row count taken after the first step.
                titem = allpbjdatatabTF(publdatatab, Trim(NEJBOX.Text), "全级", checktksdt, checkbtksdt)
                ' Same membership test as checkgoexcel: 全级 always qualifies, and any other entry
                ' needs a row whose trimmed 班别 equals the NEJBOX text plus the entry text.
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

                    If CheckBox1.Checked Then
                        If CheckBox2.Checked Then
                            js1 = "备注：(级名/班名) A 大(等于)优分；  B 大(等于)良分；  C 大合(等于)分；  D 大差(等于)分；  E 小于差分"
                        Else
                            js1 = "备注：(级名/班名) A 前" & Str$(djfh1) & "%   B 前" & Str$(djfh2) & "%  C 前" & Str$(djfh3) & "%  D 前" & Str$(djfh4) & "%  E 后" & Str$(100 - djfh4) & "%"
                        End If

                    Else
                        js1 = "备注:(级名/班名)"
                    End If
                    ' zz holds the row count after Next zz, so the grade note sits under the last
                    ' data row.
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
                    ' The analysis sheets follow checkgoexcel's second pass but use the full
                    ' subject set, so unticked subjects are included here.
                    Dim areadatatab = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), "全级", allchecktksdt)
                    connecttodata1(areadatatab, allchecktksdt)
                    Dim olbjaddtab As DataTable = allpbjdatatab(publdatatab, Trim(NEJBOX.Text), Trim(OBJPB.Items(obb).ToString), allchecktksdt)
                    Dim newoudtab As DataTable = connecttodata(olbjaddtab, allchecktksdt)
                    olbjaddtab.Dispose()
                    Dim asheet As ISheet
                    Dim arow As IRow
                    Dim acell As ICell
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
            ' One sheet per subject of the full set, ticked or not, provided the subject name is
            ' also a column of publdatatab.
            For ik = 0 To allchecktksdt.Rows.Count - 1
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
                        brow = csheet.CreateRow(z + 2)
                        Dim kmFLZ As Single
                        ' Val gives 0 for a non-numeric full mark, which makes every band score in
                        ' this note 0.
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
            If MsgBox("成功导出！是否用EXCEL打开", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                newopenexcel(filepath)
            End If
        Catch ex As Exception
            ProgressBar1.Value = 100
            ProgressBar1.Visible = False
            MsgBox("导出错误")
            ' Exit Sub here ends the method just as leaving the Try block would.
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Returns the median of the values as text from Str, so a non-negative result starts with a
    ''' space. It counts each distinct value, orders the distinct values ascending, expands them
    ''' back by count into a sorted list, and takes the middle. {3, 1, 3, 2} gives distinct 3, 1, 2
    ''' with counts 2, 1, 1; sorted 1, 2, 3; expanded 1, 2, 3, 3; and an even total of 4 returns (2
    ''' + 3) / 2 as " 2.5". At least one value is needed, since datasin(0) is read first.
    ''' </summary>
    Function zws(ByVal datasin() As Single) As String
        Dim datasdd(0) As Single
        Dim datasdd1(0) As Single
        ' datasdd holds the distinct values in order of first appearance and datasdd1 their
        ' counts; the first input value starts with count 1.
        datasdd(0) = datasin(0)
        datasdd1(0) = 1
        Dim okud As Boolean
        Dim n, m As Integer
        m = datasin.Length - 1
        For n = 1 To m
            Dim ooka As Integer = datasdd.Length
            okud = False
            If datasdd.Length >= 1 Then
                Dim k As Integer
                ' A match increments that value's count and leaves okud False; okud ends True only
                ' when no stored value equals datasin(n).
                For k = 0 To datasdd.Length - 1
                    If datasdd(k) = datasin(n) Then
                        datasdd1(k) = datasdd1(k) + 1
                        okud = False
                        Exit For
                    Else
                        okud = True
                    End If
                Next
            End If
            If okud = True Then
                ' To grow by one slot, both arrays are copied to temporaries of length ooka + 1
                ' and reallocated with ReDim, which clears them. They are then copied back, and
                ' the new value goes into the last slot with count 1.
                Dim datasddd(ooka) As Single
                Dim datasdd1d(ooka) As Integer
                Dim mn As Integer
                For mn = 0 To datasdd.Length - 1
                    datasddd(mn) = datasdd(mn)
                    datasdd1d(mn) = datasdd1(mn)
                Next
                ReDim datasdd(ooka)
                ReDim datasdd1(ooka)
                Dim oy As Integer
                For oy = 0 To datasdd.Length - 1
                    datasdd(oy) = datasddd(oy)
                    datasdd1(oy) = datasdd1d(oy)
                Next
                datasdd(ooka) = datasin(n)
                datasdd1(ooka) = 1
            End If
        Next
        '-----------------------
        Dim datasdp(datasdd.Length - 1) As Single
        Dim datasdm(datasdd.Length - 1) As Single
        datasdp(0) = datasdd(0)
        datasdm(0) = datasdd1(0)
        Dim m1, n1 As Integer
        ' The first sorted slot takes the smallest distinct value.
        For m1 = 0 To datasdd.Length - 1
            If datasdp(0) > datasdd(m1) Then
                datasdp(0) = datasdd(m1)
                datasdm(0) = datasdd1(m1)
            End If
        Next
        ' Each later slot takes the smallest distinct value strictly greater than the previous
        ' slot's. The first inner loop seeds daz1 with some larger value and the second narrows
        ' it; because the values are distinct, every slot finds one.
        For m1 = 1 To datasdp.Length - 1
            Dim daz1 As Single = datasdd(0)
            Dim daz2 As Single = datasdd1(0)
            For n1 = 0 To datasdd.Length - 1
                If datasdd(n1) > datasdp(m1 - 1) Then
                    daz1 = datasdd(n1)
                    daz2 = datasdd1(n1)
                    Exit For
                End If
            Next
            For n1 = 0 To datasdd.Length - 1
                If daz1 > datasdd(n1) And datasdd(n1) > datasdp(m1 - 1) Then
                    daz1 = datasdd(n1)
                    daz2 = datasdd1(n1)
                End If
            Next
            datasdp(m1) = daz1
            datasdm(m1) = daz2
        Next
        '------------------------
        Dim dats1 As Integer = 0
        Dim k1 As Integer
        ' dats1 is the sum of the counts, which equals the number of input values.
        For k1 = 0 To datasdd.Length - 1
            dats1 = dats1 + datasdd1(k1)
        Next
        Dim datswz(dats1 - 1) As Single
        Dim kki As Integer = 0
        ' kki marks where each run begins; a value with count 2 fills two consecutive slots of
        ' datswz.
        For m1 = 0 To datasdp.Length - 1
            For n1 = 0 To datasdm(m1) - 1
                datswz(n1 + kki) = datasdp(m1)
            Next
            kki = kki + datasdm(m1)
        Next
        ' For an odd total such as 5, sdd is 2 and datswz(2), the middle element, is returned; for
        ' an even total the elements at sdd - 1 and sdd are averaged.
        Dim sdd, sdf As Integer
        sdf = dats1 Mod 2
        sdd = dats1 \ 2
        If sdf = 0 Then
            Return Str((datswz(sdd - 1) + datswz(sdd)) / 2)
        Else
            Return Str(datswz(sdd))
        End If
    End Function

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' Unticking CheckBox3 also unticks CheckBox1, whose handler in turn ticks CheckBox3 when
        ' it is ticked. CheckedChanged fires only on a real change, so the pair settles after one
        ' round.
        If Not CheckBox3.Checked Then
            CheckBox1.Checked = False
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Grades stand in for the subject ranks, so CheckBox3 is ticked with CheckBox1; the choice of
        ' bands (CheckBox2) is offered only while grades are asked for.
        If CheckBox1.Checked Then
            CheckBox3.Checked = True
        Else
            CheckBox2.Checked = False
        End If
        CheckBox2.Visible = CheckBox1.Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Ticked, the grades follow the score bands MF1-MF4; otherwise the shares DJFB1-DJFB5.
        DJFB1.Enabled = Not CheckBox2.Checked
        DJFB2.Enabled = Not CheckBox2.Checked
        DJFB3.Enabled = Not CheckBox2.Checked
        DJFB4.Enabled = Not CheckBox2.Checked
        DJFB5.Enabled = Not CheckBox2.Checked
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' CheckBox5 picks which object receives the call: MYP2 when ticked, MYP otherwise. The
        ' other three print buttons make the same choice.
        If CheckBox5.Checked = True Then
            MYP2.PrintPreviewFont()
        Else
            MYP.PrintPreviewFont()
        End If
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If CheckBox5.Checked = True Then
            MYP2.PageSetup()
        Else
            MYP.PageSetup()
        End If
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        If CheckBox5.Checked = True Then
            ' Before previewing, the chosen object gets the row zoom from ComboBox1 (0 if the text
            ' is not numeric), the title from Label9 and DataGridView1 as its grid.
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
        If CheckBox5.Checked = True Then
            MYP2.PrintName()
        Else
            MYP.PrintName()
        End If
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Button5 only calls loadqsdata.
        loadqsdata()

    End Sub
End Class

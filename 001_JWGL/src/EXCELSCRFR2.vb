''' <summary>
''' Compares two exam score workbooks for one grade and shows how each student's grade-wide rank and
''' subject ranks changed. On load, loadobj fills the grade and class pickers and the subject tick
''' grid from the database. Button1 and Button2 each read a workbook into DataGridView1 and
''' DataGridView2 for the ticked subjects, and Button3 runs COMPQSDATA on both. COMPQSDATA
''' normalises both tables through CHECKDATA, totals and ranks each, matches students by name, asks
''' kimtoint for per-subject ranks and keeps the merged result in COPYDATA, which feeds export and
''' the class filter; the print buttons work from DataGridView3. newkimda, the ticked subject list,
''' is shared by all of these and is replaced on each button press.
''' </summary>
Public Class EXCELSCRFR2
    ''' <summary>
    ''' Ticked subjects as rows of 科目 and 满分; it starts as an empty table with no columns, so the
    ''' loaders and COMPQSDATA run only after a button has replaced it.
    ''' </summary>
    Dim newkimda As New DataTable("newkim")
    ''' <summary>
    ''' Full-grade comparison result in its final sort order; it stays Nothing until COMPQSDATA
    ''' succeeds and is reset to Nothing when it fails.
    ''' </summary>
    Dim COPYDATA As DataTable = Nothing

    ''' <summary>
    ''' Reads the workbook for the grade in NEJBOX and binds it to DataGridView1, the grid
    ''' COMPQSDATA reads as its second table. mynej is assigned before the read and reused in the
    ''' empty-data message. An empty read leaves the grid's previous binding in place.
    ''' </summary>
    Private Sub loadqsdata()

        mynej = Trim(NEJBOX.Text)
        Dim mysourcedata As DataTable = newOPEXCELGODATATAB()

        If mysourcedata.Rows.Count = 0 Then
            Exit Sub
        Else
            ' The subject-filtered text table from CHECKDATAKIM is bound first; the binding below
            ' then replaces it with mysourcedata itself, so COMPQSDATA receives rows with their
            ' 姓名, 班别 and subject columns.
            DataGridView1.DataSource = CHECKDATAKIM(repldatanej(mysourcedata), newkimda)
        End If
        If mysourcedata.Rows.Count = 0 Then
            DataGridView1.DataSource = Nothing
            MsgBox("Excel文件中无" & mynej & "成绩数据")
        Else

            DataGridView1.DataSource = mysourcedata

        End If
    End Sub
    ''' <summary>
    ''' Collects the ticked rows of the subject grid into a fresh 科目/满分 table; a null subject name
    ''' becomes an empty string and a null full mark defaults to "100". With nothing ticked,
    ''' newkimda keeps its previous value and no file is read.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim tableysy As New DataTable("CHECKKIM")
        tableysy.Columns.Add("科目")
        tableysy.Columns.Add("满分")
        Dim j As Integer = 1
        For i = 0 To DataGridView4.Rows.Count - 1
            ' Unticked rows hold Nothing or False in the first cell, so only ticked rows pass this
            ' test.
            If DataGridView4.Rows(i).Cells(0).Value = True Then
                Dim dr11 As DataRow = tableysy.Rows.Add()
                If IsDBNull(DataGridView4.Rows(i).Cells(1).Value) Then
                    dr11.Item("科目") = ""
                Else
                    dr11.Item("科目") = Trim(DataGridView4.Rows(i).Cells(1).Value)
                End If
                If IsDBNull(DataGridView4.Rows(i).Cells(2).Value) Then
                    dr11.Item("满分") = "100"
                Else
                    dr11.Item("满分") = Trim(DataGridView4.Rows(i).Cells(2).Value)
                End If
            End If
        Next
        If tableysy.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
        Else
            newkimda = tableysy
            loadqsdata()
        End If
    End Sub

    ''' <summary>
    ''' Same as loadqsdata but binds DataGridView2, which COMPQSDATA treats as its first table: its
    ''' values come first in every combined a/b cell and its rows decide who appears in the result.
    ''' </summary>
    Private Sub loadqsdata2()

        mynej = Trim(NEJBOX.Text)

        Dim mysourcedata As DataTable = newOPEXCELGODATATAB()
        If mysourcedata.Rows.Count = 0 Then
            Exit Sub
        Else
            DataGridView2.DataSource = CHECKDATAKIM(repldatanej(mysourcedata), newkimda)
        End If
        If mysourcedata.Rows.Count = 0 Then
            DataGridView2.DataSource = Nothing
            MsgBox("Excel文件中无" & mynej & "成绩数据")
        Else
            DataGridView2.DataSource = mysourcedata
        End If

    End Sub
    ''' <summary>
    ''' Same subject collection as Button1, then loads the workbook into DataGridView2.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim tableysy As New DataTable("CHECKKIM")
        tableysy.Columns.Add("科目")
        tableysy.Columns.Add("满分")
        Dim j As Integer = 1
        For i = 0 To DataGridView4.Rows.Count - 1
            If DataGridView4.Rows(i).Cells(0).Value = True Then
                Dim dr11 As DataRow = tableysy.Rows.Add()
                If IsDBNull(DataGridView4.Rows(i).Cells(1).Value) Then
                    dr11.Item("科目") = ""
                Else
                    dr11.Item("科目") = Trim(DataGridView4.Rows(i).Cells(1).Value)
                End If
                If IsDBNull(DataGridView4.Rows(i).Cells(2).Value) Then
                    dr11.Item("满分") = "100"
                Else
                    dr11.Item("满分") = Trim(DataGridView4.Rows(i).Cells(2).Value)
                End If
            End If
        Next
        If tableysy.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
        Else
            newkimda = tableysy
            loadqsdata2()
        End If
    End Sub

    ''' <summary>
    ''' Exports COPYDATA, the full-grade result, even when DataGridView3 currently shows a
    ''' class-filtered view.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If IsNothing(COPYDATA) Then
            MsgBox("无数据导出")
            Exit Sub
        End If
        newdatatabgotoexcel2(COPYDATA, "新比较进步成绩", "")

    End Sub

    ''' <summary>
    ''' Rebuilds newkimda from the ticks before comparing, so subjects ticked after the files were
    ''' opened are used for totals. Both grids must be bound, otherwise the result grid is cleared
    ''' and a prompt is shown.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim tableysy As New DataTable("CHECKKIM")
        tableysy.Columns.Add("科目")
        tableysy.Columns.Add("满分")
        Dim j As Integer = 1
        For i = 0 To DataGridView4.Rows.Count - 1
            If DataGridView4.Rows(i).Cells(0).Value = True Then
                Dim dr11 As DataRow = tableysy.Rows.Add()
                If IsDBNull(DataGridView4.Rows(i).Cells(1).Value) Then
                    dr11.Item("科目") = ""
                Else
                    dr11.Item("科目") = Trim(DataGridView4.Rows(i).Cells(1).Value)
                End If
                If IsDBNull(DataGridView4.Rows(i).Cells(2).Value) Then
                    dr11.Item("满分") = "100"
                Else
                    dr11.Item("满分") = Trim(DataGridView4.Rows(i).Cells(2).Value)
                End If
            End If
        Next
        If tableysy.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
            DataGridView3.DataSource = Nothing
        Else

            newkimda = tableysy

            If IsNothing(DataGridView1.DataSource) Then
                MsgBox("请打开需导入源数据文件")
                DataGridView3.DataSource = Nothing
            Else
                If IsNothing(DataGridView2.DataSource) Then
                    DataGridView3.DataSource = Nothing
                    MsgBox("请打开目的地数据文件")
                Else
                    COMPQSDATA()
                End If
            End If

        End If
    End Sub
    Private Sub SCRFR1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        DataGridView3.DataSource = Nothing
        DataGridView1.DataSource = Nothing
        DataGridView2.DataSource = Nothing
    End Sub
    ''' <summary>
    ''' Fills the pickers from three database tables in order: grades from NEJ into both grade
    ''' boxes, classes from PBJ into OBJPB3, subjects from KM into the tick grid. An empty NEJ or
    ''' PBJ stops the method with a prompt, so the later lists stay unfilled. adonej is overwritten
    ''' by each query.
    ''' </summary>
    Public Sub loadobj()
        my_sql = "SELECT * FROM NEJ "
        NEJBOX.Items.Clear()
        NEJBOX2.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then


            For i = 0 To adonej.Rows.Count - 1

                NEJBOX.Items.Add(Trim(adonej.Rows(i)("年级")))
                NEJBOX2.Items.Add(Trim(adonej.Rows(i)("年级")))
            Next

        End If
        ' Both grade boxes default to the first grade row; a null first grade leaves their text as
        ' it was.
        If IsDBNull(adonej.Rows(0)("年级")) Then

        Else
            NEJBOX.Text = Trim(adonej.Rows(0)("年级"))
            NEJBOX2.Text = Trim(adonej.Rows(0)("年级"))
        End If
        my_sql = "SELECT * FROM PBJ "
        OBJPB3.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入班级数据")
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then


            ' Only the first PBJ row's 班数 is used: 3 yields (1), (2), (3) and then 全级, the item
            ' texts the class filter appends to the grade prefix.
            Dim banshu As Integer = adonej.Rows(0)("班数")
            Dim shang As Integer = 0
            For shang = 1 To banshu
                OBJPB3.Items.Add("(" & shang & ")")

            Next
            OBJPB3.Items.Add("全级")
            ' Selecting index 0 fires the class-filter handler, which returns at once while
            ' COPYDATA is still Nothing.
            OBJPB3.SelectedIndex = 0

        End If

        my_sql = "SELECT 科目,满分 FROM KM "

        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then

            DataGridView4.DataSource = adonej
            DataGridView4.AllowUserToAddRows = False
            ' The subject and full-mark columns are locked, so only the first column, read as the
            ' tick by the button handlers, can be edited.
            DataGridView4.Columns(1).ReadOnly = True
            DataGridView4.Columns(2).ReadOnly = True

        Else
            DataGridView2.DataSource = Nothing
            MsgBox("请先录入科目")
            Exit Sub
        End If
    End Sub
    Private Sub SCRFR2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        loadobj()

    End Sub

    ''' <summary>
    ''' Same subject collection as the buttons, storing the result in newkimda only when at least
    ''' one subject is ticked.
    ''' </summary>
    Sub checkloadkm()
        Dim tableysy As New DataTable("CHECKKIM")
        tableysy.Columns.Add("科目")
        tableysy.Columns.Add("满分")
        Dim j As Integer = 1
        For i = 0 To DataGridView4.Rows.Count - 1
            If DataGridView4.Rows(i).Cells(0).Value = True Then
                Dim dr11 As DataRow = tableysy.Rows.Add()
                If IsDBNull(DataGridView4.Rows(i).Cells(1).Value) Then
                    dr11.Item("科目") = ""
                Else
                    dr11.Item("科目") = Trim(DataGridView4.Rows(i).Cells(1).Value)
                End If
                If IsDBNull(DataGridView4.Rows(i).Cells(2).Value) Then
                    dr11.Item("满分") = "100"
                Else
                    dr11.Item("满分") = Trim(DataGridView4.Rows(i).Cells(2).Value)
                End If
            End If
        Next
        If tableysy.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")

        Else
            newkimda = tableysy

        End If
    End Sub

    ''' <summary>
    ''' Builds the comparison table. Totals and overall ranks are computed for DataGridView2's file
    ''' (the one opened by Button2) and for DataGridView1's file (opened by Button1), matched by
    ''' name, and shown in DataGridView3. COPYDATA keeps the unfiltered result for export and class
    ''' filtering. Any error stops the comparison, clears the result and shows the error message.
    ''' </summary>
    Private Sub COMPQSDATA()
        ' Any failure in the steps below jumps to COMPERR, which hides the progress bar and clears
        ' both DataGridView3 and COPYDATA.
        On Error GoTo COMPERR
        Dim QSBB As DataView
        Dim NQSBB As DataView
        Dim sqlorder As String = ""
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        ' CHECKDATA turns each bound table into numeric subject columns where blank or absent
        ' marks are -999, plus empty 总分, 均分 and 级名 columns that are filled below.
        Dim soudata As DataTable = CHECKDATA(DataGridView2.DataSource, newkimda)
        soudata.TableName = "NEWQS11"

        Dim nsoudata As DataTable = CHECKDATA(DataGridView1.DataSource, newkimda)
        nsoudata.TableName = "NEWQS12"
        ' 进步 exists only on the first table; it receives the overall rank change and later decides
        ' the final sort.
        soudata.Columns.Add("进步", Type.GetType("System.Int32"))
        ProgressBar1.Value = 5
        ' Subject names are cached in selection order; every later lookup by subject goes through
        ' this array.
        Dim kimmydata(newkimda.Rows.Count - 1) As String

        For h = 0 To newkimda.Rows.Count - 1
            kimmydata(h) = Trim(newkimda.Rows(h).Item("科目"))
        Next


        Dim flag As Integer
        Dim soukim As Integer
        Dim no As Integer

        Dim Qsmyrank As Double
        Dim soutotal As Double
        Dim souavg As Double

        no = 0

        Dim pmnamey As String
        Dim nowpmname As String
        Dim souflag As Integer
        Dim myjb As Integer
        'SOU*********
        soutotal = 0
        souavg = 0

        ' Progress runs from 5 to 30 here, 30 to 60 for the second table and 60 to 100 for the
        ' merge; the row index stays below the row count, so each value stays inside its band, and
        ' an empty table skips the loop before any division.
        For flag = 0 To soudata.Rows.Count - 1
            ProgressBar1.Value = 5 + (25 / soudata.Rows.Count) * flag
            soutotal = 0
            souavg = 0
            soukim = 0
            Do While soukim <= newkimda.Rows.Count - 1
                Dim boolobj As Boolean = False
                For zz = 0 To soudata.Columns.Count - 1

                    ' CHECKDATA creates a column for each selected subject, so this match
                    ' succeeds; a subject missing from the workbook shows up as a null value
                    ' instead and is skipped just below.
                    If Trim(soudata.Columns(zz).ColumnName) = kimmydata(soukim) Then
                        boolobj = True
                        Exit For
                    End If
                Next
                If boolobj Then

                    If IsDBNull(soudata.Rows(flag).Item(kimmydata(soukim))) Then
                        soukim = soukim + 1
                        Continue Do
                    End If
                    If Trim(soudata.Rows(flag).Item(kimmydata(soukim))) = "" Or Trim(soudata.Rows(flag).Item(kimmydata(soukim))) = "缺考" Or Trim(soudata.Rows(flag).Item(kimmydata(soukim))) = "缺" Then
                        soukim = soukim + 1
                        Continue Do
                    End If
                    ' The -999 placeholder fails this test, so absent marks add nothing to the
                    ' total or the count. Example: 80, -999 and 90 give 总分 170 over 2 subjects, so
                    ' 均分 is 85.
                    If Val(soudata.Rows(flag).Item(kimmydata(soukim))) >= 0 Then
                        soutotal = soutotal + Val(soudata.Rows(flag).Item(kimmydata(soukim)))
                        souavg = souavg + 1
                    End If

                End If

                soukim = soukim + 1

            Loop
            soudata.Rows(flag).Item("总分") = soutotal
            ' A student with no counted mark keeps 总分 0 and a null 均分, avoiding a division by
            ' zero.
            If souavg > 0 Then
                soudata.Rows(flag).Item("均分") = Math.Round(soutotal / souavg, 1)
            End If

        Next

        QSBB = New DataView
        With QSBB
            .Table = soudata
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False
            ' The view sorts on 总分 only, so writing 级名 or 进步 through it never reorders rows and
            ' the positions used in the loops below stay valid.
            .Sort = "总分 DESC"
        End With
        Dim souflag2 As Integer = 1
        Dim mypmname As Integer


        souflag = 0
        Qsmyrank = -1
        ' Competition ranking: tied totals share a rank and the next distinct total skips ahead by
        ' the size of the tie, so totals 300, 280, 280, 250 give 1, 2, 2, 4. Qsmyrank starts at
        ' -1, below any total, so the first row always opens a new rank; mypmname starts at the
        ' Integer default of 0.
        For souflag = 0 To QSBB.Count - 1


            If Qsmyrank = CDbl(QSBB.Item(souflag).Item("总分")) Then
                souflag2 = souflag2 + 1
                mypmname = mypmname

            Else
                mypmname = mypmname + souflag2
                souflag2 = 1
            End If

            QSBB.Item(souflag).Item("级名") = mypmname
            Qsmyrank = CDbl(QSBB.Item(souflag).Item("总分"))
        Next
        'nsou*********
        souflag = 0
        Qsmyrank = -1
        ' Same totals and averages as above, computed for the second table.
        For flag = 0 To nsoudata.Rows.Count - 1
            ProgressBar1.Value = 30 + (30 / nsoudata.Rows.Count) * flag
            soutotal = 0
            souavg = 0
            soukim = 0
            Do While soukim <= newkimda.Rows.Count - 1
                Dim boolobj As Boolean = False
                For zz = 0 To nsoudata.Columns.Count - 1

                    If Trim(nsoudata.Columns(zz).ColumnName) = kimmydata(soukim) Then
                        boolobj = True
                        Exit For
                    End If
                Next
                If boolobj Then

                    If IsDBNull(nsoudata.Rows(flag).Item(kimmydata(soukim))) Then
                        soukim = soukim + 1
                        Continue Do
                    End If
                    If Trim(nsoudata.Rows(flag).Item(kimmydata(soukim))) = "" Or Trim(nsoudata.Rows(flag).Item(kimmydata(soukim))) = "缺考" Or Trim(nsoudata.Rows(flag).Item(kimmydata(soukim))) = "缺" Then
                        soukim = soukim + 1
                        Continue Do
                    End If
                    If Val(nsoudata.Rows(flag).Item(kimmydata(soukim))) >= 0 Then
                        soutotal = soutotal + Val(nsoudata.Rows(flag).Item(kimmydata(soukim)))
                        souavg = souavg + 1
                    End If

                End If

                soukim = soukim + 1

            Loop
            nsoudata.Rows(flag).Item("总分") = soutotal
            If souavg > 0 Then
                nsoudata.Rows(flag).Item("均分") = Math.Round(soutotal / souavg, 1)
            End If

        Next

        NQSBB = New DataView
        With NQSBB
            .Table = nsoudata
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False
            .Sort = "总分 DESC"
        End With
        ' Reset because the first ranking left both counters at its last values; without this the
        ' second table's ranks would continue from the first table's.
        souflag2 = 1
        mypmname = 0

        souflag = 0
        Qsmyrank = -1
        For souflag = 0 To NQSBB.Count - 1


            If Qsmyrank = CDbl(NQSBB.Item(souflag).Item("总分")) Then
                souflag2 = souflag2 + 1
                mypmname = mypmname

            Else
                mypmname = mypmname + souflag2
                souflag2 = 1
            End If

            NQSBB.Item(souflag).Item("级名") = mypmname
            Qsmyrank = CDbl(NQSBB.Item(souflag).Item("总分"))
        Next

        Dim uesid As Integer
        Dim ueseid As Integer
        ' Each first-table student is matched to the first second-table row with the same name in
        ' total order; duplicate names all take that first match, and unmatched students keep a
        ' null 进步.
        For flag = 0 To QSBB.Count - 1

            nowpmname = QSBB.Item(flag).Item("姓名")
            For souflag = 0 To NQSBB.Count - 1

                If NQSBB.Item(souflag).Item("姓名") = nowpmname Then

                    ' 进步 is second-table rank minus first-table rank: placed 10th in
                    ' DataGridView1's file and 4th in DataGridView2's gives 6, so a larger value
                    ' means a higher place in DataGridView2's file.
                    pmnamey = NQSBB.Item(souflag).Item("级名") - QSBB.Item(flag).Item("级名")

                    QSBB.Item(flag).Item("进步") = pmnamey
                    pmnamey = ""

                    Exit For
                End If

            Next
            nowpmname = ""
        Next
        sqlorder = "进步 DESC"
        ' Copying rows in view order yields a table sorted by first-table total; students found
        ' only in the second table never enter it.
        Dim ddd1 As DataTable = soudata.Clone
        For flag = 0 To QSBB.Count - 1
            ddd1.ImportRow(QSBB(flag).Row)
        Next

        Dim myqsrew As New DataTable("myqsrew")
        ' Column types can only be changed while a column holds no data, so the subject, 级名, 总分
        ' and 均分 columns are switched to text before any row is copied; they later hold combined
        ' strings such as 85/90.
        myqsrew = ddd1.Clone
        For hh = 0 To newkimda.Rows.Count - 1
            myqsrew.Columns(kimmydata(hh)).DataType = Type.GetType("System.String")
        Next
        myqsrew.Columns("级名").DataType = Type.GetType("System.String")
        myqsrew.Columns("总分").DataType = Type.GetType("System.String")
        myqsrew.Columns("均分").DataType = Type.GetType("System.String")

        For x = 0 To ddd1.Rows.Count - 1
            Dim nrr As DataRow = myqsrew.NewRow()
            For x1 = 0 To ddd1.Columns.Count - 1
                nrr(x1) = ddd1.Rows(x)(x1)
            Next
            myqsrew.Rows.Add(nrr)
        Next
        For flag = 0 To myqsrew.Rows.Count - 1
            For soukim = 0 To newkimda.Rows.Count - 1


                ' Any negative mark, which here can only be the -999 placeholder, is shown as 缺考;
                ' an empty value gives Val 0 and is left as it is.
                If Val(myqsrew.Rows(flag).Item(kimmydata(soukim)).ToString()) < 0 Then
                    myqsrew.Rows(flag).Item(kimmydata(soukim)) = "缺考"

                End If
            Next

        Next

        For flag = 0 To myqsrew.Rows.Count - 1
            ProgressBar1.Value = 60 + (40 / myqsrew.Rows.Count) * flag
            nowpmname = myqsrew.Rows(flag).Item("姓名")
            For souflag = 0 To NQSBB.Count - 1

                If NQSBB.Item(souflag).Item("姓名") = nowpmname Then
                    For zz = 0 To newkimda.Rows.Count - 1
                        Dim lastscr1 As String
                        Dim lastscr2 As String
                        Dim nscr1 As String
                        Dim nscr2 As String
                        Dim kimdp1 As String
                        Dim kimdp2 As String
                        ' lastscr1 is the first table's mark or 缺考, and nscr1 is the matching
                        ' second-table mark, also replaced by 缺考 below when negative.
                        If myqsrew.Rows(flag).Item(kimmydata(zz)) = "缺考" Then
                            lastscr1 = "缺考"
                            nscr1 = NQSBB.Item(souflag).Item(kimmydata(zz))
                        Else
                            If myqsrew.Rows(flag).Item(kimmydata(zz)) >= 0 Then
                                lastscr1 = myqsrew.Rows(flag).Item(kimmydata(zz))
                                nscr1 = NQSBB.Item(souflag).Item(kimmydata(zz))
                            Else
                                lastscr1 = "缺考"
                                nscr1 = NQSBB.Item(souflag).Item(kimmydata(zz))

                            End If
                        End If
                        If NQSBB.Item(souflag).Item(kimmydata(zz)) >= 0 Then
                        Else
                            nscr1 = "缺考"
                        End If

                        ' kimtoint ranks the whole bound table for one subject on each call, so
                        ' this runs once per student per subject; kimdp1 comes from
                        ' DataGridView2's file and kimdp2 from DataGridView1's.
                        kimdp1 = kimtoint(kimmydata(zz), nowpmname, DataGridView2.DataSource)
                        kimdp2 = kimtoint(kimmydata(zz), nowpmname, DataGridView1.DataSource)
                        ' A student without a rank in either exam (absent, or not found) gets no change.
                        Dim kimchg As String = ""
                        ' Same sign convention as 进步: subject ranks 5 and 2 give 2 - 5 = -3. Str
                        ' puts a leading space before positive numbers, which Trim removes.
                        If Val(kimdp1) > 0 And Val(kimdp2) > 0 Then kimchg = Trim(Str(Val(kimdp2) - Val(kimdp1)))
                        If CheckBox2.Checked = False Then
                            ' Plain format is first/second/(change), for example 85/90/(-3); with
                            ' CheckBox2 each mark carries its subject rank, as in
                            ' 85(5)/90(2)/(-3).
                            myqsrew.Rows(flag).Item(kimmydata(zz)) = lastscr1 & "/" & nscr1 & "/" & "(" & kimchg & ")"

                        Else
                            myqsrew.Rows(flag).Item(kimmydata(zz)) = lastscr1 & "(" & Trim(kimdp1) & ")" & "/" & nscr1 & "(" & Trim(kimdp2) & ")" & "/" & "(" & kimchg & ")"

                        End If
                    Next
                    ' 级名, 总分 and 均分 become first/second pairs as well, for example 250/262; rows
                    ' without a name match keep their single first-table values.
                    myqsrew.Rows(flag).Item("级名") = Convert.ToString(myqsrew.Rows(flag).Item("级名")) & "/" & Convert.ToString(NQSBB.Item(souflag).Item("级名"))
                    myqsrew.Rows(flag).Item("总分") = Convert.ToString(myqsrew.Rows(flag).Item("总分")) & "/" & Convert.ToString(NQSBB.Item(souflag).Item("总分"))
                    myqsrew.Rows(flag).Item("均分") = Convert.ToString(myqsrew.Rows(flag).Item("均分")) & "/" & Convert.ToString(NQSBB.Item(souflag).Item("均分"))
                    Exit For

                End If

            Next
            nowpmname = ""
        Next
        ' The combined rank column is kept only when CheckBox2 asks for ranks.
        If CheckBox2.Checked = False Then
            myqsrew.Columns.Remove("级名")
        End If

        Dim mysouerq As New DataView
        With mysouerq
            .Table = myqsrew
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False
            ' 进步 keeps its integer type from the clone, so this sort is numeric and the largest
            ' rank gains come first.
            .Sort = sqlorder
        End With
        ProgressBar1.Value = 100
        ProgressBar1.Visible = False
        DataGridView3.DataSource = mysouerq
        ' ToTable snapshots the rows in this sorted order, so export and class filtering work on a
        ' table independent of later view changes.
        COPYDATA = mysouerq.ToTable
        Exit Sub
COMPERR:
        ProgressBar1.Visible = False
        DataGridView3.DataSource = Nothing
        COPYDATA = Nothing
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Normalises a score table to 姓名, 班别, one Single column per selected subject, and empty 总分, 均分
    ''' and 级名 columns. Null, blank, 缺考 and 缺 marks become -999; other text goes through Val, so
    ''' non-numeric text becomes 0 and 87.5 stays 87.5. A subject with no source column, compared
    ''' after trimming the source name, stays null. The source needs 班别 and 姓名 columns, and
    ''' duplicate subject names in kimdata make the column add fail.
    ''' </summary>
    Public Function CHECKDATA(soudata As DataTable, kimdata As DataTable) As DataTable
        Dim newtables As New DataTable
        newtables.Columns.Add("姓名")
        newtables.Columns.Add("班别")
        For i = 0 To kimdata.Rows.Count - 1
            newtables.Columns.Add(kimdata.Rows(i)("科目"), GetType(Single))
        Next
        newtables.Columns.Add("总分", GetType(Single))
        newtables.Columns.Add("均分", GetType(Single))
        newtables.Columns.Add("级名", GetType(Integer))
        For y = 0 To soudata.Rows.Count - 1


            Dim newrows As DataRow = newtables.NewRow()
            newrows("班别") = soudata.Rows(y)("班别")
            newrows("姓名") = soudata.Rows(y)("姓名")
            For k = 0 To kimdata.Rows.Count - 1
                Dim kimname As String = kimdata.Rows(k)("科目")
                Dim bolflag As Boolean = False
                For i = 0 To soudata.Columns.Count - 1
                    If Trim(soudata.Columns(i).ColumnName) = kimname Then
                        bolflag = True
                        Exit For
                    End If
                Next
                If bolflag Then
                    If IsDBNull(soudata.Rows(y).Item(kimname)) Then
                        newrows.Item(kimname) = -999
                    Else
                        If Trim(soudata.Rows(y).Item(kimname)) = "" Or Trim(soudata.Rows(y).Item(kimname)) = "缺考" Or Trim(soudata.Rows(y).Item(kimname)) = "缺" Then
                            newrows.Item(kimname) = -999
                        Else
                            newrows.Item(kimname) = Val(soudata.Rows(y).Item(kimname))
                        End If
                    End If
                Else
                End If

            Next

            newtables.Rows.Add(newrows)


        Next

        Return newtables
    End Function

    ''' <summary>
    ''' Text variant of CHECKDATA used for display: null marks become an empty string, blank, 缺考 and
    ''' 缺 marks are left null, and other marks are copied as text. It adds no total, average or rank
    ''' columns.
    ''' </summary>
    Public Function CHECKDATAKIM(soudata As DataTable, kimdata As DataTable) As DataTable
        Dim newtables As New DataTable
        newtables.Columns.Add("姓名")
        newtables.Columns.Add("班别")
        For i = 0 To kimdata.Rows.Count - 1
            newtables.Columns.Add(kimdata.Rows(i)("科目"), GetType(String))
        Next

        For y = 0 To soudata.Rows.Count - 1


            Dim newrows As DataRow = newtables.NewRow()
            newrows("班别") = soudata.Rows(y)("班别")
            newrows("姓名") = soudata.Rows(y)("姓名")
            For k = 0 To kimdata.Rows.Count - 1
                Dim kimname As String = kimdata.Rows(k)("科目")
                Dim bolflag As Boolean = False
                For i = 0 To soudata.Columns.Count - 1
                    If Trim(soudata.Columns(i).ColumnName) = kimname Then
                        bolflag = True
                        Exit For
                    End If
                Next
                If bolflag Then
                    If IsDBNull(soudata.Rows(y).Item(kimname)) Then
                        newrows.Item(kimname) = ""
                    Else
                        If Trim(soudata.Rows(y).Item(kimname)) = "" Or Trim(soudata.Rows(y).Item(kimname)) = "缺考" Or Trim(soudata.Rows(y).Item(kimname)) = "缺" Then
                        Else
                            newrows.Item(kimname) = CStr(soudata.Rows(y).Item(kimname))
                        End If
                    End If
                Else
                End If

            Next

            newtables.Rows.Add(newrows)


        Next

        Return newtables
    End Function

    ''' <summary>
    ''' Returns, as text, the student's rank in a single subject within MYSOU. Ranking is
    ''' competition style over scores &gt;= 0, sorted descending. A name that is not found or has no
    ''' score returns "0".
    ''' </summary>
    Private Function kimtoint(mykim As String, nameobj As String, MYSOU As DataTable) As String
        ' Errors are skipped rather than raised; assigning a null 级名 to myky fails and leaves it
        ' at 0, which is how an unscored student yields "0".
        On Error Resume Next

        Dim newtables As New DataTable("kim")
        newtables.Columns.Add("科目")
        newtables.Columns.Add("满分")
        Dim newrows As DataRow = newtables.Rows.Add()
        newrows.Item("科目") = mykim
        newrows.Item("满分") = "100"
        ' Ranking reuses CHECKDATA with a one-subject list, so absent marks arrive as -999 and
        ' sort after every real mark.
        Dim mysourcedata As DataTable = CHECKDATA(MYSOU, newtables)
        mysourcedata.TableName = "KKIIMI"
        Dim xxreing As Boolean = False
        Dim wi As Integer = 0
        ' CHECKDATA always supplies 级名; it is removed and added again as an empty Integer column
        ' before ranking.
        For wi = 0 To mysourcedata.Columns.Count - 1

            If Trim(mysourcedata.Columns(wi).ColumnName) = "级名" Then
                xxreing = True
                Exit For
            Else
                xxreing = False
            End If
        Next
        If xxreing Then
            mysourcedata.Columns.RemoveAt(wi)
        End If
        mysourcedata.Columns.Add("级名", GetType(Integer))
        Dim kimview As New DataView
        With kimview
            .Table = mysourcedata
            .Sort = mykim & " " & "DESC"
            .RowFilter = ""
        End With
        Dim myqsm As Integer = 1
        Dim paiming As Integer = 0
        Dim xj As Single = -1
        ' Ranks follow the same tie scheme as COMPQSDATA, with xj at -1 so the first scored row
        ' opens rank 1; rows below zero keep a null 级名 and leave xj unchanged.
        For i = 0 To kimview.Count - 1

            If IsDBNull(kimview(i)(mykim)) Then

            Else


                If kimview(i)(mykim) >= 0 Then
                    If xj = CDbl(kimview(i)(mykim)) Then
                        myqsm = myqsm + 1
                        paiming = paiming
                    Else
                        paiming = paiming + myqsm
                        myqsm = 1
                    End If
                    kimview(i)("级名") = paiming
                End If
                If kimview(i)(mykim) >= 0 Then
                    xj = CDbl(kimview(i)(mykim))
                End If
            End If
        Next
        Dim myky As Integer = 0
        For i = 0 To kimview.Count - 1
            ' Equals makes the name match exact and case-sensitive, and only the first matching
            ' row counts.
            If kimview(i)("姓名").Equals(nameobj) Then

                myky = kimview(i)("级名")

                Exit For
            End If
        Next
        Return Trim(Str(myky))
    End Function


    ''' <summary>
    ''' Draws COPYDATA as plain text, one row per line, leaving out the first column and following
    ''' each value with three spaces.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs)
        Dim newdatatable As DataTable = COPYDATA
        Dim ff As New System.Drawing.FontFamily("arial") '设置打印字体
        Dim newf As New System.Drawing.Font(ff, 10, FontStyle.Regular) '设置字体大小

        Dim mylinebh As Single = 10

        Dim x As Single = 10
        Dim y As Single = e.MarginBounds.Top - 20

        Dim h As Single = newf.GetHeight(e.Graphics)
        Dim fts As Integer = 0


        Dim nh As Integer = newdatatable.Columns.Count '字段数
        Dim cd As Integer = newdatatable.Rows.Count '数据行数
        Dim zt As String = ""
        For i = 1 To nh - 1

            Dim zdm As String = newdatatable.Columns(i).ColumnName.ToString

            zt += zdm & Space(1)

        Next

        Dim nrx(cd - 1) As String

        For sh = 0 To cd - 1
            Dim nrs As String = ""

            For i = 1 To nh - 1

                Dim neirong As String = newdatatable.Rows(sh).Item(i).ToString

                nrs += neirong & Space(3)

            Next

            nrx(sh) = nrs


        Next


        ' Lines are drawn one font height apart from 20 units above the top margin, stopping when
        ' the bottom margin is passed or the row counter reaches the last row index; HasMorePages
        ' is set while the counter is still below that index.
        Do

            e.Graphics.DrawString(nrx(fts), newf, Brushes.Black, mylinebh, y)

            fts += 1

            y += h



        Loop While (y <= e.MarginBounds.Bottom) And fts < newdatatable.Rows.Count - 1

        If fts < newdatatable.Rows.Count - 1 Then

            e.HasMorePages = True

        Else

            e.HasMorePages = False

        End If


    End Sub

    ''' <summary>
    ''' CheckBox1 chooses between MYP2 and MYP; the chosen one gets the row zoom from ComboBox1
    ''' through Val, so non-numeric text gives 0, plus the title and DataGridView3, which may show a
    ''' class-filtered view, before previewing.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        If CheckBox1.Checked Then
            MYP2.Rowzoom = Val(Trim(ComboBox1.Text))
            MYP2.Title = Trim(TextBox1.Text)
            MYP2.MyDataGridView = DataGridView3

            MYP2.PrintPreview()
        Else
            MYP.Rowzoom = Val(Trim(ComboBox1.Text))
            MYP.Title = Trim(TextBox1.Text)
            MYP.MyDataGridView = DataGridView3

            MYP.PrintPreview()
        End If

    End Sub

    ''' <summary>
    ''' Follows the same CheckBox1 choice as Button6; settings given to one object are not shared
    ''' with the other.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        If CheckBox1.Checked Then
            MYP2.PrintPreviewFont()
        Else
            MYP.PrintPreviewFont()
        End If

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

        If CheckBox1.Checked Then
            MYP2.PageSetup()
        Else
            MYP.PageSetup()
        End If

    End Sub

    ''' <summary>
    ''' Filters the stored result to one class without recomputing. The first row's 班别 supplies a
    ''' two-character prefix and the picked item text is appended, so a first row of G1(2) and item
    ''' (3) give 班别='G1(3)'; this relies on every class name sharing that prefix. Quotes are doubled
    ''' for the filter literal, 全级 clears the filter, and COPYDATA itself is untouched, so switching
    ''' back shows every row again.
    ''' </summary>
    Private Sub OBJPB2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles OBJPB3.SelectedIndexChanged
        If IsNothing(COPYDATA) Then
            Exit Sub

        End If
        If COPYDATA.Rows.Count = 0 Then
            Exit Sub

        End If
        Dim newdata As DataTable = Nothing
        Dim searchname As String = Mid(COPYDATA.Rows(0)("班别"), 1, 2)


        If OBJPB3.Text <> "全级" Then
            searchname = searchname & Trim(OBJPB3.Text)
        End If

        Dim myQSBB2 As New DataView

        With myQSBB2
            .Table = COPYDATA
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False
            If OBJPB3.Text <> "全级" Then
                .RowFilter = "班别='" & Replace(searchname, "'", "''") & "'"
            Else
                .RowFilter = ""

            End If

        End With


        DataGridView3.DataSource = myQSBB2


    End Sub

    ''' <summary>
    ''' Same CheckBox1 choice as the other print buttons.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If CheckBox1.Checked Then
            MYP2.PrintName()
        Else
            MYP.PrintName()
        End If
    End Sub

    Private Sub NEJBOX_SelectedIndexChanged(sender As Object, e As EventArgs) Handles NEJBOX.SelectedIndexChanged

    End Sub
End Class

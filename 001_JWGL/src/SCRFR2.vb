''' <summary>
''' Compares two sets of exam scores for the same students and shows each student's change in rank.
''' loadobj fills the grade, exam-type, school-year and class pickers and the subject grid. Button1
''' and Button2 each load one score set from XSQS, into DataGridView1 and DataGridView2
''' respectively. Button1, Button2 and Button3 each first rebuild newkimda from the subjects ticked
''' in DataGridView4. Button3 then runs COMPQSDATA, which converts both grids with CHECKDATA, ranks
''' students by total, matches them by 姓名 and writes a combined string table to DataGridView3 and
''' COPYDATA. Export and the class filter read COPYDATA, and the print buttons work from
''' DataGridView3, so each needs a comparison to have run first.
''' </summary>
Public Class SCRFR2
    ''' <summary>
    ''' Holds the ticked subjects as 科目/满分 string rows. Each button handler replaces it, and
    ''' COMPQSDATA reads it to choose which subject columns to total, rank and format. Only 科目 is
    ''' read during the comparison; 满分 is carried along but never used in it.
    ''' </summary>
    Dim newkimda As New DataTable("newkim")

    ''' <summary>
    ''' Loads the first score set, using the first group of pickers (NEJBOX, XYDCOMM, xqcass,
    ''' kscass), into DataGridView1. COMPQSDATA later matches this set against the base set by name.
    ''' </summary>
    Private Sub loadqsdata()
        Dim mydb1 As DataTable
        mynej = Trim(NEJBOX.Text)
        Dim xyd As String = Trim(XYDCOMM.Text)
        Dim KSLX As String = Trim(kscass.Text)
        Dim xuqi As String = Trim(xqcass.Text)
        ' The select list always starts with 姓名 and 班别 and then gets one column per KM row. For
        ' example, subjects X and Y give "姓名,班别,X,Y".
        Dim mysql As String = "姓名,班别"
        my_sql = "SELECT * FROM KM "
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' With no subjects there is nothing to select, so the load stops and the grid keeps
        ' whatever data source it had.
        If adonej.Rows.Count <> 0 Then
            For myi = 0 To adonej.Rows.Count - 1
                mysql = mysql + "," + Trim(adonej.Rows(myi).Item("科目"))
            Next
        Else
            MsgBox("请先录入科目")
            Exit Sub
        End If
        ' 班别 is matched as a prefix of the grade text through LIKE '…%', so every class of that
        ' grade is returned. Single quotes in the picker texts are doubled before they are
        ' embedded, while the subject names go into the select list unchanged.
        my_sql = "SELECT " + mysql + "  FROM XSQS where 班别 LIKE '" & Replace(mynej, "'", "''") & "%'  AND 学年度='" + Replace(xyd, "'", "''") + "' AND 学期='" + Replace(xuqi, "'", "''") + "' AND 考试类型='" + Replace(KSLX, "'", "''") + "'"
        mydb1 = READTABLE(my_sql, SQLDATACONNSTRING)
        ' An empty result clears the grid, so Button3's Nothing check on DataGridView1.DataSource
        ' refuses to compare against stale rows.
        If mydb1.Rows.Count = 0 Then
            DataGridView1.DataSource = Nothing
            MsgBox("库中无" & mynej & xyd & xuqi & KSLX & "成绩数据")
        Else
            DataGridView1.DataSource = mydb1
        End If
    End Sub
    ''' <summary>
    ''' Collects the ticked subjects and then loads the first score set. An empty selection stops
    ''' before any query is run.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim mydt1 As New DataTable("CHECKKIM")
        mydt1.Columns.Add("科目")
        mydt1.Columns.Add("满分")
        Dim mydt2 As DataRow
        Dim ijkl As Integer = 1
        For myi = 0 To DataGridView4.Rows.Count - 1
            ' Column 0 of DataGridView4 is read as the tick, and columns 1 and 2 as the 科目 and 满分
            ' values bound from KM.
            If DataGridView4.Rows(myi).Cells(0).Value = True Then
                mydt2 = mydt1.Rows.Add()
                ' A null subject becomes an empty name and a null full mark becomes "100", so
                ' every ticked grid row yields exactly one row in mydt1.
                If IsDBNull(DataGridView4.Rows(myi).Cells(1).Value) Then
                    mydt2.Item("科目") = ""
                Else
                    mydt2.Item("科目") = Trim(DataGridView4.Rows(myi).Cells(1).Value)
                End If
                If IsDBNull(DataGridView4.Rows(myi).Cells(2).Value) Then
                    mydt2.Item("满分") = "100"
                Else
                    mydt2.Item("满分") = Trim(DataGridView4.Rows(myi).Cells(2).Value)
                End If
            End If
        Next
        If mydt1.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
            Exit Sub
        End If
        ' newkimda is replaced only when at least one subject was ticked, so an empty selection
        ' leaves the previous list in place.
        newkimda = mydt1
        loadqsdata()
    End Sub

    ''' <summary>
    ''' Same as loadqsdata, but it reads the second group of pickers and fills DataGridView2.
    ''' COMPQSDATA treats this set as the base whose rows make up the output.
    ''' </summary>
    Private Sub loadqsdata2()
        Dim mydb2 As DataTable
        mynej = Trim(NEJBOX2.Text)
        Dim xyd As String = Trim(XYDCOMM2.Text)
        Dim KSLX As String = Trim(kscass2.Text)
        Dim xuqi As String = Trim(xqcass2.Text)
        Dim mysql As String = "姓名,班别"
        my_sql = "SELECT * FROM KM "
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            For myi = 0 To adonej.Rows.Count - 1
                mysql = mysql + "," + Trim(adonej.Rows(myi).Item("科目"))
            Next
        Else
            MsgBox("请先录入科目")
            Exit Sub
        End If
        my_sql = "SELECT " + mysql + "  FROM XSQS where 班别 LIKE '" & Replace(mynej, "'", "''") & "%'  AND 学年度='" + Replace(xyd, "'", "''") + "' AND 学期='" + Replace(xuqi, "'", "''") + "' AND 考试类型='" + Replace(KSLX, "'", "''") + "'"
        mydb2 = READTABLE(my_sql, SQLDATACONNSTRING)
        If mydb2.Rows.Count = 0 Then
            DataGridView2.DataSource = Nothing
            MsgBox("库中无" & mynej & xyd & xuqi & KSLX & "成绩数据")
        Else
            DataGridView2.DataSource = mydb2
        End If
    End Sub
    ''' <summary>
    ''' Collects the ticked subjects and then loads the second score set.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim mydt1 As New DataTable("CHECKKIM")
        mydt1.Columns.Add("科目")
        mydt1.Columns.Add("满分")
        Dim mydt2 As DataRow
        Dim ijkl As Integer = 1
        For myi = 0 To DataGridView4.Rows.Count - 1
            If DataGridView4.Rows(myi).Cells(0).Value = True Then
                mydt2 = mydt1.Rows.Add()
                If IsDBNull(DataGridView4.Rows(myi).Cells(1).Value) Then
                    mydt2.Item("科目") = ""
                Else
                    mydt2.Item("科目") = Trim(DataGridView4.Rows(myi).Cells(1).Value)
                End If
                If IsDBNull(DataGridView4.Rows(myi).Cells(2).Value) Then
                    mydt2.Item("满分") = "100"
                Else
                    mydt2.Item("满分") = Trim(DataGridView4.Rows(myi).Cells(2).Value)
                End If
            End If
        Next
        If mydt1.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
            Exit Sub
        End If
        newkimda = mydt1
        loadqsdata2()
    End Sub
    ''' <summary>
    ''' Holds the last comparison result as a plain table in its sorted order. It stays Nothing
    ''' until COMPQSDATA has finished once, and export, the class filter and
    ''' PrintDocument1_PrintPage all read it.
    ''' </summary>
    Dim COPYDATA As DataTable = Nothing
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Export is refused until a comparison has produced COPYDATA.
        If IsNothing(COPYDATA) Then
            MsgBox("无数据导出")
            Exit Sub
        End If
        newdatatabgotoexcel2(COPYDATA, "新比较进步成绩", "")
    End Sub
    ''' <summary>
    ''' Checks, in order, that subjects are ticked and that both grids hold data, clearing
    ''' DataGridView3 on each failure so no old result stays visible. Only then does it run the
    ''' comparison.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim mydt1 As New DataTable("CHECKKIM")
        mydt1.Columns.Add("科目")
        mydt1.Columns.Add("满分")
        Dim mydt2 As DataRow
        Dim ijkl As Integer = 1
        For myi = 0 To DataGridView4.Rows.Count - 1
            If DataGridView4.Rows(myi).Cells(0).Value = True Then
                mydt2 = mydt1.Rows.Add()
                If IsDBNull(DataGridView4.Rows(myi).Cells(1).Value) Then
                    mydt2.Item("科目") = ""
                Else
                    mydt2.Item("科目") = Trim(DataGridView4.Rows(myi).Cells(1).Value)
                End If
                If IsDBNull(DataGridView4.Rows(myi).Cells(2).Value) Then
                    mydt2.Item("满分") = "100"
                Else
                    mydt2.Item("满分") = Trim(DataGridView4.Rows(myi).Cells(2).Value)
                End If
            End If
        Next
        If mydt1.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
            DataGridView3.DataSource = Nothing
            Exit Sub
        End If
        newkimda = mydt1
        If IsNothing(DataGridView1.DataSource) Then
            MsgBox("请打开需导入源数据文件")
            DataGridView3.DataSource = Nothing
            Exit Sub
        End If
        If IsNothing(DataGridView2.DataSource) Then
            DataGridView3.DataSource = Nothing
            MsgBox("请打开目的地数据文件")
            Exit Sub
        End If

        COMPQSDATA()

    End Sub
    ''' <summary>
    ''' Drops all three grid bindings when the form closes.
    ''' </summary>
    Private Sub SCRFR1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        DataGridView3.DataSource = Nothing
        DataGridView1.DataSource = Nothing
        DataGridView2.DataSource = Nothing

    End Sub

    ''' <summary>
    ''' Fills the pickers in a fixed chain: grades from NEJ, classes from PBJ, exam types from KSRX,
    ''' then school years and the subject grid. Each step runs only when the previous table had
    ''' rows, so an empty NEJ, PBJ or KSRX shows its message and leaves every later picker unfilled.
    ''' </summary>
    Public Sub loadobj()
        Dim mydb1 As DataTable
        my_sql = "SELECT * FROM NEJ "
        NEJBOX.Items.Clear()
        NEJBOX2.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")
        Else
            If adonej.Rows.Count <> 0 Then
                For myi = 0 To adonej.Rows.Count - 1
                    NEJBOX.Items.Add(Trim(adonej.Rows(myi).Item("年级")))
                    NEJBOX2.Items.Add(Trim(adonej.Rows(myi).Item("年级")))
                Next
            End If
            ' The first grade row is preselected in both grade boxes, so both loads start from the
            ' same grade.
            If Not IsDBNull(adonej.Rows(0).Item("年级")) Then
                NEJBOX.Text = Trim(adonej.Rows(0).Item("年级"))
                NEJBOX2.Text = Trim(adonej.Rows(0).Item("年级"))
            End If
            my_sql = "SELECT * FROM PBJ "
            OBJPB3.Items.Clear()
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            If adonej.Rows.Count = 0 Then
                MsgBox("请输入班级数据")
            Else
                If adonej.Rows.Count <> 0 Then
                    ' Only the first PBJ row is read, and its 班数 gives the class count. For
                    ' example, 3 yields "(1)", "(2)", "(3)" and then "全级"; this is the suffix form
                    ' the class filter appends to the grade prefix.
                    Dim myi6 As Integer = adonej.Rows(0).Item("班数")
                    For myi = 1 To myi6
                        OBJPB3.Items.Add("(" & myi & ")")
                    Next
                    OBJPB3.Items.Add("全级")
                    OBJPB3.SelectedIndex = 0
                End If
                my_sql = "SELECT * FROM KSRX "
                kscass.Items.Clear()
                kscass2.Items.Clear()
                adonej = READTABLE(my_sql, SQLDATACONNSTRING)
                If adonej.Rows.Count = 0 Then
                    MsgBox("请输入考试类型")
                Else
                    If adonej.Rows.Count <> 0 Then
                        For myi = 0 To adonej.Rows.Count - 1
                            kscass.Items.Add(Trim(adonej.Rows(myi).Item("考试类型")))
                            kscass2.Items.Add(Trim(adonej.Rows(myi).Item("考试类型")))
                        Next
                    End If
                    If Not IsDBNull(adonej.Rows(0).Item("考试类型")) Then
                        kscass.Text = Trim(adonej.Rows(0).Item("考试类型"))
                        kscass2.Text = Trim(adonej.Rows(0).Item("考试类型"))
                    End If
                    Dim date1 As Date = Date.Now  '当前日期
                    Dim int1 = date1.Year
                    Dim Int2 = date1.Month
                    XYDCOMM.Items.Clear()
                    XYDCOMM2.Items.Clear()
                    ' From month 1 to 7 the school year is named by the year it ends in, otherwise
                    ' by the year it starts in. In month 3 of year Y the last entry is (Y-1)-Y,
                    ' and in month 9 it is Y-(Y+1). The last entry is preselected.
                    If Int2 >= 1 And Int2 <= 7 Then
                        ' The list starts at 2020 in either branch. For example, in month 3 of
                        ' 2024 it holds 2019-2020 through 2023-2024, five entries.
                        For myi = 2020 To int1
                            XYDCOMM.Items.Add(Trim(Str(myi - 1)) & "-" & Trim(Str(myi)))
                            XYDCOMM2.Items.Add(Trim(Str(myi - 1)) & "-" & Trim(Str(myi)))
                        Next
                    Else
                        For myi = 2020 To int1
                            XYDCOMM.Items.Add(Trim(Str(myi)) & "-" & Trim(Str(myi + 1)))
                            XYDCOMM2.Items.Add(Trim(Str(myi)) & "-" & Trim(Str(myi + 1)))
                        Next
                    End If
                    XYDCOMM.SelectedIndex = XYDCOMM.Items.Count - 1
                    XYDCOMM2.SelectedIndex = XYDCOMM2.Items.Count - 1
                    my_sql = "SELECT 科目,满分 FROM KM "
                    adonej = READTABLE(my_sql, SQLDATACONNSTRING)
                    If adonej.Rows.Count <> 0 Then
                        ' The handlers read subject names and full marks straight from this grid,
                        ' so the tick is the only user input. Without the blank new row, every row
                        ' the handlers loop over is a KM row.
                        DataGridView4.DataSource = adonej
                        DataGridView4.AllowUserToAddRows = False
                        DataGridView4.Columns(1).ReadOnly = True
                        DataGridView4.Columns(2).ReadOnly = True
                    Else
                        DataGridView2.DataSource = Nothing
                        MsgBox("请先录入科目")
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' All pickers are filled when the form loads. Setting OBJPB3.SelectedIndex inside loadobj also
    ''' raises the class-filter handler at this point.
    ''' </summary>
    Private Sub SCRFR2_Load(sender As Object, e As EventArgs) Handles Me.Load
        loadobj()

    End Sub
    ''' <summary>
    ''' Performs the same subject collection as the button handlers but loads nothing. newkimda
    ''' keeps its old value when nothing is ticked.
    ''' </summary>
    Public Sub checkloadkm()
        Dim mydt1 As New DataTable("CHECKKIM")
        mydt1.Columns.Add("科目")
        mydt1.Columns.Add("满分")
        Dim mydt2 As DataRow
        Dim ijkl As Integer = 1
        For myi = 0 To DataGridView4.Rows.Count - 1
            If DataGridView4.Rows(myi).Cells(0).Value = True Then
                mydt2 = mydt1.Rows.Add()
                If IsDBNull(DataGridView4.Rows(myi).Cells(1).Value) Then
                    mydt2.Item("科目") = ""
                Else
                    mydt2.Item("科目") = Trim(DataGridView4.Rows(myi).Cells(1).Value)
                End If
                If IsDBNull(DataGridView4.Rows(myi).Cells(2).Value) Then
                    mydt2.Item("满分") = "100"
                Else
                    mydt2.Item("满分") = Trim(DataGridView4.Rows(myi).Cells(2).Value)
                End If
            End If
        Next
        If mydt1.Rows.Count = 0 Then
            MsgBox("请选择统计成绩科目")
            Exit Sub
        End If
        newkimda = mydt1
    End Sub
    ''' <summary>
    ''' Builds the comparison. DataGridView2's set is the base whose rows form the output, and
    ''' DataGridView1's set is matched to it by 姓名. Because of On Error Resume Next, a statement
    ''' that throws is skipped and execution continues with the next one, so a failure leaves
    ''' earlier values in place instead of stopping the run.
    ''' </summary>
    Private Sub COMPQSDATA()
        On Error Resume Next
        Dim oldqsavgdata As DataView
        Dim newqsavgdata As DataView
        Dim sortstr As String = ""
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        ' myoldtable comes from DataGridView2 and mynewtable from DataGridView1. Both contain only
        ' the ticked subject columns, with -999 wherever a score was missing.
        Dim myoldtable As DataTable = CHECKDATA(DataGridView2.DataSource, newkimda)
        myoldtable.TableName = "NEWQS11"
        Dim mynewtable As DataTable = CHECKDATA(DataGridView1.DataSource, newkimda)
        mynewtable.TableName = "NEWQS12"
        ' 进步 is added only to the base table, so it appears in every table cloned from it but not
        ' in mynewtable.
        myoldtable.Columns.Add("进步", Type.GetType("System.Int32"))
        ProgressBar1.Value = 5
        Dim myi As Integer
        Dim myj As Integer
        ' mykimm keeps the trimmed subject names in newkimda order. They serve as column names in
        ' both tables and later in jg.
        Dim mykimm(newkimda.Rows.Count - 1) As String
        For myi = 0 To newkimda.Rows.Count - 1
            mykimm(myi) = Trim(newkimda.Rows(myi).Item("科目"))
        Next

        '算总分
        Dim mybz As Integer
        Dim myqsrqming As Integer
        Dim myqsbz As Integer
        Dim mymax As Double
        Dim myzf As Double = 0
        Dim mycount As Integer = 0
        ' A subject counts toward a row's total only if its column exists and the value is
        ' non-null, not blank, not 缺考 or 缺, and not negative, which also drops the -999 markers.
        ' For example, 85, 90 and -999 give 总分 175 and 均分 87.5. With no valid subject, 均分 stays
        ' null while 总分 is 0.
        For myi = 0 To myoldtable.Rows.Count - 1
            ' The progress bar covers 5 to 30 over this loop, 30 to 60 over the second table and
            ' 60 to 100 over the formatting loop.
            ProgressBar1.Value = 5 + 25 / myoldtable.Rows.Count * myi
            myzf = 0
            mycount = 0
            For myj = 0 To newkimda.Rows.Count - 1
                Dim myzhi As Boolean = False
                For mym = 0 To myoldtable.Columns.Count - 1
                    If Trim(myoldtable.Columns(mym).ColumnName) = mykimm(myj) Then
                        myzhi = True
                        Exit For
                    End If
                Next
                If myzhi = True Then
                    If IsDBNull(myoldtable.Rows(myi).Item(mykimm(myj))) Then
                    Else
                        If Trim(myoldtable.Rows(myi).Item(mykimm(myj))) = "" Or Trim(myoldtable.Rows(myi).Item(mykimm(myj))) = "缺考" Or Trim(myoldtable.Rows(myi).Item(mykimm(myj))) = "缺" Then
                        Else
                            If Val(myoldtable.Rows(myi).Item(mykimm(myj))) >= 0 Then
                                myzf = myzf + Val(myoldtable.Rows(myi).Item(mykimm(myj)))
                                mycount = mycount + 1
                            End If
                        End If

                    End If
                End If
            Next
            myoldtable.Rows(myi).Item("总分") = myzf
            If mycount > 0 Then
                myoldtable.Rows(myi).Item("均分") = Math.Round(myzf / mycount, 1)
            End If
        Next
        oldqsavgdata = New DataView
        With oldqsavgdata
            .Table = myoldtable
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False
            ' Writing through the sorted view changes the underlying rows, so 级名 ends up in
            ' myoldtable itself.
            .Sort = "总分 DESC"
        End With
        ' Ranks by total, with ties sharing a rank and the next rank skipping ahead: totals 300,
        ' 280, 280, 250 give 1, 2, 2, 4. myqsrqming counts how many rows share the current total,
        ' and mymax holds the previous total.
        myqsrqming = 1
        myqsbz = 0
        mymax = 0
        For myi = 0 To oldqsavgdata.Count - 1
            If mymax = oldqsavgdata.Item(myi).Item("总分") Then
                myqsrqming = myqsrqming + 1
                myqsbz = myqsbz
            Else
                myqsbz = myqsbz + myqsrqming
                myqsrqming = 1
            End If
            oldqsavgdata.Item(myi).Item("级名") = myqsbz
            mymax = oldqsavgdata.Item(myi).Item("总分")
        Next

        ' Applies the same total, average and rank steps to the DataGridView1 set.
        For myi = 0 To mynewtable.Rows.Count - 1
            ProgressBar1.Value = 30 + 30 / mynewtable.Rows.Count * myi
            myzf = 0
            mycount = 0
            For myj = 0 To newkimda.Rows.Count - 1
                Dim myzhi As Boolean = False
                For mym = 0 To mynewtable.Columns.Count - 1
                    If Trim(mynewtable.Columns(mym).ColumnName) = mykimm(myj) Then
                        myzhi = True
                        Exit For
                    End If
                Next
                If myzhi = True Then
                    If IsDBNull(mynewtable.Rows(myi).Item(mykimm(myj))) Then
                    Else
                        If Trim(mynewtable.Rows(myi).Item(mykimm(myj))) = "" Or Trim(mynewtable.Rows(myi).Item(mykimm(myj))) = "缺考" Or Trim(mynewtable.Rows(myi).Item(mykimm(myj))) = "缺" Then
                        Else
                            If Val(mynewtable.Rows(myi).Item(mykimm(myj))) >= 0 Then
                                myzf = myzf + Val(mynewtable.Rows(myi).Item(mykimm(myj)))
                                mycount = mycount + 1
                            End If
                        End If

                    End If
                End If
            Next
            mynewtable.Rows(myi).Item("总分") = myzf
            If mycount > 0 Then
                mynewtable.Rows(myi).Item("均分") = Math.Round(myzf / mycount, 1)
            End If
        Next
        newqsavgdata = New DataView
        With newqsavgdata
            .Table = mynewtable
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False
            .Sort = "总分 DESC"
        End With
        myqsrqming = 1
        myqsbz = 0
        mymax = 0
        For myi = 0 To newqsavgdata.Count - 1
            If mymax = newqsavgdata.Item(myi).Item("总分") Then
                myqsrqming = myqsrqming + 1
                myqsbz = myqsbz
            Else
                myqsbz = myqsbz + myqsrqming
                myqsrqming = 1
            End If
            newqsavgdata.Item(myi).Item("级名") = myqsbz
            mymax = newqsavgdata.Item(myi).Item("总分")
        Next
        '算进步，新级名-旧级名
        Dim objk As String
        ' 进步 is the DataGridView1 rank minus the DataGridView2 rank of the first row with the same
        ' 姓名; for example, 5 and 2 give 3. A base student with no match keeps 进步 null, and
        ' students found only in DataGridView1 never reach the output.
        For myi = 0 To oldqsavgdata.Count - 1
            objk = oldqsavgdata.Item(myi).Item("姓名").ToString
            For myj = 0 To newqsavgdata.Count - 1
                If newqsavgdata.Item(myj).Item("姓名").Equals(objk) Then
                    myqsbz = newqsavgdata.Item(myj).Item("级名") - oldqsavgdata.Item(myi).Item("级名")
                    oldqsavgdata.Item(myi).Item("进步") = myqsbz
                    myqsbz = 0
                    Exit For
                End If
            Next
            sortstr = ""
            objk = ""
        Next
        ' sortstr is set only after the loop, because the loop keeps clearing it. The final view
        ' sorts by 进步, largest first.
        sortstr = "进步 DESC"
        Dim dwithqs3 As New DataTable
        ' Clone copies the schema only. The rows are then imported in the view's descending-total
        ' order, so dwithqs3 holds the base set ranked by total.
        dwithqs3 = myoldtable.Clone

        For myi = 0 To oldqsavgdata.Count - 1
            dwithqs3.ImportRow(oldqsavgdata.Item(myi).Row)
        Next
        Dim jg As New DataTable("myqsrew")
        ' jg starts as an empty clone, which is why its column types can still be changed. Subject
        ' columns, 级名, 总分 and 均分 become strings so they can hold the combined "base/compared"
        ' text, and rows are then copied in value by value.
        jg = dwithqs3.Clone
        For myi = 0 To newkimda.Rows.Count - 1
            jg.Columns(mykimm(myi)).DataType = System.Type.GetType("System.String")
        Next
        jg.Columns("级名").DataType = System.Type.GetType("System.String")
        jg.Columns("总分").DataType = System.Type.GetType("System.String")
        jg.Columns("均分").DataType = System.Type.GetType("System.String")
        For myi = 0 To dwithqs3.Rows.Count - 1
            Dim mydr As DataRow = jg.NewRow
            For myj = 0 To dwithqs3.Columns.Count - 1
                mydr(myj) = dwithqs3.Rows(myi)(myj)
            Next
            jg.Rows.Add(mydr)
        Next
        ' Negative subject values, which are the -999 markers, are shown as 缺考.
        For myi = 0 To jg.Rows.Count - 1
            For myj = 0 To newkimda.Rows.Count - 1
                If Val(jg.Rows(myi).Item(mykimm(myj)).ToString) < 0 Then
                    jg.Rows(myi).Item(mykimm(myj)) = "缺考"
                End If
            Next
        Next
        ' Each jg row is rewritten against the first DataGridView1 row with the same 姓名. A row
        ' with no match keeps its base values.
        myi = 0
        While myi <= jg.Rows.Count - 1
            ProgressBar1.Value = 60 + 40 / jg.Rows.Count * myi
            Dim objk2 As String = jg.Rows(myi).Item("姓名").ToString
            For myj = 0 To newqsavgdata.Count - 1
                If newqsavgdata.Item(myj).Item("姓名").Equals(objk2) Then
                    For mym = 0 To newkimda.Rows.Count - 1
                        Dim objk3, objk4, objk5, objk6 As String
                        If jg.Rows(myi).Item(mykimm(mym)) = "缺考" Then
                            objk3 = "缺考"
                        Else
                            If jg.Rows(myi).Item(mykimm(mym)) >= 0 Then
                                objk3 = Convert.ToString(jg.Rows(myi).Item(mykimm(mym)))
                            Else
                                objk3 = "缺考"
                            End If
                        End If
                        If newqsavgdata.Item(myj).Item(mykimm(mym)) >= 0 Then
                            objk4 = Convert.ToString(newqsavgdata.Item(myj).Item(mykimm(mym)))
                        Else
                            objk4 = "缺考"
                        End If
                        ' objk5 and objk6 are the student's single-subject ranks from kimtoint, in
                        ' the DataGridView2 and DataGridView1 sets respectively. The bracketed
                        ' figure is objk6 minus objk5.
                        objk5 = kimtoint(mykimm(mym), objk2, DataGridView2.DataSource)
                        objk6 = kimtoint(mykimm(mym), objk2, DataGridView1.DataSource)
                        ' Without CheckBox2, a subject cell reads base/compared/(rank change), for
                        ' example 85/90/(3) for subject ranks 4 and 7. With CheckBox2 the ranks
                        ' are added, giving 85(4)/90(7)/(3).
                        If CheckBox2.Checked = False Then
                            jg.Rows(myi).Item(mykimm(mym)) = objk3 & "/" & objk4 & "/(" & Trim(Str(Val(objk6) - Val(objk5))) & ")"
                        Else
                            jg.Rows(myi).Item(mykimm(mym)) = objk3 & "(" & Trim(objk5) & ")" & "/" & objk4 & "(" & Trim(objk6) & ")" & "/(" & Trim(Str(Val(objk6) - Val(objk5))) & ")"
                        End If
                    Next
                    ' 级名, 总分 and 均分 become "base/compared"; for example, overall ranks 2 and 5
                    ' give "2/5".
                    jg.Rows(myi).Item("级名") = Convert.ToString(jg.Rows(myi).Item("级名")) & "/" & Convert.ToString(newqsavgdata.Item(myj).Item("级名"))
                    jg.Rows(myi).Item("总分") = Convert.ToString(jg.Rows(myi).Item("总分")) & "/" & Convert.ToString(newqsavgdata.Item(myj).Item("总分"))
                    jg.Rows(myi).Item("均分") = Convert.ToString(jg.Rows(myi).Item("均分")) & "/" & Convert.ToString(newqsavgdata.Item(myj).Item("均分"))
                    Exit For
                End If
            Next
            objk = ""
            objk2 = ""
            myi = myi + 1
        End While
        ' The combined overall-rank column is kept only when CheckBox2 selects the detailed view.
        If CheckBox2.Checked = False Then
            jg.Columns.Remove("级名")
        End If
        Dim newss3 As New DataView
        With newss3
            .Table = jg
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False
            .Sort = sortstr
        End With
        ProgressBar1.Value = 100
        ProgressBar1.Visible = False
        DataGridView3.DataSource = newss3
        ' COPYDATA receives the rows in 进步-descending order, so export and the class filter show
        ' them in that order as well.
        COPYDATA = newss3.ToTable
    End Sub

    ''' <summary>
    ''' Turns a score table into one with 姓名, 班别, one Single column per subject in kimdata, and
    ''' empty 总分, 均分 and 级名 columns for the caller to fill. A null, blank, 缺考 or 缺 score becomes
    ''' -999. Any other value goes through Val, so text without a leading number becomes 0. A
    ''' subject the source has no column for stays null.
    ''' </summary>
    Public Function CHECKDATA(ByVal soudata As DataTable, ByVal kimdata As DataTable) As DataTable
        Dim mydt As New DataTable
        mydt.Columns.Add("姓名")
        mydt.Columns.Add("班别")
        For mykk = 0 To kimdata.Rows.Count - 1
            mydt.Columns.Add(kimdata.Rows(mykk).Item("科目"), GetType(Single))
        Next
        mydt.Columns.Add("总分", GetType(Single))
        mydt.Columns.Add("均分", GetType(Single))
        mydt.Columns.Add("级名", GetType(Integer))
        For myi = 0 To soudata.Rows.Count - 1
            Dim mydr As DataRow = mydt.NewRow
            mydr("班别") = soudata.Rows(myi).Item("班别")
            mydr("姓名") = soudata.Rows(myi).Item("姓名")
            For mym = 0 To kimdata.Rows.Count - 1
                Dim mymc As String = kimdata.Rows(mym).Item("科目")
                Dim mypdzz As Boolean = False
                For myk = 0 To soudata.Columns.Count - 1
                    ' Source column names are trimmed before being compared with the subject name.
                    If Trim(soudata.Columns(myk).ColumnName) = mymc Then
                        mypdzz = True
                        Exit For
                    End If
                Next
                If mypdzz = True Then
                    If IsDBNull(soudata.Rows(myi).Item(mymc)) Then
                        mydr(mymc) = -999
                    Else
                        If Trim(soudata.Rows(myi).Item(mymc)) = "" Or Trim(soudata.Rows(myi).Item(mymc)) = "缺考" Or Trim(soudata.Rows(myi).Item(mymc)) = "缺" Then
                            mydr(mymc) = -999
                        Else
                            mydr(mymc) = Val(soudata.Rows(myi).Item(mymc))
                        End If
                    End If
                End If
            Next
            mydt.Rows.Add(mydr)
        Next
        Return mydt
    End Function
    ''' <summary>
    ''' String counterpart of CHECKDATA, without the total, average and rank columns. Values are
    ''' copied as text and a null becomes an empty string, while blank, 缺考 or 缺 scores and absent
    ''' subjects are left null.
    ''' </summary>
    Public Function CHECKDATAKIM(ByVal soudata As DataTable, ByVal kimdata As DataTable) As DataTable
        Dim mydt As New DataTable
        mydt.Columns.Add("姓名")
        mydt.Columns.Add("班别")
        For mykk = 0 To kimdata.Rows.Count - 1
            mydt.Columns.Add(kimdata.Rows(mykk).Item("科目"), GetType(String))
        Next
        For myi = 0 To soudata.Rows.Count - 1
            Dim mydr As DataRow = mydt.NewRow
            mydr("班别") = soudata.Rows(myi).Item("班别")
            mydr("姓名") = soudata.Rows(myi).Item("姓名")
            For mym = 0 To kimdata.Rows.Count - 1
                Dim mymc As String = kimdata.Rows(mym).Item("科目")
                Dim mypdzz As Boolean = False
                For myk = 0 To soudata.Columns.Count - 1
                    If Trim(soudata.Columns(myk).ColumnName) = mymc Then
                        mypdzz = True
                        Exit For
                    End If
                Next
                If mypdzz = True Then
                    If IsDBNull(soudata.Rows(myi).Item(mymc)) Then
                        mydr(mymc) = ""
                    Else
                        If Trim(soudata.Rows(myi).Item(mymc)) = "" Or Trim(soudata.Rows(myi).Item(mymc)) = "缺考" Or Trim(soudata.Rows(myi).Item(mymc)) = "缺" Then
                        Else
                            mydr(mymc) = Convert.ToString(soudata.Rows(myi).Item(mymc))
                        End If
                    End If
                End If
            Next
            mydt.Rows.Add(mydr)
        Next
        Return mydt
    End Function
    ''' <summary>
    ''' Returns, as text, a student's rank in one subject within a score set. It runs CHECKDATA on
    ''' that subject alone, sorts that column in descending order and ranks with shared ties. It
    ''' returns "0" when no row has that 姓名, and statements that throw are skipped under On Error
    ''' Resume Next.
    ''' </summary>
    Private Function kimtoint(mykim As String, nameobj As String, MYSOU As DataTable) As String
        On Error Resume Next
        Dim mydt2 As New DataTable("kim")
        mydt2.Columns.Add("科目")
        mydt2.Columns.Add("满分")
        Dim mydr2 As DataRow = mydt2.Rows.Add
        mydr2("科目") = mykim
        mydr2("满分") = "100"
        Dim myjjdata As DataTable = CHECKDATA(MYSOU, mydt2)
        myjjdata.TableName = "KKIIMI"
        Dim mypdzzc As Boolean = False
        Dim myj As Integer = 0
        ' CHECKDATA already adds 级名 as Integer, so this loop finds it and the column is removed at
        ' that index before a fresh 级名 is added.
        For myj = 0 To myjjdata.Columns.Count - 1
            If Trim(myjjdata.Columns(myj).ColumnName) = "级名" Then
                mypdzzc = True
                Exit For
            Else
                mypdzzc = False
            End If
        Next
        If mypdzzc = True Then
            myjjdata.Columns.RemoveAt(myj)
        End If
        myjjdata.Columns.Add("级名", GetType(Integer))
        Dim newqsavgdata As DataView
        newqsavgdata = New DataView
        With newqsavgdata
            .Table = myjjdata
            ' The sort expression is the subject name itself followed by DESC.
            .Sort = mykim & " DESC"
            .RowFilter = ""
        End With
        Dim myqsrqming As Integer
        Dim myqsbz As Integer
        Dim mymax As Double
        myqsrqming = 1
        myqsbz = 0
        mymax = 0
        ' Only non-negative scores advance the rank. For example, scores 90, 90, 80, -999 rank as
        ' 1, 1, 3, and the -999 row, which sorts last, takes the current rank 3. Rows whose score
        ' is null get no rank at all.
        For myi = 0 To newqsavgdata.Count - 1
            If Not IsDBNull(newqsavgdata.Item(myi).Item(mykim)) Then
                If newqsavgdata.Item(myi).Item(mykim) >= 0 Then
                    If mymax = newqsavgdata.Item(myi).Item(mykim) Then
                        myqsrqming = myqsrqming + 1
                        myqsbz = myqsbz
                    Else
                        myqsbz = myqsbz + myqsrqming
                        myqsrqming = 1
                    End If
                End If
                newqsavgdata.Item(myi).Item("级名") = myqsbz
                If newqsavgdata.Item(myi).Item(mykim) >= 0 Then
                    mymax = newqsavgdata.Item(myi).Item(mykim)
                End If

            End If
        Next
        Dim qsbz2 As Integer = 0
        For myi = 0 To newqsavgdata.Count - 1
            ' The match is by 姓名 using Equals, and the first row found wins.
            If newqsavgdata.Item(myi).Item("姓名").Equals(nameobj) Then
                qsbz2 = newqsavgdata.Item(myi).Item("级名")
                Exit For
            End If
        Next
        Return Trim(Str(qsbz2))
    End Function

    ''' <summary>
    ''' Draws the rows of COPYDATA as text lines, one per font line height, starting 20 units above
    ''' the top margin and stopping once the bottom margin is passed. Column 0 is left out of each
    ''' line, and cells are separated by three spaces.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
        Dim dget As DataTable = COPYDATA
        Dim myf As New FontFamily("arial")
        Dim myFont As New Font(myf, 10, FontStyle.Regular)
        Dim left As Single = 10
        Dim tp As Single = e.MarginBounds.Top - 20
        Dim Printable_Height As Single = myFont.GetHeight(e.Graphics)
        Dim intCol As Integer = dget.Columns.Count
        Dim intRow As Integer = dget.Rows.Count
        Dim strCol As String = ""
        Dim itma As Integer
        For itma = 1 To intCol - 1
            Dim colitem As String = dget.Columns(itma).ColumnName.ToString
            strCol = strCol + colitem + Space(1)
        Next
        Dim arrRow(intRow - 1) As String
        Dim myq As Integer = 0
        For myi = 0 To intRow - 1
            Dim strRow As String = ""
            For myj = 1 To intCol - 1
                Dim rowitem As String = dget.Rows(myi).Item(myj).ToString
                strRow = strRow + rowitem + Space(3)
            Next
            arrRow(myi) = strRow
        Next
        Do
            e.Graphics.DrawString(arrRow(myq), myFont, Brushes.Black, left, tp)
            myq = myq + 1
            tp = tp + Printable_Height
        Loop Until tp > e.MarginBounds.Bottom Or myq >= dget.Rows.Count - 1
        If myq < dget.Rows.Count - 1 Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False

        End If


    End Sub

    ''' <summary>
    ''' CheckBox1 picks whether MYP2 or MYP receives the settings and the preview call. ComboBox1's
    ''' text goes through Val, so a non-numeric entry gives a Rowzoom of 0.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        If CheckBox1.Checked = True Then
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
    ''' Uses the same CheckBox1 choice between MYP2 and MYP as Button6.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If CheckBox1.Checked = True Then
            MYP2.PrintPreviewFont()
        Else
            MYP.PrintPreviewFont()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same CheckBox1 choice between MYP2 and MYP as Button6.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If CheckBox1.Checked = True Then
            MYP2.PageSetup()
        Else
            MYP.PageSetup()
        End If
    End Sub

    ''' <summary>
    ''' Filters the last comparison result by class. The grade prefix is the first two characters of
    ''' the first row's 班别, and the picked entry is appended to it; for example, with "G7(2)" in the
    ''' first row, choosing "(3)" filters on 班别='G7(3)'. "全级" clears the filter. loadobj raises this
    ''' event before any comparison exists, which is why the Nothing and empty checks come first.
    ''' </summary>
    Private Sub OBJPB2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles OBJPB3.SelectedIndexChanged
        If IsNothing(COPYDATA) Then
            Exit Sub
        End If
        If COPYDATA.Rows.Count = 0 Then
            Exit Sub
        End If
        Dim objb As String = Mid(COPYDATA.Rows(0).Item("班别"), 1, 2)

        If OBJPB3.Text <> "全级" Then
            objb = objb + Trim(OBJPB3.Text)
        End If
        Dim datav As New DataView
        With datav
            .Table = COPYDATA
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False

            If OBJPB3.Text <> "全级" Then
                .RowFilter = "班别='" & objb & "'"
            Else
                .RowFilter = ""
            End If
        End With
        ' The grid gets a new view over COPYDATA, whose rows are already in 进步 order.
        DataGridView3.DataSource = datav

    End Sub

    ''' <summary>
    ''' Uses the same CheckBox1 choice between MYP2 and MYP as Button6.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If CheckBox1.Checked = True Then
            MYP2.PrintName()
        Else
            MYP.PrintName()
        End If
    End Sub


End Class

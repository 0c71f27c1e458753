' Computes each student's total and average over the subjects listed in KIMDATA, assigns
' tie-sharing ranks across the whole table and within one class, and builds display tables in
' which negative scores read "缺考". my_conndata_qs fills 总分, 均分, 级名 and 班名; allmy_conndata_qs1 does
' the same for the 主科 columns and then turns the ranks into text through MISHSTR.
' allmy_conndata_qs2 computes no totals: it reads 级名 and 班名 back with Val, so it expects the
' numeric ranks that my_conndata_qs writes, and it rewrites each subject cell with that subject's
' place from kimtoint. MISHSTR is the shared formatter for every rank: it returns the number as
' text, or a letter A–E chosen by score thresholds or by rank cutoffs according to CheckBox1 and
' CheckBox2.
Partial Public Class EXCELQSSCRFR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums, for each row, the listed subjects that exist as columns, then ranks rows by 总分 across
    ''' the whole table and within the chosen class, and returns a copy sorted by 总分 in which
    ''' subject columns are text. Example: scores 80, "缺考" and 70 give 总分 150 from two counted
    ''' subjects, so 均分 is 75.
    ''' </summary>
    Private Function my_conndata_qs(ByVal my_dataset As DataTable, ByVal KIMDATA As DataTable, ByVal NEJNAME As String, ByVal PBJNAME As String, ByVal allpbj As Boolean) As DataTable ''用它
        my_dataset.TableName = "NEWVIEWT" : Dim myrgexp As String = ""

        Dim myview As DataView
        Dim i, j As Integer
        ' Trimmed subject names, in the same order as the KIMDATA rows, so the loops below compare
        ' against cached strings.
        Dim mkimdata(KIMDATA.Rows.Count - 1) As String
        For i = 0 To KIMDATA.Rows.Count - 1
            mkimdata(i) = Trim(KIMDATA.Rows(i).Item("科目"))
        Next
        Dim xo_all_cjbz, xo_allren, xo_allcjnidj, xo_circinidj As Double
        xo_all_cjbz = 0 : xo_allren = 0 : xo_allcjnidj = 0 : xo_circinidj = 0

        For i = 0 To my_dataset.Rows.Count - 1
            Dim xos_mysum As Double = 0
            Dim tongjir As Integer = 0
            ' A subject in KIMDATA that has no column of the same trimmed name in my_dataset is
            ' skipped instead of raising an error.
            For j = 0 To KIMDATA.Rows.Count - 1
                Dim XXST As Boolean = False
                Dim mhjkl As Integer
                For mhjkl = 0 To my_dataset.Columns.Count - 1
                    If Trim(my_dataset.Columns(mhjkl).ColumnName) = mkimdata(j) Then
                        XXST = True
                        Exit For
                    End If
                Next
                If XXST = True Then : Else : Continue For : End If

                ' The DBNull test has to come before the Trim calls, because converting DBNull to
                ' String fails.
                If IsDBNull(my_dataset.Rows(i).Item(mkimdata(j))) = True Then Continue For
                If Trim(my_dataset.Rows(i).Item(mkimdata(j))) = "" Or Trim(my_dataset.Rows(i).Item(mkimdata(j))) = "缺考" Or Trim(my_dataset.Rows(i).Item(mkimdata(j))) = "缺" Then
                Else
                    ' Val turns non-numeric text into 0, so such text counts as a zero score and
                    ' is included in the count; negative values are left out of both the sum and
                    ' the count.
                    If Val(my_dataset.Rows(i).Item(mkimdata(j))) >= 0 Then
                        xos_mysum = xos_mysum + Val(my_dataset.Rows(i).Item(mkimdata(j)))
                        tongjir = tongjir + 1
                    End If
                End If
            Next
            ' 总分 is written even when nothing was counted, so a row with no usable scores gets 0
            ' and is still ranked; 均分 keeps its previous value in that case.
            my_dataset.Rows(i).Item("总分") = xos_mysum
            If tongjir > 0 Then my_dataset.Rows(i).Item("均分") = Math.Round(xos_mysum / tongjir, 2)
        Next

        ' Edits made through the view write to the rows of my_dataset, so the ranks set below end
        ' up in the underlying table, visited in descending 总分 order.
        myview = New DataView
        With myview
            .Table = my_dataset
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False
            .Sort = "总分 DESC"
            .RowFilter = ""
        End With

        ' xu holds the rank last given out. Starting LASTTOTAL at -1 makes the first non-negative
        ' total open a new group, so xu becomes 0 + 1 = 1.
        Dim TIECOUNT, xu As Integer
        TIECOUNT = 1 : xu = 0
        Dim LASTTOTAL As Double = -1
        For i = 0 To myview.Count - 1
            ' Ties share a rank and the next distinct total skips past them. Totals 90, 90, 85 get
            ' ranks 1, 1, 3. TIECOUNT counts how many rows share the current total.
            If myview.Item(i).Item("总分") >= 0 Then
                If LASTTOTAL = Convert.ToDouble(myview.Item(i).Item("总分")) Then
                    TIECOUNT = TIECOUNT + 1
                Else
                    xu = xu + TIECOUNT : TIECOUNT = 1
                End If
            End If
            ' A row with a negative 总分 neither opens nor joins a group and simply takes the
            ' current xu.
            myview.Item(i).Item("级名") = xu
            If myview.Item(i).Item("总分") >= 0 Then LASTTOTAL = Convert.ToDouble(myview.Item(i).Item("总分"))

        Next

        ' For a single class, the filter keeps only rows whose 班别 equals NEJNAME followed by
        ' PBJNAME (for example "A" and "1" give "A1"); the counters are reset so class ranks start
        ' again at 1 while the 总分 DESC sort still applies.
        If PBJNAME <> "全级" Then
            myview.RowFilter = " 班别= '" + NEJNAME + PBJNAME + "'"
            ''--排序 add
            TIECOUNT = 1 : xu = 0 : LASTTOTAL = -1
            For i = 0 To myview.Count - 1
                If myview.Item(i).Item("总分") >= 0 Then
                    If LASTTOTAL = Convert.ToDouble(myview.Item(i).Item("总分")) Then
                        TIECOUNT = TIECOUNT + 1
                    Else
                        xu = xu + TIECOUNT : TIECOUNT = 1
                    End If
                End If
                myview.Item(i).Item("班名") = xu
                If myview.Item(i).Item("总分") >= 0 Then LASTTOTAL = Convert.ToDouble(myview.Item(i).Item("总分"))
            Next
        End If
        ' With allpbj set, all rows are copied: each has a grade rank, but only the chosen class
        ' has class ranks. Otherwise only that class is copied.
        If allpbj = True Then myview.RowFilter = "" ''显示所有班 
        ' Clone copies only the schema; ImportRow then adds the rows in view order, so mynewdata
        ' is ordered by descending 总分.
        Dim mynewdata As DataTable = my_dataset.Clone() ''- '生成空结构的表
        For i = 0 To myview.Count - 1
            mynewdata.ImportRow(myview.Item(i).Row)
        Next
        myview.Dispose() : my_dataset.Dispose()

        ' Subject columns are switched to String on an empty clone, because a DataColumn's type
        ' can only change before it holds data; the text type lets "缺考" sit beside numbers.
        Dim myqsrew As DataTable = New DataTable("myqsrew")
        myqsrew = mynewdata.Clone()
        For m = 0 To KIMDATA.Rows.Count - 1
            Dim XXST As Boolean = False
            Dim mhjkl As Integer
            For mhjkl = 0 To mynewdata.Columns.Count - 1
                If Trim(mynewdata.Columns(mhjkl).ColumnName) = mkimdata(m) Then
                    XXST = True
                    Exit For
                End If
            Next
            If XXST = True Then myqsrew.Columns(mkimdata(m)).DataType = Type.GetType("System.String")
        Next
        ' The copy goes by column position, which works because myqsrew is a clone of mynewdata
        ' with the same column order.
        For i = 0 To mynewdata.Rows.Count - 1
            Dim nrr = myqsrew.NewRow()
            For j = 0 To mynewdata.Columns.Count - 1
                nrr(j) = mynewdata.Rows(i).Item(j)
            Next
            myqsrew.Rows.Add(nrr)
        Next
        mynewdata.Dispose() : my_dataset.Dispose()
        For i = 0 To myqsrew.Rows.Count - 1
            For j = 0 To KIMDATA.Rows.Count - 1
                Dim XXST As Boolean = False
                Dim mhjkl As Integer
                For mhjkl = 0 To my_dataset.Columns.Count - 1
                    If Trim(my_dataset.Columns(mhjkl).ColumnName) = mkimdata(j) Then
                        XXST = True
                        Exit For
                    End If
                Next
                If XXST = True Then
                    ' Val("缺考") is 0, so absence marks already in text stay as they are, and only
                    ' negative numbers are replaced.
                    If Val(myqsrew.Rows(i).Item(mkimdata(j)).ToString) < 0 Then
                        myqsrew.Rows(i).Item(mkimdata(j)) = "缺考"
                    End If
                End If
            Next
        Next

        ' ToTable returns a new table sorted by 总分 descending, separate from myqsrew.
        Dim mysejinbandl As DataView = New DataView
        With mysejinbandl
            .Table = myqsrew
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False
            .Sort = "总分 DESC"
            .RowFilter = ""
        End With : Return mysejinbandl.ToTable()
    End Function
    ''' <summary>
    ''' Works like my_conndata_qs but on 主科总分, 主科均分, 主科级名 and 主科班名, and finally turns the two rank
    ''' columns into MISHSTR text. With On Error Resume Next, any statement that fails is skipped
    ''' and execution goes on with the next one, so a missing column leaves values unset instead of
    ''' stopping the method.
    ''' </summary>
    Private Function allmy_conndata_qs1(ByVal my_dataset As DataTable, ByVal KIMDATA As DataTable, ByVal NEJNAME As String, ByVal PBJNAME As String, ByVal ALLCOUN As Integer) As DataTable ''ALLCOUN
        On Error Resume Next
        my_dataset.TableName = "NEWVIEWT" : Dim myrgexp As String = ""
        Dim myview As DataView : Dim i, j As Integer
        Dim Xx_allkimmaxscr As Double = 0
        Dim mkimdata(KIMDATA.Rows.Count - 1) As String
        For i = 0 To KIMDATA.Rows.Count - 1
            mkimdata(i) = Trim(KIMDATA.Rows(i).Item("科目"))
            ' The maximum counts a subject's 满分 only when the subject is a column caption in
            ' publdatatab. Example: subjects worth 150, 150 and 100, all present, give
            ' Xx_allkimmaxscr 400.
            For j = 0 To publdatatab.Columns.Count - 1
                If Trim(publdatatab.Columns(j).Caption) = mkimdata(i) Then
                    Xx_allkimmaxscr = Xx_allkimmaxscr + Val(KIMDATA.Rows(i).Item("满分"))
                    Exit For
                End If
            Next
        Next
        Dim xo_all_cjbz, xo_allren, xo_allcjnidj, xo_circinidj As Double
        xo_all_cjbz = 0 : xo_allren = 0 : xo_allcjnidj = 0 : xo_circinidj = 0

        For i = 0 To my_dataset.Rows.Count - 1
            Dim xos_mysum As Double = 0
            Dim tongjir As Integer = 0
            For j = 0 To KIMDATA.Rows.Count - 1
                Dim XXST As Boolean = False
                Dim mhjkl As Integer
                For mhjkl = 0 To my_dataset.Columns.Count - 1
                    If Trim(my_dataset.Columns(mhjkl).ColumnName) = mkimdata(j) Then
                        XXST = True
                        Exit For
                    End If
                Next
                ' Same skipping rules as in my_conndata_qs: DBNull, blank, "缺考", "缺" and negative
                ' values add nothing to the sum or the count.
                If XXST = True Then
                    If IsDBNull(my_dataset.Rows(i).Item(mkimdata(j))) = True Then Continue For
                    If Trim(my_dataset.Rows(i).Item(mkimdata(j))) = "" Or Trim(my_dataset.Rows(i).Item(mkimdata(j))) = "缺考" Or Trim(my_dataset.Rows(i).Item(mkimdata(j))) = "缺" Then
                    Else
                        If Val(my_dataset.Rows(i).Item(mkimdata(j))) >= 0 Then
                            xos_mysum = xos_mysum + Val(my_dataset.Rows(i).Item(mkimdata(j)))
                            tongjir = tongjir + 1
                        End If
                    End If
                End If

            Next
            my_dataset.Rows(i).Item("主科总分") = xos_mysum
            If tongjir > 0 Then
                my_dataset.Rows(i).Item("主科均分") = Math.Round(xos_mysum / tongjir, 2)
            End If

        Next

        myview = New DataView
        With myview
            .Table = my_dataset
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False
            .Sort = "主科总分 DESC"
            .RowFilter = ""
        End With
        Dim TIECOUNT, xu As Integer
        TIECOUNT = 1 : xu = 0
        Dim LASTTOTAL As Double = -1
        For i = 0 To myview.Count - 1
            If myview.Item(i).Item("主科总分") >= 0 Then
                If LASTTOTAL = Convert.ToDouble(myview.Item(i).Item("主科总分")) Then
                    TIECOUNT = TIECOUNT + 1
                Else
                    xu = xu + TIECOUNT : TIECOUNT = 1
                End If
            End If
            myview.Item(i).Item("主科级名") = xu
            If myview.Item(i).Item("主科总分") >= 0 Then LASTTOTAL = Convert.ToDouble(myview.Item(i).Item("主科总分"))
        Next

        ' Class ranks use the same tie scheme, restarted at 1, on rows whose 班别 is NEJNAME
        ' followed by PBJNAME; here the filter is never cleared, so only that class is copied
        ' below.
        If PBJNAME <> "全级" Then
            myview.RowFilter = " 班别= '" + NEJNAME + PBJNAME + "'"
            ''--排序 add
            TIECOUNT = 1 : xu = 0 : LASTTOTAL = -1
            For i = 0 To myview.Count - 1
                If myview.Item(i).Item("主科总分") >= 0 Then
                    If LASTTOTAL = Convert.ToDouble(myview.Item(i).Item("主科总分")) Then
                        TIECOUNT = TIECOUNT + 1
                    Else
                        xu = xu + TIECOUNT : TIECOUNT = 1
                    End If
                End If
                myview.Item(i).Item("主科班名") = xu
                If myview.Item(i).Item("主科总分") >= 0 Then LASTTOTAL = Convert.ToDouble(myview.Item(i).Item("主科总分"))
            Next
        End If
        Dim mynewdata As DataTable = my_dataset.Clone() ''- '生成空结构的表
        For i = 0 To myview.Count - 1
            mynewdata.ImportRow(myview.Item(i).Row)
        Next
        ' Empties the rows of the caller's table, which is passed by reference. Its columns
        ' remain, and the presence checks below still use them.
        my_dataset.Rows.Clear()
        Dim myqsrew As DataTable = New DataTable("myqsrew")
        myqsrew = mynewdata.Clone()
        For m = 0 To KIMDATA.Rows.Count - 1
            Dim XXST As Boolean = False
            Dim mhjkl As Integer
            For mhjkl = 0 To my_dataset.Columns.Count - 1
                If Trim(my_dataset.Columns(mhjkl).ColumnName) = mkimdata(m) Then
                    XXST = True
                    Exit For
                End If
            Next
            If XXST = True Then myqsrew.Columns(mkimdata(m)).DataType = Type.GetType("System.String")
            ' The rank columns become String so the numeric ranks can be replaced by MISHSTR text
            ' such as "A".
            myqsrew.Columns("主科级名").DataType = Type.GetType("System.String")
            myqsrew.Columns("主科班名").DataType = Type.GetType("System.String")
        Next
        For i = 0 To mynewdata.Rows.Count - 1
            Dim nrr = myqsrew.NewRow()
            For j = 0 To mynewdata.Columns.Count - 1
                nrr(j) = mynewdata.Rows(i).Item(j)
            Next
            myqsrew.Rows.Add(nrr)
        Next
        mynewdata.Dispose()
        For i = 0 To myqsrew.Rows.Count - 1
            For j = 0 To KIMDATA.Rows.Count - 1
                Dim XXST As Boolean = False
                Dim mhjkl As Integer
                For mhjkl = 0 To my_dataset.Columns.Count - 1
                    If Trim(my_dataset.Columns(mhjkl).ColumnName) = mkimdata(j) Then
                        XXST = True
                        Exit For
                    End If
                Next
                If XXST = True Then
                    If Val(myqsrew.Rows(i).Item(mkimdata(j)).ToString) < 0 Then
                        myqsrew.Rows(i).Item(mkimdata(j)) = "缺考"
                    End If
                End If
            Next
            my_dataset.Dispose()
            ' The numeric rank is read back with Val and replaced. The grade rank is graded
            ' against ALLCOUN students, and the class rank against the rows of this table, which
            ' is the class size when a class filter was applied.
            Dim mcom As Integer = Val(myqsrew.Rows(i).Item("主科级名"))
            Dim mxo_scr As Double = myqsrew.Rows(i).Item("主科总分")
            myqsrew.Rows(i).Item("主科级名") = MISHSTR(mcom, mxo_scr, Xx_allkimmaxscr, ALLCOUN) ''is level
            ' 主科班名 is DBNull for rows that were never class-ranked, for example when PBJNAME is
            ' "全级", and those rows keep DBNull.
            If IsDBNull(myqsrew.Rows(i).Item("主科班名")) = False Then
                mcom = Val(myqsrew.Rows(i).Item("主科班名"))
                mxo_scr = myqsrew.Rows(i).Item("主科总分")
                myqsrew.Rows(i).Item("主科班名") = MISHSTR(mcom, mxo_scr, Xx_allkimmaxscr, myqsrew.Rows.Count) ''is class
            End If
        Next
        ' The reused view now sorts the converted table by 主科总分 descending, and ToTable gives the
        ' result in that order.
        With myview
            .Table = myqsrew
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False
            .Sort = "主科总分 DESC"
            .RowFilter = ""
        End With : myqsrew.Dispose()
        Return myview.ToTable()
    End Function
    ''' <summary>
    ''' Copies an already ranked table into one whose subject, 级名 and 班名 columns are text, marks
    ''' negative subject scores "缺考", and rewrites each subject cell with that subject's place from
    ''' kimtoint in the format the checkboxes select. Finally it converts 级名 and 班名 through MISHSTR.
    ''' </summary>
    Private Function allmy_conndata_qs2(ByVal my_dataset As DataTable, ByVal newkimda As DataTable, ByVal ALLCOUN As Integer, ByVal OBJPBJSTR As String) As DataTable
        On Error Resume Next
        Dim Xx_allkimmaxscr As Double = 0
        Dim mkimdata(newkimda.Rows.Count - 1) As String
        Dim mkimdataa(newkimda.Rows.Count - 1) As String
        Dim i, j As Integer
        Dim mi, MyXi As Integer
        Dim XXX_SST As String
        ' mkimdataa holds each subject's 满分 as text at the same index as its name in mkimdata.
        For j = 0 To newkimda.Rows.Count - 1
            mkimdata(j) = Trim(newkimda.Rows(j).Item("科目"))
            mkimdataa(j) = Trim(newkimda.Rows(j).Item("满分"))
            For i = 0 To publdatatab.Columns.Count - 1
                If Trim(publdatatab.Columns(i).Caption) = mkimdata(j) Then
                    Xx_allkimmaxscr = Xx_allkimmaxscr + Val(mkimdataa(j))
                    Exit For
                End If
            Next
        Next
        Dim myqsrew As DataTable = New DataTable("myqsrew")
        myqsrew = my_dataset.Clone()

        ' Every listed subject is retyped without checking that its column exists; under On Error
        ' Resume Next a missing column only skips that statement.
        For m = 0 To newkimda.Rows.Count - 1
            myqsrew.Columns(mkimdata(m)).DataType = Type.GetType("System.String")
        Next
        myqsrew.Columns("级名").DataType = Type.GetType("System.String")
        myqsrew.Columns("班名").DataType = Type.GetType("System.String")
        For j = 0 To my_dataset.Rows.Count - 1
            Dim nrr = myqsrew.NewRow()
            For i = 0 To my_dataset.Columns.Count - 1
                ' DBNull source values are not assigned, so those cells stay DBNull in the new
                ' row.
                If IsDBNull(my_dataset.Rows(j).Item(i)) = False Then
                    nrr(i) = my_dataset.Rows(j).Item(i)
                End If
            Next
            myqsrew.Rows.Add(nrr)
        Next
        ''----
        my_dataset.Dispose()
        For mi = 0 To myqsrew.Rows.Count - 1
            MyXi = 0
            While MyXi <= newkimda.Rows.Count - 1
                If IsDBNull(myqsrew.Rows(mi).Item(mkimdata(MyXi))) = False Then
                    If Val(myqsrew.Rows(mi).Item(mkimdata(MyXi)).ToString) < 0 Then
                        myqsrew.Rows(mi).Item(mkimdata(MyXi)) = "缺考"
                    End If
                End If
                MyXi = MyXi + 1
            End While
        Next

        ''-------------------------------------------------------------
        mi = 0
        While mi <= myqsrew.Rows.Count - 1
            ' The student's name is what kimtoint uses to find the student in each per-subject
            ' table.
            XXX_SST = myqsrew.Rows(mi).Item("姓名")
            Dim ji As Integer = 0
            For ji = 0 To newkimda.Rows.Count - 1
                If IsDBNull(myqsrew.Rows(mi).Item(mkimdata(ji))) = False Then
                    Dim IJK_STR As String
                    ' IJK_STR is "缺考" for absent or negative values, and otherwise the score as
                    ' text.
                    If myqsrew.Rows(mi).Item(mkimdata(ji)) = "缺考" Then
                        IJK_STR = "缺考"
                    Else
                        If Val(myqsrew.Rows(mi).Item(mkimdata(ji))) >= 0 Then
                            IJK_STR = Convert.ToString(myqsrew.Rows(mi).Item(mkimdata(ji)))
                        Else
                            IJK_STR = "缺考"
                        End If
                    End If
                    Dim bdxs As String = "" ''报到 及 后处理
                    Dim zhbdma As String = "" ''班排名字典
                    Dim fbwz As String = ""
                    ' Places are computed only when CheckBox3 is ticked: the grade place always,
                    ' and the class place only for a specific class. CheckBox6 decides whether
                    ' both are shown, as in "12/3" for grade place 12 and class place 3, or only
                    ' "3".
                    If CheckBox3.Checked = True Then ''checkb 1 级
                        bdxs = kimtoint(mkimdata(ji), XXX_SST, Val(mkimdataa(ji)), "全级") '--bdxs is level
                        If Trim(OBJPBJSTR) <> "全级" Then
                            zhbdma = kimtoint(mkimdata(ji), XXX_SST, Val(mkimdataa(ji)), Trim(OBJPBJSTR))
                            If CheckBox6.Checked = True Then ''checkbox5 班
                                fbwz = bdxs + "/" + zhbdma
                            Else
                                fbwz = zhbdma
                            End If
                        End If
                    End If
                    ' With CheckBox1, the cell is replaced entirely by the place text. CheckBox2
                    ' forces the grade place. If CheckBox3 is off, bdxs and zhbdma stay empty, so
                    ' scored cells become "".
                    If CheckBox1.Checked = True Then ''checkb a+b
                        If CheckBox2.Checked = True Then ''是等级模式
                            fbwz = bdxs
                        Else
                            If CheckBox6.Checked = True Then ''checkbox5 班
                                fbwz = bdxs + "/" + zhbdma
                            Else
                                fbwz = zhbdma
                            End If
                        End If
                        ' For the whole grade there is no class place, so the grade place is
                        ' always used.
                        If Trim(OBJPBJSTR) = "全级" Then fbwz = bdxs
                        If IJK_STR = "缺考" Then
                            myqsrew.Rows(mi).Item(mkimdata(ji)) = Trim(IJK_STR)
                        Else
                            myqsrew.Rows(mi).Item(mkimdata(ji)) = Trim(fbwz) ''combine ! add
                        End If
                    Else
                        ''''没打勾
                        If Trim(OBJPBJSTR) = "全级" Then fbwz = bdxs
                        If IJK_STR = "缺考" Then
                            myqsrew.Rows(mi).Item(mkimdata(ji)) = IJK_STR
                        Else
                            ' Without CheckBox1 the score stays and the place follows in brackets,
                            ' for example "88(12/3)"; the next line drops the brackets when
                            ' CheckBox3 is off, because no places were computed.
                            myqsrew.Rows(mi).Item(mkimdata(ji)) = IJK_STR + "(" + Trim(fbwz) + ")"
                        End If
                        If CheckBox3.Checked = False Then myqsrew.Rows(mi).Item(mkimdata(ji)) = IJK_STR
                    End If
                End If
            Next
            ' Grade rank is converted against ALLCOUN, and class rank against the row count of
            ' this table.
            Dim mcom As Integer = Val(myqsrew.Rows(mi).Item("级名"))
            Dim mxo_scr As Double = myqsrew.Rows(mi).Item("总分")
            myqsrew.Rows(mi).Item("级名") = MISHSTR(mcom, mxo_scr, Xx_allkimmaxscr, ALLCOUN) ''is level
            If IsDBNull(myqsrew.Rows(mi).Item("班名")) = False Then
                mcom = Val(myqsrew.Rows(mi).Item("班名"))
                mxo_scr = myqsrew.Rows(mi).Item("总分")
                myqsrew.Rows(mi).Item("班名") = MISHSTR(mcom, mxo_scr, Xx_allkimmaxscr, myqsrew.Rows.Count) ''is class
            End If
            XXX_SST = ""
            mi = mi + 1
        End While
        Return myqsrew
    End Function

    ''' <summary>
    ''' The student's place in one subject within the grade (PBJNAME "全级") or the class, ties
    ''' sharing a place, as MISHSTR text; "" when the name is not found.
    ''' </summary>
    Function kimtoint(ByVal KIMNAME As String, ByVal XMNAME As String, ByVal KIMMAXSCR As Double, ByVal PBJNAME As String) As String
        ' Places are counted in the row order kimtab arrives in; equal scores share a place only
        ' when they are next to each other, so the places are ranks only if kimtab is in
        ' descending order of KIMNAME.
        Dim kimtab As DataTable = pbjdatatab(publdatatab, Trim(NEJBOX.Text), PBJNAME, KIMNAME)
        Dim TIECOUNT, xu As Integer
        TIECOUNT = 1 : xu = 0
        Dim LASTTOTAL As Double = -1
        For i As Integer = 0 To kimtab.Rows.Count - 1
            ' A negative score does not move the place, so a student found on such a row gets the
            ' place of the last scored row above, or 0 if there is none.
            If kimtab.Rows(i).Item(KIMNAME) >= 0 Then
                If LASTTOTAL = Convert.ToDouble(kimtab.Rows(i).Item(KIMNAME)) Then
                    TIECOUNT = TIECOUNT + 1
                Else
                    xu = xu + TIECOUNT : TIECOUNT = 1
                End If
                LASTTOTAL = Convert.ToDouble(kimtab.Rows(i).Item(KIMNAME))
            End If
            ' The first row whose trimmed name matches wins, and the number of rows in kimtab is
            ' the population passed to MISHSTR.
            If Trim(kimtab.Rows(i).Item("姓名")) = XMNAME Then Return MISHSTR(xu, kimtab.Rows(i).Item(KIMNAME), KIMMAXSCR, kimtab.Rows.Count)
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Turns a rank and score into display text. Without CheckBox1 the result is the rank number;
    ''' with CheckBox1 it is a letter, chosen by score bands when CheckBox2 is ticked and otherwise
    ''' by rank cutoffs.
    ''' </summary>
    Function MISHSTR(ByVal XO_COMP1 As Integer, ByVal XO_SCR1 As Double, ByVal ALLKIMMAXSCR As Double, ByVal ALLCOUN As Integer) As String
        Dim levret As String = ""
        If CheckBox1.Checked = True Then
            If CheckBox2.Checked = True Then
                Dim mfv1, mfv2, mfv3, mfv4 As Double
                ' Each band floor is Val of the box text times the total full marks, rounded to
                ' one decimal. Example: 0.9 × 400 = 360, so a score of 365 gets "A".
                mfv1 = Math.Round(Val(MF1.Text) * ALLKIMMAXSCR, 1)
                mfv2 = Math.Round(Val(MF2.Text) * ALLKIMMAXSCR, 1)
                mfv3 = Math.Round(Val(MF3.Text) * ALLKIMMAXSCR, 1)
                mfv4 = Math.Round(Val(MF4.Text) * ALLKIMMAXSCR, 1)
                ' Each test fixes both ends of its band, so with floors in descending order
                ' exactly one letter applies; if they are out of order, the last matching test
                ' decides.
                If XO_SCR1 >= mfv1 Then levret = "A"
                If XO_SCR1 >= mfv2 And XO_SCR1 < mfv1 Then levret = "B"
                If XO_SCR1 >= mfv3 And XO_SCR1 < mfv2 Then levret = "C"
                If XO_SCR1 >= mfv4 And XO_SCR1 < mfv3 Then levret = "D"
                If XO_SCR1 < mfv4 Then levret = "E"
            Else
                Dim allstu As Integer = ALLCOUN
                ' Cutoffs are cumulative percentages of ALLCOUN turned into rank positions.
                ' Math.Round rounds halves to even, so 5% of 50 students is 2.5, which gives 2,
                ' and only ranks 1–2 get "A".
                Dim dengji1cir As Integer = Math.Round(djfh1 / 100 * allstu)
                Dim dengji2cir As Integer = Math.Round(djfh2 / 100 * allstu)
                Dim dengji3cir As Integer = Math.Round(djfh3 / 100 * allstu)
                Dim dengji4cir As Integer = Math.Round(djfh4 / 100 * allstu)
                If XO_COMP1 <= dengji1cir Then levret = "A"
                If XO_COMP1 > dengji1cir And XO_COMP1 <= dengji2cir Then levret = "B"
                If XO_COMP1 > dengji2cir And XO_COMP1 <= dengji3cir Then levret = "C"
                If XO_COMP1 > dengji3cir And XO_COMP1 <= dengji4cir Then levret = "D"
                If XO_COMP1 > dengji4cir Then levret = "E"
            End If
        End If
        ''并合
        Dim lastrezz As String = ""
        If CheckBox1.Checked = True Then
            lastrezz = levret
        Else
            ' Str puts a leading space before a non-negative number, so rank 12 becomes " 12"; the
            ' callers trim this only in the per-subject text, not in 级名 or 班名.
            lastrezz = Str(XO_COMP1)
        End If
        If CheckBox3.Checked = True Then
        End If
        Return lastrezz
    End Function

End Class

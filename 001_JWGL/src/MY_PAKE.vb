Imports System.Data.OleDb
Public Class MY_PAKE
    ''' <summary>
    ''' Per-cell subject block, loaded from the single school-wide KECHBI1 row when Check2 is
    ''' ticked. Indices run 1–6 for the day and 1–9 for the period. A lesson whose subject equals
    ''' the cell's value is not placed there.
    ''' </summary>
    Dim 星期_P(7, 9) As String
    ''' <summary>
    ''' Per-cell special-period marks. MY_pkfff3 fills it from a class's KECHBI2 row, and any
    ''' non-blank cell makes that slot unavailable to new lessons.
    ''' </summary>
    Dim 星期_T(7, 9) As String
    Dim JKOI_IOP As Integer = 0
    Dim PP_GG_FF_NN As String = ""
    ''' <summary>
    ''' Distinct teacher names in column 姓名, kept in first-appearance order of the JCBW2 query. The
    ''' column is added on form load and removed on close.
    ''' </summary>
    Dim JSNAME As New DataTable
    ''' <summary>
    ''' Distinct class names in column 班别, built the same way as JSNAME.
    ''' </summary>
    Dim BJNAME As New DataTable
    ''' <summary>
    ''' I_TQ and J_TQ are the number of days and the number of periods per day that the placement
    ''' loops scan. They are read from Spinner1 and Spinner2 before each run.
    ''' </summary>
    Dim I_TQ As Integer
    Dim J_TQ As Integer
    ''' <summary>
    ''' MAX_DATE caps a teacher's lessons on one day (Spinner4). MAX_KM caps how often one subject
    ''' appears in a class on one day (Spinner3).
    ''' </summary>
    Dim MAX_DATE As Integer
    Dim MAX_KM As Integer
    Dim SHWJAH As Integer
    ''' <summary>
    ''' School year and term text shared by the public helpers. Each helper refreshes them from
    ''' XYDCOMM and xqcass before building its SQL, and several methods shadow them with locals of
    ''' the same name.
    ''' </summary>
    Dim xydstr As String
    Dim xqstr As String
    ''' <summary>
    ''' Stores placement totals for one JCBW2 assignment: RP1 goes to 已排节数 and RP2 to 少排节数. Callers
    ''' pass the placed count and 节数 minus that count, so the two add up to 节数. For example, 节数 4
    ''' with 3 placed writes 3 and 1.
    ''' </summary>
    Public Sub upjcbw2(ByVal RP1 As Integer, ByVal RP2 As Integer, ByVal IPBJ As String, ByVal JSNAME As String, ByVal OBJKM As String)
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        ' The row is keyed by year, term, trimmed class, teacher and subject; if no row matches,
        ' nothing changes.
        my_sql = "UPDATE JCBW2  SET 已排节数=" & RP1 & ",少排节数=" & RP2 & "  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND 班别='" & Trim(IPBJ) & "' AND  姓名='" & Trim(JSNAME) & "' AND 科目='" & Trim(OBJKM) & "'"
        INSERTTABLE(my_sql, SQLDATACONNSTRING)
    End Sub
    ''' <summary>
    ''' Reads one cell of a teacher's KECHBI3 timetable row; LOCAVAL is a column name such as 星期35.
    ''' The result is "" both when the teacher has no row and when the cell is null, so callers
    ''' treat either case as a free slot.
    ''' </summary>
    Public Function LOCAJSKM(ByVal JSNAME As String, ByVal LOCAVAL As String) As String
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        my_sql = "SELECT * FROM KECHBI3 where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND 姓名='" & JSNAME & "'"
        Dim adonej As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            ' Only the first matching row is consulted.
            If IsDBNull((adonej.Rows(0)(LOCAVAL))) = False Then
                Return adonej.Rows(0)(LOCAVAL)
            Else
                Return ""
            End If
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Writes MYVAL into the UPITEM column of the teacher's KECHBI3 row. Placement stores subject
    ''' followed by class there, so subject "AB" and class "C1" become "ABC1".
    ''' </summary>
    Public Sub UPDAJSKM(ByVal JSNAME As String, ByVal UPITEM As String, ByVal MYVAL As String)
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        my_sql = "UPDATE KECHBI3  SET " & UPITEM & "='" & MYVAL & "' where 学年度='" & xydstr & "' AND 学期='" & xqstr & "'  AND  姓名='" & Trim(JSNAME) & "'"
        INSERTTABLE(my_sql, SQLDATACONNSTRING)
    End Sub
    ''' <summary>
    ''' Class-side counterpart of UPDAJSKM: the class's KECHBI row gets a value that placement
    ''' writes as subject followed by teacher name. One lesson is therefore recorded in both tables.
    ''' </summary>
    Public Sub UPDAXSKM(ByVal IPBJ As String, ByVal UPITEM As String, ByVal MYVAL As String)
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        my_sql = "UPDATE KECHBI  SET " & UPITEM & "='" & MYVAL & "' where 学年度='" & xydstr & "' AND 学期='" & xqstr & "'  AND  班别='" & IPBJ & "'"
        INSERTTABLE(my_sql, SQLDATACONNSTRING)
    End Sub
    ''' <summary>
    ''' Reads one cell of a class's KECHBI row. Like LOCAJSKM, it returns "" for a missing row or a
    ''' null cell.
    ''' </summary>
    Public Function LOCAXSKM(ByVal IPBJ As String, ByVal LOCAVAL As String) As String
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        my_sql = "SELECT * FROM KECHBI where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND 班别='" & IPBJ & "'"
        Dim adonej As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            If IsDBNull((adonej.Rows(0)(LOCAVAL))) = False Then
                Return adonej.Rows(0)(LOCAVAL)
            Else
                Return ""
            End If
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Copies every first-term row of the given table into the second term of the school year shown
    ''' in XYDCOMM. It stops with a message if any second-term row already exists, so copied rows
    ''' are not mixed with existing ones.
    ''' </summary>
    Public Sub ADDDATA(ByVal datatabname As String)
        Dim xydstr1 As String = Trim(XYDCOMM.Text)
        my_sql = "SELECT * FROM " & datatabname & "  where 学年度='" & xydstr1 & "' AND 学期='第二学期'"
        Dim adonej As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            MsgBox("第二学期已有数据，不能迁移过来")
            Exit Sub
        End If
        my_sql = "SELECT * FROM " & datatabname & "  where 学年度='" & xydstr1 & "' AND 学期='第一学期'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' One INSERT is built per source row. The ID column is left out, 学期 is replaced by 第二学期,
        ' other values are trimmed and quoted, and nulls become ''.
        Dim of1 As String = "INSERT INTO " & datatabname
        If adonej.Rows.Count <> 0 Then
            Dim k1, k2 As Integer
            For i As Integer = 0 To adonej.Rows.Count - 1
                Dim o1 As String = " ("
                Dim o2 As String = " VALUES("
                For k As Integer = 0 To adonej.Columns.Count - 1
                    Dim str1 As String = Trim(adonej.Columns(k).ColumnName)
                    If str1 <> "ID" Then
                        o1 = o1 & str1 & ","
                        If str1 = "学期" Then
                            o2 = o2 & "'第二学期',"
                        Else
                            If IsDBNull(adonej.Rows(i)(str1)) = False Then
                                o2 = o2 & "'" & Trim(adonej.Rows(i)(str1)) & "',"
                            Else
                                o2 = o2 & "'',"
                            End If
                        End If
                    End If
                Next
                ' After the loop, the column list and the value list each end with a comma.
                ' Dropping it before closing the bracket gives, for example, " (学年度,学期,班别)" and "
                ' VALUES('x','第二学期','y')".
                k1 = o1.Length
                If Mid(o1, k1, 1) = "," Then
                    o1 = Mid(o1, 1, k1 - 1)
                End If
                o1 = o1 & ")"
                k2 = o2.Length
                If Mid(o2, k2, 1) = "," Then
                    o2 = Mid(o2, 1, k2 - 1)
                End If
                o2 = o2 & ")"
                my_sql = of1 & o1 & o2
                INSERTTABLE(my_sql, SQLDATACONNSTRING)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Starts a full scheduling run. It reads the limits, optionally copies the first term into the
    ''' second, prepares the block arrays, resets the counts in JCBW2 and collects the distinct
    ''' teachers and classes, then hands over to MY_pkfff.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        I_TQ = Convert.ToInt32(Spinner1.Value)
        J_TQ = Convert.ToInt32(Spinner2.Value)
        MAX_DATE = Convert.ToInt32(Spinner4.Value)
        MAX_KM = Convert.ToInt32(Spinner3.Value)
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        ' For 第二学期 with no KECHBI row for the class in mynej, the user may copy all four timetable
        ' tables from the first term instead. Choosing Yes ends the click without scheduling.
        If xqstr = "第二学期" Then
            my_sql = "SELECT * FROM KECHBI where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND 班别='" & mynej & "'"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            If adonej.Rows.Count = 0 Then
                If MsgBox("第二学期课表安排不存在，是否从第一学期数据自动升迁过来？,是升迁，否重新排课", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.Yes Then
                    ADDDATA("KECHBI")
                    ADDDATA("KECHBI1")
                    ADDDATA("KECHBI2")
                    ADDDATA("KECHBI3")
                    MsgBox("增加第二学期课程完成")
                    Exit Sub
                End If
            End If
        End If
        ' With Check2 unticked, 星期_P is blanked, so no named subject is blocked. With Check2
        ' ticked, cells of the school-wide KECHBI1 row are copied in, and null cells keep their
        ' earlier value.
        If Check2.Checked = False Then
            For i = 1 To 6
                For j = 1 To 9
                    星期_P(i, j) = ""
                Next
            Next
        Else
            my_sql = "SELECT * FROM KECHBI1 where 学年度='" & xydstr & "' AND 学期='" & xqstr & "'"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            If adonej.Rows.Count <> 0 Then
                For i = 1 To 6
                    For j = 1 To 9
                        ' Str puts a leading space before non-negative numbers, so Trim is needed
                        ' to form names like 星期35 (i = 3, j = 5).
                        Dim ds1 As String = "星期" & Trim(Str(i)) & Trim(Str(j))
                        If IsDBNull((adonej.Rows(0)(ds1))) = False Then
                            星期_P(i, j) = Trim(adonej.Rows(0)(ds1))
                        End If
                    Next
                Next
            End If
        End If
        Dim n As Integer = 0
        For i = 1 To 6
            For j = 1 To 9
                星期_T(i, j) = ""
            Next
        Next
        ' CheckBox3 narrows the run to the grade in NEJBOX. Only JCBW2 rows whose 班别 starts with
        ' that text are scheduled, and the confirmation names the grade instead of 全校.
        Dim PBJ1 As String = "全校"
        If CheckBox3.Checked = True Then
            PBJ1 = Trim(NEJBOX.Text)
        End If
        If MsgBox("是否排 " & PBJ1 & " 课，排课时将会删除原有的课表", MsgBoxStyle.YesNo, "提示") = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim om As String = ""
        Dim od As String = ""
        If CheckBox3.Checked = True Then
            om = "  where 班别 LIKE '" & Trim(NEJBOX.Text) & "%'  AND  学年度='" & xydstr & "' AND 学期='" & xqstr & "' "
        Else
            om = "  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' "
        End If
        ' This sort order decides the scheduling order downstream. JSNAME is filled by first
        ' appearance, so teachers whose first row has the highest 类型, then the most 节数, are placed
        ' first, while the timetable is emptiest.
        od = " ORDER BY 类型 DESC,节数 DESC,姓名 DESC,班别 DESC "
        my_sql = "SELECT * FROM JCBW2  " & om & od
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("无教师任课安排")
            Exit Sub
        End If
        ' Clearing only the rows keeps the columns that were added on load.
        JSNAME.Rows.Clear()
        BJNAME.Rows.Clear()
        Dim OP1 As String = ""
        Dim Dt As System.Data.DataRow
        For i = 0 To adonej.Rows.Count - 1
            OP1 = Trim(adonej.Rows(i)("姓名"))
            Dim sz As Boolean = False
            ' Linear duplicate check: a name already present sets sz and is not added again, which
            ' keeps first-appearance order.
            For j1 As Integer = 0 To JSNAME.Rows.Count - 1
                If OP1 = Trim(JSNAME.Rows(j1)("姓名")) Then
                    sz = True
                End If
            Next
            If sz = False Then
                Dt = JSNAME.NewRow()
                Dt("姓名") = OP1
                JSNAME.Rows.Add(Dt)
            End If
            ' Each selected assignment is reset by its ID to 已排节数 0 and 少排节数 = 节数, so counts from
            ' an earlier run do not carry over into the passes.
            Dim rp1 As Integer = adonej.Rows(i)("ID")
            Dim rp2 As Integer = adonej.Rows(i)("节数")
            my_sql = "UPDATE JCBW2  SET 已排节数=0,少排节数=" & rp2 & "  WHERE ID=" & rp1
            INSERTTABLE(my_sql, SQLDATACONNSTRING)
        Next
        For i = 0 To adonej.Rows.Count - 1
            OP1 = Trim(adonej.Rows(i)("班别"))
            Dim sz As Boolean = False
            For j1 As Integer = 0 To BJNAME.Rows.Count - 1
                If OP1 = Trim(BJNAME.Rows(j1)("班别")) Then
                    sz = True
                End If
            Next
            If sz = False Then
                Dt = BJNAME.NewRow()
                Dt("班别") = OP1
                BJNAME.Rows.Add(Dt)
            End If
        Next
        MY_pkfff()
    End Sub
    ''' <summary>
    ''' Day test used by both swap passes; it returns False when a lesson of KM for class PBJ may
    ''' not go on day X. The reasons are: day 1 already has KM once; teacher JSNAME already has
    ''' MAX_DATE lessons that day; the class already has MAX_KM of KM that day; with CheckBox2, some
    ''' subject already reaches MAX_KM that day while KM appears once; or ALLCOUN ≤ I_TQ and KM
    ''' already appears once. The last rule keeps a subject with 4 weekly lessons over 5 days to one
    ''' a day.
    ''' </summary>
    Public Function CHKEBOOT(ByVal X As Integer, ByVal ALLCOUN As Integer, ByVal PBJ As String, ByVal KM As String, ByVal JSNAME As String) As Boolean
        CHKEBOOT = True
        ' chBJKMcoun is called again for each condition, and each call reads the class row from
        ' the database.
        If (X = 1 And chBJKMcoun(PBJ, X, KM) = 1) Or chjskecoun(JSNAME, X) = MAX_DATE Or chBJKMcoun(PBJ, X, KM) = MAX_KM Then
            CHKEBOOT = False
        End If
        If CheckBox2.Checked = True Then
            If chNEJBJcoun(PBJ, X, MAX_KM) And chBJKMcoun(PBJ, X, KM) = 1 Then
                CHKEBOOT = False
            End If
        End If
        If ALLCOUN <= I_TQ And chBJKMcoun(PBJ, X, KM) = 1 Then
            CHKEBOOT = False
        End If
    End Function
    ''' <summary>
    ''' Returns True when cell PIOKE of the school-wide KECHBI1 row is null or blank, or when the
    ''' row is missing. Any text there blocks the cell for swaps.
    ''' </summary>
    Public Function CHKEZ(ByVal PIOKE As String) As Boolean
        CHKEZ = True
        Dim xydstr As String = Trim(XYDCOMM.Text)
        Dim xqstr As String = Trim(xqcass.Text)
        my_sql = "SELECT * FROM KECHBI1  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "'"
        Dim adonej As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            If IsDBNull((adonej.Rows(0)(PIOKE))) = False Then
                If Trim(adonej.Rows(0)(PIOKE)) <> "" Then
                    CHKEZ = False
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Same test against the class's KECHBI2 row, so neither end of a swap lands on one of the
    ''' class's special periods.
    ''' </summary>
    Public Function CHTXK2(ByVal PIOKE As String, ByVal PBJ As String) As Boolean
        CHTXK2 = True
        Dim xydstr As String = Trim(XYDCOMM.Text)
        Dim xqstr As String = Trim(xqcass.Text)
        my_sql = "SELECT * FROM KECHBI2  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  班别='" & PBJ & "'"
        Dim adonej As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            If IsDBNull((adonej.Rows(0)(PIOKE))) = False Then
                If Trim(adonej.Rows(0)(PIOKE)) <> "" Then
                    CHTXK2 = False
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Finds the class's first free cell, scanning days 1 to I_TQ and, within each day, periods 1
    ''' to J_TQ, and returns its column name. For example, it returns 星期23 when all of day 1 and
    ''' periods 1–2 of day 2 are filled. Null and blank both count as free; the result is "" when
    ''' nothing is free or no row exists.
    ''' </summary>
    Public Function chNEJNULL(ByVal IPBJ As String) As String
        Dim xydstr As String = Trim(XYDCOMM.Text)
        Dim xqstr As String = Trim(xqcass.Text)
        my_sql = "SELECT * FROM KECHBI  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  班别='" & IPBJ & "'"
        Dim adonej As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        chNEJNULL = ""
        Dim nlocal As Boolean = False
        If adonej.Rows.Count <> 0 Then
            Dim kdate As String = ""
            For i As Integer = 0 To adonej.Rows.Count - 1
                For ik As Integer = 1 To I_TQ
                    For iktq As Integer = 1 To J_TQ
                        kdate = "星期" & Trim(Str(ik)) & Trim(Str(iktq))
                        If IsDBNull((adonej.Rows(i)(kdate))) = False Then
                            If Trim(adonej.Rows(i)(kdate)) = "" Then
                                chNEJNULL = kdate
                                ' nlocal lets the found cell break out of all three loops, because
                                ' Exit For only leaves the innermost one.
                                nlocal = True
                                Exit For
                            End If
                        Else
                            chNEJNULL = kdate
                            nlocal = True
                            Exit For
                        End If
                    Next
                    If nlocal Then
                        Exit For
                    End If
                Next
                If nlocal Then
                    Exit For
                End If
            Next
        End If
    End Function
    ''' <summary>
    ''' Returns True when, on day ikdate, some subject in the class row appears MAX_KM1 times;
    ''' subjects are compared by the first two characters of each cell. For each filled cell it
    ''' recounts matches across all nine periods and stops once the count reaches MAX_KM1. With
    ''' MAX_KM1 = 2 and one subject in periods 1 and 4, the count hits 2 at period 4.
    ''' </summary>
    Public Function chNEJBJcoun(ByVal IPBJ As String, ByVal ikdate As Integer, ByVal MAX_KM1 As Integer) As Boolean
        Dim xydstr As String = Trim(XYDCOMM.Text)
        Dim xqstr As String = Trim(xqcass.Text)
        my_sql = "SELECT * FROM KECHBI  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  班别='" & IPBJ & "'"
        Dim adonej As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim kmcoun As Integer = 0
        Dim nlocal As Boolean = False
        If adonej.Rows.Count <> 0 Then
            Dim kdate, syskm As String
            For i As Integer = 0 To adonej.Rows.Count - 1
                For iktq As Integer = 1 To 9
                    kdate = "星期" & Trim(Str(ikdate)) & Trim(Str(iktq))
                    syskm = ""
                    If IsDBNull((adonej.Rows(i)(kdate))) = False Then
                        If Trim(adonej.Rows(i)(kdate)) <> "" Then
                            syskm = Mid(Trim(adonej.Rows(i)(kdate)), 1, 2)
                            kmcoun = 0
                            For ij As Integer = 1 To 9
                                Dim S As String = "星期" & Trim(Str(ikdate)) & Trim(Str(ij))
                                If IsDBNull((adonej.Rows(i)(S))) = False Then
                                    If Trim(adonej.Rows(i)(S)) <> "" Then
                                        If syskm = Mid(Trim(adonej.Rows(i)(S)), 1, 2) Then
                                            kmcoun = kmcoun + 1
                                        End If
                                    End If
                                End If
                                If kmcoun = MAX_KM1 Then
                                    nlocal = True
                                    Exit For
                                End If
                            Next
                        End If
                        If nlocal Then
                            Exit For
                        End If
                    End If
                Next
                If nlocal Then
                    Exit For
                End If
            Next
        End If
        chNEJBJcoun = nlocal
    End Function
    ''' <summary>
    ''' Counts the cells of the class row on day ikdate whose first two characters equal MYKM. All
    ''' nine periods are counted, regardless of J_TQ. The result drives the one-per-day and MAX_KM
    ''' limits.
    ''' </summary>
    Public Function chBJKMcoun(ByVal IPBJ As String, ByVal ikdate As Integer, ByVal MYKM As String) As Integer

        Dim xydstr As String = Trim(XYDCOMM.Text)
        Dim xqstr As String = Trim(xqcass.Text)
        my_sql = "SELECT * FROM KECHBI  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  班别='" & IPBJ & "'"
        Dim adonej As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        chBJKMcoun = 0
        If adonej.Rows.Count <> 0 Then
            Dim kdate, syskm As String
            For i As Integer = 0 To adonej.Rows.Count - 1
                For ik = 1 To 9
                    kdate = "星期" & Trim(Str(ikdate)) & Trim(Str(ik))
                    syskm = ""
                    If IsDBNull((adonej.Rows(i)(kdate))) = False Then
                        If Trim(adonej.Rows(i)(kdate)) <> "" Then
                            syskm = Mid(Trim(adonej.Rows(i)(kdate)), 1, 2)
                            If syskm = MYKM Then
                                chBJKMcoun = chBJKMcoun + 1
                            End If
                        End If
                    End If
                Next
            Next
        End If
    End Function
    ''' <summary>
    ''' Returns the number of non-blank cells on day ikdate in the teacher's KECHBI3 row, which is
    ''' compared against MAX_DATE as that teacher's lessons that day.
    ''' </summary>
    Public Function chjskecoun(ByVal jsname As String, ByVal ikdate As Integer) As Integer
        Dim xydstr As String = Trim(XYDCOMM.Text)
        Dim xqstr As String = Trim(xqcass.Text)
        my_sql = "SELECT * FROM KECHBI3  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  姓名='" & jsname & "'"
        Dim adonej As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        chjskecoun = 0
        If adonej.Rows.Count <> 0 Then
            Dim kdate As String
            For i As Integer = 0 To adonej.Rows.Count - 1
                For ik As Integer = 1 To 9
                    kdate = "星期" & Trim(Str(ikdate)) & Trim(Str(ik))
                    If IsDBNull((adonej.Rows(i)(kdate))) = False Then
                        If Trim(adonej.Rows(i)(kdate)) <> "" Then
                            chjskecoun = chjskecoun + 1
                        End If
                    End If
                Next
            Next
        End If
    End Function

    ''' <summary>
    ''' Returns the trimmed content of a teacher's cell, or "" when the cell is free or the teacher
    ''' has no row. The swap passes use a non-empty result to reject a move into an occupied slot.
    ''' </summary>
    Public Function CHJSKMNULL(ByVal jsname As String, ByVal mystrkm As String) As String
        Dim xydstr As String = Trim(XYDCOMM.Text)
        Dim xqstr As String = Trim(xqcass.Text)
        CHJSKMNULL = ""
        my_sql = "SELECT * FROM KECHBI3  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  姓名='" & jsname & "'"
        Dim adonej As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            If IsDBNull((adonej.Rows(0)(mystrkm))) = False Then
                If Trim(adonej.Rows(0)(mystrkm)) <> "" Then
                    CHJSKMNULL = Trim(adonej.Rows(0)(mystrkm))
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Second pass, run after MY_pkfff. For every JCBW2 assignment still short of lessons, it tries
    ''' free cells again, walking days and periods from the last to the first. Counting continues
    ''' from the 已排节数 the first pass stored.
    ''' </summary>
    Public Sub MY_pkfff3()
        I_TQ = Convert.ToInt32(Spinner1.Value)
        J_TQ = Convert.ToInt32(Spinner2.Value)
        MAX_DATE = Convert.ToInt32(Spinner4.Value)
        MAX_KM = Convert.ToInt32(Spinner3.Value)
        Dim xydstr As String = Trim(XYDCOMM.Text)
        Dim xqstr As String = Trim(xqcass.Text)
        Dim PBJ As String
        For i = 1 To 6
            For j = 1 To 9
                星期_T(i, j) = ""
            Next
        Next
        ProgressBar1.Value = 90
        Me.Refresh()
        If Check2.Checked = False Then
            For i = 1 To 6
                For j = 1 To 9
                    星期_P(i, j) = ""
                Next
            Next
        Else
            my_sql = "SELECT * FROM KECHBI1 where 学年度='" & xydstr & "' AND 学期='" & xqstr & "'"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            If adonej.Rows.Count <> 0 Then
                For i = 1 To 6
                    For j = 1 To 9
                        Dim ds1 As String = "星期" & Trim(Str(i)) & Trim(Str(j))
                        If IsDBNull((adonej.Rows(0)(ds1))) = False Then
                            星期_P(i, j) = Trim(adonej.Rows(0)(ds1))
                        End If
                    Next
                Next
            End If
        End If
        ' Only unfinished assignments are read, largest shortfall first; with none left, the pass
        ' ends at once.
        my_sql = "SELECT * FROM JCBW2  where 少排节数<>0 AND 学年度='" & xydstr & "' AND 学期='" & xqstr & "' ORDER BY 少排节数 DESC,姓名 DESC,班别 DESC "
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then

            Exit Sub
        End If
        ' The distinct lists are rebuilt from the unfinished rows, so this pass visits only
        ' teachers who still miss lessons.
        JSNAME.Rows.Clear()
        BJNAME.Rows.Clear()
        PBJ = ""
        Dim OP1 As String = ""
        Dim Dt As System.Data.DataRow
        For i = 0 To adonej.Rows.Count - 1
            OP1 = Trim(adonej.Rows(i)("姓名"))
            Dim sz As Boolean = False
            For j1 As Integer = 0 To JSNAME.Rows.Count - 1
                If OP1 = Trim(JSNAME.Rows(j1)("姓名")) Then
                    sz = True
                End If
            Next
            If sz = False Then
                Dt = JSNAME.NewRow()
                Dt("姓名") = OP1
                JSNAME.Rows.Add(Dt)
            End If
        Next
        For i = 0 To adonej.Rows.Count - 1
            OP1 = Trim(adonej.Rows(i)("班别"))
            Dim sz As Boolean = False
            For j1 As Integer = 0 To BJNAME.Rows.Count - 1
                If OP1 = Trim(BJNAME.Rows(j1)("班别")) Then
                    sz = True
                End If
            Next
            If sz = False Then
                Dt = BJNAME.NewRow()
                Dt("班别") = OP1
                BJNAME.Rows.Add(Dt)
            End If
        Next
        For i As Integer = 0 To JSNAME.Rows.Count - 1
            Dim jsdgss As String = Trim(JSNAME.Rows(i)("姓名"))
            Dim TZNAME As String = ""
            my_sql = "SELECT * FROM JCBW2  where 少排节数<>0 AND  学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  姓名='" & jsdgss & "'"
            Dim adonejcbw2 As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
            ' Progress moves from 90 to 95 across the teachers; with 4 teachers, the second sets
            ' 90 + Int(2 × 1.25) = 92.
            ProgressBar1.Value = 90 + Int((i + 1) * (5 / JSNAME.Rows.Count))
            Me.Refresh()
            For i1 As Integer = 0 To adonejcbw2.Rows.Count - 1
                Dim JBJ As String = Trim(adonejcbw2.Rows(i1)("班别"))
                Dim jkm As String = Trim(adonejcbw2.Rows(i1)("科目"))
                Dim kjie As Integer = adonejcbw2.Rows(i1)("节数")
                Dim ktype As Integer = adonejcbw2.Rows(i1)("类型")
                Dim fp1, ii, ij, ik, n1, n2, nkmjie As Integer
                fp1 = 1
                ii = 1
                ij = 1
                ik = 0
                ' Counting resumes from the stored 已排节数, so this pass only adds the missing
                ' lessons.
                nkmjie = adonejcbw2.Rows(i1)("已排节数")
                Label7.Text = "正在补排" & jsdgss & "教师" & JBJ & jkm & "课表"
                Me.Refresh()
                ' With Check1 ticked, the class's KECHBI2 cells are copied into 星期_T so those
                ' slots are skipped. Null cells keep whatever value they already held.
                If Check1.Checked = True Then
                    my_sql = "SELECT * FROM KECHBI2 where  学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND 班别='" & JBJ & "'"
                    adonej = READTABLE(my_sql, SQLDATACONNSTRING)
                    If adonej.Rows.Count <> 0 Then
                        For ii = 1 To 6
                            For ij = 1 To 9
                                Dim ds1 As String = "星期" & Trim(Str(ii)) & Trim(Str(ij))
                                If IsDBNull((adonej.Rows(0)(ds1))) = False Then
                                    星期_T(ii, ij) = Trim(adonej.Rows(0)(ds1))
                                End If
                            Next
                        Next
                    End If
                End If
                ' ik starts at 1 and grows by one per day visited, so the pass stops after at most
                ' four days. With I_TQ = 5 these are days 5, 4, 3 and 2, or fewer once 节数 is
                ' reached.
                ik = 1
                Do
                    ii = 1
                    ij = 1
                    For n1 = I_TQ To 1 Step -1
                        For n2 = J_TQ To 1 Step -1
                            ' These are the same day limits as CHKEBOOT, checked inline; any
                            ' failure leaves this day through Exit For.
                            If (n1 = 1 And chBJKMcoun(JBJ, n1, jkm) = 1) Or chjskecoun(jsdgss, n1) = MAX_DATE Or chBJKMcoun(JBJ, n1, jkm) = MAX_KM Then
                                Exit For
                            End If
                            If CheckBox2.Checked = True Then
                                If chNEJBJcoun(JBJ, n1, MAX_KM) And chBJKMcoun(JBJ, n1, jkm) = 1 Then
                                    Exit For
                                End If
                            End If
                            If kjie <= I_TQ And chBJKMcoun(JBJ, n1, jkm) = 1 Then
                                Exit For
                            End If
                            Dim ds1 As String = "星期" & Trim(Str(n1)) & Trim(Str(n2))
                            ' A cell is taken only when teacher and class are both free there, it
                            ' is not a special period and the subject block does not name this
                            ' subject. Each day takes at most one lesson.
                            If (LOCAJSKM(jsdgss, ds1) = "" And LOCAXSKM(JBJ, ds1) = "" And 星期_T(n1, n2) = "") Then
                                If 星期_P(n1, n2) <> jkm Then
                                    UPDAJSKM(jsdgss, ds1, jkm & JBJ)
                                    UPDAXSKM(JBJ, ds1, jkm & jsdgss)
                                    nkmjie = nkmjie + 1
                                    Exit For
                                End If
                            End If
                        Next
                        If nkmjie = kjie Then
                            Exit For
                        End If
                        ik = ik + 1
                        If ik = 5 Then
                            Exit For
                        End If
                    Next
                    If nkmjie = kjie Then
                        Exit Do
                    End If
                    If ik = 5 Then
                        Exit Do
                    End If
                Loop
                ' The totals are stored even when nothing more fitted, so 少排节数 reflects what is
                ' left for MY_pkfff4.
                upjcbw2(nkmjie, kjie - nkmjie, JBJ, jsdgss, jkm)
            Next
        Next
        Label7.Text = ""
    End Sub
    ''' <summary>
    ''' Frees teacher JSNAME at cell KSPOI so that MY_pkfff4 can place a new lesson there. The
    ''' lesson the teacher already has at KSPOI, stored as subject plus class, is swapped within
    ''' that other class with another teacher's lesson at some cell strop1, under the same checks
    ''' MY_pkfff4 uses. Returns True once a swap is written, and False when none fits, the
    ''' assignment row is missing or an exception occurs.
    ''' </summary>
    Public Function MY_pkfff5(ByVal KSPOI As String, ByVal I_X As Integer, ByVal I_Y As Integer, ByVal PBJ As String, ByVal KMNAME As String, ByVal JSNAME As String) As Boolean
        I_TQ = Convert.ToInt32(Spinner1.Value)
        J_TQ = Convert.ToInt32(Spinner2.Value)
        MAX_DATE = Convert.ToInt32(Spinner4.Value)
        MAX_KM = Convert.ToInt32(Spinner3.Value)
        MY_pkfff5 = False
        Dim xydstr As String = Trim(XYDCOMM.Text)
        Dim xqstr As String = Trim(xqcass.Text)
        Dim jbj = LOCAJSKM(JSNAME, KSPOI)
        ' A teacher free at KSPOI has no lesson to move away: the lesson fits there as in the first
        ' passes, outside its subject group's activity and within the teacher's lessons a day.
        If jbj = "" Then Return 星期_P(I_X, I_Y) <> KMNAME And chjskecoun(JSNAME, I_X) < MAX_DATE
        ' The teacher's cell holds the subject followed by the class. jbjkm gets the two-character
        ' subject and jkm gets the class, so "ABC1" gives "AB" and "C1".
        Dim jkm As String = Mid(jbj, 3, jbj.Length - 2)
        Dim jbjkm As String = Mid(jbj, 1, 2)
        Dim jsname1 As String = JSNAME
        ' The JCBW2 row of the lesson being moved supplies its 节数 for CHKEBOOT; without that row,
        ' no swap is attempted.
        my_sql = "SELECT * FROM JCBW2  where  学年度='" & xydstr & "' AND 学期='" & xqstr & "'  AND 班别='" & jkm & "' AND 姓名='" & jsname1 & "' AND 科目='" & jbjkm & "'"
        Dim adonejcbw2 As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonejcbw2.Rows.Count = 0 Then
            Return MY_pkfff5
        End If
        Dim kjie As Integer = adonejcbw2.Rows(0)("节数")
        Try
            Dim nm As Integer = 1
            Select Case KSPOI
                Case ""
                Case Else
                    ' Column names are 星期 followed by two digits, so characters 3 and 4 are the
                    ' day and the period; 星期35 gives 3 and 5.
                    Dim ppx1 As Integer = Mid(KSPOI, 3, 1)
                    Dim ppy1 As Integer = Mid(KSPOI, 4, 1)
                    Dim IjJ1 As Boolean = False
                    For i As Integer = 1 To I_TQ
                        If IjJ1 = True Then
                            Exit For
                        End If
                        For j As Integer = 1 To J_TQ
                            Dim strop1 As String = "星期" & Trim(Str(i)) & Trim(Str(j))
                            Dim gg As Integer = Mid(strop1, 3, 1)
                            Dim gg1 As Integer = Mid(strop1, 4, 1)
                            ' Each occupied cell of class jkm, read as subject plus teacher, is a
                            ' swap candidate, and the candidate's own JCBW2 row must exist.
                            Dim N1 As String = LOCAXSKM(jkm, strop1)
                            If N1 <> "" Then
                                Dim N1JBJ As String = Mid(N1, 1, 2)
                                Dim N1J As String = Mid(N1, 3, N1.Length - 2)
                                my_sql = "SELECT * FROM JCBW2  where  学年度='" & xydstr & "' AND 学期='" & xqstr & "'  AND 班别='" & jkm & "' AND 姓名='" & N1J & "' AND 科目='" & N1JBJ & "'"
                                Dim adonejcbw3 As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
                                If adonejcbw3.Rows.Count <> 0 Then
                                    Dim N2jie As Integer = adonejcbw3.Rows(0)("节数")
                                    ' A candidate must belong to another teacher and have at most
                                    ' I_TQ weekly lessons. CHKEBOOT then checks the candidate on
                                    ' day ppx1 and the displaced lesson on day gg, while CHKEZ and
                                    ' CHTXK2 keep both cells clear of KECHBI1 and KECHBI2 blocks.
                                    If N2jie <= I_TQ And jsname1 <> N1J Then
                                        If CHKEBOOT(ppx1, N2jie, jkm, N1JBJ, N1J) And CHKEBOOT(gg, kjie, jkm, jbjkm, jsname1) Then
                                            If CHKEZ(KSPOI) And CHKEZ(strop1) Then
                                                If CHTXK2(KSPOI, jkm) And CHTXK2(strop1, jkm) Then
                                                    Dim lokalmovoo As Boolean = True
                                                    ' When the two cells are on different days, each
                                                    ' teacher must be below the Spinner4 daily limit on
                                                    ' the day they move to and free in the target cell.
                                                    ' On the same day, only the free-cell checks apply.
                                                    If gg <> ppx1 Then
                                                        If strop1 <> "" Then
                                                            If chjskecoun(N1J, ppx1) = Spinner4.Value Then
                                                                lokalmovoo = False
                                                            End If
                                                            If CHJSKMNULL(N1J, KSPOI) <> "" Then
                                                                lokalmovoo = False
                                                            End If
                                                        End If
                                                        If chjskecoun(jsname1, gg) = Spinner4.Value Then
                                                            lokalmovoo = False
                                                        End If
                                                        If CHJSKMNULL(jsname1, strop1) <> "" Then
                                                            lokalmovoo = False
                                                        End If
                                                    End If
                                                    If gg = ppx1 Then
                                                        If strop1 <> "" Then
                                                            If jsname1 <> N1J Then
                                                                If CHJSKMNULL(N1J, KSPOI) <> "" Then
                                                                    lokalmovoo = False
                                                                End If
                                                                If CHJSKMNULL(jsname1, strop1) <> "" Then
                                                                    lokalmovoo = False
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                    If lokalmovoo = True Then
                                                        MsgBox(KSPOI & "='" & N1JBJ & jkm & N1J)
                                                        MsgBox(strop1 & "='" & jbjkm & jkm & jsname1)
                                                        ' The swap is written in three updates. The
                                                        ' candidate teacher's row gains KSPOI and loses
                                                        ' strop1, JSNAME's row gains strop1 and loses KSPOI,
                                                        ' and class jkm's row exchanges the two cells. No
                                                        ' JCBW2 counts change, because each lesson only
                                                        ' moves.
                                                        my_sql = "UPDATE KECHBI3 SET " & KSPOI & "='" & N1JBJ & jkm & "'," & strop1 & "=''  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  姓名='" & N1J & "'"
                                                        INSERTTABLE(my_sql, SQLDATACONNSTRING)
                                                        my_sql = "UPDATE KECHBI3 SET " & strop1 & "='" & jbjkm & jkm & "'," & KSPOI & "=''  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  姓名='" & jsname1 & "'"
                                                        INSERTTABLE(my_sql, SQLDATACONNSTRING)
                                                        my_sql = "UPDATE KECHBI SET " & strop1 & "='" & jbjkm & jsname1 & "'," & KSPOI & "='" & N1JBJ & N1J & "'" & "  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  班别='" & jkm & "'"
                                                        INSERTTABLE(my_sql, SQLDATACONNSTRING)
                                                        IjJ1 = True
                                                        MY_pkfff5 = True
                                                        Exit For
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    Next
            End Select
        Catch ex As Exception
            ' Any exception is shown to the user and the method reports that no swap was made.
            MsgBox(ex.Message)
            Return False
        End Try
        Return MY_pkfff5
    End Function
    ''' <summary>
    ''' Third pass. For each assignment still short, once per missing lesson, it takes the class's
    ''' first free cell rp and tries to move another teacher's lesson from some cell strop1 of the
    ''' same class into rp, so this teacher can take strop1. If no such swap fits, it frees the
    ''' teacher at rp through MY_pkfff5 and places the lesson in rp directly. Each success adds one
    ''' to 已排节数 and removes one from 少排节数.
    ''' </summary>
    Public Sub MY_pkfff4()
        I_TQ = Convert.ToInt32(Spinner1.Value)
        J_TQ = Convert.ToInt32(Spinner2.Value)
        MAX_DATE = Convert.ToInt32(Spinner4.Value)
        MAX_KM = Convert.ToInt32(Spinner3.Value)
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)

        my_sql = "SELECT * FROM JCBW2  where 少排节数<>0 AND 学年度='" & xydstr & "' AND 学期='" & xqstr & "' ORDER BY 少排节数 DESC,姓名 DESC,班别 DESC "
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            Exit Sub
        End If
        For i = 0 To adonej.Rows.Count - 1
            ' Progress runs from 95 to 100 over the unfinished rows.
            ProgressBar1.Value = 95 + Int((i + 1) * (5 / adonej.Rows.Count))
            Me.Refresh()
            Dim jsname As String = Trim(adonej.Rows(i)("姓名"))
            Dim jbj As String = Trim(adonej.Rows(i)("班别"))
            Dim kmname As String = Trim(adonej.Rows(i)("科目"))
            ' Str followed by Trim turns the numeric columns into digit text, which assignment to
            ' Integer converts back to a number.
            Dim kjie As Integer = Trim(Str(adonej.Rows(i)("节数")))
            Dim pjie As Integer = Trim(Str(adonej.Rows(i)("已排节数")))
            Dim dwjie As Integer = Trim(Str(adonej.Rows(i)("少排节数")))
            Label7.Text = "正在系统自动调整补排" & jsname & "教师" & jbj & kmname & "课表"
            Me.Refresh()
            Try
                ' The shortfall read at the start sets the number of attempts, and a failed
                ' attempt still uses one of them.
                For k As Integer = 1 To dwjie
                    ' rp is "" when the class has no free cell, in which case that attempt is
                    ' skipped.
                    Dim rp As String = chNEJNULL(jbj)
                    If rp <> "" Then
                        Dim ppx1 As Integer = Mid(rp, 3, 1)
                        Dim ppy1 As Integer = Mid(rp, 4, 1)
                        Dim IjJ1 As Boolean = False
                        For i1 As Integer = 1 To I_TQ
                            If IjJ1 = True Then
                                Exit For
                            End If
                            For j1 As Integer = 1 To J_TQ
                                Dim strop1 As String = "星期" & Trim(Str(i1)) & Trim(Str(j1))
                                Dim gg As Integer = Mid(strop1, 3, 1)
                                Dim gg1 As Integer = Mid(strop1, 4, 1)
                                Dim N1 As String = LOCAXSKM(jbj, strop1)
                                If N1 <> "" Then
                                    Dim N1JBJ As String = Mid(N1, 1, 2)
                                    Dim N1J As String = Mid(N1, 3, N1.Length - 2)
                                    my_sql = "SELECT * FROM JCBW2  where  学年度='" & xydstr & "' AND 学期='" & xqstr & "'  AND 班别='" & jbj & "' AND 姓名='" & N1J & "' AND 科目='" & N1JBJ & "'"
                                    Dim adonejcbw2 As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
                                    If adonejcbw2.Rows.Count <> 0 Then
                                        Dim N2jie As Integer = adonejcbw2.Rows(0)("节数")
                                        ' The candidate lesson of teacher N1J moves to rp on day
                                        ' ppx1, while this assignment takes strop1 on day gg. Both
                                        ' must pass CHKEBOOT, and neither cell may be blocked in
                                        ' KECHBI1 or KECHBI2.
                                        If N2jie <= I_TQ And jsname <> N1J Then
                                            If CHKEBOOT(ppx1, N2jie, jbj, N1JBJ, N1J) And CHKEBOOT(gg, kjie, jbj, kmname, jsname) Then
                                                If CHKEZ(rp) And CHKEZ(strop1) Then
                                                    If CHTXK2(rp, jbj) And CHTXK2(strop1, jbj) Then
                                                        Dim lokalmovoo As Boolean = True
                                                        If gg <> ppx1 Then
                                                            If strop1 <> "" Then
                                                                If chjskecoun(N1J, ppx1) = Spinner4.Value Then
                                                                    lokalmovoo = False
                                                                End If
                                                                If CHJSKMNULL(N1J, rp) <> "" Then
                                                                    lokalmovoo = False
                                                                End If
                                                            End If
                                                            If chjskecoun(jsname, gg) = Spinner4.Value Then
                                                                lokalmovoo = False
                                                            End If
                                                            If CHJSKMNULL(jsname, strop1) <> "" Then
                                                                lokalmovoo = False
                                                            End If
                                                        End If
                                                        If gg = ppx1 Then
                                                            If strop1 <> "" Then
                                                                If jsname <> N1J Then
                                                                    If CHJSKMNULL(N1J, rp) <> "" Then
                                                                        lokalmovoo = False
                                                                    End If
                                                                    If CHJSKMNULL(jsname, strop1) <> "" Then
                                                                        lokalmovoo = False
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                        If lokalmovoo = True Then
                                                            ' N1J's row receives rp and clears strop1, this
                                                            ' teacher's row gets strop1, and then the class row
                                                            ' swaps the two cells. The JCBW2 counters are
                                                            ' re-read and moved by one so they match the tables.
                                                            my_sql = "UPDATE KECHBI3 SET " & rp & "='" & N1JBJ & jbj & "'," & strop1 & "=''  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  姓名='" & N1J & "'"
                                                            INSERTTABLE(my_sql, SQLDATACONNSTRING)
                                                            my_sql = "UPDATE KECHBI3 SET " & strop1 & "='" & kmname & jbj & "'" & "   where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  姓名='" & jsname & "'"
                                                            INSERTTABLE(my_sql, SQLDATACONNSTRING)
                                                            my_sql = "UPDATE KECHBI SET " & strop1 & "='" & kmname & jsname & "'," & rp & "='" & N1JBJ & N1J & "'" & "  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  班别='" & jbj & "'"
                                                            INSERTTABLE(my_sql, SQLDATACONNSTRING)
                                                            my_sql = "SELECT * FROM JCBW2  where 科目='" & kmname & "' AND  班别='" & jbj & "' AND 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  姓名='" & jsname & "'"
                                                            Dim adonejcbw2sx As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
                                                            If adonejcbw2sx.Rows.Count <> 0 Then
                                                                Dim wdw As Integer = adonejcbw2sx.Rows(0)("少排节数")
                                                                Dim ypj As Integer = adonejcbw2sx.Rows(0)("已排节数")
                                                                ypj = ypj + 1
                                                                wdw = wdw - 1
                                                                my_sql = "UPDATE JCBW2 SET 已排节数=" & ypj & ",少排节数=" & wdw & "  where 科目='" & kmname & "' AND  班别='" & jbj & "' AND 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  姓名='" & jsname & "'"
                                                                INSERTTABLE(my_sql, SQLDATACONNSTRING)
                                                            End If
                                                            IjJ1 = True
                                                            Exit For

                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        Next
                        ' Fallback when no cell could be swapped. It applies only to assignments
                        ' of at most I_TQ lessons whose subject is not yet on rp's day, and only
                        ' if MY_pkfff5 reports the teacher free at rp.
                        If IjJ1 = False Then
                            If kjie <= I_TQ And chBJKMcoun(jbj, ppx1, kmname) = 0 Then
                                If MY_pkfff5(rp, ppx1, ppy1, jbj, kmname, jsname) Then
                                    ' MY_pkfff5 has already found the teacher free at rp or moved
                                    ' the old lesson away, so both rows can take the new lesson
                                    ' directly.
                                    my_sql = "UPDATE KECHBI3 SET " & rp & "='" & kmname & jbj & "'" & "  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  姓名='" & jsname & "'"
                                    INSERTTABLE(my_sql, SQLDATACONNSTRING)
                                    my_sql = "UPDATE KECHBI SET " & rp & "='" & kmname & jsname & "'" & "   where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  班别='" & jbj & "'"
                                    INSERTTABLE(my_sql, SQLDATACONNSTRING)
                                    my_sql = "SELECT * FROM JCBW2  where 科目='" & kmname & "' AND  班别='" & jbj & "' AND 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  姓名='" & jsname & "'"
                                    Dim adonejcbw2sx As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
                                    If adonejcbw2sx.Rows.Count <> 0 Then
                                        Dim wdw As Integer = adonejcbw2sx.Rows(0)("少排节数")
                                        Dim ypj As Integer = adonejcbw2sx.Rows(0)("已排节数")
                                        ypj = ypj + 1
                                        wdw = wdw - 1
                                        my_sql = "UPDATE JCBW2 SET 已排节数=" & ypj & ",少排节数=" & wdw & "  where 科目='" & kmname & "' AND  班别='" & jbj & "' AND 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  姓名='" & jsname & "'"
                                        INSERTTABLE(my_sql, SQLDATACONNSTRING)
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Next
    End Sub
    ''' <summary>
    ''' First pass over the collected classes and teachers. Each class row in KECHBI is created or
    ''' blanked and each teacher row in KECHBI3 is created or cleared. Then every assignment of each
    ''' teacher is placed into cells free for both teacher and class. The pass ends by calling
    ''' MY_pkfff3 and MY_pkfff4, which depend on the counts it stores in JCBW2.
    ''' </summary>
    Public Sub MY_pkfff()
        Dim PBJ As String = ""
        Dim xydstr As String = Trim(XYDCOMM.Text)
        Dim xqstr As String = Trim(xqcass.Text)
        ProgressBar1.Value = 10
        Label7.Text = "开始排课"
        Me.Refresh()
        For k As Integer = 0 To BJNAME.Rows.Count - 1
            ' Class preparation fills the bar from 10 to 30; with 4 classes it reads 15, 20, 25
            ' and 30.
            ProgressBar1.Value = 10 + Int((k + 1) * (20 / BJNAME.Rows.Count))
            PBJ = BJNAME.Rows(k)("班别")
            my_sql = "SELECT * FROM KECHBI where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND 班别='" & PBJ & "'"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            If adonej.Rows.Count = 0 Then
                ' A new row carries only year, term and class, so its cells start null, which the
                ' lookups also treat as free.
                my_sql = "INSERT INTO KECHBI (学年度,学期,班别) " & " VALUES('" & xydstr & "','" & xqstr & "','" & PBJ & "')"
                INSERTTABLE(my_sql, SQLDATACONNSTRING)
            Else
                XSdatacear(PBJ)
            End If
            If Check1.Checked = True Then
                ' The class's special periods go into its own KECHBI row, where placing a lesson sees
                ' them; 星期_T (blank here) would apply one class's to every class.
                TZKM_GO_BIKM(PBJ)
            End If
        Next
        For k1 As Integer = 0 To JSNAME.Rows.Count - 1
            Dim jsdgss As String = Trim(JSNAME.Rows(k1)("姓名"))
            my_sql = "SELECT * FROM KECHBI3 where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND 姓名='" & jsdgss & "'"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            If adonej.Rows.Count = 0 Then
                my_sql = "INSERT INTO KECHBI3 (学年度,学期,姓名) " & " VALUES('" & xydstr & "','" & xqstr & "','" & jsdgss & "')"
                INSERTTABLE(my_sql, SQLDATACONNSTRING)
            Else
                ' With CheckBox3 ticked, JSdatacear clears only the teacher's lessons in the
                ' chosen grade. Lessons in other grades stay and keep blocking those cells.
                JSdatacear(jsdgss, Trim(NEJBOX.Text))
            End If
            ' With CheckBox3 ticked, the teacher's assignments are limited to the chosen grade,
            ' matching the rows reset in Button1_Click.
            my_sql = "SELECT * FROM JCBW2  where 学年度='" & xydstr & "' AND 学期='" & xqstr & "' AND  姓名='" & jsdgss & "'"
            If CheckBox3.Checked = True Then
                my_sql = my_sql & " AND 班别 LIKE '" & Trim(NEJBOX.Text) & "%'"
            End If
            Dim adonejcbw2 As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
            ' Teacher placement fills the bar from 30 to 90.
            ProgressBar1.Value = 30 + Int((k1 + 1) * (60 / JSNAME.Rows.Count))
            For i As Integer = 0 To adonejcbw2.Rows.Count - 1
                Dim JBJ As String = Trim(adonejcbw2.Rows(i)("班别"))
                Dim jkm As String = Trim(adonejcbw2.Rows(i)("科目"))
                Dim kjie As Integer = adonejcbw2.Rows(i)("节数")
                Dim ktype As Integer = adonejcbw2.Rows(i)("类型")
                Label7.Text = "正在排 " & jsdgss & " 教师 " & JBJ & jkm & " 课表"
                Me.Refresh()
                Dim fp1, ij, kfg, ik, nkmjie, ii, jj, kstart As Integer
                fp1 = 1
                ij = 1
                kfg = 1
                ik = 0
                nkmjie = 0
                ii = 1
                jj = 1
                kstart = 1
                ' Rows in the second half of a teacher's list whose 节数 is below I_TQ start on day
                ' 2. With 4 rows, rows 2 and 3 (zero-based) skip day 1 in this loop.
                If i >= Int(adonejcbw2.Rows.Count / 2) And kjie < I_TQ Then
                    kstart = 2
                End If
                ' The Do repeats the day loop until 节数 lessons are placed or ik reaches 5 days
                ' visited in total. At most one lesson goes on each visited day.
                Do
                    For ii = kstart To I_TQ
                        ' 类型 1 rows scan periods from ij, which advances after each day and wraps
                        ' from 4 back to 1, so their start period rotates over the first four. 类型
                        ' 0 rows always start at period 3.
                        Select Case ktype
                            Case 1
                                For jj = ij To J_TQ
                                    If (ii = 1 And chBJKMcoun(JBJ, ii, jkm) = 1) Or chjskecoun(jsdgss, ii) = MAX_DATE Or chBJKMcoun(JBJ, ii, jkm) = MAX_KM Then
                                        Exit For
                                    End If
                                    If CheckBox2.Checked = True Then
                                        If chNEJBJcoun(JBJ, ii, MAX_KM) And chBJKMcoun(JBJ, ii, jkm) = 1 Then
                                            Exit For
                                        End If
                                    End If
                                    If kjie <= I_TQ And chBJKMcoun(JBJ, ii, jkm) = 1 Then
                                        Exit For
                                    End If
                                    Dim ds1 As String = "星期" & Trim(Str(ii)) & Trim(Str(jj))
                                    If (LOCAJSKM(jsdgss, ds1) = "" And LOCAXSKM(JBJ, ds1) = "" And 星期_T(ii, jj) = "") Then
                                        If 星期_P(ii, jj) <> jkm Then
                                            UPDAJSKM(jsdgss, ds1, jkm & JBJ)
                                            UPDAXSKM(JBJ, ds1, jkm & jsdgss)
                                            nkmjie = nkmjie + 1
                                            kfg = ii
                                            ' The first successful period fixes the starting point
                                            ' of the rotation; each later day starts one period
                                            ' later than the day before.
                                            If fp1 = 1 Then
                                                ij = jj
                                            End If
                                            fp1 = 0
                                            Exit For
                                        End If
                                    End If
                                Next
                                ij = ij + 1
                                If ij > 4 Then
                                    ij = 1
                                End If
                                ' Setting ii here changes which day the For visits next, because
                                ' Next adds one. With 2 lessons and the first on day 1, ii becomes
                                ' 3, so day 4 is tried next. With 3 lessons, each lesson skips one
                                ' day, giving days 1, 3 and 5. Past I_TQ, ii restarts at kstart,
                                ' so day kstart + 1 is tried.
                                If kjie = 2 Then
                                    ii = kfg + 2
                                    If ii > I_TQ Then
                                        ii = kstart
                                    End If
                                End If
                                If kjie = 3 Then
                                    ii = kfg + 1
                                    If ii > I_TQ Then
                                        ii = kstart
                                    End If
                                End If
                            Case 0
                                ' Resetting ij each day makes every 类型 0 scan begin at period 3.
                                ij = 3
                                For jj = ij To J_TQ
                                    If (ii = 1 And chBJKMcoun(JBJ, ii, jkm) = 1) Or chjskecoun(jsdgss, ii) = MAX_DATE Or chBJKMcoun(JBJ, ii, jkm) = MAX_KM Then
                                        Exit For
                                    End If
                                    If CheckBox2.Checked = True Then
                                        If chNEJBJcoun(JBJ, ii, MAX_KM) And chBJKMcoun(JBJ, ii, jkm) = 1 Then
                                            Exit For
                                        End If
                                    End If
                                    If kjie <= I_TQ And chBJKMcoun(JBJ, ii, jkm) = 1 Then
                                        Exit For
                                    End If
                                    Dim ds1 As String = "星期" & Trim(Str(ii)) & Trim(Str(jj))
                                    If (LOCAJSKM(jsdgss, ds1) = "" And LOCAXSKM(JBJ, ds1) = "" And 星期_T(ii, jj) = "") Then
                                        If 星期_P(ii, jj) <> jkm Then
                                            UPDAJSKM(jsdgss, ds1, jkm & JBJ)
                                            UPDAXSKM(JBJ, ds1, jkm & jsdgss)
                                            nkmjie = nkmjie + 1
                                            kfg = ii
                                            If fp1 = 1 Then
                                                ij = jj
                                            End If
                                            fp1 = 0
                                            Exit For
                                        End If
                                    End If
                                Next
                                ij = ij + 1
                                If ij > J_TQ Then
                                    ij = 3
                                End If
                                If kjie = 2 Then
                                    ii = kfg + 2
                                    If ii > I_TQ Then
                                        ii = kstart
                                    End If
                                End If
                                If kjie = 3 Then
                                    ii = kfg + 1
                                    If ii > I_TQ Then
                                        ii = kstart
                                    End If
                                End If
                        End Select
                        If nkmjie = kjie Then
                            Exit For
                        End If
                        ik = ik + 1
                        If ik = 5 Then
                            Exit For
                        End If
                    Next
                    If nkmjie = kjie Then
                        Exit Do
                    End If
                    If ik = 5 Then
                        Exit Do
                    End If
                Loop
                ' Fallback scan for lessons the spread pattern left unplaced: days from 1 and
                ' periods from 1, one lesson per day, with the same checks. Because ik restarts at
                ' 1, at most four days are visited before the loop ends.
                If nkmjie < kjie Then
                    ik = 1
                    Do
                        For ii = 1 To I_TQ
                            For ij = 1 To J_TQ
                                If (ii = 1 And chBJKMcoun(JBJ, ii, jkm) = 1) Or chjskecoun(jsdgss, ii) = MAX_DATE Or chBJKMcoun(JBJ, ii, jkm) = MAX_KM Then
                                    Exit For
                                End If
                                If CheckBox2.Checked = True Then
                                    If chNEJBJcoun(JBJ, ii, MAX_KM) And chBJKMcoun(JBJ, ii, jkm) = 1 Then
                                        Exit For
                                    End If
                                End If
                                If kjie <= I_TQ And chBJKMcoun(JBJ, ii, jkm) = 1 Then
                                    Exit For
                                End If
                                Dim ds1 As String = "星期" & Trim(Str(ii)) & Trim(Str(ij))
                                If (LOCAJSKM(jsdgss, ds1) = "" And LOCAXSKM(JBJ, ds1) = "" And 星期_T(ii, ij) = "") Then
                                    If 星期_P(ii, ij) <> jkm Then
                                        UPDAJSKM(jsdgss, ds1, jkm & JBJ)
                                        UPDAXSKM(JBJ, ds1, jkm & jsdgss)
                                        nkmjie = nkmjie + 1
                                        Exit For
                                    End If
                                End If
                            Next
                            If nkmjie = kjie Then
                                Exit For
                            End If
                            ik = ik + 1
                            If ik = 5 Then
                                Exit For
                            End If
                        Next
                        If nkmjie = kjie Then
                            Exit Do
                        End If
                        If ik = 5 Then
                            Exit Do
                        End If
                    Loop
                End If
                ' The totals go to JCBW2 even when the assignment is short. MY_pkfff3 and
                ' MY_pkfff4 select exactly the rows whose 少排节数 is not 0.
                upjcbw2(nkmjie, kjie - nkmjie, JBJ, jsdgss, jkm)
            Next
        Next
        ProgressBar1.Value = 90
        MY_pkfff3()
        MY_pkfff4()
        ProgressBar1.Value = 100
        Label7.Text = ""
        MsgBox("排课完成")
    End Sub
    ''' <summary>
    ''' Removing the columns lets the next Load add 姓名 and 班别 again; adding a column name already
    ''' present to a DataTable throws.
    ''' </summary>
    Private Sub MY_PAKE_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        JSNAME.Columns.Clear()
        BJNAME.Columns.Clear()
    End Sub
    Private Sub MY_PAKE_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The grade list comes from every row of NEJ; if there are none, the form stops loading
        ' here.
        my_sql = "SELECT * FROM NEJ "
        NEJBOX.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            For i = 0 To adonej.Rows.Count - 1
                NEJBOX.Items.Add(Trim(adonej.Rows(i)("年级")))
            Next
        End If
        If IsDBNull((adonej.Rows(0)("年级"))) = False Then
            NEJBOX.Text = Trim(adonej.Rows(0)("年级"))
        End If
        Dim DT1 As System.DateTime
        Dim Y1, M1 As Integer
        DT1 = System.DateTime.Now
        Y1 = DT1.Year
        M1 = DT1.Month
        XYDCOMM.Items.Clear()
        ' School years are listed from the loop's first year up to now. In months 1–7 the current
        ' year ends a school year, so items read (j−1)-j; otherwise they read j-(j+1). The last
        ' item, which is selected below, is the current school year: in month 9 of year Y it is
        ' Y-(Y+1).
        If M1 >= 1 And M1 <= 7 Then
            For j = 2020 To Y1
                XYDCOMM.Items.Add(Trim(Str(j - 1)) & "-" & Trim(Str(j)))
            Next
        Else
            For j = 2020 To Y1
                XYDCOMM.Items.Add(Trim(Str(j)) & "-" & Trim(Str(j + 1)))
            Next
        End If
        XYDCOMM.SelectedIndex = XYDCOMM.Items.Count - 1
        JSNAME.Columns.Add("姓名")
        BJNAME.Columns.Add("班别")
    End Sub
    ''' <summary>
    ''' Copies the class's KECHBI2 special periods into its KECHBI row with a single UPDATE, column
    ''' by column. Null cells are left out, so the matching KECHBI cells keep their current value.
    ''' With no KECHBI2 row, or only nulls, no update is sent.
    ''' </summary>
    Public Sub TZKM_GO_BIKM(ByVal IPBJ As String)
        Dim xydstr1 As String = Trim(XYDCOMM.Text)
        Dim xqstr1 As String = Trim(xqcass.Text)
        my_sql = "SELECT * FROM KECHBI2 where 学年度='" & xydstr1 & "' AND 学期='" & xqstr1 & "' AND 班别='" & IPBJ & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim of1 As String = "UPDATE KECHBI SET "
        Dim o1 As String = ""
        If adonej.Rows.Count = 0 Then
            Exit Sub
        End If
        For i As Integer = 0 To adonej.Rows.Count - 1
            For i1 = 1 To 6
                For j1 = 1 To 9
                    Dim str1 = "星期" & i1 & j1
                    If IsDBNull(adonej.Rows(i)(str1)) = False Then
                        Dim str2 As String = Trim(adonej.Rows(i)(str1))
                        o1 = o1 & str1 & "='" & str2 & "',"
                    End If
                Next
            Next
        Next
        If o1 = "" Then
            Exit Sub
        End If
        Dim k1 As Integer = o1.Length
        If Mid(o1, k1, 1) = "," Then
            o1 = Mid(o1, 1, k1 - 1)
        End If
        my_sql = of1 & o1 & " where  学年度='" & xydstr1 & "' AND 学期='" & xqstr1 & "' AND 班别='" & IPBJ & "'"
        INSERTTABLE(my_sql, SQLDATACONNSTRING)
    End Sub

    ''' <summary>
    ''' Blanks every non-null cell of the class's KECHBI row with a single UPDATE. Null cells
    ''' already count as free for the lookups, so they are left alone.
    ''' </summary>
    Public Sub XSdatacear(ByVal IPBJ As String) '排的时候先清空原有课程的安排表
        Dim xydstr1 As String = Trim(XYDCOMM.Text)
        Dim xqstr1 As String = Trim(xqcass.Text)
        my_sql = "SELECT * FROM KECHBI where 学年度='" & xydstr1 & "' AND 学期='" & xqstr1 & "' AND 班别='" & IPBJ & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim of1 As String = "UPDATE KECHBI SET "
        Dim o1 As String = ""
        If adonej.Rows.Count = 0 Then
            Exit Sub
        End If
        For i As Integer = 0 To adonej.Rows.Count - 1
            For i1 = 1 To 6
                For j1 = 1 To 9
                    Dim str1 = "星期" & i1 & j1
                    If IsDBNull(adonej.Rows(i)(str1)) = False Then
                        o1 = o1 & str1 & "='',"
                    End If
                Next
            Next
        Next
        If o1 <> "" Then
            Dim k1 As Integer = o1.Length
            If Mid(o1, k1, 1) = "," Then
                o1 = Mid(o1, 1, k1 - 1)
            End If
            my_sql = of1 & o1 & " where  学年度='" & xydstr1 & "' AND 学期='" & xqstr1 & "' AND 班别='" & IPBJ & "'"
            INSERTTABLE(my_sql, SQLDATACONNSTRING)
        End If
    End Sub
    ''' <summary>
    ''' Clears the teacher's KECHBI3 cells before scheduling. Without CheckBox3 every filled cell is
    ''' blanked. With it, only cells whose class part (the text after the two-character subject)
    ''' starts with IPBJ, the grade from NEJBOX, are blanked. Row 0 is read directly, so a row must
    ''' exist; MY_pkfff calls this only after finding one.
    ''' </summary>
    Public Sub JSdatacear(ByVal JSNAME As String, ByVal IPBJ As String) '排的时候先清空原有课程的安排表
        Dim xydstr1 As String = Trim(XYDCOMM.Text)
        Dim xqstr1 As String = Trim(xqcass.Text)
        my_sql = "SELECT * FROM KECHBI3 where 学年度='" & xydstr1 & "' AND 学期='" & xqstr1 & "' AND 姓名='" & JSNAME & "'"
        Dim adonej As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim of1 As String = "UPDATE KECHBI3 SET "
        Dim o1 As String = ""
        Dim rp As Integer = 0
        For i1 = 1 To 6
            For j1 = 1 To 9
                Dim str1 = "星期" & i1 & j1
                If IsDBNull(adonej.Rows(rp)(str1)) = False Then
                    Dim str2 As String = Trim(adonej.Rows(rp)(str1))
                    If str2 <> "" Then
                        If CheckBox3.Checked = True Then
                            Dim slen As Integer = str2.Length
                            ' For a cell holding subject "AB" and class "G1C2", tempjbj is "G1C2",
                            ' and the cell is cleared when IPBJ is "G1".
                            Dim tempjbj As String = Trim(Mid(str2, 3, slen - 2))
                            If Mid(tempjbj, 1, 2) = IPBJ Then
                                o1 = o1 & str1 & "='',"
                            End If
                        Else
                            o1 = o1 & str1 & "='',"
                        End If
                    End If
                End If
            Next
        Next
        If o1 <> "" Then
            Dim k1 As Integer = o1.Length
            If Mid(o1, k1, 1) = "," Then
                o1 = Mid(o1, 1, k1 - 1)
            End If
            my_sql = of1 & o1 & " where  学年度='" & xydstr1 & "' AND 学期='" & xqstr1 & "' AND 姓名='" & JSNAME & "'"
            INSERTTABLE(my_sql, SQLDATACONNSTRING)
        End If
    End Sub

    ''' <summary>
    ''' Lists JCBW2 assignments in the grid. With CheckBox1 ticked it shows those fully placed (少排节数
    ''' = 0), otherwise those still short, limited to the NEJBOX grade when CheckBox3 is ticked.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim xydstr1 As String = Trim(XYDCOMM.Text)
        Dim xqstr1 As String = Trim(xqcass.Text)
        Dim gg As String = ""
        If CheckBox3.Checked = True Then
            ' gg begins with its own condition so that it can follow the fixed 少排节数 test after
            ' AND, and its ORDER BY stays at the end of the query.
            gg = " 班别 LIKE '" & Trim(NEJBOX.Text) & "%'  AND  学年度='" & xydstr1 & "' AND 学期='" & xqstr1 & "'  ORDER BY 姓名 DESC,班别 DESC "
        Else
            gg = " 学年度='" & xydstr1 & "' AND 学期='" & xqstr1 & "'  ORDER BY 姓名 DESC,班别 DESC "
        End If
        If CheckBox1.Checked = True Then
            my_sql = "SELECT  姓名,班别,科目,节数,已排节数,少排节数 FROM JCBW2   where 少排节数=0   AND " & gg
        Else
            my_sql = "SELECT  姓名,班别,科目,节数,已排节数,少排节数 FROM JCBW2   where 少排节数<>0  AND " & gg
        End If
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        DataGridView1.DataSource = adonej
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        TEZHKM.ShowDialog()
    End Sub
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        MY_KEZU.ShowDialog()
    End Sub
End Class

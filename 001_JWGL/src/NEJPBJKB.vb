Imports System.Data.SqlServerCe
Public Class NEJPBJKB
    Private Sub NEJPBJKB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Button1.Enabled = True
        ' Cleared first so a reload does not duplicate rows. Each of the nine rows holds a period
        ' label and seven blank day cells.
        Me.DataGridView1.Rows.Clear()
        For j1 As Integer = 1 To 9
            Me.DataGridView1.Rows.Add("第" & j1 & "节", "", "", "", "", "", "", "")
        Next
        '----------------年级--------------
        my_sql = "SELECT * FROM NEJ "
        Me.NEJBOX.Items.Clear()
        ' The grade list comes from NEJ, and the first grade is preselected. Only row 0 is checked
        ' for NULL before that.
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")
            Call tybt()
            Exit Sub
        End If
        For i As Integer = 0 To adonej.Rows.Count - 1
            Me.NEJBOX.Items.Add(Trim(adonej.Rows(i)("年级")))
        Next
        If IsDBNull(adonej.Rows(0)("年级")) = False Then
            Me.NEJBOX.Text = Trim(adonej.Rows(0)("年级"))
        End If
        '----------------班级--------------
        my_sql = "SELECT * FROM PBJ "
        Me.OBJPB.Items.Clear()
        ' Only row 0 of PBJ is used: its 班数 gives the class items "(1)" to "(n)". Example: 班数 3
        ' gives (1), (2), (3).
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入班级数据")
            Call tybt()
            Exit Sub
        End If
        Dim bsum As Integer = adonej.Rows(0)("班数")
        For j1 As Integer = 1 To bsum
            OBJPB.Items.Add("(" & j1 & ")")
        Next j1
        OBJPB.SelectedIndex = 0
        '----------------学年度--------------
        Dim thisY As Date = Now()
        Dim YY As Integer = thisY.Year
        Dim Mon As Integer = thisY.Month
        Me.XYDCOMM.Items.Clear()
        Dim j2 As Integer = 0
        ' January to July belongs to the school year that began the year before. The last item,
        ' the current year, is selected before LOADDATA reads it.
        If Mon >= 1 And Mon <= 7 Then
            For j2 = 2020 To YY
                Me.XYDCOMM.Items.Add(Trim(Str(j2 - 1)) & "-" & Trim(Str(j2)))
            Next j2
        Else
            For j2 = 2020 To YY
                Me.XYDCOMM.Items.Add(Trim(Str(j2)) & "-" & Trim(Str(j2 + 1)))
            Next j2
        End If
        Me.XYDCOMM.SelectedIndex = Me.XYDCOMM.Items.Count - 1
        Call LOADDATA()
    End Sub
    Sub tybt()
        Me.Button1.Enabled = False
        Me.Button2.Enabled = False
        Me.Button3.Enabled = False
    End Sub
    '本班本学期的课表(KECHBI)按学年度、学期、班别查询
    Function KBCOMMAND() As SqlCeCommand
        ' The class key is the grade text followed directly by the class item, with no separator.
        Return KBKEYS("学年度", Trim(XYDCOMM.Text), "学期", Trim(xqcass.Text), "班别", Trim(NEJBOX.Text) & Trim(OBJPB.Text))
    End Function
    Sub LOADDATA()
        ' The table from KBGRIDLOAD may be Nothing. Swapping and printing are enabled only when
        ' this class has a timetable row for the chosen term.
        Dim adokb As DataTable = KBGRIDLOAD(Me.DataGridView1, "KECHBI", "学年度,学期,班别", KBCOMMAND())
        Me.Button2.Enabled = adokb IsNot Nothing AndAlso adokb.Rows.Count <> 0 '调课
        Me.Button3.Enabled = adokb IsNot Nothing AndAlso adokb.Rows.Count <> 0 '打印
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call LOADDATA()
    End Sub
    '调课：选定的两节互换，其中一节是空的就是把课调过去。
    '与系统排课调整时一样，特种课程(KECHBI2)、科组活动(KECHBI1)的节次不动，教师在另一节已在别班上课的不调。
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Me.DataGridView1.SelectedCells.Count <> 2 Then
            MsgBox("请选定要互换的两节（按住Ctrl点选）")
            Exit Sub
        End If
        Dim c1 As DataGridViewCell = Me.DataGridView1.SelectedCells(0)
        Dim c2 As DataGridViewCell = Me.DataGridView1.SelectedCells(1)
        ' Column 0 holds the period labels, not lessons.
        If c1.ColumnIndex = 0 Or c2.ColumnIndex = 0 Then
            MsgBox("请选定要互换的两节（按住Ctrl点选）")
            Exit Sub
        End If
        ' A slot key is "星期" followed by the column (the day) and the period number. Example:
        ' column 3, row index 4 gives "星期35".
        Dim S As String = "星期" & c1.ColumnIndex & (c1.RowIndex + 1)
        Dim D As String = "星期" & c2.ColumnIndex & (c2.RowIndex + 1)
        Dim PBJ As String = Trim(NEJBOX.Text) & Trim(OBJPB.Text)
        ' The helper form's year and term boxes are set first, so its lookups and updates act on
        ' the same term. Using disposes the form afterwards.
        Using PK As New MY_PAKE
            PK.XYDCOMM.Text = Trim(XYDCOMM.Text)
            PK.xqcass.Text = Trim(xqcass.Text)
            ' K1 and K2 are the current class entries. Mid(K, 3) is the text from the third
            ' character on, used as the teacher. The first two characters are kept for the
            ' teacher's own timetable entry.
            Dim K1 As String = PK.LOCAXSKM(PBJ, S)
            Dim K2 As String = PK.LOCAXSKM(PBJ, D)
            ' All four checks must return True. And evaluates every one of them.
            If Not (PK.CHKEZ(S) And PK.CHKEZ(D) And PK.CHTXK2(S, PBJ) And PK.CHTXK2(D, PBJ)) Then
                MsgBox("特种课程或科组活动的节次不能调课")
                Exit Sub
            End If
            Dim T1 As String = Mid(K1, 3)
            Dim T2 As String = Mid(K2, 3)
            ' When both slots have the same teacher, no clash is possible and the checks are
            ' skipped. Otherwise, a non-empty result from CHJSKMNULL means that teacher is already
            ' busy in the target slot.
            If T1 <> T2 Then
                If K1 <> "" And PK.CHJSKMNULL(T1, D) <> "" Then
                    MsgBox(T1 & "教师" & D & "已有课：" & PK.CHJSKMNULL(T1, D))
                    Exit Sub
                End If
                If K2 <> "" And PK.CHJSKMNULL(T2, S) <> "" Then
                    MsgBox(T2 & "教师" & S & "已有课：" & PK.CHJSKMNULL(T2, S))
                    Exit Sub
                End If
            End If
            ' Both old teacher slots are cleared before either new one is written. If the writes
            ' came first and T1 equaled T2, a later clear would erase an entry just written.
            If K1 <> "" Then PK.UPDAJSKM(T1, S, "")
            If K2 <> "" Then PK.UPDAJSKM(T2, D, "")
            If K1 <> "" Then PK.UPDAJSKM(T1, D, Mid(K1, 1, 2) & PBJ)
            If K2 <> "" Then PK.UPDAJSKM(T2, S, Mid(K2, 1, 2) & PBJ)
            ' The class slots are swapped last. An empty K1 or K2 turns the swap into a move that
            ' leaves the other slot empty.
            PK.UPDAXSKM(PBJ, S, K2)
            PK.UPDAXSKM(PBJ, D, K1)
        End Using
        Call LOADDATA()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' xydstr, xqstr, PRINTDATATAB and MY_PRINT_ROPOTR_NAME are shared values read once
        ' MY_REPORT opens. The table is cleared after the dialog closes.
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        PRINTDATATAB = KBREAD("KECHBI", "学年度,学期,班别", KBCOMMAND())
        If PRINTDATATAB Is Nothing OrElse PRINTDATATAB.Rows.Count = 0 Then
            MsgBox("请选择课程表")
            Exit Sub
        End If
        MY_PRINT_ROPOTR_NAME = "班级课程报表"
        MY_REPORT.ShowDialog()
        PRINTDATATAB = Nothing
    End Sub
End Class

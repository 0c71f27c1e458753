' Shows one teacher's timetable for a chosen school year and term, and hands it to the shared
' report form for printing. Load fills the nine-period grid, lists the teachers and school years,
' then calls LOADDATA. Both the grid query and the print query take their key from KBCOMMAND, so
' the grid and the print read the same rows. Printing passes its data through shared variables,
' and PRINTDATATAB is cleared once the report dialog closes.
Imports System.Data.SqlServerCe
Public Class JSTYPEJKB
    Private Sub JSTYPEJKB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Button1.Enabled = True
        Me.DataGridView1.Rows.Clear()
        For j1 As Integer = 1 To 9
            Me.DataGridView1.Rows.Add("第" & j1 & "节", "", "", "", "", "", "", "")
        Next
        '----------------教师--------------
        my_sql = "SELECT 姓名 FROM JSDATA "
        Me.JSNAME.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' With no teachers, the query and print buttons are disabled, and neither the years nor a
        ' timetable are loaded.
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入教师名单")
            Call tybt()
            Exit Sub
        End If
        For i As Integer = 0 To adonej.Rows.Count - 1
            Me.JSNAME.Items.Add(Trim(adonej.Rows(i)("姓名")))
        Next
        If IsDBNull(adonej.Rows(0)("姓名")) = False Then
            Me.JSNAME.Text = Trim(adonej.Rows(0)("姓名"))
        End If
        '----------------学年度--------------
        Dim thisY As Date = Now()
        Dim YY As Integer = thisY.Year
        Dim Mon As Integer = thisY.Month
        Me.XYDCOMM.Items.Clear()
        Dim j2 As Integer = 0
        ' January to July belongs to the year that began the previous autumn. In 2025 the list
        ' runs 2019-2020 to 2024-2025; from August it runs 2020-2021 to 2025-2026.
        If Mon >= 1 And Mon <= 7 Then
            For j2 = 2020 To YY
                Me.XYDCOMM.Items.Add(Trim(Str(j2 - 1)) & "-" & Trim(Str(j2)))
            Next j2
        Else
            For j2 = 2020 To YY
                Me.XYDCOMM.Items.Add(Trim(Str(j2)) & "-" & Trim(Str(j2 + 1)))
            Next j2
        End If
        ' The newest year is preselected, so the LOADDATA call that follows queries it.
        Me.XYDCOMM.SelectedIndex = Me.XYDCOMM.Items.Count - 1
        Call LOADDATA()
    End Sub
    Sub tybt()
        Me.Button1.Enabled = False
        Me.Button2.Enabled = False
    End Sub
    '教师本学期的课表(KECHBI3)按学年度、学期、姓名查询
    Function KBCOMMAND() As SqlCeCommand
        Return KBKEYS("学年度", Trim(XYDCOMM.Text), "学期", Trim(xqcass.Text), "姓名", Trim(JSNAME.Text))
    End Function
    Sub LOADDATA()
        Dim adokb As DataTable = KBGRIDLOAD(Me.DataGridView1, "KECHBI3", "学年度,学期,姓名", KBCOMMAND())
        ' Printing is enabled only when the query returned rows.
        Me.Button2.Enabled = adokb IsNot Nothing AndAlso adokb.Rows.Count <> 0 '打印
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call LOADDATA()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        PRINTDATATAB = KBREAD("KECHBI3", "学年度,学期,姓名", KBCOMMAND())
        If PRINTDATATAB Is Nothing OrElse PRINTDATATAB.Rows.Count = 0 Then
            MsgBox("请选择课程表")
            Exit Sub
        End If
        MY_PRINT_ROPOTR_NAME = "教师课程报表"
        MY_REPORT.ShowDialog()
        PRINTDATATAB = Nothing
    End Sub
End Class

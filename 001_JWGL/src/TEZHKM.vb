Imports System.Data.SqlServerCe
Public Class TEZHKM
    ''' <summary>
    ''' Buttons are re-enabled first, and each of the three lookups below disables them through tybt
    ''' and exits when its table is empty, so Load and Save stay usable only when all three tables
    ''' have rows.
    ''' </summary>
    Private Sub TEZHKM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Button1.Enabled = True
        Me.Button2.Enabled = True
        Me.DataGridView1.Rows.Clear()
        my_sql = "SELECT * FROM TEZHKMTAB "
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入特种课名称")
            Call tybt()
            Exit Sub
        End If
        Dim i, i1, j1 As Integer
        ' Grid columns 1 to 6 must be combo box columns; each gets a blank entry first so a period
        ' can be left empty, then every special-course name.
        For i1 = 1 To 6
            Dim dcol As DataGridViewComboBoxColumn = Me.DataGridView1.Columns(i1)
            dcol.Items.Clear()
            dcol.Items.Add("")
            For i = 0 To adonej.Rows.Count - 1
                dcol.Items.Add(Trim(adonej.Rows(i)("特种课")))
            Next
        Next
        ' Nine period rows are added, labelled 第1节 to 第9节, each with six empty cells.
        For j1 = 1 To 9
            Me.DataGridView1.Rows.Add("第" & j1 & "节", "", "", "", "", "", "")
        Next
        '----------------年级--------------
        my_sql = "SELECT * FROM NEJ "
        Me.NEJBOX.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")
            Call tybt()
            Exit Sub
        End If
        For i = 0 To adonej.Rows.Count - 1
            Me.NEJBOX.Items.Add(Trim(adonej.Rows(i)("年级")))
        Next
        If IsDBNull(adonej.Rows(0)("年级")) = False Then
            Me.NEJBOX.Text = Trim(adonej.Rows(0)("年级"))
        End If
        '----------------班级--------------
        my_sql = "SELECT * FROM PBJ "
        Me.OBJPB.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入班级数据")
            Call tybt()
            Exit Sub
        End If
        ' Class labels run from "(1)" to the 班数 value of the first PBJ row; selecting index 0
        ' needs that value to be at least 1.
        Dim bsum As Integer = adonej.Rows(0)("班数")
        For j1 = 1 To bsum
            OBJPB.Items.Add("(" & j1 & ")")
        Next j1
        OBJPB.SelectedIndex = 0
        '----------------学年度--------------
        Dim thisY As Date = Now()
        Dim YY As Integer = thisY.Year
        Dim Mon As Integer = thisY.Month
        Me.XYDCOMM.Items.Clear()
        Dim j2 As Integer = 0
        ' January to July counts as the second half of a school year, so in March 2024 the items
        ' run "2019-2020" to "2023-2024", and in September 2024 "2020-2021" to "2024-2025".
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
        ' Loading comes last because KBCOMMAND reads the boxes filled above.
        Call LOADDATA()
    End Sub
    Sub tybt()
        Me.Button1.Enabled = False
        Me.Button2.Enabled = False
    End Sub
    '本班本学期的特种课程安排表(KECHBI2)的查询和保存都按学年度、学期、班别
    Function KBCOMMAND() As SqlCeCommand
        ' The class key joins the grade text and the class label, so "G" and "(2)" give "G(2)".
        Return KBKEYS("学年度", Trim(XYDCOMM.Text), "学期", Trim(xqcass.Text), "班别", Trim(NEJBOX.Text) & Trim(OBJPB.Text))
    End Function
    Sub LOADDATA()
        KBGRIDLOAD(Me.DataGridView1, "KECHBI2", "学年度,学期,班别", KBCOMMAND())
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call LOADDATA()
    End Sub
    '保存：本班已有安排就更新，没有就新增；空白的节次存为''
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The success message appears only when KBGRIDSAVE returns True.
        If KBGRIDSAVE(Me.DataGridView1, "KECHBI2", "学年度,学期,班别", KBCOMMAND()) Then
            MsgBox(Trim(NEJBOX.Text) & Trim(OBJPB.Text) & "特种课程安排保存成功", , "成功")
        End If
    End Sub
End Class

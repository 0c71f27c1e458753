Imports System.Data.SqlServerCe
Public Class MY_KEZU
    Private Sub MY_KEZU_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Button1.Enabled = True
        Me.Button2.Enabled = True
        ' Existing rows are cleared so that reloading the form does not stack a second set of nine
        ' period rows under the first.
        Me.DataGridView1.Rows.Clear()
        my_sql = "SELECT 科目 FROM KM "
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' With no subjects, the buttons are disabled and loading stops here. The year list stays
        ' empty and LOADDATA is not called.
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入科目")
            Call tybt()
            Exit Sub
        End If
        Dim i, i1, j1 As Integer
        For i1 = 1 To 6
            ' Columns 1 to 6 must be combo-box columns, or this cast fails. Each gets a blank
            ' first item, so a period can be set empty, and then every subject.
            Dim dcol As DataGridViewComboBoxColumn = Me.DataGridView1.Columns(i1)
            dcol.Items.Clear()
            dcol.Items.Add("")
            For i = 0 To adonej.Rows.Count - 1
                dcol.Items.Add(Trim(adonej.Rows(i)("科目")))
            Next
        Next
        For j1 = 1 To 9
            Me.DataGridView1.Rows.Add("第" & j1 & "节", "", "", "", "", "", "")
        Next
        '----------------学年度--------------
        Dim thisY As Date = Now()
        Dim YY As Integer = thisY.Year
        Dim Mon As Integer = thisY.Month
        Me.XYDCOMM.Items.Clear()
        Dim j2 As Integer = 0
        ' January to July counts as the second half of a school year. Example: in March 2024 the
        ' items run from 2019-2020 to 2023-2024. In September 2024 they run from 2020-2021 to
        ' 2024-2025.
        If Mon >= 1 And Mon <= 7 Then
            For j2 = 2020 To YY
                Me.XYDCOMM.Items.Add(Trim(Str(j2 - 1)) & "-" & Trim(Str(j2)))
            Next j2
        Else
            For j2 = 2020 To YY
                Me.XYDCOMM.Items.Add(Trim(Str(j2)) & "-" & Trim(Str(j2 + 1)))
            Next j2
        End If
        ' The last item is the current school year. It is selected before LOADDATA because
        ' KBCOMMAND reads XYDCOMM.Text.
        Me.XYDCOMM.SelectedIndex = Me.XYDCOMM.Items.Count - 1
        Call LOADDATA()
    End Sub
    Sub tybt()
        Me.Button1.Enabled = False
        Me.Button2.Enabled = False
    End Sub
    '全校本学期一张科组活动安排表(KECHBI1)，查询和保存都按学年度、学期
    Function KBCOMMAND() As SqlCeCommand
        Return KBKEYS("学年度", Trim(XYDCOMM.Text), "学期", Trim(xqcass.Text))
    End Function
    Sub LOADDATA()
        KBGRIDLOAD(Me.DataGridView1, "KECHBI1", "学年度,学期", KBCOMMAND())
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call LOADDATA()
    End Sub
    '保存：本学期已有安排就更新，没有就新增；空白的节次存为''
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The confirmation appears only when KBGRIDSAVE returns True.
        If KBGRIDSAVE(Me.DataGridView1, "KECHBI1", "学年度,学期", KBCOMMAND()) Then
            MsgBox(Trim(XYDCOMM.Text) & Trim(xqcass.Text) & "科组活动安排保存成功", , "成功")
        End If
    End Sub
End Class

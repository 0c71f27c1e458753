''' <summary>
''' Moves the students of one grade to another and marks a grade's students as graduated, working on
''' the XSXJ table through the shared READTABLE and INSERTTABLE helpers. On load, grade names from
''' NEJ fill two combo boxes, and the current year becomes the default graduation year. Button1
''' rewrites each matching row's 班别 prefix from the first box's grade to the second's. Button2 sets
''' 类别 to 1 and records the year. Both reuse the shared my_sql string and the adonej table, so each
''' query's result must be consumed before the next query replaces it.
''' </summary>
Public Class sxby

    Private Sub sxby_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        my_sql = "SELECT * FROM NEJ "
        NEJBOX.Items.Clear()
        NEJBOX2.Items.Clear()

        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' An empty NEJ table returns here, so the later read of Rows(0) always has a row.
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")

            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            Dim rowcou As Integer = adonej.Rows.Count - 1
            For i As Integer = 0 To rowcou
                NEJBOX.Items.Add(Trim(adonej.Rows(i)("年级")))
                NEJBOX2.Items.Add(Trim(adonej.Rows(i)("年级")))

            Next

        End If
        '下拉列表第一列设置为默认各选项
        If Not IsDBNull(adonej.Rows(0)("年级")) Then
            NEJBOX.Text = Trim(adonej.Rows(0)("年级"))
            NEJBOX2.Text = Trim(adonej.Rows(0)("年级"))

        End If
        Dim seldate As Date = Date.Now
        Dim yearToday As Integer = seldate.Year()
        ' Default graduation year; the box stays editable only while CheckBox1 is checked.
        TextBox1.Text = yearToday
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            TextBox1.Enabled = True
        Else
            TextBox1.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ProgressBar1.Value = 0


        Dim nej1 As String = Trim(NEJBOX.Text)
        Dim nej2 As String = Trim(NEJBOX2.Text)


        ' LIKE with a trailing % matches every 班别 that starts with the grade text. Quotes are
        ' doubled inside the literal. Only rows with 类别=0 count, and Button2 sets that value to 1.
        My_sql = "SELECT ID,班别 FROM XSXJ where 班别 LIKE '" & Replace(nej2, "'", "''") & "%' " & _
                      " AND 类别=0"

        adonej = READTABLE(My_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count > 0 Then
            Dim xzlh As Integer = MsgBox("学籍库 " & nej2 & " 数据已存在，是否新增数据", MsgBoxStyle.YesNo, "提示")
            If xzlh = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        My_sql = "SELECT ID,班别 FROM XSXJ where 班别 LIKE '" & Replace(nej1, "'", "''") & "%' " & _
                 " AND 类别=0"

        ' This replaces the target-grade result in adonej, and the loop below walks these
        ' source-grade rows.
        adonej = READTABLE(My_sql, SQLDATACONNSTRING)

        If adonej.Rows.Count = 0 Then
            MsgBox("学籍库无 " & nej1 & " 数据")
            Exit Sub
        End If
        Dim ida As Integer = MsgBox("谨慎操作：是否从原年级 " & nej1 & " 全部学生升级到新年级 " & nej2, MsgBoxStyle.YesNo, "提示")
        If ida = MsgBoxResult.No Then

            Exit Sub
        End If
        Dim rowscou As Integer = adonej.Rows.Count - 1
        Dim bj As String
        Dim gg As Integer
        Dim jddata As Integer
        For i As Integer = 0 To rowscou
            ' For example, 40 rows and i=3 give 2.5*3=7.5, stored as 8. The top i is Count-1, so
            ' the bar stays below 100 inside the loop.
            jddata = (100 / adonej.Rows.Count) * i
            ProgressBar1.Value = jddata
            bj = adonej.Rows(i)("班别")

            gg = adonej.Rows(i)("ID")

            Dim g1 As Integer = bj.Length
            ' Keeps everything after the first two characters, whatever nej1's length. For
            ' example, 班别 "2101" with nej2 "22" becomes "2201".
            Dim bj2 As String = Mid(bj, 3, g1 - 2)
            My_sql = "UPDATE XSXJ SET 班别='" & Replace(nej2 & bj2, "'", "''") & "' WHERE ID=" & gg

            ' A failed update stops the loop and is reported instead of the completion message.
            If INSERTTABLE(My_sql, SQLDATACONNSTRING) = False Then
                ' Rows updated before the failure keep their new 班别, because each UPDATE is sent
                ' on its own.
                MsgBox("升级失败")
                ProgressBar1.Value = 0
                Exit Sub
            End If
        Next
        ' Set explicitly, since the loop never reaches 100.
        ProgressBar1.Value = 100

        MsgBox("升级完成")
        ProgressBar1.Value = 0

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ProgressBar1.Value = 0

        Dim nej1 As String = Trim(NEJBOX.Text)
        If Trim(TextBox1.Text) = "" Then
            MsgBox("毕业年份为空")
            Exit Sub
        End If

        ' Non-numeric text is reported and stops the handler.
        Dim nian2 As Integer
        If Not Integer.TryParse(Trim(TextBox1.Text), nian2) Then
            MsgBox("毕业年份无效")
            Exit Sub
        End If

        My_sql = "SELECT ID,班别 FROM XSXJ where 班别 LIKE '" & Replace(nej1, "'", "''") & "%' " & _
                 " AND 类别=0"

        adonej = READTABLE(My_sql, SQLDATACONNSTRING)

        If adonej.Rows.Count = 0 Then
            MsgBox("学籍库无 " & nej1 & " 数据")
            Exit Sub
        End If

        Dim ida As Integer = MsgBox("谨慎操作：是否从原年级 " & nej1 & " 全部学生毕业处理 ", MsgBoxStyle.YesNo, "提示")

        If ida = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim rowscou As Integer = adonej.Rows.Count - 1

        Dim gg As Integer
        Dim jddata As Integer
        For i As Integer = 0 To rowscou
            jddata = (100 / adonej.Rows.Count) * i
            ProgressBar1.Value = jddata

            gg = adonej.Rows(i)("ID")

            ' Setting 类别 to 1 removes these rows from every later query in this form that filters
            ' on 类别=0.
            My_sql = "UPDATE XSXJ SET 类别=1,毕业时间=" & nian2 & "   WHERE ID=" & gg

            If INSERTTABLE(My_sql, SQLDATACONNSTRING) = False Then
                MsgBox("毕业处理失败")
                ProgressBar1.Value = 0
                Exit Sub
            End If
        Next
        ProgressBar1.Value = 100

        MsgBox("毕业处理完成")
        ProgressBar1.Value = 0
    End Sub
End Class

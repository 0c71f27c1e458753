' Loads a student list from an Excel sheet, gives each student a class label in 班别, and lets the
' user view and export the result. Button1 loads the sheet through OPNEWXSTAB into the shared
' loaddatatab and tags each row with a hidden 标记 index. Button3 then writes the labels in one of
' three ways: random dealing (FB1 over FOOP's shuffle), random dealing for each gender, or a snake
' order over 总分 for each gender (FBBQS, FBBQS2). Each label is ComboBox1's text plus "(n)", the
' same form as the ComboBox2 items that Button4 filters on; Button2 exports a copy without 标记 and
' Button5 shows the whole table again.
Imports System.Data
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.HPSF
Imports NPOI.POIFS.FileSystem
Imports System.Data.SqlServerCe
Imports System.Data.SqlClient

Public Class MY_AUTOFB
    ''' <summary>
    ''' Holds the loaded students for every handler. Button1 replaces it, and the assignment
    ''' routines find rows in it by their 标记 value, which is unique because it is the row's index at
    ''' load time.
    ''' </summary>
    Dim loaddatatab As New DataTable("QS2")
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Values below 1 leave the previous item list in place. The items "(1)" to "(N)" match the
        ' suffix the assignment routines append to ComboBox1's text, so Button4 can filter on the
        ' pair.
        If Val(Trim(TextBox1.Text)) < 1 Then Exit Sub
        ComboBox2.Items.Clear()
        For i As Double = 1 To Val(Trim(TextBox1.Text))
            ComboBox2.Items.Add("(" & i & ")")
        Next
        ComboBox2.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DataGridView1.DataSource = Nothing
        loaddatatab = OPNEWXSTAB()
        ' A cancelled dialog, a failed import (Nothing) and a sheet missing required headers all
        ' end here with no rows.
        If loaddatatab Is Nothing OrElse loaddatatab.Rows.Count = 0 Then
            MsgBox("无原学生信息")
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            Button5.Enabled = False
            Exit Sub
        Else
            ' 标记 holds the row index as text (0, 1, 2, ...) and is the key that FB1, FBBQS and
            ' FBBQS2 use to find a student's row from a filtered or shuffled list.
            loaddatatab.Columns.Add("标记")
            For i As Integer = 0 To loaddatatab.Rows.Count - 1
                loaddatatab.Rows(i).Item("标记") = Trim(Str(i))
            Next
            ' Only Button3 is enabled until classes are assigned; Button3 then enables export and
            ' the view buttons.
            Button2.Enabled = False
            Button3.Enabled = True
            Button4.Enabled = False
            Button5.Enabled = False

            DataGridView1.DataSource = loaddatatab
            DataGridView1.Columns("标记").Visible = False
        End If
    End Sub

    Private Function OPNEWXSTAB() As DataTable
        Dim NEWTAB1 As New DataTable
        Dim NEWTAB As New DataTable("NEWMYEXCEL1")
        Dim Dailogfileopen As New OpenFileDialog
        Dailogfileopen.Filter = "Excel|*.xl*"
        If Dailogfileopen.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Return NEWTAB
        End If
        Dim myexcelfilePATH As String = Dailogfileopen.FileName
        Try
            ' An import error is shown and turned into Nothing, which Button1 checks for.
            NEWTAB = btnImportexcel(myexcelfilePATH)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return Nothing
        End Try

        If NEWTAB.Rows.Count = 0 Then
            Return NEWTAB1
        End If

        ' Columns whose name is F followed by their 1-based position are left out of NEWTAB1; the
        ' copy loop below skips the same ones, so kept columns line up by position.
        For i As Integer = 0 To NEWTAB.Columns.Count - 1
            If IsDBNull(NEWTAB.Columns(i).ColumnName) Or NEWTAB.Columns(i).ColumnName = "F" & Trim(Str(i + 1)) Then Continue For
            ' 总分 is kept as a number, so that sorting by it (分班 by score) ranks 298 above 95.
            NEWTAB1.Columns.Add(Trim(NEWTAB.Columns(i).ColumnName), If(Trim(NEWTAB.Columns(i).ColumnName) = "总分", GetType(Double), GetType(String)))
        Next

        Dim HEADNAME1 As String = ""
        Dim STRARR(NEWTAB.Columns.Count) As String
        For jj As Integer = 0 To NEWTAB.Columns.Count - 1
            STRARR(jj) = Trim(NEWTAB.Columns(jj).ColumnName)
        Next
        Dim isname1 As Boolean = False
        ' Header checks compare trimmed names. On any missing header, NEWTAB1 is returned with
        ' columns but no rows, which Button1 treats as no data.
        For i As Integer = 0 To NEWTAB.Columns.Count - 1
            If STRARR(i) = "班别" Then
                isname1 = True
                Exit For
            Else
                isname1 = False
            End If
        Next

        If isname1 = False Then
            MsgBox("Excel第一行没有 班别 列,请增加此列.请注意班别的录入如:初三(1),高二(12),不是初三[1]等")
            Return NEWTAB1
        End If

        Dim headname As String() = {"姓名", "性别", "总分"}
        Dim isname As Boolean = False

        For x1 As Integer = 0 To headname.Length - 1

            isname = False
            For jj As Integer = 0 To NEWTAB.Columns.Count - 1
                If Trim(STRARR(jj)) = Trim(headname(x1)) Then
                    isname = True
                    Exit For
                Else
                    isname = False
                End If
            Next

            If isname = False Then
                MsgBox("Excel中第一行没有 " & headname(x1) & "  列,请增加此列")
                Return NEWTAB1
            End If
        Next

        NEWTAB = repldatanej(NEWTAB)

        For i As Integer = 0 To NEWTAB.Rows.Count - 1
            ' Only rows with both 姓名 and 性别 present and non-blank are copied; all other rows are
            ' dropped.
            If Not IsDBNull(NEWTAB.Rows(i).Item("性别")) And Not IsDBNull(NEWTAB.Rows(i).Item("姓名")) Then
                If Trim(NEWTAB.Rows(i).Item("姓名")) <> "" And Trim(NEWTAB.Rows(i).Item("性别")) <> "" Then
                    Dim newrow1 As DataRow = NEWTAB1.NewRow
                    Dim kjj As Integer = 0
                    Dim k As Integer = 0
                    ' kjj is the target column index and advances only for kept source columns.
                    ' For the Double 总分 column, IsNumeric has already passed, so the CStr text is
                    ' stored as a number; DBNull fails IsNumeric, so an empty 总分 stays null.
                    For k = 0 To NEWTAB.Columns.Count - 1

                        If IsDBNull(NEWTAB.Columns(k).ColumnName) Or NEWTAB.Columns(k).ColumnName = "F" & Trim(Str(k + 1)) Then Continue For
                        ' A blank or non-numeric 总分 is left empty (it sorts last).
                        If NEWTAB1.Columns(kjj).DataType Is GetType(Double) AndAlso Not IsNumeric(NEWTAB.Rows(i).Item(k)) Then
                            kjj = kjj + 1
                            Continue For
                        End If

                        If Not IsDBNull(NEWTAB.Rows(i).Item(k)) Then
                            newrow1.Item(kjj) = CStr(NEWTAB.Rows(i).Item(k))
                        Else
                            ' Empty source cells become empty strings in text columns.
                            newrow1.Item(kjj) = ""
                        End If
                        kjj = kjj + 1
                    Next
                    NEWTAB1.Rows.Add(newrow1)
                End If
            End If

        Next

        Return NEWTAB1
    End Function

   
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' The class count must be a positive integer; FB1, FBBQS and FBBQS2 read it again with
        ' CInt.
        If Trim(TextBox1.Text) = "" OrElse Not IsNumeric(TextBox1.Text) OrElse CInt(TextBox1.Text) <= 0 Then
            MsgBox("请输入分班的数量")
            Exit Sub
        End If
        Button2.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True
        Button5.Enabled = True


        If RadioButton1.Checked = True Then
            Dim sum1 As Integer = loaddatatab.Rows.Count  '获得总的学生数
            Dim xsname(sum1 - 1) As String
            For i As Integer = 0 To sum1 - 1
                xsname(i) = Trim(loaddatatab.Rows(i).Item("标记"))
            Next
            FB1(xsname)
        End If

        ' Each gender is shuffled and dealt separately, both starting from class 1. With 3
        ' classes, 5 boys and 5 girls, classes 1 and 2 get 2 of each and class 3 gets 1 of each.
        ' Rows whose 性别 is neither 男 nor 女 keep their imported 班别.
        If RadioButton2.Checked = True Then
            Dim dv As New DataView(loaddatatab)
            dv.RowFilter = "性别='男'"
            Dim sum1 As Integer = dv.Count  '获得总的学生数
            Dim xsname(sum1 - 1) As String
            For i As Integer = 0 To sum1 - 1
                xsname(i) = Trim(dv.Item(i).Item("标记"))
            Next
            '随机分班
            FB1(xsname)

            Dim dv2 As New DataView(loaddatatab)
            dv2.RowFilter = "性别='女'"
            Dim sum2 As Integer = dv2.Count  '获得总的学生数
            Dim xsname2(sum2 - 1) As String
            For i As Integer = 0 To sum2 - 1
                xsname2(i) = Trim(dv2.Item(i).Item("标记"))
            Next
            FB1(xsname2)

            dv2.Dispose()
            dv.Dispose()
        End If

        ' Boys and girls are each ranked by 总分, highest first, and placed in snake order. Boys
        ' start at class 1 and girls at the last class, so the top boy and the top girl land in
        ' opposite end classes.
        If RadioButton3.Checked = True Then
            Dim dv As New DataView(loaddatatab)
            dv.Sort = "总分 DESC"
            dv.RowFilter = "性别='男'"
            FBBQS(dv)

            Dim dv2 As New DataView(loaddatatab)
            dv2.Sort = "总分 DESC"
            dv2.RowFilter = "性别='女'"
            FBBQS2(dv2)

            dv2.Dispose()
            dv.Dispose()
        End If
        Dim dv1 As New DataView(loaddatatab)

        ' Rebinding regenerates the grid columns, so 标记 must be hidden again.
        DataGridView1.DataSource = loaddatatab
        DataGridView1.Columns("标记").Visible = False
    End Sub

    ''' <summary>
    ''' Walks the ranked view and writes a class number that rises from 1 to N, repeats N, falls
    ''' back to 1, repeats 1, and so on; with N = 3 the order is 1, 2, 3, 3, 2, 1, 1, 2, 3. ss
    ''' changes only when the 标记 is found, which happens once per view row.
    ''' </summary>
    Public Sub FBBQS(OBJDATAVIEW As DataView)
        Dim flag1 As Boolean = True '1表示正向 从上至下 0表示逆向 从下至上 
        Dim ss As Integer = 1
        For i As Integer = 0 To OBJDATAVIEW.Count - 1
            If flag1 Then
                Dim str1 As String = Trim(OBJDATAVIEW.Item(i).Item("标记"))
                For j As Integer = 0 To loaddatatab.Rows.Count - 1
                    If Trim(loaddatatab.Rows(j).Item("标记")) = str1 Then
                        loaddatatab.Rows(j).Item("班别") = Trim(ComboBox1.Text) & "(" & Trim(Str(ss)) & ")"
                        ss = ss + 1

                    End If
                Next

            Else
                Dim str2 As String = Trim(OBJDATAVIEW.Item(i).Item("标记"))
                For j As Integer = 0 To loaddatatab.Rows.Count - 1
                    If Trim(loaddatatab.Rows(j).Item("标记")) = str2 Then
                        loaddatatab.Rows(j).Item("班别") = Trim(ComboBox1.Text) & "(" & Trim(Str(ss)) & ")"
                        ss = ss - 1

                    End If
                Next
            End If
            ' Stepping past N turns the walk downward from N; reaching 0 turns it upward from 1,
            ' so each end class takes two students in a row.
            If ss = CInt(TextBox1.Text) + 1 Then
                ss = CInt(TextBox1.Text)
                flag1 = False
            End If
            If ss = 0 Then
                flag1 = True
                ss = 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirrors FBBQS but starts at class N and falls first, so here flag1 True means falling; with
    ''' N = 3 the order is 3, 2, 1, 1, 2, 3, 3, 2, 1.
    ''' </summary>
    Public Sub FBBQS2(OBJDATAVIEW As DataView)
        Dim flag1 As Boolean = True '1表示正向 从上至下 0表示逆向 从下至上 
        Dim ss As Integer = CInt(TextBox1.Text)
        For i As Integer = 0 To OBJDATAVIEW.Count - 1
            If flag1 Then
                Dim str1 As String = Trim(OBJDATAVIEW.Item(i).Item("标记"))
                For j As Integer = 0 To loaddatatab.Rows.Count - 1
                    If Trim(loaddatatab.Rows(j).Item("标记")) = str1 Then
                        loaddatatab.Rows(j).Item("班别") = Trim(ComboBox1.Text) & "(" & Trim(Str(ss)) & ")"
                        ss = ss - 1

                    End If
                Next

            Else
                Dim str2 As String = Trim(OBJDATAVIEW.Item(i).Item("标记"))
                For j As Integer = 0 To loaddatatab.Rows.Count - 1
                    If Trim(loaddatatab.Rows(j).Item("标记")) = str2 Then
                        loaddatatab.Rows(j).Item("班别") = Trim(ComboBox1.Text) & "(" & Trim(Str(ss)) & ")"
                        ss = ss + 1

                    End If
                Next
            End If
            If ss = CInt(TextBox1.Text) + 1 Then
                ss = CInt(TextBox1.Text)
                flag1 = True
            End If
            If ss = 0 Then
                flag1 = False
                ss = 1
            End If
        Next
    End Sub

    Public Sub FB1(xsname() As String)
        ' The shuffled students are dealt to the classes in turn, so class sizes differ by at most
        ' one. For 50 students in 6 classes, classes 1 and 2 get 9 students and the others 8.
        Dim NEWXSNAME() As String = FOOP(xsname)

        ' Position i in the shuffled order goes to class (i mod N) + 1, so i = 0 and i = N both go
        ' to class 1.
        For i As Integer = 0 To xsname.Length - 1
            Dim a As Integer = (i Mod CInt(TextBox1.Text)) + 1 '分班后的班号
            For j As Integer = 0 To loaddatatab.Rows.Count - 1
                If Trim(loaddatatab.Rows(j).Item("标记")) = Trim(NEWXSNAME(i)) Then
                    loaddatatab.Rows(j).Item("班别") = Trim(ComboBox1.Text) & "(" & Trim(Str(a)) & ")"
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Returns a shuffled copy, and ToArray leaves the caller's array untouched. Each position i is
    ''' swapped with a random index that getrandomnumbr draws over 0 to the last index. An empty
    ''' array comes back empty.
    ''' </summary>
    Function FOOP(arr() As String) As String()
        Dim arr2() As String = arr.ToArray()
        For i = 0 To arr2.Length - 1
            Dim a As Integer = getrandomnumbr(0, arr2.Length - 1)
            Dim t = arr2(a)
            arr2(a) = arr2(i)
            arr2(i) = t
        Next
        Return arr2
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If IsNothing(loaddatatab) Then
            MsgBox("无数据导出")
            Exit Sub
        End If
        ' Working on a copy lets 标记 be removed for export without changing the table bound to the
        ' grid.
        Dim exporttab As DataTable = loaddatatab.Copy()
        exporttab.Columns.Remove("标记")
        newdatatabgotoexcel2(exporttab, Trim(ComboBox1.Text) & "新生分班表", "")
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim dgv As New DataView(loaddatatab)
        ' The filter matches the exact label the assignment routines write, ComboBox1's text plus
        ' an item such as (2). Single quotes are doubled so the text stays a valid RowFilter
        ' string literal.
        dgv.RowFilter = "班别='" & (Trim(ComboBox1.Text) & Trim(ComboBox2.Text)).Replace("'", "''") & "'"

        DataGridView1.DataSource = dgv

        DataGridView1.Columns("标记").Visible = False
      
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Clearing the source first makes the grid rebuild from the whole table, replacing any
        ' class view set by Button4.
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = loaddatatab

        DataGridView1.Columns("标记").Visible = False


    End Sub

End Class

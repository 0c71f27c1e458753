''' <summary>
''' Empties whole database tables that the user picks with checkboxes on a form. A single button
''' handler walks the checkboxes in a fixed order. For each checked box it asks a yes/no question,
''' puts a DELETE with no WHERE clause into the shared my_sql variable, and passes it with
''' SQLDATACONNSTRING to INSERTTABLE, whose Boolean result picks the message shown. Each checkbox is
''' handled on its own, so answering No, or a failed delete, does not stop the later blocks. The
''' course timetable option is the only one that clears two tables.
''' </summary>
Public Class my_delall

    ''' <summary>
    ''' Blocks run in source order, not checkbox number: 1, 2, 4 through 10, then 3, 11 and 12, so
    ''' the confirmation prompts appear in that sequence.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' An unchecked box skips its block without any prompt, and answering No skips only this
        ' one table.
        If CheckBox1.Checked = True Then
            If MsgBox("是否删除学籍全部数据", vbYesNo, "重要提示") = vbYes Then

                ' With no WHERE clause every row is removed; INSERTTABLE runs the delete, and only
                ' its True or False result is read here.
                my_sql = "DELETE FROM XSXJ"


                ' A False result gives the same generic failure text in every block, so when
                ' several boxes are checked the message does not name the table that failed.
                If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                    MsgBox("成功删除学籍全部数据")
                Else

                    MsgBox("不成功删除数据")
                End If

            End If
        End If

        If CheckBox2.Checked = True Then
            If MsgBox("是否删除成绩全部数据", vbYesNo, "重要提示") = vbYes Then

                my_sql = "DELETE FROM XSQS "


                If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                    MsgBox("成功删除成绩全部数据")
                Else

                    MsgBox("不成功删除数据")
                End If

            End If
        End If

        If CheckBox4.Checked = True Then
            If MsgBox("是否删除班主任库全部数据", vbYesNo, "重要提示") = vbYes Then

                my_sql = "DELETE FROM BZRTAB "


                If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                    MsgBox("成功删除班主任库全部数据")
                Else

                    MsgBox("不成功删除数据")
                End If

            End If
        End If

        If CheckBox5.Checked = True Then
            If MsgBox("是否删除教师库全部数据", vbYesNo, "重要提示") = vbYes Then

                my_sql = "DELETE FROM JSDATA "


                If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                    MsgBox("成功删除教师库全部数据")
                Else

                    MsgBox("不成功删除数据")
                End If

            End If
        End If

        If CheckBox6.Checked = True Then
            If MsgBox("是否删除教师业务档案库全部数据", vbYesNo, "重要提示") = vbYes Then

                my_sql = "DELETE FROM JSDANGAN "


                If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                    MsgBox("成功删除教师业务档案库全部数据")
                Else

                    MsgBox("不成功删除数据")
                End If

            End If
        End If

        If CheckBox7.Checked = True Then
            If MsgBox("是否删除师生获奖库全部数据", vbYesNo, "重要提示") = vbYes Then

                my_sql = "DELETE FROM HUJITAB "


                If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                    MsgBox("成功删除师生获奖库全部数据")
                Else

                    MsgBox("不成功删除数据")
                End If

            End If
        End If
        If CheckBox8.Checked = True Then
            If MsgBox("是否删除教师任课安排库全部数据", vbYesNo, "重要提示") = vbYes Then

                my_sql = "DELETE FROM JCBW2 "


                If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                    MsgBox("成功删除教师任课安排库全部数据")
                Else

                    MsgBox("不成功删除数据")
                End If

            End If
        End If
        If CheckBox9.Checked = True Then
            If MsgBox("是否删除课程表全部数据", vbYesNo, "重要提示") = vbYes Then

                my_sql = "DELETE FROM KECHBI "
                ' The second table's statement is kept in its own local variable so both deletes
                ' can appear in one condition.
                Dim my_sql1 As String
                my_sql1 = "DELETE FROM KECHBI3 "

                ' The = comparison binds tighter than And, so this reads INSERTTABLE(my_sql) And
                ' (INSERTTABLE(my_sql1) = True). And does not short-circuit, so KECHBI3 is still
                ' cleared even when the KECHBI delete returns False, and success is shown only
                ' when both return True.
                If INSERTTABLE(my_sql, SQLDATACONNSTRING) And INSERTTABLE(my_sql1, SQLDATACONNSTRING) = True Then

                    MsgBox("成功删除课程表全部数据")
                Else

                    MsgBox("不成功删除数据")
                End If

            End If
        End If
        If CheckBox10.Checked = True Then
            If MsgBox("是否删除学生处分库全部数据", vbYesNo, "重要提示") = vbYes Then

                my_sql = "DELETE FROM XSJSCHUFA "


                If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                    MsgBox("成功删除学生处分库全部数据")
                Else

                    MsgBox("不成功删除数据")
                End If

            End If
        End If
        ' CheckBox3 is handled here, after CheckBox10, so its prompt comes late in the sequence.
        If CheckBox3.Checked = True Then
            If MsgBox("是否删除特种课程安排库全部数据", vbYesNo, "重要提示") = vbYes Then

                my_sql = "DELETE FROM KECHBI2 "


                If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                    MsgBox("成功删除特种课程安排库全部数据")
                Else

                    MsgBox("不成功删除数据")
                End If

            End If
        End If

        If CheckBox11.Checked = True Then
            If MsgBox("是否删除科组活动安排库全部数据", vbYesNo, "重要提示") = vbYes Then

                my_sql = "DELETE FROM KECHBI1 "


                If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                    MsgBox("成功删除科组活动安排库全部数据")
                Else

                    MsgBox("不成功删除数据")
                End If

            End If
        End If

        ' This is the last block, so its prompt, if checked, is the final one shown.
        If CheckBox12.Checked = True Then
            If MsgBox("是否删除教师业务量化考核库全部数据", vbYesNo, "重要提示") = vbYes Then

                my_sql = "DELETE FROM JSYWKH "


                If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                    MsgBox("成功删除教师业务量化考核库全部数据")
                Else

                    MsgBox("不成功删除数据")
                End If

            End If
        End If
    End Sub
End Class

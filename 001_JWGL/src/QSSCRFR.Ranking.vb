' Turns a table of student marks into ranked score sheets for this form. my_conndata_qs and
' allmy_conndata_qs1 each add up a student's subject marks into a total, sort by it and write
' tie-sharing grade and class ranks. They then rebuild the table with the subject columns typed as
' String, so that negative marks can read "缺考". allmy_conndata_qs2 reads the totals and ranks
' already in a table and rewrites every subject cell and both rank columns as display text.
' MISHSTR turns a rank or a total into either a plain number or a letter from A to E, and kimtoint
' feeds per-subject ranks through it. All of this output therefore depends on the same CheckBox1,
' CheckBox2, CheckBox3 and CheckBox6 state.
Partial Public Class QSSCRFR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A subject named in KIMDATA's "科目" column counts only where my_dataset has a column of that
    ''' name. Rows get "总分", "均分" and "级名" written in place, plus "班名" when PBJNAME is not "全级";
    ''' when a class is chosen and allpbj is False, only that class's rows are returned.
    ''' </summary>
    Private Function my_conndata_qs(ByVal my_dataset As DataTable, ByVal KIMDATA As DataTable, ByVal NEJNAME As String, ByVal PBJNAME As String, ByVal allpbj As Boolean) As DataTable
        Dim myview As DataView
        Dim r, c As Integer
        my_dataset.TableName = "NEWVIEWT"
        Dim KIMSTR As String = ""
        ' KIMARR holds the trimmed subject names in KIMDATA row order, and every later loop
        ' indexes it by those same row numbers.
        Dim KIMARR(KIMDATA.Rows.Count - 1) As String
        For r = 0 To KIMDATA.Rows.Count - 1
            KIMARR(r) = Trim(KIMDATA.Rows(r).Item("科目"))

        Next r

        Dim SUMSCR, max_sumscr, ALLKIMMAXSCR, JINGXO, DRIRANK As Double
        Dim XUHAO, DRISCR As Integer
        SUMSCR = 0
        ALLKIMMAXSCR = 0
        JINGXO = 0
        DRIRANK = 0
        For r = 0 To my_dataset.Rows.Count - 1
            SUMSCR = 0
            DRISCR = 0
            For c = 0 To KIMDATA.Rows.Count - 1
                Dim isok As Boolean = False
                For n = 0 To my_dataset.Columns.Count - 1
                    If Trim(my_dataset.Columns(n).ColumnName) = KIMARR(c) Then
                        isok = True
                        Exit For
                    End If

                Next n

                ' A subject missing from my_dataset is skipped. A null, blank, "缺考" or "缺" mark
                ' jumps to OUTR, which only leaves that one subject out of both the sum and the
                ' count.
                If isok Then
                    If IsDBNull(my_dataset.Rows(r).Item(KIMARR(c))) Then
                        GoTo OUTR
                    End If
                    If Trim(my_dataset.Rows(r).Item(KIMARR(c))) = "" Or Trim(my_dataset.Rows(r).Item(KIMARR(c))) = "缺考" Or Trim(my_dataset.Rows(r).Item(KIMARR(c))) = "缺" Then
                        GoTo OUTR
                    Else

                        ' Negative marks are neither added nor counted, so marks 80, -1 and 90
                        ' give 总分 170 and 均分 85.
                        If Val(my_dataset.Rows(r).Item(KIMARR(c))) >= 0 Then

                            SUMSCR = SUMSCR + Val(my_dataset.Rows(r).Item(KIMARR(c)))
                            DRISCR = DRISCR + 1
                        End If

                    End If
                End If
OUTR:
            Next c

            ' 总分 is always written, as 0 when nothing counted; 均分 is then left as it was, which
            ' avoids a division by zero.
            my_dataset.Rows(r).Item("总分") = SUMSCR
            If DRISCR > 0 Then
                my_dataset.Rows(r).Item("均分") = Math.Round(SUMSCR / DRISCR, 2)
            End If
        Next r

        ' The rank loop depends on this descending sort by 总分. Edits made through the view land on
        ' my_dataset's rows.
        myview = New DataView
        With myview
            .Table = my_dataset
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False
            .Sort = "总分 DESC"
            .RowFilter = ""
        End With
        Dim DABUSHU As Integer = 1
        XUHAO = 0
        max_sumscr = -1
        ' Competition ranking: DABUSHU counts rows tied with the previous total and is added to
        ' XUHAO when the total changes. Totals 300, 290, 290 and 280 get ranks 1, 2, 2 and 4,
        ' because the second 290 raises DABUSHU to 2 and 280 then gets 2 + 2.
        For r = 0 To myview.Count - 1


            If myview.Item(r).Item("总分") >= 0 Then
                If max_sumscr = Convert.ToDouble(myview.Item(r).Item("总分")) Then
                    DABUSHU = DABUSHU + 1
                    XUHAO = XUHAO
                Else
                    XUHAO = XUHAO + DABUSHU
                    DABUSHU = 1
                End If
            End If

            myview.Item(r).Item("级名") = XUHAO
            If myview.Item(r).Item("总分") >= 0 Then

                max_sumscr = Convert.ToDouble(myview.Item(r).Item("总分"))
            End If

        Next

        '按班别排序
        If PBJNAME <> "全级" Then
            ' The filter value is NEJNAME and PBJNAME joined with no separator, so 班别 must hold
            ' that combined text. The same tie rule then restarts at 1 over the class rows only
            ' and writes 班名.
            myview.RowFilter = " 班别= '" & NEJNAME & PBJNAME & "'"

            DABUSHU = 1
            XUHAO = 0
            max_sumscr = -1
            For r = 0 To myview.Count - 1


                If myview.Item(r).Item("总分") >= 0 Then
                    If max_sumscr = Convert.ToDouble(myview.Item(r).Item("总分")) Then
                        DABUSHU = DABUSHU + 1
                        XUHAO = XUHAO
                    Else
                        XUHAO = XUHAO + DABUSHU
                        DABUSHU = 1
                    End If
                End If

                myview.Item(r).Item("班名") = XUHAO
                If myview.Item(r).Item("总分") >= 0 Then

                    max_sumscr = Convert.ToDouble(myview.Item(r).Item("总分"))
                End If

            Next

        End If
        '判断所有班别的情况下，标志。
        If allpbj Then
            ' Clearing the filter puts every row back into the output. Without allpbj and with a
            ' class chosen, only that class's rows are copied below.
            myview.RowFilter = ""
        End If


        ' Rows are imported in the view's current sort and filter order into an empty copy of the
        ' schema.
        Dim myview_qs As DataTable = my_dataset.Clone
        For n = 0 To myview.Count - 1
            myview_qs.ImportRow(myview(n).Row)
        Next
        myview.Dispose()

        my_dataset.Dispose()
        '转换类型
        Dim myqsrew As New DataTable("myqsrew")
        ' A column's DataType can be changed only while the table has no rows. So the schema is
        ' cloned and the subject columns are switched to String first, and the rows are copied in
        ' afterwards; this lets a subject cell hold "缺考" instead of a number.
        myqsrew = myview_qs.Clone
        For r = 0 To KIMDATA.Rows.Count - 1
            Dim isok As Boolean = False
            For n = 0 To myview_qs.Columns.Count - 1
                If Trim(myview_qs.Columns(n).ColumnName) = KIMARR(r) Then
                    isok = True
                    Exit For
                End If

            Next n
            If isok Then
                myqsrew.Columns(KIMARR(r)).DataType = Type.GetType("System.String")
            End If
        Next


        For n = 0 To myview_qs.Rows.Count - 1

            Dim newRowv As DataRow
            newRowv = myqsrew.NewRow
            For c = 0 To myview_qs.Columns.Count - 1

                ' Values are assigned by column position, which lines up because myqsrew is a
                ' clone of myview_qs; numeric marks become text on assignment.
                newRowv(c) = myview_qs.Rows(n)(c)
            Next
            myqsrew.Rows.Add(newRowv)
        Next
        myview_qs.Dispose()
        my_dataset.Dispose()

        '判断是不是缺考，如果是，那么把缺考使用缺考替换。
        For n = 0 To myqsrew.Rows.Count - 1
            For r = 0 To KIMDATA.Rows.Count - 1
                Dim isok As Boolean = False
                For J = 0 To my_dataset.Columns.Count - 1
                    If Trim(my_dataset.Columns(J).ColumnName) = KIMARR(r) Then
                        isok = True
                        Exit For
                    End If

                Next J
                If isok = False Then
                    GoTo OUTT
                End If
                ' Val reads the leading number of the stored text, so a negative mark becomes
                ' "缺考", while blank or other text reads as 0 and is kept.
                If Val(myqsrew.Rows(n).Item(KIMARR(r)).ToString) < 0 Then
                    myqsrew.Rows(n).Item(KIMARR(r)) = "缺考"
                End If
OUTT:
            Next r
        Next n


        myview = New DataView
        With myview
            .Table = myqsrew
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False
            .Sort = "总分 DESC"
            .RowFilter = ""
        End With

        ' The result is sorted again by 总分 descending and returned as a new table, separate from
        ' the view.
        Return myview.ToTable

    End Function

    ''' <summary>
    ''' Totals and ranks work as in my_conndata_qs but use the 主科 columns, and the ranks are finally
    ''' turned into MISHSTR text. ALLCOUN is the student count used for the grade rank.
    ''' </summary>
    Private Function allmy_conndata_qs1(ByVal my_dataset As DataTable, ByVal KIMDATA As DataTable, ByVal NEJNAME As String, ByVal PBJNAME As String, ByVal ALLCOUN As Integer) As DataTable
        ' On Error Resume Next skips any failing statement and carries on with the next one, so a
        ' missing column or a failed conversion does not stop the method.
        On Error Resume Next
        Dim myview As DataView
        Dim r, c As Integer
        my_dataset.TableName = "NEWVIEWT"
        Dim KIMSTR As String = ""
        Dim ALLKIMMAXSCR As Double = 0
        Dim KIMARR(KIMDATA.Rows.Count - 1) As String
        For r = 0 To KIMDATA.Rows.Count - 1
            KIMARR(r) = Trim(KIMDATA.Rows(r).Item("科目"))

            ' ALLKIMMAXSCR adds the "满分" of each subject whose name matches a column caption in
            ' publdatatab. With full marks of 150, 150 and 100 all present it is 400, the top
            ' total that MISHSTR's score bands scale from.
            For c = 0 To publdatatab.Columns.Count - 1
                If Trim(publdatatab.Columns(c).Caption) = KIMARR(r) Then
                    ALLKIMMAXSCR = ALLKIMMAXSCR + Val(KIMDATA.Rows(r).Item("满分"))
                    Exit For
                End If
            Next

        Next r

        Dim SUMSCR, XUHAO, max_sumscr, JINGXO, DRISCR, DRIRANK As Double
        SUMSCR = 0
        XUHAO = 0
        max_sumscr = -1

        JINGXO = 0
        DRIRANK = 0
        For r = 0 To my_dataset.Rows.Count - 1
            SUMSCR = 0
            DRISCR = 0
            c = 0
            Do While c <= KIMDATA.Rows.Count - 1
                Dim isok As Boolean = False
                Dim n As Integer
                For n = 0 To my_dataset.Columns.Count - 1
                    If Trim(my_dataset.Columns(n).ColumnName) = KIMARR(c) Then
                        isok = True
                        Exit For
                    End If

                Next n

                If isok Then
                    ' A null mark skips only that subject.
                    If IsDBNull(my_dataset.Rows(r).Item(KIMARR(c))) Then
                        GoTo OUTR
                    End If
                    ' An absent mark sets the running total to -1000, dropping what was added
                    ' before, and later subjects still add to it. Marks 90, absent and 80 give
                    ' -1000 + 80 = -920.
                    If Trim(my_dataset.Rows(r).Item(KIMARR(c))) = "" Or Trim(my_dataset.Rows(r).Item(KIMARR(c))) = "缺考" Or Trim(my_dataset.Rows(r).Item(KIMARR(c))) = "缺" Then
                        SUMSCR = -1000
                    Else

                        If Val(my_dataset.Rows(r).Item(KIMARR(c))) >= 0 Then

                            SUMSCR = SUMSCR + Val(my_dataset.Rows(r).Item(KIMARR(c)))
                            DRISCR = DRISCR + 1
                        End If

                    End If
                End If
OUTR:
                c = c + 1
            Loop
            ' A student with an absent mark ends with a negative 主科总分, and 主科均分 can be negative
            ' too, since DRISCR counts only the marks actually added.
            my_dataset.Rows(r).Item("主科总分") = SUMSCR
            If DRISCR > 0 Then
                my_dataset.Rows(r).Item("主科均分") = Math.Round(SUMSCR / DRISCR, 2)
            End If
        Next r

        myview = New DataView
        With myview
            .Table = my_dataset
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False
            .Sort = "主科总分 DESC"
            .RowFilter = ""
        End With
        Dim DABUSHU As Integer = 1
        Dim XUHAO1 As Integer = 0
        r = 0
        ' The tie-sharing rule is the same as in my_conndata_qs, and max_sumscr starts at -1 from
        ' its earlier setting. Negative totals sort to the end and take the last rank given,
        ' because XUHAO1 is not changed for them.
        While r <= myview.Count - 1


            If myview.Item(r).Item("主科总分") >= 0 Then
                If max_sumscr = Convert.ToDouble(myview.Item(r).Item("主科总分")) Then
                    DABUSHU = DABUSHU + 1
                    XUHAO1 = XUHAO1
                Else
                    XUHAO1 = XUHAO1 + DABUSHU
                    DABUSHU = 1
                End If
            End If

            myview.Item(r).Item("主科级名") = XUHAO1
            If myview.Item(r).Item("主科总分") >= 0 Then

                max_sumscr = Convert.ToDouble(myview.Item(r).Item("主科总分"))
            End If
            r = r + 1
        End While

        '按班别排序
        If PBJNAME <> "全级" Then
            ' Class ranks restart over the filtered rows and go into 主科班名. The filter stays in
            ' place, so only this class's rows are copied below.
            myview.RowFilter = " 班别= '" & NEJNAME & PBJNAME & "'"

            DABUSHU = 1
            XUHAO1 = 0
            max_sumscr = -1
            r = 0
            While r <= myview.Count - 1


                If myview.Item(r).Item("主科总分") >= 0 Then
                    If max_sumscr = Convert.ToDouble(myview.Item(r).Item("主科总分")) Then
                        DABUSHU = DABUSHU + 1
                        XUHAO1 = XUHAO1
                    Else
                        XUHAO1 = XUHAO1 + DABUSHU
                        DABUSHU = 1
                    End If
                End If

                myview.Item(r).Item("主科班名") = XUHAO1
                If myview.Item(r).Item("主科总分") >= 0 Then

                    max_sumscr = Convert.ToDouble(myview.Item(r).Item("主科总分"))
                End If

                r = r + 1
            End While

        End If


        Dim myview_qs As DataTable = my_dataset.Clone
        For n = 0 To myview.Count - 1
            myview_qs.ImportRow(myview(n).Row)

        Next
        ' Once copied, the source rows are emptied; the rest of the method works on the copies in
        ' myview_qs.
        my_dataset.Rows.Clear()

        '转换类型
        Dim myqsrew As New DataTable("myqsrew")
        ' The schema is cloned before any rows exist, so the subject columns and both rank columns
        ' can switch to String and later hold "缺考" or MISHSTR's letters.
        myqsrew = myview_qs.Clone
        For r = 0 To KIMDATA.Rows.Count - 1
            Dim isok As Boolean = False
            Dim n As Integer
            For n = 0 To my_dataset.Columns.Count - 1
                If Trim(my_dataset.Columns(n).ColumnName) = KIMARR(r) Then
                    isok = True
                    Exit For
                End If

            Next n
            If isok Then
                myqsrew.Columns(KIMARR(r)).DataType = Type.GetType("System.String")
            End If
            myqsrew.Columns("主科级名").DataType = Type.GetType("System.String")
            myqsrew.Columns("主科班名").DataType = Type.GetType("System.String")
        Next


        For n = 0 To myview_qs.Rows.Count - 1
            Dim newRowv As DataRow
            newRowv = myqsrew.NewRow
            For c = 0 To myview_qs.Columns.Count - 1
                newRowv(c) = myview_qs.Rows(n)(c)

            Next
            myqsrew.Rows.Add(newRowv)
        Next
        myview_qs.Dispose()


        '判断是不是缺考，如果是，那么把缺考使用缺考替换。
        For n = 0 To myqsrew.Rows.Count - 1
            c = 0
            Do While c <= KIMDATA.Rows.Count - 1
                Dim isok As Boolean = False
                Dim J As Integer
                For J = 0 To my_dataset.Columns.Count - 1
                    If Trim(my_dataset.Columns(J).ColumnName) = KIMARR(c) Then
                        isok = True
                        Exit For
                    End If

                Next J
                If isok = False Then
                    GoTo OUTT
                End If
                ' Any subject mark stored as a negative number is shown as "缺考".
                If Val(myqsrew.Rows(n).Item(KIMARR(c)).ToString) < 0 Then
                    myqsrew.Rows(n).Item(KIMARR(c)) = "缺考"
                End If
OUTT:
                c = c + 1
            Loop

            my_dataset.Dispose()
            '主科级名转成数字。
            Dim xuhaoN As Integer = Val(myqsrew.Rows(n).Item("主科级名"))

            '总分转成数字
            Dim zongfen As Double = myqsrew.Rows(n).Item("主科总分")


            ' The grade rank becomes MISHSTR text, with ALLCOUN as the number of students. With
            ' CheckBox1 and CheckBox2 ticked, a negative total falls below every score band and
            ' becomes "E".
            myqsrew.Rows(n).Item("主科级名") = MISHSTR(xuhaoN, zongfen, ALLKIMMAXSCR, ALLCOUN)
            If Not IsDBNull(myqsrew.Rows(n).Item("主科班名")) Then
                xuhaoN = Val(myqsrew.Rows(n).Item("主科班名"))
                zongfen = myqsrew.Rows(n).Item("主科总分")
                ' The class rank uses myqsrew's row count, which is the class size once the filter
                ' has applied.
                myqsrew.Rows(n).Item("主科班名") = MISHSTR(xuhaoN, zongfen, ALLKIMMAXSCR, myqsrew.Rows.Count)
            End If

        Next
        '排序
        With myview
            ' The final descending sort puts absent students, whose totals are negative, at the
            ' end of the returned table.
            .Table = myqsrew
            .AllowDelete = False
            .AllowEdit = True
            .AllowNew = False
            .Sort = "主科总分 DESC"
            .RowFilter = ""
        End With
        myqsrew.Dispose()
        Return myview.ToTable

    End Function

    ''' <summary>
    ''' Works on a table that already has 总分, 级名 and 班名, and rewrites every subject cell and both
    ''' rank columns as display text according to the checkboxes. ALLCOUN is the student count for
    ''' the grade rank.
    ''' </summary>
    Private Function allmy_conndata_qs2(ByVal my_dataset As DataTable, ByVal newkimda As DataTable, ByVal ALLCOUN As Integer, ByVal OBJPBJSTR As String) As DataTable
        On Error Resume Next


        Dim KIMARR(newkimda.Rows.Count - 1) As String
        Dim KIMARR_manf(newkimda.Rows.Count - 1) As String

        Dim r, c As Integer
        Dim n As Integer

        Dim ALLKIMMAXSCR As Double = 0
        '所有科目叠加分数，主要用于确定分数的级别
        For r = 0 To newkimda.Rows.Count - 1
            KIMARR(r) = Trim(newkimda.Rows(r).Item("科目"))
            ' ALLKIMMAXSCR is built as in allmy_conndata_qs1, and each subject's full mark is also
            ' kept in KIMARR_manf for kimtoint.
            KIMARR_manf(r) = Trim(newkimda.Rows(r).Item("满分"))
            For c = 0 To publdatatab.Columns.Count - 1
                If Trim(publdatatab.Columns(c).Caption) = KIMARR(r) Then
                    ALLKIMMAXSCR = ALLKIMMAXSCR + Val(KIMARR_manf(r))
                    Exit For
                End If
            Next
        Next r

        Dim myqsrew As DataTable = New DataTable("myqsrew")
        myqsrew = my_dataset.Clone
        '将科目名称改为字符串。
        For n = 0 To newkimda.Rows.Count - 1
            ' Each subject in newkimda is expected as a column; On Error Resume Next skips the
            ' change for any that is not present.
            myqsrew.Columns(KIMARR(n)).DataType = Type.GetType("System.String")
        Next

        '将级名，班名改为字符串。
        myqsrew.Columns("级名").DataType = Type.GetType("System.String")
        myqsrew.Columns("班名").DataType = Type.GetType("System.String")
        For n = 0 To my_dataset.Rows.Count - 1
            Dim newRowv As DataRow
            newRowv = myqsrew.NewRow
            For c = 0 To my_dataset.Columns.Count - 1
                ' Null cells are not assigned, so the new row keeps the column's default for them.
                If Not IsDBNull(my_dataset.Rows(n)(c)) Then
                    newRowv(c) = my_dataset.Rows(n)(c)
                End If
            Next
            myqsrew.Rows.Add(newRowv)
        Next
        my_dataset.Dispose()

        '判断是不是缺考，如果是，那么把缺考使用缺考替换。
        For n = 0 To myqsrew.Rows.Count - 1
            c = 0
            Do While c <= newkimda.Rows.Count - 1

                ' Null subject cells are skipped here and in the rewrite below, so they stay empty
                ' in the output.
                If Not IsDBNull(myqsrew.Rows(n).Item(KIMARR(c))) Then


                    If Val(myqsrew.Rows(n).Item(KIMARR(c)).ToString) < 0 Then
                        myqsrew.Rows(n).Item(KIMARR(c)) = "缺考"
                    End If
                End If
                c = c + 1
            Loop
        Next n

        n = 0
        Do While n <= myqsrew.Rows.Count - 1

            ' The name is the key kimtoint uses to find this student's per-subject rank.
            Dim xingming As String = myqsrew.Rows(n).Item("姓名")

            For r = 0 To newkimda.Rows.Count - 1
                If Not IsDBNull(myqsrew.Rows(n).Item(KIMARR(r))) Then
                    Dim xiakemf As String

                    If myqsrew.Rows(n).Item(KIMARR(r)) = "缺考" Then
                        xiakemf = "缺考"
                    Else

                        If Val(myqsrew.Rows(n).Item(KIMARR(r))) >= 0 Then
                            xiakemf = myqsrew.Rows(n).Item(KIMARR(r))
                        Else
                            xiakemf = "缺考"
                        End If
                    End If
                    ' qiamding and banjiming are filled only when CheckBox3 is ticked; otherwise
                    ' they stay empty strings.
                    Dim qiamding As String = ""
                    Dim banjiming As String = ""

                    Dim tokimming As String = ""
                    ' When a class is chosen, CheckBox6 shows both ranks as "grade/class",
                    ' otherwise only the class rank. For "全级" only the grade rank is used further
                    ' down.
                    If CheckBox3.Checked Then
                        '是否按照名称进行排名。
                        qiamding = kimtoint(KIMARR(r), xingming, Val(KIMARR_manf(r)), "全级")
                        If Trim(OBJPBJSTR) <> "全级" Then
                            banjiming = kimtoint(KIMARR(r), xingming, Val(KIMARR_manf(r)), Trim(OBJPBJSTR))
                            If CheckBox6.Checked Then
                                tokimming = qiamding & "/" & banjiming
                            Else
                                tokimming = banjiming
                            End If
                        End If
                    End If
                    ' With CheckBox1 ticked, kimtoint already returns letters, so the mark itself
                    ' is replaced by them; CheckBox2 narrows the result to the grade-wide letter.
                    If CheckBox1.Checked Then '是否进行等级化
                        If CheckBox2.Checked Then
                            tokimming = qiamding
                        Else
                            If CheckBox6.Checked Then
                                tokimming = qiamding & "/" & banjiming
                            Else
                                tokimming = banjiming
                            End If
                        End If
                        If Trim(OBJPBJSTR) = "全级" Then
                            tokimming = qiamding
                        End If
                        '判断缺考，如果缺考不修改，否则进行等级化
                        If xiakemf = "缺考" Then
                            myqsrew.Rows(n).Item(KIMARR(r)) = Trim(xiakemf)
                        Else
                            myqsrew.Rows(n).Item(KIMARR(r)) = Trim(tokimming)
                        End If

                    Else
                        '如果按照科目排名
                        If Trim(OBJPBJSTR) = "全级" Then
                            tokimming = qiamding
                        End If

                        '判断缺考，如果缺考不修改，否则进行等级化
                        If xiakemf = "缺考" Then
                            myqsrew.Rows(n).Item(KIMARR(r)) = xiakemf
                        Else
                            ' Without grading, the mark keeps its number and the rank is appended.
                            ' Mark 85 with grade rank 3 and class rank 1, CheckBox6 ticked, gives
                            ' "85(3/1)".
                            myqsrew.Rows(n).Item(KIMARR(r)) = xiakemf & "(" & Trim(tokimming) & ")"
                        End If


                        ' When ranks are off, this overrides the line above and leaves just the
                        ' mark.
                        If CheckBox3.Checked Then
                        Else
                            myqsrew.Rows(n).Item(KIMARR(r)) = xiakemf
                        End If

                    End If
                End If
            Next r


            ' 级名 and 班名 still hold numeric ranks as text. Val reads them back before MISHSTR
            ' converts them, using ALLCOUN for the grade and the table's row count for the class.
            Dim xuhaoN As Integer = Val(myqsrew.Rows(n).Item("级名"))

            '总分转成数字
            Dim zongfen As Double = myqsrew.Rows(n).Item("总分")
            myqsrew.Rows(n).Item("级名") = MISHSTR(xuhaoN, zongfen, ALLKIMMAXSCR, ALLCOUN)
            If Not IsDBNull(myqsrew.Rows(n).Item("班名")) Then
                xuhaoN = Val(myqsrew.Rows(n).Item("班名"))
                zongfen = myqsrew.Rows(n).Item("总分")
                myqsrew.Rows(n).Item("班名") = MISHSTR(xuhaoN, zongfen, ALLKIMMAXSCR, myqsrew.Rows.Count)
            End If
            xingming = ""

            n = n + 1
        Loop
        Return myqsrew
    End Function

    ''' <summary>
    ''' Returns the rank as text, or a letter A to E when CheckBox1 is ticked. With CheckBox2 the
    ''' letter comes from XO_SCR1 against fractions of ALLKIMMAXSCR. Otherwise it comes from the
    ''' rank XO_COMP1 against percentages of ALLCOUN.
    ''' </summary>
    Public Function MISHSTR(ByVal XO_COMP1 As Integer, ByVal XO_SCR1 As Double, ByVal ALLKIMMAXSCR As Double, ByVal ALLCOUN As Integer) As String

        Dim DEGREEFORSCR As String = ""

        If CheckBox1.Checked Then
            If CheckBox2.Checked Then

                Dim nm1, nm2, nm3, nm4 As Double
                ' Each cut-off is the number in the matching MF box times the maximum total,
                ' rounded to one decimal. With 450 and 0.9, 0.8, 0.7, 0.6 the cut-offs are 405,
                ' 360, 315 and 270, so 380 gets "B" and 250 gets "E". The bands fit together only
                ' when the values decrease from MF1 to MF4.
                nm1 = Math.Round(Val(MF1.Text) * ALLKIMMAXSCR, 1)
                nm2 = Math.Round(Val(MF2.Text) * ALLKIMMAXSCR, 1)
                nm3 = Math.Round(Val(MF3.Text) * ALLKIMMAXSCR, 1)
                nm4 = Math.Round(Val(MF4.Text) * ALLKIMMAXSCR, 1)

                '在一定范围内比如，6成，7成，8成，9成的范围内进行比较

                If XO_SCR1 >= nm1 Then
                    DEGREEFORSCR = "A"
                End If
                If XO_SCR1 >= nm2 And XO_SCR1 < nm1 Then
                    DEGREEFORSCR = "B"
                End If
                If XO_SCR1 >= nm3 And XO_SCR1 < nm2 Then
                    DEGREEFORSCR = "C"
                End If
                If XO_SCR1 >= nm4 And XO_SCR1 < nm3 Then
                    DEGREEFORSCR = "D"
                End If
                If XO_SCR1 < nm4 Then
                    DEGREEFORSCR = "E"
                End If
            Else
                Dim sumstud As Integer = ALLCOUN
                ' djfh1 to djfh4 are taken as percentages of the student count and rounded to
                ' Integer. With 40 students and 10, 30, 60 and 85 the limits are ranks 4, 12, 24
                ' and 34, so rank 5 gets "B" and rank 35 gets "E".
                Dim df1 As Integer = (djfh1 / 100) * sumstud
                Dim df2 As Integer = (djfh2 / 100) * sumstud
                Dim df3 As Integer = (djfh3 / 100) * sumstud
                Dim df4 As Integer = (djfh4 / 100) * sumstud
                '在一定范围内比如，6成，7成，8成，9成的范围内进行比较
                If XO_COMP1 <= df1 Then
                    DEGREEFORSCR = "A"
                End If
                If XO_COMP1 > df1 And XO_COMP1 <= df2 Then
                    DEGREEFORSCR = "B"
                End If
                If XO_COMP1 > df2 And XO_COMP1 <= df3 Then
                    DEGREEFORSCR = "C"
                End If
                If XO_COMP1 > df3 And XO_COMP1 <= df4 Then
                    DEGREEFORSCR = "D"
                End If
                If XO_COMP1 > df4 Then
                    DEGREEFORSCR = "E"
                End If
            End If
        End If


        '级名

        Dim minfen As String = ""
        If CheckBox1.Checked Then
            minfen = DEGREEFORSCR
        Else
            ' Str puts a leading space before a non-negative number, which kimtoint removes with
            ' Trim.
            minfen = Str(XO_COMP1)
        End If
        If CheckBox3.Checked = False Then
            Return minfen
        End If
        Return minfen
    End Function

    ''' <summary>
    ''' The student's rank in one subject within the grade (pbjstr "全级") or one class, ties sharing
    ''' a rank as in my_conndata_qs, passed through MISHSTR with the subject's full mark, so that it
    ''' becomes a grade letter when CheckBox1 is ticked.
    ''' </summary>
    Function kimtoint(ByVal kimname As String, ByVal xingming As String, ByVal manfen As Double, ByVal pbjstr As String) As String
        ' The tie counting below gives true ranks only when kimtab's rows arrive ordered by this
        ' subject's mark, highest first.
        Dim kimtab As DataTable = pbjdatatab(publdatatab, Trim(NEJBOX.Text), pbjstr, kimname)
        Dim DABUSHU As Integer = 1
        Dim XUHAO As Integer = 0
        Dim max_scr As Double = -1
        For r = 0 To kimtab.Rows.Count - 1
            ' Absent marks (-999) sort last and take the rank of the mark before them.
            If kimtab.Rows(r).Item(kimname) >= 0 Then
                If max_scr = Convert.ToDouble(kimtab.Rows(r).Item(kimname)) Then
                    DABUSHU = DABUSHU + 1
                Else
                    XUHAO = XUHAO + DABUSHU
                    DABUSHU = 1
                End If
                max_scr = Convert.ToDouble(kimtab.Rows(r).Item(kimname))
            End If
            ' The rank is returned at the first row whose name matches, so a repeated name gets
            ' the first row's rank; a name that is not found gives an empty string.
            If kimtab.Rows(r).Item("姓名").ToString = xingming Then
                ' The subject's full mark stands in for the maximum total and kimtab's row count
                ' for the student count, so MISHSTR's bands are measured per subject.
                Return Trim(MISHSTR(XUHAO, kimtab.Rows(r).Item(kimname), manfen, kimtab.Rows.Count))
            End If
        Next
        Return ""
    End Function

End Class

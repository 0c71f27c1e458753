' Builds score tables for a whole grade or for one class from a source DataTable of student rows,
' and computes grade-wide summary figures. pbjdatatab, allpbjdatatab and allpbjdatatabTF select
' rows in one of two ways. When pbjstr is "全级", they take rows whose class name starts with
' nejstr; otherwise they take rows whose class equals nejstr & pbjstr. Each subject cell becomes a
' Single, with null, blank, "缺考" and "缺" stored as -999 so later steps can skip them with a >= 0
' test. newcoun11 uses pbjdatatab for the grade typed in NEJBOX and writes its results into the
' shared fields ALL_PJF, ALL_HGL, ALL_ISL and ALL_ZXR. sc1_TextChanged fills sc2 to sc11 with a
' sequence that falls by 10 from sc1.
Partial Public Class EXCELQSSCRFR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads score thresholds from the products of maxscr with MFB1 to MFB4, loads whole-grade
    ''' scores for the subjects in mykim, and then sets ALL_PJF, ALL_HGL, ALL_ISL and ALL_ZXR.
    ''' kimcoun sets how many comma-separated entries are read from each text, and index 0 of every
    ''' array is left unused.
    ''' </summary>
    Public Sub newcoun11(ByVal mykim As String, ByVal maxscr As Integer)
        ' Any runtime error is skipped and the next statement runs. This covers the case where a
        ' text holds fewer comma-separated entries than kimcoun, so InStr returns 0 and Mid gets a
        ' negative length.
        On Error Resume Next
        Dim i As Integer = 0, j As Integer = 0, k As Integer = 0, c As Integer = 0, s As String
        Dim disstr As String
        Dim cjstr As String
        Dim mysqlstr As String, spljd As Integer
        Dim MYTAB As DataTable, cjb1(kimcoun) As Integer, cjb2(kimcoun) As Integer, cjb3(kimcoun) As Integer, cjb4(kimcoun) As Integer, TEMP As Integer
        Dim mykmt() As String
        Dim spls(kimcoun) As Integer
        ' Str puts a leading space before a non-negative number, which Trim removes, and the
        ' trailing comma lets the loop find the end of the last entry. If maxscr * MFB1 is 90, the
        ' text is "90," and cjb1(1) becomes 90.
        mysqlstr = Trim(Str(maxscr * MFB1)) & ","
        j = 1
        For TEMP = 1 To kimcoun
            ' spls(0) stays 0 and j is always one past the previous comma. So spls(TEMP) -
            ' spls(TEMP - 1) - 1 is exactly the width of the field that starts at j.
            spls(TEMP) = InStr(j, mysqlstr, ",")
            cjb1(TEMP) = Val(Mid(mysqlstr, j, spls(TEMP) - spls(TEMP - 1) - 1))
            j = spls(TEMP) + 1
        Next TEMP
        ' The same parsing fills cjb2, cjb3 and cjb4. Below, cjb3 is the threshold counted for
        ' ALL_HGL, cjb1 for ALL_ISL and cjb4 for ALL_ZXR.
        mysqlstr = Trim(Str(maxscr * MFB2)) & ","
        j = 1
        For TEMP = 1 To kimcoun
            spls(TEMP) = InStr(j, mysqlstr, ",")
            cjb2(TEMP) = Val(Mid(mysqlstr, j, spls(TEMP) - spls(TEMP - 1) - 1))
            j = spls(TEMP) + 1
        Next TEMP
        mysqlstr = Trim(Str(maxscr * MFB3)) & ","
        j = 1
        For TEMP = 1 To kimcoun
            spls(TEMP) = InStr(j, mysqlstr, ",")
            cjb3(TEMP) = Val(Mid(mysqlstr, j, spls(TEMP) - spls(TEMP - 1) - 1))
            j = spls(TEMP) + 1
        Next TEMP
        mysqlstr = Trim(Str(maxscr * MFB4)) & ","
        j = 1
        For TEMP = 1 To kimcoun
            spls(TEMP) = InStr(j, mysqlstr, ",")
            cjb4(TEMP) = Val(Mid(mysqlstr, j, spls(TEMP) - spls(TEMP - 1) - 1))
            j = spls(TEMP) + 1
        Next TEMP
        ' Rows come from publdatatab for every class whose name starts with the trimmed NEJBOX
        ' text. Absent or blank marks arrive as -999, and rows are sorted by score, highest first.
        MYTAB = pbjdatatab(publdatatab, Trim(NEJBOX.Text), "全级", Trim(mykim))
        ReDim mykmt(kimcoun)
        ' Worked example: mykim "语文,数学" with kimcoun 2 gives the text "语文,数学,". InStr finds commas
        ' at 3 and then 6, so mykmt(1) is "语文" (length 3-0-1) and mykmt(2) is "数学" (length 6-3-1).
        mysqlstr = Trim(mykim) & ","
        j = 1
        For TEMP = 1 To kimcoun
            spls(TEMP) = InStr(j, mysqlstr, ",")
            disstr = Mid(mysqlstr, j, spls(TEMP) - spls(TEMP - 1) - 1)
            mykmt(TEMP) = disstr : '科目表
            j = spls(TEMP) + 1
        Next TEMP
        Dim AJLS(22, kimcoun) As Single, KLS As Single
        Dim R As Integer
        For TEMP = 1 To kimcoun
            ' Only scores of 0 or more enter the sum KLS and the count spljd, which keeps the -999
            ' markers out of both. spljd counts across all subjects, not per subject.
            For R = 0 To MYTAB.Rows.Count - 1 '      求全级主科均分JFB
                If Val(MYTAB.Rows(R)(mykmt(TEMP)).ToString) >= 0 Then
                    KLS = KLS + Val(MYTAB.Rows(R)(mykmt(TEMP)).ToString)
                    spljd = spljd + 1
                End If
            Next R
        Next TEMP
        ' The average is rounded to two places. If spljd is 0, it is 0.
        If spljd <> 0 Then ALL_PJF = Math.Round(KLS / spljd, 2) Else ALL_PJF = 0

        ' A zero average is replaced by 1, so ALL_PJF leaves this method nonzero.
        If ALL_PJF = 0 Then ALL_PJF = 1
        For TEMP = 1 To kimcoun
            ' c restarts at 0 for each subject. With a single subject, 30 of 40 scored rows at or
            ' above cjb3(1) give ALL_HGL = 30 / 40 * 100 = 75.0.
            c = 0
            For R = 0 To MYTAB.Rows.Count - 1
                ' -999 entries fail this test whenever cjb3 is above -999, so absent marks are
                ' never counted here.
                If Val(MYTAB.Rows(R)(mykmt(TEMP)).ToString) >= cjb3(TEMP) Then
                    c = c + 1
                End If
            Next R
        Next TEMP
        If spljd <> 0 Then ALL_HGL = Math.Round((c / spljd) * 100, 1) Else ALL_HGL = 0
        ' A zero rate is stored as 1, just as ALL_ISL and ALL_ZXR are below.
        If ALL_HGL = 0 Then ALL_HGL = 1
        For TEMP = 1 To kimcoun
            c = 0
            For R = 0 To MYTAB.Rows.Count - 1
                ' Same counting as the previous loop, but against cjb1. The result becomes ALL_ISL
                ' as a percentage of spljd, rounded to one decimal place.
                If Val(MYTAB.Rows(R)(mykmt(TEMP)).ToString) >= cjb1(TEMP) Then
                    c = c + 1
                End If
            Next R
        Next TEMP
        If spljd <> 0 Then ALL_ISL = Math.Round((c / spljd) * 100, 1) Else ALL_ISL = 0
        If ALL_ISL = 0 Then ALL_ISL = 1
        For TEMP = 1 To kimcoun
            c = 0
            For R = 0 To MYTAB.Rows.Count - 1 '不及格率
                ' The >= 0 half of the test keeps -999 markers out of this count, so only real
                ' scores below cjb4 are counted.
                If Val(MYTAB.Rows(R)(mykmt(TEMP)).ToString) < cjb4(TEMP) And Val(MYTAB.Rows(R)(mykmt(TEMP)).ToString) >= 0 Then
                    c = c + 1
                End If
            Next R
        Next TEMP
        If spljd <> 0 Then ALL_ZXR = Math.Round((c / spljd) * 100, 1) Else ALL_ZXR = 0
        If ALL_ZXR = 0 Then ALL_ZXR = 1
    End Sub

    ''' <summary>
    ''' Each box takes the value of the box before it minus 10, so sc1 = 100 gives sc2 = 90 down to
    ''' sc11 = 0. Val reads non-numeric text as 0, so sc1 = "abc" gives -10 down to -100.
    ''' </summary>
    Protected Sub sc1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sc1.TextChanged
        sc2.Text = Trim(Val(sc1.Text) - 10)
        sc3.Text = Trim(Val(sc2.Text) - 10)
        sc4.Text = Trim(Val(sc3.Text) - 10)
        sc5.Text = Trim(Val(sc4.Text) - 10)
        sc6.Text = Trim(Val(sc5.Text) - 10)
        sc7.Text = Trim(Val(sc6.Text) - 10)
        sc8.Text = Trim(Val(sc7.Text) - 10)
        sc9.Text = Trim(Val(sc8.Text) - 10)
        sc10.Text = Trim(Val(sc9.Text) - 10)
        sc11.Text = Trim(Val(sc10.Text) - 10)  '计算及格分
    End Sub

    ''' <summary>
    ''' Returns a table of name, class and one Single score column named kimname. It holds either
    ''' every row whose class starts with nejstr (pbjstr "全级") or the rows whose class equals nejstr
    ''' &amp; pbjstr, sorted by score in descending order.
    ''' </summary>
    Function pbjdatatab(ByVal soudata As DataTable, ByVal nejstr As String, ByVal pbjstr As String, ByVal kimname As String) As DataTable
        ' Any runtime error moves on to the next statement instead of leaving the function.
        On Error Resume Next  '以班别考试数据
        Dim MYTAB As New DataTable, i As Integer
        MYTAB.Columns.Add("姓名")
        MYTAB.Columns.Add("班别")

        MYTAB.Columns.Add(kimname, GetType(Single))
        Dim NEWROW As DataRow, myview As DataView

        If pbjstr = "全级" Then
            For i = 0 To soudata.Rows.Count - 1
                ' Prefix test: with nejstr "G1", a class "G103" matches, because Mid takes the
                ' first Len(nejstr) characters.
                If Mid(soudata.Rows(i)("班别"), 1, Len(nejstr)) = nejstr Then       '如果是全级
                    NEWROW = MYTAB.NewRow
                    NEWROW("班别") = soudata.Rows(i)("班别")
                    NEWROW("姓名") = soudata.Rows(i)("姓名")
                    ' Null, blank, "缺考" and "缺" cells all become -999 so callers can drop them
                    ' with a >= 0 check. Any other text goes through Val, so "85.5" becomes 85.5
                    ' and non-numeric text becomes 0.
                    If IsDBNull(soudata.Rows(i)(kimname)) Then
                        NEWROW(kimname) = -999
                    Else
                        If Trim(soudata.Rows(i)(kimname)) = "" Or Trim(soudata.Rows(i)(kimname)) = "缺考" Or Trim(soudata.Rows(i)(kimname)) = "缺" Then
                            NEWROW(kimname) = -999
                        Else
                            NEWROW(kimname) = Val(soudata.Rows(i)(kimname))
                        End If
                    End If
                    MYTAB.Rows.Add(NEWROW)
                End If
            Next i
        Else    '取得某班的数据
            For i = 0 To soudata.Rows.Count - 1
                ' Exact match only: nejstr "G1" with pbjstr "03" selects class "G103" and nothing
                ' else.
                If soudata.Rows(i)("班别") = nejstr & pbjstr Then
                    NEWROW = MYTAB.NewRow
                    NEWROW("班别") = soudata.Rows(i)("班别")
                    NEWROW("姓名") = soudata.Rows(i)("姓名")
                    If IsDBNull(soudata.Rows(i)(kimname)) Then
                        NEWROW(kimname) = -999
                    Else
                        If Trim(soudata.Rows(i)(kimname)) = "" Or Trim(soudata.Rows(i)(kimname)) = "缺考" Or Trim(soudata.Rows(i)(kimname)) = "缺" Then
                            NEWROW(kimname) = -999
                        Else
                            NEWROW(kimname) = Val(soudata.Rows(i)(kimname))
                        End If
                    End If
                    MYTAB.Rows.Add(NEWROW)
                End If
            Next i
        End If
        ' ToTable copies the view's rows in sorted order, so the returned table is ranked highest
        ' score first, with -999 entries last.
        myview = New DataView(MYTAB)
        myview.Sort = Trim(kimname) & " DESC"

        Return myview.ToTable
    End Function

    ''' <summary>
    ''' Builds one unsorted row per selected student, with a Single column for each subject in
    ''' kimdata's 科目 column. A subject listed twice in kimdata makes Columns.Add throw, and nothing
    ''' in this function catches that.
    ''' </summary>
    Function allpbjdatatab(ByVal soudata As DataTable, ByVal nejstr As String, ByVal pbjstr As String, ByVal kimdata As DataTable) As DataTable   '求每班的总均分、级班名
        Dim TMPDATA As New DataTable, TEMPBJ As String, myview As DataView, NEWROW As DataRow
        TMPDATA.Columns.Add("姓名", GetType(String))
        TMPDATA.Columns.Add("班别", GetType(String))

        Dim i As Integer = 0, j As Integer = 0
        For i = 0 To kimdata.Rows.Count - 1
            TMPDATA.Columns.Add(Trim(kimdata.Rows(i)("科目")), GetType(Single))
        Next i
        If pbjstr = "全级" Then
            For j = 0 To soudata.Rows.Count - 1
                ' In both modes, rows with a null class are skipped, and class text is trimmed
                ' before it is compared.
                If IsDBNull(soudata.Rows(j)("班别")) = False Then
                    If Trim(Mid(soudata.Rows(j)("班别"), 1, Len(nejstr))) = nejstr Then       '如果是全级
                        NEWROW = TMPDATA.NewRow
                        NEWROW("班别") = soudata.Rows(j)("班别")
                        NEWROW("姓名") = soudata.Rows(j)("姓名")
                        For i = 0 To kimdata.Rows.Count - 1
                            Dim TEMPKM As String = kimdata.Rows(i)("科目")
                            Dim foun As Boolean = False
                            ' Linear search for a source column whose trimmed name equals the
                            ' subject. If none is found, the cell stays DBNull rather than -999,
                            ' so a subject missing from the source stays distinguishable from an
                            ' absent mark.
                            For i2 As Integer = 0 To soudata.Columns.Count - 1
                                If Trim(soudata.Columns(i2).ColumnName) = TEMPKM Then foun = True : Exit For
                            Next
                            If foun = True Then
                                If IsDBNull(soudata.Rows(j)(TEMPKM)) = True Then
                                    NEWROW(TEMPKM) = -999
                                Else
                                    If Trim(soudata.Rows(j)(TEMPKM)) = "" Or Trim(soudata.Rows(j)(TEMPKM)) = "缺考" Or Trim(soudata.Rows(j)(TEMPKM)) = "缺" Then
                                        NEWROW(TEMPKM) = -999
                                    Else
                                        NEWROW(TEMPKM) = Val(soudata.Rows(j)(TEMPKM))
                                    End If
                                End If
                            Else

                            End If
                        Next i
                        TMPDATA.Rows.Add(NEWROW)
                    End If
                End If
            Next j
        Else
            For j = 0 To soudata.Rows.Count - 1
                If IsDBNull(soudata.Rows(j)("班别")) = False Then
                    ' Per-class mode compares the trimmed class with nejstr & pbjstr exactly.
                    If Trim(soudata.Rows(j)("班别")) = nejstr & pbjstr Then
                        NEWROW = TMPDATA.NewRow
                        NEWROW("班别") = soudata.Rows(j)("班别")
                        NEWROW("姓名") = soudata.Rows(j)("姓名")
                        For i = 0 To kimdata.Rows.Count - 1
                            Dim TEMPKM As String = kimdata.Rows(i)("科目")
                            Dim foun As Boolean = False
                            For i2 As Integer = 0 To soudata.Columns.Count - 1
                                If Trim(soudata.Columns(i2).ColumnName) = TEMPKM Then foun = True : Exit For
                            Next
                            If foun = True Then
                                If IsDBNull(soudata.Rows(j)(TEMPKM)) = True Then        '处理缺考和空项
                                    NEWROW(TEMPKM) = -999
                                Else
                                    If Trim(soudata.Rows(j)(TEMPKM)) = "" Or Trim(soudata.Rows(j)(TEMPKM)) = "缺考" Or Trim(soudata.Rows(j)(TEMPKM)) = "缺" Then
                                        NEWROW(TEMPKM) = -999
                                    Else
                                        NEWROW(TEMPKM) = Val(soudata.Rows(j)(TEMPKM))
                                    End If
                                End If
                            Else

                            End If
                        Next i
                        TMPDATA.Rows.Add(NEWROW)
                    End If
                End If
            Next j
        End If

        Return TMPDATA
    End Function

    ''' <summary>
    ''' Uses the same score conversion as allpbjdatatab, but with two subject lists. The column
    ''' order is: kimdata1 subjects, four 主科 summary columns, kimdata2 subjects, then four overall
    ''' summary columns. The summary columns are created here but left DBNull in every row.
    ''' </summary>
    Function allpbjdatatabTF(ByVal soudata As DataTable, ByVal nejstr As String, ByVal pbjstr As String, ByVal kimdata1 As DataTable, ByVal kimdata2 As DataTable) As DataTable   '求每班的总均、

        Dim TMPDATA As New DataTable, NEWROW As DataRow

        TMPDATA.Columns.Add("姓名")
        TMPDATA.Columns.Add("班别")
        Dim i As Integer = 0, j As Integer = 0
        For i = 0 To kimdata1.Rows.Count - 1
            TMPDATA.Columns.Add(kimdata1.Rows(i)("科目"), GetType(Single))
        Next
        ' A kimdata1 or kimdata2 subject that repeats another subject or matches one of these
        ' summary names makes Columns.Add throw.
        TMPDATA.Columns.Add("主科总分", GetType(Single))
        TMPDATA.Columns.Add("主科均分", GetType(Single))
        TMPDATA.Columns.Add("主科级名", GetType(Single))
        TMPDATA.Columns.Add("主科班名", GetType(Single))
        For i = 0 To kimdata2.Rows.Count - 1
            TMPDATA.Columns.Add(kimdata2.Rows(i)("科目"), GetType(Single))
        Next
        TMPDATA.Columns.Add("总分", GetType(Single))
        TMPDATA.Columns.Add("均分", GetType(Single))
        TMPDATA.Columns.Add("级名", GetType(Single))
        TMPDATA.Columns.Add("班名", GetType(Single))
        If pbjstr = "全级" Then
            For j = 0 To soudata.Rows.Count - 1
                ' Whole-grade mode here compares the class prefix without trimming it and without
                ' first checking for a null class.
                If Mid(soudata.Rows(j)("班别"), 1, Len(nejstr)) = nejstr Then       '如果是全级
                    NEWROW = TMPDATA.NewRow
                    NEWROW("班别") = soudata.Rows(j)("班别")
                    NEWROW("姓名") = soudata.Rows(j)("姓名")
                    For i = 0 To kimdata1.Rows.Count - 1
                        Dim TEMPKM As String = kimdata1.Rows(i)("科目")
                        Dim foun As Boolean = False
                        For i2 As Integer = 0 To soudata.Columns.Count - 1
                            If Trim(soudata.Columns(i2).ColumnName) = TEMPKM Then foun = True : Exit For
                        Next
                        If foun = True Then
                            If IsDBNull(soudata.Rows(j)(TEMPKM)) = True Then        '处理缺考和空项
                                NEWROW(TEMPKM) = -999
                            Else
                                If Trim(soudata.Rows(j)(TEMPKM)) = "" Or Trim(soudata.Rows(j)(TEMPKM)) = "缺考" Or Trim(soudata.Rows(j)(TEMPKM)) = "缺" Then
                                    NEWROW(TEMPKM) = -999
                                Else
                                    NEWROW(TEMPKM) = Val(soudata.Rows(j)(TEMPKM))
                                End If
                            End If
                        Else

                        End If
                    Next
                    ' The second subject list is filled the same way, into the columns added after
                    ' the 主科 summaries.
                    For i = 0 To kimdata2.Rows.Count - 1
                        Dim TEMPKM As String = kimdata2.Rows(i)("科目")
                        Dim foun As Boolean = False
                        For i2 As Integer = 0 To soudata.Columns.Count - 1
                            If Trim(soudata.Columns(i2).ColumnName) = TEMPKM Then foun = True : Exit For
                        Next
                        If foun = True Then
                            If IsDBNull(soudata.Rows(j)(TEMPKM)) = True Then        '处理缺考和空项
                                NEWROW(TEMPKM) = -999
                            Else
                                If Trim(soudata.Rows(j)(TEMPKM)) = "" Or Trim(soudata.Rows(j)(TEMPKM)) = "缺考" Or Trim(soudata.Rows(j)(TEMPKM)) = "缺" Then
                                    NEWROW(TEMPKM) = -999
                                Else
                                    NEWROW(TEMPKM) = Val(soudata.Rows(j)(TEMPKM))
                                End If
                            End If
                        Else

                        End If
                    Next
                    TMPDATA.Rows.Add(NEWROW)
                End If
            Next j
        Else
            For j = 0 To soudata.Rows.Count - 1
                ' Per-class mode requires the class to equal nejstr & pbjstr exactly, with no
                ' trimming.
                If soudata.Rows(j)("班别") = nejstr & pbjstr Then
                    NEWROW = TMPDATA.NewRow
                    NEWROW("班别") = soudata.Rows(j)("班别")
                    NEWROW("姓名") = soudata.Rows(j)("姓名")
                    For i = 0 To kimdata1.Rows.Count - 1
                        Dim TEMPKM As String = kimdata1.Rows(i)("科目")
                        Dim foun As Boolean = False
                        For i2 As Integer = 0 To soudata.Columns.Count - 1
                            If Trim(soudata.Columns(i2).ColumnName) = TEMPKM Then foun = True : Exit For
                        Next
                        If foun = True Then
                            If IsDBNull(soudata.Rows(j)(TEMPKM)) = True Then        '处理缺考和空项
                                NEWROW(TEMPKM) = -999
                            Else
                                If Trim(soudata.Rows(j)(TEMPKM)) = "" Or Trim(soudata.Rows(j)(TEMPKM)) = "缺考" Or Trim(soudata.Rows(j)(TEMPKM)) = "缺" Then
                                    NEWROW(TEMPKM) = -999
                                Else
                                    NEWROW(TEMPKM) = Val(soudata.Rows(j)(TEMPKM))
                                End If
                            End If
                        Else

                        End If
                    Next
                    For i = 0 To kimdata2.Rows.Count - 1
                        Dim TEMPKM As String = kimdata2.Rows(i)("科目")
                        Dim foun As Boolean = False
                        For i2 As Integer = 0 To soudata.Columns.Count - 1
                            If Trim(soudata.Columns(i2).ColumnName) = TEMPKM Then foun = True : Exit For
                        Next
                        If foun = True Then
                            If IsDBNull(soudata.Rows(j)(TEMPKM)) = True Then        '处理缺考和空项
                                NEWROW(TEMPKM) = -999
                            Else
                                If Trim(soudata.Rows(j)(TEMPKM)) = "" Or Trim(soudata.Rows(j)(TEMPKM)) = "缺考" Or Trim(soudata.Rows(j)(TEMPKM)) = "缺" Then
                                    NEWROW(TEMPKM) = -999
                                Else
                                    NEWROW(TEMPKM) = Val(soudata.Rows(j)(TEMPKM))
                                End If
                            End If
                        Else

                        End If
                    Next
                    TMPDATA.Rows.Add(NEWROW)
                End If
            Next j
        End If

        Return TMPDATA
    End Function

End Class

' Builds per-student score tables and grade-wide score statistics from a raw score DataTable.
' pbjdatatab and the two allpbjdatatab variants select source rows by 班别, by prefix when the
' selector is "全级" and by exact class name otherwise, and rewrite each score as a Single. Null,
' blank, "缺考" and "缺" scores become -999, so later code can drop them with a ">= 0" test.
' newcoun11 takes the single-subject, whole-grade table from pbjdatatab and stores four grade-wide
' figures in ALL_PJF, ALL_HGL, ALL_ISL and ALL_ZXR. Those figures use thresholds scaled from
' maxscr by MFB1 to MFB4. sc1_TextChanged keeps ten score boxes in a falling 10-point ladder under
' sc1.
Partial Public Class QSSCRFR
    Inherits System.Windows.Forms.Form

    '班别下重点线

    Sub newcoun11(ByVal mykim As String, ByVal maxscr As Int32)
        ' Any failing statement is skipped and execution continues, so a missing column or an
        ' unparsable field leaves the affected variable at its default of 0 instead of raising.
        On Error Resume Next

        Dim i, ii, j, p, q, ISL, ZXR As Int32, coutstr, strr As String, SUM, avr As Single
        Dim strar(), stra() As String
        Dim dattb1 As DataTable
        ' Rows whose 班别 starts with NEJBOX's trimmed text, with the mykim score sorted high to low
        ' and absent scores already set to -999.
        dattb1 = pbjdatatab(publdatatab, Trim(NEJBOX.Text), "全级", Trim(mykim))

        ' These arrays are indexed from 1 to kimcoun. comcount(0) is never written and stays 0,
        ' and each split loop below relies on that as the position of an imaginary comma before
        ' the first field.
        Dim ISLline(kimcoun), ZXRline(kimcoun), KEYline(kimcoun), PJFline(kimcoun) As Int32
        Dim comcount(kimcoun) As Int32, coutstr1 As String
        Dim ge As Int32

        ' Str puts a leading space before positive numbers, so Trim is needed. A trailing comma is
        ' appended so the last field also ends in a comma. For example, if maxscr*MFB1 is 127.5
        ' the text is "127.5,", and storing Val("127.5") into the Int32 array rounds it to 128.
        coutstr1 = Trim(Str(maxscr * MFB1)) & ","
        ii = 1
        For ge = 1 To kimcoun
            ' Finds the comma that ends field ge, searching from just after the previous comma.
            comcount(ge) = InStr(ii, coutstr1, ",")
            ' The field length is the distance between this comma and the previous one, minus the
            ' comma itself. With "127.5," and ge = 1 that is 6 - 0 - 1 = 5 characters.
            ISLline(ge) = Val(Mid(coutstr1, ii, comcount(ge) - comcount(ge - 1) - 1))
            ii = comcount(ge) + 1
        Next
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        coutstr1 = Trim(Str(maxscr * MFB2)) & ","
        ' Same split, giving ZXRline from maxscr*MFB2.
        ii = 1
        For ge = 1 To kimcoun
            comcount(ge) = InStr(ii, coutstr1, ",")
            ZXRline(ge) = Val(Mid(coutstr1, ii, comcount(ge) - comcount(ge - 1) - 1))
            ii = comcount(ge) + 1
        Next
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        coutstr1 = Trim(Str(maxscr * MFB3)) & ","
        ' Same split, giving KEYline from maxscr*MFB3, the threshold counted for ALL_HGL.
        ii = 1
        For ge = 1 To kimcoun
            comcount(ge) = InStr(ii, coutstr1, ",")
            KEYline(ge) = Val(Mid(coutstr1, ii, comcount(ge) - comcount(ge - 1) - 1))
            ii = comcount(ge) + 1
        Next
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        coutstr1 = Trim(Str(maxscr * MFB4)) & ","
        ' Same split, giving PJFline from maxscr*MFB4, the threshold counted for ALL_ZXR.
        ii = 1
        For ge = 1 To kimcoun
            comcount(ge) = InStr(ii, coutstr1, ",")
            PJFline(ge) = Val(Mid(coutstr1, ii, comcount(ge) - comcount(ge - 1) - 1))
            ii = comcount(ge) + 1
        Next
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        ReDim strar(kimcoun)
        ' Splits the subject list in mykim by comma into strar(1..kimcoun), each entry used as a
        ' column name of dattb1.
        coutstr = Trim(mykim) & ","
        ii = 1
        For q = 1 To kimcoun
            comcount(q) = InStr(ii, coutstr, ",")
            strr = Mid(coutstr, ii, comcount(q) - comcount(q - 1) - 1)
            strar(q) = strr
            ii = comcount(q) + 1
        Next
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim jg(22, kimcoun) As Single, q1 As Int32
        ' ge is reused here to count valid scores across all subjects. It is the common divisor
        ' for all four results below.
        ge = 0
        For j = 1 To kimcoun
            For i = 0 To dattb1.Rows.Count - 1
                ' The ">= 0" test drops the -999 entries pbjdatatab writes for absent students.
                If Val(dattb1.Rows(i).Item(strar(j)).ToString) >= 0 Then
                    SUM = SUM + Val(dattb1.Rows(i).Item(strar(j)).ToString)
                    ge = ge + 1
                End If
            Next
        Next
        ' For example, scores 80, 90 and -999 give SUM = 170 and ge = 2, so ALL_PJF = 85.00. With
        ' no valid score the average is 0.
        If ge <> 0 Then ALL_PJF = Math.Round(SUM / ge, 2) Else ALL_PJF = 0
        ' A computed 0 is always stored as 1, so ALL_PJF never ends up 0.
        If ALL_PJF = 0 Then ALL_PJF = 1
        For j = 1 To kimcoun
            q1 = 0
            For i = 0 To dattb1.Rows.Count - 1
                ' An absent student's -999 can only reach KEYline if the threshold is negative.
                If Val(dattb1.Rows(i).Item(strar(j)).ToString) >= KEYline(j) Then q1 = q1 + 1
            Next
        Next
        ' Percentage of valid scores at or above KEYline, rounded to one decimal. For example, q1
        ' = 3 and ge = 4 gives 75.0.
        If ge <> 0 Then ALL_HGL = Math.Round(q1 / ge * 100, 1) Else ALL_HGL = 0
        ' As with ALL_PJF, a result of 0 is stored as 1.
        If ALL_HGL = 0 Then ALL_HGL = 1
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        For j = 1 To kimcoun
            q1 = 0
            For i = 0 To dattb1.Rows.Count - 1
                ' Counts scores reaching ISLline, the threshold taken from MFB1.
                If Val(dattb1.Rows(i).Item(strar(j)).ToString) >= ISLline(j) Then q1 = q1 + 1
            Next
        Next
        ' Percentage over the same ge divisor, rounded to one decimal, with 0 replaced by 1 on the
        ' next line.
        If ge <> 0 Then ALL_ISL = Math.Round(q1 / ge * 100, 1) Else ALL_ISL = 0
        If ALL_ISL = 0 Then ALL_ISL = 1
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        For j = 1 To kimcoun
            q1 = 0
            For i = 0 To dattb1.Rows.Count - 1
                ' Counts scores below PJFline. The second test keeps -999 absences from being
                ' counted as low scores.
                If Val(dattb1.Rows(i).Item(strar(j)).ToString) < PJFline(j) And Val(dattb1.Rows(i).Item(strar(j)).ToString) >= 0 Then
                    q1 = q1 + 1
                End If
            Next
        Next
        ' Percentage of valid scores below PJFline, rounded to one decimal. Like the other
        ' results, 0 is stored as 1.
        If ge <> 0 Then ALL_ZXR = Math.Round(q1 / ge * 100, 1) Else ALL_ZXR = 0
        If ALL_ZXR = 0 Then ALL_ZXR = 1
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    End Sub

    ''' <summary>
    ''' Each box is set 10 below the box before it. For example, sc1 = "100" gives sc2 to sc11 as
    ''' "90" down to "0". Non-numeric text in sc1 reads as 0, giving "-10" to "-100".
    ''' </summary>
    Protected Sub sc1_TextChanged(sender As Object, e As EventArgs) Handles sc1.TextChanged
        sc2.Text = Trim(Val(sc1.Text) - 10)
        sc3.Text = Trim(Val(sc2.Text) - 10)
        sc4.Text = Trim(Val(sc3.Text) - 10)
        sc5.Text = Trim(Val(sc4.Text) - 10)
        sc6.Text = Trim(Val(sc5.Text) - 10)
        sc7.Text = Trim(Val(sc6.Text) - 10)
        sc8.Text = Trim(Val(sc7.Text) - 10)
        sc9.Text = Trim(Val(sc8.Text) - 10)
        sc10.Text = Trim(Val(sc9.Text) - 10)
        sc11.Text = Trim(Val(sc10.Text) - 10)
    End Sub

    ''' <summary>
    ''' Returns a new table with 姓名, 班别 and a Single column named kimname, sorted by that score
    ''' descending. Unparsable or missing scores are stored as -999, so they sort to the bottom.
    ''' </summary>
    Function pbjdatatab(ByVal soudata As DataTable, ByVal nejstr As String, ByVal pbjstr As String, ByVal kimname As String) As DataTable
        ' Errors are swallowed, so a row that fails partway may be skipped or left partly filled
        ' while the loop continues.
        On Error Resume Next
        Dim i As Integer
        Dim tmptab As DataTable = New DataTable
        Dim tmprow As DataRow
        tmptab.Columns.Add("姓名")
        tmptab.Columns.Add("班别")
        tmptab.Columns.Add(kimname, GetType(Single))
        ' "全级" selects every class whose 班别 starts with nejstr. Any other pbjstr selects the one
        ' class named nejstr & pbjstr.
        If pbjstr = "全级" Then
            For i = 0 To soudata.Rows.Count - 1
                ' Prefix test without trimming, so a 班别 with leading spaces does not match.
                If Mid(soudata.Rows(i).Item("班别"), 1, Len(nejstr)) = nejstr Then
                    tmprow = tmptab.NewRow
                    tmprow("班别") = soudata.Rows(i).Item("班别")
                    tmprow("姓名") = soudata.Rows(i).Item("姓名")
                    ' DBNull, blank, "缺考" and "缺" are all stored as -999. Callers use that
                    ' sentinel to leave these students out of averages and counts.
                    If IsDBNull(soudata.Rows(i).Item(kimname)) Then
                        tmprow(kimname) = -999
                    Else
                        If Trim(soudata.Rows(i).Item(kimname)) = "" Or Trim(soudata.Rows(i).Item(kimname)) = "缺考" Or Trim(soudata.Rows(i).Item(kimname)) = "缺" Then
                            tmprow(kimname) = -999
                        Else
                            ' Val reads only the leading numeric part of the text, so "87.5 "
                            ' gives 87.5 and text with no leading digits gives 0.
                            tmprow(kimname) = Val(soudata.Rows(i).Item(kimname))
                        End If
                    End If
                    tmptab.Rows.Add(tmprow)
                End If
            Next
        Else
            For i = 0 To soudata.Rows.Count - 1
                ' Exact comparison. For example, nejstr "A" and pbjstr "1" match only 班别 "A1".
                If soudata.Rows(i).Item("班别") = nejstr & pbjstr Then
                    tmprow = tmptab.NewRow
                    tmprow("班别") = soudata.Rows(i).Item("班别")
                    tmprow("姓名") = soudata.Rows(i).Item("姓名")
                    If IsDBNull(soudata.Rows(i).Item(kimname)) Then
                        tmprow(kimname) = -999
                    Else
                        If Trim(soudata.Rows(i).Item(kimname)) = "" Or Trim(soudata.Rows(i).Item(kimname)) = "缺考" Or Trim(soudata.Rows(i).Item(kimname)) = "缺" Then
                            tmprow(kimname) = -999
                        Else
                            tmprow(kimname) = Val(soudata.Rows(i).Item(kimname))
                        End If
                    End If
                    tmptab.Rows.Add(tmprow)
                End If
            Next
        End If
        ' The DataView sort puts the highest scores first, and ToTable returns the rows in that
        ' order.
        Dim tmpdataview As DataView = New DataView(tmptab)
        tmpdataview.Sort = Trim(kimname) & " DESC"
        pbjdatatab = tmpdataview.ToTable
    End Function

    ''' <summary>
    ''' Builds a table with 姓名, 班别 and one Single column per 科目 row of kimdata, in kimdata's order.
    ''' Rows keep the source order with no sorting. No error handler is set, so exceptions reach the
    ''' caller.
    ''' </summary>
    Function allpbjdatatab(ByVal soudata As DataTable, ByVal nejstr As String, ByVal pbjstr As String, ByVal kimdata As DataTable) As DataTable  '添加全部成绩
        Dim restmptab As DataTable = New DataTable
        Dim restmprow As DataRow
        Dim i, r As Integer
        Dim kimmcheck As Boolean

        restmptab.Columns.Add("姓名", GetType(String))
        restmptab.Columns.Add("班别", GetType(String))

        i = 0
        r = 0

        For i = 0 To kimdata.Rows.Count - 1
            ' Column names are trimmed here. The per-row lookup below uses the untrimmed 科目 text,
            ' so a 科目 with surrounding spaces fails that lookup.
            restmptab.Columns.Add(Trim(kimdata.Rows(i).Item("科目")), GetType(Single))
        Next

        If pbjstr = "全级" Then
            For r = 0 To soudata.Rows.Count - 1
                ' Rows with a null 班别 are skipped before any string test is made on them.
                If Not IsDBNull(soudata.Rows(r).Item("班别")) Then

                    ' In whole-grade mode the prefix of 班别 is trimmed before comparing with
                    ' nejstr.
                    If Trim(Mid(soudata.Rows(r).Item("班别"), 1, Len(nejstr))) = nejstr Then
                        restmprow = restmptab.NewRow
                        restmprow("班别") = soudata.Rows(r).Item("班别")
                        restmprow("姓名") = soudata.Rows(r).Item("姓名")

                        For i = 0 To kimdata.Rows.Count - 1
                            Dim tmpstr As String = kimdata.Rows(i).Item("科目")
                            kimmcheck = False
                            ' Scans soudata's columns for one whose trimmed name equals the
                            ' subject. If none is found, the cell is left DBNull rather than -999,
                            ' so a missing subject reads differently from an absence.
                            For kk = 0 To soudata.Columns.Count - 1
                                If Trim(soudata.Columns(kk).ColumnName) = tmpstr Then
                                    kimmcheck = True : Exit For
                                End If
                            Next

                            If kimmcheck Then
                                If IsDBNull(soudata.Rows(r).Item(tmpstr)) Then
                                    restmprow(tmpstr) = -999
                                Else
                                    ' Same absence rule as pbjdatatab: blank, "缺考" and "缺" become
                                    ' -999.
                                    If Trim(soudata.Rows(r).Item(tmpstr)) = "" Or Trim(soudata.Rows(r).Item(tmpstr)) = "缺考" Or Trim(soudata.Rows(r).Item(tmpstr)) = "缺" Then
                                        restmprow(tmpstr) = -999
                                    Else
                                        restmprow(tmpstr) = Val(soudata.Rows(r).Item(tmpstr))
                                    End If
                                End If
                            Else
                            End If
                        Next

                        ' Each selected row is added once, whether or not any subject column was
                        ' found.
                        restmptab.Rows.Add(restmprow)
                    End If
                End If
            Next
        Else
            For r = 0 To soudata.Rows.Count - 1
                If Not IsDBNull(soudata.Rows(r).Item("班别")) Then
                    ' Class mode compares the trimmed 班别 to nejstr & pbjstr exactly.
                    If Trim(soudata.Rows(r).Item("班别")) = nejstr & pbjstr Then
                        restmprow = restmptab.NewRow
                        restmprow("班别") = soudata.Rows(r).Item("班别")
                        restmprow("姓名") = soudata.Rows(r).Item("姓名")

                        For i = 0 To kimdata.Rows.Count - 1
                            Dim tmpstr As String = kimdata.Rows(i).Item("科目")
                            kimmcheck = False
                            For kk = 0 To soudata.Columns.Count - 1
                                If Trim(soudata.Columns(kk).ColumnName) = tmpstr Then
                                    kimmcheck = True : Exit For
                                End If
                            Next

                            If kimmcheck Then
                                If IsDBNull(soudata.Rows(r).Item(tmpstr)) Then
                                    restmprow(tmpstr) = -999
                                Else
                                    If Trim(soudata.Rows(r).Item(tmpstr)) = "" Or Trim(soudata.Rows(r).Item(tmpstr)) = "缺考" Or Trim(soudata.Rows(r).Item(tmpstr)) = "缺" Then
                                        restmprow(tmpstr) = -999
                                    Else
                                        restmprow(tmpstr) = Val(soudata.Rows(r).Item(tmpstr))
                                    End If
                                End If
                            Else
                            End If
                        Next

                        restmptab.Rows.Add(restmprow)

                    End If
                End If
            Next
        End If

        ' The result has no sorting and no sentinel for columns missing from soudata.
        allpbjdatatab = restmptab

    End Function

    ''' <summary>
    ''' The column layout is name and class, then the kimdata1 subjects, then four 主科 summary
    ''' columns, then the kimdata2 subjects, then four overall summary columns. This method fills
    ''' only the subject cells, leaving the eight summary columns DBNull.
    ''' </summary>
    Function allpbjdatatabTF(ByVal soudata As DataTable, ByVal nejstr As String, ByVal pbjstr As String, ByVal kimdata1 As DataTable, ByVal kimdata2 As DataTable) As DataTable  '总分在前
        Dim restmptab As DataTable = New DataTable
        Dim restmprow As DataRow
        Dim i, r As Integer
        Dim kimmcheck As Boolean

        restmptab.Columns.Add("姓名")
        restmptab.Columns.Add("班别")

        For i = 0 To kimdata1.Rows.Count - 1
            ' A subject name appearing twice across kimdata1 and kimdata2, or matching a summary
            ' column name, makes Columns.Add throw and ends the method.
            restmptab.Columns.Add(kimdata1.Rows(i).Item("科目"), GetType(Single))
        Next
        ' Holds 主科 totals, averages and grade and class ranks, created here as empty Single
        ' columns.
        restmptab.Columns.Add("主科总分", GetType(Single))
        restmptab.Columns.Add("主科均分", GetType(Single))
        restmptab.Columns.Add("主科级名", GetType(Single))
        restmptab.Columns.Add("主科班名", GetType(Single))
        For i = 0 To kimdata2.Rows.Count - 1
            restmptab.Columns.Add(kimdata2.Rows(i).Item("科目"), GetType(Single))
        Next
        ' The overall total, average and rank columns follow the second subject group.
        restmptab.Columns.Add("总分", GetType(Single))
        restmptab.Columns.Add("均分", GetType(Single))
        restmptab.Columns.Add("级名", GetType(Single))
        restmptab.Columns.Add("班名", GetType(Single))

        If pbjstr = "全级" Then
            For r = 0 To soudata.Rows.Count - 1
                ' Unlike allpbjdatatab, the prefix test here has no null guard and no trim, so a
                ' null 班别 raises an exception.
                If Mid(soudata.Rows(r).Item("班别"), 1, Len(nejstr)) = nejstr Then
                    restmprow = restmptab.NewRow
                    restmprow("班别") = soudata.Rows(r).Item("班别")
                    restmprow("姓名") = soudata.Rows(r).Item("姓名")

                    ' The first subject group is filled with the same column check and -999 rule
                    ' as allpbjdatatab.
                    For i = 0 To kimdata1.Rows.Count - 1
                        Dim tmpstr As String = kimdata1.Rows(i).Item("科目")
                        kimmcheck = False
                        For kk = 0 To soudata.Columns.Count - 1
                            If Trim(soudata.Columns(kk).ColumnName) = tmpstr Then
                                kimmcheck = True : Exit For
                            End If
                        Next

                        If kimmcheck Then
                            If IsDBNull(soudata.Rows(r).Item(tmpstr)) Then
                                restmprow(tmpstr) = -999
                            Else
                                If Trim(soudata.Rows(r).Item(tmpstr)) = "" Or Trim(soudata.Rows(r).Item(tmpstr)) = "缺考" Or Trim(soudata.Rows(r).Item(tmpstr)) = "缺" Then
                                    restmprow(tmpstr) = -999
                                Else
                                    restmprow(tmpstr) = Val(soudata.Rows(r).Item(tmpstr))
                                End If
                            End If
                        Else
                        End If
                    Next

                    ' The second subject group repeats the same lookup and sentinel handling for
                    ' kimdata2.
                    For i = 0 To kimdata2.Rows.Count - 1
                        Dim tmpstr As String = kimdata2.Rows(i).Item("科目")
                        kimmcheck = False
                        For kk = 0 To soudata.Columns.Count - 1
                            If Trim(soudata.Columns(kk).ColumnName) = tmpstr Then
                                kimmcheck = True : Exit For
                            End If
                        Next

                        If kimmcheck Then
                            If IsDBNull(soudata.Rows(r).Item(tmpstr)) Then
                                restmprow(tmpstr) = -999
                            Else
                                If Trim(soudata.Rows(r).Item(tmpstr)) = "" Or Trim(soudata.Rows(r).Item(tmpstr)) = "缺考" Or Trim(soudata.Rows(r).Item(tmpstr)) = "缺" Then
                                    restmprow(tmpstr) = -999
                                Else
                                    restmprow(tmpstr) = Val(soudata.Rows(r).Item(tmpstr))
                                End If
                            End If
                        Else
                        End If
                    Next

                    restmptab.Rows.Add(restmprow)
                End If
            Next
        Else
            For r = 0 To soudata.Rows.Count - 1
                ' Exact class match with no trim and no null guard on 班别.
                If soudata.Rows(r).Item("班别") = nejstr & pbjstr Then
                    restmprow = restmptab.NewRow
                    restmprow("班别") = soudata.Rows(r).Item("班别")
                    restmprow("姓名") = soudata.Rows(r).Item("姓名")

                    For i = 0 To kimdata1.Rows.Count - 1
                        Dim tmpstr As String = kimdata1.Rows(i).Item("科目")
                        kimmcheck = False
                        For kk = 0 To soudata.Columns.Count - 1
                            If Trim(soudata.Columns(kk).ColumnName) = tmpstr Then
                                kimmcheck = True : Exit For
                            End If
                        Next

                        If kimmcheck Then
                            If IsDBNull(soudata.Rows(r).Item(tmpstr)) Then
                                restmprow(tmpstr) = -999
                            Else
                                If Trim(soudata.Rows(r).Item(tmpstr)) = "" Or Trim(soudata.Rows(r).Item(tmpstr)) = "缺考" Or Trim(soudata.Rows(r).Item(tmpstr)) = "缺" Then
                                    restmprow(tmpstr) = -999
                                Else
                                    restmprow(tmpstr) = Val(soudata.Rows(r).Item(tmpstr))
                                End If
                            End If
                        Else
                        End If
                    Next

                    For i = 0 To kimdata2.Rows.Count - 1
                        Dim tmpstr As String = kimdata2.Rows(i).Item("科目")
                        kimmcheck = False
                        For kk = 0 To soudata.Columns.Count - 1
                            If Trim(soudata.Columns(kk).ColumnName) = tmpstr Then
                                kimmcheck = True : Exit For
                            End If
                        Next

                        If kimmcheck Then
                            If IsDBNull(soudata.Rows(r).Item(tmpstr)) Then
                                restmprow(tmpstr) = -999
                            Else
                                If Trim(soudata.Rows(r).Item(tmpstr)) = "" Or Trim(soudata.Rows(r).Item(tmpstr)) = "缺考" Or Trim(soudata.Rows(r).Item(tmpstr)) = "缺" Then
                                    restmprow(tmpstr) = -999
                                Else
                                    restmprow(tmpstr) = Val(soudata.Rows(r).Item(tmpstr))
                                End If
                            End If
                        Else
                        End If
                    Next

                    restmptab.Rows.Add(restmprow)
                End If
            Next
        End If

        ' Rows keep the source order, and the summary columns are still empty on return.
        allpbjdatatabTF = restmptab

    End Function

End Class

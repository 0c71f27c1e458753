' Builds a per-class score summary for the subjects in mykim as a DataTable with 32 labelled rows
' and one column per class. newcoun first calls newcoun11, reads the class count from PBJ, and
' keeps only the class labels for which pbjdatatab returns rows. For each kept class it derives
' the pass, good, excellent and struggling cut-offs from maxscr and the MFB1 to MFB4 factors, and
' counts, averages and bands the scores using the sc1 to sc11 boxes. It then computes a weighted
' composite against ALL_PJF, ALL_HGL, ALL_ISL and ALL_ZXR and looks up the teacher in JCBW2. Band
' labels and counts also go into the shared MYPPPSTRING and MYPPPDATA arrays, so after the call
' they hold the figures of the last class processed.
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.Util
Partial Public Class EXCELQSSCRFR
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Returns Nothing when PBJ is empty, otherwise the 32-row table built at the end; mykim is a
    ''' comma-separated list of subject column names, and maxscr is multiplied by each MFB factor to
    ''' get that band's cut-off score.
    ''' </summary>
    Function newcoun(ByVal mykim As String, ByVal maxscr As Integer) As DataTable
        ' Every failing statement is skipped and execution resumes at the next one, so a bad
        ' index, missing column or failed query leaves the affected cell unset instead of aborting
        ' the whole summary.
        On Error Resume Next
        Call newcoun11(mykim, maxscr)
        Dim mynoj, i, j, tempmnoj, myjg As Integer
        Dim pjff, hglf, islf, zxbbl As Double
        pjff = 0
        hglf = 0
        islf = 0
        zxbbl = 0
        Dim mycount As Integer
        Dim mycountx As String  'mycount 百分比
        Dim mybgt As String
        Dim ALL_BANJI_STRING As String
        Dim ALL_Banji_GS As Integer
        mybgt = Trim(NEJBOX.Text)
        ALL_BANJI_STRING = ""
        ALL_Banji_GS = 0
        '*************************************************************
        my_sql = "SELECT * FROM PBJ "
        ' PBJ supplies the class count; an empty table stops here with a message, so callers must
        ' cope with a Nothing result.
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入班级数据")
            Return Nothing
        Else

        End If
        '*************************************************************
        Dim pbjtable As New DataTable()
        pbjtable.Columns.Add(("班级"))
        '''''''''''''''''''''''''''''''''''''''''''''''''''''
        If adonej.Rows.Count <> 0 Then
            Dim bszs As Integer
            ' Only the first PBJ row's 班数 value is used; for example 3 yields the labels "(1)",
            ' "(2)", "(3)" and then "全级" as a fourth row.
            bszs = adonej.Rows(0).Item("班数")
            For z As Integer = 1 To bszs
                Dim newbj As DataRow = pbjtable.NewRow()
                newbj.Item("班级") = "(" & z & ")"
                pbjtable.Rows.Add(newbj)
            Next
            Dim newqj As DataRow = pbjtable.NewRow()
            newqj.Item("班级") = "全级"
            pbjtable.Rows.Add(newqj)
        End If

        '####################################################################
        For i = 0 To pbjtable.Rows.Count - 1
            ' First pass only counts classes that have result rows, so that the arrays below can
            ' be sized; classes with no rows get no column in the output.
            Dim adoxjt As DataTable = pbjdatatab(publdatatab, Trim(NEJBOX.Text), pbjtable.Rows(i).Item("班级"), Trim(mykim))
            If adoxjt.Rows.Count <> 0 Then
                ALL_Banji_GS = ALL_Banji_GS + 1
                If ALL_BANJI_STRING = "" Then
                    ALL_BANJI_STRING = pbjtable.Rows(i).Item("班级") & ","
                Else
                    ALL_BANJI_STRING = ALL_BANJI_STRING & pbjtable.Rows(i).Item("班级") & ","
                End If
            End If
        Next
        ' Column 0 holds the row labels and columns 1 to ALL_Banji_GS hold one class each; rows 0
        ' to 31 match the 32 rows copied into the output table.
        Dim newstring(0 To 31, 0 To ALL_Banji_GS) As String
        Dim mynoname(0 To ALL_Banji_GS) As String
        Dim mypbjnumber(0 To ALL_Banji_GS) As Integer   '班级考号数目
        '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
        i = 1
        ' Second pass repeats the same pbjdatatab calls in the same order, so
        ' mynoname(1..ALL_Banji_GS) lines up with the count taken above.
        For j = 0 To pbjtable.Rows.Count - 1
            Dim adoxjt As DataTable = pbjdatatab(publdatatab, Trim(NEJBOX.Text), pbjtable.Rows(j).Item("班级"), Trim(mykim))
            If adoxjt.Rows.Count <> 0 Then
                mynoname(i) = pbjtable.Rows(j).Item("班级")
                i = i + 1
            End If
        Next

        For mynoj = 1 To ALL_Banji_GS
            ' Everything below runs once per kept class, using that class's rows in adoxjt, and
            ' fills column mynoj of newstring.
            Dim adoxjt As DataTable = pbjdatatab(publdatatab, Trim(NEJBOX.Text), mynoname(mynoj), Trim(mykim))
            Dim order_s(0 To kimcoun) As Integer    'order_s(1) 存储第1科目第一个逗号的位置
            Dim LHYL(0 To kimcoun) As Integer
            Dim IHGL(0 To kimcoun) As Integer
            Dim isl(0 To kimcoun) As Integer
            Dim ncprc(0 To kimcoun) As Integer
            Dim kms As Integer
            Dim mystring1 As String

            '分类取值并写在DATATABLE表中**************************************************************
            mystring1 = Trim(Str(maxscr * MFB1)) + ","
            kms = 1      '科目数  order_s(2) 存储分割第二科目的逗号的位置
            For i = 1 To kimcoun
                order_s(i) = InStr(kms, mystring1, ",")
                ' order_s(0) is never set and stays 0, so the first field length is order_s(1) -
                ' 1; in "85," the comma is at 3, giving Mid(s, 1, 2) = "85".
                LHYL(i) = Val(Mid(mystring1, kms, order_s(i) - order_s(i - 1) - 1))
                kms = order_s(i) + 1
            Next

            mystring1 = Trim(Str(maxscr * MFB2)) + ","
            kms = 1      '科目数
            For i = 1 To kimcoun
                order_s(i) = InStr(kms, mystring1, ",")
                IHGL(i) = Val(Mid(mystring1, kms, order_s(i) - order_s(i - 1) - 1))
                kms = order_s(i) + 1
            Next

            mystring1 = Trim(Str(maxscr * MFB3)) + ","
            kms = 1      '科目数
            For i = 1 To kimcoun
                order_s(i) = InStr(kms, mystring1, ",")
                isl(i) = Val(Mid(mystring1, kms, order_s(i) - order_s(i - 1) - 1))
                kms = order_s(i) + 1
            Next

            mystring1 = Trim(Str(maxscr * MFB4)) + ","
            kms = 1      '科目数
            For i = 1 To kimcoun
                order_s(i) = InStr(kms, mystring1, ",")
                ncprc(i) = Val(Mid(mystring1, kms, order_s(i) - order_s(i - 1) - 1))
                kms = order_s(i) + 1
            Next
            Dim mstrings(0 To 22, 0 To kimcoun) As Single
            Dim kmmz(0 To kimcoun) As String
            Dim k_fcn As Integer
            ' Splits mykim the same way into the subject column names used as item keys in every
            ' loop below.
            mystring1 = Trim(mykim) + ","
            kms = 1      '科目数
            For i = 1 To kimcoun
                order_s(i) = InStr(kms, mystring1, ",")
                k_fcn = order_s(i) - order_s(i - 1) - 1
                Dim k_ffn As String
                k_ffn = Mid(mystring1, kms, k_fcn)
                kmmz(i) = k_ffn
                kms = order_s(i) + 1
            Next

            newstring(0, 0) = "应考人数"
            newstring(0, mynoj) = Str(adoxjt.Rows.Count) '总人数%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%

            newstring(1, 0) = "实考人数"
            Dim skr As Integer
            skr = 0
            newstring(2, 0) = "总  分"
            Dim ZFsum As Double
            ZFsum = 0
            ' Val of a blank cell is 0, so a blank counts as sat; only negative marks are left
            ' out. skr counts one entry per student per subject, not per student.
            For j = 1 To kimcoun
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= 0 Then
                        ZFsum = ZFsum + Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString)
                        skr = skr + 1
                    Else

                    End If
                Next
            Next  '实考人数
            newstring(1, mynoj) = Str(skr)
            newstring(2, mynoj) = Str(ZFsum)

            newstring(3, 0) = "平均分"
            If skr <> 0 Then
                ' pjff keeps the rounded average for the composite in row 30; when skr is 0 the
                ' cell stays unset and no division happens.
                newstring(3, mynoj) = Str(System.Math.Round(ZFsum / skr, 2))
                pjff = System.Math.Round(ZFsum / skr, 2)
            End If

            newstring(4, 0) = "标准差"
            Dim bzc As Single
            For j = 1 To kimcoun
                bzc = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= 0 Then
                        ' Sums squared deviations from the mean ZFsum / skr and divides by skr
                        ' below, which gives a population standard deviation.
                        bzc = bzc + (Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) - ZFsum / skr) ^ 2
                    End If
                Next
            Next
            If skr <> 0 Then
                newstring(4, mynoj) = Str(System.Math.Round(System.Math.Sqrt(bzc / skr), 2)) '%%%%%%%%%%%%%%%%%%%%%%%%%%%%%
            End If

            newstring(5, 0) = "中位数"
            ' zws collects every non-negative score and is handed to the form's zws function,
            ' whose result fills the 中位数 row.
            Dim zws(0 To 0) As Single
            For j = 1 To kimcoun
                Dim zwss As Integer
                zwss = 1
                Dim k As Integer
                For k = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(k).Item(kmmz(j)).ToString) >= 0 Then
                        If zwss = 1 Then
                            zws(0) = adoxjt.Rows(k).Item(kmmz(j)).ToString
                        Else
                            Dim newjg As Integer
                            ' Each new score copies the array into one that is one element longer
                            ' and back again, so collecting n scores costs on the order of n
                            ' squared copies.
                            newjg = zws.Length
                            Dim newarray() As Single
                            ReDim newarray(0 To newjg)
                            For i = 0 To zws.Length - 1
                                newarray(i) = zws(i)
                            Next
                            ReDim zws(0 To newjg)
                            For i = 0 To zws.Length - 1
                                zws(i) = newarray(i)
                            Next
                            zws(newjg) = adoxjt.Rows(k).Item(kmmz(j)).ToString
                        End If
                        zwss = zwss + 1
                    End If
                Next
            Next
            '*******************************************************
            newstring(5, mynoj) = Me.zws(zws)
            '*******************************************************

            newstring(6, 0) = "最高分"
            Dim tempscore As Single
            Dim maxscore As Single
            ' maxscore starts at 0, so with no non-negative scores the highest score shows as 0.
            For j = 1 To kimcoun
                tempscore = 0
                maxscore = 0
                Dim k As Integer
                For k = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(k).Item(kmmz(j)).ToString) >= 0 Then
                        tempscore = Val(adoxjt.Rows(k).Item(kmmz(j)).ToString)
                        If tempscore >= maxscore Then
                            maxscore = tempscore
                        End If
                    End If
                Next
            Next
            newstring(6, mynoj) = Str(System.Math.Round(maxscore, 1))

            newstring(7, 0) = "最低分"
            Dim minscore As Single
            For j = 1 To kimcoun
                tempscore = 0
                minscore = 0
                Dim k As Integer
                For k = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(k).Item(kmmz(j)).ToString) >= 0 Then
                        tempscore = Val(adoxjt.Rows(k).Item(kmmz(j)).ToString)
                        ' The minimum is seeded from the first row rather than from a fixed value,
                        ' so any later lower score replaces it.
                        If k = 0 Then
                            minscore = tempscore
                        Else
                            If tempscore <= minscore Then
                                minscore = tempscore
                            End If
                        End If
                    End If
                Next
            Next   '中等分
            newstring(7, mynoj) = Str(System.Math.Round(minscore, 1))  '%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%
            ' Rows 8 to 19 are score bands taken from the sc1 to sc11 boxes, which the comparisons
            ' treat as descending cut-offs.
            newstring(8, 0) = Trim(sc1.Text) & "分以上"
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    ' The top band counts every score at or above sc1, with no upper limit.
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= Val(Trim(sc1.Text)) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(8, mynoj) = Str(mycount)
            ' Slots 1 to 12 of MYPPPSTRING and MYPPPDATA get the same label and count as rows 8 to
            ' 19; each class overwrites them.
            MYPPPSTRING(1) = Trim(sc1.Text) & "分以上"
            MYPPPDATA(1) = mycount
            newstring(9, 0) = Trim(sc1.Text) & "--" + Trim(sc2.Text)
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    ' Middle bands are half-open: a score equal to sc2 falls in this band, and a
                    ' score equal to sc1 falls in the band above.
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= Val(Trim(sc2.Text)) And Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) < Val(Trim(sc1.Text)) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(9, mynoj) = Str(mycount)
            MYPPPSTRING(2) = Trim(sc1.Text) & "--" & Trim(sc2.Text)
            MYPPPDATA(2) = mycount

            newstring(10, 0) = Trim(sc2.Text) & "--" + Trim(sc3.Text)
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= Val(Trim(sc3.Text)) And Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) < Val(Trim(sc2.Text)) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(10, mynoj) = Str(mycount)
            MYPPPSTRING(3) = Trim(sc2.Text) & "--" & Trim(sc3.Text)
            MYPPPDATA(3) = mycount
            newstring(11, 0) = Trim(sc3.Text) & "--" + Trim(sc4.Text)
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= Val(Trim(sc4.Text)) And Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) < Val(Trim(sc3.Text)) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(11, mynoj) = Str(mycount)
            MYPPPSTRING(4) = Trim(sc3.Text) & "--" & Trim(sc4.Text)
            MYPPPDATA(4) = mycount
            newstring(12, 0) = Trim(sc4.Text) & "--" + Trim(sc5.Text)
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= Val(Trim(sc5.Text)) And Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) < Val(Trim(sc4.Text)) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(12, mynoj) = Str(mycount)
            MYPPPSTRING(5) = Trim(sc4.Text) & "--" & Trim(sc5.Text)
            MYPPPDATA(5) = mycount
            newstring(13, 0) = Trim(sc5.Text) & "--" + Trim(sc6.Text)
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= Val(Trim(sc6.Text)) And Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) < Val(Trim(sc5.Text)) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(13, mynoj) = Str(mycount)
            MYPPPSTRING(6) = Trim(sc5.Text) & "--" & Trim(sc6.Text)
            MYPPPDATA(6) = mycount
            newstring(14, 0) = Trim(sc6.Text) & "--" + Trim(sc7.Text)
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= Val(Trim(sc7.Text)) And Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) < Val(Trim(sc6.Text)) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(14, mynoj) = Str(mycount)
            MYPPPSTRING(7) = Trim(sc6.Text) & "--" & Trim(sc7.Text)
            MYPPPDATA(7) = mycount
            newstring(15, 0) = Trim(sc7.Text) & "--" + Trim(sc8.Text)
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= Val(Trim(sc8.Text)) And Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) < Val(Trim(sc7.Text)) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(15, mynoj) = Str(mycount)
            MYPPPSTRING(8) = Trim(sc7.Text) & "--" & Trim(sc8.Text)
            MYPPPDATA(8) = mycount
            newstring(16, 0) = Trim(sc8.Text) & "--" + Trim(sc9.Text)
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= Val(Trim(sc9.Text)) And Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) < Val(Trim(sc8.Text)) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(16, mynoj) = Str(mycount)
            MYPPPSTRING(9) = Trim(sc8.Text) & "--" & Trim(sc9.Text)
            MYPPPDATA(9) = mycount
            newstring(17, 0) = Trim(sc9.Text) & "--" + Trim(sc10.Text)
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= Val(Trim(sc10.Text)) And Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) < Val(Trim(sc9.Text)) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(17, mynoj) = Str(mycount)
            MYPPPSTRING(10) = Trim(sc9.Text) & "--" & Trim(sc10.Text)
            MYPPPDATA(10) = mycount
            newstring(18, 0) = Trim(sc10.Text) & "--" + Trim(sc11.Text)
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= Val(Trim(sc11.Text)) And Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) < Val(Trim(sc10.Text)) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(18, mynoj) = Str(mycount)
            MYPPPSTRING(11) = Trim(sc10.Text) & "--" & Trim(sc11.Text)
            MYPPPDATA(11) = mycount
            newstring(19, 0) = Trim(sc11.Text) & "分以下"
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    ' The bottom band also needs a score of 0 or more, so negative marks are left
                    ' out of every band.
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) < Val(Trim(sc11.Text)) And Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= 0 Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(19, mynoj) = Str(mycount)
            MYPPPSTRING(12) = Trim(sc11.Text) & "分以下"
            MYPPPDATA(12) = mycount
            newstring(20, 0) = "及格人数"
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    ' A student passes at or above isl(j), the cut-off worked out from MFB3.
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= isl(j) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(20, mynoj) = Str(mycount)

            newstring(21, 0) = "及格率"
            ' Counts the same passes again, then divides by skr; for example 36 passes out of 45
            ' gives 80.0%, and hglf keeps 80.0 for the composite.
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= isl(j) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            '*************************************************
            If skr <> 0 Then
                newstring(21, mynoj) = Str(System.Math.Round(mycount / skr * 100, 1)) & "%"
                hglf = System.Math.Round(mycount / skr * 100, 1)
            End If
            '*************************************************
            newstring(22, 0) = "良好人数"
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    ' Good counts use IHGL (from MFB2); the rate in row 23 is not kept for the
                    ' composite.
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= IHGL(j) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(22, mynoj) = Str(mycount)
            newstring(23, 0) = "良好率"
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= IHGL(j) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            If skr <> 0 Then
                newstring(23, mynoj) = Str(System.Math.Round(mycount / skr * 100, 1)) & "%"

            End If
            newstring(24, 0) = "优秀人数"
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    ' Excellent counts use LHYL (from MFB1); islf keeps the rate below for the
                    ' composite.
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= LHYL(j) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(24, mynoj) = Str(mycount)
            newstring(25, 0) = "优秀率"
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= LHYL(j) Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            If skr <> 0 Then
                newstring(25, mynoj) = Str(System.Math.Round(mycount / skr * 100, 1)) & "%"
                islf = System.Math.Round(mycount / skr * 100, 1)
            End If


            '学困分数计算*************************************************

            newstring(26, 0) = "学困人数"
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    ' Struggling means a non-negative score below ncprc(j), the cut-off from MFB4.
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) < ncprc(j) And Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= 0 Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            newstring(26, mynoj) = Str(mycount)
            newstring(27, 0) = "学困率"
            For j = 1 To kimcoun
                mycount = 0
                Dim i_r As Integer
                For i_r = 0 To adoxjt.Rows.Count - 1
                    If Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) < ncprc(j) And Val(adoxjt.Rows(i_r).Item(kmmz(j)).ToString) >= 0 Then
                        mycount = mycount + 1
                    End If
                Next
            Next
            If skr <> 0 Then
                newstring(27, mynoj) = Str(System.Math.Round(mycount / skr * 100, 1)) & "%"
                zxbbl = System.Math.Round(mycount / skr * 100, 1)
            End If
            ' The struggling term in row 30 divides by zxbbl, so a 0% rate is replaced by 1 to
            ' avoid dividing by zero; ALL_ZXR is raised from 0 to 1 in that case.
            If zxbbl = 0 Then
                zxbbl = 1
                If ALL_ZXR = 0 Then ALL_ZXR = 1   '如果ALL_ZXR =0  则=1  ----------------- 0731 修改 &&&&&&
            End If
            '************************************************
            '按前后百分比计算,将原先的值在XXX=0.27 *********************************
            '***********************************************************************
            Dim pqhfb As Single
            ' YSPFB holds a percentage; for example 20 gives 0.2 and labels of "前20%平均" and
            ' "后20%平均".
            pqhfb = Val(YSPFB.Text) / 100
            newstring(28, 0) = "前" + Trim(Str(pqhfb * 100)) + "%平均"
            Dim qqbfb As Integer  '有效
            ZFsum = 0
            qqbfb = 0
            ' The head count rounds up only when the fraction is above one half: skr 43 at 20%
            ' gives 8.6, so 9; skr 40 gives exactly 8; a fraction of exactly .5 rounds down.
            If skr * pqhfb - Int(skr * pqhfb) > 0.5 Then
                qqbfb = Int(skr * pqhfb) + 1
            Else
                qqbfb = Int(skr * pqhfb)
            End If

            For j = 1 To kimcoun
                ' The top average uses the first qqbfb rows in the order pbjdatatab returns them,
                ' so it reflects the best scores only if those rows arrive sorted by score,
                ' highest first.
                For i = 0 To qqbfb - 1

                    If Val(adoxjt.Rows(i).Item(kmmz(j)).ToString) >= 0 Then
                        ZFsum = ZFsum + Val(adoxjt.Rows(i).Item(kmmz(j)).ToString)

                    End If
                Next
            Next
            If qqbfb <> 0 Then
                newstring(28, mynoj) = Str(System.Math.Round(ZFsum / qqbfb, 2)) & "(" + Str(qqbfb) + "人)"
            End If


            newstring(29, 0) = "后" + Trim(Str(pqhfb * 100)) + "%平均"
            ZFsum = 0
            qqbfb = 0
            If skr * pqhfb - Int(skr * pqhfb) > 0.5 Then
                qqbfb = Int(skr * pqhfb) + 1
            Else
                qqbfb = Int(skr * pqhfb)
            End If


            For j = 1 To kimcoun
                ' The bottom group is rows skr - qqbfb to skr - 1. skr is used as a row index,
                ' which matches the last rows of the table only when every row counted toward skr;
                ' negative marks in range are skipped but still count in the divisor.
                For i = skr - qqbfb To skr - 1

                    If Val(adoxjt.Rows(i).Item(kmmz(j)).ToString) >= 0 Then
                        ZFsum = ZFsum + Val(adoxjt.Rows(i).Item(kmmz(j)).ToString)

                    End If
                Next
            Next
            If qqbfb <> 0 Then
                newstring(29, mynoj) = Str(System.Math.Round(ZFsum / qqbfb, 2)) & "(" + Str(qqbfb) + "人)"
            End If

            '&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&
            newstring(30, 0) = "四项综合分"
            ' Each term compares the class figure with its ALL_ value and multiplies by the weight
            ' in pF1 to pF4; for example a mean of 80 against ALL_PJF 75 with weight 25 adds
            ' 26.67. The struggling term is inverted, so a lower rate scores more.
            newstring(30, mynoj) = Str(System.Math.Round((pjff / ALL_PJF) * Val(Trim(pF1.Text)) + (hglf / ALL_HGL) * Val(Trim(pF2.Text)) + (islf / ALL_ISL) * Val(Trim(pF3.Text)) + (ALL_ZXR / zxbbl) * Val(Trim(pF4.Text)), 1))
            '******************************************
            Dim xn, xq As String
            Dim sadotab As DataTable '任课表
            Dim xingming As String
            xn = Trim(XYDCOMM.Text)
            xq = Trim(xqcass.Text)
            ' Single quotes are doubled in each value before it goes into the SQL text; the class
            ' name is the NEJBOX text joined to the class label, as in the column headers.
            my_sql = "SELECT  姓名,科目  FROM JCBW2   where  班别='" & Replace(mybgt & mynoname(mynoj), "'", "''") & "' AND 学年度='" & Replace(xn, "'", "''") & "' AND 学期='" & Replace(xq, "'", "''") & "' "
            sadotab = READTABLE(my_sql, SQLDATACONNSTRING)
            newstring(31, 0) = "任课教师"
            Dim i_js As Integer
            For j = 1 To kimcoun
                ' Exit For leaves i_js on the first teacher row whose subject matches; with
                ' several subjects, the search for the last subject sets the final i_js.
                For i_js = 0 To sadotab.Rows.Count - 1

                    If sadotab.Rows.Count <> 0 And Trim(sadotab.Rows(i_js).Item("科目").ToString) = kmmz(j) Then
                        Exit For
                    End If
                Next

            Next
            ' If no row matches, i_js ends one past the last row, the lookup raises an error, and
            ' On Error Resume Next skips this assignment, so the teacher cell stays unset.
            newstring(31, mynoj) = Trim(sadotab.Rows(i_js).Item("姓名").ToString) ''*******************
        Next


        Dim newadotab As DataTable
        ' Output columns are 项目 for the labels plus one column per kept class, named by the NEJBOX
        ' text and the class label, in the same order as mynoname.
        newadotab = New DataTable("MYNEW_QS")
        Dim myitem As DataColumn
        myitem = newadotab.Columns.Add("项目", GetType(String))
        myitem.Caption = "项目"
        For i = 1 To ALL_Banji_GS
            myitem = newadotab.Columns.Add(mybgt + mynoname(i), GetType(String))
            myitem.Caption = mybgt + mynoname(i)
        Next
        j = 0
        ' Copies rows 0 to 31 of newstring one to one into table rows. If no class had data, the
        ' class loop never ran, so every row has only an unset label cell.
        Do
            Dim myrow As DataRow = newadotab.NewRow
            For i = 0 To ALL_Banji_GS
                myrow(i) = newstring(j, i)
            Next
            newadotab.Rows.Add(myrow)
            j = j + 1
        Loop Until j = 32
        Return newadotab
    End Function
End Class

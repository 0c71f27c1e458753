' Builds a per-class statistics table for one grade and a list of subjects. It reads the class
' count from PBJ and filters the shared score table for each class through pbjdatatab. The results
' go into a 32-row string grid: column 0 holds the row labels and each later column holds one
' class that has rows. Cutoffs come from the form's text boxes and from the MFB factors applied to
' maxscr. The composite score compares each class with ALL_ values that this method reads but,
' apart from ALL_ZXR, does not set. The grid is returned as a DataTable, and MYPPPSTRING and
' MYPPPDATA are left holding the score-band labels and counts of the last class processed.
Imports System.Data.SqlServerCe
Imports NPOI.HSSF.UserModel
Imports NPOI.HSSF.Util
Imports NPOI.SS.UserModel
Partial Public Class QSSCRFR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mykim is a comma-separated list of score column names and maxscr is the full mark; the
    ''' method returns Nothing when PBJ has no rows.
    ''' </summary>
    Public Function newcoun(ByVal mykim As String, ByVal maxscr As Integer) As DataTable
        ' Every failing statement is skipped and execution goes on, so a bad value or an
        ' out-of-range index leaves the affected cell unset instead of stopping the report.
        On Error Resume Next
        ' newcoun11 runs first with the same arguments, before any of the values below are read.
        newcoun11(mykim, maxscr)
        Dim I_kj, I_jsj, I, K As Integer

        ' The BJ_ values live outside the class loop, so a class whose SKRS is 0 keeps the
        ' previous class's average and rates in its composite score.
        Dim BJ_PJF As Double = 0
        Dim BJ_HGL As Double = 0
        Dim BJ_ISL As Double = 0
        Dim BJ_ZXR As Double = 0
        Dim koumzzs As Integer
        ' kouktmu is both the pbjdatatab filter and the prefix of every output column name and of
        ' the JCBW2 class key.
        Dim kouktmu As String = Trim(NEJBOX.Text)
        Dim kcbbdd As String = ""
        Dim mybbjs As Integer = 0

        my_sql = "SELECT * FROM PBJ "
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' An empty PBJ ends the method here with a message box, and the caller receives no table.
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入班级数据")
            Return Nothing
        End If

        Dim [myclass] As New System.Data.DataTable
        [myclass].Columns.Add("班级")
        If adonej.Rows.Count <> 0 Then
            ' Only the first PBJ row's 班数 is read; n classes become the names "(1)" to "(n)" plus
            ' a final 全级 entry, giving n+1 candidates.
            Dim maxbs As Integer = adonej.Rows(0)("班数")
            For I = 1 To maxbs
                Dim myr = [myclass].NewRow
                myr("班级") = ("(" & I & ")")
                [myclass].Rows.Add(myr)
            Next
            Dim fbjr = [myclass].NewRow
            fbjr("班级") = "全级"
            [myclass].Rows.Add(fbjr)
        End If

        ' This pass only counts candidates that have rows, so mybbjs can size the arrays; the next
        ' loop repeats the same filter to fill clmc, and both must see the same rows for the names
        ' to fill exactly indexes 1 to mybbjs.
        For I_jsj = 0 To [myclass].Rows.Count - 1
            Dim myclasss As DataTable = pbjdatatab(publdatatab, Trim(NEJBOX.Text), [myclass].Rows(I_jsj)("班级"), Trim(mykim))
            If myclasss.Rows.Count <> 0 Then
                ' kcbbdd collects each name followed by a comma, e.g. "(1),(2),全级,".
                mybbjs = mybbjs + 1
                If kcbbdd = "" Then
                    kcbbdd = [myclass].Rows(I_jsj)("班级") & ","
                Else
                    kcbbdd = kcbbdd & [myclass].Rows(I_jsj)("班级") & ","
                End If
            End If
        Next

        ' The second index runs from 0 for the labels to mybbjs for the classes; clmc(0) and Juli
        ' stay unused.
        Dim CLsta(0 To 31, 0 To mybbjs) As String
        Dim clmc(0 To mybbjs) As String
        Dim Juli(0 To mybbjs) As Integer
        I_kj = 1
        For I_jsj = 0 To [myclass].Rows.Count - 1
            Dim myclasss As DataTable = pbjdatatab(publdatatab, Trim(NEJBOX.Text), [myclass].Rows(I_jsj)("班级"), Trim(mykim))
            If myclasss.Rows.Count <> 0 Then
                clmc(I_kj) = [myclass].Rows(I_jsj)("班级")
                I_kj = I_kj + 1
            End If
        Next


        For I_jsj = 1 To mybbjs
            Dim myclasst As DataTable = pbjdatatab(publdatatab, Trim(NEJBOX.Text), clmc(I_jsj), Trim(mykim))

            ' All arrays are indexed 1 to kimcoun by subject; yhlnj is shared by the five comma
            ' splits below, and because element 0 is never written it stays 0, which makes the
            ' first item's length its comma position minus 1.
            Dim IMYY(0 To kimcoun), EMYY(0 To kimcoun), GMYY(0 To kimcoun), LMYY(0 To kimcoun), yhlnj(0 To kimcoun) As Integer

            Dim myjun As String
            ' With maxscr 100 and a factor of 0.9, Str gives " 90", Trim gives "90", and myjun
            ' becomes "90,"; the comma sits at 3, and Mid from 1 for 3-0-1=2 characters gives 90
            ' for IMYY(1), the cutoff the 优秀 rows use.
            myjun = Trim(Str(maxscr * MFB1)) + ","
            I_kj = 1
            For I = 1 To kimcoun
                yhlnj(I) = InStr(I_kj, myjun, ",")
                IMYY(I) = Val(Mid$(myjun, I_kj, yhlnj(I) - yhlnj(I - 1) - 1))
                I_kj = yhlnj(I) + 1
            Next

            ' EMYY, the cutoff for the 良好 rows, is parsed the same way from MFB2.
            myjun = Trim(Str(maxscr * MFB2)) + ","
            I_kj = 1
            For I = 1 To kimcoun
                yhlnj(I) = InStr(I_kj, myjun, ",")
                EMYY(I) = Val(Mid$(myjun, I_kj, yhlnj(I) - yhlnj(I - 1) - 1))
                I_kj = yhlnj(I) + 1
            Next

            ' GMYY, the cutoff for the 及格 rows, comes from MFB3.
            myjun = Trim(Str(maxscr * MFB3)) + ","
            I_kj = 1
            For I = 1 To kimcoun
                yhlnj(I) = InStr(I_kj, myjun, ",")
                GMYY(I) = Val(Mid$(myjun, I_kj, yhlnj(I) - yhlnj(I - 1) - 1))
                I_kj = yhlnj(I) + 1
            Next

            ' LMYY, the upper bound for the 学困 rows, comes from MFB4.
            myjun = Trim(Str(maxscr * MFB4)) + ","
            I_kj = 1
            For I = 1 To kimcoun
                yhlnj(I) = InStr(I_kj, myjun, ",")
                LMYY(I) = Val(Mid$(myjun, I_kj, yhlnj(I) - yhlnj(I - 1) - 1))
                I_kj = yhlnj(I) + 1
            Next

            Dim NOWDATTT(0 To 22, 0 To kimcoun) As Single
            Dim table(0 To kimcoun) As String
            ' For "ab,cd," the commas fall at 3 and 6, so Mid(1, 2) gives "ab" and Mid(4, 6-3-1=2)
            ' gives "cd" as table(1) and table(2).
            Dim kimitems As String = Trim(mykim) + ","
            I_kj = 1
            For I = 1 To kimcoun
                yhlnj(I) = InStr(I_kj, kimitems, ",")
                Dim KKK As String
                KKK = Mid$(kimitems, I_kj, yhlnj(I) - yhlnj(I - 1) - 1)
                table(I) = KKK
                I_kj = yhlnj(I) + 1
            Next


            CLsta(0, 0) = "应考人数"
            ' 应考人数 is the filtered row count, while 实考人数 is filled after the sum loop from SKRS.
            CLsta(0, I_jsj) = Str(myclasst.Rows.Count)
            CLsta(1, 0) = "实考人数"
            Dim SKRS As Integer = 0
            CLsta(2, 0) = "总  分"
            Dim ZFsum As Double = 0

            ' A cell counts as taken when its Val is not negative; Val of an empty cell is 0, so a
            ' blank counts as taken with 0 points. SKRS counts such cells across all subjects, not
            ' students.
            For I = 1 To kimcoun
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If Val(myclasst.Rows(I_kj)(table(I)).ToString) >= 0 Then
                        ' ZFsum is a Double, so fractional scores from Val add up without rounding.
                        ZFsum = ZFsum + Val(myclasst.Rows(I_kj)(table(I)).ToString)
                        SKRS = SKRS + 1
                    End If
                Next
            Next

            '总分
            CLsta(1, I_jsj) = Str(SKRS)
            ' Str keeps a leading space for non-negative numbers, so 255 is stored as " 255".
            CLsta(2, I_jsj) = Str(ZFsum)

            '平均分 
            CLsta(3, 0) = "平均分"
            If SKRS <> 0 Then
                ' Three valid scores summing 255 give 85; with SKRS at 0 the average cell stays
                ' empty.
                CLsta(3, I_jsj) = Str(Math.Round(ZFsum / SKRS, 2))
                BJ_PJF = Math.Round(ZFsum / SKRS, 2)
            End If

            '标准差
            CLsta(4, 0) = "标准差"
            ' This is a population standard deviation, with the squared distances from the mean
            ' divided by SKRS and then square-rooted: scores 80 and 90 give a mean of 85, a
            ' squared sum of 50, 50/2 = 25, and a result of 5.
            Dim sum_two As Single
            For I = 1 To kimcoun
                ' sum_two restarts for each subject, so the value used after the loop is the last
                ' subject's sum.
                sum_two = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    ' Only cells that also raised SKRS pass this test, so SKRS is nonzero whenever
                    ' the division inside runs.
                    If Val(myclasst.Rows(I_kj)(table(I)).ToString) >= 0 Then
                        ' The deviation is taken from ZFsum divided by SKRS, the same count that
                        ' divides the sum.
                        sum_two = sum_two + (Val(myclasst.Rows(I_kj)(table(I)).ToString) - ZFsum / SKRS) ^ 2
                    End If
                Next
            Next
            If SKRS <> 0 Then
                CLsta(4, I_jsj) = Str(Math.Round(Math.Sqrt(sum_two / SKRS), 2))
            End If


            '中位数
            CLsta(5, 0) = "中位数"
            ' namey starts with one element, so a class with no valid score passes a single 0 to
            ' zws.
            Dim namey(0 To 0) As Single
            For I = 1 To kimcoun
                Dim iiibbb As Integer = 1
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If Val(myclasst.Rows(I_kj)(table(I)).ToString) >= 0 Then
                        If iiibbb = 1 Then
                            namey(0) = myclasst.Rows(I_kj)(table(I)).ToString
                        Else
                            ' ReDim without Preserve clears the array, so the values travel
                            ' through namey_two and back; each valid score therefore grows namey
                            ' by one, and 80, 90, 70 end up as {80, 90, 70} in row order,
                            ' unsorted.
                            Dim namey_two(0 To namey.Length) As Single
                            For ix As Integer = 0 To namey.Length - 1
                                namey_two(ix) = namey(ix)
                            Next
                            ReDim namey(0 To namey.Length)
                            For iy As Integer = 0 To namey.Length - 1
                                namey(iy) = namey_two(iy)
                            Next
                            ' The cell's text goes into a Single element through implicit
                            ' conversion.
                            namey(namey.Length - 1) = myclasst.Rows(I_kj)(table(I)).ToString
                        End If
                        iiibbb = iiibbb + 1
                    End If
                Next
            Next
            CLsta(5, I_jsj) = zws(namey)

            CLsta(6, 0) = "最高分"
            ' zgf keeps its last valid value when a cell is negative, and the running maximum zz
            ' starts at 0, so a class with no valid score shows 0.
            Dim zgf As Single = 0
            Dim zz As Single = 0
            For I = 1 To kimcoun
                zgf = 0
                zz = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If Val(myclasst.Rows(I_kj)(table(I)).ToString) >= 0 Then
                        zgf = Val(myclasst.Rows(I_kj)(table(I)).ToString)
                    End If
                    If zgf >= zz Then
                        zz = zgf
                    End If
                Next
            Next
            CLsta(6, I_jsj) = Str(Math.Round(zz, 1))

            CLsta(7, 0) = "最低分"
            For I = 1 To kimcoun
                zgf = 0
                zz = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If Val(myclasst.Rows(I_kj)(table(I)).ToString) >= 0 Then
                        zgf = Val(myclasst.Rows(I_kj)(table(I)).ToString)
                    End If
                    ' The minimum is seeded from row 0's zgf; if that row's score is negative, zgf
                    ' is still 0 there, so the minimum becomes 0.
                    If I_kj = 0 Then
                        zz = zgf
                    Else
                        If zgf <= zz Then
                            zz = zgf
                        End If
                    End If
                Next
            Next
            CLsta(7, I_jsj) = Str(Math.Round(zz, 1))

            '高分
            CLsta(8, 0) = Trim(sc1.Text) & "分以上"
            ' The bands use sc1 to sc11 as falling bounds: the top band counts scores at or above
            ' sc1, each middle band counts sc(k+1) <= score < sc(k), and ZS restarts per subject.
            ' With sc1 at 90 and sc2 at 80, a score of 85 lands only in the "90--80" row.
            Dim ZS As Integer = 0
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If Val(myclasst.Rows(I_kj)(table(I)).ToString) >= Val(Trim(sc1.Text)) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(8, I_jsj) = Str(ZS)
            ' MYPPPSTRING and MYPPPDATA are overwritten for every class, so after the loop they
            ' hold the bands of the last name in clmc, which is 全级 whenever the whole grade has
            ' rows.
            MYPPPSTRING(1) = Trim(sc1.Text) & "分以上"
            MYPPPDATA(1) = ZS
            CLsta(9, 0) = Trim(sc1.Text) & "--" & Trim(sc2.Text)
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If (Val(myclasst.Rows(I_kj)(table(I)).ToString) >= Val(Trim(sc2.Text))) And (Val(myclasst.Rows(I_kj)(table(I)).ToString) < Val(Trim(sc1.Text))) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(9, I_jsj) = Str(ZS)
            MYPPPSTRING(2) = Trim(sc1.Text) & "--" & Trim(sc2.Text)
            MYPPPDATA(2) = ZS
            CLsta(10, 0) = Trim(sc2.Text) & "--" & Trim(sc3.Text)
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If (Val(myclasst.Rows(I_kj)(table(I)).ToString) >= Val(Trim(sc3.Text))) And (Val(myclasst.Rows(I_kj)(table(I)).ToString) < Val(Trim(sc2.Text))) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(10, I_jsj) = Str(ZS)
            MYPPPSTRING(3) = Trim(sc2.Text) & "--" & Trim(sc3.Text)
            MYPPPDATA(3) = ZS
            CLsta(11, 0) = Trim(sc3.Text) & "--" & Trim(sc4.Text)
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If (Val(myclasst.Rows(I_kj)(table(I)).ToString) >= Val(Trim(sc4.Text))) And (Val(myclasst.Rows(I_kj)(table(I)).ToString) < Val(Trim(sc3.Text))) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(11, I_jsj) = Str(ZS)
            MYPPPSTRING(4) = Trim(sc3.Text) & "--" & Trim(sc4.Text)
            MYPPPDATA(4) = ZS
            CLsta(12, 0) = Trim(sc4.Text) & "--" & Trim(sc5.Text)
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If (Val(myclasst.Rows(I_kj)(table(I)).ToString) >= Val(Trim(sc5.Text))) And (Val(myclasst.Rows(I_kj)(table(I)).ToString) < Val(Trim(sc4.Text))) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(12, I_jsj) = Str(ZS)
            MYPPPSTRING(5) = Trim(sc4.Text) & "--" & Trim(sc5.Text)
            MYPPPDATA(5) = ZS
            CLsta(13, 0) = Trim(sc5.Text) & "--" & Trim(sc6.Text)
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If (Val(myclasst.Rows(I_kj)(table(I)).ToString) >= Val(Trim(sc6.Text))) And (Val(myclasst.Rows(I_kj)(table(I)).ToString) < Val(Trim(sc5.Text))) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(13, I_jsj) = Str(ZS)
            MYPPPSTRING(6) = Trim(sc5.Text) & "--" & Trim(sc6.Text)
            MYPPPDATA(6) = ZS
            CLsta(14, 0) = Trim(sc6.Text) & "--" & Trim(sc7.Text)
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If (Val(myclasst.Rows(I_kj)(table(I)).ToString) >= Val(Trim(sc7.Text))) And (Val(myclasst.Rows(I_kj)(table(I)).ToString) < Val(Trim(sc6.Text))) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(14, I_jsj) = Str(ZS)
            MYPPPSTRING(7) = Trim(sc6.Text) & "--" & Trim(sc7.Text)
            MYPPPDATA(7) = ZS
            CLsta(15, 0) = Trim(sc7.Text) & "--" & Trim(sc8.Text)
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If (Val(myclasst.Rows(I_kj)(table(I)).ToString) >= Val(Trim(sc8.Text))) And (Val(myclasst.Rows(I_kj)(table(I)).ToString) < Val(Trim(sc7.Text))) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(15, I_jsj) = Str(ZS)
            MYPPPSTRING(8) = Trim(sc7.Text) & "--" & Trim(sc8.Text)
            MYPPPDATA(8) = ZS
            CLsta(16, 0) = Trim(sc8.Text) & "--" & Trim(sc9.Text)
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If (Val(myclasst.Rows(I_kj)(table(I)).ToString) >= Val(Trim(sc9.Text))) And (Val(myclasst.Rows(I_kj)(table(I)).ToString) < Val(Trim(sc8.Text))) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(16, I_jsj) = Str(ZS)
            MYPPPSTRING(9) = Trim(sc8.Text) & "--" & Trim(sc9.Text)
            MYPPPDATA(9) = ZS
            CLsta(17, 0) = Trim(sc9.Text) & "--" & Trim(sc10.Text)
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If (Val(myclasst.Rows(I_kj)(table(I)).ToString) >= Val(Trim(sc10.Text))) And (Val(myclasst.Rows(I_kj)(table(I)).ToString) < Val(Trim(sc9.Text))) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(17, I_jsj) = Str(ZS)
            MYPPPSTRING(10) = Trim(sc9.Text) & "--" & Trim(sc10.Text)
            MYPPPDATA(10) = ZS
            CLsta(18, 0) = Trim(sc10.Text) & "--" & Trim(sc11.Text)
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If (Val(myclasst.Rows(I_kj)(table(I)).ToString) >= Val(Trim(sc11.Text))) And (Val(myclasst.Rows(I_kj)(table(I)).ToString) < Val(Trim(sc10.Text))) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(18, I_jsj) = Str(ZS)
            MYPPPSTRING(11) = Trim(sc10.Text) & "--" & Trim(sc11.Text)
            MYPPPDATA(11) = ZS
            CLsta(19, 0) = Trim(sc11.Text) & "分以下"
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    ' The lowest band also tests >= 0 so negative cells are left out.
                    If (Val(myclasst.Rows(I_kj)(table(I)).ToString) < Val(Trim(sc11.Text))) And (Val(myclasst.Rows(I_kj)(table(I)).ToString) >= 0) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(19, I_jsj) = Str(ZS)
            MYPPPSTRING(12) = Trim(sc11.Text) & "分以下"
            MYPPPDATA(12) = ZS
            ' Each count row repeats the same test as the rate row that follows it.
            CLsta(20, 0) = "及格人数"
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If Val(myclasst.Rows(I_kj)(table(I)).ToString) >= GMYY(I) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(20, I_jsj) = Str(ZS)

            CLsta(21, 0) = "及格率"
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If Val(myclasst.Rows(I_kj)(table(I)).ToString) >= GMYY(I) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            If SKRS <> 0 Then
                ' Rates divide by SKRS rather than by the row count: 30 passing out of 40 taken
                ' gives 75.0%.
                CLsta(21, I_jsj) = Str(Math.Round(ZS / SKRS * 100, 1)) & "%"
                BJ_HGL = Math.Round(ZS / SKRS * 100, 1)
            End If

            CLsta(22, 0) = "良好人数"
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If Val(myclasst.Rows(I_kj)(table(I)).ToString) >= EMYY(I) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(22, I_jsj) = Str(ZS)

            CLsta(23, 0) = "良好率"
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If Val(myclasst.Rows(I_kj)(table(I)).ToString) >= EMYY(I) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            If SKRS <> 0 Then
                CLsta(23, I_jsj) = Str(Math.Round(ZS / SKRS * 100, 1)) & "%"
            End If

            CLsta(24, 0) = "优秀人数"
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If Val(myclasst.Rows(I_kj)(table(I)).ToString) >= IMYY(I) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(24, I_jsj) = Str(ZS)

            CLsta(25, 0) = "优秀率"
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If Val(myclasst.Rows(I_kj)(table(I)).ToString) >= IMYY(I) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            If SKRS <> 0 Then
                CLsta(25, I_jsj) = Str(Math.Round(ZS / SKRS * 100, 1)) & "%"
                BJ_ISL = Math.Round(ZS / SKRS * 100, 1)
            End If

            CLsta(26, 0) = "学困人数"
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    ' 学困 counts 0 <= score < LMYY, so negative cells stay out.
                    If (Val(myclasst.Rows(I_kj)(table(I)).ToString) < LMYY(I)) And (Val(myclasst.Rows(I_kj)(table(I)).ToString) >= 0) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            CLsta(26, I_jsj) = Str(ZS)

            CLsta(27, 0) = "学困率"
            For I = 1 To kimcoun
                ZS = 0
                For I_kj = 0 To myclasst.Rows.Count - 1
                    If (Val(myclasst.Rows(I_kj)(table(I)).ToString) < LMYY(I)) And (Val(myclasst.Rows(I_kj)(table(I)).ToString) >= 0) Then
                        ZS = ZS + 1
                    End If
                Next
            Next
            If SKRS <> 0 Then
                CLsta(27, I_jsj) = Str(Math.Round(ZS / SKRS * 100, 1)) & "%"
                BJ_ZXR = Math.Round(ZS / SKRS * 100, 1)
            End If
            ' The composite score divides by BJ_ZXR, so a class with no struggling students uses 1
            ' instead of 0; ALL_ZXR at 0 is also raised to 1, so with both at 0 that term becomes
            ' 1/1 times the pF4 weight.
            If BJ_ZXR = 0 Then
                BJ_ZXR = 1
                If ALL_ZXR = 0 Then
                    ALL_ZXR = 1
                End If
            End If

            ' YSPFB holds a percentage, so an entry of 10 becomes 0.1.
            Dim A0 As Single = Val(YSPFB.Text) / 100
            CLsta(28, 0) = "前" & Trim(Str(A0 * 100)) & "%平均"
            ZFsum = 0
            Dim R1 As Integer = 0
            ' R1 rounds SKRS*A0 up only when the fraction is above 0.5: 45*0.1 = 4.5 gives 4, and
            ' 46*0.1 = 4.6 gives 5.
            If (SKRS * A0 - Int(SKRS * A0) > 0.5) Then
                R1 = Int(SKRS * A0) + 1
            Else
                R1 = Int(SKRS * A0)
            End If

            For I = 1 To kimcoun
                ' The first R1 rows are summed in the order pbjdatatab returns them; the 前 label
                ' matches only when rows come in descending score order.
                For I_kj = 0 To R1 - 1
                    If Val(myclasst.Rows(I_kj)(table(I)).ToString) >= 0 Then
                        ZFsum = ZFsum + Val(myclasst.Rows(I_kj)(table(I)).ToString)
                    End If
                Next
            Next

            If R1 <> 0 Then
                ' The cell shows the average with the group size, e.g. 362 over 4 rows gives "
                ' 90.5( 4人)".
                CLsta(28, I_jsj) = Str(Math.Round(ZFsum / R1, 2)) & "(" & Str(R1) & "人)"
            End If

            '后10平均分
            CLsta(29, 0) = "后" & Trim(Str(A0 * 100)) & "%平均"
            ZFsum = 0
            R1 = 0
            If (SKRS * A0 - Int(SKRS * A0) > 0.5) Then
                R1 = Int(SKRS * A0) + 1
            Else
                R1 = Int(SKRS * A0)
            End If

            For I = 1 To kimcoun
                ' The bottom group is the R1 rows ending at index SKRS-1, not at the last row:
                ' SKRS 40 and R1 4 read rows 36 to 39.
                For I_kj = SKRS - R1 To SKRS - 1
                    If Val(myclasst.Rows(I_kj)(table(I)).ToString) >= 0 Then
                        ZFsum = ZFsum + Val(myclasst.Rows(I_kj)(table(I)).ToString)
                    End If
                Next
            Next

            If R1 <> 0 Then
                CLsta(29, I_jsj) = Str(Math.Round(ZFsum / R1, 2)) & "(" & Str(R1) & "人)"
            End If
            CLsta(30, 0) = "四项综合分"
            ' Each class figure is divided by its ALL_ counterpart and weighted by pF1 to pF4,
            ' with the struggling rate inverted so that fewer struggling students raise the score.
            ' An average of 80 against 75 with weight 30 adds 32, and a struggling rate of 5
            ' against 10 with weight 10 adds 20.
            CLsta(30, I_jsj) = Str(Math.Round(BJ_PJF / ALL_PJF * Val(Trim(pF1.Text)) + BJ_HGL / ALL_HGL * Val(Trim(pF2.Text)) + BJ_ISL / ALL_ISL * Val(Trim(pF3.Text)) + ALL_ZXR / BJ_ZXR * Val(Trim(pF4.Text)), 1))

            Dim XYDY As String = Trim(XYDCOMM.Text)
            Dim XQJ As String = Trim(xqcass.Text)

            Dim AD16 As DataTable
            ' Single quotes are doubled in the class, year and term values so they stay inside the
            ' SQL literals; the class key is the grade prefix joined to the class name, such as
            ' "(1)".
            my_sql = "SELECT  姓名,科目  FROM JCBW2   where  班别='" + Replace(kouktmu & clmc(I_jsj), "'", "''") + "' AND 学年度='" + Replace(XYDY, "'", "''") + "' AND 学期='" + Replace(XQJ, "'", "''") + "' "
            AD16 = READTABLE(my_sql, SQLDATACONNSTRING)
            CLsta(31, 0) = "任课教师"
            ' Exit For leaves only the inner loop, so afterwards I_kj is the matching index for
            ' the last subject, or AD16.Rows.Count when none matched; in that case the read that
            ' follows fails and is skipped, leaving the teacher cell unset.
            For I = 1 To kimcoun
                For I_kj = 0 To AD16.Rows.Count - 1
                    If (AD16.Rows.Count <> 0) And (Trim(AD16.Rows(I_kj)("科目").ToString) = table(I)) Then
                        Exit For
                    End If
                Next
            Next
            CLsta(31, I_jsj) = Trim(AD16.Rows(I_kj)("姓名").ToString)
        Next

        '-------------------------------------------------------------------------------------
        Dim daccddtt As DataTable = New DataTable("MYNEW_QS")
        ' Column 0 receives the labels, and each later column is named by the grade prefix and
        ' class name, lining up by position with CLsta columns 1 to mybbjs.
        daccddtt.Columns.Add("项目", Type.GetType("System.String")).Caption = "项目"
        Dim II As Integer
        For II = 1 To mybbjs
            daccddtt.Columns.Add(kouktmu & clmc(II), Type.GetType("System.String")).Caption = kouktmu & clmc(II)
        Next
        Dim JJ As Integer
        ' Rows 0 to 31 of CLsta are copied, the teacher row 31 included.
        For JJ = 0 To 31
            Dim drrr2 As DataRow
            drrr2 = daccddtt.NewRow()
            For II = 0 To mybbjs
                ' Cells are set by column index, so CLsta column II goes to DataTable column II.
                drrr2(II) = CLsta(JJ, II)
            Next
            daccddtt.Rows.Add(drrr2)
        Next

        ' The returned table has 32 rows and mybbjs+1 columns.
        Return daccddtt
    End Function

End Class

' Builds a per-subject statistics table from two inputs: a table of student scores and a table of
' subjects with their full marks. connecttodata reads the subject list from KIMDATA and adds one
' text column per subject to a new table. It then appends one labelled row per statistic, in a
' fixed order: candidate and present counts, totals, averages, spread, median, extremes, score
' bands, pass/good/excellent/struggling counts and rates, top and bottom slice averages, a
' weighted composite and each subject's teacher from JCBW2. Cutoffs and weights come from form
' controls and from class-level values that must be set before the call. MYPPPSTRING, MYPPPDATA
' and the BALL_ arrays are written as a side effect.
Imports System.Data.SqlServerCe
Partial Public Class EXCELQSSCRFR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a new table, MYQS_TEXT, whose column 项目 holds each statistic's label and whose other
    ''' columns, one per KIMDATA row, hold that subject's value as text. my_dataset needs a column
    ''' named exactly as each KIMDATA 科目 value. The present count XHRS counts cells that are
    ''' non-null, not blank, not 缺考 or 缺, and at least zero. Averages and rates divide by it rather
    ''' than by the row count.
    ''' </summary>
    Function connecttodata(ByVal my_dataset As DataTable, ByVal KIMDATA As DataTable) As DataTable
        ' Renames the caller's table in place, so the new name persists after the method returns.
        my_dataset.TableName = "ALLFPDATA"
        ' From here on, a runtime error does not reach the caller: the failing statement is
        ' skipped and execution carries on, so the returned table may be partly filled instead of
        ' an exception being raised.
        On Error Resume Next
        ' Per-subject cutoffs are full marks times a factor: FP1 is tested by the 优秀 rows, FP2 by
        ' 良好, FP3 by 及格 and FP4 by 学困. Storing into Integer rounds halves to the even neighbour,
        ' so 150 times a factor of 0.85 is 127.5 and becomes 128.
        Dim FP1(KIMDATA.Rows.Count - 1) As Integer
        Dim FP2(KIMDATA.Rows.Count - 1) As Integer
        Dim FP3(KIMDATA.Rows.Count - 1) As Integer
        Dim FP4(KIMDATA.Rows.Count - 1) As Integer

        ' These arrays keep the figures the composite score needs: average, pass rate, excellent
        ' rate and struggling rate, with rates as percentages to one decimal. A subject with no
        ' present scores leaves them at 0.
        Dim JGPH(KIMDATA.Rows.Count - 1) As Single
        Dim LHPH(KIMDATA.Rows.Count - 1) As Single
        Dim YDPH(KIMDATA.Rows.Count - 1) As Single
        Dim XJPH(KIMDATA.Rows.Count - 1) As Single
        ' The present-score count per subject is filled by the 实考人数 pass and reused as the divisor
        ' for every later average, deviation and rate.
        Dim XHRS(KIMDATA.Rows.Count - 1) As Integer
        ' QSTJ is the running count for one subject in each band or cutoff pass and is reset per
        ' subject. star and average are scratch values reused by several passes.
        Dim i As Integer, FLO(,), FLOH(,), FLOQ(,) As Single, QSTJ As Integer, ZTJR As Single
        Dim star, average As Single, midnumber() As Single
        Dim R0, R1, R2, R3, R4, R5, R6, R7, R8, R9, R10, R11, R12, R13, R14, R15, R16, R17, R18, R19, R20, R21 As DataRow
        Dim R22, R23 As DataRow
        For i = 0 To KIMDATA.Rows.Count - 1
            ' Val reads the full-mark cell as a number; a non-numeric cell reads as 0 and yields a
            ' cutoff of 0.
            FP1(i) = Val(KIMDATA.Rows(i)!满分) * MFB1
        Next
        For i = 0 To KIMDATA.Rows.Count - 1
            FP2(i) = Val(KIMDATA.Rows(i)!满分) * MFB2
        Next
        For i = 0 To KIMDATA.Rows.Count - 1
            FP3(i) = Val(KIMDATA.Rows(i)!满分) * MFB3
        Next
        For i = 0 To KIMDATA.Rows.Count - 1
            FP4(i) = Val(KIMDATA.Rows(i)!满分) * MFB4
        Next
        ' Only index 1 of the first dimension is used: FLO holds the total of present scores, FLOH
        ' the total of the top slice and FLOQ the total of the bottom slice.
        ReDim FLO(23, KIMDATA.Rows.Count - 1), FLOH(23, KIMDATA.Rows.Count - 1), FLOQ(23, KIMDATA.Rows.Count - 1)
        ' Column names and captions equal the subject names. MYSUBNAMES keeps them in KIMDATA
        ' order so every later loop addresses matching columns in my_dataset and MYQS_TEXT.
        Dim MYQS_TEXT As New DataTable("MYQS_TEXT"), ITNAMES As String, MYSUBNAMES() As String
        MYQS_TEXT.Columns.Add("项目", Type.GetType("System.String")).Caption = "项目"
        ReDim MYSUBNAMES(KIMDATA.Rows.Count - 1)
        For i = 0 To KIMDATA.Rows.Count - 1
            ITNAMES = KIMDATA.Rows(i)!科目
            ' A repeated subject name cannot be added as a second column, and with errors skipped,
            ' both MYSUBNAMES entries then write into the one existing column.
            MYQS_TEXT.Columns.Add(ITNAMES, Type.GetType("System.String")).Caption = ITNAMES
            MYSUBNAMES(i) = ITNAMES
        Next

        R0 = MYQS_TEXT.NewRow
        R0("项目") = "应考人数"
        For i = 0 To KIMDATA.Rows.Count - 1
            ' 应考人数 is all rows of my_dataset, absent ones included, and is the same for every
            ' subject. Trim removes the leading space that Str puts before a non-negative number;
            ' most later rows keep that space.
            R0(MYSUBNAMES(i)) = Trim(Str(my_dataset.Rows.Count))
        Next
        MYQS_TEXT.Rows.Add(R0)
        R1 = MYQS_TEXT.NewRow
        R1("项目") = "实考人数"
        For i = 0 To KIMDATA.Rows.Count - 1
            ' Null, blank, 缺考 and 缺 cells fall into empty branches, and only a value of at least
            ' zero increments XHRS. A negative entry is therefore counted neither as present nor
            ' as absent.
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf my_dataset.Rows(iii).Item(MYSUBNAMES(i)) >= 0 Then
                    XHRS(i) = XHRS(i) + 1
                End If
            Next
            R1(MYSUBNAMES(i)) = Str(XHRS(i))
        Next
        MYQS_TEXT.Rows.Add(R1)

        R2 = MYQS_TEXT.NewRow
        R2("项目") = "总  分"
        For i = 0 To KIMDATA.Rows.Count - 1
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf my_dataset.Rows(iii).Item(MYSUBNAMES(i)) >= 0 Then
                    ' The cell is summed through Val of its text, so present scores 80, 90 and 70
                    ' give 240.
                    FLO(1, i) = FLO(1, i) + Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString)
                End If
            Next
            R2(MYSUBNAMES(i)) = Str(FLO(1, i))
        Next
        MYQS_TEXT.Rows.Add(R2)

        R3 = MYQS_TEXT.NewRow
        R3("项目") = "平均分"
        For i = 0 To KIMDATA.Rows.Count - 1
            ' Both the empty-table case and the zero-present case leave the cell blank and JGPH at
            ' 0, so the division never runs with a zero divisor. Otherwise 240 over 3 present
            ' gives 80.
            If my_dataset.Rows.Count = 0 Then
            ElseIf XHRS(i) = 0 Then
            Else
                R3(MYSUBNAMES(i)) = Str(Math.Round(FLO(1, i) / XHRS(i), 2))
                JGPH(i) = Math.Round(FLO(1, i) / XHRS(i), 2)
            End If
        Next
        MYQS_TEXT.Rows.Add(R3)
        R4 = MYQS_TEXT.NewRow
        R4("项目") = "标准差"
        For i = 0 To KIMDATA.Rows.Count - 1
            star = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf my_dataset.Rows(iii).Item(MYSUBNAMES(i)) >= 0 Then
                    ' Squared deviations from the subject mean are summed over present scores
                    ' only. The loop cannot reach this line when XHRS is 0, because no cell
                    ' qualifies.
                    star = star + (Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) - (FLO(1, i) / XHRS(i))) ^ 2
                End If
            Next
            If my_dataset.Rows.Count = 0 Then
            ElseIf XHRS(i) = 0 Then
            Else
                ' This is the population form, dividing by XHRS rather than XHRS minus 1: scores
                ' 80 and 90 have mean 85, squared deviations 25 + 25 = 50, 50 / 2 = 25, root 5.
                R4(MYSUBNAMES(i)) = Str(Math.Round(Math.Sqrt(star / XHRS(i)), 2))
            End If
        Next
        MYQS_TEXT.Rows.Add(R4)

        R5 = MYQS_TEXT.NewRow
        R5("项目") = "中位数"
        For i = 0 To KIMDATA.Rows.Count - 1
            ' Present scores are collected in row order. The first overwrites the single initial
            ' slot, and each later one grows the array by one.
            midnumber = New Single(0) {}
            Dim ii As Integer = 1
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf my_dataset.Rows(iii).Item(MYSUBNAMES(i)) >= 0 Then
                    If ii = 1 Then
                        midnumber(0) = CType((my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString), Single)
                    Else
                        ' The array grows by copying into REN, which has N + 1 slots. ReDim
                        ' without Preserve then clears midnumber to N + 1 slots, REN is copied
                        ' back, and slot N takes the new score. Total copying grows with the
                        ' square of the present count.
                        Dim N As Integer = midnumber.Length : Dim REN() As Single
                        ReDim REN(N)
                        For J As Integer = 0 To midnumber.Length - 1
                            REN(J) = midnumber(J)
                        Next
                        ReDim midnumber(N)
                        For J As Integer = 0 To midnumber.Length - 1
                            midnumber(J) = REN(J)
                        Next
                        midnumber(N) = CType((my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString), Single)
                    End If
                    ii = ii + 1
                End If
            Next
            If my_dataset.Rows.Count = 0 Then
            ElseIf XHRS(i) = 0 Then
            Else
                ' The scores go to zws in row order, unsorted here. The guard calls it only when
                ' at least one score was gathered, since a subject with none still holds the
                ' single zero slot.
                R5(MYSUBNAMES(i)) = zws(midnumber)
            End If
        Next
        MYQS_TEXT.Rows.Add(R5)

        R6 = MYQS_TEXT.NewRow
        R6("项目") = "最高分"
        For i = 0 To KIMDATA.Rows.Count - 1
            star = 0 : average = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf my_dataset.Rows(iii).Item(MYSUBNAMES(i)) >= 0 Then
                    star = Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString)
                End If
                ' star keeps the last present score, so on an absent row this comparison just
                ' repeats the previous value. Starting from 0, a subject with no present scores
                ' reports 0.
                If star >= average Then
                    average = star
                End If
            Next
            R6(MYSUBNAMES(i)) = Str(Math.Round(average, 1))
        Next
        MYQS_TEXT.Rows.Add(R6)
        R7 = MYQS_TEXT.NewRow
        R7("项目") = "最低分"
        For i = 0 To KIMDATA.Rows.Count - 1
            star = 0 : average = 0
            Dim FOUNDMIN As Boolean = False
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf my_dataset.Rows(iii).Item(MYSUBNAMES(i)) >= 0 Then
                    star = Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString)
                    If Not FOUNDMIN Then
                        average = star
                        FOUNDMIN = True
                    End If
                End If
                ' The first present score seeds the minimum. Each later row only lowers it.
                If FOUNDMIN And star <= average Then
                    average = star
                End If
            Next
            ' With no present score, FOUNDMIN stays False and the cell shows 0, indistinguishable
            ' from a real minimum of 0.
            R7(MYSUBNAMES(i)) = Str(Math.Round(average, 1))
        Next
        MYQS_TEXT.Rows.Add(R7)
        '分段统计
        R8 = MYQS_TEXT.NewRow
        ' Bands come from sc1 down to sc11 and are disjoint only when those values descend.
        ' 'sc1分以上' counts scores of at least sc1, and each 'a--b' row counts from b up to but not
        ' including a. With sc1 = 90 and sc2 = 80, a score of 85 lands only in 90--80. A blank box
        ' reads as 0 through Val.
        R8("项目") = Trim(sc1.Text) & "分以上"
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= Val(Trim(sc1.Text)) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            R8(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        ' After the subject loop, QSTJ holds only the last subject's count, so MYPPPDATA(1)
        ' records the band total for the final KIMDATA subject, with its label in MYPPPSTRING(1).
        ' Slots 2 to 12 are filled the same way by the following bands.
        MYQS_TEXT.Rows.Add(R8) : MYPPPSTRING(1) = ">=" & Trim(sc1.Text) : MYPPPDATA(1) = QSTJ
        R9 = MYQS_TEXT.NewRow
        R9("项目") = Trim(sc1.Text) & "--" & Trim(sc2.Text)
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= Val(Trim(sc2.Text)) And Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) < Val(Trim(sc1.Text)) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            R9(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        MYQS_TEXT.Rows.Add(R9) : MYPPPSTRING(2) = Trim(sc1.Text) & "--" & Trim(sc2.Text) : MYPPPDATA(2) = QSTJ
        R10 = MYQS_TEXT.NewRow
        R10("项目") = Trim(sc2.Text) & "--" & Trim(sc3.Text)
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= Val(Trim(sc3.Text)) And Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) < Val(Trim(sc2.Text)) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            R10(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        MYQS_TEXT.Rows.Add(R10) : MYPPPSTRING(3) = Trim(sc2.Text) & "--" & Trim(sc3.Text) : MYPPPDATA(3) = QSTJ
        R11 = MYQS_TEXT.NewRow
        R11("项目") = Trim(sc3.Text) & "--" & Trim(sc4.Text)
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= Val(Trim(sc4.Text)) And Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) < Val(Trim(sc3.Text)) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            R11(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        MYQS_TEXT.Rows.Add(R11) : MYPPPSTRING(4) = Trim(sc3.Text) & "--" & Trim(sc4.Text) : MYPPPDATA(4) = QSTJ
        R12 = MYQS_TEXT.NewRow
        R12("项目") = Trim(sc4.Text) & "--" & Trim(sc5.Text)
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= Val(Trim(sc5.Text)) And Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) < Val(Trim(sc4.Text)) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            R12(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        MYQS_TEXT.Rows.Add(R12) : MYPPPSTRING(5) = Trim(sc4.Text) & "--" & Trim(sc5.Text) : MYPPPDATA(5) = QSTJ
        R13 = MYQS_TEXT.NewRow
        R13("项目") = Trim(sc5.Text) & "--" & Trim(sc6.Text)
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= Val(Trim(sc6.Text)) And Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) < Val(Trim(sc5.Text)) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            R13(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        MYQS_TEXT.Rows.Add(R13) : MYPPPSTRING(6) = Trim(sc5.Text) & "--" & Trim(sc6.Text) : MYPPPDATA(6) = QSTJ
        R14 = MYQS_TEXT.NewRow
        R14("项目") = Trim(sc6.Text) & "--" & Trim(sc7.Text)
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= Val(Trim(sc7.Text)) And Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) < Val(Trim(sc6.Text)) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            R14(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        MYQS_TEXT.Rows.Add(R14) : MYPPPSTRING(7) = Trim(sc6.Text) & "--" & Trim(sc7.Text) : MYPPPDATA(7) = QSTJ
        R15 = MYQS_TEXT.NewRow
        R15("项目") = Trim(sc7.Text) & "--" & Trim(sc8.Text)
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= Val(Trim(sc8.Text)) And Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) < Val(Trim(sc7.Text)) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            R15(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        MYQS_TEXT.Rows.Add(R15) : MYPPPSTRING(8) = Trim(sc7.Text) & "--" & Trim(sc8.Text) : MYPPPDATA(8) = QSTJ
        R16 = MYQS_TEXT.NewRow
        R16("项目") = Trim(sc8.Text) & "--" & Trim(sc9.Text)
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= Val(Trim(sc9.Text)) And Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) < Val(Trim(sc8.Text)) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            R16(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        MYQS_TEXT.Rows.Add(R16) : MYPPPSTRING(9) = Trim(sc8.Text) & "--" & Trim(sc9.Text) : MYPPPDATA(9) = QSTJ
        R17 = MYQS_TEXT.NewRow
        R17("项目") = Trim(sc9.Text) & "--" & Trim(sc10.Text)
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= Val(Trim(sc10.Text)) And Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) < Val(Trim(sc9.Text)) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            R17(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        MYQS_TEXT.Rows.Add(R17) : MYPPPSTRING(10) = Trim(sc9.Text) & "--" & Trim(sc10.Text) : MYPPPDATA(10) = QSTJ
        R18 = MYQS_TEXT.NewRow
        R18("项目") = Trim(sc10.Text) & "--" & Trim(sc11.Text)
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= Val(Trim(sc11.Text)) And Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) < Val(Trim(sc10.Text)) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            R18(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        MYQS_TEXT.Rows.Add(R18) : MYPPPSTRING(11) = Trim(sc10.Text) & "--" & Trim(sc11.Text) : MYPPPDATA(11) = QSTJ
        R19 = MYQS_TEXT.NewRow
        R19("项目") = Trim(sc11.Text) & "分以下"
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) < Val(Trim(sc11.Text)) And Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= 0 Then
                    ' Unlike the middle bands, the lowest band also requires the score to be at
                    ' least zero, so it runs from 0 up to but not including sc11.
                    QSTJ = QSTJ + 1
                End If
            Next
            R19(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        MYQS_TEXT.Rows.Add(R19) : MYPPPSTRING(12) = Trim(sc11.Text) & "分以下" : MYPPPDATA(12) = QSTJ
        '及格率
        R20 = MYQS_TEXT.NewRow
        ' The 及格, 良好 and 优秀 counts test against FP3, FP2 and FP1 respectively with
        ' greater-or-equal, so a score equal to a cutoff counts. Each count is independent, so one
        ' score can appear in several.
        R20("项目") = "及格人数"
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= FP3(i) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            R20(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        MYQS_TEXT.Rows.Add(R20)
        R21 = MYQS_TEXT.NewRow
        R21("项目") = "及格率"
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= FP3(i) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            If my_dataset.Rows.Count = 0 Then
            ElseIf XHRS(i) = 0 Then
            Else
                ' Rate = cutoff count / present count × 100, rounded to one decimal, with a %
                ' sign: 30 passing out of 45 present is 66.666…, shown as ' 66.7%'. The count
                ' itself is recomputed rather than taken from the 及格人数 pass.
                R21(MYSUBNAMES(i)) = Str(Math.Round((QSTJ / XHRS(i)) * 100, 1)) & "%"
                LHPH(i) = Math.Round((QSTJ / XHRS(i)) * 100, 1)
            End If
        Next
        MYQS_TEXT.Rows.Add(R21)

        R22 = MYQS_TEXT.NewRow
        R22("项目") = "良好人数"
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= FP2(i) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            R22(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        MYQS_TEXT.Rows.Add(R22)
        R23 = MYQS_TEXT.NewRow
        R23("项目") = "良好率"
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= FP2(i) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            If my_dataset.Rows.Count = 0 Then
            ElseIf XHRS(i) = 0 Then
            Else
                ' The good rate is displayed, but unlike the pass, excellent and struggling rates
                ' it is not kept for the composite.
                R23(MYSUBNAMES(i)) = Str(Math.Round((QSTJ / XHRS(i)) * 100, 1)) & "%"
            End If
        Next
        MYQS_TEXT.Rows.Add(R23)
        Dim R24 As DataRow = MYQS_TEXT.NewRow
        R24("项目") = "优秀人数"
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= FP1(i) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            R24(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        MYQS_TEXT.Rows.Add(R24)
        Dim R25 As DataRow = MYQS_TEXT.NewRow
        R25("项目") = "优秀率"
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= FP1(i) Then
                    QSTJ = QSTJ + 1
                End If
            Next
            If my_dataset.Rows.Count = 0 Then
            ElseIf XHRS(i) = 0 Then
            Else

                R25(MYSUBNAMES(i)) = Str(Math.Round((QSTJ / XHRS(i)) * 100, 1)) & "%"
                YDPH(i) = Math.Round((QSTJ / XHRS(i)) * 100, 1)
            End If
        Next
        MYQS_TEXT.Rows.Add(R25)
        Dim R26 As DataRow = MYQS_TEXT.NewRow
        R26("项目") = "学困人数"
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) < FP4(i) And Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= 0 Then
                    ' 学困 counts scores that are at least zero and strictly below FP4; it is the
                    ' only cutoff tested with less-than.
                    QSTJ = QSTJ + 1
                End If
            Next
            R26(MYSUBNAMES(i)) = Str(QSTJ)
        Next
        MYQS_TEXT.Rows.Add(R26)
        Dim R27 As DataRow = MYQS_TEXT.NewRow
        R27("项目") = "学困率"
        For i = 0 To KIMDATA.Rows.Count - 1
            QSTJ = 0
            For iii = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) Then
                ElseIf Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺考" Or Trim(my_dataset.Rows(iii).Item(MYSUBNAMES(i))) = "缺" Then
                ElseIf Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) < FP4(i) And Val(my_dataset.Rows(iii).Item(MYSUBNAMES(i)).ToString) >= 0 Then
                    QSTJ = QSTJ + 1
                End If
            Next
            If my_dataset.Rows.Count = 0 Then
            ElseIf XHRS(i) = 0 Then
            Else
                R27(MYSUBNAMES(i)) = Str(Math.Round((QSTJ / XHRS(i)) * 100, 1)) & "%"
                ' A subject with no struggling students stores 0 here, which the composite later
                ' replaces with 1.
                XJPH(i) = Math.Round((QSTJ / XHRS(i)) * 100, 1)
            End If
        Next
        MYQS_TEXT.Rows.Add(R27)
        ' YSPFB gives the slice size as a percentage: 25 becomes 0.25 and labels the rows 前25%平均
        ' and 后25%平均.
        ZTJR = Val(YSPFB.Text) / 100
        Dim R28 As DataRow = MYQS_TEXT.NewRow
        R28("项目") = "前" & Trim(Str(ZTJR * 100)) & "%平均"
        Dim NEWDATA_RS(KIMDATA.Rows.Count - 1) As Integer

        For i = 0 To KIMDATA.Rows.Count - 1
            ' The slice size comes from the present count and rounds up only when the fraction
            ' exceeds one half: 47 × 0.25 = 11.75 gives 12, 46 × 0.25 = 11.5 gives 11, and 45 ×
            ' 0.25 = 11.25 gives 11.
            If XHRS(i) * ZTJR - Int(XHRS(i) * ZTJR) > 0.5 Then
                NEWDATA_RS(i) = CType((Int(XHRS(i) * ZTJR) + 1), Integer)
            Else
                NEWDATA_RS(i) = Int(XHRS(i) * ZTJR)
            End If
        Next
        For i = 0 To KIMDATA.Rows.Count - 1
            Dim MYTJ2 As New DataView
            MYTJ2.Table = my_dataset
            ' A descending sort of the caller's table on this subject column puts the highest
            ' scores first, so the top slice is view positions 0 to N minus 1.
            MYTJ2.Sort = MYSUBNAMES(i) & " DESC"
            For ij = 0 To NEWDATA_RS(i) - 1
                If MYTJ2.Item(ij)(MYSUBNAMES(i)) >= 0 Then
                    FLOH(1, i) = FLOH(1, i) + Val(MYTJ2.Item(ij)(MYSUBNAMES(i)).ToString)
                End If
            Next
            ' The bottom slice is positions XHRS minus N to XHRS minus 1, which relies on the
            ' present scores filling the first XHRS positions of the descending view with all
            ' other rows after them. With 46 present and N = 11, it sums positions 35 to 45.
            For ij = XHRS(i) - NEWDATA_RS(i) To XHRS(i) - 1
                If MYTJ2.Item(ij)(MYSUBNAMES(i)) >= 0 Then
                    FLOQ(1, i) = FLOQ(1, i) + Val(MYTJ2.Item(ij)(MYSUBNAMES(i)).ToString)
                End If

            Next
        Next
        For i = 0 To KIMDATA.Rows.Count - 1
            ' A slice of zero people leaves the cell blank. Otherwise the cell shows the slice
            ' mean to two decimals plus the head count, so 1012 over 12 gives ' 84.33( 12人)'.
            If NEWDATA_RS(i) = 0 Then
            Else
                R28(MYSUBNAMES(i)) = Str(Math.Round(FLOH(1, i) / NEWDATA_RS(i), 2)) & "(" & Str(NEWDATA_RS(i)) & "人)"
            End If
        Next
        MYQS_TEXT.Rows.Add(R28)
        Dim R29 As DataRow = MYQS_TEXT.NewRow
        R29("项目") = "后" & Trim(Str(ZTJR * 100)) & "%平均"
        For i = 0 To KIMDATA.Rows.Count - 1
            If NEWDATA_RS(i) = 0 Then
            Else
                ' The bottom slice is divided by the same head count as the top slice.
                R29(MYSUBNAMES(i)) = Str(Math.Round(FLOQ(1, i) / NEWDATA_RS(i), 2)) & "(" & Str(NEWDATA_RS(i)) & "人)"
            End If
        Next
        MYQS_TEXT.Rows.Add(R29)
        Dim R30 As DataRow = MYQS_TEXT.NewRow
        R30("项目") = "四项综合分"
        For i = 0 To KIMDATA.Rows.Count - 1
            If my_dataset.Rows.Count = 0 Then
            Else
                ' Zeros become 1 before any division so that no term divides by zero. The BALL_
                ' arrays are not local to this method, so the replacement outlives the call. A
                ' struggling rate of 0 is treated as 1%.
                If XJPH(i) = 0 Then XJPH(i) = 1
                If BALL_ZXR(i) = 0 Then BALL_ZXR(i) = 1
                If BALL_PJF(i) = 0 Then BALL_PJF(i) = 1
                If BALL_HGL(i) = 0 Then BALL_HGL(i) = 1
                If BALL_ISL(i) = 0 Then BALL_ISL(i) = 1
                ' A zero average produces '0' directly, which also covers subjects with no present
                ' scores.
                If JGPH(i) = 0 Then
                    R30(MYSUBNAMES(i)) = "0"
                Else
                    ' The composite sums four weighted terms: average / BALL_PJF × pF1, pass rate
                    ' / BALL_HGL × pF2, excellent rate / BALL_ISL × pF3 and BALL_ZXR / struggling
                    ' rate × pF4, so a lower struggling rate raises the score. With average 80,
                    ' BALL_PJF 100 and pF1 40, the first term is 32.
                    R30(MYSUBNAMES(i)) = Str(Math.Round((JGPH(i) / BALL_PJF(i)) * Val(Trim(pF1.Text)) + (LHPH(i) / BALL_HGL(i)) * Val(Trim(pF2.Text)) + (YDPH(i) / BALL_ISL(i)) * Val(Trim(pF3.Text)) + (BALL_ZXR(i) / XJPH(i)) * Val(Trim(pF4.Text)), 2))
                End If
            End If
        Next
        MYQS_TEXT.Rows.Add(R30)
        Dim MYXQ As String = Trim(XYDCOMM.Text), MYXQID1 As String = Trim(xqcass.Text), KIMDATA33 As DataTable = Nothing
        ' Teachers are looked up in JCBW2 by class (NEJBOX and OBJPB text joined), school year and
        ' term. Doubling single quotes keeps an apostrophe in a value inside its SQL string
        ' literal. The text goes into the shared my_sql field.
        my_sql = "SELECT *  FROM JCBW2  where 班别='" & Replace(Trim(NEJBOX.Text) & Trim(OBJPB.Text), "'", "''") & "' AND  学年度='" & Replace(MYXQ, "'", "''") & "' AND 学期='" & Replace(MYXQID1, "'", "''") & "'"
        ' If the lookup returns no rows, the inner loop never runs and the 任课教师 cells stay blank.
        KIMDATA33 = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim R31 As DataRow = MYQS_TEXT.NewRow
        R31("项目") = "任课教师"
        For i = 0 To KIMDATA.Rows.Count - 1
            For j As Integer = 0 To KIMDATA33.Rows.Count - 1
                ' The first JCBW2 row whose trimmed 科目 equals the subject name supplies the
                ' teacher, and later matches are ignored.
                If KIMDATA33.Rows.Count <> 0 And (Trim(KIMDATA33.Rows(j)("科目").ToString) = MYSUBNAMES(i)) Then
                    R31(MYSUBNAMES(i)) = Trim(KIMDATA33.Rows(j)("姓名").ToString)
                    Exit For
                End If
            Next
        Next
        MYQS_TEXT.Rows.Add(R31)
        ' Rows come back in the order they were appended, from 应考人数 through 任课教师, with every cell
        ' as text.
        Return MYQS_TEXT
    End Function

End Class

' Builds a per-subject class score summary from a table of student scores (one column per subject)
' and a table of subjects with their full marks. The result is a text table with one row per
' statistic and one column per subject. For each subject it works out headcounts, total, mean,
' standard deviation, median, highest and lowest score, and the number of students in each score
' band. It also works out pass, good, excellent and struggling counts and rates, top and bottom
' group averages, a weighted composite score, and the subject teacher. Cut-offs and weights come
' from form text boxes and class-level factors (MFB1–MFB4, BALL_* arrays). Each band's label and
' count are also written into the shared MYPPPSTRING/MYPPPDATA arrays. Rows are added in a fixed
' order, and the composite row reads values the mean and rate rows store first.
Imports System.Data.SqlServerCe
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Partial Public Class QSSCRFR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' my_dataset is the score table: each row is a student, and each subject name from KIMDATA's
    ''' 科目 column is a column of it. KIMDATA supplies the subjects in column order and their 满分
    ''' (full marks). Every statistic is stored as a string. If KIMDATA is empty, the result has
    ''' only the 项目 column with its label rows.
    ''' </summary>
    Function connecttodata(ByVal my_dataset As DataTable, ByVal KIMDATA As DataTable) As DataTable
        ' This renames the caller's table itself, not a copy. It is done before error trapping
        ' starts, so a failure here still raises.
        my_dataset.TableName = "ALLFPDATA"
        ' From here on a runtime error does not end the function. Execution moves on to the next
        ' statement, so a bad cell or a missing column leaves some values blank or partial instead
        ' of raising an exception.
        On Error Resume Next
        ' These are per-subject cut-off scores, full marks times a class-level factor, stored as
        ' Integer so the product is rounded. For example, with full marks 150 and a factor of
        ' 0.85, 127.5 is stored as 128 under VB's round-half-to-even conversion. ZFB is used for
        ' pass, LFB for good, MFB for excellent and BFB for the struggling cut-off.
        Dim MFB(KIMDATA.Rows.Count - 1), LFB(KIMDATA.Rows.Count - 1), ZFB(KIMDATA.Rows.Count - 1), BFB(KIMDATA.Rows.Count - 1) As Integer
        ' These keep the numeric mean and the pass, excellent and struggling rates per subject, so
        ' the composite-score row can reuse them without parsing the formatted strings.
        Dim ARRAY_PJFB(KIMDATA.Rows.Count - 1), ARRAY_JGLLB(KIMDATA.Rows.Count - 1), ARRAY_YXLLB(KIMDATA.Rows.Count - 1), ARRAY_XKLLB(KIMDATA.Rows.Count - 1) As Single
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MFB(I) = Val(KIMDATA.Rows(I).Item("满分")) * MFB1
        Next
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            LFB(I) = Val(KIMDATA.Rows(I).Item("满分")) * MFB2
        Next
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            ZFB(I) = Val(KIMDATA.Rows(I).Item("满分")) * MFB3
        Next
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            BFB(I) = Val(KIMDATA.Rows(I).Item("满分")) * MFB4
        Next
        Dim RS(,), RS1(,), RS2(,) As Single
        Dim RC As Single

        ' Each array is sized 24 by the number of subjects, but the code only ever uses first
        ' index 1. RS holds subject totals, RS1 the top-group sums and RS2 the bottom-group sums.
        ReDim RS(23, KIMDATA.Rows.Count - 1)
        ReDim RS1(23, KIMDATA.Rows.Count - 1)
        ReDim RS2(23, KIMDATA.Rows.Count - 1)
        Dim MY_QS_STRING As String
        Dim MLIST_RS As Integer
        Dim MYQS_TEXT As New DataTable("MYQS_TEXT")
        ' Column 项目 holds each row's statistic label. The subject columns added next hold the
        ' values, all as strings.
        MYQS_TEXT.Columns.Add("项目", Type.GetType("System.String")).Caption = "项目"

        Dim MYKCSTR(KIMDATA.Rows.Count - 1) As String
        'REM 增加科目列
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            ' The subject name is used as the output column name and also as the column looked up
            ' in my_dataset, so the two tables must use the same spelling.
            MY_QS_STRING = KIMDATA.Rows(I).Item("科目")
            ' A duplicate subject name makes Columns.Add raise, which On Error Resume Next passes
            ' over. The column then exists once while MYKCSTR still lists the name twice.
            MYQS_TEXT.Columns.Add(MY_QS_STRING, Type.GetType("System.String")).Caption = MY_QS_STRING
            MYKCSTR(I) = MY_QS_STRING
        Next

        'REM 增加应考人数
        Dim ROW_YDRS As DataRow = MYQS_TEXT.NewRow
        ROW_YDRS("项目") = "应考人数"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            ' The expected headcount is simply every row of the score table, the same for all
            ' subjects. Trim strips the leading space that Str puts before non-negative numbers.
            ROW_YDRS(MYKCSTR(I)) = Trim(Str(my_dataset.Rows.Count))
        Next
        MYQS_TEXT.Rows.Add(ROW_YDRS)

        ' This holds, per subject, the number of students with a usable score. It is the divisor
        ' for the mean, standard deviation and all the rates, and the group size for the top and
        ' bottom averages.
        Dim ARRAY_刷新人数(KIMDATA.Rows.Count - 1) As Integer

        'REM 增加实考人数
        Dim ROW_SCRS As DataRow = MYQS_TEXT.NewRow
        ROW_SCRS("项目") = "实考人数"

        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                ' Each per-subject scan in this function skips a cell with these same tests:
                ' DBNull, blank, or one of the absence marks 缺考 or 缺.
                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS
                End If

                ' Only values of zero or more are counted, so a negative entry counts as not sat,
                ' just like an absent mark.
                If my_dataset.Rows(K).Item(MYKCSTR(I)) >= 0 Then
                    ARRAY_刷新人数(I) = ARRAY_刷新人数(I) + 1
                End If
CLOSS:
            Next
            ' Str is not trimmed here, so this count and the later ones keep a leading space.
            ROW_SCRS(MYKCSTR(I)) = Str(ARRAY_刷新人数(I))
        Next
        MYQS_TEXT.Rows.Add(ROW_SCRS)

        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS0
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS0
                End If

                If my_dataset.Rows(K).Item(MYKCSTR(I)) >= 0 Then
                    ' The total uses the same cell rules as the sat count, so the mean computed
                    ' below divides a sum by the count of exactly the cells it includes.
                    RS(1, I) = RS(1, I) + Val(my_dataset.Rows(K).Item((MYKCSTR(I))).ToString)
                End If


CLOSS0:
            Next
        Next
        '    REM 总  分
        Dim ROW_ZF As DataRow = MYQS_TEXT.NewRow
        ROW_ZF("项目") = "总  分"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            ROW_ZF(MYKCSTR(I)) = Str(RS(1, I))
        Next
        MYQS_TEXT.Rows.Add(ROW_ZF)

        '    REM 平均分
        Dim ROW_PJF As DataRow = MYQS_TEXT.NewRow
        ROW_PJF("项目") = "平均分"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            ' The mean is written only when the subject has at least one usable score. Otherwise
            ' the cell stays empty and ARRAY_PJFB stays 0. For example, a total of 3405 over 40
            ' students gives 85.13.
            If my_dataset.Rows.Count <> 0 Then
                If ARRAY_刷新人数(I) <> 0 Then
                    ROW_PJF(MYKCSTR(I)) = Str(Math.Round(RS(1, I) / ARRAY_刷新人数(I), 2))
                    ARRAY_PJFB(I) = Math.Round(RS(1, I) / ARRAY_刷新人数(I), 2)
                End If
            End If
        Next
        MYQS_TEXT.Rows.Add(ROW_PJF)

        '    REM 标准差
        Dim ROW_BZC As DataRow = MYQS_TEXT.NewRow
        ROW_BZC("项目") = "标准差"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            RC = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS1
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS1
                End If

                If my_dataset.Rows(K).Item(MYKCSTR(I)) >= 0 Then
                    ' This adds the squared distance from the mean. Below, the sum is divided by
                    ' n, not n−1, giving the population standard deviation. Scores 80 and 90 have
                    ' mean 85, RC = 25 + 25 = 50, 50 / 2 = 25, and sqrt = 5.
                    RC = RC + (Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) - RS(1, I) / ARRAY_刷新人数(I)) ^ 2
                End If
CLOSS1:
            Next
            If my_dataset.Rows.Count <> 0 Then
                If ARRAY_刷新人数(I) <> 0 Then
                    ROW_BZC(MYKCSTR(I)) = Str(Math.Round(Math.Sqrt(RC / ARRAY_刷新人数(I)), 2))
                End If
            End If
        Next
        MYQS_TEXT.Rows.Add(ROW_BZC)
        '    REM 中位数

        Dim ROW_ZWS As DataRow = MYQS_TEXT.NewRow
        ROW_ZWS("项目") = "中位数"


        For I As Integer = 0 To KIMDATA.Rows.Count - 1

            ' This array collects the subject's usable scores in row order, not sorted. It starts
            ' with one slot, which the first score fills. SHUSU counts the scores taken so far
            ' plus one.
            Dim CASJINE_ZWS(0) As Single '成绩数组
            Dim SHUSU As Integer = 1

            For K As Integer = 0 To my_dataset.Rows.Count - 1
                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS7
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS7
                End If

                If my_dataset.Rows(K).Item(MYKCSTR(I)) >= 0 Then

                    If SHUSU = 1 Then
                        CASJINE_ZWS(0) = my_dataset.Rows(K).Item(MYKCSTR(I)).ToString
                    Else
                        Dim TEMP_ZWS(0) As Single
                        Dim TEMP_ZWS_LEN As Integer = CASJINE_ZWS.Length

                        ' Each later score grows the array by one: copy to a temp array one slot
                        ' larger, resize, copy back, then put the new score in the last slot.
                        ' Scores 70, 85, 60 end up as {70, 85, 60}.
                        ReDim TEMP_ZWS(TEMP_ZWS_LEN)

                        For EX As Integer = 0 To CASJINE_ZWS.Length - 1
                            TEMP_ZWS(EX) = CASJINE_ZWS(EX)
                        Next

                        ReDim CASJINE_ZWS(TEMP_ZWS_LEN)

                        For EX As Integer = 0 To CASJINE_ZWS.Length - 1
                            CASJINE_ZWS(EX) = TEMP_ZWS(EX)
                        Next
                        CASJINE_ZWS(TEMP_ZWS_LEN) = my_dataset.Rows(K).Item(MYKCSTR(I)).ToString
                    End If
                    SHUSU = SHUSU + 1
                End If
CLOSS7:
            Next
            If my_dataset.Rows.Count <> 0 Then
                If ARRAY_刷新人数(I) <> 0 Then
                    ' Whatever zws returns for the collected array becomes the 中位数 cell. This is
                    ' skipped when no usable score exists, so a subject with only one leftover
                    ' slot is never passed.
                    ROW_ZWS(MYKCSTR(I)) = zws(CASJINE_ZWS)
                End If
            End If
        Next
        MYQS_TEXT.Rows.Add(ROW_ZWS)

        '    REM 最高分
        Dim ROW_ZGF As DataRow = MYQS_TEXT.NewRow
        ROW_ZGF("项目") = "最高分"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            RC = 0
            ' The highest score starts at 0 and any RC at or above it replaces it. A subject with
            ' no usable scores therefore shows 0. A skipped cell reaches the comparison with RC
            ' unchanged from the last usable score.
            Dim ZGF As Single = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS2
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS2
                End If

                If my_dataset.Rows(K).Item(MYKCSTR(I)) >= 0 Then
                    RC = (Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString))
                End If
CLOSS2:
                If RC >= ZGF Then ZGF = RC
            Next
            ROW_ZGF(MYKCSTR(I)) = Str(Math.Round(ZGF, 1))
        Next
        MYQS_TEXT.Rows.Add(ROW_ZGF)
        '    REM 最低分

        Dim ROW_ZDF As DataRow = MYQS_TEXT.NewRow
        ROW_ZDF("项目") = "最低分"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            RC = 0
            Dim ZDF As Single = 0
            Dim ZDF_SET As Boolean = False
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS3
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS3
                End If

                If my_dataset.Rows(K).Item(MYKCSTR(I)) >= 0 Then
                    RC = (Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString))
                    If Not ZDF_SET Then
                        ZDF = RC
                        ZDF_SET = True
                    End If
                End If
CLOSS3:
                ' On the first row ZDF is set to RC. On later rows it keeps the smaller value. For
                ' usable scores 70, 60, 80 in rows 0 to 2: row 0 gives 70, row 1 gives 60, and row
                ' 2 leaves 60.
                If K = 0 Then
                    ZDF = RC
                Else
                    If RC <= ZDF Then
                        ZDF = RC
                    End If
                End If
            Next
            ROW_ZDF(MYKCSTR(I)) = Str(Math.Round(ZDF, 1))
        Next
        MYQS_TEXT.Rows.Add(ROW_ZDF)
        '    REM 优秀人数
        Dim ROW_YUSXRS As DataRow = MYQS_TEXT.NewRow
        ' The score bands are labelled from the cut-offs typed into sc1 to sc11, which are read
        ' with Val, so blank text counts as 0. This first band counts scores at or above sc1.
        ROW_YUSXRS("项目") = Trim(sc1.Text) & "分以上"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS4
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS4
                End If

                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= Val(Trim(sc1.Text)) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS4:
            Next
            ROW_YUSXRS(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_YUSXRS)
        ' MYPPPSTRING and MYPPPDATA are class-level arrays indexed 1 to 12, one per band. Each
        ' gets the band label and MLIST_RS as the subject loop leaves it, which is the count for
        ' the last subject column.
        MYPPPSTRING(1) = ">=" & Trim(sc1.Text)
        MYPPPDATA(1) = MLIST_RS
        Dim ROW_XSXJRS As DataRow = MYQS_TEXT.NewRow
        ROW_XSXJRS("项目") = Trim(sc1.Text) & "--" & Trim(sc2.Text)
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS5
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS5
                End If


                ' Each middle band counts the range from the next lower cut-off up to, but not
                ' including, the higher one. With sc1 = 90 and sc2 = 80, a score of 85 falls in
                ' band 90--80, and 90 belongs to the row above. The bands only make sense if sc1
                ' to sc11 go down in order.
                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= Val(Trim(sc2.Text)) And Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) < Val(Trim(sc1.Text)) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS5:
            Next
            ROW_XSXJRS(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_XSXJRS)
        MYPPPSTRING(2) = Trim(sc1.Text) & "--" & Trim(sc2.Text)
        MYPPPDATA(2) = MLIST_RS


        Dim ROW_LHRS As DataRow = MYQS_TEXT.NewRow
        ROW_LHRS("项目") = Trim(sc2.Text) & "--" & Trim(sc3.Text)
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS6
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS6
                End If

                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= Val(Trim(sc3.Text)) And Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) < Val(Trim(sc2.Text)) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS6:
            Next
            ROW_LHRS(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_LHRS)
        MYPPPSTRING(3) = Trim(sc2.Text) & "--" & Trim(sc3.Text)
        MYPPPDATA(3) = MLIST_RS

        Dim ROW_WLRS As DataRow = MYQS_TEXT.NewRow
        ROW_WLRS("项目") = Trim(sc3.Text) & "--" & Trim(sc4.Text)
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS10
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS10
                End If

                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= Val(Trim(sc4.Text)) And Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) < Val(Trim(sc3.Text)) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS10:
            Next
            ROW_WLRS(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_WLRS)
        MYPPPSTRING(4) = Trim(sc3.Text) & "--" & Trim(sc4.Text)
        MYPPPDATA(4) = MLIST_RS


        Dim ROW_QSRS As DataRow = MYQS_TEXT.NewRow
        ROW_QSRS("项目") = Trim(sc4.Text) & "--" & Trim(sc5.Text)
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS00
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS00
                End If

                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= Val(Trim(sc5.Text)) And Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) < Val(Trim(sc4.Text)) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS00:
            Next
            ROW_QSRS(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_QSRS)
        MYPPPSTRING(5) = Trim(sc4.Text) & "--" & Trim(sc5.Text)
        MYPPPDATA(5) = MLIST_RS

        Dim ROW_BHRS As DataRow = MYQS_TEXT.NewRow
        ROW_BHRS("项目") = Trim(sc5.Text) & "--" & Trim(sc6.Text)
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS11
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS11
                End If

                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= Val(Trim(sc6.Text)) And Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) < Val(Trim(sc5.Text)) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS11:
            Next
            ROW_BHRS(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_BHRS)
        MYPPPSTRING(6) = Trim(sc5.Text) & "--" & Trim(sc6.Text)
        MYPPPDATA(6) = MLIST_RS

        Dim ROW_BQRS As DataRow = MYQS_TEXT.NewRow
        ROW_BQRS("项目") = Trim(sc6.Text) & "--" & Trim(sc7.Text)
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS17
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS17
                End If

                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= Val(Trim(sc7.Text)) And Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) < Val(Trim(sc6.Text)) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS17:
            Next
            ROW_BQRS(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_BQRS)
        MYPPPSTRING(7) = Trim(sc6.Text) & "--" & Trim(sc7.Text)
        MYPPPDATA(7) = MLIST_RS


        Dim ROW_BABJ As DataRow = MYQS_TEXT.NewRow
        ROW_BABJ("项目") = Trim(sc7.Text) & "--" & Trim(sc8.Text)
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS111
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS111
                End If

                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= Val(Trim(sc8.Text)) And Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) < Val(Trim(sc7.Text)) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS111:
            Next
            ROW_BABJ(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_BABJ)
        MYPPPSTRING(8) = Trim(sc7.Text) & "--" & Trim(sc8.Text)
        MYPPPDATA(8) = MLIST_RS


        Dim ROW_JFRS As DataRow = MYQS_TEXT.NewRow
        ROW_JFRS("项目") = Trim(sc8.Text) & "--" & Trim(sc9.Text)
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS71
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS71
                End If

                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= Val(Trim(sc9.Text)) And Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) < Val(Trim(sc8.Text)) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS71:
            Next
            ROW_JFRS(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_JFRS)
        MYPPPSTRING(9) = Trim(sc8.Text) & "--" & Trim(sc9.Text)
        MYPPPDATA(9) = MLIST_RS

        Dim ROW_JSRS As DataRow = MYQS_TEXT.NewRow
        ROW_JSRS("项目") = Trim(sc9.Text) & "--" & Trim(sc10.Text)
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS13
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS13
                End If

                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= Val(Trim(sc10.Text)) And Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) < Val(Trim(sc9.Text)) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS13:
            Next
            ROW_JSRS(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_JSRS)
        MYPPPSTRING(10) = Trim(sc9.Text) & "--" & Trim(sc10.Text)
        MYPPPDATA(10) = MLIST_RS
        Dim ROW_SSRS As DataRow = MYQS_TEXT.NewRow
        ROW_SSRS("项目") = Trim(sc10.Text) & "--" & Trim(sc11.Text)
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS8
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS8
                End If

                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= Val(Trim(sc11.Text)) And Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) < Val(Trim(sc10.Text)) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS8:
            Next
            ROW_SSRS(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_SSRS)
        MYPPPSTRING(11) = Trim(sc10.Text) & "--" & Trim(sc11.Text)
        MYPPPDATA(11) = MLIST_RS

        Dim ROW_HYSFX As DataRow = MYQS_TEXT.NewRow
        ROW_HYSFX("项目") = Trim(sc11.Text) & "分以下"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS9
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS9
                End If

                ' The lowest band counts scores from 0 up to, but not including, sc11, so negative
                ' values fall in no band.
                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) < Val(Trim(sc11.Text)) And Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= 0 Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS9:
            Next
            ROW_HYSFX(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_HYSFX)
        MYPPPSTRING(12) = Trim(sc11.Text) & "分以下"
        MYPPPDATA(12) = MLIST_RS

        Dim ROW_JGRS As DataRow = MYQS_TEXT.NewRow
        ROW_JGRS("项目") = "及格人数"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS14
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS14
                End If

                ' The pass count is scores at or above ZFB for this subject. It is worked out
                ' again in the pass-rate loop below rather than reused.
                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= ZFB(I) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS14:
            Next
            ROW_JGRS(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_JGRS)

        Dim ROW_JGL As DataRow = MYQS_TEXT.NewRow
        ROW_JGL("项目") = "及格率"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS15
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS15
                End If

                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= ZFB(I) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS15:
            Next
            If my_dataset.Rows.Count <> 0 Then
                If ARRAY_刷新人数(I) <> 0 Then
                    ' The rate is the count divided by the usable-score count, as a percentage to
                    ' one decimal place. For example, 27 of 40 gives 67.5%. The numeric value is
                    ' also kept for the composite score.
                    ROW_JGL(MYKCSTR(I)) = Str(Math.Round(MLIST_RS / ARRAY_刷新人数(I) * 100, 1)) & "%"
                    ARRAY_JGLLB(I) = Math.Round(MLIST_RS / ARRAY_刷新人数(I) * 100, 1)
                End If
            End If
        Next
        MYQS_TEXT.Rows.Add(ROW_JGL)

        Dim ROW_LHRS1 As DataRow = MYQS_TEXT.NewRow
        ROW_LHRS1("项目") = "良好人数"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS16
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS16
                End If

                ' The good count uses the LFB cut-off with the same cell rules. The rate below is
                ' computed the same way but is not stored for the composite.
                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= LFB(I) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS16:
            Next
            ROW_LHRS1(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_LHRS1)

        Dim ROW_LHL As DataRow = MYQS_TEXT.NewRow
        ROW_LHL("项目") = "良好率"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS18
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS18
                End If

                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= LFB(I) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS18:
            Next
            If my_dataset.Rows.Count <> 0 Then
                If ARRAY_刷新人数(I) <> 0 Then
                    ROW_LHL(MYKCSTR(I)) = Str(Math.Round(MLIST_RS / ARRAY_刷新人数(I) * 100, 1)) & "%"
                End If
            End If
        Next
        MYQS_TEXT.Rows.Add(ROW_LHL)

        Dim ROW_YXRS As DataRow = MYQS_TEXT.NewRow
        ROW_YXRS("项目") = "优秀人数"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS19
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS19
                End If

                ' The excellent count uses the MFB cut-off. Its rate goes into ARRAY_YXLLB for the
                ' composite.
                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= MFB(I) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS19:
            Next
            ROW_YXRS(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_YXRS)

        Dim ROW_YXL As DataRow = MYQS_TEXT.NewRow
        ROW_YXL("项目") = "优秀率"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS21
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS21
                End If

                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= MFB(I) Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS21:
            Next
            If my_dataset.Rows.Count <> 0 Then
                If ARRAY_刷新人数(I) <> 0 Then
                    ROW_YXL(MYKCSTR(I)) = Str(Math.Round(MLIST_RS / ARRAY_刷新人数(I) * 100, 1)) & "%"
                    ARRAY_YXLLB(I) = Math.Round(MLIST_RS / ARRAY_刷新人数(I) * 100, 1)
                End If
            End If
        Next
        MYQS_TEXT.Rows.Add(ROW_YXL)
        Dim ROW_XKRS As DataRow = MYQS_TEXT.NewRow
        ROW_XKRS("项目") = "学困人数"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS21A
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS21A
                End If

                ' The struggling count is scores from 0 up to, but not including, BFB, the only
                ' threshold test that here also requires a non-negative value.
                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) < BFB(I) And Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= 0 Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS21A:
            Next
            ROW_XKRS(MYKCSTR(I)) = Str(MLIST_RS)
        Next
        MYQS_TEXT.Rows.Add(ROW_XKRS)

        Dim ROW_XKL As DataRow = MYQS_TEXT.NewRow
        ROW_XKL("项目") = "学困率"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            MLIST_RS = 0
            For K As Integer = 0 To my_dataset.Rows.Count - 1

                If IsDBNull(my_dataset.Rows(K).Item(MYKCSTR(I))) Then
                    GoTo CLOSS21B
                End If

                If Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺考" Or Trim(my_dataset.Rows(K).Item(MYKCSTR(I))) = "缺" Then
                    GoTo CLOSS21B
                End If

                If Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) < BFB(I) And Val(my_dataset.Rows(K).Item(MYKCSTR(I)).ToString) >= 0 Then
                    MLIST_RS = MLIST_RS + 1
                End If
CLOSS21B:
            Next
            If my_dataset.Rows.Count <> 0 Then
                If ARRAY_刷新人数(I) <> 0 Then
                    ROW_XKL(MYKCSTR(I)) = Str(Math.Round(MLIST_RS / ARRAY_刷新人数(I) * 100, 1)) & "%"
                    ARRAY_XKLLB(I) = Math.Round(MLIST_RS / ARRAY_刷新人数(I) * 100, 1)
                End If
            End If
        Next
        MYQS_TEXT.Rows.Add(ROW_XKL)


        Dim JGLBL As Single
        '    REM 前20%
        Dim ROW_QS As DataRow = MYQS_TEXT.NewRow
        ' YSPFB holds the percentage that sets the top and bottom group size. For example, 20
        ' gives 0.2, and the row label becomes 前20%平均.
        JGLBL = Val(YSPFB.Text) / 100
        ROW_QS("项目") = "前" & Trim(Str(JGLBL * 100)) & "%平均"
        Dim MYSCRS() As Integer
        ReDim MYSCRS(KIMDATA.Rows.Count - 1)

        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            ' Group size is the usable-score count times the fraction, rounded up only when the
            ' fractional part is above 0.5. For example, 43 × 0.2 = 8.6 gives 9, 42 × 0.2 = 8.4
            ' gives 8, and 42.5 gives 42.
            If ARRAY_刷新人数(I) * JGLBL - Int(ARRAY_刷新人数(I) * JGLBL) > 0.5 Then
                MYSCRS(I) = Int(ARRAY_刷新人数(I) * JGLBL) + 1
            Else
                MYSCRS(I) = Int(ARRAY_刷新人数(I) * JGLBL)
            End If
        Next

        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            Dim VIEW As New DataView
            VIEW.Table = my_dataset
            ' The view sorts the whole score table by this subject column, highest first, so the
            ' first MYSCRS positions are the top group.
            VIEW.Sort = MYKCSTR(I) & " DESC"
            For K As Integer = 0 To MYSCRS(I) - 1
                If VIEW.Item(K).Item(MYKCSTR(I)) >= 0 Then
                    RS1(1, I) = RS1(1, I) + Val(VIEW.Item(K).Item(MYKCSTR(I)).ToString)
                End If
            Next
            ' The bottom group is view positions n − m through n − 1. For example, with n = 40 and
            ' m = 8 that is positions 32 to 39. This relies on the n usable cells being the first
            ' n rows of the descending view.
            For L As Integer = ARRAY_刷新人数(I) - MYSCRS(I) To ARRAY_刷新人数(I) - 1
                If VIEW.Item(L).Item(MYKCSTR(I)) >= 0 Then
                    RS2(1, I) = RS2(1, I) + Val(VIEW.Item(L).Item(MYKCSTR(I)).ToString)
                End If
            Next
        Next

        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            If MYSCRS(I) <> 0 Then
                ' The cell shows the group average to two decimal places, then the group size,
                ' such as " 92.5( 8人)". It stays empty when the group size is 0.
                ROW_QS(MYKCSTR(I)) = Str(Math.Round(RS1(1, I) / MYSCRS(I), 2)) & "(" & Str(MYSCRS(I)) & "人)"
            End If
        Next

        MYQS_TEXT.Rows.Add(ROW_QS)
        '    REM 后20%
        Dim ROW_HQS As DataRow = MYQS_TEXT.NewRow
        ROW_HQS("项目") = "后" & Trim(Str(JGLBL * 100)) & "%平均"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            If MYSCRS(I) <> 0 Then
                ROW_HQS(MYKCSTR(I)) = Str(Math.Round(RS2(1, I) / MYSCRS(I), 2)) & "(" & Str(MYSCRS(I)) & "人)"
            End If
        Next
        MYQS_TEXT.Rows.Add(ROW_HQS)
        Dim ROW_SXZHF As DataRow = MYQS_TEXT.NewRow
        ROW_SXZHF("项目") = "四项综合分"
        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            If my_dataset.Rows.Count <> 0 Then
                ' A zero is swapped for 1 before each division to avoid dividing by zero. These
                ' lines overwrite the class-level BALL_* arrays and ARRAY_XKLLB in place.
                If ARRAY_XKLLB(I) = 0 Then ARRAY_XKLLB(I) = 1
                If BALL_ZXR(I) = 0 Then BALL_ZXR(I) = 1
                If BALL_PJF(I) = 0 Then BALL_PJF(I) = 1
                If BALL_HGL(I) = 0 Then BALL_HGL(I) = 1
                If BALL_ISL(I) = 0 Then BALL_ISL(I) = 1
                If ARRAY_PJFB(I) = 0 Then
                    ROW_SXZHF(MYKCSTR(I)) = "0"
                Else
                    ' The composite adds the mean, pass rate and excellent rate, each divided by
                    ' its BALL_* reference and weighted by pF1 to pF3. It then adds BALL_ZXR
                    ' divided by the struggling rate, weighted by pF4, so a lower struggling rate
                    ' raises the score. For example, 80/80×30 + 90/90×30 + 40/50×30 + 10/20×10 =
                    ' 30 + 30 + 24 + 5 = 89.
                    ROW_SXZHF(MYKCSTR(I)) = Str(Math.Round(ARRAY_PJFB(I) / BALL_PJF(I) * Val(Trim(pF1.Text)) + ARRAY_JGLLB(I) / BALL_HGL(I) * Val(Trim(pF2.Text)) + ARRAY_YXLLB(I) / BALL_ISL(I) * Val(Trim(pF3.Text)) + BALL_ZXR(I) / ARRAY_XKLLB(I) * Val(Trim(pF4.Text)), 2))
                End If
            End If
        Next
        MYQS_TEXT.Rows.Add(ROW_SXZHF)
        Dim XDLIST_WQL As String = Trim(XYDCOMM.Text)
        Dim XDList_xq As String = Trim(xqcass.Text)

        ' The teacher lookup matches the class built from NEJBOX and OBJPB joined together, plus
        ' the school year and term boxes. Single quotes in each value are doubled so they stay
        ' inside the SQL string literals.
        my_sql = "SELECT *  FROM JCBW2  where 班别='" & Replace(Trim(NEJBOX.Text), "'", "''") & Replace(Trim(OBJPB.Text), "'", "''") + "' AND  学年度='" & Replace(XDLIST_WQL, "'", "''") + "' AND 学期='" + Replace(XDList_xq, "'", "''") + "'"
        Dim MYDATA_RKLS As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        '      REM 插入任课教师
        Dim ROW_RKLS As DataRow = MYQS_TEXT.NewRow
        ROW_RKLS("项目") = "任课教师"

        For I As Integer = 0 To KIMDATA.Rows.Count - 1
            For K As Integer = 0 To MYDATA_RKLS.Rows.Count - 1
                ' The first teacher row whose trimmed 科目 equals the subject name fills the cell,
                ' and Exit For ends the search for that subject. A subject with no match keeps an
                ' empty cell.
                If MYDATA_RKLS.Rows.Count <> 0 And Trim(MYDATA_RKLS.Rows(K).Item("科目").ToString) = MYKCSTR(I) Then
                    ROW_RKLS(MYKCSTR(I)) = Trim(MYDATA_RKLS.Rows(K).Item("姓名").ToString)
                    Exit For
                End If
            Next
        Next
        MYQS_TEXT.Rows.Add(ROW_RKLS)

        ' Rows come out in the order they were added: headcounts, total, mean, spread, median,
        ' extremes, score bands, the pass, good, excellent and struggling counts and rates, group
        ' averages, composite and teacher.
        Return MYQS_TEXT

    End Function



End Class

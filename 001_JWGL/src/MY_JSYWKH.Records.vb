' Shows, computes and prints teachers' assessment records from table JSYWKH, one row per teacher,
' year (学年度) and term (学期). Selecting a teacher in TreeView1 locks and clears the form with EDIT
' and trimtext, then fills it with typedata when a row exists, and sets which of add, edit, delete
' and cancel are offered. Button1_Click ranks and grades every row of the chosen year and term
' from the term totals, and for the second term allyd then derives, ranks and grades the year
' totals, weighting and sizing everything with entries of QUZH. The handlers share the
' module-level objNodename, xydstr, xqstr, my_sql and adonej, so the stored teacher, year and term
' are those of the last selection or computation. The string-built queries double quotes inside
' values, while KHCOMMAND and KHTABLE pass year, term and teacher as parameters for deleting and
' printing.
Imports System.Data.OleDb
Imports System.Data.SqlServerCe
Imports System.Windows.Forms
Partial Public Class MY_JSYWKH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the first row of mydata into the form's controls column by column, so the caller must
    ''' pass a table with at least one row, and further rows are ignored. Each value is converted to
    ''' text on assignment, so a DBNull column raises an error that, under the caller's On Error
    ''' Resume Next, ends this method and leaves the later controls at the values trimtext set.
    ''' </summary>
    Public Sub typedata(ByVal mydata As DataTable)
        SD1.Text = mydata.Rows(0)("思想政治")
        SD2.Text = mydata.Rows(0)("师德师风")
        SD3.Text = mydata.Rows(0)("遵纪守法")
        D1.Text = mydata.Rows(0)("思政分")
        D2.Text = mydata.Rows(0)("师德分")
        D3.Text = mydata.Rows(0)("遵纪分")
        DD.Text = mydata.Rows(0)("德计分")

        SN1.Text = mydata.Rows(0)("年级类型")
        SN2.Text = mydata.Rows(0)("上课计量")
        SN3.Text = mydata.Rows(0)("社会工作")
        SN4.Text = mydata.Rows(0)("备课情况")
        SN5.Text = mydata.Rows(0)("公开课质")
        SN6.Text = mydata.Rows(0)("第二课堂")
        SN7.Text = mydata.Rows(0)("班主任能")
        SN8.Text = mydata.Rows(0)("教研情况")
        N1.Text = mydata.Rows(0)("年类分")
        N2.Text = mydata.Rows(0)("上课分")
        N3.Text = mydata.Rows(0)("社会分")
        N4.Text = mydata.Rows(0)("备课分")
        N5.Text = mydata.Rows(0)("公开分")
        N6.Text = mydata.Rows(0)("第二分")
        N7.Text = mydata.Rows(0)("班任分")
        N8.Text = mydata.Rows(0)("教研分")
        NN.Text = mydata.Rows(0)("能计分")

        SQ1.Text = mydata.Rows(0)("出勤情况")
        SQ2.Text = mydata.Rows(0)("领导评价")
        SQ3.Text = mydata.Rows(0)("科组评价")
        SQ4.Text = mydata.Rows(0)("培优补差")
        SQ5.Text = mydata.Rows(0)("级组评价")
        SQ6.Text = mydata.Rows(0)("学生评价")
        Q1.Text = mydata.Rows(0)("出勤分")
        Q2.Text = mydata.Rows(0)("领评分")
        Q3.Text = mydata.Rows(0)("科评分")
        Q4.Text = mydata.Rows(0)("培优分")
        Q5.Text = mydata.Rows(0)("组评分")
        Q6.Text = mydata.Rows(0)("学评分")
        QQ.Text = mydata.Rows(0)("勤计分")

        SC1.Text = mydata.Rows(0)("均分情况")
        SC2.Text = mydata.Rows(0)("合格率")
        SC3.Text = mydata.Rows(0)("优秀率")
        SC4.Text = mydata.Rows(0)("学困率")
        SC5.Text = mydata.Rows(0)("论文情况")
        SC6.Text = mydata.Rows(0)("竞赛情况")
        C1.Text = mydata.Rows(0)("均分分")
        C2.Text = mydata.Rows(0)("合率分")
        C3.Text = mydata.Rows(0)("优率分")
        C4.Text = mydata.Rows(0)("困率分")
        C5.Text = mydata.Rows(0)("论文分")
        C6.Text = mydata.Rows(0)("竞赛分")
        C7.Text = mydata.Rows(0)("其他分")
        CC.Text = mydata.Rows(0)("绩计分")

        XQ11.Text = mydata.Rows(0)("学期总分")
        XQ12.Text = mydata.Rows(0)("学期排名")
        XQ13.Text = mydata.Rows(0)("学期等级")
        ' The year-level controls are shown only for the second term; in the first term they are
        ' hidden but still filled below, so those columns must be present in either case.
        If Trim(xqcass.Text) = "第一学期" Then
            QN1.Visible = False
            QN2.Visible = False
            QN3.Visible = False
            LQN1.Visible = False
            LQN2.Visible = False
            LQN3.Visible = False
        Else
            QN1.Visible = True
            QN2.Visible = True
            QN3.Visible = True
            LQN1.Visible = True
            LQN2.Visible = True
            LQN3.Visible = True
        End If
        QN1.Text = mydata.Rows(0)("全年总分")
        QN2.Text = mydata.Rows(0)("全年排名")
        QN3.Text = mydata.Rows(0)("全年等级")
    End Sub
    ''' <summary>
    ''' Puts every input back to its empty state: rating combos lose both text and selection, score
    ''' boxes and totals get "0", and the grade boxes are emptied. TreeView1_AfterSelect runs it
    ''' before loading, so a teacher without a stored row sees these defaults instead of the
    ''' previous teacher's values.
    ''' </summary>
    Public Sub trimtext()
        SD1.Text = ""
        SD1.SelectedIndex = -1
        SD2.Text = ""
        SD2.SelectedIndex = -1
        SD3.Text = ""
        SD3.SelectedIndex = -1
        D1.Text = "0"
        D2.Text = "0"
        D3.Text = "0"
        SN1.Text = ""
        SN1.SelectedIndex = -1
        SN2.Text = ""
        SN2.SelectedIndex = -1
        SN3.Text = ""
        SN3.SelectedIndex = -1
        SN4.Text = ""
        SN4.SelectedIndex = -1
        SN5.Text = ""
        SN5.SelectedIndex = -1
        SN6.Text = ""
        SN6.SelectedIndex = -1
        SN7.Text = ""
        SN7.SelectedIndex = -1
        SN8.Text = ""
        SN8.SelectedIndex = -1
        N1.Text = "0"
        N2.Text = "0"
        N3.Text = "0"
        N4.Text = "0"
        N5.Text = "0"
        N6.Text = "0"
        N7.Text = "0"
        N8.Text = "0"
        SQ1.Text = ""
        SQ1.SelectedIndex = -1
        SQ2.Text = ""
        SQ2.SelectedIndex = -1
        SQ3.Text = ""
        SQ3.SelectedIndex = -1
        SQ4.Text = ""
        SQ4.SelectedIndex = -1
        SQ5.Text = ""
        SQ5.SelectedIndex = -1
        SQ6.Text = ""
        SQ6.SelectedIndex = -1
        Q1.Text = "0"
        Q2.Text = "0"
        Q3.Text = "0"
        Q4.Text = "0"
        Q5.Text = "0"
        Q6.Text = "0"
        SC1.Text = ""
        SC1.SelectedIndex = -1
        SC2.Text = ""
        SC2.SelectedIndex = -1
        SC3.Text = ""
        SC3.SelectedIndex = -1
        SC4.Text = ""
        SC4.SelectedIndex = -1
        SC5.Text = ""
        SC5.SelectedIndex = -1
        SC6.Text = ""
        SC6.SelectedIndex = -1
        C1.Text = "0"
        C2.Text = "0"
        C3.Text = "0"
        C4.Text = "0"
        C5.Text = "0"
        C6.Text = "0"
        C7.Text = "0"
        XQ11.Text = "0"
        XQ12.Text = "0"
        XQ13.Text = ""
        If Trim(xqcass.Text) = "第一学期" Then
            QN1.Visible = False
            QN2.Visible = False
            QN3.Visible = False
            LQN1.Visible = False
            LQN2.Visible = False
            LQN3.Visible = False
        Else
            QN1.Visible = True
            QN2.Visible = True
            QN3.Visible = True
            LQN1.Visible = True
            LQN2.Visible = True
            LQN3.Visible = True
        End If
        QN1.Text = "0"
        QN2.Text = "0"
        QN3.Text = ""

        DD.Text = "0"
        QQ.Text = "0"
        NN.Text = "0"
        CC.Text = "0"
    End Sub
    ''' <summary>
    ''' Turns editing of the rating combos and score boxes on or off together with TF, while the
    ''' totals, ranks and grades stay disabled whatever TF is.
    ''' </summary>
    Public Sub EDIT(ByVal TF As Boolean)
        SD1.Enabled = TF
        SD2.Enabled = TF
        SD3.Enabled = TF
        D1.Enabled = TF
        D2.Enabled = TF
        D3.Enabled = TF
        SN1.Enabled = TF
        SN2.Enabled = TF
        SN3.Enabled = TF
        SN4.Enabled = TF
        SN5.Enabled = TF
        SN6.Enabled = TF
        SN7.Enabled = TF
        SN8.Enabled = TF
        N1.Enabled = TF
        N2.Enabled = TF
        N3.Enabled = TF
        N4.Enabled = TF
        N5.Enabled = TF
        N6.Enabled = TF
        N7.Enabled = TF
        N8.Enabled = TF
        SQ1.Enabled = TF
        SQ2.Enabled = TF
        SQ3.Enabled = TF
        SQ4.Enabled = TF
        SQ5.Enabled = TF
        SQ6.Enabled = TF
        Q1.Enabled = TF
        Q2.Enabled = TF
        Q3.Enabled = TF
        Q4.Enabled = TF
        Q5.Enabled = TF
        Q6.Enabled = TF
        SC1.Enabled = TF
        SC2.Enabled = TF
        SC3.Enabled = TF
        SC4.Enabled = TF
        SC5.Enabled = TF
        SC6.Enabled = TF
        C1.Enabled = TF
        C2.Enabled = TF
        C3.Enabled = TF
        C4.Enabled = TF
        C5.Enabled = TF
        C6.Enabled = TF
        C7.Enabled = TF
        XQ11.Enabled = False
        XQ12.Enabled = False
        XQ13.Enabled = False
        ' The same term test as in typedata and trimtext, so whichever of the three runs last
        ' leaves the year-level controls matching the chosen term.
        If Trim(xqcass.Text) = "第一学期" Then
            QN1.Visible = False
            QN2.Visible = False
            QN3.Visible = False
            LQN1.Visible = False
            LQN2.Visible = False
            LQN3.Visible = False
        Else
            QN1.Visible = True
            QN2.Visible = True
            QN3.Visible = True
            LQN1.Visible = True
            LQN2.Visible = True
            LQN3.Visible = True
        End If

        QN1.Enabled = False
        QN2.Enabled = False
        QN3.Enabled = False
        DD.Enabled = False
        CC.Enabled = False
        NN.Enabled = False
        QQ.Enabled = False
    End Sub
    ''' <summary>
    ''' Loads the clicked teacher's record for the chosen year and term. Name, year, term and node
    ''' name go into the shared objNodename, xydstr, xqstr and ID_STR_loca, which later handlers
    ''' such as KHCOMMAND read, and the form is locked and cleared before the lookup so nothing from
    ''' the last teacher remains.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Failing statements are skipped. MY_CLA_Click may pass event arguments with no node;
        ' reading aNode.Text then fails, objNodename keeps the value cleared on the next line, and
        ' the method stops at the 请选择教师 prompt.
        On Error Resume Next
        objNodename = ""
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        Dim aNode As TreeNode = e.Node

        objNodename = Trim(aNode.Text)
        ID_STR_loca = aNode.Name

        Label61.Text = objNodename & " 教师业务考核情况"
        EDIT(False)
        trimtext()

        ' An empty name returns before the buttons are touched, so they keep the states set by the
        ' previous selection.
        If objNodename = "" Then
            MsgBox("请选择教师")
            Exit Sub
        End If
        ' Quotes in the name, year and term are doubled so each value stays a single string
        ' literal in the SQL text.
        my_sql = "SELECT * FROM JSYWKH WHERE 姓名='" & Replace(objNodename, "'", "''") & "' AND 学年度='" & Replace(xydstr, "'", "''") & "' AND 学期='" & Replace(xqstr, "'", "''") & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' A stored row enables edit, delete and cancel and disables add and save; with no row only
        ' add is offered.
        If adonej.Rows.Count <> 0 Then
            typedata(adonej)
            MY_SAVE.Enabled = False
            MY_ADD.Enabled = False
            MY_EDIT.Enabled = True
            MY_DELE.Enabled = True
            MY_CLA.Enabled = True
            Exit Sub
        End If
        MsgBox(objNodename & xydstr & xqstr & "业务量化考核数据不存在")
        MY_ADD.Enabled = True
        MY_EDIT.Enabled = False
        MY_DELE.Enabled = False
        MY_SAVE.Enabled = False
        MY_CLA.Enabled = False
    End Sub


    ''' <summary>
    ''' Only once LOADBOOT is set does a change of term rebuild the tree through tree11.
    ''' </summary>
    Private Sub xqcass_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles xqcass.SelectedIndexChanged
        If LOADBOOT Then tree11()
    End Sub

    ''' <summary>
    ''' Ranks every row of the chosen year and term by 学期总分 and grades it, writing each result
    ''' straight to JSYWKH; for the second term allyd then does the same for the year. An exception
    ''' stops the run where it occurs and is shown, and the updates made before it stay written.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try

            xydstr = Trim(XYDCOMM.Text)
            xqstr = Trim(xqcass.Text)
            ' Term and year ranks and grades are reset for the whole year and term first, so a row
            ' that none of the grade ranges below reaches keeps an empty grade instead of an old
            ' one.
            my_sql = "UPDATE JSYWKH SET 学期排名=0,学期等级='',全年排名=0,全年等级=''  WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='" + Replace(xqstr, "'", "''") + "'"
            INSERTTABLE(my_sql, SQLDATACONNSTRING)
            Dim DVP As DataView
            my_sql = "SELECT 姓名,学期总分,学期排名 FROM JSYWKH WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='" + Replace(xqstr, "'", "''") + "'"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            DVP = New DataView(adonej)
            ' Sorting highest first puts equal totals next to each other, which the tie handling
            ' below relies on.
            DVP.Sort = "学期总分 DESC"


            ' MAXCOD is the current rank, MAXRY the number of rows sharing it, and MAXDD the last
            ' non-negative total, starting at 0. For totals 90, 90, 85: 90 differs from 0, so the
            ' rank becomes 0+1=1; the second 90 matches, the rank stays 1 and MAXRY becomes 2; 85
            ' differs, so the rank jumps to 1+2=3.
            Dim MAXRY As Integer = 1
            Dim MAXCOD As Integer = 0
            Dim Counti As Integer = 0
            Dim MAXDD As Double
            While Counti <= DVP.Count - 1
                ' A negative total skips both branches and leaves MAXDD unchanged, so that row
                ' gets the rank of the row before it. A leading total of 0 equals MAXDD's starting
                ' value and gets rank 0, which no grade range below matches.
                If DVP(Counti)("学期总分") >= 0 Then
                    If MAXDD = DVP(Counti)("学期总分") Then
                        MAXRY = MAXRY + 1
                        MAXCOD = MAXCOD
                    Else
                        MAXCOD = MAXCOD + MAXRY
                        MAXRY = 1
                    End If
                End If
                ' The rank is also written into the view's row; the view is sorted on 学期总分 only,
                ' so this does not move the row.
                DVP(Counti)("学期排名") = MAXCOD


                Dim STRNAME As String = DVP(Counti)("姓名")
                ' Each row is updated by name within the year and term.
                my_sql = "UPDATE JSYWKH SET 学期排名=" + CStr(MAXCOD) + " WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='" + Replace(xqstr, "'", "''") + "' and 姓名='" + Replace(STRNAME, "'", "''") + "'"
                INSERTTABLE(my_sql, SQLDATACONNSTRING)
                If DVP(Counti)("学期总分") >= 0 Then MAXDD = DVP(Counti)("学期总分")
                Counti = Counti + 1
            End While
            '设置等级

            '等级设定
            Dim MAXSL As Integer = DVP.Count
            Dim SL1 As Integer = 0
            Dim SL2 As Integer = 0
            Dim SL3 As Integer = 0
            Dim SL4 As Integer = 0
            ' QU1 to QU4 add up the shares read from QUZH entries 27 to 30, so each is the
            ' cumulative share of teachers at or above that grade.
            Dim QU1 As Single = Val(QUZH(27))
            Dim QU2 As Single = Val(QUZH(27)) + Val(QUZH(28))
            Dim QU3 As Single = Val(QUZH(27)) + Val(QUZH(28)) + Val(QUZH(29))
            Dim QU4 As Single = Val(QUZH(27)) + Val(QUZH(28)) + Val(QUZH(29)) + Val(QUZH(30))

            ' Each count is share times row count rounded to the nearest whole number, with an
            ' exact half going down, because the test holds only when the fractional part exceeds
            ' one half. With QU1 = 0.25 and 10 rows, 2.5 gives 5 > 3+2 false, so SL1 = 2; with 11
            ' rows, 2.75 gives 5.5 > 5, so SL1 = 3.
            If QU1 * MAXSL * 2 > Math.Ceiling(QU1 * MAXSL) + Math.Floor(QU1 * MAXSL) Then
                SL1 = Math.Ceiling(QU1 * MAXSL)
            Else
                SL1 = Math.Floor(QU1 * MAXSL)
            End If
            If QU2 * MAXSL * 2 > Math.Ceiling(QU2 * MAXSL) + Math.Floor(QU2 * MAXSL) Then
                SL2 = Math.Ceiling(QU2 * MAXSL)
            Else
                SL2 = Math.Floor(QU2 * MAXSL)
            End If
            If QU3 * MAXSL * 2 > Math.Ceiling(QU3 * MAXSL) + Math.Floor(QU3 * MAXSL) Then
                SL3 = Math.Ceiling(QU3 * MAXSL)
            Else
                SL3 = Math.Floor(QU3 * MAXSL)
            End If
            If QU4 * MAXSL * 2 > Math.Ceiling(QU4 * MAXSL) + Math.Floor(QU4 * MAXSL) Then
                SL4 = Math.Ceiling(QU4 * MAXSL)
            Else
                SL4 = Math.Floor(QU4 * MAXSL)
            End If


            ' Grades go by rank range, not by position, so tied teachers always share a grade, and
            ' a tie across a boundary can put more teachers in the higher grade than its count.
            ' Ranks above SL4 match none of the four updates and keep the empty grade from the
            ' reset.
            my_sql = "UPDATE JSYWKH SET 学期等级='优秀'  WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='" + Replace(xqstr, "'", "''") + "' and 学期排名>0 and 学期排名<=" + CStr(SL1)
            INSERTTABLE(my_sql, SQLDATACONNSTRING)
            my_sql = "UPDATE JSYWKH SET 学期等级='合格'  WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='" + Replace(xqstr, "'", "''") + "' and 学期排名>" + CStr(SL1) + " and 学期排名<=" + CStr(SL2)
            INSERTTABLE(my_sql, SQLDATACONNSTRING)
            my_sql = "UPDATE JSYWKH SET 学期等级='基本合格'  WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='" + Replace(xqstr, "'", "''") + "' and 学期排名>" + CStr(SL2) + " and 学期排名<=" + CStr(SL3)
            INSERTTABLE(my_sql, SQLDATACONNSTRING)
            my_sql = "UPDATE JSYWKH SET 学期等级='不合格'  WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='" + Replace(xqstr, "'", "''") + "' and 学期排名>" + CStr(SL3) + " and 学期排名<=" + CStr(SL4)
            INSERTTABLE(my_sql, SQLDATACONNSTRING)
            ' Only the second term goes on to the year figures, whose own message replaces the
            ' term message.
            If xqstr = "第二学期" Then
                allyd()
            Else
                MsgBox("学期统计完毕，请查询结果")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Computes each teacher's year total from the two term totals, then ranks and grades those
    ''' totals as Button1_Click does for the term. It reads year and term from the combos itself, so
    ''' when the chosen term is not 第二学期 it skips the totals and ranks whatever 全年总分 that term's
    ''' rows already hold.
    ''' </summary>
    Public Sub allyd()
        Try
            xydstr = Trim(XYDCOMM.Text)
            xqstr = Trim(xqcass.Text)
            ' MAXDD starts at 0 and serves as the previous total in the ranking loop after LOOPXQ.
            Dim MAXDD As Double

            If xqstr = "第二学期" Then
                my_sql = "SELECT 姓名,学期总分 FROM JSYWKH WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='第二学期'"
                adonej = READTABLE(my_sql, SQLDATACONNSTRING)
                ' With no second-term rows the totals loop is skipped; the ranking then finds no
                ' rows, every grade count comes out 0, and no row is updated before the final
                ' message.
                If adonej.Rows.Count = 0 Then GoTo LOOPXQ
                Dim COUDD As Integer = 0
                While COUDD <= adonej.Rows.Count - 1
                    Dim STRNAME As String = adonej.Rows(COUDD)("姓名")
                    Dim DBDD As Single = adonej.Rows(COUDD)("学期总分")
                    my_sql = "SELECT 姓名,学期总分 FROM JSYWKH WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='第一学期' and 姓名='" + Replace(STRNAME, "'", "''") + "'"
                    Dim adondd As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
                    Dim DFDD As Single = 0
                    ' A teacher with no first-term row counts that term as 0.
                    If adondd.Rows.Count <> 0 Then DFDD = adondd.Rows(0)("学期总分")
                    '计算总分
                    Dim ZFDD As Single = Val(QUZH(25)) * DFDD + Val(QUZH(26)) * DBDD
                    ' The year total weights the first term by QUZH entry 25 and the second by
                    ' entry 26; with weights 0.4 and 0.6 and term totals 80 and 90 it is 32 + 54 =
                    ' 86. It is stored only on the second-term row, which is where the ranking
                    ' below reads it.
                    my_sql = "UPDATE JSYWKH SET 全年总分=" + CStr(ZFDD) + " WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='第二学期' and 姓名='" + Replace(STRNAME, "'", "''") + "'"
                    INSERTTABLE(my_sql, SQLDATACONNSTRING)
                    COUDD = COUDD + 1
                End While
            End If
LOOPXQ:

            '结束计算第二学期
            '开始计算排名
            Dim DVP As DataView
            ' Ranking follows the same tie rule as the term ranking in Button1_Click, here on 全年总分
            ' and 全年排名.
            my_sql = "SELECT 姓名,全年总分,全年排名 FROM JSYWKH WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='" + Replace(xqstr, "'", "''") + "'"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            DVP = New DataView(adonej)
            DVP.Sort = "全年总分 DESC"


            Dim MAXRY As Integer = 1
            Dim MAXCOD As Integer = 0
            Dim Counti As Integer = 0
            While Counti <= DVP.Count - 1
                If DVP(Counti)("全年总分") >= 0 Then
                    If MAXDD = DVP(Counti)("全年总分") Then
                        MAXRY = MAXRY + 1
                        MAXCOD = MAXCOD
                    Else
                        MAXCOD = MAXCOD + MAXRY
                        MAXRY = 1
                    End If
                End If
                DVP(Counti)("全年排名") = MAXCOD

                Dim STRNAME As String = DVP(Counti)("姓名")
                my_sql = "UPDATE JSYWKH SET 全年排名=" + CStr(MAXCOD) + " WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='" + Replace(xqstr, "'", "''") + "' and 姓名='" + Replace(STRNAME, "'", "''") + "'"
                INSERTTABLE(my_sql, SQLDATACONNSTRING)
                If DVP(Counti)("全年总分") >= 0 Then MAXDD = DVP(Counti)("全年总分")
                Counti = Counti + 1
            End While
            '设置等级

            '等级设定
            Dim MAXSL As Integer = DVP.Count
            Dim SL1 As Integer = 0
            Dim SL2 As Integer = 0
            Dim SL3 As Integer = 0
            Dim SL4 As Integer = 0
            ' The same QUZH shares and rounding as for the term grades decide the year grade
            ' counts.
            Dim QU1 As Single = Val(QUZH(27))
            Dim QU2 As Single = Val(QUZH(27)) + Val(QUZH(28))
            Dim QU3 As Single = Val(QUZH(27)) + Val(QUZH(28)) + Val(QUZH(29))
            Dim QU4 As Single = Val(QUZH(27)) + Val(QUZH(28)) + Val(QUZH(29)) + Val(QUZH(30))

            If QU1 * MAXSL * 2 > Math.Ceiling(QU1 * MAXSL) + Math.Floor(QU1 * MAXSL) Then
                SL1 = Math.Ceiling(QU1 * MAXSL)
            Else
                SL1 = Math.Floor(QU1 * MAXSL)
            End If
            If QU2 * MAXSL * 2 > Math.Ceiling(QU2 * MAXSL) + Math.Floor(QU2 * MAXSL) Then
                SL2 = Math.Ceiling(QU2 * MAXSL)
            Else
                SL2 = Math.Floor(QU2 * MAXSL)
            End If
            If QU3 * MAXSL * 2 > Math.Ceiling(QU3 * MAXSL) + Math.Floor(QU3 * MAXSL) Then
                SL3 = Math.Ceiling(QU3 * MAXSL)
            Else
                SL3 = Math.Floor(QU3 * MAXSL)
            End If
            If QU4 * MAXSL * 2 > Math.Ceiling(QU4 * MAXSL) + Math.Floor(QU4 * MAXSL) Then
                SL4 = Math.Ceiling(QU4 * MAXSL)
            Else
                SL4 = Math.Floor(QU4 * MAXSL)
            End If


            ' Year grades follow the same rank ranges; ranks above SL4 keep the empty 全年等级 left by
            ' the reset when Button1_Click is the caller.
            my_sql = "UPDATE JSYWKH SET 全年等级='优秀'  WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='" + Replace(xqstr, "'", "''") + "' and 全年排名>0 and 全年排名<=" + CStr(SL1)
            INSERTTABLE(my_sql, SQLDATACONNSTRING)
            my_sql = "UPDATE JSYWKH SET 全年等级='合格'  WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='" + Replace(xqstr, "'", "''") + "' and 全年排名>" + CStr(SL1) + " and 全年排名<=" + CStr(SL2)
            INSERTTABLE(my_sql, SQLDATACONNSTRING)
            my_sql = "UPDATE JSYWKH SET 全年等级='基本合格'  WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='" + Replace(xqstr, "'", "''") + "' and 全年排名>" + CStr(SL2) + " and 全年排名<=" + CStr(SL3)
            INSERTTABLE(my_sql, SQLDATACONNSTRING)
            my_sql = "UPDATE JSYWKH SET 全年等级='不合格'  WHERE 学年度='" + Replace(xydstr, "'", "''") + "' AND 学期='" + Replace(xqstr, "'", "''") + "' and 全年排名>" + CStr(SL3) + " and 全年排名<=" + CStr(SL4)
            INSERTTABLE(my_sql, SQLDATACONNSTRING)
            MsgBox("全年统计完毕，请查询结果")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Like the term combo, a new year rebuilds the tree once LOADBOOT is set.
    ''' </summary>
    Private Sub XYDCOMM_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles XYDCOMM.SelectedIndexChanged
        If LOADBOOT Then tree11()
    End Sub

    ''' <summary>
    ''' A command on JSYWKH whose @学年度, @学期 and @姓名 are the chosen year and term and the
    ''' selected teacher.
    ''' </summary>
    Private Function KHCOMMAND(ByVal SQLSTR As String) As SqlCeCommand
        ' Each command gets a new, unopened connection of its own; the adapter in KHTABLE opens
        ' and closes it during Fill, while MY_DELE_Click opens and closes it explicitly.
        Dim KHCMD As New SqlCeCommand(SQLSTR, New SqlCeConnection(SQLDATACONNSTRING))
        KHCMD.Parameters.Add(New SqlCeParameter("@学年度", SqlDbType.NVarChar, 9, "学年度")).Value = Trim(XYDCOMM.Text)
        KHCMD.Parameters.Add(New SqlCeParameter("@学期", SqlDbType.NVarChar, 8, "学期")).Value = Trim(xqcass.Text)
        ' The teacher comes from objNodename as TreeView1_AfterSelect last set it, not from the
        ' tree's current node.
        KHCMD.Parameters.Add(New SqlCeParameter("@姓名", SqlDbType.NVarChar, 20, "姓名")).Value = objNodename
        Return KHCMD
    End Function

    ''' <summary>
    ''' Runs a SELECT built by KHCOMMAND and returns its rows; with no match the table is empty
    ''' rather than Nothing, which the print handlers test through Rows.Count.
    ''' </summary>
    Private Function KHTABLE(ByVal SQLSTR As String) As DataTable
        Dim KHTAB As New DataTable
        Dim sdapter As New SqlCeDataAdapter
        sdapter.SelectCommand = KHCOMMAND(SQLSTR)
        sdapter.Fill(KHTAB)
        Return KHTAB
    End Function

    ''' <summary>
    ''' Deletes the selected teacher's row for the chosen year and term after a yes answer, and
    ''' reports whether any row was removed.
    ''' </summary>
    Private Sub MY_DELE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MY_DELE.Click
        If MsgBox("是否删除" & objNodename & Trim(XYDCOMM.Text) & Trim(xqcass.Text) & "业务量化考核数据", MsgBoxStyle.YesNo, "删除") = MsgBoxResult.Yes Then
            Dim KHCMD As SqlCeCommand = KHCOMMAND("DELETE FROM JSYWKH WHERE 姓名=@姓名 AND 学年度=@学年度 AND 学期=@学期")
            ' ExecuteNonQuery needs an open connection, which KHCOMMAND leaves closed.
            KHCMD.Connection.Open()
            If KHCMD.ExecuteNonQuery() > 0 Then
                MsgBox("成功删除")
            Else
                MsgBox("不能删除")
            End If
            KHCMD.Connection.Close()
            ' The tree is reloaded with the teacher selected again, now without his record.
            Call tree11()
        End If
    End Sub

    ''' <summary>
    ''' Drops the edit: the teacher's stored row is shown again, as selecting him shows it.
    ''' </summary>
    Private Sub MY_CLA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MY_CLA.Click
        ' Replaying the selection with the tree's current node replaces any unsaved edits with the
        ' stored row or the defaults.
        TreeView1_AfterSelect(TreeView1, New TreeViewEventArgs(TreeView1.SelectedNode))
    End Sub

    ''' <summary>
    ''' MY_JSYWKHQZ's 保存 puts the weights into QUZH, which the rating combos score with.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        MY_JSYWKHQZ.ShowDialog()
    End Sub

    ''' <summary>
    ''' The selected teacher's row, or with CheckBox1 every row of the year and term.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The print-all list is ordered by term total, highest first.
        If CheckBox1.Checked = True Then
            PRINTDATATAB = KHTABLE("SELECT * FROM JSYWKH WHERE 学年度=@学年度 AND 学期=@学期 ORDER BY 学期总分 DESC")
        Else
            PRINTDATATAB = KHTABLE("SELECT * FROM JSYWKH WHERE 姓名=@姓名 AND 学年度=@学年度 AND 学期=@学期")
        End If
        If PRINTDATATAB.Rows.Count = 0 Then
            MsgBox("无业务量化考核数据")
            Exit Sub
        End If
        ' PRINTDATATAB and MY_PRINT_ROPOTR_NAME are shared with MY_REPORT, which reads them while
        ' its modal dialog is open; the table is released once it closes.
        MY_PRINT_ROPOTR_NAME = "教师量化考核信息报表"
        MY_REPORT.ShowDialog()
        PRINTDATATAB = Nothing
    End Sub

    ''' <summary>
    ''' MYP prints a grid's rows; the form shows none, so the year and term's list is put into one
    ''' made here. The year's totals are on the second term's rows.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim KHGRID As New DataGridView
        ' Without the new-row placeholder, the Rows.Count test below sees only data rows and no
        ' blank row is printed.
        KHGRID.AllowUserToAddRows = False
        ' The grid is never placed on a form, so it takes the form's BindingContext; without one
        ' the DataSource would produce no rows.
        KHGRID.BindingContext = Me.BindingContext
        ' Year columns are selected only for the second term.
        KHGRID.DataSource = KHTABLE("SELECT 姓名,德计分,能计分,勤计分,绩计分,学期总分,学期排名,学期等级" & If(Trim(xqcass.Text) = "第二学期", ",全年总分,全年排名,全年等级", "") & " FROM JSYWKH WHERE 学年度=@学年度 AND 学期=@学期 ORDER BY 学期总分 DESC")
        If KHGRID.Rows.Count = 0 Then
            MsgBox("无业务量化考核数据")
            Exit Sub
        End If
        MYP.Rowzoom = 100
        MYP.Title = schoolname & Trim(XYDCOMM.Text) & Trim(xqcass.Text) & "教师业务考核表"
        MYP.MyDataGridView = KHGRID
        MYP.PrintPreview()
    End Sub
End Class

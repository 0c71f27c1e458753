' Maintains one record per teacher per academic year and term in the JSDANGAN table, with derived
' teaching statistics, award lists and two encrypted rich-text documents. tree11 lists the chosen
' teacher's records in TreeView1. Selecting a node runs TreeView1_AfterSelect, which loads the row
' into the fields through typedata. The add, edit, save, cancel and delete buttons switch between
' locked and editable states, and the shared flag MY_addiw tells MY_SAVE_Click whether to insert
' or update. While editing, changes to year, term or subject rerun LISTDATA and LISTDATA2 to
' recompute class, award and score figures, but only once ADDTYBT has set CONTLOADBOOT. Export and
' print read the same table, and printing goes through PRINTDATATAB.
Imports System.Data.SqlServerCe
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports System.Drawing.Imaging
Imports system.io
''' <summary>
''' The form keeps its current record in shared variables. ID_STR is the database ID of the loaded
''' row and ID_STR_loca is the tree key to reselect after a rebuild. adonej is a working DataTable
''' that many methods reuse, so a reference taken from it can be replaced by a nested call.
''' </summary>
Friend Class MY_JSDANGAN
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Text describing the loaded record; it appears in the delete confirmation and, from
    ''' TreeView1_AfterSelect, in Label24.
    ''' </summary>
    Dim nodexsname As String = ""
    ''' <summary>
    ''' Stays False until the first ADDTYBT call, so combo selections made while the form loads do
    ''' not start recomputation; after that it is True except briefly inside trimtext.
    ''' </summary>
    Dim CONTLOADBOOT As Boolean = False
    ''' <summary>
    ''' Holds which rich-text box was clicked last, and the clipboard and Word menu items act only
    ''' on that box.
    ''' </summary>
    Dim RDOTWORDNAME As String = ""
    ''' <summary>
    ''' Rebuilds the tree for the teacher in JSRKNAME and reselects a node, and selecting that node
    ''' runs TreeView1_AfterSelect.
    ''' </summary>
    Private Sub tree11()
        Label24.Text = "教师业务档案"
        Call trimtext()
        ' Cleared so printing cannot use a record from another teacher before a node is selected
        ' again.
        PRINTDATATAB = Nothing
        TreeView1.SelectedNode = Nothing
        TreeView1.Nodes.Clear()
        my_sql = "SELECT * FROM JSDANGAN WHERE 姓名='" & SqlStr(Trim(JSRKNAME.Text)) & "' ORDER BY ID ASC"
        Dim treenode As TreeNode
        Dim ID_NAME As String
        Dim adoj As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        For k As Integer = 0 To adoj.Rows.Count - 1
            ' After the loop this holds the key of the highest ID, so by default the newest record
            ' is the one selected.
            ID_STR_NAME = "tree_id" & Trim(Str(adoj.Rows(k)("id")))
            ID_NAME = "tree_id" & Trim(Str(adoj.Rows(k)("id")))
            ' All nodes are added at the top level, and each key is "tree_id" plus the row ID,
            ' which TreeView1_AfterSelect later cuts back to the ID.
            treenode = TreeView1.Nodes.Add(ID_NAME, Trim(adoj.Rows(k)("学年度")) & Trim(adoj.Rows(k)("学期")) & Trim(adoj.Rows(k)("科目")))
        Next
        adoj.Dispose()
        On Error Resume Next
        ' A key left by a save or a delete takes priority over the default newest record.
        If Trim(ID_STR_loca) <> "" Then
            ID_STR_NAME = ID_STR_loca
        End If
        If ID_STR_NAME <> "" Then
            Dim MYNODE() As TreeNode = TreeView1.Nodes.Find(ID_STR_NAME, True)
            Dim templateNode As TreeNode = MYNODE.First()
            On Error Resume Next
            ' Top-level nodes have no parent, so these expansions raise errors that On Error
            ' Resume Next skips, and execution still reaches the selection.
            templateNode.Parent.Expand()
            templateNode.Parent.Parent.Expand()
            TreeView1.SelectedNode = templateNode
        Else
            ' When the teacher has no records, only adding is offered.
            MY_ADD.Enabled = True
            MY_CLEA.Enabled = False
        End If
        ' Reset so a later rebuild does not reuse this run's key.
        ID_STR_NAME = ""
    End Sub
    ''' <summary>
    ''' Computes average, excellent, pass and struggling rates for the teacher's classes, then the
    ''' same figures over every class for the chosen exam type, and writes both sets and their
    ''' differences.
    ''' </summary>
    Public Sub LISTDATA2()
        If JSRKNAME.Text = "" Then
            MsgBox("请选择教师名")
            Exit Sub
        End If

        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        Dim mynamej1 As String = Trim(JSRKNAME.Text)
        Dim mynamej As String = Trim(JSRKNAME.Text)
        Dim mykezhu As String = Trim(KEZU.Text)
        my_sql = "SELECT * FROM KM where 科目='" & SqlStr(mykezhu) & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' The subject's full mark comes from its KM row, and the thresholds below are fractions of
        ' that mark.
        Dim ktot1 As Integer = adonej.Rows(0)("满分")
        Dim BPF1 As Double = 0.85
        Dim BPF2 As Double = 0.75
        Dim BPF3 As Double = 0.6
        Dim BPF4 As Double = 0.3
        ' When the settings file exists, its first row's bpfso1 to bpfso4 values replace the
        ' default fractions.
        If File.Exists(KMIMYLILENAME) Then
            KIMSC1.ReadXml(KMIMYLILENAME)
            BPF1 = Trim(KIMSC1.Tables(0).Rows(0)("bpfso1"))
            BPF2 = Trim(KIMSC1.Tables(0).Rows(0)("bpfso2"))
            BPF3 = Trim(KIMSC1.Tables(0).Rows(0)("bpfso3"))
            BPF4 = Trim(KIMSC1.Tables(0).Rows(0)("bpfso4"))
        End If
        ' Fractions become score thresholds. With a full mark of 150 and the defaults, they are
        ' 127.5, 112.5, 90 and 45.
        BPF1 = ktot1 * BPF1
        BPF2 = ktot1 * BPF2
        BPF3 = ktot1 * BPF3
        BPF4 = ktot1 * BPF4

        Dim nezuftol As Single = 0
        Dim xuecount As Integer = 0
        Dim nezuftol1 As Single = 0
        Dim xuecount1 As Integer = 0
        Dim bpfo1 As Integer = 0
        Dim bpfo2 As Integer = 0
        Dim bpfo3 As Integer = 0
        Dim bpfo4 As Integer = 0
        Dim mybjst As String
        ' JCBW2 gives the classes this teacher takes in the chosen year and term, and each class's
        ' scores are gathered below.
        my_sql = "SELECT * FROM JCBW2  where 学年度='" & SqlStr(xydstr) & "' AND 学期='" & SqlStr(xqstr) & "' AND 姓名='" & SqlStr(mynamej1) & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim adonej1 As DataTable
        If adonej.Rows.Count <> 0 Then
            For jcbwi As Integer = 0 To adonej.Rows.Count - 1
                Dim mybianii As String = Trim(adonej.Rows(jcbwi)("班别"))
                ' SqlName brackets the subject so that it can be used as a column name in xsqs.
                my_sql = "SELECT " & SqlName(mykezhu) & "  FROM xsqs  where 学年度='" & SqlStr(xydstr) & "' AND 学期='" & SqlStr(xqstr) & "' AND 班别='" & SqlStr(mybianii) & "' AND 考试类型='" & SqlStr(Trim(KSRXCASS.Text)) & "'"
                adonej1 = READTABLE(my_sql, SQLDATACONNSTRING)
                If adonej1.Rows.Count <> 0 Then
                    For j As Integer = 0 To adonej1.Rows.Count - 1
                        ' Empty scores are left out of both the sum and the count.
                        If IsDBNull(adonej1.Rows(j)(mykezhu)) = False Then
                            Dim cj As Single = adonej1.Rows(j)(mykezhu)
                            nezuftol = nezuftol + cj
                            xuecount = xuecount + 1
                            ' Excellent and pass counts overlap, because a score of 130 out of 150
                            ' counts toward both, while the struggling count takes only scores
                            ' below the lowest threshold.
                            If cj >= BPF1 Then
                                bpfo1 = bpfo1 + 1
                            End If
                            If cj >= BPF2 And cj < BPF1 Then
                                bpfo2 = bpfo2 + 1
                            End If
                            If cj >= BPF3 Then
                                bpfo3 = bpfo3 + 1
                            End If
                            If cj < BPF4 Then
                                bpfo4 = bpfo4 + 1
                            End If
                        End If
                    Next
                End If
            Next
        End If
        ' With no scores, the divisor becomes 1, so every rate shows 0 and no division by zero
        ' occurs.
        If xuecount = 0 Then
            xuecount = 1
        End If
        ' Example: 40 scores summing to 3400, with 10 at or above 127.5, give an average of 85 and
        ' an excellent rate of 25.
        PYZUF.Text = Math.Round(nezuftol / xuecount, 1)
        YSL.Text = Math.Round(100 * bpfo1 / xuecount, 1)
        HGL.Text = Math.Round(100 * bpfo3 / xuecount, 1)
        XKL.Text = Math.Round(100 * bpfo4 / xuecount, 1)

        Dim nezuftol2 As Single = 0
        Dim xuecount2 As Integer = 0
        Dim bpfo21 As Integer = 0
        Dim bpfo22 As Integer = 0
        Dim bpfo23 As Integer = 0
        Dim bpfo24 As Integer = 0

        ' The school-wide comparison has no class or teacher filter: it takes every xsqs row for
        ' this year, term and exam type.
        my_sql = "SELECT " & SqlName(mykezhu) & "  FROM xsqs  where 学年度='" & SqlStr(xydstr) & "' AND 学期='" & SqlStr(xqstr) & "' AND 考试类型='" & SqlStr(Trim(KSRXCASS.Text)) & "'"
        adonej1 = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej1.Rows.Count <> 0 Then
            For jk As Integer = 0 To adonej1.Rows.Count - 1
                If IsDBNull(adonej1.Rows(jk)(mykezhu)) = False Then
                    Dim cj As Single = adonej1.Rows(jk)(mykezhu)
                    nezuftol2 = nezuftol2 + cj
                    xuecount2 = xuecount2 + 1
                    If cj >= BPF1 Then
                        bpfo21 = bpfo21 + 1
                    End If
                    If cj >= BPF2 And cj < BPF1 Then
                        bpfo22 = bpfo22 + 1
                    End If
                    If cj >= BPF3 Then
                        bpfo23 = bpfo23 + 1
                    End If
                    If cj < BPF4 Then
                        bpfo24 = bpfo24 + 1
                    End If
                End If
            Next
        End If
        If xuecount2 = 0 Then
            xuecount2 = 1
        End If
        PYZUF1.Text = Math.Round(nezuftol2 / xuecount2, 1)
        YSL1.Text = Math.Round(100 * bpfo21 / xuecount2, 1)
        HGL1.Text = Math.Round(100 * bpfo23 / xuecount2, 1)
        XKL1.Text = Math.Round(100 * bpfo24 / xuecount2, 1)

        ' For average, excellent and pass, the difference is the teacher's figure minus the
        ' school's.
        PYZUF2.Text = Math.Round(nezuftol / xuecount, 1) - Math.Round(nezuftol2 / xuecount2, 1)
        YSL2.Text = Math.Round(100 * bpfo1 / xuecount, 1) - Math.Round(100 * bpfo21 / xuecount2, 1)
        HGL2.Text = Math.Round(100 * bpfo3 / xuecount, 1) - Math.Round(100 * bpfo23 / xuecount2, 1)
        ' This difference is reversed, as school minus teacher, so a teacher at 5 against a school
        ' at 8 shows 3, and a positive value means fewer struggling students than the school.
        XKL2.Text = Math.Round(100 * bpfo24 / xuecount2, 1) - Math.Round(100 * bpfo4 / xuecount, 1)

    End Sub
    ''' <summary>
    ''' Fills in class list, weekly lessons, student count, subject and the two award lists from the
    ''' teacher's year and term, without touching the score statistics.
    ''' </summary>
    Public Sub LISTDATA()
        ' Both LISTDATA and LISTDATA2 stop here with a message when no teacher is chosen.
        If JSRKNAME.Text = "" Then
            MsgBox("请选择教师名")
            Exit Sub
        End If

        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        Dim mynamej1 As String = Trim(JSRKNAME.Text)
        Dim mynamej As String = Trim(JSRKNAME.Text)
        Dim mykezhu As String = Trim(KEZU.Text)
        Dim tykem As Integer = 0
        Dim Mybjstr As String = ""
        Dim sjsl As Integer = 0
        Dim mybjst As String
        my_sql = "SELECT * FROM JCBW2  where 学年度='" & SqlStr(xydstr) & "' AND 学期='" & SqlStr(xqstr) & "' AND 姓名='" & SqlStr(mynamej1) & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            For jcbwi As Integer = 0 To adonej.Rows.Count - 1
                Dim mybianii As String = Trim(adonej.Rows(jcbwi)("班别"))
                ' Weekly lesson counts from all of the teacher's class rows are summed.
                sjsl = sjsl + adonej.Rows(jcbwi)("节数")
                If jcbwi = 0 Then
                    Mybjstr = mybianii
                Else
                    ' Later class names drop their first two characters before being appended, so
                    ' "A101" then "A102" becomes "A10102".
                    Mybjstr = Mybjstr & Mid(mybianii, 3, mybianii.Length - 2)
                End If
                ' Student counts add up the XSXJ rows with 类别 equal to 0 in each taught class.
                my_sql = "SELECT 姓名 FROM  XSXJ where 班别='" & SqlStr(mybianii) & "' AND 类别=0"
                Dim adonej1 As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
                tykem = tykem + adonej1.Rows.Count
            Next
            ' Setting the subject from the first class row can change the KEZU selection, and with
            ' CONTLOADBOOT set that runs LISTDATA2.
            KEZU.Text = Trim(adonej.Rows(0)("科目"))
            SHKEJS.Text = sjsl
            RJPBJ.Text = Mybjstr
            RSCOUN.Text = tykem
        End If

        XSJL.Text = ""
        ' Student awards are the HUJITAB rows where this teacher is the supervising teacher and
        ' the category is 学生.
        my_sql = "SELECT * FROM HUJITAB  where 学年度='" & SqlStr(xydstr) & "' AND 学期='" & SqlStr(xqstr) & "' AND 指导教师='" & SqlStr(mynamej1) & "' AND 类别='学生'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            For hujtai As Integer = 0 To adonej.Rows.Count - 1
                Dim xueshnjl As String
                ' Str puts a space before positive numbers, so the lines read " 1:...", " 2:..."
                ' and so on.
                xueshnjl = Str(hujtai + 1) & ":" & adonej.Rows(hujtai)("班别") & adonej.Rows(hujtai)("姓名") & adonej.Rows(hujtai)("时间") & adonej.Rows(hujtai)("奖名") & adonej.Rows(hujtai)("等级") & "指导教师" & adonej.Rows(hujtai)("指导教师") & vbCrLf
                ' Award lines are appended to the box, emptied above for this year and term.
                XSJL.AppendText(xueshnjl)
            Next
        End If
        ' Teacher awards are the HUJITAB rows under the teacher's own name with category 教师,
        ' listed without the supervisor text.
        JSJL.Text = ""
        my_sql = "SELECT * FROM HUJITAB  where 学年度='" & SqlStr(xydstr) & "' AND 学期='" & SqlStr(xqstr) & "' AND 姓名='" & SqlStr(mynamej1) & "' AND 类别='教师'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            For hujtai As Integer = 0 To adonej.Rows.Count - 1
                Dim xueshnjl As String
                xueshnjl = Str(hujtai + 1) & ":" & adonej.Rows(hujtai)("班别") & adonej.Rows(hujtai)("姓名") & adonej.Rows(hujtai)("时间") & adonej.Rows(hujtai)("奖名") & adonej.Rows(hujtai)("等级") & vbCrLf
                JSJL.AppendText(xueshnjl)
            Next
        End If
    End Sub
	''' <summary>
	''' Fills the year, subject, exam-type and teacher lists. If a required list is empty, it shows
	''' a message and disables the buttons. Otherwise it shows the first teacher's records.
	''' </summary>
	Private Sub MY_NEJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim TodayDate As Date
        TodayDate = System.DateTime.Now
        Dim myyearstr As Integer = TodayDate.Year
        Dim mymoutstr As Integer = TodayDate.Month
        XYDCOMM.Items.Clear()
        ' From January to July the current year closes the academic year, otherwise it opens one.
        ' In March 2024 the last item is "2023-2024"; in September 2024 it is "2024-2025".
        If mymoutstr >= 1 And mymoutstr <= 7 Then
            For xui As Integer = 2020 To myyearstr
                XYDCOMM.Items.Add(Trim(Str(xui - 1)) & "-" & Trim(Str(xui)))
            Next
        Else
            For xui As Integer = 2020 To myyearstr
                XYDCOMM.Items.Add(Trim(Str(xui)) & "-" & Trim(Str(xui + 1)))
            Next
        End If
        ' The last item added, the current academic year, is selected by default.
        XYDCOMM.SelectedIndex = XYDCOMM.Items.Count - 1
        my_sql = "SELECT * FROM KM ORDER BY ID ASC"
        KEZU.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入科目数据")
            ' TYBT disables every action button, so the form cannot edit or save without the
            ' missing reference data.
            Call TYBT()
            Exit Sub
        End If

        If adonej.Rows.Count <> 0 Then
            Dim i As Integer = 0
            For i = 0 To adonej.Rows.Count - 1
                KEZU.Items.Add(adonej.Rows(i)("科目"))
            Next
            ' Defaults to the first subject, and also to the first exam type below.
            KEZU.SelectedIndex = 0
        End If

        my_sql = "SELECT * FROM KSRX ORDER BY ID ASC"
        KSRXCASS.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入考试类型")
            Call TYBT()
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            Dim i As Integer = 0
            For i = 0 To adonej.Rows.Count - 1
                KSRXCASS.Items.Add(adonej.Rows(i)("考试类型"))
            Next
            KSRXCASS.SelectedIndex = 0
        End If

        my_sql = "SELECT * FROM JSDATA ORDER BY ID ASC"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入教师名单")
            Call TYBT()
            Exit Sub
        End If
        JSRKNAME.Items.Clear()
        For xk As Integer = 0 To adonej.Rows.Count - 1
            JSRKNAME.Items.Add(Trim(adonej.Rows(xk)("姓名")))
        Next
        ' Choosing the first teacher already runs tree11 through JSRKNAME_SelectedIndexChanged,
        ' and the explicit call below runs it again.
        JSRKNAME.SelectedIndex = 0
        ' Clearing the stored key makes tree11 select that teacher's newest record.
        ID_STR_loca = ""
        Call tree11()
        ' Locks the fields and sets CONTLOADBOOT, from which point year, term and subject changes
        ' recompute.
        Call ADDTYBT(False)
	End Sub
    ''' <summary>
    ''' Used when reference data is missing: it locks the fields and disables every button, leaving
    ''' export, print and editing unavailable.
    ''' </summary>
    Public Sub TYBT()
        Call ADDTYBT(False)
        Button3.Enabled = False '导出
        Button5.Enabled = False '打印预览按扭
        MY_SAVE.Enabled = False
        MY_EDIT.Enabled = False '编辑
        MY_ADD.Enabled = False '新增
        MY_DELE.Enabled = False '删除
        MY_CLEA.Enabled = False '取消
    End Sub
	''' <summary>
	''' Prepares an insert by marking the save as new, unlocking the fields, clearing them and
	''' filling what LISTDATA can derive for the current teacher.
	''' </summary>
	Private Sub MY_ADD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_ADD.Click
        MY_addiw = True
        MY_SAVE.Enabled = True
        MY_EDIT.Enabled = False
        MY_ADD.Enabled = False
        MY_DELE.Enabled = False
        MY_CLEA.Enabled = True
        Call ADDTYBT(True)
        Call trimtext()
        ' trimtext has just emptied year and term, so the derived values depend on what the user
        ' then chooses, and each choice reruns LISTDATA or LISTDATA2.
        Call LISTDATA()
    End Sub
	''' <summary>
	''' Cancels an add or edit by reloading row ID_STR from the database, or clears the form if that
	''' row no longer exists.
	''' </summary>
	Private Sub MY_CLEA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_CLEA.Click
		MY_EDIT.Enabled = False
		MY_CLEA.Enabled = False
        MY_ADD.Enabled = True
		MY_SAVE.Enabled = False
        Call ADDTYBT(False)
        my_sql = "SELECT * FROM JSDANGAN WHERE ID=" & ID_STR
        PRINTDATATAB = Nothing
        On Error Resume Next
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            ' Reloading restores every field, including any the user changed during the edit.
            Call typedata(adonej)
            ID_STR = adonej.Rows(0)("ID")
            nodexsname = adonej.Rows(0)("姓名")
            PRINTDATATAB = adonej
            MY_EDIT.Enabled = True
            MY_DELE.Enabled = True
        Else
            Call trimtext()
            MY_EDIT.Enabled = False
            MY_ADD.Enabled = True
            MY_DELE.Enabled = False
        End If
		adonej.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes row ID_STR after confirmation, then rebuilds the tree.
    ''' </summary>
    Private Sub MY_DELE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_DELE.Click
        If MsgBox("是否删除" & nodexsname & "本记录", MsgBoxStyle.YesNo, "删除") = MsgBoxResult.Yes Then
            my_sql = "DELETE FROM JSDANGAN WHERE ID=" & ID_STR
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                On Error Resume Next
                ' The tree still holds the deleted node at this point, so its previous sibling can
                ' be found. If there is none, the error is skipped, the key becomes empty, and
                ' tree11 falls back to the newest record.
                Dim prevNodeName As Object = TreeView1.Nodes(ID_STR_loca).PrevNode.Name
                ID_STR_loca = Trim(prevNodeName)
                MsgBox("成功删除")
            Else
                MsgBox("不能删除")
            End If
        End If
        adonej.Dispose()
        Call trimtext()  '调入空数据
        Call tree11()
    End Sub
	''' <summary>
	''' Switches to update mode on the loaded record without reloading it; MY_SAVE_Click will then
	''' write to row ID_STR.
	''' </summary>
	Private Sub MY_EDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_EDIT.Click
        Call ADDTYBT(True)
        MY_addiw = False
        MY_SAVE.Enabled = True
        MY_ADD.Enabled = False
        MY_EDIT.Enabled = False
        MY_DELE.Enabled = False
        MY_CLEA.Enabled = True
    End Sub
	''' <summary>
	''' Fields are locked first; the early exits below leave them locked and the user has to start
	''' the add or edit again.
	''' </summary>
	Private Sub MY_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_SAVE.Click
		Call ADDTYBT(False)
        If MY_addiw = True Then
            ' One record is allowed per teacher, year and term, and a second one is refused before
            ' anything is written.
            my_sql = "SELECT * FROM JSDANGAN WHERE 姓名='" & SqlStr(Trim(JSRKNAME.Text)) & "' AND 学年度='" & SqlStr(Trim(XYDCOMM.Text)) & "' AND 学期='" & SqlStr(Trim(xqcass.Text)) & "'"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            If adonej.Rows.Count <> 0 Then
                MsgBox(Trim(JSRKNAME.Text) & Trim(XYDCOMM.Text) & Trim(xqcass.Text) & "数据已存在")
                MY_SAVE.Enabled = False
                MY_ADD.Enabled = True
                Exit Sub
            End If
            ' The query supplies the table's column layout for NewRow. Rows.Clear keeps only the
            ' new row, so JSDANGAN_TABL receives exactly one row to insert.
            my_sql = "SELECT * FROM JSDANGAN WHERE ID=0"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            Dim adojrec As DataRow
            adojrec = adonej.NewRow

            adojrec("学年度") = Trim(XYDCOMM.Text)
            adojrec("学期") = Trim(xqcass.Text)
            adojrec("姓名") = Trim(JSRKNAME.Text)
            adojrec("科目") = Trim(KEZU.Text)
            adojrec("任教班级") = Trim(RJPBJ.Text)
            ' Val reads the leading number and ignores the rest, so lesson text shown by typedata
            ' as "4节/周" is stored as 4, and empty text becomes 0.
            adojrec("学生人数") = Val(Trim(RSCOUN.Text))
            adojrec("班主任") = Trim(PBJZR.Text)
            adojrec("科级长") = Trim(KEJZZ.Text)
            adojrec("上课节数") = Val(Trim(SHKEJS.Text))
            adojrec("平均") = Val(Trim(PYZUF.Text))
            adojrec("校平均") = Val(Trim(PYZUF1.Text))
            adojrec("平均对比") = Val(Trim(PYZUF2.Text))
            adojrec("合格率") = Val(Trim(HGL.Text))
            adojrec("校合格率") = Val(Trim(HGL1.Text))
            adojrec("合格对比") = Val(Trim(HGL2.Text))
            adojrec("优秀率") = Val(Trim(YSL.Text))
            adojrec("校优秀率") = Val(Trim(YSL1.Text))
            adojrec("优秀对比") = Val(Trim(YSL2.Text))
            adojrec("学困率") = Val(Trim(XKL.Text))
            adojrec("校学困率") = Val(Trim(XKL1.Text))
            adojrec("学困对比") = Val(Trim(XKL2.Text))
            adojrec("年度考核") = Trim(YDKH.Text)
            adojrec("公开课") = Trim(GKKE.Text)
            adojrec("教师获奖") = Trim(JSJL.Text)
            adojrec("指导学生") = Trim(XSJL.Text)
            ' The rich-text documents are encrypted with a fixed key, and typedata decrypts them
            ' with the same key, so both places must change together.
            adojrec("教学计划") = Encrypt(Trim(JXJF.Rtf), "ws23rf46")
            adojrec("教学总结") = Encrypt(Trim(JXZJ.Rtf), "ws23rf46")
            adonej.Rows.Clear()
            adonej.Rows.Add(adojrec)
            If JSDANGAN_TABL(adonej, SQLDATACONNSTRING, True) = True Then
                ' The new row's ID is read back by teacher, year and term so that tree11 can
                ' select its node.
                my_sql = "SELECT * FROM JSDANGAN WHERE 姓名='" & SqlStr(Trim(JSRKNAME.Text)) & "' AND 学年度='" & SqlStr(Trim(XYDCOMM.Text)) & "' AND 学期='" & SqlStr(Trim(xqcass.Text)) & "'"
                On Error Resume Next
                Dim adoj11 As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
                If adoj11.Rows.Count <> 0 Then
                    ID_STR_loca = "tree_id" & Trim(Str(adoj11.Rows(0)("id")))
                End If
                adoj11.Dispose()
                MsgBox("新增数据成功存入", , "成功")
            Else
                MsgBox("新增数据不能存入", , "错误")
            End If

        Else
            ' Update mode writes the on-screen values into the row for ID_STR, the record last
            ' loaded by TreeView1_AfterSelect or MY_CLEA_Click.
            my_sql = "SELECT * FROM JSDANGAN WHERE ID=" & ID_STR
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            If adonej.Rows.Count = 0 Then
                MsgBox("无选择数据")
                Exit Sub
            End If

            Dim adojrec1 As DataRow
            adojrec1 = adonej.Rows(0)
            adojrec1("学年度") = Trim(XYDCOMM.Text)
            adojrec1("学期") = Trim(xqcass.Text)
            adojrec1("姓名") = Trim(JSRKNAME.Text)
            adojrec1("科目") = Trim(KEZU.Text)
            adojrec1("任教班级") = Trim(RJPBJ.Text)
            adojrec1("学生人数") = Val(Trim(RSCOUN.Text))
            adojrec1("班主任") = Trim(PBJZR.Text)
            adojrec1("科级长") = Trim(KEJZZ.Text)
            adojrec1("上课节数") = Val(Trim(SHKEJS.Text))
            adojrec1("平均") = Val(Trim(PYZUF.Text))
            adojrec1("校平均") = Val(Trim(PYZUF1.Text))
            adojrec1("平均对比") = Val(Trim(PYZUF2.Text))
            adojrec1("合格率") = Val(Trim(HGL.Text))
            adojrec1("校合格率") = Val(Trim(HGL1.Text))
            adojrec1("合格对比") = Val(Trim(HGL2.Text))
            adojrec1("优秀率") = Val(Trim(YSL.Text))
            adojrec1("校优秀率") = Val(Trim(YSL1.Text))
            adojrec1("优秀对比") = Val(Trim(YSL2.Text))
            adojrec1("学困率") = Val(Trim(XKL.Text))
            adojrec1("校学困率") = Val(Trim(XKL1.Text))
            adojrec1("学困对比") = Val(Trim(XKL2.Text))
            adojrec1("年度考核") = Trim(YDKH.Text)
            adojrec1("公开课") = Trim(GKKE.Text)
            adojrec1("教师获奖") = Trim(JSJL.Text)
            adojrec1("指导学生") = Trim(XSJL.Text)
            adojrec1("教学计划") = Encrypt(Trim(JXJF.Rtf), "ws23rf46")
            adojrec1("教学总结") = Encrypt(Trim(JXZJ.Rtf), "ws23rf46")
            If JSDANGAN_TABL(adonej, SQLDATACONNSTRING, False) = True Then
                MsgBox("数据成功更新", , "成功")
            Else
                MsgBox("数据不能更新", , "错误")
            End If
        End If

        MY_SAVE.Enabled = False
        ' The tree rebuild reselects the saved or newly added record and reloads it from the
        ' database.
        Call tree11()
    End Sub

    ''' <summary>
    ''' Loads the selected node's record into the fields, enables edit and delete when it exists,
    ''' and makes it the record to print.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim node As TreeNode = e.Node
        Dim MyName As String
        MyName = node.Name '重点关键
        ID_STR = 0
        nodexsname = ""
        If MyName <> "" Then
            ' Keys have the form "tree_id" plus the ID, 7 characters and then digits, so
            ' "tree_id42" gives 42; a node without a name keeps ID 0.
            ID_STR = Mid(MyName, 8, MyName.Length - 7)
        End If

        my_sql = "SELECT * FROM JSDANGAN WHERE  ID=" & ID_STR

        On Error Resume Next
        PRINTDATATAB = Nothing
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            ' typedata's year, term and subject changes run LISTDATA and LISTDATA2, which reuse adonej.
            Dim record As DataTable = adonej
            Call typedata(adonej)
            adonej = record
            ID_STR_loca = "tree_id" & Trim(Str(adonej.Rows(0)("id")))
            nodexsname = adonej.Rows(0)("姓名") & " " & adonej.Rows(0)("学年度") & adonej.Rows(0)("学期")
            MY_EDIT.Enabled = True
            MY_DELE.Enabled = True
            PRINTDATATAB = adonej
        Else
            Call trimtext()
            ADDTYBT(False)
            MY_EDIT.Enabled = False
            MY_DELE.Enabled = False
        End If
        ' Lists stay locked after a selection, but adding remains possible.
        Label24.Text = nodexsname & "业务档案"
        ADDTYBT(False)
        MY_ADD.Enabled = True
        adonej.Dispose()
    End Sub
    ''' <summary>
    ''' Empties every field, including both rich-text boxes.
    ''' </summary>
    Public Sub trimtext()
        XYDCOMM.Text = ""
        xqcass.Text = ""
        RJPBJ.Text = ""
        KEZU.Text = ""
        SHKEJS.Text = ""
        RSCOUN.Text = ""
        PBJZR.Text = ""
        KEJZZ.Text = ""
        YDKH.Text = ""
        ' Mono keeps the selection when Text is emptied, so picking the same item again would
        ' change nothing; it is dropped here as on .NET, without running the change handlers.
        Dim loadboot As Boolean = CONTLOADBOOT
        CONTLOADBOOT = False
        XYDCOMM.SelectedIndex = -1
        xqcass.SelectedIndex = -1
        KEZU.SelectedIndex = -1
        YDKH.SelectedIndex = -1
        CONTLOADBOOT = loadboot
        PYZUF.Text = ""
        PYZUF1.Text = ""
        PYZUF2.Text = ""
        HGL.Text = ""
        HGL1.Text = ""
        HGL2.Text = ""
        YSL.Text = ""
        YSL1.Text = ""
        YSL2.Text = ""
        XKL.Text = ""
        XKL1.Text = ""
        XKL2.Text = ""
        JSJL.Text = ""
        XSJL.Text = ""
        JXJF.Text = ""
        JXZJ.Text = ""
        GKKE.Text = ""
    End Sub
    ''' <summary>
    ''' True unlocks every data field, and False locks them all except year and term, which stay as
    ''' they were. Either way, CONTLOADBOOT is set so later combo changes recompute.
    ''' </summary>
    Public Sub ADDTYBT(ByVal ADDBT As Boolean)
        CONTLOADBOOT = True
        If ADDBT = True Then
            XYDCOMM.Enabled = True
            xqcass.Enabled = True
            RJPBJ.Enabled = True
            KEZU.Enabled = True
            SHKEJS.Enabled = True
            RSCOUN.Enabled = True
            PBJZR.Enabled = True
            KEJZZ.Enabled = True
            YDKH.Enabled = True
            PYZUF.Enabled = True
            PYZUF1.Enabled = True
            PYZUF2.Enabled = True
            HGL.Enabled = True
            HGL1.Enabled = True
            HGL2.Enabled = True
            YSL.Enabled = True
            YSL1.Enabled = True
            YSL2.Enabled = True
            XKL.Enabled = True
            XKL1.Enabled = True
            XKL2.Enabled = True
            JSJL.Enabled = True
            XSJL.Enabled = True
            JXJF.Enabled = True
            JXZJ.Enabled = True
            GKKE.Enabled = True
        Else
            RJPBJ.Enabled = False
            KEZU.Enabled = False
            SHKEJS.Enabled = False
            RSCOUN.Enabled = False
            PBJZR.Enabled = False
            KEJZZ.Enabled = False
            YDKH.Enabled = False
            PYZUF.Enabled = False
            PYZUF1.Enabled = False
            PYZUF2.Enabled = False
            HGL.Enabled = False
            HGL1.Enabled = False
            HGL2.Enabled = False
            YSL.Enabled = False
            YSL1.Enabled = False
            YSL2.Enabled = False
            XKL.Enabled = False
            XKL1.Enabled = False
            XKL2.Enabled = False
            JSJL.Enabled = False
            XSJL.Enabled = False
            JXJF.Enabled = False
            JXZJ.Enabled = False
            GKKE.Enabled = False
        End If
    End Sub
    '##############照片函数
    Public Function checkstr(ByVal tystr As String) As Boolean
        Dim resu As Boolean = False
        Dim tyst As String = ""
        For i As Integer = 0 To tystr.Length - 1
            tyst = ""
            tyst = Mid(tystr, i + 1, 1)
            If tyst = "$" Then
                resu = True
            End If
        Next
        Return resu
    End Function
    '将字节数组转换成图片
    '参数: 数据库中相应字段拿到的字节对象
    Public Function mybypegoimage(ByVal bytes As Byte()) As System.Drawing.Image
        ''将数组转换成图片流  
        Try
            ' The stream is left open, since GDI+ images read from a stream keep using it for the
            ' image's lifetime.
            Dim ms As New System.IO.MemoryStream()
            ms.Write(bytes, 0, bytes.Length)
            ms.Seek(0, System.IO.SeekOrigin.Begin)
            Return System.Drawing.Image.FromStream(ms)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    '将图片转换成字节对象方法 
    '参数: 要转换的图片
    Public Function imagegobyte(ByVal myimage As System.Drawing.Image) As Byte()
        Try
            Dim tys As New MemoryStream
            '定义一个内存流,把图片以JPEG格式保存到流中
            myimage.Save(tys, System.Drawing.Imaging.ImageFormat.Jpeg)
            Return tys.ToArray()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Doubles single quotes for use inside a quoted SQL literal, so O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlStr(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' Wraps a name in brackets for use as a column name, doubling any closing bracket, so a]b
    ''' becomes [a]]b].
    ''' </summary>
    Private Function SqlName(ByVal value As String) As String
        Return "[" & Replace(value, "]", "]]") & "]"
    End Function
    ''' <summary>
    ''' Copies the first row of the table into the fields and turns database nulls into empty text.
    ''' Year, term and subject are set first, so any recomputation their change handlers start is
    ''' overwritten by the stored values assigned afterwards.
    ''' </summary>
    Public Sub typedata(ByVal objdatatab As DataTable)
        If KEZU.Items.Count > 1 Then KEZU.SelectedIndex = 1
        If IsDBNull(objdatatab.Rows(0)("学年度")) = False Then
            XYDCOMM.Text = Trim(objdatatab.Rows(0)("学年度"))
        Else
            XYDCOMM.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("学期")) = False Then
            xqcass.Text = Trim(objdatatab.Rows(0)("学期"))
        Else
            xqcass.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("科目")) = False Then
            KEZU.Text = Trim(objdatatab.Rows(0)("科目"))
        Else
            KEZU.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("任教班级")) = False Then
            RJPBJ.Text = Trim(objdatatab.Rows(0)("任教班级"))
        Else
            RJPBJ.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("学生人数")) = False Then
            ' Number columns are shown as stored, while text columns are trimmed.
            RSCOUN.Text = objdatatab.Rows(0)("学生人数")
        Else
            RSCOUN.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("班主任")) = False Then
            PBJZR.Text = Trim(objdatatab.Rows(0)("班主任"))
        Else
            PBJZR.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("科级长")) = False Then
            KEJZZ.Text = Trim(objdatatab.Rows(0)("科级长"))
        Else
            KEJZZ.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("上课节数")) = False Then
            ' The unit suffix is for display only; MY_SAVE_Click reads the number back with Val.
            SHKEJS.Text = objdatatab.Rows(0)("上课节数") & "节/周"
        Else
            SHKEJS.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("平均")) = False Then
            PYZUF.Text = objdatatab.Rows(0)("平均")
        Else
            PYZUF.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("校平均")) = False Then
            PYZUF1.Text = Trim(objdatatab.Rows(0)("校平均"))
        Else
            PYZUF1.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("平均对比")) = False Then
            PYZUF2.Text = objdatatab.Rows(0)("平均对比")
        Else
            PYZUF2.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("合格率")) = False Then
            HGL.Text = objdatatab.Rows(0)("合格率")
        Else
            HGL.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("校合格率")) = False Then
            HGL1.Text = objdatatab.Rows(0)("校合格率")
        Else
            HGL1.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("合格对比")) = False Then
            HGL2.Text = objdatatab.Rows(0)("合格对比")
        Else
            HGL2.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("优秀率")) = False Then
            YSL.Text = objdatatab.Rows(0)("优秀率")
        Else
            YSL.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("校优秀率")) = False Then
            YSL1.Text = objdatatab.Rows(0)("校优秀率")
        Else
            YSL1.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("优秀对比")) = False Then
            YSL2.Text = objdatatab.Rows(0)("优秀对比")
        Else
            YSL2.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("学困率")) = False Then
            XKL.Text = objdatatab.Rows(0)("学困率")
        Else
            XKL.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("校学困率")) = False Then
            XKL1.Text = objdatatab.Rows(0)("校学困率")
        Else
            XKL1.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("学困对比")) = False Then
            XKL2.Text = objdatatab.Rows(0)("学困对比")
        Else
            XKL2.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("年度考核")) = False Then
            YDKH.Text = Trim(objdatatab.Rows(0)("年度考核"))
        Else
            YDKH.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("教师获奖")) = False Then
            JSJL.Text = Trim(objdatatab.Rows(0)("教师获奖"))
        Else
            JSJL.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("指导学生")) = False Then
            XSJL.Text = Trim(objdatatab.Rows(0)("指导学生"))
        Else
            XSJL.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("公开课")) = False Then
            GKKE.Text = Trim(objdatatab.Rows(0)("公开课"))
        Else
            GKKE.Text = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("教学计划")) = False Then
            ' Uses the same fixed key as MY_SAVE_Click, so stored documents only open if the two
            ' keys match.
            JXJF.Rtf = Decrypt(objdatatab.Rows(0)("教学计划"), "ws23rf46")
        Else
            JXJF.Rtf = ""
        End If

        If IsDBNull(objdatatab.Rows(0)("教学总结")) = False Then
            JXZJ.Rtf = Decrypt(objdatatab.Rows(0)("教学总结"), "ws23rf46")
        Else
            JXZJ.Rtf = ""
        End If
    End Sub

    ''' <summary>
    ''' Exports every record for the shown year and term, not only the selected one, after a
    ''' confirmation that names the target.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        xydstr = Trim(XYDCOMM.Text)
        xqstr = Trim(xqcass.Text)
        my_sql = "SELECT 学年度, 学期, 姓名, 科目, 任教班级, 学生人数, 班主任, 科级长, 上课节数, 平均, 合格率, 优秀率, 学困率, 校平均, 校合格率, 校优秀率, 校学困率, 平均对比, 合格对比, 优秀对比, 学困对比, 年度考核, 教师获奖, 指导学生,公开课  FROM JSDANGAN  where 学年度='" & SqlStr(xydstr) & "' AND 学期='" & SqlStr(xqstr) & "'"
        Dim MYBNAME As String = xydstr & xqstr & "教师业务档案基本信息"
        Dim btnados As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        If btnados.Rows.Count = 0 Then
            MsgBox("无教师信息")
            Exit Sub
        End If
        If MsgBox("是否导出" & MYBNAME, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Call btnExporttoexcel(btnados, MYBNAME)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' MY_Boolean_NAME is set before the image form is shown.
        MY_Boolean_NAME = "MY_JSDATA_IMAGE"
        TCPIMAGE.Show()
    End Sub

    ''' <summary>
    ''' With CheckBox1 checked, it prints every record of the shown year and term; otherwise it
    ''' prints the record loaded by the last tree selection or cancel.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If CheckBox1.Checked = True Then
            xydstr = Trim(XYDCOMM.Text)
            xqstr = Trim(xqcass.Text)
            my_sql = "SELECT 学年度, 学期, 姓名, 科目, 任教班级, 学生人数, 班主任, 科级长, 上课节数, 平均, 合格率, 优秀率, 学困率, 校平均, 校合格率, 校优秀率, 校学困率, 平均对比, 合格对比, 优秀对比, 学困对比, 年度考核, 教师获奖, 指导学生,公开课  FROM JSDANGAN  where 学年度='" & SqlStr(xydstr) & "' AND 学期='" & SqlStr(xqstr) & "'"
            PRINTDATATAB = READTABLE(my_sql, SQLDATACONNSTRING)
        End If
        If IsNothing(PRINTDATATAB) = True Then
            MsgBox("请选择教师")
            Exit Sub
        End If
        If PRINTDATATAB.Rows.Count = 0 Then
            MsgBox("请选择教师")
            Exit Sub
        End If

        ' PRINTDATATAB is cleared once the modal report closes, so printing again needs a new
        ' selection or the checkbox.
        MY_PRINT_ROPOTR_NAME = "教师业务档案表"
        MY_REPORT.ShowDialog()
        PRINTDATATAB = Nothing
    End Sub

    ''' <summary>
    ''' Any teacher change rebuilds the tree, which selects and loads that teacher's newest record.
    ''' </summary>
    Private Sub JSRKNAME_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JSRKNAME.SelectedIndexChanged
        tree11()
    End Sub
    ''' <summary>
    ''' Subject changes affect only the score statistics, so only LISTDATA2 runs.
    ''' </summary>
    Private Sub KEZU_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles KEZU.SelectedIndexChanged
        If CONTLOADBOOT = True Then
            LISTDATA2()
        End If
    End Sub

    ''' <summary>
    ''' A term or year change reruns LISTDATA for the classes and awards, but not the score
    ''' statistics.
    ''' </summary>
    Private Sub xqcass_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles xqcass.SelectedIndexChanged
        If CONTLOADBOOT = True Then
            LISTDATA()
        End If
    End Sub

    Private Sub XYDCOMM_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles XYDCOMM.SelectedIndexChanged
        If CONTLOADBOOT = True Then
            LISTDATA()
        End If
    End Sub

    ''' <summary>
    ''' The last rich-text box clicked becomes the target of the context menu items.
    ''' </summary>
    Private Sub JXJF_Click(sender As System.Object, e As System.EventArgs) Handles JXJF.Click
        RDOTWORDNAME = "教学计划"
    End Sub

    Private Sub JXZJ_Click(sender As System.Object, e As System.EventArgs) Handles JXZJ.Click
        RDOTWORDNAME = "教学总结"
    End Sub

    ''' <summary>
    ''' Each menu item acts on the box named in RDOTWORDNAME, and nothing happens before either box
    ''' has been clicked.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If RDOTWORDNAME = "教学计划" Then
            JXJF.Cut()
        End If
        If RDOTWORDNAME = "教学总结" Then
            JXZJ.Cut()
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If RDOTWORDNAME = "教学计划" Then
            JXJF.Copy()
        End If
        If RDOTWORDNAME = "教学总结" Then
            JXZJ.Copy()
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If RDOTWORDNAME = "教学计划" Then
            JXJF.Paste()
        End If
        If RDOTWORDNAME = "教学总结" Then
            JXZJ.Paste()
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If RDOTWORDNAME = "教学计划" Then
            ' Inserts a chosen Word file by putting it on the clipboard as a file-drop list and
            ' pasting it into the rich-text box. The clipboard is cleared before and after, so its
            ' previous contents are lost.
            Dim FILEONDDIOA As New OpenFileDialog
            FILEONDDIOA.Filter = "WORD文件|*.DO*"
            FILEONDDIOA.FileName = ""
            If FILEONDDIOA.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Clipboard.Clear()
                Dim strings As New Collections.Specialized.StringCollection
                strings.Add(FILEONDDIOA.FileName)
                Clipboard.SetFileDropList(strings)
                JXJF.Paste()
                Clipboard.Clear()
            End If
        End If
        If RDOTWORDNAME = "教学总结" Then
            ' Same insertion for the teaching summary box.
            Dim FILEONDDIOA As New OpenFileDialog
            FILEONDDIOA.Filter = "WORD文件|*.DO*"
            FILEONDDIOA.FileName = ""
            If FILEONDDIOA.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Clipboard.Clear()
                Dim strings As New Collections.Specialized.StringCollection
                strings.Add(FILEONDDIOA.FileName)
                Clipboard.SetFileDropList(strings)
                JXZJ.Paste()
                Clipboard.Clear()
            End If
        End If
    End Sub
End Class

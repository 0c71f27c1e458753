' Lists the students of a chosen grade and class in a tree and shows the selected student's
' details, scores, discipline records and awards. Loading fills the grade combo from NEJ and the
' class combo from PBJ, then tree11 rebuilds the tree from XSXJ, and changing either combo
' rebuilds it again. Selecting a node reads the student by the ID in its key, fills the fields
' through typedata and binds the three grids. ID_STR_loca keeps the last selected node key so a
' rebuild can reselect that student, and loading or selecting leaves the detail fields disabled
' through ADDTYBT(False).
Partial Friend Class MY_XSXJLIST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to the 姓名 of the student read when a node is selected.
    ''' </summary>
    Dim nodexsname As String = ""

    Private Sub tree11()
        '清理存放数据的变量
        trimtext()
        PRINTDATATAB = Nothing

        TreeView1.SelectedNode = Nothing
        TreeView1.Nodes.Clear()

        ' The class key is grade text followed by class text, so grade "G1" with class "(2)" looks
        ' up 班别 "G1(2)".
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)

        ' Quotes are doubled so a quote in the combo text stays inside the string literal; only
        ' rows with 类别=0 are listed.
        my_sql = "SELECT * FROM XSXJ WHERE 班别='" & Replace(mynej, "'", "''") & "' AND 类别=0 ORDER BY ID ASC"
        Dim myxjtab As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)

        Dim OBJ As TreeNode
        Dim node As String
        Dim i As Integer
        For i = 0 To myxjtab.Rows.Count - 1

            ' Str puts a leading space before a positive number and Trim removes it, so id 42
            ' gives key "tree_id42". After the loop ID_STR_NAME holds the last row's key, so the
            ' last student listed is selected unless a remembered key exists.
            ID_STR_NAME = "tree_id" & Trim(Str(myxjtab.Rows(i).Item("id")))
            node = "tree_id" & Trim(Str(myxjtab.Rows(i).Item("id")))
            OBJ = TreeView1.Nodes.Add(node, Trim(myxjtab.Rows(i).Item("姓名")))

        Next

        myxjtab.Dispose()

        ' From here errors are skipped: if Find returns no node, First fails, myobj stays Nothing
        ' and the later lines fail quietly, so no node is selected. Every node here is top level,
        ' so Parent is Nothing and the Expand calls also fail quietly.
        On Error Resume Next
        ' A remembered key takes precedence, so switching class tries to reselect the previously
        ' viewed student, who is found only if that key exists in the new tree.
        If Trim(ID_STR_loca) <> "" Then
            ID_STR_NAME = ID_STR_loca
        End If
        If ID_STR_NAME <> "" Then
            Dim nodearray As TreeNode() = TreeView1.Nodes.Find(ID_STR_NAME, True)
            Dim myobj As TreeNode = nodearray.First
            On Error Resume Next
            myobj.Parent.Expand()
            myobj.Parent.Parent.Expand()
            ' Setting SelectedNode raises AfterSelect, which loads that student's details and
            ' grids.
            TreeView1.SelectedNode = myobj
        End If
        ' Cleared so a later rebuild does not reuse this key.
        ID_STR_NAME = ""
    End Sub
    Private Sub MY_NEJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '显示年级
        my_sql = "SELECT * FROM NEJ "
        CoBKIM.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' With no grade rows loading stops here, leaving the class combo and the tree empty.
        If adonej.Rows.Count = 0 Then
            Dim msgvalue As Integer
            msgvalue = MsgBox("请输入年级数据")
            Exit Sub
        End If

        If adonej.Rows.Count <> 0 Then
            For i = 0 To adonej.Rows.Count - 1
                CoBKIM.Items.Add(Trim(adonej.Rows(i).Item("年级")))
            Next
        End If

        ' The first grade row becomes the default. Setting the text can select the item and raise
        ' CoBKIM_SelectedIndexChanged, so tree11 may run before the call below.
        If Not (IsDBNull(adonej.Rows(0).Item("年级"))) Then
            CoBKIM.Text = Trim(adonej.Rows(0).Item("年级"))
        End If

        '班级数目
        my_sql = "SELECT * FROM PBJ "
        objpbj.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            Dim msgvalue As Integer
            msgvalue = MsgBox("请输入班级数据")
            Exit Sub
        End If

        If adonej.Rows.Count <> 0 Then
            Dim ii As Integer
            ' The class count comes from the first PBJ row only; a count of 3 adds "(1)", "(2)"
            ' and "(3)", matching the key format tree11 builds.
            ii = adonej.Rows(0).Item("班数")
            Dim i As Integer = 0
            For i = 1 To ii
                objpbj.Items.Add("(" & i & ")")
            Next
            objpbj.SelectedIndex = 0
        End If

        ' Cleared so the rebuild selects the last student in the list rather than a student
        ' remembered from before.
        ID_STR_loca = ""
        tree11()

        ADDTYBT(False)
    End Sub
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' The node key minus its 7-character "tree_id" prefix is the row ID, so "tree_id42" gives
        ' 42. Val returns 0 for text that is not numeric, and no row then matches.
        ID_STR = 0
        Dim node As TreeNode = e.Node
        Dim i As Integer

        ' The row is found by the ID in the node key, so each of two same-named students in a class
        ' shows its own row.
        my_sql = "SELECT * FROM XSXJ WHERE ID=" & Val(Mid(node.Name, 8)) & " AND 类别=0"

        ' From here each failing statement is skipped and execution continues with the next one.
        On Error Resume Next
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej Is Nothing Then adonej = New DataTable
        If adonej.Rows.Count <> 0 Then
            typedata(adonej)
            ' Remembered so that tree11 reselects this student after a grade or class change.
            ID_STR_loca = "tree_id" & Trim(Str(adonej.Rows(0).Item("id")))
            ID_STR = adonej.Rows(0).Item("ID")
            nodexsname = adonej.Rows(0).Item("姓名")
            '显示科目成绩
            my_sql = "SELECT * FROM KM ORDER BY ID ASC"
            Dim tempkmtab As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
            ' Each 科目 value becomes a column name, so subjects A and B give "SELECT
            ' 姓名,学年度,学期,班别,总分,A,B". The trailing comma is dropped below, and with no subjects the
            ' comma after 总分 is the one dropped.
            Dim tempcjstr As String = "SELECT 姓名,学年度,学期,班别,总分,"
            For i = 0 To tempkmtab.Rows.Count - 1
                tempcjstr = tempcjstr & Trim(tempkmtab.Rows(i).Item("科目")) & ","
            Next
            If Mid(tempcjstr, tempcjstr.Length, 1) = "," Then
                tempcjstr = Mid(tempcjstr, 1, tempcjstr.Length - 1)
            End If
            tempkmtab.Dispose()

            my_sql = tempcjstr & " FROM XSQS WHERE 学生ID=" & ID_STR
            Dim tempcjtab As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
            If tempcjtab.Rows.Count <> 0 Then
                DataGridView1.DataSource = tempcjtab
                DataGridView1.Columns.Item("ID").Visible = False
            Else
                DataGridView1.DataSource = Nothing
            End If

            '显示处分
            my_sql = "SELECT * FROM XSJSCHUFA WHERE 学生ID=" & ID_STR
            Dim tempchufatab As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
            If tempchufatab.Rows.Count <> 0 Then
                DataGridView2.DataSource = tempchufatab
                DataGridView2.Columns.Item("ID").Visible = False
                DataGridView2.Columns.Item("学生ID").Visible = False
            Else
                DataGridView2.DataSource = Nothing
            End If

            '显示获奖情况
            my_sql = "SELECT * FROM HUJITAB WHERE 学生ID=" & ID_STR
            Dim temphujitab As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
            If temphujitab.Rows.Count <> 0 Then
                DataGridView3.DataSource = temphujitab
                DataGridView3.Columns.Item("ID").Visible = False
                DataGridView3.Columns.Item("学生ID").Visible = False
            Else
                DataGridView3.DataSource = Nothing
            End If
        Else
            ' No matching row, so the fields and grids are emptied.
            trimtext()
            ADDTYBT(False)
        End If

        ' Runs whether or not a row was found, so a selection never leaves the fields editable.
        ADDTYBT(False)

        adonej.Dispose()
    End Sub
    Public Sub trimtext()
        DataGridView1.DataSource = Nothing
        DataGridView2.DataSource = Nothing
        DataGridView3.DataSource = Nothing

        xsname.Text = ""
        XSSB.Text = ""
        xssy.Text = ""
        xsyz.Text = ""
        XSAD.Text = ""
        XSTC.Text = ""
        XSLB.Text = ""

        xsimage.Image = Nothing
    End Sub
    Public Sub ADDTYBT(ByVal ADDBT As Boolean)
        If ADDBT = True Then
            xsname.Enabled = True
            XSSB.Enabled = True
            xssy.Enabled = True
            xsyz.Enabled = True
            XSAD.Enabled = True
            XSTC.Enabled = True
            XSLB.Enabled = False

        Else
            xsname.Enabled = False
            XSSB.Enabled = False
            xssy.Enabled = False
            xsyz.Enabled = False
            XSAD.Enabled = False
            XSTC.Enabled = False
            XSLB.Enabled = False
        End If
    End Sub
    '检查用户输入的编码是否合法
    Public Function checkstr(ByVal tystr As String) As Boolean
        Dim mystr As String
        ' Returns True when the text contains at least one "$": "a$b" gives True, and an empty
        ' string gives False because the loop never runs.
        checkstr = False
        For n = 0 To tystr.Length - 1
            mystr = ""
            mystr = Mid(tystr, n + 1, 1)
            If mystr = "$" Then
                checkstr = True
            End If
        Next
    End Function
    ''' <summary>
    ''' Reads only row 0, so the caller must pass a table with at least one row; a NULL column shows
    ''' as empty text.
    ''' </summary>
    Public Sub typedata(ByVal objdatatab As DataTable)

        ' Index 1 is a default that the 类别 value below replaces when it is not NULL.
        XSLB.SelectedIndex = 1

        '姓名 
        If Not (IsDBNull(objdatatab.Rows(0).Item("姓名"))) Then
            xsname.Text = Trim(objdatatab.Rows(0).Item("姓名"))
        Else
            xsname.Text = ""
        End If
        '性别 
        If Not (IsDBNull(objdatatab.Rows(0).Item("性别"))) Then
            XSSB.Text = Trim(objdatatab.Rows(0).Item("性别"))
        Else
            XSSB.Text = ""
        End If
        '出生日期
        If Not (IsDBNull(objdatatab.Rows(0).Item("出生"))) Then
            xssy.Text = Trim(objdatatab.Rows(0).Item("出生"))
        Else
            xssy.Text = ""
        End If
        '家长姓名
        If Not (IsDBNull(objdatatab.Rows(0).Item("父母"))) Then
            xsyz.Text = Trim(objdatatab.Rows(0).Item("父母"))
        Else
            xsyz.Text = ""
        End If
        '住址
        If Not (IsDBNull(objdatatab.Rows(0).Item("住址"))) Then
            XSAD.Text = Trim(objdatatab.Rows(0).Item("住址"))
        Else
            XSAD.Text = ""
        End If

        '电话
        If Not (IsDBNull(objdatatab.Rows(0).Item("电话"))) Then
            XSTC.Text = Trim(objdatatab.Rows(0).Item("电话"))
        Else
            XSTC.Text = ""
        End If

        '类别
        If Not (IsDBNull(objdatatab.Rows(0).Item("类别"))) Then
            ' The stored 类别 number is used directly as the list index, so the tree's rows, which
            ' all have 0, select the first item.
            XSLB.SelectedIndex = objdatatab.Rows(0).Item("类别")
        Else
            XSLB.Text = ""
        End If

        '相片
        If Not (IsDBNull(objdatatab.Rows(0).Item("相片"))) Then
            ' The stored 相片 value is passed to mybypegoimage, and the image it returns is shown.
            Dim imageSource As Image = mybypegoimage(objdatatab.Rows(0).Item("相片"))
            Me.xsimage.Image = imageSource
        Else
            xsimage.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' A grade change rebuilds the tree for the new grade-and-class key.
    ''' </summary>
    Private Sub CoBKIM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoBKIM.SelectedIndexChanged
        tree11()
    End Sub

    ''' <summary>
    ''' A class change rebuilds the tree in the same way.
    ''' </summary>
    Private Sub objpbj_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles objpbj.SelectedIndexChanged
        tree11()
    End Sub
End Class

''' <summary>
''' Browses graduated students read-only. A grade, a class number and a graduation year pick rows of
''' XSXJ with 类别=1, and these appear as a flat list of names in TreeView1. Choosing a name fills the
''' detail fields and three grids. Each node key is "tree_id" plus the student's ID, which
''' AfterSelect turns back into the ID and keeps in the shared ID_STR_loca so a rebuilt list can
''' reselect that student. Every query goes through READTABLE and the shared my_sql, and
''' ADDTYBT(False) keeps all detail fields disabled.
''' </summary>
Friend Class MY_BYXSXJLIST
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Name of the student last loaded by TreeView1_AfterSelect; it stays empty until a student row
    ''' is found.
    ''' </summary>
    Dim nodexsname As String = ""

    ''' <summary>
    ''' Rebuilds the name list for the chosen grade, class and year; the two combo boxes and the
    ''' year box all call it, and selecting a node here raises TreeView1_AfterSelect.
    ''' </summary>
    Private Sub tree11()
        ' Clears the grids, fields and photo first, so a rebuilt or empty list never shows the
        ' previous student.
        trimtext()


        PRINTDATATAB = Nothing
        TreeView1.SelectedNode = Nothing
        TreeView1.Nodes.Clear()
        Dim myxql, mybj As String
        myxql = Trim(CoBKIM.Text)
        mybj = Trim(objpbj.Text)
        ' The class key is the grade text plus the class item, e.g. grade "G1" and item "(2)" give
        ' "G1(2)", matched against 班别.
        mynej = myxql & mybj

        If (Trim(TextBox1.Text) = "") Then
            Exit Sub
        End If

        Dim taddchilde As TreeNode
        Dim myID_STR_name As String
        Dim i As Integer
        Dim mybnf As Integer
        ' A year that is not a whole number, such as "20a4", leaves the tree empty.
        If Not Integer.TryParse(Trim(TextBox1.Text), mybnf) Then
            Exit Sub
        End If
        my_sql = "SELECT * FROM XSXJ WHERE 班别='" & Replace(mynej, "'", "''") & "' AND 类别=1 AND 毕业时间=" & mybnf & "  ORDER BY ID ASC"
        Dim bbbq As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        For i = 0 To bbbq.Rows.Count - 1
            ' Str puts a space before a positive number, so Trim is needed: ID 12 gives
            ' "tree_id12". After the loop ID_STR_NAME holds the last row's key, so by default the
            ' last student gets selected.
            ID_STR_NAME = "tree_id" & Trim(Str(bbbq.Rows(i)("id")))
            myID_STR_name = "tree_id" & Trim(Str(bbbq.Rows(i)("id")))
            taddchilde = TreeView1.Nodes.Add(myID_STR_name, Trim(bbbq.Rows(i)("姓名")))
        Next
        bbbq.Dispose()

        On Error Resume Next
        ' A student chosen earlier wins over the last row; if that key is not in this list, Find
        ' returns an empty array, First raises an error that is skipped, and the tree keeps no
        ' selection.
        If (Trim(ID_STR_loca) <> "") Then
            ID_STR_NAME = ID_STR_loca
        End If
        If (ID_STR_NAME <> "") Then
            Dim keystr As String = ID_STR_NAME
            Dim myfind() As TreeNode = TreeView1.Nodes.Find(keystr, True)
            Dim mytreenode As TreeNode : mytreenode = myfind.First()
            On Error Resume Next
            mytreenode.Parent.Expand()
            mytreenode.Parent.Parent.Expand()
            TreeView1.SelectedNode = mytreenode
        End If
        ' Cleared so the next rebuild again falls back to the last row unless ID_STR_loca is set.
        ID_STR_NAME = ""

    End Sub
    Private Sub MY_NEJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim datetime1 As DateTime = DateTime.Now
        Dim thisyear As Integer = datetime1.Year
        ' Assigning the year raises TextChanged and so tree11, before the grade and class lists
        ' are filled.
        TextBox1.Text = thisyear
        my_sql = "SELECT * FROM NEJ "
        CoBKIM.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)

        ' With no grade rows the class list is never loaded and the rest of loading is skipped.
        If (adonej.Rows.Count = 0) Then
            MsgBox("请输入年级数据")
            Exit Sub
        End If

        If adonej.Rows.Count <> 0 Then
            Dim i As Integer
            For i = 0 To adonej.Rows.Count - 1
                CoBKIM.Items.Add(Trim(adonej.Rows(i)("年级")))
            Next i
        End If
        If Not IsDBNull(adonej.Rows(0)("年级")) Then CoBKIM.Text = Trim(adonej.Rows(0)("年级"))


        my_sql = "SELECT * FROM PBJ "
        objpbj.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)

        If (adonej.Rows.Count = 0) Then
            MsgBox("请输入班级数据")
            Exit Sub
        End If

        If adonej.Rows.Count <> 0 Then
            Dim i, mybs As Integer
            mybs = CInt(adonej.Rows(0)("班数"))

            ' Class items run from "(1)" to "(n)" for n = 班数 of the first PBJ row, e.g. 3 gives
            ' "(1)", "(2)", "(3)"; setting SelectedIndex raises objpbj_SelectedIndexChanged, which
            ' builds the tree.
            For i = 0 To mybs
                If i >= 1 Then
                    objpbj.Items.Add("(" & i & ")")
                End If
            Next i
            objpbj.SelectedIndex = 0

        End If

        ' No earlier selection, so the first build selects the last student in the list.
        ID_STR_loca = ""
        Call ADDTYBT(False)
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Reset first so a lookup that finds no row leaves no stale student ID.
        ID_STR = 0
        Dim odjnode As TreeNode
        odjnode = e.Node

        PRINTDATATAB = Nothing
        ' The student is found by the ID in the node key, so each of two equal names shows its own
        ' row.
        my_sql = "SELECT * FROM XSXJ WHERE ID=" & Val(Mid(odjnode.Name, 8)) & " AND 类别=1"

        ' From here on errors are skipped, so a failing query or a column that cannot be found
        ' does not stop the handler.
        On Error Resume Next
        adonej = Nothing
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If (adonej Is Nothing) Then
            Call trimtext()
            Call ADDTYBT(False)
            Exit Sub
        End If
        If (adonej.Rows.Count <> 0) Then
            typedata(adonej)
            ' Remembered so tree11 can reselect this student after the list is rebuilt.
            ID_STR_loca = "tree_id" & Trim(Str(adonej.Rows(0)("id")))
            ID_STR = adonej.Rows(0)("ID")
            nodexsname = adonej.Rows(0)("姓名")
            Dim mysqlstr As String
            my_sql = "SELECT * FROM KM ORDER BY ID ASC"
            Dim objkm As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
            ' Score columns are fixed fields plus one column per non-blank subject name in KM,
            ' taken in ID order.
            mysqlstr = "SELECT 姓名,学年度,学期,班别,总分,"  '拼接字符串
            For i As Integer = 0 To objkm.Rows.Count - 1
                If (Trim(objkm.Rows(i)("科目")) <> "") Then
                    mysqlstr = mysqlstr & Trim(objkm.Rows(i)("科目")) & ","
                End If
            Next
            ' Drops the trailing comma: subjects A and B give "SELECT 姓名,学年度,学期,班别,总分,A,B"; with
            ' no subjects the comma after 总分 is removed.
            If (Mid(mysqlstr, mysqlstr.Length, 1) = ",") Then
                mysqlstr = Mid(mysqlstr, 1, mysqlstr.Length - 1)
            End If
            objkm.Dispose()

            Dim objdatatb3, datadata5, juanshounong As DataTable

            my_sql = mysqlstr & " FROM XSQS WHERE 学生ID=" & ID_STR
            objdatatb3 = READTABLE(my_sql, SQLDATACONNSTRING)
            ' An empty result unbinds the grid instead of showing an empty table; the other two
            ' grids follow the same rule.
            If (objdatatb3.Rows.Count <> 0) Then
                DataGridView1.DataSource = objdatatb3
                DataGridView1.Columns("ID").Visible = False
            Else
                DataGridView1.DataSource = Nothing
            End If

            my_sql = "SELECT * FROM XSJSCHUFA WHERE 学生ID=" & ID_STR
            datadata5 = READTABLE(my_sql, SQLDATACONNSTRING)
            If (datadata5.Rows.Count <> 0) Then
                DataGridView2.DataSource = datadata5
                DataGridView2.Columns("ID").Visible = False
                DataGridView2.Columns("学生ID").Visible = False
            Else
                DataGridView2.DataSource = Nothing
            End If


            my_sql = "SELECT * FROM HUJITAB WHERE 学生ID=" & ID_STR
            juanshounong = READTABLE(my_sql, SQLDATACONNSTRING)
            If (juanshounong.Rows.Count <> 0) Then
                DataGridView3.DataSource = juanshounong
                DataGridView3.Columns("ID").Visible = False
                DataGridView3.Columns("学生ID").Visible = False
            Else
                DataGridView3.DataSource = Nothing
            End If

        Else
            Call trimtext()
            Call ADDTYBT(False)
        End If
        ' Keeps every detail field disabled whichever branch ran.
        Call ADDTYBT(False)

        adonej.Dispose()
    End Sub

    ''' <summary>
    ''' Empties the three grids, the seven fields and the photo; tree11 calls it before each
    ''' rebuild, and AfterSelect calls it when no row comes back.
    ''' </summary>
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
        XSQZ.Text = ""
        xsimage.Image = Nothing
    End Sub
    ''' <summary>
    ''' True enables only XSQZ, the graduation destination field; False disables all seven fields.
    ''' </summary>
    Public Sub ADDTYBT(ByVal ADDBT As Boolean)
        If ADDBT = True Then
            xsname.Enabled = False
            XSSB.Enabled = False
            xssy.Enabled = False
            xsyz.Enabled = False
            XSAD.Enabled = False
            XSTC.Enabled = False
            XSQZ.Enabled = True
        Else
            xsname.Enabled = False
            XSSB.Enabled = False
            xssy.Enabled = False
            xsyz.Enabled = False
            XSAD.Enabled = False
            XSTC.Enabled = False
            XSQZ.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The reverse of ADDTYBT(True): True enables the six personal fields and disables XSQZ, while
    ''' False disables all seven.
    ''' </summary>
    Public Sub ADDTYBT1(ByVal ADDBT As Boolean)
        If ADDBT = True Then
            xsname.Enabled = True
            XSSB.Enabled = True
            xssy.Enabled = True
            xsyz.Enabled = True
            XSAD.Enabled = True
            XSTC.Enabled = True
            XSQZ.Enabled = False
        Else
            xsname.Enabled = False
            XSSB.Enabled = False
            xssy.Enabled = False
            xsyz.Enabled = False
            XSAD.Enabled = False
            XSTC.Enabled = False
            XSQZ.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Returns True when the text holds at least one "$"; an empty string gives False.
    ''' </summary>
    Public Function checkstr(ByVal tystr As String) As Boolean
        checkstr = False
        Dim j As Integer
        For j = 0 To tystr.Length - 1
            Dim char_Renamed As String = ""
            char_Renamed = Mid(tystr, j + 1, 1)
            If char_Renamed = "$" Then checkstr = True
        Next
    End Function

    ''' <summary>
    ''' Reads only row 0, so the table must hold at least one row; each DBNull column gives an empty
    ''' field, and a null photo clears the picture.
    ''' </summary>
    Public Sub typedata(ByVal objdatatab As DataTable)

        If Not IsDBNull(objdatatab.Rows(0)("姓名")) Then
            xsname.Text = Trim(objdatatab.Rows(0)("姓名"))
        Else
            xsname.Text = ""
        End If
        If Not IsDBNull(objdatatab.Rows(0)("性别")) Then
            XSSB.Text = Trim(objdatatab.Rows(0)("性别"))
        Else
            XSSB.Text = ""
        End If

        If Not IsDBNull(objdatatab.Rows(0)("出生")) Then
            xssy.Text = Trim(objdatatab.Rows(0)("出生"))
        Else
            xssy.Text = ""
        End If
        If Not IsDBNull(objdatatab.Rows(0)("父母")) Then
            xsyz.Text = Trim(objdatatab.Rows(0)("父母"))
        Else
            xsyz.Text = ""
        End If
        If Not IsDBNull(objdatatab.Rows(0)("住址")) Then
            XSAD.Text = Trim(objdatatab.Rows(0)("住址"))
        Else
            XSAD.Text = ""
        End If
        If Not IsDBNull(objdatatab.Rows(0)("电话")) Then
            XSTC.Text = Trim(objdatatab.Rows(0)("电话"))
        Else
            XSTC.Text = ""
        End If

        If Not IsDBNull(objdatatab.Rows(0)("毕业去向")) Then
            XSQZ.Text = Trim(objdatatab.Rows(0)("毕业去向"))
        Else
            XSQZ.Text = ""
        End If

        If Not IsDBNull(objdatatab.Rows(0)("相片")) Then
            ' The raw photo column value is handed to MODULE1.mybypegoimage, which returns the
            ' Image shown.
            Dim imageq As Image = MODULE1.mybypegoimage(objdatatab.Rows(0)("相片"))
            xsimage.Image = imageq
        Else
            xsimage.Image = Nothing
        End If
    End Sub

    Private Sub CoBKIM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoBKIM.SelectedIndexChanged
        ' Each of the three selectors rebuilds the list the same way, from the current values of
        ' all three.
        tree11()
    End Sub
    Private Sub objpbj_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles objpbj.SelectedIndexChanged
        tree11()


    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        tree11()
    End Sub
End Class

Partial Friend Class MY_JSDATA
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the 姓名 of the record last loaded by TreeView1_AfterSelect or MY_CLEA_Click, and is
    ''' shown in the delete confirmation prompt.
    ''' </summary>
    Private nodexsname As String = ""

    ''' <summary>
    ''' Rebuilds TreeView1 as a flat list of root nodes, one per JSDATA row in ascending ID order,
    ''' each keyed "tree_id" plus the row ID, then reselects a node. If ID_STR_loca is non-blank,
    ''' that key wins. Otherwise ID_STR_NAME, which the loop overwrites on every row, is left
    ''' holding the last row's key. Example: rows with IDs 3, 7 and 9 give keys tree_id3, tree_id7
    ''' and tree_id9, and with ID_STR_loca empty, tree_id9 is selected.
    ''' </summary>
    Private Sub tree11()
        Call trimtext()
        ' Dropped so print preview cannot use the previous record until a node is selected again.
        PRINTDATATAB = Nothing
        TreeView1.SelectedNode = Nothing
        TreeView1.Nodes.Clear()
        my_sql = "SELECT * FROM JSDATA" & " ORDER BY ID ASC"
        Dim objtreenode As TreeNode
        Dim idkey As String
        Dim obj_objdata_FINDELELNODE As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim kk As Integer
        For kk = 0 To obj_objdata_FINDELELNODE.Rows.Count - 1
            ' Str puts a leading space before a non-negative number, and Trim removes it, so ID 7
            ' gives "tree_id7". That key format is what TreeView1_AfterSelect parses back with
            ' Mid.
            ID_STR_NAME = "tree_id" & Trim(Str(obj_objdata_FINDELELNODE.Rows(kk).Item("id")))
            idkey = "tree_id" & Trim(Str(obj_objdata_FINDELELNODE.Rows(kk).Item("id")))
            objtreenode = TreeView1.Nodes.Add(idkey, Trim(obj_objdata_FINDELELNODE.Rows(kk).Item("姓名")))
        Next
        obj_objdata_FINDELELNODE.Dispose()
        ' From here on, runtime errors are skipped. If Find returns no match, First throws, node
        ' stays Nothing and the selection ends up cleared.
        On Error Resume Next
        ' ID_STR_loca is set by save, select and delete, so the node the user was working with is
        ' reselected instead of the last row.
        If Trim(ID_STR_loca) <> "" Then '是删除后的树(N-1)
            ID_STR_NAME = ID_STR_loca
        End If
        If ID_STR_NAME <> "" Then
            Dim mySearchResults() As TreeNode = TreeView1.Nodes.Find(ID_STR_NAME, True)
            Dim node As TreeNode
            node = mySearchResults.First
            On Error Resume Next
            ' Every node is added at root level, so node.Parent is Nothing. These two Expand calls
            ' then raise errors that On Error Resume Next skips, and only the selection below
            ' takes effect.
            node.Parent.Expand()
            node.Parent.Parent.Expand()
            ' Setting SelectedNode raises TreeView1_AfterSelect, which loads the record into the
            ' fields and sets ID_STR, ID_STR_loca and PRINTDATATAB.
            TreeView1.SelectedNode = node
        Else
            MY_ADD.Enabled = True
            MY_CLEA.Enabled = False
        End If
        ' Cleared so the next rebuild does not reuse this key.
        ID_STR_NAME = ""
    End Sub


    ''' <summary>
    ''' Fills KEZU from the 科目 column of table KM, then builds the tree and locks the input fields.
    ''' When KM is empty it only shows a prompt and returns, so the tree is not built.
    ''' </summary>
    Private Sub MY_NEJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        my_sql = "SELECT * FROM KM "
        KEZU.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入科目数据")
            Exit Sub
        End If
        Dim jj As Integer = 0
        If adonej.Rows.Count <> 0 Then
            For jj = 0 To adonej.Rows.Count - 1
                Call KEZU.Items.Add(adonej.Rows(jj).Item("科目"))
            Next
            KEZU.SelectedIndex = 0
        End If
        ' Cleared so the first tree11 call selects the last JSDATA row.
        ID_STR_loca = ""
        Call tree11()
        Call ADDTYBT(False)
    End Sub


    ''' <summary>
    ''' MY_addiw = True tells MY_SAVE_Click to insert a new row rather than update the row at
    ''' ID_STR. The fields are unlocked and blanked for entry.
    ''' </summary>
    Private Sub MY_ADD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_ADD.Click
        MY_addiw = True '前提先打开新增
        MY_SAVE.Enabled = True
        MY_EDIT.Enabled = False
        MY_ADD.Enabled = False
        MY_DELE.Enabled = False
        MY_CLEA.Enabled = True
        Call ADDTYBT(True)
        Call trimtext()
    End Sub

''' <summary>
''' Cancels an add or edit: locks the fields and reloads the record whose ID is in ID_STR, restoring
''' its values and the edit and delete buttons. If no row matches, the form is blanked.
''' </summary>
Private Sub MY_CLEA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_CLEA.Click
    MY_EDIT.Enabled = False
    MY_CLEA.Enabled = False
    MY_ADD.Enabled = True
    MY_SAVE.Enabled = False
    Call ADDTYBT(False)
    my_sql = "SELECT * FROM JSDATA" & " WHERE ID=" & CStr(ID_STR)
    PRINTDATATAB = Nothing
    ' Errors in the rest of this handler are skipped, so a failed read leaves the buttons as set
    ' above.
    On Error Resume Next
    adonej = READTABLE(my_sql, SQLDATACONNSTRING)
    If adonej.Rows.Count <> 0 Then
        Call typedata(adonej)
        ID_STR = CInt(adonej.Rows(0).Item("ID"))
        nodexsname = CStr(adonej.Rows(0).Item("姓名"))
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
''' Deletes the row at ID_STR after a Yes answer, then rebuilds the tree whatever the answer was.
''' </summary>
Private Sub MY_DELE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_DELE.Click
    If MsgBox("是否删除" & nodexsname & "本记录", MsgBoxStyle.YesNo, "删除") = MsgBoxResult.Yes Then
        my_sql = "DELETE FROM JSDATA " & " WHERE ID=" & CStr(ID_STR)
        If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then
            On Error Resume Next
            ' ID_STR_loca still holds the deleted node's key from TreeView1_AfterSelect. Here it
            ' is replaced by the previous sibling's key so tree11 selects the neighbour; for
            ' example, deleting tree_id7 among tree_id3, tree_id7 and tree_id9 selects tree_id3.
            ' For the first node, PrevNode is Nothing, the error is skipped, the old key stays,
            ' and tree11 finds no node to select.
            ID_STR_loca = Trim(CStr(TreeView1.Nodes.Item(ID_STR_loca).PrevNode.Name)) '记录前近的节点ID
            MsgBox("成功删除")
        Else
            MsgBox("不能删除")
        End If
    End If
    adonej.Dispose()
    Call trimtext()
    Call tree11()
End Sub


    ''' <summary>
    ''' MY_addiw = False makes MY_SAVE_Click update the existing row at ID_STR instead of inserting.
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
''' Requires a non-empty JSname, then locks the fields and either inserts or updates, depending on
''' MY_addiw. JSDATA_TABL receives True for an insert and False for an update. It finishes by
''' rebuilding the tree, which reselects the saved record through ID_STR_loca.
''' </summary>
Private Sub MY_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_SAVE.Click

    If JSname.Text = "" Then
        MsgBox("请输入姓名")
        Exit Sub
    End If

    Call ADDTYBT(False)
    If MY_addiw = True Then
        ' Used only to get a table with the JSDATA column layout for NewRow. Rows.Clear below
        ' drops any row it might return.
        my_sql = "SELECT * FROM JSDATA WHERE ID=0"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim objNewRow As DataRow = adonej.NewRow
        With objNewRow
            .Item("姓名") = Trim(CStr(JSname.Text))
            .Item("性别") = Trim(CStr(XSSB.Text))
            .Item("学历") = Trim(CStr(JSXL.Text))
            .Item("出生") = Trim(CStr(xssy.Text))
            .Item("住址") = Trim(CStr(ZHZH.Text))
            .Item("职称") = Trim(CStr(ZHCH.Text))
            .Item("电话") = Trim(CStr(DIHUMA.Text))
            .Item("专业") = Trim(CStr(ZHUYE.Text))
            .Item("毕业院校") = Trim(CStr(DXYX.Text))
            .Item("教学时间") = Trim(CStr(GOZUSHJI.Text))
            .Item("科组") = Trim(CStr(KEZU.Text))
            .Item("帐号") = Trim(CStr(ZHAGHAO.Text))
            .Item("密码") = Trim(CStr(MIMA.Text))
            .Item("身份证号") = Trim(CStr(SHFEZH.Text))

            If Not IsDBNull(xsimage.Image) Then
                .Item("相片") = imagegobyte(xsimage.Image)
            End If
        End With
        adonej.Rows.Clear()
        adonej.Rows.Add(objNewRow)
        If JSDATA_TABL(adonej, SQLDATACONNSTRING, True) = True Then  '增加
            Dim LSTRINGMY As String = Trim(CStr(JSname.Text))
            ' Doubling single quotes keeps the name inside the SQL literal; for example, O'Neil
            ' becomes 'O''Neil'.
            my_sql = "SELECT * FROM JSDATA WHERE 姓名='" & Replace(LSTRINGMY, "'", "''") & "'" '查出ID
            On Error Resume Next '查找ID
            Dim obj_objdata_FINDELELNODE As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
            If obj_objdata_FINDELELNODE.Rows.Count <> 0 Then
                ' The new record's ID is found by name, and the first matching row decides which
                ' node tree11 selects.
                ID_STR_loca = "tree_id" & Trim(Str(obj_objdata_FINDELELNODE.Rows(0).Item("id")))
            End If
            obj_objdata_FINDELELNODE.Dispose() '释放记录
            MsgBox("新增数据成功存入", MsgBoxStyle.OkOnly, "成功")
        Else
            MsgBox("新增数据不能存入", MsgBoxStyle.OkOnly, "错误")
        End If
    Else    '编辑
        ' Loads the row at ID_STR and overwrites its columns in place, so JSDATA_TABL writes them
        ' back as an update. ID_STR_loca still holds this record's key from the last selection, so
        ' the tree reselects it.
        my_sql = "SELECT * FROM JSDATA" & " WHERE ID=" & CStr(ID_STR)
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim objNewRow As DataRow = adonej.Rows(0)
        With objNewRow
            .Item("姓名") = Trim(CStr(JSname.Text))
            .Item("性别") = Trim(CStr(XSSB.Text))
            .Item("学历") = Trim(CStr(JSXL.Text))
            .Item("出生") = Trim(CStr(xssy.Text))
            .Item("住址") = Trim(CStr(ZHZH.Text))
            .Item("职称") = Trim(CStr(ZHCH.Text))
            .Item("电话") = Trim(CStr(DIHUMA.Text))
            .Item("专业") = Trim(CStr(ZHUYE.Text))
            .Item("毕业院校") = Trim(CStr(DXYX.Text))
            .Item("教学时间") = Trim(CStr(GOZUSHJI.Text))
            .Item("科组") = Trim(CStr(KEZU.Text))
            .Item("帐号") = Trim(CStr(ZHAGHAO.Text))
            .Item("密码") = Trim(CStr(MIMA.Text))
            .Item("身份证号") = Trim(CStr(SHFEZH.Text))
            If Not IsDBNull(xsimage.Image) Then
                .Item("相片") = imagegobyte(xsimage.Image)
            End If
        End With
        If JSDATA_TABL(adonej, SQLDATACONNSTRING, False) = True Then
            MsgBox("数据成功更新", MsgBoxStyle.OkOnly, "成功")
        Else
            MsgBox("数据不能更新", MsgBoxStyle.OkOnly, "错误")
        End If
    End If
    MY_SAVE.Enabled = False
    Call tree11()
End Sub

''' <summary>
''' Node keys have the form "tree_id" plus the ID. Mid from character 8 strips the 7-character
''' prefix, so "tree_id42" (length 9) gives Mid(…, 8, 2) = "42".
''' </summary>
Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
    Dim node1 As TreeNode = e.Node
    Dim LSTRING As String = node1.Name
    Dim nodeID As Integer = CInt(Mid(LSTRING, 8, LSTRING.Length - 7))
    my_sql = "SELECT * FROM JSDATA WHERE  ID=" & CStr(nodeID)
    ' Errors in the rest of this handler are skipped, including a failed read or conversion.
    On Error Resume Next
    PRINTDATATAB = Nothing
    adonej = READTABLE(my_sql, SQLDATACONNSTRING)
    If adonej.Rows.Count <> 0 Then
        Call typedata(adonej) '显示记录
        ID_STR_loca = "tree_id" & Trim(Str(adonej.Rows(0).Item("id")))
        ID_STR = CInt(adonej.Rows(0).Item("ID"))
        nodexsname = CStr(adonej.Rows(0).Item("姓名"))
        MY_EDIT.Enabled = True
        MY_DELE.Enabled = True
        ' The single-row table is kept for Button5_Click to print the selected teacher.
        PRINTDATATAB = adonej
    Else
        Call trimtext()
        Call ADDTYBT(False)
        MY_EDIT.Enabled = False
        MY_DELE.Enabled = False
    End If
    ' Runs on both branches, so selecting a node always leaves the fields locked and MY_ADD
    ' available.
    Call ADDTYBT(False)

    MY_ADD.Enabled = True
    adonej.Dispose()
End Sub

''' <summary>
''' Blanks every input and the photo. Setting SelectedIndex to -1 on the combo boxes leaves no item
''' selected after the text is cleared.
''' </summary>
Public Sub trimtext()
    JSname.Text = ""
    XSSB.Text = ""
    XSSB.SelectedIndex = -1
    JSXL.Text = ""
    JSXL.SelectedIndex = -1
    xssy.Text = ""
    ZHZH.Text = ""
    DIHUMA.Text = ""
    ZHUYE.Text = ""
    DXYX.Text = ""
    GOZUSHJI.Text = ""
    KEZU.Text = ""
    KEZU.SelectedIndex = -1
    ZHAGHAO.Text = ""
    MIMA.Text = ""
    ZHCH.Text = ""
    ZHCH.SelectedIndex = -1
    SHFEZH.Text = ""
    xsimage.Image = Nothing
End Sub

''' <summary>
''' Enables the fourteen input controls together when ADDBT is True and disables them otherwise.
''' Button1, which picks the photo, is not among them.
''' </summary>
Public Sub ADDTYBT(ByVal ADDBT As Boolean)
    If ADDBT = True Then
        JSname.Enabled = True
        XSSB.Enabled = True
        JSXL.Enabled = True
        xssy.Enabled = True
        ZHZH.Enabled = True
        DIHUMA.Enabled = True
        ZHUYE.Enabled = True
        DXYX.Enabled = True
        GOZUSHJI.Enabled = True
        KEZU.Enabled = True
        ZHAGHAO.Enabled = True
        MIMA.Enabled = True
        ZHCH.Enabled = True
        SHFEZH.Enabled = True
    Else
        JSname.Enabled = False
        XSSB.Enabled = False
        JSXL.Enabled = False
        xssy.Enabled = False
        ZHZH.Enabled = False
        DIHUMA.Enabled = False
        ZHUYE.Enabled = False
        DXYX.Enabled = False
        GOZUSHJI.Enabled = False
        KEZU.Enabled = False
        ZHAGHAO.Enabled = False
        MIMA.Enabled = False
        ZHCH.Enabled = False
        SHFEZH.Enabled = False
    End If
End Sub


''' <summary>
''' Walks the string one character at a time with 1-based Mid and returns True if any character is
''' "$". For example, "a$b" gives True, and an empty string skips the loop and gives False.
''' </summary>
Public Function checkstr(ByVal tystr As String) As Boolean
    checkstr = False
    Dim jj As Integer
    Dim LSTRING As String = ""
    For jj = 0 To tystr.Length - 1
        LSTRING = ""
        LSTRING = Mid(tystr, jj + 1, 1)
        If LSTRING = "$" Then
            checkstr = True
        End If
    Next jj
End Function

''' <summary>
''' Copies row 0 of objdatatab into the controls, so the table needs at least one row. A DBNull
''' column shows as an empty string. KEZU is first set to index 1 when it has at least two items,
''' then overwritten by the 科组 text. 身份证号 is shown without trimming, and 相片 bytes are turned back
''' into an image by mybypegoimage.
''' </summary>
Public Sub typedata(ByVal objdatatab As DataTable)
    If KEZU.Items.Count > 1 Then KEZU.SelectedIndex = 1 '默认
    '姓名
    If Not IsDBNull(objdatatab.Rows(0).Item("姓名")) Then
        JSname.Text = Trim(CStr(objdatatab.Rows(0).Item("姓名")))
    Else : JSname.Text = ""
    End If
    '性别
    If Not IsDBNull(objdatatab.Rows(0).Item("性别")) Then
        XSSB.Text = Trim(CStr(objdatatab.Rows(0).Item("性别")))
    Else : XSSB.Text = ""
    End If
    '出生
    If Not IsDBNull(objdatatab.Rows(0).Item("出生")) Then
        xssy.Text = Trim(CStr(objdatatab.Rows(0).Item("出生")))
    Else : xssy.Text = ""
    End If
    '学历
    If Not IsDBNull(objdatatab.Rows(0).Item("学历")) Then
        JSXL.Text = Trim(CStr(objdatatab.Rows(0).Item("学历")))
    Else : JSXL.Text = ""
    End If
    '职称
    If Not IsDBNull(objdatatab.Rows(0).Item("职称")) Then
        ZHCH.Text = Trim(CStr(objdatatab.Rows(0).Item("职称")))
    Else : ZHCH.Text = ""
    End If
    '专业
    If Not IsDBNull(objdatatab.Rows(0).Item("专业")) Then
        ZHUYE.Text = Trim(CStr(objdatatab.Rows(0).Item("专业")))
    Else : ZHUYE.Text = ""
    End If
    '毕业院校
    If Not IsDBNull(objdatatab.Rows(0).Item("毕业院校")) Then
        DXYX.Text = Trim(CStr(objdatatab.Rows(0).Item("毕业院校")))
    Else : DXYX.Text = ""
    End If
    '教学时间
    If Not IsDBNull(objdatatab.Rows(0).Item("教学时间")) Then
        GOZUSHJI.Text = Trim(CStr(objdatatab.Rows(0).Item("教学时间")))
    Else : GOZUSHJI.Text = ""
    End If
    '身份证号
    If Not IsDBNull(objdatatab.Rows(0).Item("身份证号")) Then
        SHFEZH.Text = CStr(objdatatab.Rows(0).Item("身份证号"))
    Else : SHFEZH.Text = ""
    End If
    '住址
    If Not IsDBNull(objdatatab.Rows(0).Item("住址")) Then
        ZHZH.Text = Trim(CStr(objdatatab.Rows(0).Item("住址")))
    Else : ZHZH.Text = ""
    End If
    '科组
    If Not IsDBNull(objdatatab.Rows(0).Item("科组")) Then
        KEZU.Text = Trim(CStr(objdatatab.Rows(0).Item("科组")))
    Else : KEZU.Text = ""
    End If
    '电话
    If Not IsDBNull(objdatatab.Rows(0).Item("电话")) Then
        DIHUMA.Text = Trim(CStr(objdatatab.Rows(0).Item("电话")))
    Else : DIHUMA.Text = ""
    End If
    '帐号
    If Not IsDBNull(objdatatab.Rows(0).Item("帐号")) Then
        ZHAGHAO.Text = Trim(CStr(objdatatab.Rows(0).Item("帐号")))
    Else : ZHAGHAO.Text = ""
    End If
    '密码
    If Not IsDBNull(objdatatab.Rows(0).Item("密码")) Then
        MIMA.Text = Trim(CStr(objdatatab.Rows(0).Item("密码")))
    Else : MIMA.Text = ""
    End If

    If Not IsDBNull(objdatatab.Rows(0).Item("相片")) Then
        Dim objimage As Image = mybypegoimage(CType(objdatatab.Rows(0).Item("相片"), Byte()))
        xsimage.Image = objimage
    Else : xsimage.Image = Nothing
    End If

End Sub

''' <summary>
''' Rebuilds the tree through tree11 when invoked.
''' </summary>
Private Sub CoBKIM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Call tree11()
End Sub

''' <summary>
''' Rebuilds the tree through tree11 when invoked.
''' </summary>
Private Sub objpbj_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Call tree11()
End Sub

''' <summary>
''' Loads the chosen file into xsimage0, which End Using disposes, releasing the file. xsimage
''' therefore depends on imagegonew returning an image that no longer needs xsimage0, sized from
''' xsimage.Width.
''' </summary>
Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    CommonDialog1Open.Filter = "JPG文件|*.JPG|BMP文件|*.BMP|PNG文件|*.PNG|Icon文件|*.ICO"
    If CommonDialog1Open.ShowDialog() = Windows.Forms.DialogResult.OK Then
        If CommonDialog1Open.FileName <> "" Then
            Using xsimage0 As System.Drawing.Image = System.Drawing.Image.FromFile(CommonDialog1Open.FileName, False)
                xsimage.Image = imagegonew(xsimage0, xsimage.Width)
            End Using
        End If
    End If
    CommonDialog1Open.Dispose()
End Sub

''' <summary>
''' Imports teacher rows from Excel through OPENJSDADA_EXCEL. Each row with a non-blank 姓名 is
''' inserted into JSDATA with its eight basic columns, unless a row with the same trimmed name
''' already exists. OPENJSDADA_EXCEL returns Nothing only when the Excel read threw; cancel, an
''' empty sheet and a missing header all give an empty table, which hits the count check.
''' </summary>
Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    Dim OPENEXCELTAB As New DataTable("NEWMYEXCEL1")
    OPENEXCELTAB = OPENJSDADA_EXCEL()
    If OPENEXCELTAB Is Nothing Then
        Exit Sub
    End If
    If OPENEXCELTAB.Rows.Count = 0 Then
        MsgBox("无" & mynej & "教师基本信息")
        Exit Sub
    End If

    If MsgBox("1.是否导入 姓名,性别,出生,学历,电话,职称,专业,身份证号  教师基本信息." & vbCr & "2.注意：同名不能导入", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
        Exit Sub
    End If
    Try
        Dim i, j As Integer
        Dim PSJ_BOOLE As Boolean = True '不相同
        ProgressBar1.Value = 0
        For i = 0 To OPENEXCELTAB.Rows.Count - 1
            ' Progress is i out of the row count as a percentage; with 50 rows, i = 49 gives 98,
            ' and the bar is set to 100 after the loop.
            ProgressBar1.Value = CInt(i / OPENEXCELTAB.Rows.Count * 100)
            PSJ_BOOLE = True
            If Not IsDBNull(OPENEXCELTAB.Rows(i).Item("姓名")) Then
                If Trim(CStr(OPENEXCELTAB.Rows(i).Item("姓名"))) <> "" Then
                    my_sql = "SELECT * FROM JSDATA "
                    ' JSDATA is read again for every Excel row, so names inserted earlier in the
                    ' same import are also caught as duplicates. A DBNull 姓名 in JSDATA makes CStr
                    ' throw, which the Catch reports, ending the import.
                    Dim TYADOCHAZHAO As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
                    For j = 0 To TYADOCHAZHAO.Rows.Count - 1
                        If Trim(CStr(TYADOCHAZHAO.Rows(j).Item("姓名"))) = Trim(CStr(OPENEXCELTAB.Rows(i).Item("姓名"))) Then ''相同的层名
                            TYADOCHAZHAO.Dispose()
                            PSJ_BOOLE = False
                            Exit For
                        End If
                    Next
                    TYADOCHAZHAO.Dispose()
                    If PSJ_BOOLE = True Then '不相同
                        ' Every value is trimmed except 身份证号, and single quotes are doubled to
                        ' keep each value inside its SQL literal.
                        my_sql = "INSERT INTO JSDATA (姓名,性别,出生,学历,电话,职称,专业,身份证号)VALUES " & _
                                "('" & Replace(Trim(CStr(OPENEXCELTAB.Rows(i).Item("姓名"))), "'", "''") & "','" & _
                                Replace(Trim(CStr(OPENEXCELTAB.Rows(i).Item("性别"))), "'", "''") & "','" & _
                                Replace(Trim(CStr(OPENEXCELTAB.Rows(i).Item("出生"))), "'", "''") & "','" & _
                                Replace(Trim(CStr(OPENEXCELTAB.Rows(i).Item("学历"))), "'", "''") & "','" & _
                                Replace(Trim(CStr(OPENEXCELTAB.Rows(i).Item("电话"))), "'", "''") & "','" & _
                                Replace(Trim(CStr(OPENEXCELTAB.Rows(i).Item("职称"))), "'", "''") & "','" & _
                                Replace(Trim(CStr(OPENEXCELTAB.Rows(i).Item("专业"))), "'", "''") & "','" & _
                                Replace(CStr(OPENEXCELTAB.Rows(i).Item("身份证号")), "'", "''") & "')"
                        Call INSERTTABLE(my_sql, SQLDATACONNSTRING)
                    End If
                End If
            End If
        Next
        ProgressBar1.Value = 100
        MsgBox("成功导入教师基本信息")
    Catch ex As Exception
        MsgBox(ex.Message)
    End Try

    Call tree11()
End Sub


''' <summary>
''' Reads an Excel file chosen by the user through btnImportexcel and returns a table of string
''' columns. Columns whose name is F followed by their 1-based position (for example F3 at index 2)
''' are dropped. Cancel gives the empty EXCELTAB, an exception gives Nothing, and an empty sheet or
''' a missing required header gives the empty GOBACKTAB.
''' </summary>
Public Function OPENJSDADA_EXCEL() As DataTable
    Dim GOBACKTAB As New DataTable    '数据库导入数据表
    Dim EXCELTAB As New DataTable("NEWMYEXCEL1")  'EXCEL导出数据表
    Dim OPENDIALOG1 As New OpenFileDialog
    OPENDIALOG1.Filter = "Excel|*.xl*"
    If OPENDIALOG1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
        Return EXCELTAB
    End If
    Dim FILENAME As String = OPENDIALOG1.FileName
    Try
        EXCELTAB = btnImportexcel(FILENAME)   '数据表格
    Catch ex As Exception : MsgBox(ex.Message) : Return Nothing
    End Try

    If IsNothing(EXCELTAB) Then
        Return GOBACKTAB
    End If
    If EXCELTAB.Rows.Count = 0 Then
        Return GOBACKTAB
    End If
    Dim PUBLICJJ As Integer
    For PUBLICJJ = 0 To EXCELTAB.Columns.Count - 1
        If IsDBNull(EXCELTAB.Columns(PUBLICJJ).ColumnName) Or EXCELTAB.Columns(PUBLICJJ).ColumnName = "F" & Trim(Str(PUBLICJJ + 1)) Then
            Continue For
        End If
        GOBACKTAB.Columns.Add(Trim(EXCELTAB.Columns(PUBLICJJ).ColumnName), GetType(String))
    Next
    Dim MYCOLUMNNAME As String = ""
    ' A VB array bound is the upper index, so ARR1 has one slot more than there are columns. Only
    ' indices below Columns.Count are filled and read.
    Dim ARR1(EXCELTAB.Columns.Count) As String  '得到标题
    For PUBLICJJ = 0 To EXCELTAB.Columns.Count - 1
        ARR1(PUBLICJJ) = Trim(EXCELTAB.Columns(PUBLICJJ).ColumnName)
    Next
    Dim CANBOOLEAN As Boolean = False '检查标题
    Dim ARR2(7) As String '检查标题
    ARR2(0) = "姓名" : ARR2(1) = "性别" : ARR2(2) = "出生" : ARR2(3) = "学历" : ARR2(4) = "电话" : ARR2(5) = "职称" : ARR2(6) = "专业" : ARR2(7) = "身份证号"
    Dim i, j, k As Integer
    ' Each of the eight headers in ARR2 must equal some trimmed column name; the first one missing
    ' is named in a message and the empty table is returned.
    For j = 0 To ARR2.Length - 1
        CANBOOLEAN = False
        For k = 0 To EXCELTAB.Columns.Count - 1
            If Trim(ARR1(k)) = Trim(ARR2(j)) Then
                CANBOOLEAN = True
                Exit For
            Else
                CANBOOLEAN = False
                Continue For
            End If
        Next
        If CANBOOLEAN = False Then
            MsgBox("Excel中第一行没有 " & ARR2(j) & "  列,请增加此列")
            Return GOBACKTAB
        End If
    Next
    ' Rows with a blank or DBNull 姓名 are left out. The counter h advances only for kept columns,
    ' so it stays aligned with GOBACKTAB's columns; for example, with 姓名, F2 and 性别, 姓名 goes to 0,
    ' F2 is skipped and 性别 goes to 1.
    For i = 0 To EXCELTAB.Rows.Count - 1
        If Not IsDBNull(EXCELTAB.Rows(i).Item("姓名")) Then
            If Trim(CStr(EXCELTAB.Rows(i).Item("姓名"))) <> "" Then
                Dim DRNEW As DataRow = GOBACKTAB.NewRow
                Dim h As Integer = 0
                Dim n As Integer = 0
                For n = 0 To EXCELTAB.Columns.Count - 1
                    If IsDBNull(EXCELTAB.Columns(n).ColumnName) Or EXCELTAB.Columns(n).ColumnName = "F" & Trim(Str(n + 1)) Then
                        Continue For
                    End If
                    If Not IsDBNull(EXCELTAB.Rows(i).Item(n)) Then
                        DRNEW(h) = CStr(EXCELTAB.Rows(i).Item(n))
                    Else : DRNEW(h) = ""
                    End If
                    h = h + 1
                Next
                GOBACKTAB.Rows.Add(DRNEW)
            End If
        End If
    Next
    Return GOBACKTAB
End Function

''' <summary>
''' Exports the nine listed JSDATA columns for every teacher through btnExporttoexcel, after a Yes
''' answer. It stops with a message when the table is empty.
''' </summary>
Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    my_sql = "SELECT 姓名,身份证号,性别,出生,电话,职称,专业,学历,毕业院校 FROM JSDATA "
    Dim TYADOKECHTBL0 As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)

    If TYADOKECHTBL0.Rows.Count = 0 Then
        MsgBox("无教师信息")
        Exit Sub
    End If

    If MsgBox("是否导出教师<姓名,身份证号,性别,出生,电话,职称,专业,学历,毕业院校> 基本信息", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
        Exit Sub
    End If
    Call btnExporttoexcel(TYADOKECHTBL0, "教师基本信息")


End Sub


''' <summary>
''' Sets the shared MY_Boolean_NAME before showing TCPIMAGE non-modally.
''' </summary>
Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
    MY_Boolean_NAME = "MY_JSDATA_IMAGE"
    TCPIMAGE.Show()
End Sub

''' <summary>
''' With CheckBox1 checked, every JSDATA row is printed. Otherwise only PRINTDATATAB is printed,
''' which holds the record loaded by a tree selection or a cancel. It is cleared after the modal
''' report closes, so the next preview needs a new selection or the checkbox.
''' </summary>
Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
    '打印预览
    If CheckBox1.Checked = True Then
        my_sql = "SELECT * FROM JSDATA "
        PRINTDATATAB = READTABLE(my_sql, SQLDATACONNSTRING)
    End If
    If IsNothing(PRINTDATATAB) Then
        MsgBox("请选择教师")
        Exit Sub
    ElseIf PRINTDATATAB.Rows.Count = 0 Then
        MsgBox("请选择教师")
        Exit Sub
    Else
        MY_PRINT_ROPOTR_NAME = "教师基本信息报表"
        MY_REPORT.ShowDialog()
        PRINTDATATAB = Nothing
    End If
End Sub

''' <summary>
''' Exports a one-row import template. The ID=0 query supplies exactly the eight columns that
''' OPENJSDADA_EXCEL checks for, so a filled-in template passes its header check.
''' </summary>
Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
    my_sql = "SELECT 姓名,性别,出生,学历,电话,职称,专业,身份证号 FROM JSDATA  WHERE ID=0"
    Dim TYTAB As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
    Dim DR As DataRow = TYTAB.NewRow
    DR("姓名") = "张三" : DR("性别") = "男" : DR("出生") = "2023.01.14"
    DR("学历") = "博士研究生/硕士研究生/研究生/本科/专科/高中/初中"
    DR("电话") = "13500000000" : DR("职称") = "正高级教师/高级教师/一级教师/二级教师/三级教师/未定级"
    DR("专业") = "数学教育" : DR("身份证号") = "44010320230114832X"
    TYTAB.Rows.Add(DR)
    Call btnExporttoexcel(TYTAB, "导入教师信息模板")
End Sub
End Class

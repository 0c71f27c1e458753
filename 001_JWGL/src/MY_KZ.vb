' Maintains the rows of table KZNAME (ID and 科组 columns) through a TreeView that lists every row
' and a text box, Text2, that shows or edits one 科组 value. tree11 rebuilds the tree and reselects
' the node whose key is held in ID_STR_loca. Selecting a node loads that row and records its ID in
' ID_STR. MY_ADD and MY_EDIT unlock Text2 and set MY_addiw, so that MY_SAVE either inserts or
' updates. Save and delete set ID_STR_loca before calling tree11, which keeps a sensible node
' selected, and the enabled states of the buttons switch the form between browsing and editing.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class MY_KZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Node keys are "tree_id" plus the row id, so id 7 gives "tree_id7". AfterSelect and
    ''' MY_SAVE_Click write ID_STR_loca in the same format, which lets Nodes.Find locate the node to
    ''' reselect.
    ''' </summary>
    Private Sub tree11() 'treeview调用子程序
        Dim treex As System.Windows.Forms.TreeNode 'TreeView
        Dim keyx1 As String
        Dim lovx As Integer
        Dim adonej As DataTable
        TreeView1.SelectedNode = Nothing
        TreeView1.Nodes.Clear()
        my_sql = "SELECT * FROM KZNAME ORDER BY ID ASC"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        For lovx = 0 To adonej.Rows.Count - 1
            ' After the loop ID_STR_NAME holds the key of the last row, so when ID_STR_loca is
            ' empty the last node is the one selected.
            ID_STR_NAME = "tree_id" & Trim(Str(adonej.Rows(lovx).Item("id")))
            keyx1 = "tree_id" & Trim(Str(adonej.Rows(lovx).Item("id")))
            treex = TreeView1.Nodes.Add(keyx1, Trim(adonej.Rows(lovx).Item("科组")))
        Next
        adonej.Dispose()
        ' From here on, errors are skipped. For example, if Find matches nothing, foundx1.First
        ' throws, topm1 stays Nothing and the selection is cleared.
        On Error Resume Next
        If Trim(ID_STR_loca) <> "" Then ID_STR_NAME = ID_STR_loca
        If ID_STR_NAME <> "" Then
            Dim foundx1() As TreeNode
            Dim topm1 As TreeNode
            foundx1 = TreeView1.Nodes.Find(ID_STR_NAME, True)
            topm1 = foundx1.First
            On Error Resume Next
            topm1.Parent.Expand()
            topm1.Parent.Parent.Expand()
            ' Setting SelectedNode raises AfterSelect, which fills Text2 and sets the button
            ' states for the reselected row.
            TreeView1.SelectedNode = topm1
        Else
            Text2.Text = ""
            MY_ADD.Enabled = True
            MY_CLEA.Enabled = False
        End If
        ' Only ID_STR_NAME is reset here; ID_STR_loca keeps its value for the next rebuild.
        ID_STR_NAME = ""
    End Sub

    Private Sub MY_NEJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mynej = ""
        ID_STR_loca = ""
        tree11()
    End Sub

    Private Sub MY_ADD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_ADD.Click
        Text2.Enabled = True
        ' True makes MY_SAVE_Click insert a new row instead of updating the row in ID_STR.
        MY_addiw = True
        MY_SAVE.Enabled = True
        MY_EDIT.Enabled = False
        MY_ADD.Enabled = False
        MY_DELE.Enabled = False
        MY_CLEA.Enabled = True
        Text2.Text = ""
    End Sub

    Private Sub MY_CLEA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_CLEA.Click
        MY_EDIT.Enabled = False
        MY_CLEA.Enabled = False
        MY_ADD.Enabled = True
        Text2.Enabled = False
        MY_SAVE.Enabled = False
        ' MY_CLEA cancels editing by rereading the row whose ID was last loaded, which restores
        ' Text2 and the buttons.
        my_sql = "SELECT * FROM KZNAME WHERE ID=" & ID_STR
        On Error Resume Next
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            Text2.Text = Trim(adonej.Rows(0).Item("科组"))
            ID_STR = adonej.Rows(0).Item("ID")
            MY_EDIT.Enabled = True
            MY_DELE.Enabled = True
        Else
            Text2.Text = ""
            MY_EDIT.Enabled = False
            MY_ADD.Enabled = True
            MY_DELE.Enabled = False
        End If
        adonej.Dispose()
    End Sub

    Private Sub MY_DELE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_DELE.Click
        Dim varr As Object
        On Error Resume Next
        mynej = Trim(Text2.Text)
        If VB.MsgBox("是否删除" & mynej & "本记录", MsgBoxStyle.YesNo, "删除") = MsgBoxResult.Yes Then
            ' The delete matches on the 科组 text, not on ID, so every row with that text is
            ' removed.
            my_sql = "DELETE FROM KZNAME WHERE 科组='" & Replace(mynej, "'", "''") & "'"
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then
                ' Before the rebuild, ID_STR_loca moves to the key of the previous sibling so that
                ' tree11 selects a neighbour. If the deleted node was the first one, PrevNode is
                ' Nothing, the error is skipped and the old key stays, so Find matches nothing.
                varr = TreeView1.Nodes(ID_STR_loca).PrevNode.Name
                ID_STR_loca = Trim(varr)
                MsgBox("成功删除")
            Else
                MsgBox("不能删除")
            End If
        End If
        adonej.Dispose()
        Text2.Text = ""
        tree11()
    End Sub

    Private Sub MY_EDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_EDIT.Click
        Text2.Enabled = True
        ' False sends MY_SAVE_Click down the UPDATE path, keyed by ID_STR.
        MY_addiw = False
        MY_SAVE.Enabled = True
        MY_ADD.Enabled = False
        MY_EDIT.Enabled = False
        MY_DELE.Enabled = False
        MY_CLEA.Enabled = True
    End Sub

    Private Sub MY_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_SAVE.Click
        If Trim(Text2.Text) = "" Then
            MsgBox("没有输入科组")
            Exit Sub
        End If
        If checkstr(Trim(Text2.Text)) = True Then
            MsgBox("科组不能有$符号")
            Exit Sub
        End If
        ' Every row is compared by its trimmed text. An edit that leaves the value unchanged also
        ' matches its own row here and is stopped.
        my_sql = "SELECT * FROM KZNAME "
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        For mysortl As Integer = 0 To adonej.Rows.Count - 1
            If Trim(adonej.Rows(mysortl).Item("科组")) = Trim(Text2.Text) Then
                MsgBox(Trim(Text2.Text) & "已经存在了")
                adonej.Dispose()
                Exit Sub
            End If
        Next
        adonej.Dispose()
        Text2.Enabled = False
        If MY_addiw = True Then
            my_sql = "INSERT INTO KZNAME (科组)VALUES ('" & Replace(Trim(Text2.Text), "'", "''") & "')"
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then
                ' The new row is read back by its text to learn its id, so that the rebuilt tree
                ' selects the node just added.
                my_sql = "SELECT * FROM KZNAME WHERE 科组='" & Replace(Trim(Text2.Text), "'", "''") & "'"
                On Error Resume Next
                Dim varbiao As DataTable
                varbiao = READTABLE(my_sql, SQLDATACONNSTRING)
                If varbiao.Rows.Count <> 0 Then
                    ID_STR_loca = "tree_id" & Trim(Str(varbiao.Rows(0).Item("id")))
                End If
                varbiao.Dispose()
                MsgBox("新增数据成功存入远程题库", , "成功存库")
            Else
                MsgBox("新增数据不能存入远程题库", , "错误")
            End If
        Else
            ' ID_STR comes from the last AfterSelect or MY_CLEA read.
            my_sql = "UPDATE KZNAME SET 科组='" & Replace(Trim(Text2.Text), "'", "''") & "' WHERE ID=" & ID_STR
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then
                MsgBox("编辑数据成功更新远程题库", , "成功存库")
            Else
                MsgBox("编辑数据不能更新远程题库", , "错误")
            End If
        End If
        MY_SAVE.Enabled = False
        tree11()
    End Sub

    ''' <summary>
    ''' The row is found by the node's text rather than its key, and the first matching row is used.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim node As TreeNode = e.Node '返回结点数据
        Dim name As String = Trim(node.Text) '通过结点的文本得到名字
        my_sql = "SELECT * FROM KZNAME WHERE 科组='" & Replace(name, "'", "''") & "'"
        On Error Resume Next
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            Text2.Text = Trim(adonej.Rows(0).Item("科组"))
            ' Remembering the key here means that a later tree11 rebuild returns to this node.
            ID_STR_loca = "tree_id" & Trim(Str(adonej.Rows(0).Item("id")))
            ID_STR = adonej.Rows(0).Item("ID")
            MY_EDIT.Enabled = True
            MY_DELE.Enabled = True
        Else
            Text2.Text = ""
            MY_EDIT.Enabled = False
            MY_DELE.Enabled = False
        End If
        MY_ADD.Enabled = True
        adonej.Dispose()
    End Sub

    ''' <summary>
    ''' Walks the string with the 1-based Mid and returns True if any character is "$". For example
    ''' "a$b" gives True, while an empty string skips the loop and gives False.
    ''' </summary>
    Public Function checkstr(ByVal tystr As String) As Boolean
        Dim mid1 As String
        Dim ti As Integer
        checkstr = False
        For ti = 0 To tystr.Length - 1
            mid1 = ""
            mid1 = Mid(tystr, ti + 1, 1)
            If mid1 = "$" Then checkstr = True
        Next
    End Function
End Class

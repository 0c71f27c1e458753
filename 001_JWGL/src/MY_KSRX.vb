''' <summary>
''' Form that lists the rows of table KSRX as nodes of TreeView1 and lets the user add, edit, delete
''' or cancel changes to a row's 考试类型 value through Text2. tree11 rebuilds the node list from the
''' table and names each node "tree_id" plus the row id; it then reselects the node whose name is
''' held in ID_STR_loca. Selecting a node raises AfterSelect, which loads that row into Text2 and
''' stores its node name in ID_STR_loca and its ID in ID_STR; cancel and update both rely on ID_STR.
''' Add and Edit set MY_addiw, which Save uses to choose between INSERT and UPDATE. The buttons'
''' Enabled states switch between browsing and editing, and every save or delete calls tree11 again.
''' </summary>
Friend Class MY_KSRX
    Inherits System.Windows.Forms.Form
    Private Sub tree11()
        Dim myncc As TreeNode
        Dim xxjiek As Integer
        Dim Idstrvce As String
        Dim adocc As DataTable
        ' Clearing the selection first means the later SelectedNode assignment raises AfterSelect
        ' for the rebuilt node.
        TreeView1.SelectedNode = Nothing
        TreeView1.Nodes.Clear()
        my_sql = "SELECT * FROM KSRX ORDER BY ID ASC "

        adocc = READTABLE(my_sql, SQLDATACONNSTRING)
        For xxjiek = 0 To adocc.Rows.Count - 1 Step 1

            ' After the loop this holds the last row's node name, so with no remembered node the
            ' last row is selected. For example, ids 3, 5 and 9 leave "tree_id9".
            ID_STR_NAME = "tree_id" & Trim(Str(adocc.Rows(xxjiek).Item("id")))
            Idstrvce = "tree_id" & Trim(Str(adocc.Rows(xxjiek).Item("id")))
            myncc = TreeView1.Nodes.Add(Idstrvce, Trim(adocc.Rows(xxjiek).Item("考试类型")))
        Next xxjiek
        adocc.Dispose()
        ' From here, errors are skipped. If Find returns nothing, First() fails, and a top-level
        ' node has no Parent, so the Expand calls fail but the selection still runs.
        On Error Resume Next
        If Trim(ID_STR_loca) <> "" Then
            ID_STR_NAME = ID_STR_loca
        End If
        ' This is empty only when the table has no rows and no node was remembered.
        If ID_STR_NAME <> "" Then
            Dim foundNodes() As TreeNode
            foundNodes = TreeView1.Nodes.Find(ID_STR_NAME, True)
            Dim node As TreeNode
            node = foundNodes.First()

            On Error Resume Next
            node.Parent.Expand()
            node.Parent.Parent.Expand()
            TreeView1.SelectedNode = node
        Else
            Text2.Text = ""
            MY_ADD.Enabled = True
            MY_CLEA.Enabled = False
        End If
        ' The name is reset so the next rebuild does not reuse it.
        ID_STR_NAME = ""
    End Sub

    Private Sub MY_NEJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mynej = ""

        ' An empty value makes the first tree11 call select the last row.
        ID_STR_loca = ""

        tree11()

    End Sub

    Private Sub MY_ADD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_ADD.Click
        Text2.Enabled = True
        ' True tells Save to insert a new row rather than update the row in ID_STR.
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

        ' Restores the field from the last selected row, using ID_STR as set by AfterSelect.
        my_sql = "SELECT * FROM KSRX WHERE ID=" & ID_STR
        On Error Resume Next
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' If no row matches ID_STR, for example when nothing was selected before, there is nothing
        ' to restore, so only Add is left enabled.
        If adonej.Rows.Count <> 0 Then
            Text2.Text = Trim(adonej.Rows(0).Item("考试类型"))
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
        On Error Resume Next
        mynej = Trim(Text2.Text)
        If MsgBox("是否删除" & mynej & "本记录", MsgBoxStyle.YesNo, "删除") = MsgBoxResult.Yes Then
            ' This deletes by text rather than by ID. Save rejects duplicate texts, so normally
            ' one row matches. Quotes are doubled to keep the value inside the SQL literal.
            my_sql = "DELETE FROM KSRX WHERE 考试类型='" & Replace(mynej, "'", "''") & "'"
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then
                Dim xxvce As Object
                ' The remembered node moves to the one above the deleted node, so the rebuild
                ' selects a neighbour. For the first node PrevNode is Nothing, the line is
                ' skipped, and ID_STR_loca keeps the deleted node's name.
                xxvce = TreeView1.Nodes.Item(ID_STR_loca).PrevNode.Name
                ID_STR_loca = Trim(xxvce)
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
        ' False makes Save issue an UPDATE keyed on ID_STR from the last selection.
        MY_addiw = False

        MY_SAVE.Enabled = True
        MY_ADD.Enabled = False
        MY_EDIT.Enabled = False
        MY_DELE.Enabled = False
        MY_CLEA.Enabled = True
    End Sub

    Private Sub MY_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_SAVE.Click
        If Trim(Text2.Text) = "" Then
            MsgBox("没有输入考试类型")
            Exit Sub
        End If

        If checkstr(Trim(Text2.Text)) Then
            MsgBox("考试类型不能有$符号")
            Exit Sub
        End If
        Dim ppxx As Integer
        my_sql = "SELECT * FROM KSRX "

        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        For ppxx = 0 To adonej.Rows.Count - 1
            ' The check compares trimmed text against every row, so any row already holding the
            ' typed value stops the save.
            If Trim(adonej.Rows(ppxx).Item("考试类型")) = Trim(Text2.Text) Then
                MsgBox(Trim(Text2.Text) & "已经存在了")
                adonej.Dispose()
                Exit Sub

            End If
        Next
        adonej.Dispose()
        Text2.Enabled = False

        If MY_addiw = True Then

            my_sql = "INSERT INTO KSRX (考试类型)" & "VALUES ('" & Replace(Trim(Text2.Text), "'", "''") & "')"

            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                ' The new row is read back to get its generated id, so that tree11 selects the new
                ' node.
                my_sql = "SELECT * FROM KSRX WHERE 考试类型='" & Replace(Trim(Text2.Text), "'", "''") & "'"
                Dim adolcs2 As DataTable
                On Error Resume Next
                adolcs2 = READTABLE(my_sql, SQLDATACONNSTRING)
                If adolcs2.Rows.Count <> 0 Then
                    ID_STR_loca = "tree_id" & Trim(Str(adolcs2.Rows(0).Item("id")))
                End If
                adolcs2.Dispose()
                MsgBox("新增数据成功存入远程题库", , "成功存库")
            Else
                MsgBox("新增数据不能存入远程题库", , "错误")
            End If
        Else

            ' ID_STR comes from the last AfterSelect or cancel; the value itself is quote-doubled.
            my_sql = "UPDATE KSRX SET 考试类型='" & Replace(Trim(Text2.Text), "'", "''") & "' WHERE ID=" & ID_STR
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                MsgBox("编辑数据成功更新远程题库", , "成功存库")
            Else
                MsgBox("编辑数据不能更新远程题库", , "错误")
            End If

        End If
        MY_SAVE.Enabled = False
        tree11()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim node As TreeNode
        Dim cctp1 As String
        node = e.Node
        cctp1 = Trim(node.Text)
        my_sql = "SELECT * FROM KSRX WHERE 考试类型='" & Replace(cctp1, "'", "''") & "'"
        On Error Resume Next
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            Text2.Text = Trim(adonej.Rows(0).Item("考试类型"))
            ' This node name lets tree11 reselect this row after the next rebuild.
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
    Function checkstr(ByVal tystr As String) As Boolean
        Dim ss As Integer
        Dim wordst As String
        Dim zj As Boolean
        zj = False
        ' Mid$ is 1-based, hence ss + 1. For "a$b", ss = 1 reads "$" and the result becomes True;
        ' an empty string skips the loop and returns False.
        For ss = 0 To tystr.Length - 1
            wordst = ""
            wordst = Mid$(tystr, ss + 1, 1)
            If wordst = "$" Then
                zj = True
            End If
        Next
        checkstr = zj
    End Function

End Class

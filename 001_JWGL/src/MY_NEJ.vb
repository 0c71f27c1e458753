' Lists the rows of table NEJ and lets the user add, edit and delete them, where each row is a
' single 年级 text value keyed by ID. tree11 reloads every row into TreeView1 as top-level nodes
' keyed "tree_id" plus the id, then selects the node named by ID_STR_loca. Selecting a node loads
' its row, which sets ID_STR and ID_STR_loca and enables the edit and delete buttons. MY_SAVE
' inserts or updates depending on the MY_addiw flag set by the add and edit buttons, then calls
' tree11 to refresh. The handlers pass state through shared variables: my_sql, adonej, ID_STR,
' ID_STR_loca and ID_STR_NAME.
Option Strict Off
Option Explicit On
Partial Friend Class MY_NEJ
	Inherits System.Windows.Forms.Form
	Private Sub tree11()
		
		TreeView1.SelectedNode = Nothing
		TreeView1.Nodes.Clear()
		
		my_sql = "SELECT * FROM NEJ ORDER BY ID ASC"

        Dim rs As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
		Dim ZIJIE As System.Windows.Forms.TreeNode
		Dim I As Integer
        For I = 0 To rs.Rows.Count - 1
            ' After the loop ID_STR_NAME holds the last row's key, so with no stored selection the
            ' highest ID is selected; for ids 1, 2 and 5 it ends as "tree_id5".
            ID_STR_NAME = "tree_id" & Trim(Str(rs.Rows(I).Item("id")))
            Dim mynejstrkey As String = "tree_id" & Trim(Str(rs.Rows(I).Item("id")))
            ZIJIE = TreeView1.Nodes.Add(mynejstrkey, Trim(rs.Rows(I).Item("年级")))

        Next
        rs.Dispose()
        On Error Resume Next
        ' A key stored by a selection, save or delete takes precedence over that default.
        If Trim(ID_STR_loca) <> "" Then ID_STR_NAME = ID_STR_loca
        If ID_STR_NAME <> "" Then
            ' Find searches all levels by node name; First throws when nothing matches, and On
            ' Error Resume Next carries on past the failing lines.
            Dim foundNodes() As TreeNode = TreeView1.Nodes.Find(ID_STR_NAME, True)
            Dim foundNode As TreeNode = foundNodes.First
            On Error Resume Next
            foundNode.Parent.Expand()
            foundNode.Parent.Parent.Expand()
            ' Setting SelectedNode raises AfterSelect, which fills Text2 and sets the button
            ' states.
            TreeView1.SelectedNode = foundNode
        Else
            Text2.Text = ""
            MY_ADD.Enabled = True
            MY_CLEA.Enabled = False
        End If
        ' Cleared so the next call starts without a leftover key.
        ID_STR_NAME = ""

    End Sub

    Private Sub MY_NEJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mynej = ""
        ' With no stored key, the first load selects the last row.
        ID_STR_loca = ""
        tree11()
    End Sub
    Private Sub MY_ADD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_ADD.Click
        Text2.Enabled = True
        ' True makes MY_SAVE run an INSERT; MY_EDIT sets it False for an UPDATE.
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

        ' Reloads the row for the current ID_STR, restoring the saved text in place of any unsaved
        ' typing.
        my_sql = "SELECT * FROM NEJ WHERE ID=" & ID_STR

        On Error Resume Next
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)


        If adonej.Rows.Count <> 0 Then
            Text2.Text = Trim(adonej.Rows(0).Item("年级"))
            ID_STR = CInt(adonej.Rows(0).Item("ID"))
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
            ' Deletes by the 年级 text rather than by ID, so every row with that text is removed;
            ' single quotes are doubled for the SQL literal.
            my_sql = "DELETE FROM NEJ WHERE 年级='" & Replace(mynej, "'", "''") & "'"
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then
                Dim mystr As Object
                ' Stores the previous node's key so the refreshed tree selects the row above the
                ' deleted one.
                mystr = TreeView1.Nodes(ID_STR_loca).PrevNode.Name
                ID_STR_loca = Trim(CStr(mystr))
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
        MY_addiw = False
        MY_SAVE.Enabled = True
        MY_ADD.Enabled = False
        MY_EDIT.Enabled = False
        MY_DELE.Enabled = False
        MY_CLEA.Enabled = True

    End Sub

    Private Sub MY_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_SAVE.Click
        If Trim(Text2.Text) = "" Then
            MsgBox("没有输入年级")
            Exit Sub
        End If

        ' checkstr returns True when the text contains a "$".
        If checkstr(Trim(Text2.Text)) = True Then
            MsgBox("年级不能有$符号")
            Exit Sub
        End If

        my_sql = "SELECT * FROM NEJ "

        adonej = READTABLE(my_sql, SQLDATACONNSTRING)

        Dim I As Integer
        ' Compares the trimmed text with every row, in edit mode as well, so saving an unchanged
        ' value also reports that it already exists.
        For I = 0 To adonej.Rows.Count - 1

            If Trim(adonej.Rows(I).Item("年级")) = Trim(Text2.Text) Then
                MsgBox(Trim(Text2.Text) & "已经存在了")
                adonej.Dispose()
                Exit Sub

            End If
        Next
        adonej.Dispose()
        Text2.Enabled = False

        If MY_addiw = True Then

            my_sql = "INSERT INTO NEJ (年级)VALUES ('" & Replace(Trim(Text2.Text), "'", "''") & "')"

            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then
                ' Reads the new row back by its text to get its ID, so tree11 can select the newly
                ' added node.
                my_sql = "SELECT * FROM NEJ WHERE 年级='" & Replace(Trim(Text2.Text), "'", "''") & "'"
                On Error Resume Next
                Dim rs As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
                If rs.Rows.Count <> 0 Then
                    ID_STR_loca = "tree_id" & Trim(Str(rs.Rows(0).Item("id")))
                End If

                rs.Dispose()

                MsgBox("新增数据成功存入远程题库", MsgBoxStyle.OkOnly, "成功存库")
            Else
                MsgBox("新增数据不能存入远程题库", MsgBoxStyle.OkOnly, "错误")
            End If

        Else

            ' Updates the row whose ID was stored by the last selection or reload.
            my_sql = "UPDATE NEJ SET 年级='" & Replace(Trim(Text2.Text), "'", "''") & "' WHERE ID=" & ID_STR
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then

                MsgBox("编辑数据成功更新远程题库", MsgBoxStyle.OkOnly, "成功存库")
            Else
                MsgBox("编辑数据不能更新远程题库", MsgBoxStyle.OkOnly, "错误")
            End If
        End If

        MY_SAVE.Enabled = False
        tree11()
    End Sub
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim selectedNode As TreeNode
        selectedNode = e.Node
        ' Looks up the row by the node's text, not by its key, and uses the first match.
        Dim mynejstrkey = Trim(selectedNode.Text)
        my_sql = "SELECT * FROM NEJ WHERE 年级='" & Replace(mynejstrkey, "'", "''") & "'"
        On Error Resume Next
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            Text2.Text = Trim(adonej.Rows(0).Item("年级"))
            ID_STR_loca = "tree_id" & Trim(Str(adonej.Rows(0).Item("id")))
            ID_STR = CInt(adonej.Rows(0).Item("ID"))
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
        checkstr = False
        Dim I As Integer
        ' Mid is 1-based, hence I + 1; for "a$b" the check matches at I = 1.
        For I = 0 To tystr.Length - 1
            Dim tystr1 As String = ""
            tystr1 = Mid(tystr, I + 1, 1)
            If tystr1 = "$" Then checkstr = True
        Next I
    End Function

    Private Sub Text2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text2.TextChanged
        ' Keeps at most the first two characters after trimming, so "abc" becomes "ab"; when the
        ' nested TextChanged runs, the text is already short, so the value comes out the same and
        ' the loop settles.
        Dim tystr As String = Mid(Trim(Text2.Text), 1, 2)
        Text2.Text = tystr
    End Sub

End Class

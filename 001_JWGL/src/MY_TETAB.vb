' Maintains the list of 特种课 names in table TEZHKMTAB, shown as one top-level tree node per row
' keyed "tree_id" plus the row id. Selecting a node loads its row into Text2 and records ID_STR
' and ID_STR_loca. Add or Edit sets MY_addiw and unlocks Text2. Save validates the text, then
' inserts or updates and rebuilds the tree. Each rebuild reselects the node named by ID_STR_loca.
' Shared variables (my_sql, adonej, ID_STR, ID_STR_loca, ID_STR_NAME) carry state between
' handlers, so the order selection, then edit, then save matters.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Friend Class MY_TETAB
    Inherits System.Windows.Forms.Form





    ''' <summary>
    ''' Rebuilds the tree from the table, then picks one node to select. For rows with ids 3, 5, 9,
    ''' the loop leaves ID_STR_NAME as "tree_id9", so the last node is chosen unless ID_STR_loca
    ''' names another.
    ''' </summary>
    Private Sub tree11()

        TreeView1.SelectedNode = Nothing
        TreeView1.Nodes.Clear()

        Dim gk_name As String

        my_sql = "SELECT * FROM TEZHKMTAB ORDER BY ID ASC"

        Dim adot As System.Data.DataTable

        Dim nodA As TreeNode

        adot = READTABLE(my_sql, SQLDATACONNSTRING)

        Dim I As Integer

        For I = 0 To adot.Rows.Count - 1

            ID_STR_NAME = "tree_id" & Trim(Str(adot.Rows(I).Item("id")))
            gk_name = "tree_id" & Trim(Str(adot.Rows(I).Item("id")))
            nodA = TreeView1.Nodes.Add(gk_name, Trim(adot.Rows(I).Item("特种课")))

        Next

        adot.Dispose()

        On Error Resume Next
        ' A key left by select, save or delete overrides the default of the last node.
        If Trim(ID_STR_loca) <> "" Then
            ID_STR_NAME = ID_STR_loca
        End If
        ' ID_STR_NAME is empty only when the table has no rows, which puts the form into add mode.
        If ID_STR_NAME <> "" Then

            Dim findnode0() As TreeNode = TreeView1.Nodes.Find(ID_STR_NAME, True)

            Dim findnode As TreeNode = findnode0.First

            ' All nodes are top-level, so Parent is Nothing and the Expand calls fail; Resume Next
            ' skips those errors.
            On Error Resume Next
            findnode.Parent.Expand()

            findnode.Parent.Parent.Expand()

            ' The tree was reset to no selection, so this assignment raises AfterSelect, which
            ' loads the row into Text2 and enables Edit and Delete.
            TreeView1.SelectedNode = findnode
        Else

            Text2.Text = "" '标题为空

            MY_ADD.Enabled = True

            MY_CLEA.Enabled = False

        End If
        ' Cleared so the next rebuild starts from its own default.
        ID_STR_NAME = ""
    End Sub

    Private Sub MY_NEJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' An empty ID_STR_loca makes the first tree11 call select the last node.
        mynej = ""
        ID_STR_loca = ""
        Call tree11()

    End Sub
    Private Sub MY_ADD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_ADD.Click
        Text2.Enabled = True

        ' Tells MY_SAVE_Click to INSERT rather than UPDATE.
        MY_addiw = True '增加记录

        MY_SAVE.Enabled = True

        MY_EDIT.Enabled = False

        MY_ADD.Enabled = False

        MY_DELE.Enabled = False

        MY_CLEA.Enabled = True

        Text2.Text = "" 'blank

    End Sub
    ''' <summary>
    ''' Cancels an add or edit by reloading the row whose ID was last stored in ID_STR.
    ''' </summary>
    Private Sub MY_CLEA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_CLEA.Click
        MY_EDIT.Enabled = False

        MY_CLEA.Enabled = False

        MY_ADD.Enabled = True

        Text2.Enabled = False

        MY_SAVE.Enabled = False


        ' Restores the field from the last selected row, using ID_STR as set by AfterSelect.
        my_sql = "SELECT * FROM TEZHKMTAB WHERE ID=" & ID_STR

        On Error Resume Next

        adonej = READTABLE(my_sql, SQLDATACONNSTRING)

        If adonej.Rows.Count <> 0 Then

            Text2.Text = Trim(adonej.Rows(0).Item("特种课"))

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
    ''' <summary>
    ''' The delete matches by name, so every row with this exact text is removed.
    ''' </summary>
    Private Sub MY_DELE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_DELE.Click
        On Error Resume Next

        mynej = Trim(Text2.Text)
        If MsgBox("是否删除" & mynej & "本记录", vbYesNo, "删除") = vbYes Then
            my_sql = "DELETE FROM TEZHKMTAB WHERE 特种课='" & Replace(mynej, "'", "''") & "'"
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then
                ' Stores the key of the node above the deleted one so the rebuild selects it. If
                ' there is no previous node, the error is skipped, u stays Nothing, and Trim gives
                ' "", so the last node is selected.
                Dim u = TreeView1.Nodes.Item(ID_STR_loca).PrevNode.Name

                ID_STR_loca = Trim(u)

                MsgBox("成功删除", MsgBoxStyle.OkOnly)
            Else
                MsgBox("不能删除", MsgBoxStyle.OkOnly)
            End If

        End If
        adonej.Dispose()
        Text2.Text = ""
        Call tree11()
    End Sub
    ''' <summary>
    ''' Keeps ID_STR from the last selection, which the UPDATE later uses as its WHERE key.
    ''' </summary>
    Private Sub MY_EDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_EDIT.Click
        Text2.Enabled = True

        MY_addiw = False '编辑记录

        MY_SAVE.Enabled = True

        MY_ADD.Enabled = False

        MY_EDIT.Enabled = False
        MY_DELE.Enabled = False
        MY_CLEA.Enabled = True
    End Sub
    Private Sub MY_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_SAVE.Click

        If Trim(Text2.Text) = "" Then

            MsgBox("没有输入特种课", MsgBoxStyle.OkOnly)

            Exit Sub

        End If

        If checkstr(Trim(Text2.Text)) = True Then

            MsgBox("特种课不能有$符号", MsgBoxStyle.OkOnly)

            Exit Sub

        End If


        ' The duplicate check compares trimmed names against every row in the table.
        my_sql = "SELECT * FROM TEZHKMTAB "
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)

        Dim i As Integer

        For i = 0 To adonej.Rows.Count - 1
            If Trim(adonej.Rows(i).Item("特种课")) = Trim(Text2.Text) Then
                MsgBox(Trim(Text2.Text) & "已经存在了", MsgBoxStyle.OkOnly)
                adonej.Dispose()
                Exit Sub
            End If
        Next i

        adonej.Dispose()

        Text2.Enabled = False

        If MY_addiw Then
            '录入新数据的时候

            my_sql = "INSERT INTO TEZHKMTAB (特种课)" & "VALUES ('" & Replace(Trim(Text2.Text), "'", "''") & "')"

            If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then

                ' Reads the new row back by name to learn its generated id, so the rebuild selects
                ' it.
                my_sql = "SELECT * FROM TEZHKMTAB WHERE 特种课='" & Replace(Trim(Text2.Text), "'", "''") & "'"

                On Error Resume Next

                Dim adonej111 As System.Data.DataTable

                adonej111 = READTABLE(my_sql, SQLDATACONNSTRING)

                If adonej111.Rows.Count <> 0 Then

                    ID_STR_loca = "tree_id" & Trim(Str(adonej111.Rows(0).Item("id")))

                End If

                adonej111.Dispose()

                MsgBox("新增数据成功存入远程题库", vbOKOnly, "成功存库")

            Else

                MsgBox("新增数据不能存入远程题库", vbOKOnly, "错误")

            End If

        Else
            '编辑原有数据的时候
            my_sql = "UPDATE TEZHKMTAB SET 特种课='" & Replace(Trim(Text2.Text), "'", "''") & "' WHERE ID=" & ID_STR

            If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then

                MsgBox("编辑数据成功更新远程题库", vbOKOnly, "成功存库")

            Else

                MsgBox("编辑数据不能更新远程题库", vbOKOnly, "错误")

            End If

        End If

        MY_SAVE.Enabled = False

        Call tree11()

    End Sub

    ''' <summary>
    ''' Looks the row up by the node's display text, not its key, and takes the first match.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

        Dim i As TreeNode

        i = e.Node

        Dim m_s As String = Trim(i.Text)

        my_sql = "SELECT * FROM TEZHKMTAB WHERE 特种课='" & Replace(m_s, "'", "''") & "'"

        On Error Resume Next

        adonej = READTABLE(my_sql, SQLDATACONNSTRING)

        If adonej.Rows.Count <> 0 Then

            Text2.Text = Trim(adonej.Rows(0).Item("特种课"))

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
    ''' Returns True if the text contains any "$". Mid is 1-based, hence v + 1; for "a$b", v = 1
    ''' reads "$".
    ''' </summary>
    Public Function checkstr(ByVal tystr As String) As Boolean
        Dim v As Integer
        Dim g As String

        checkstr = False

        For v = 0 To tystr.Length - 1

            g = ""
            g = Mid(tystr, v + 1, 1)
            If g = "$" Then
                checkstr = True ' 不许输入$字符
            End If

        Next

    End Function
End Class

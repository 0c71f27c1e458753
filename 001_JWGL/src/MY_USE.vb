Option Strict Off
Option Explicit On
Partial Class MY_USE
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Key of the tree node just above the deleted record; MY_DELE_Click copies it into ID_STR_loca
    ''' so tree11 selects that neighbour after the delete.
    ''' </summary>
    Private id_str_loca_prev As String

    ''' <summary>
    ''' Rebuilds TreeView1 with one root node per USEM row, keyed "tree_id" plus the row id. Str(12)
    ''' gives " 12", so Trim makes the key "tree_id12". It then selects the node named by
    ''' ID_STR_loca, or else the key of the last row added in the loop, and runs the select handler
    ''' so the boxes and buttons match that node.
    ''' </summary>
    Private Sub tree11()
        Dim MY_addiw As Boolean = True
        TreeView1.Nodes.Clear()

        my_sql = "SELECT * FROM USEM "
        Dim tree_nej, tree_id_str As String
        Dim i As Integer
        Dim treenode As TreeNode
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)

        For i = 0 To adonej.Rows.Count - 1
            tree_id_str = "tree_id" & Trim(Str(adonej.Rows(i)("id")))
            ID_STR_NAME = tree_id_str
            treenode = TreeView1.Nodes.Add(tree_id_str, Trim(adonej.Rows(i)("NAME")))

        Next i
        adonej.Dispose()
        ' From here, errors are passed over. All nodes are roots, so their Parent is Nothing and
        ' both Expand calls fail and are skipped. An empty Find result also leaves newnod as
        ' Nothing, and the steps after it are skipped too.
        On Error Resume Next

        If Trim(ID_STR_loca) <> "" Then
            ID_STR_NAME = ID_STR_loca
        End If
        If ID_STR_NAME <> "" Then
            Dim newnodearry() As TreeNode
            ' Find matches on node Name, which is the "tree_id…" key, not the shown text; with
            ' True it searches child nodes as well.
            newnodearry = TreeView1.Nodes.Find(ID_STR_NAME, True)
            Dim newnod As TreeNode
            newnod = newnodearry.First
            On Error Resume Next
            newnod.Parent.Expand()
            newnod.Parent.Parent.Expand()
            TreeView1.SelectedNode = newnod
            Dim evp As System.Windows.Forms.TreeViewEventArgs
            evp = New System.Windows.Forms.TreeViewEventArgs(TreeView1.SelectedNode)
            ' Calls the handler directly with arguments built around the selected node, so the
            ' detail fields and button states load for it.
            TreeView1_AfterSelect(TreeView1, evp)
        Else
            Text2.Text = ""
            Text1.Text = ""
            MY_ADD.Enabled = True
            MY_CLEA.Enabled = False
        End If
        ' Cleared so the next rebuild only uses a key that is set again.
        ID_STR_NAME = ""
    End Sub

	Private Sub MY_USE_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' With no saved key, the first tree11 call selects the last row read.
		ID_STR_loca = ""
        mynej = "" : MY_addiw = False
		tree11()
		
	End Sub
	
	''' <summary>
	''' Enters add mode. MY_addiw = True makes MY_SAVE_Click insert a new row instead of updating
	''' ID_STR.
	''' </summary>
	Private Sub MY_ADD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_ADD.Click
        Text2.Enabled = True : Text1.Enabled = True

        MY_addiw = True
		MY_SAVE.Enabled = True : MY_ETID.Enabled = False
		MY_ADD.Enabled = False : MY_DELE.Enabled = False
		MY_CLEA.Enabled = True
		Text2.Text = "" : Text1.Text = ""
		
	End Sub
	
	''' <summary>
	''' Cancels add or edit. It reloads the record whose name matches mynej, the text of the last
	''' selected node, then rebuilds the tree.
	''' </summary>
	Private Sub MY_CLEA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_CLEA.Click
        MY_ETID.Enabled = False
        MY_ADD.Enabled = True : MY_CLEA.Enabled = False
        Text2.Enabled = False : Text1.Enabled = False
        MY_SAVE.Enabled = False
        ' Single quotes are doubled for the SQL literal, e.g. O'Neil becomes 'O''Neil'.
        my_sql = "SELECT * FROM USEM WHERE NAME='" & Replace(mynej, "'", "''") & "'"
        On Error Resume Next
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            Text2.Text = Trim(adonej.Rows(0)("NAME"))
            Text1.Text = Trim(adonej.Rows(0)("PASSE"))
            ID_STR = adonej.Rows(0)("ID")
            MY_ETID.Enabled = True : MY_DELE.Enabled = True
        Else
            Text2.Text = ""
            Text1.Text = ""
            MY_ETID.Enabled = False
            MY_ADD.Enabled = True : MY_DELE.Enabled = False
        End If
        adonej.Dispose()
        tree11()
    End Sub
	
	''' <summary>
	''' Runs only after Yes is chosen. On a successful delete, ID_STR_loca moves to the previous
	''' node's key. For the first node it ends up "", so tree11 falls back to the last row.
	''' </summary>
	Private Sub MY_DELE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_DELE.Click
        On Error Resume Next
        If MsgBox("是否删除" & mynej & "本记录", MsgBoxStyle.YesNo, "删除") = MsgBoxResult.Yes Then
            My_sql = "DELETE FROM USEM WHERE ID=" & ID_STR
            If INSERTTABLE(My_sql, SQLDATACONNSTRING) Then
                ' Stays empty for the first node, whose missing PrevNode makes the next line fail.
                id_str_loca_prev = ""
                id_str_loca_prev = (TreeView1.Nodes.Item(ID_STR_loca)).PrevNode.Name
                ID_STR_loca = Trim(id_str_loca_prev)
                MsgBox("成功删除")
            Else
                MsgBox("不能删除")
            End If
            ' Cleared after any confirmed attempt, whether the delete worked or not.
            Text2.Text = ""
        End If
        tree11()
    End Sub
	
	''' <summary>
	''' Enters edit mode. MY_addiw = False sends MY_SAVE_Click down the UPDATE path keyed by ID_STR.
	''' </summary>
	Private Sub MY_ETID_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_ETID.Click
		Text2.Enabled = True : Text1.Enabled = True
        MY_addiw = False
		MY_SAVE.Enabled = True : MY_ADD.Enabled = False
		MY_ETID.Enabled = False : MY_DELE.Enabled = False
		MY_CLEA.Enabled = True
		
	End Sub
	
	''' <summary>
	''' USECHECK is stored as 1 when RadioButton1 is checked, otherwise 0. Names containing $ are
	''' refused before any database work.
	''' </summary>
	Private Sub MY_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_SAVE.Click
        Dim i As Integer
        i = 1
        If RadioButton1.Checked = True Then
            i = 1
        Else
            i = 0
        End If
        '判断新增的户名有没有$字符
        If checkstr(Trim(Text2.Text)) Then
            MsgBox("户名不能有$符号")
            Exit Sub
        End If

        If MY_addiw = True Then
            my_sql = "SELECT * FROM USEM WHERE NAME='" & Replace(Trim(Text2.Text), "'", "''") & "'"
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            If adonej.Rows.Count <> 0 Then
                ' Only an exact match of the trimmed names blocks the insert.
                If Trim(adonej.Rows(0)("NAME")) = Trim(Text2.Text) Then
                    MsgBox(Trim(Text2.Text) & "已经存在了")
                    adonej.Dispose()
                    Exit Sub
                End If
            End If

            adonej.Dispose()
            my_sql = "INSERT INTO USEM (PASSE,NAME,USECHECK)VALUES ('" & Replace(Trim(Text1.Text), "'", "''") & "','" & Replace(Trim(Text2.Text), "'", "''") & "'," & i & ")"
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then
                ' Reads the new row back by password and name to learn its id. It sets ID_STR_loca
                ' so the rebuilt tree selects the new record.
                my_sql = "SELECT * FROM USEM WHERE PASSE='" & Replace(Trim(Text1.Text), "'", "''") & "'AND NAME='" & Replace(Trim(Text2.Text), "'", "''") & "'"
                Dim tablea As DataTable
                tablea = READTABLE(my_sql, SQLDATACONNSTRING)
                If tablea.Rows.Count <> 0 Then
                    ID_STR_loca = "tree_id" & Trim(Str(tablea.Rows(0)("id")))
                End If
                tablea.Dispose()
                MsgBox("新增数据成功存入远程题库", , "成功存库")
            Else
                MsgBox("新增数据不能存入远程题库", , "错误")
            End If
        Else
            My_sql = "UPDATE USEM SET NAME='" & Replace(Trim(Text2.Text), "'", "''") & "', PASSE='" & Replace(Trim(Text1.Text), "'", "''") & "', USECHECK=" & i & " WHERE ID=" & ID_STR
            If INSERTTABLE(My_sql, SQLDATACONNSTRING) Then
                MsgBox("编辑数据成功更新远程题库", , "成功存库")
            Else
                MsgBox("编辑数据不能更新远程题库", , "错误")
            End If
        End If
        Text2.Enabled = False : Text1.Enabled = False
        MY_SAVE.Enabled = False
        tree11()
    End Sub
	
	''' <summary>
	''' Mid(Node.Name, 8) drops the 7-character "tree_id" prefix, so "tree_id12" queries ID=12. A
	''' null USECHECK leaves both radio buttons as they were.
	''' </summary>
	Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim Node As TreeNode
        Node = e.Node
        mynej = Node.Text
        my_sql = "SELECT * FROM USEM WHERE ID=" & Mid(Node.Name, 8)
        Dim dtable As DataTable
        dtable = READTABLE(my_sql, SQLDATACONNSTRING)
        If dtable.Rows.Count <> 0 Then
            ID_STR_loca = "tree_id" & Trim(Str(dtable.Rows(0)("id")))

            Text2.Text = Trim(dtable.Rows(0)("NAME"))
            Text1.Text = Trim(dtable.Rows(0)("PASSE"))
            ID_STR = dtable.Rows(0)("ID")
            If IsDBNull(dtable.Rows(0)("USECHECK")) = False Then
                If dtable.Rows(0)("USECHECK") = True Then
                    RadioButton1.Checked = True : RadioButton2.Checked = False
                Else
                    RadioButton2.Checked = True : RadioButton1.Checked = False
                End If
            End If
            
            MY_ETID.Enabled = True : MY_DELE.Enabled = True
        Else
            Text2.Text = ""
            MY_ETID.Enabled = False : MY_DELE.Enabled = False
        End If
        MY_ADD.Enabled = True
        dtable.Dispose()
        ' Counts every row. Delete stays enabled only when more than one record exists, which
        ' overrides the setting above, so the last remaining user cannot be removed.
        my_sql = "SELECT * FROM USEM "
        dtable = READTABLE(my_sql, SQLDATACONNSTRING)
        If dtable.Rows.Count > 1 Then
            MY_DELE.Enabled = True
        Else
            MY_DELE.Enabled = False
        End If
        dtable.Dispose()
    End Sub
    ''' <summary>
    ''' Checks each character through 1-based Mid, so "ab$c" returns True. An empty string skips the
    ''' loop and returns False. The integer flag becomes a Boolean on return, with 1 as True.
    ''' </summary>
    Public Function checkstr(ByVal tystr As String) As Boolean '检验字符串里面含有的$号
        Dim mycount, iflage As Integer
        Dim useru As String
        iflage = 0
        For mycount = 0 To tystr.Length - 1
            useru = ""
            useru = Mid(tystr, mycount + 1, 1)
            If useru = "$" Then
                iflage = 1
            End If
        Next
        checkstr = iflage
    End Function
End Class

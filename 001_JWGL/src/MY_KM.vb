''' <summary>
''' Maintains the KM subject table (name and full mark) and keeps a matching float column in the
''' XSQS score table. tree11 rebuilds the tree from KM, and selecting a node loads that subject into
''' Text2 (name) and Text1 (full mark) and records ID_STR and ID_STR_loca, which the edit, cancel
''' and rebuild steps rely on. Add and Edit set MY_addiw to choose between an insert plus column add
''' and a full-mark update. Save and Delete write to the database and then call tree11, which
''' reselects the node keyed by ID_STR_loca. Names are cut to two characters because the same text
''' becomes the XSQS column name.
''' </summary>
Friend Class MY_KM
    Inherits System.Windows.Forms.Form
    Dim OLDCOLUMNNAME As String = ""
    Private Sub tree11()
        Me.TreeView1.SelectedNode = Nothing
        Me.TreeView1.Nodes.Clear()
        my_sql = "SELECT * FROM KM ORDER BY ID ASC"
        Dim tdtabletree As DataTable
        tdtabletree = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim TRNOSE As TreeNode
        Dim myst As String
        Dim I_int As Integer
        For I_int = 0 To tdtabletree.Rows.Count - 1 Step 1
            ' Each pass overwrites ID_STR_NAME, so after the loop it holds the key of the
            ' highest-ID subject, the default selection when no location was stored.
            ID_STR_NAME = "tree_id" & Trim(Str(tdtabletree.Rows(I_int).Item("id")))
            myst = "tree_id" & Trim(Str(tdtabletree.Rows(I_int).Item("id")))
            TRNOSE = Me.TreeView1.Nodes.Add(myst, Trim(tdtabletree.Rows(I_int).Item("科目")))
        Next
        tdtabletree.Dispose()
        ' From here on, a failed lookup or a root node's missing Parent is ignored; every tree
        ' node is a root, so the Expand calls are skipped without effect.
        On Error Resume Next
        If Trim(ID_STR_loca) <> "" Then ID_STR_NAME = ID_STR_loca
        If ID_STR_NAME <> "" Then
            Dim tyarr() As TreeNode = TreeView1.Nodes.Find(ID_STR_NAME, True)
            Dim ty As TreeNode
            ty = tyarr.First
            On Error Resume Next
            ty.Parent.Expand()
            ty.Parent.Parent.Expand()
            ' Setting SelectedNode raises AfterSelect, which refills the text boxes and refreshes
            ' ID_STR and ID_STR_loca.
            Me.TreeView1.SelectedNode = ty
        Else
            Me.Text2.Text = ""
            Me.MY_ADD.Enabled = True
            Me.MY_CLEA.Enabled = False
        End If
        ' Cleared so the next rebuild again defaults to the last row unless ID_STR_loca is set.
        ID_STR_NAME = ""
    End Sub

    Private Sub MY_NEJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mynej = ""
        ID_STR_loca = ""
        MY_addiw = False

        tree11()
    End Sub

    Private Sub MY_ADD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_ADD.Click

        Me.Text2.Enabled = True
        Me.Text1.Enabled = True
        MY_addiw = True
        Me.MY_SAVE.Enabled = True
        Me.MY_EDIT.Enabled = False
        MY_ADD.Enabled = False
        MY_DELE.Enabled = False
        Me.MY_CLEA.Enabled = True
        Me.Text2.Text = ""
        ' A new subject starts with a suggested full mark of 100.
        Me.Text1.Text = "100"
    End Sub

    Private Sub MY_CLEA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_CLEA.Click
        Me.MY_EDIT.Enabled = False
        Me.MY_CLEA.Enabled = False
        Me.MY_ADD.Enabled = True
        Me.Text2.Enabled = False
        Me.Text1.Enabled = False
        Me.MY_SAVE.Enabled = False
        ' Cancel reloads the record by the ID last set in AfterSelect, undoing any unsaved typing.
        my_sql = "SELECT * FROM KM WHERE ID=" & ID_STR
        On Error Resume Next
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            Me.Text2.Text = Trim(adonej.Rows(0).Item("科目"))
            Me.Text1.Text = adonej.Rows(0).Item("满分")
            ID_STR = adonej.Rows(0).Item("ID")
            Me.MY_EDIT.Enabled = True
            Me.MY_DELE.Enabled = True
        Else
            Me.Text2.Text = ""
            Me.Text1.Text = ""
            Me.MY_EDIT.Enabled = False
            Me.MY_ADD.Enabled = True
            Me.MY_DELE.Enabled = False
        End If
        adonej.Dispose()
    End Sub

    Private Sub MY_DELE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_DELE.Click
        '删除科目同时删除成绩库里的科目
        On Error Resume Next
        ' Text2 already holds at most two characters, so this matches the KM name and the XSQS
        ' column name exactly.
        mynej = Mid(Trim(Text2.Text), 1, 2)
        If MsgBox("是否删除" & mynej & "本记录", MsgBoxStyle.YesNo, "删除") = vbYes Then
            my_sql = "DELETE FROM KM WHERE 科目='" & Replace(mynej, "'", "''") & "'"
            Dim myid
            Dim boot_sql As String
            boot_sql = "ALTER TABLE XSQS DROP COLUMN " & mynej
            ' AndAlso skips the column drop when the KM delete
            ' fails.
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True AndAlso ALTERTABLEBOOT(boot_sql, SQLDATACONNSTRING) = True Then
                ' Points the rebuild at the previous sibling; if there is none, the error is
                ' skipped, myid stays empty, and tree11 falls back to the last subject.
                myid = TreeView1.Nodes(ID_STR_loca).PrevNode.Name
                ID_STR_loca = Trim(myid)
                MsgBox("成功删除")
            Else
                MsgBox("不能删除")
            End If
        End If
        adonej.Dispose()
        Me.Text2.Text = ""
        tree11()
    End Sub

    Private Sub MY_EDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_EDIT.Click

        Me.Text2.Enabled = False
        Me.Text1.Enabled = True
        MY_addiw = False
        Me.MY_SAVE.Enabled = True
        Me.MY_ADD.Enabled = False
        Me.MY_EDIT.Enabled = False
        Me.MY_DELE.Enabled = False
        Me.MY_CLEA.Enabled = True

    End Sub


    Private Sub MY_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_SAVE.Click
        '保存时如果没有科目成绩库也同时增加列，用名称科目汉字的前两个汉字作为名称
        If Trim(Text2.Text) = "" Then
            MsgBox("没有输入科目")
            Exit Sub
        End If

        If checkstr(Trim(Text2.Text)) = True Then
            MsgBox("科目不能有$符号")
            Exit Sub
        End If
        If Not IsNumeric(Trim(Text1.Text)) Then
            MsgBox("满分必须是数字")
            Exit Sub
        End If
        Dim qnjstr As String
        qnjstr = Mid(Trim(Text2.Text), 1, 2)
        ' MY_addiw is True only after Add was clicked; Edit sets it to False.
        If MY_addiw = True Then '增加的时候
            my_sql = "SELECT * FROM KM "
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            Dim ii As Integer
            ' The duplicate check compares trimmed names in code rather than in SQL.
            For ii = 0 To adonej.Rows.Count - 1
                If Trim(adonej.Rows(ii).Item("科目")) = qnjstr Then
                    MsgBox(qnjstr & "已经存在了")
                    adonej.Dispose()
                    Exit Sub
                End If
            Next
            adonej.Dispose()
            '检查成绩库里的字段是否存在
            If ccheckxsqskm(qnjstr) Then
                MsgBox("成绩库中" & qnjstr & "已经存在了")
                Exit Sub
            End If

            ' CInt rounds after IsNumeric passed, so a full mark of "92.5" is stored as 92.
            my_sql = "INSERT INTO KM (科目,满分)VALUES ('" & Replace(qnjstr, "'", "''") & "'," & CInt(Trim(Text1.Text)) & " )"
            Dim boot_sql As String
            boot_sql = "ALTER TABLE XSQS ADD " & qnjstr & " float null "


            ' AndAlso runs the column ALTER only after the KM insert reports True.
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True AndAlso INSERTTABLE(boot_sql, SQLDATACONNSTRING) = False Then
                my_sql = "SELECT * FROM KM WHERE 科目='" & Replace(qnjstr, "'", "''") & "'"
                Dim tdtabletree As DataTable
                tdtabletree = READTABLE(my_sql, SQLDATACONNSTRING)
                If tdtabletree.Rows.Count <> 0 Then
                    '上次增加id 所在的节点名
                    ID_STR_loca = "tree_id" & Trim(Str(tdtabletree.Rows(tdtabletree.Rows.Count - 1).Item("id")))
                End If
                tdtabletree.Dispose()
                MsgBox("新增" & qnjstr & "成功", , "成功存库")
            Else
                MsgBox("新增" & qnjstr & "不成功", , "错误")
            End If

        Else
            ' Only the full mark changes on edit; the name stays locked because it is also an XSQS
            ' column name.
            my_sql = "UPDATE KM SET 满分=" & CInt(Trim(Text1.Text)) & " WHERE ID=" & ID_STR
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) = True Then
                MsgBox("更新" & qnjstr & "满分成功", , "成功存库")
            Else
                MsgBox("更新" & qnjstr & "满分不成功", , "错误")
            End If
        End If
        Me.Text2.Enabled = False
        Me.Text1.Enabled = False
        Me.MY_SAVE.Enabled = False
        ' The rebuild selects the node named by ID_STR_loca, which reloads the saved values
        ' through AfterSelect.
        tree11()

    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim tynode As TreeNode = e.Node
        Dim typestr As String
        typestr = Trim(tynode.Text)
        ' Lookup is by node text, so it depends on subject names being unique, which the save
        ' check enforces.
        my_sql = "SELECT * FROM KM WHERE 科目='" & Replace(typestr, "'", "''") & "'"
        On Error Resume Next
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            OLDCOLUMNNAME = Trim(adonej.Rows(0).Item("科目"))
            Me.Text2.Text = Trim(adonej.Rows(0).Item("科目"))
            Me.Text1.Text = adonej.Rows(0).Item("满分")
            ' Stored so a later save or delete rebuild can return to this node.
            ID_STR_loca = "tree_id" & Trim(Str(adonej.Rows(0).Item("id")))
            ID_STR = adonej.Rows(0).Item("ID")
            Me.MY_EDIT.Enabled = True
            Me.MY_DELE.Enabled = True
        Else
            Me.Text2.Text = ""
            Me.Text1.Text = ""
            OLDCOLUMNNAME = ""
            Me.MY_EDIT.Enabled = False
            Me.MY_DELE.Enabled = False
        End If
        ' Add is re-enabled whether or not the lookup found a row.
        MY_ADD.Enabled = True
        adonej.Dispose()

    End Sub
    ''' <summary>
    ''' Returns True when any character is "$"; Mid is 1-based, hence i + 1.
    ''' </summary>
    Function checkstr(ByVal tystr As String) As Boolean
        checkstr = False
        Dim i As Integer
        For i = 0 To tystr.Length - 1
            Dim qstr As String = ""
            qstr = (Mid(tystr, i + 1, 1))
            If qstr = "$" Then
                checkstr = True
            End If
        Next
    End Function
    ''' <summary>
    ''' Only the result's columns matter, so the query returns the XSQS schema even when no row
    ''' matches the filter; the match on the column name is exact.
    ''' </summary>
    Function ccheckxsqskm(ByVal instrkm As String) As Boolean
        '检查科目是否在XSQS存在
        my_sql = "SELECT * FROM XSQS WHERE 班别='无班'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim isboot As Boolean = False
        For ii As Integer = 0 To adonej.Columns.Count - 1
            If adonej.Columns(ii).ColumnName = instrkm Then
                isboot = True
                Exit For
            End If
        Next
        Return isboot
    End Function

    Private Sub Text2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text2.TextChanged
        Dim qnjstr As String
        ' Trims and cuts the name to two characters as it is typed, e.g. "Math" becomes "Ma";
        ' setting Text again fires this handler once more, but the value is then already short, so
        ' it settles.
        qnjstr = Mid(Trim(Text2.Text), 1, 2)
        Me.Text2.Text = qnjstr
    End Sub
End Class

' Manages the graduated-student records of one class and graduation year: the grade combo, class
' combo and year box form a class string, and tree11 lists the matching XSXJ rows with 类别=1 as
' nodes keyed "tree_id" plus the row ID. Selecting a node loads that row into the detail fields
' through typedata and stores its ID, key and name in shared fields. The edit, cancel, delete,
' save and print handlers then use those stored values. Add unlocks the personal fields and Edit
' unlocks only the destination field. Save either inserts a new row or updates the destination and
' photo of the stored ID, then rebuilds the list and reselects the remembered node. Excel import,
' export and the report work on the same class and year.
Partial Friend Class MY_BYXSXJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Name of the record last loaded, shown in the delete confirmation.
    ''' </summary>
    Dim nodexsname As String = ""

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal; O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Rebuilds the name list for the current class string and year, then selects a node: the key
    ''' in ID_STR_loca if it is set, otherwise the last row added. Selecting raises AfterSelect,
    ''' which fills the detail fields.
    ''' </summary>
    Private Sub tree11()
        Dim nodo As System.Windows.Forms.TreeNode
        Dim ystring As String
        Dim yj As Integer
        Dim newyear As Integer

        Call trimtext()
        ' Cleared so a print cannot use a record from a previous class or year; AfterSelect sets
        ' it again.
        PRINTDATATAB = Nothing
        TreeView1.SelectedNode = Nothing
        TreeView1.Nodes.Clear()
        ' The class string is the grade text followed by the class text, such as a grade plus
        ' "(3)". Save, import, export and print build it the same way.
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
        If Trim(TextBox1.Text) = "" Then
            Exit Sub
        End If
        ' A year box that does not hold a whole number leaves the list empty.
        If Not Integer.TryParse(Trim(TextBox1.Text), newyear) Then
            Exit Sub
        End If
        my_sql = "SELECT * FROM XSXJ WHERE 班别='" & SqlText(mynej) & "' AND 类别=1 AND 毕业时间=" & newyear & "  ORDER BY ID ASC"
        Dim mytab As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)

        For yj = 0 To mytab.Rows.Count - 1
            ' Str puts a leading space before positive numbers and Trim removes it, so ID 42 gives
            ' "tree_id42". After the loop, ID_STR_NAME holds the last row's key.
            ID_STR_NAME = "tree_id" & Trim(Str(mytab.Rows(yj).Item("id")))
            ystring = "tree_id" & Trim(Str(mytab.Rows(yj).Item("id")))
            nodo = TreeView1.Nodes.Add(ystring, Trim(mytab.Rows(yj).Item("姓名")))
        Next yj
        mytab.Dispose()
        ' From here on errors are skipped. Nodes are added at the top level, so Parent is Nothing
        ' and the Expand calls below do not stop the selection.
        On Error Resume Next
        If Trim(ID_STR_loca) <> "" Then
            ID_STR_NAME = ID_STR_loca
        End If
        If ID_STR_NAME <> "" Then
            ' Find also searches child nodes and matches on the node key, not the shown name.
            Dim nds As System.Windows.Forms.TreeNode() = TreeView1.Nodes.Find(ID_STR_NAME, True)
            Dim nd As TreeNode = nds.First()
            On Error Resume Next
            nd.Parent.Expand()
            nd.Parent.Parent.Expand()
            TreeView1.SelectedNode = nd
        Else
            ' With no rows and no remembered key nothing is selected, so Cancel is disabled.
            MY_CLEA.Enabled = False
        End If
        ' Cleared so the next rebuild starts again from its own rows.
        ID_STR_NAME = ""
    End Sub

    ''' <summary>
    ''' Sets the year box to the current year, then fills the grade combo from NEJ and the class
    ''' combo from PBJ. Each of these assignments raises a change handler that calls tree11, so the
    ''' list is rebuilt as the selections settle; the class index set last gives the final list.
    ''' </summary>
    Private Sub MY_NEJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim mydtnow As DateTime = DateTime.Now
        Dim yearall As Integer
        yearall = mydtnow.Year
        TextBox1.Text = Trim(yearall)

        my_sql = "SELECT * FROM NEJ "
        CoBKIM.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' Without grades the method returns before the class combo is filled and before the fields
        ' are locked.
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")
            Exit Sub
        Else
            If adonej.Rows.Count <> 0 Then
                For ui As Integer = 0 To adonej.Rows.Count - 1
                    CoBKIM.Items.Add(Trim(adonej.Rows(ui)("年级")))
                Next
            End If
            If Not IsDBNull(adonej.Rows(0)("年级")) Then
                CoBKIM.Text = Trim(adonej.Rows(0)("年级"))
            End If
        End If

        my_sql = "SELECT * FROM PBJ "
        objpbj.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        Dim banshu As Integer
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入班级数据")
            Exit Sub
        Else
            If adonej.Rows.Count <> 0 Then
                ' Only the first PBJ row's 班数 is used. For 班数 = 3 the loop adds (1), (2) and (3),
                ' skipping i = 0.
                banshu = adonej.Rows(0).Item("班数")
                For i As Integer = 0 To banshu
                    If i >= 1 Then
                        objpbj.Items.Add("(" & i & ")")
                    End If
                Next
                objpbj.SelectedIndex = 0
            End If
        End If
        ' An empty remembered key lets tree11 select the last row the first time the list is
        ' shown.
        ID_STR_loca = ""
        Call ADDTYBT(False)
    End Sub

    ''' <summary>
    ''' Switches to insert mode. MY_addiw tells Save to insert instead of update, and only Save and
    ''' Cancel stay enabled.
    ''' </summary>
    Private Sub MY_ADD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_ADD.Click
        MY_addiw = True
        MY_SAVE.Enabled = True
        MY_EDIT.Enabled = False
        MY_ADD.Enabled = False
        MY_DELE.Enabled = False
        MY_CLEA.Enabled = True
        Call ADDTYBT1(True)
        ' Runs after ADDTYBT1, so the unlocked fields start empty.
        Call trimtext()
    End Sub

    ''' <summary>
    ''' Cancels an add or edit by locking the fields and reloading the row with ID_STR from the
    ''' database, which discards typed changes. If that row is gone, the fields are cleared and Edit
    ''' and Delete are disabled.
    ''' </summary>
    Private Sub MY_CLEA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_CLEA.Click
        MY_EDIT.Enabled = False
        MY_CLEA.Enabled = False
        MY_SAVE.Enabled = False
        Call ADDTYBT(False)
        my_sql = "SELECT * FROM XSXJ WHERE ID=" & ID_STR
        PRINTDATATAB = Nothing
        On Error Resume Next
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            Call typedata(adonej)
            ID_STR = adonej.Rows.Item(0).Item("ID")
            nodexsname = adonej.Rows.Item(0).Item("姓名")
            ' Kept as the data source for the single-record report.
            PRINTDATATAB = adonej
            MY_EDIT.Enabled = True
        Else
            Call trimtext()
            MY_EDIT.Enabled = False
            MY_DELE.Enabled = False
        End If
        adonej.Dispose()
    End Sub

    ''' <summary>
    ''' Asks for confirmation using the stored name, deletes the row with ID_STR, then rebuilds the
    ''' list. MsgBox style 4 gives Yes and No buttons.
    ''' </summary>
    Private Sub MY_DELE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_DELE.Click
        Dim kq As MsgBoxResult
        kq = MsgBox("是否删除" & nodexsname & "本记录", 4, "删除")
        If kq = MsgBoxResult.Yes Then
            my_sql = "DELETE FROM XSXJ WHERE ID=" & ID_STR
            If INSERTTABLE(my_sql, SQLDATACONNSTRING) Then
                On Error Resume Next
                ' Points the remembered key at the node above the deleted one, so the rebuilt list
                ' selects a neighbour.
                Dim myql As Object = TreeView1.Nodes.Item(ID_STR_loca).PrevNode.Name
                ID_STR_loca = Trim(myql)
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
    ''' Edit mode unlocks only the graduation destination field, and MY_addiw = False makes Save
    ''' update the existing row.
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
    ''' Requires a name, locks the fields, then inserts or updates according to MY_addiw. Afterwards
    ''' it disables Save and rebuilds the list.
    ''' </summary>
    Private Sub MY_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_SAVE.Click
        If xsname.Text = "" Then
            MsgBox("请输入姓名")
        Else
            Dim sxm As String = Trim(xsname.Text)
            Call ADDTYBT(False)
            mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
            If MY_addiw Then
                ' The graduation year comes from the year box, so the new row appears in the list
                ' being shown.
                Dim myyear As Integer = Trim(TextBox1.Text)
                ' This read serves only for the XSXJ columns. The new row is built from the
                ' table's schema, and Rows.Clear below leaves it as the only row.
                my_sql = "SELECT * FROM XSXJ WHERE ID=0 "
                adonej = READTABLE(my_sql, SQLDATACONNSTRING)
                Dim rownw As DataRow = adonej.NewRow
                With rownw
                    .Item("姓名") = Trim(xsname.Text)
                    .Item("性别") = Trim(XSSB.Text)
                    .Item("班别") = Trim(CoBKIM.Text) & Trim(objpbj.Text)
                    .Item("出生") = Trim(xssy.Text)
                    .Item("住址") = Trim(XSAD.Text)
                    .Item("父母") = Trim(xsyz.Text)
                    .Item("电话") = Trim(XSTC.Text)
                    ' Every query in this form filters on 类别=1, so the row must carry that value
                    ' to appear in the list.
                    .Item("类别") = 1
                    .Item("毕业时间") = myyear
                    If Not IsDBNull(xsimage.Image) Then
                        .Item("相片") = imagegobyte(xsimage.Image)
                    End If
                End With
                adonej.Rows.Clear()
                adonej.Rows.Add(rownw)
                If newXSXJ(adonej, SQLDATACONNSTRING, True) Then
                    ' The new ID is found again by class, name, year and 类别; with two equal names,
                    ' the first returned row is taken.
                    my_sql = "SELECT * FROM XSXJ WHERE 班别='" & SqlText(mynej) & "' AND 姓名='" & SqlText(sxm) & "' AND 类别=1  AND 毕业时间=" & myyear
                    Dim adores As DataTable
                    On Error Resume Next
                    adores = READTABLE(my_sql, SQLDATACONNSTRING)
                    If adores.Rows.Count <> 0 Then
                        ' Remembering this key makes tree11 select the saved record.
                        ID_STR_loca = "tree_id" & Trim(Str(adores.Rows(0).Item("id")))
                    End If
                    adores.Dispose()
                    MsgBox("新增数据成功存入", vbOKOnly, "成功存库")
                Else
                    MsgBox("新增数据不能存入", vbOKOnly, "错误")
                End If
            Else
                ' Update path: only the graduation destination and the photo are written back to
                ' the row with ID_STR, and the other columns keep their stored values.
                my_sql = "SELECT * FROM XSXJ WHERE ID=" & ID_STR
                adonej = READTABLE(my_sql, SQLDATACONNSTRING)
                Dim rownw As DataRow = adonej.Rows(0)
                With rownw
                    .Item("毕业去向") = Trim(XSQZ.Text)
                    If Not IsDBNull(xsimage.Image) Then
                        .Item("相片") = imagegobyte(xsimage.Image)
                    End If
                End With
                If newXSXJ(adonej, SQLDATACONNSTRING, False) Then
                    MsgBox("数据成功更新", vbOKOnly, "成功存库")
                Else
                    MsgBox("数据不能更新", vbOKOnly, "错误")
                End If
            End If
            MY_SAVE.Enabled = False
            Call tree11()
        End If
    End Sub

    ''' <summary>
    ''' Looks the graduate up by the ID in the node key, so each of two equal names shows its own
    ''' record.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim e_node As System.Windows.Forms.TreeNode
        e_node = e.Node
        PRINTDATATAB = Nothing
        ' Mid from position 8 drops the seven-character "tree_id" prefix and Val reads the number,
        ' so "tree_id42" gives 42.
        my_sql = "SELECT * FROM XSXJ WHERE ID=" & Val(Mid(e_node.Name, 8)) & " AND 类别=1"
        On Error Resume Next
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            Call typedata(adonej)
            ' The key, ID and name are kept for reselection after save or delete, for Edit, Delete
            ' and Cancel, and for the delete prompt.
            ID_STR_loca = "tree_id" & Trim(Str(adonej.Rows(0).Item("id")))
            ID_STR = adonej.Rows(0)("ID")
            nodexsname = adonej.Rows.Item(0).Item("姓名")
            MY_EDIT.Enabled = True
            PRINTDATATAB = adonej
        Else
            Call trimtext()
            Call ADDTYBT(False)
            MY_EDIT.Enabled = False
        End If
        ' Runs in both branches, so a selection always leaves every detail field locked.
        Call ADDTYBT(False)
        adonej.Dispose()
    End Sub
    ''' <summary>
    ''' Empties every detail field and the photo box without touching the grade, class or year
    ''' selectors.
    ''' </summary>
    Public Sub trimtext()
        xsname.Text = ""
        XSSB.Text = ""
        xssy.Text = ""
        xsyz.Text = ""
        XSAD.Text = ""
        XSTC.Text = ""
        XSLB.Text = ""
        XSQZ.Text = ""
        BYTM.Text = ""
        xsimage.Image = Nothing
    End Sub
    ''' <summary>
    ''' True unlocks only the graduation destination field, as used in edit mode; False locks all
    ''' nine detail fields.
    ''' </summary>
    Public Sub ADDTYBT(ByVal ADDBT As Boolean)
        If ADDBT Then
            xsname.Enabled = False
            XSSB.Enabled = False
            xssy.Enabled = False
            xsyz.Enabled = False
            XSAD.Enabled = False
            XSTC.Enabled = False
            XSLB.Enabled = False
            XSQZ.Enabled = True
            BYTM.Enabled = False
        Else
            xsname.Enabled = False
            XSSB.Enabled = False
            xssy.Enabled = False
            xsyz.Enabled = False
            XSAD.Enabled = False
            XSTC.Enabled = False
            XSLB.Enabled = False
            XSQZ.Enabled = False
            BYTM.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' True unlocks the six personal fields for a new record while 类别, destination and graduation
    ''' time stay locked; False locks all of them.
    ''' </summary>
    Public Sub ADDTYBT1(ByVal ADDBT As Boolean)
        If ADDBT Then
            xsname.Enabled = True
            XSSB.Enabled = True
            xssy.Enabled = True
            xsyz.Enabled = True
            XSAD.Enabled = True
            XSTC.Enabled = True
            XSLB.Enabled = False
            XSQZ.Enabled = False
            BYTM.Enabled = False
        Else
            xsname.Enabled = False
            XSSB.Enabled = False
            xssy.Enabled = False
            xsyz.Enabled = False
            XSAD.Enabled = False
            XSTC.Enabled = False
            XSLB.Enabled = False
            XSQZ.Enabled = False
            BYTM.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the text contains "$" anywhere. "a$b" gives True, and "" gives False
    ''' because the loop never runs.
    ''' </summary>
    Public Function checkstr(ByVal tystr As String) As Boolean
        Dim pk As Integer
        Dim chstr As String

        Dim rys As Boolean = False
        For pk = 0 To tystr.Length - 1
            chstr = ""
            chstr = Mid(tystr, pk + 1, 1)
            If chstr = "$" Then
                rys = True
            End If
        Next
        Return rys
    End Function
    ''' <summary>
    ''' Decodes stored photo bytes into an image, and returns Nothing if the bytes cannot be read.
    ''' </summary>
    Public Function mybypegoimage(ByVal bytes As Byte()) As System.Drawing.Image
        Try
            Dim msImage As System.IO.MemoryStream
            msImage = New System.IO.MemoryStream
            ' 写byte数组到m/s
            msImage.Write(bytes, 0, bytes.Length)
            msImage.Seek(0, System.IO.SeekOrigin.Begin)

            ' The stream is left open because an image made with Image.FromStream needs its stream
            ' for its whole lifetime.
            Return Image.FromStream(msImage)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Encodes the image as JPEG bytes for the 相片 column, whatever its source format, and returns
    ''' Nothing if saving fails.
    ''' </summary>
    Public Function imagegobyte(ByVal myimage As Image) As Byte()
        Dim imagearry() As Byte
        Try
            Dim ms As New System.IO.MemoryStream()
            myimage.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg) 'Allocates data to the memory stream. 
            imagearry = ms.ToArray 'converts to byte from the memory stream 
            Return imagearry
        Catch ex As Exception
            imagearry = Nothing
        End Try
        Return imagearry
    End Function
    ''' <summary>
    ''' Copies the table's first row into the detail fields. DBNull becomes empty text, and the
    ''' photo bytes become an image through mybypegoimage.
    ''' </summary>
    Public Sub typedata(ByVal objdatatab As DataTable)
        XSLB.SelectedIndex = 0
        If Not IsDBNull(objdatatab.Rows(0).Item("姓名")) Then
            xsname.Text = Trim(objdatatab.Rows(0).Item("姓名"))
        Else
            xsname.Text = ""
        End If
        If Not IsDBNull(objdatatab.Rows(0).Item("性别")) Then
            XSSB.Text = Trim(objdatatab.Rows(0).Item("性别"))
        Else
            XSSB.Text = ""
        End If
        If Not IsDBNull(objdatatab.Rows(0).Item("出生")) Then
            xssy.Text = Trim(objdatatab.Rows(0).Item("出生"))
        Else
            xssy.Text = ""
        End If
        If Not IsDBNull(objdatatab.Rows(0).Item("父母")) Then
            xsyz.Text = Trim(objdatatab.Rows(0).Item("父母"))
        Else
            xsyz.Text = ""
        End If
        If Not IsDBNull(objdatatab.Rows(0).Item("住址")) Then
            XSAD.Text = Trim(objdatatab.Rows(0).Item("住址"))
        Else
            XSAD.Text = ""
        End If
        If Not IsDBNull(objdatatab.Rows(0).Item("电话")) Then
            XSTC.Text = Trim(objdatatab.Rows(0).Item("电话"))
        Else
            XSTC.Text = ""
        End If
        If Not IsDBNull(objdatatab.Rows(0).Item("类别")) Then
            ' 类别 is used as the list index, so the value 1 selects the second XSLB item.
            XSLB.SelectedIndex = objdatatab.Rows(0).Item("类别")
        Else
            XSLB.Text = ""
        End If
        If Not IsDBNull(objdatatab.Rows(0).Item("毕业去向")) Then
            XSQZ.Text = Trim(objdatatab.Rows(0).Item("毕业去向"))
        Else
            XSQZ.Text = ""
        End If
        If Not IsDBNull(objdatatab.Rows(0).Item("毕业时间")) Then
            BYTM.Text = Trim(objdatatab.Rows(0).Item("毕业时间"))
        Else
            BYTM.Text = ""
        End If
        If Not IsDBNull(objdatatab.Rows(0).Item("相片")) Then
            Dim imageuser As Image = mybypegoimage(objdatatab.Rows(0).Item("相片"))
            xsimage.Image = imageuser
        Else
            xsimage.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' A new grade changes the class string, so the list is rebuilt.
    ''' </summary>
    Private Sub CoBKIM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoBKIM.SelectedIndexChanged
        Call tree11()
    End Sub

    ''' <summary>
    ''' A new class changes the class string, so the list is rebuilt.
    ''' </summary>
    Private Sub objpbj_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles objpbj.SelectedIndexChanged
        Call tree11()
    End Sub

    ''' <summary>
    ''' Loads a picture file into the photo box; it is stored in the database only when Save runs.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CommonDialog1Open.Filter = "JPG文件|*.JPG|BMP文件|*.BMP|PNG文件|*.PNG|Icon文件|*.ICO"
        If CommonDialog1Open.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If CommonDialog1Open.FileName <> "" Then
                Using tmp As Image = Image.FromFile(CommonDialog1Open.FileName, False)
                    ' Copying into a new Bitmap lets the Using block dispose the loaded image,
                    ' which releases the file.
                    xsimage.Image = New Bitmap(tmp)
                End Using
            End If
        End If
        CommonDialog1Open.Dispose()
    End Sub

    ''' <summary>
    ''' Imports students for the current class string from an Excel file, using the graduation year
    ''' in the year box. It asks for confirmation with the row count first, skips names that already
    ''' exist and rebuilds the list at the end.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
        Dim myexceltab As New DataTable("NEWMYEXCEL1")
        myexceltab = OPEXCELGODATATAB(mynej)
        If myexceltab.Rows.Count = 0 Then
            MsgBox("无" & mynej & "学生信息")
            Exit Sub
        End If
        Dim kk As MsgBoxResult
        kk = MsgBox("是否导入" & mynej & myexceltab.Rows.Count & "个学生的信息", MsgBoxStyle.YesNo)
        If kk = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim myyear As Integer = Trim(TextBox1.Text)
        Try
            Dim ui As Integer = 0
            Dim cheinsert As Boolean = True
            ProgressBar1.Value = 0
            For ui = 0 To myexceltab.Rows.Count - 1
                ' Shows the share done before this row: with 3 rows it shows 0, 33 and 67, then
                ' 100 after the loop.
                ProgressBar1.Value = ui / myexceltab.Rows.Count * 100
                cheinsert = True
                If Not IsDBNull(myexceltab.Rows(ui)("姓名")) Then
                    If Trim(myexceltab.Rows(ui)("姓名")) <> "" Then
                        ' Read again for each row, so names inserted earlier in the same import
                        ' also count as duplicates.
                        my_sql = "SELECT * FROM XSXJ WHERE 班别='" & SqlText(mynej) & "' AND 类别=1 AND 毕业时间=" & myyear
                        Dim mytab As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
                        Dim i As Integer
                        For i = 0 To mytab.Rows.Count - 1
                            ' A name already present for this class and year is not inserted.
                            If Trim(mytab.Rows(i).Item("班别")) = Trim(mynej) And Trim(mytab.Rows(i).Item("姓名")) = Trim(myexceltab.Rows(ui)("姓名")) Then
                                mytab.Dispose()
                                cheinsert = False
                                Exit For
                            End If
                        Next i
                        mytab.Dispose()
                        my_sql = "INSERT INTO XSXJ (班别,姓名,类别,出生,父母,电话,住址,性别,毕业时间)VALUES ('" & SqlText(Trim(mynej)) & "','" & SqlText(Trim(myexceltab.Rows(ui)("姓名"))) & "',1,'" & SqlText(Trim(myexceltab.Rows(ui)("出生"))) & "','" & SqlText(Trim(myexceltab.Rows(ui)("父母"))) & "','" & SqlText(Trim(myexceltab.Rows(ui)("电话"))) & "','" & SqlText(Trim(myexceltab.Rows(ui)("住址"))) & "','" & SqlText(Trim(myexceltab.Rows(ui)("性别"))) & "'," & myyear & " )"
                        If cheinsert Then
                            INSERTTABLE(my_sql, SQLDATACONNSTRING)
                        End If
                    End If
                End If
            Next ui
            ProgressBar1.Value = 100
            MsgBox("成功导入学生信息")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Call tree11()
    End Sub
    ''' <summary>
    ''' Reads a chosen Excel file through btnImportexcel and returns, as an all-string table, only
    ''' the rows whose 班别 equals checkpbj and whose name is not empty. It returns an empty table on
    ''' cancel, on an empty sheet, or when a required header is missing.
    ''' </summary>
    Public Function OPEXCELGODATATAB(ByVal checkpbj As String) As DataTable
        Dim ROWYEAR As DataTable = New DataTable
        Dim mytable As New DataTable("NEWMYEXCEL1")
        Dim fg As New OpenFileDialog
        fg.Filter = "Excel|*.xl*"
        If fg.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Return mytable
        Else
            Dim mypath As String = fg.FileName
            mytable = btnImportexcel(mypath)
            If mytable.Rows.Count = 0 Then
                Return ROWYEAR
            End If
            Dim myrow As DataRow
            Dim k As Integer = 0
            For k = 0 To mytable.Columns.Count - 1
                ' Columns named "F" plus their 1-based position, such as F2 for the second column,
                ' are left out; every other header becomes a string column.
                If IsDBNull(mytable.Columns(k).ColumnName) Or mytable.Columns(k).ColumnName = ("F" & Trim(Str(k + 1))) Then
                    Continue For
                End If
                ROWYEAR.Columns.Add(Trim(mytable.Columns(k).ColumnName), GetType(String))
            Next k
            Dim y As Integer
            Dim mystr As String = ""
            Dim BBST(mytable.Columns.Count) As String
            For y = 0 To mytable.Columns.Count - 1
                BBST(y) = Trim(mytable.Columns(y).ColumnName)
            Next y
            Dim exitbl As Boolean = False
            Dim yys As Integer
            For yys = 0 To mytable.Columns.Count - 1
                If BBST(yys) = "班别" Then
                    exitbl = True
                    Exit For
                Else
                    exitbl = False
                End If
            Next yys
            If exitbl = False Then
                MsgBox("Excel第一行没有 班别 列,请增加此列.请注意班别的录入如:初三(1),高二(12),不是初三[1]等")
                Return ROWYEAR
            End If

            ' Each of these headers must be present besides 班别, or the import stops with a message
            ' naming the missing one.
            Dim TYNEJ() As String = {"姓名", "性别", "出生", "父母", "电话", "住址"}
            Dim datatime, yuys, ULLO As Integer
            For yuys = 0 To TYNEJ.Length - 1
                exitbl = False
                For datatime = 0 To mytable.Columns.Count - 1
                    If Trim(BBST(datatime)) = Trim(TYNEJ(yuys)) Then
                        exitbl = True
                        Exit For
                    Else
                        exitbl = False
                    End If
                Next datatime
                If exitbl = False Then
                    MsgBox("Excel中第一行没有 " & TYNEJ(yuys) & "  列,请增加此列")
                    Return ROWYEAR
                End If
            Next yuys
            mytable = repldatanej(mytable)
            For ULLO = 0 To mytable.Rows.Count - 1
                If Not IsDBNull(mytable.Rows(ULLO).Item("班别")) And Not IsDBNull(mytable.Rows(ULLO).Item("姓名")) Then
                    If Trim(mytable.Rows(ULLO).Item("班别")) = Trim(checkpbj) And Trim(mytable.Rows(ULLO).Item("姓名")) <> "" Then
                        myrow = ROWYEAR.NewRow
                        Dim pp As Integer = 0, kk As Integer = 0
                        ' pp counts only the kept columns, so each value lands in the matching
                        ' ROWYEAR column: with headers 班别, F2, 姓名, the 姓名 value goes to index 1.
                        For kk = 0 To mytable.Columns.Count - 1
                            If IsDBNull(mytable.Columns(kk).ColumnName) Or mytable.Columns(kk).ColumnName = ("F" & Trim(Str(kk + 1))) Then
                                Continue For
                            End If
                            If Not IsDBNull(mytable.Rows(ULLO).Item(kk)) Then
                                myrow.Item(pp) = CStr(mytable.Rows(ULLO).Item(kk))
                            Else
                                myrow.Item(pp) = ""
                            End If
                            pp = pp + 1
                        Next kk
                        ROWYEAR.Rows.Add(myrow)
                    End If
                End If
            Next ULLO
            Return ROWYEAR
        End If
    End Function

    ''' <summary>
    ''' Exports the graduates of the current class and year to Excel with these nine columns, after
    ''' a confirmation that shows the count.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
        Dim gmyear As Integer
        If Not Integer.TryParse(Trim(TextBox1.Text), gmyear) Then
            MsgBox("请输入正确的毕业年份")
            Exit Sub
        End If
        my_sql = "SELECT 班别,姓名,性别,出生,父母,电话,住址,毕业时间,毕业去向 FROM XSXJ WHERE 班别='" & SqlText(mynej) & "' AND 类别=1 AND 毕业时间=" & gmyear
        Dim mytab As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)
        If mytab.Rows.Count = 0 Then
            MsgBox("无" & mynej & "毕业学生信息")
            Exit Sub
        End If
        Dim kk As MsgBoxResult
        kk = MsgBox("是否导出 " & mynej & mytab.Rows.Count & " 个毕业学生信息", vbYesNo)
        If kk = MsgBoxResult.No Then
            Exit Sub
        End If
        btnExporttoexcel(mytab, mynej & "班毕业学生信息")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The shared name is set before Show, so it is in place when TCPIMAGE opens.
        MY_Boolean_NAME = "MY_BYXSXJ_IMAGE"
        TCPIMAGE.Show()
    End Sub

    ''' <summary>
    ''' Every edit of the year rebuilds the list; tree11 leaves it empty until the text is a whole
    ''' number.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Call tree11()
    End Sub

    ''' <summary>
    ''' With CheckBox1 checked, the report gets every graduate of the class and year; otherwise it
    ''' uses PRINTDATATAB, which holds the selected record.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If CheckBox1.Checked Then
            mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
            Dim gmyear As Integer
            If Not Integer.TryParse(Trim(TextBox1.Text), gmyear) Then
                MsgBox("请输入正确的毕业年份")
                Exit Sub
            End If
            my_sql = "SELECT * FROM XSXJ WHERE 班别='" & SqlText(mynej) & "' AND 类别=1 AND 毕业时间=" & gmyear
            PRINTDATATAB = READTABLE(my_sql, SQLDATACONNSTRING)
        End If
        If IsNothing(PRINTDATATAB) OrElse PRINTDATATAB.Rows.Count = 0 Then
            MsgBox("请选择学生")
            Exit Sub
        Else
            MY_PRINT_ROPOTR_NAME = "毕业学生基本信息报表"
            MY_REPORT.ShowDialog()
            ' Cleared after the report closes, so the next print needs a new selection or the
            ' checkbox.
            PRINTDATATAB = Nothing
        End If
    End Sub
End Class

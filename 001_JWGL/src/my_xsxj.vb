Partial Friend Class MY_XSXJ
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Holds the 姓名 of the record last loaded by a tree selection or by MY_CLEA_Click, so that
    ''' MY_DELE_Click can name it in its delete confirmation.
    ''' </summary>
    Dim nodexsname As String = ""
    Dim My_func As Boolean = False

    ''' <summary>
    ''' Rebuilds a flat list of nodes for one class key, made by joining the CoBKIM and objpbj
    ''' texts, and then reselects one node. Each node key is "tree_id" plus the row id, so id 42
    ''' gives "tree_id42", which TreeView1_AfterSelect later parses back. After the loop,
    ''' ID_STR_NAME holds the key of the last row, which is the highest ID. A nonblank ID_STR_loca
    ''' overrides it, so save and delete can land on a chosen record.
    ''' </summary>
    Private Sub tree11()
        Dim s As Object
        Dim ID_STR_NAME As String

        ' Blanks the inputs and drops any record queued for printing before the list reloads, so
        ' data from the old class is not left on screen or sent to a report.
        trimtext()
        PRINTDATATAB = Nothing
        TreeView1.SelectedNode = Nothing
        TreeView1.Nodes.Clear()
        ' The class key is plain concatenation: grade "初三" plus item "(1)" gives "初三(1)". Save,
        ' import, export and print build it the same way, so their rows match.
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
        ' Single quotes are doubled so that a quote inside the key stays within the SQL string
        ' literal. Ordering by ID ASC makes the last node added the newest record.
        my_sql = "SELECT * FROM XSXJ WHERE 班别='" & Replace(mynej, "'", "''") & "' AND 类别=0 ORDER BY ID ASC"

        Dim nodex As TreeNode
        Dim adotree As DataTable = READTABLE(my_sql, sqldataconnstring)
        For ij As Integer = 0 To adotree.Rows.Count - 1

            ' If the query returns no rows, ID_STR_NAME stays Nothing. VB string comparison treats
            ' Nothing as equal to "", so with a blank ID_STR_loca the Else branch runs and adding
            ' is enabled.
            ID_STR_NAME = "tree_id" & Trim(Str(adotree.Rows(ij)("id")))

            s = "tree_id" & Trim(Str(adotree.Rows(ij)("id")))
            nodex = TreeView1.Nodes.Add(s, Trim(adotree.Rows(ij)("姓名")))

        Next
        adotree.Dispose()
        ' From here on, errors are skipped. If the key is not in the tree, First throws and re
        ' stays Nothing, so no record gets selected.
        On Error Resume Next
        If Trim(ID_STR_loca) <> "" Then ID_STR_NAME = ID_STR_loca
        If ID_STR_NAME <> "" Then

            Dim objnodeC() As TreeNode = TreeView1.Nodes.Find(ID_STR_NAME, True)
            Dim re As TreeNode = objnodeC.First
            On Error Resume Next
            ' Every node is added at the root, so Parent is Nothing and both Expand calls raise
            ' errors that are skipped. Setting SelectedNode then raises TreeView1_AfterSelect,
            ' which loads the record into the form.
            re.Parent.Expand()
            re.Parent.Parent.Expand()
            TreeView1.SelectedNode = re

        Else
            MY_ADD.Enabled = True
            MY_CLEA.Enabled = False
        End If
        ID_STR_NAME = ""
    End Sub
	
	''' <summary>
	''' Fills CoBKIM from table NEJ and objpbj from the 班数 count in the first PBJ row, then builds
	''' the tree. If either table is empty, a message is shown and loading stops, leaving the tree
	''' empty.
	''' </summary>
	Private Sub MY_NEJ_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        my_sql = "SELECT * FROM NEJ "
        CoBKIM.Items.Clear()
        adonej = READTABLE(my_sql, sqldataconnstring)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            For my_i As Integer = 0 To adonej.Rows.Count - 1
                CoBKIM.Items.Add(Trim(adonej.Rows(my_i)("年级")))
            Next
        End If
        If Not IsDBNull(adonej.Rows(0)("年级")) Then
            CoBKIM.Text = Trim(adonej.Rows(0)("年级"))
        End If
        my_sql = "SELECT * FROM PBJ "
        objpbj.Items.Clear()
        adonej = READTABLE(my_sql, sqldataconnstring)
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入班级数据")
            Exit Sub
        End If
        If adonej.Rows.Count <> 0 Then
            ' A 班数 of 3 produces the items "(1)", "(2)" and "(3)", which are the suffixes expected
            ' at the end of 班别 values.
            Dim mypbjn As Integer = adonej.Rows(0)("班数")
            Dim xi As Integer = 0
            For xi = 1 To mypbjn
                objpbj.Items.Add("(" & xi & ")")
            Next
            ' Selecting index 0 raises objpbj_SelectedIndexChanged, which already runs tree11
            ' once. ID_STR_loca is then cleared and the tree is rebuilt so that the newest record
            ' gets selected.
            objpbj.SelectedIndex = 0
        End If
        ID_STR_loca = ""
        tree11()
        ' The fields stay read-only until Add or Edit unlocks them.
        ADDTYBT(False)
	End Sub
	
    ''' <summary>
    ''' Setting MY_addiw to True tells MY_SAVE_Click to insert a new row rather than update ID_STR.
    ''' The form is then blanked and unlocked.
    ''' </summary>
    Private Sub MY_ADD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_ADD.Click
        MY_addiw = True
        MY_SAVE.Enabled = True
        MY_EDIT.Enabled = False
        MY_ADD.Enabled = False
        MY_DELE.Enabled = False
        MY_CLEA.Enabled = True
        ADDTYBT(True)
        trimtext()
	End Sub
	
    ''' <summary>
    ''' Acts as a cancel: it relocks the fields and rereads record ID_STR from the database,
    ''' discarding unsaved edits. If no row matches, the form is blanked and only Add stays enabled.
    ''' </summary>
    Private Sub MY_CLEA_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_CLEA.Click

        MY_EDIT.Enabled = False
        MY_CLEA.Enabled = False
        MY_ADD.Enabled = True
        MY_SAVE.Enabled = False
        ADDTYBT(False)
        my_sql = "SELECT * FROM XSXJ WHERE ID=" & ID_STR
        PRINTDATATAB = Nothing
        On Error Resume Next
		adonej = READTABLE(my_sql, sqldataconnstring)
        If adonej.Rows.Count <> 0 Then
            typedata(adonej)
            ID_STR = adonej.Rows(0)("ID")
            PRINTDATATAB = adonej
            nodexsname = adonej.Rows(0)("姓名")
            MY_EDIT.Enabled = True
            MY_DELE.Enabled = True
        Else
            trimtext()
            MY_EDIT.Enabled = False
            MY_ADD.Enabled = True
            MY_DELE.Enabled = False
        End If
        adonej.Dispose()
    End Sub
	
    ''' <summary>
    ''' Deletes record ID_STR after a Yes answer. On success, ID_STR_loca moves to the key of the
    ''' node just above, so tree11 selects it. For the first node, PrevNode is Nothing, so that line
    ''' errors and is skipped; pp stays Nothing, Trim turns it into "", and tree11 falls back to the
    ''' newest record.
    ''' </summary>
    Private Sub MY_DELE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_DELE.Click
        Dim pp As Object
        If MsgBox("是否删除" & nodexsname & "本记录", MsgBoxStyle.YesNo, "删除") = MsgBoxResult.Yes Then
            my_sql = "DELETE FROM XSXJ WHERE ID=" & ID_STR
            If INSERTTABLE(my_sql, sqldataconnstring) = True Then
                On Error Resume Next
                pp = TreeView1.Nodes.Item(ID_STR_loca).PrevNode.Name
                ID_STR_loca = Trim(pp)
                MsgBox("成功删除")
            Else
                MsgBox("不能删除")
            End If

        End If
        adonej.Dispose()
        trimtext()
        tree11()
	End Sub
	
    ''' <summary>
    ''' Unlocks the fields with MY_addiw set to False, so MY_SAVE_Click updates the existing row
    ''' ID_STR instead of inserting a new one.
    ''' </summary>
    Private Sub MY_EDIT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_EDIT.Click
        ADDTYBT(True)
        MY_addiw = False
        MY_SAVE.Enabled = True
        MY_ADD.Enabled = False
        MY_EDIT.Enabled = False
        MY_DELE.Enabled = False
        MY_CLEA.Enabled = True
    End Sub

    ''' <summary>
    ''' A name is required. For a new record, the ID=0 query is used only for its XSXJ column
    ''' layout. Rows.Clear drops anything it returned, so XSXJ_TABL receives just the new row
    ''' together with the True flag.
    ''' </summary>
    Private Sub MY_SAVE_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MY_SAVE.Click
        If xsname.Text = "" Then
            MsgBox("请输入姓名")
            Exit Sub
        End If
        ADDTYBT(False)
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
        My_func = True
        If MY_addiw Then
            my_sql = "SELECT * FROM XSXJ WHERE ID=0"

            adonej = READTABLE(my_sql, sqldataconnstring)
            Dim adoNEWx As DataRow = adonej.NewRow
            With adoNEWx
                .Item("姓名") = Trim(xsname.Text)
                .Item("性别") = Trim(XSSB.Text)
                .Item("班别") = Trim(CoBKIM.Text) & Trim(objpbj.Text)
                .Item("出生") = Trim(xssy.Text)
                .Item("住址") = Trim(XSAD.Text)
                .Item("父母") = Trim(xsyz.Text)
                .Item("电话") = Trim(XSTC.Text)
                .Item("类别") = 0
                If Not IsDBNull(xsimage.Image) Then .Item("相片") = imagegobyte(xsimage.Image)
            End With
            adonej.Rows.Clear()
            adonej.Rows.Add(adoNEWx)
            If XSXJ_TABL(adonej, sqldataconnstring, True) = True Then
                Dim adoid_str As String = Trim(xsname.Text)
                ' Reads back rows with the same class and name, highest ID first, to find the new
                ' record's id. That id goes into ID_STR_loca so tree11 selects it. If names
                ' repeat, the newest row wins.
                my_sql = "SELECT * FROM XSXJ WHERE 班别='" & Replace(mynej, "'", "''") & "' AND 姓名='" & Replace(adoid_str, "'", "''") & "' AND 类别=0 ORDER BY ID DESC"
                Dim pp As DataTable
                On Error Resume Next
                pp = READTABLE(my_sql, sqldataconnstring)
                If pp.Rows.Count <> 0 Then
                    ID_STR_loca = "tree_id" & Trim(Str(pp.Rows(0)("id")))
                End If
                pp.Dispose()
                MsgBox("新增数据成功存入", , "成功存库")
            Else
                MsgBox("新增数据不能存入", , "错误")
            End If
        Else
            ' The update path edits Rows(0) of record ID_STR in place and passes the table to
            ' XSXJ_TABL with False.
            my_sql = "SELECT * FROM XSXJ WHERE ID=" & ID_STR
            adonej = READTABLE(my_sql, sqldataconnstring)
            With adonej.Rows(0)
                .Item("姓名") = Trim(xsname.Text)
                .Item("性别") = Trim(XSSB.Text)
                .Item("班别") = Trim(CoBKIM.Text) & Trim(objpbj.Text)
                .Item("出生") = Trim(xssy.Text)
                .Item("住址") = Trim(XSAD.Text)
                .Item("父母") = Trim(xsyz.Text)
                .Item("电话") = Trim(XSTC.Text)
                .Item("类别") = 0
                If Not IsDBNull(xsimage.Image) Then .Item("相片") = imagegobyte(xsimage.Image)
            End With
            If XSXJ_TABL(adonej, sqldataconnstring, False) = True Then
                MsgBox("数据成功更新", , "成功存库")
            Else
                MsgBox("数据不能更新", , "错误")
            End If
        End If

        MY_SAVE.Enabled = False

        ' The rebuild reselects ID_STR_loca, which is set by the insert above or by the last tree
        ' selection. Its AfterSelect then reloads the stored values into the form.
        tree11()

    End Sub

    ''' <summary>
    ''' Mid from position 8 skips the seven characters of "tree_id", so "tree_id42" gives Val 42. A
    ''' found row becomes the current record (ID_STR, ID_STR_loca, nodexsname) and PRINTDATATAB for
    ''' Button5. Either way, the form ends read-only with Add enabled.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim tn As TreeNode = e.Node
        My_func = True
        my_sql = "SELECT * FROM XSXJ WHERE ID=" & Val(Mid(tn.Name, 8)) & " AND 类别=0"
        On Error Resume Next
        PRINTDATATAB = Nothing
        adonej = READTABLE(my_sql, sqldataconnstring)
        If adonej.Rows.Count <> 0 Then
            typedata(adonej)
            ID_STR_loca = "tree_id" & Trim(Str(adonej.Rows(0)("id")))
            ID_STR = adonej.Rows(0)("ID")
            nodexsname = adonej.Rows(0)("姓名")
            MY_EDIT.Enabled = True
            MY_DELE.Enabled = True
            PRINTDATATAB = adonej

        Else
            trimtext()
            ADDTYBT(False)
            MY_EDIT.Enabled = False
            MY_DELE.Enabled = False

        End If
        ADDTYBT(False)
        MY_ADD.Enabled = True
        adonej.Dispose()
    End Sub
	
    ''' <summary>
    ''' Empties every input, including the picture. XSLB is cleared by Text here, not by
    ''' SelectedIndex.
    ''' </summary>
    Public Sub trimtext()
        xsname.Text = ""
        XSSB.Text = ""
        xssy.Text = ""
        xsyz.Text = ""
        XSAD.Text = ""
        XSTC.Text = ""
        XSLB.Text = ""
        xsimage.Image = Nothing
    End Sub
	
    ''' <summary>
    ''' True unlocks the six student inputs. XSLB stays disabled in both branches, and saves always
    ''' write 类别 as 0.
    ''' </summary>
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
	
    ''' <summary>
    ''' Returns True when tystr contains at least one "$". Mid is 1-based, so i + 1 walks positions
    ''' 1 to Length. An empty string skips the loop and returns False.
    ''' </summary>
    Function checkstr(ByVal tystr As String) As Boolean
        Dim okstr As Boolean = False
        Dim tch As String
        Dim i As Integer

        For i = 0 To tystr.Length - 1
            tch = ""
            tch = Mid(tystr, i + 1, 1)
            If tch = "$" Then okstr = True
        Next
        checkstr = okstr

    End Function

    ''' <summary>
    ''' Fills the inputs from Rows(0), so callers check Rows.Count first. A DBNull text becomes ""
    ''' and a DBNull 相片 clears the picture. XSLB is first set to index 1 and then to the stored 类别
    ''' value, which rows from this form hold as 0.
    ''' </summary>
    Public Sub typedata(ByVal objdatatab As DataTable)
        XSLB.SelectedIndex = 1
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
        If Not IsDBNull(objdatatab.Rows(0)("类别")) Then
            XSLB.SelectedIndex = objdatatab.Rows(0)("类别")
        Else
            XSLB.Text = ""
        End If

        If Not IsDBNull(objdatatab.Rows(0)("相片")) Then
            Dim ii As Image = mybypegoimage(objdatatab.Rows(0)("相片"))
            xsimage.Image = ii
        Else
            xsimage.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Choosing another grade rebuilds the list for the new class key.
    ''' </summary>
    Private Sub CoBKIM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoBKIM.SelectedIndexChanged
        tree11()
    End Sub

    ''' <summary>
    ''' Choosing another class number rebuilds the list for the new class key.
    ''' </summary>
    Private Sub objpbj_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles objpbj.SelectedIndexChanged
        tree11()
    End Sub

    ''' <summary>
    ''' Loads a picture file and shows the result of imagegonew at the width of xsimage. tmp is
    ''' disposed when the Using block ends, so the control relies only on the image that imagegonew
    ''' returns.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CommonDialog1Open.Filter = "JPG文件|*.JPG|BMP文件|*.BMP|PNG文件|*.PNG|Icon文件|*.ICO"
        Dim Rtn As DialogResult
        Rtn = CommonDialog1Open.ShowDialog
        If Rtn = Windows.Forms.DialogResult.OK Then
            If CommonDialog1Open.FileName <> "" Then
                Using tmp As Image = System.Drawing.Image.FromFile(CommonDialog1Open.FileName, False)
                    xsimage.Image = imagegonew(tmp, xsimage.Width)
                End Using
            End If


        End If
        CommonDialog1Open.Dispose()
    End Sub

    ''' <summary>
    ''' Imports rows for the current class from a workbook. OPEXCELGODATATAB returns Nothing after a
    ''' read error, which stops here, and an empty table, which shows a message. The class is
    ''' re-queried for each sheet row, so a name already stored, or repeated earlier in the same
    ''' sheet, is not inserted twice. Re-importing the same sheet therefore adds nothing.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
        Dim datatab As New DataTable("NEWMYEXCEL1")

        datatab = OPEXCELGODATATAB(mynej)
        If datatab Is Nothing Then Exit Sub
        If datatab.Rows.Count = 0 Then
            MsgBox("无" & mynej & "学生信息")
            Exit Sub
        End If
        If MsgBox("是否导入" & mynej & CStr(datatab.Rows.Count) & "个学生的信息", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub


        Try

            Dim I As Integer = 0
            Dim CHECKnew As Boolean = True

            ProgressBar1.Value = 0
            For I = 0 To datatab.Rows.Count - 1
                ' Row 5 of 20 gives 5 / 20 * 100 = 25. The Double is converted to Integer on
                ' assignment, and 100 is set once the loop ends.
                ProgressBar1.Value = I / datatab.Rows.Count * 100
                CHECKnew = True
                If Not IsDBNull(datatab.Rows(I)("姓名")) Then
                    If Trim(datatab.Rows(I)("姓名")) = "" Then
                        Continue For
                    End If
                    my_sql = "SELECT * FROM XSXJ WHERE 班别='" & Replace(mynej, "'", "''") & "' AND 类别=0"
                    Dim mykkk As DataTable = READTABLE(my_sql, sqldataconnstring)
                    For ki As Integer = 0 To mykkk.Rows.Count - 1
                        If Trim(mykkk.Rows(ki)("班别")) = Trim(mynej) And Trim(mykkk.Rows(ki)("姓名")) = Trim(datatab.Rows(I)("姓名")) Then
                            mykkk.Dispose()
                            CHECKnew = False
                            Exit For
                        End If
                    Next
                    mykkk.Dispose()
                    ' Every column of the imported table is a String, with "" for empty cells, so
                    ' Trim here never receives DBNull.
                    my_sql = "INSERT INTO XSXJ (班别,姓名,类别,出生,父母,电话,住址,性别)VALUES ('" & Replace(Trim(mynej), "'", "''") & "','" _
                    & Replace(Trim(datatab.Rows(I)("姓名")), "'", "''") & "',0,'" _
                     & Replace(Trim(datatab.Rows(I)("出生")), "'", "''") & "','" _
                     & Replace(Trim(datatab.Rows(I)("父母")), "'", "''") & "','" _
                     & Replace(Trim(datatab.Rows(I)("电话")), "'", "''") & "','" _
                     & Replace(Trim(datatab.Rows(I)("住址")), "'", "''") & "','" _
                     & Replace(Trim(datatab.Rows(I)("性别")), "'", "''") & "' )"
                    If CHECKnew = True Then INSERTTABLE(my_sql, sqldataconnstring)
                End If


            Next

            ProgressBar1.Value = 100

            MsgBox("成功导入学生信息")
        Catch exc As Exception
            MsgBox(exc.Message)
        End Try
        tree11()
    End Sub

    ''' <summary>
    ''' Asks for a workbook, reads it with btnImportexcel, checks its header row and returns only
    ''' rows whose 班别 equals checkpbj. It returns an empty table on cancel or on missing headers,
    ''' and Nothing when reading throws.
    ''' </summary>
    Public Function OPEXCELGODATATAB(ByVal checkpbj As String) As DataTable
        Dim datatab As New DataTable
        Dim datatab1 As New DataTable("NEWMYEXCEL1")
        Dim myopfile As OpenFileDialog
        myopfile = New OpenFileDialog
        myopfile.Filter = "Excel|*.xl*"
        Dim Rtn As DialogResult
        Rtn = myopfile.ShowDialog
        If Rtn = Windows.Forms.DialogResult.Cancel Then
            Return datatab1
        End If

        Dim fileaddax As String = myopfile.FileName
        Try
            datatab1 = btnImportexcel(fileaddax)
        Catch exc As Exception
            MsgBox(exc.Message)
            Return Nothing
        End Try

        If datatab1.Rows.Count = 0 Then Return datatab
        For I As Integer = 0 To datatab1.Columns.Count - 1
            ' A header equal to "F" plus the 1-based column position is treated as unnamed and
            ' skipped, so a third column named "F3" is dropped.
            If IsDBNull(datatab1.Columns(I).ColumnName) Or datatab1.Columns(I).ColumnName = "F" & Trim(Str(I + 1)) Then
                Continue For
            Else
                datatab.Columns.Add(Trim(datatab1.Columns(I).ColumnName), GetType(String))
            End If
        Next

        Dim MYCOLNAME As String = ""
        ' VB sizes this array with Count as its upper bound, so it holds one more element than
        ' there are columns, and the last one is never filled.
        Dim MYCOLNAMESTR(datatab1.Columns.Count) As String
        For i As Integer = 0 To datatab1.Columns.Count - 1
            MYCOLNAMESTR(i) = Trim(datatab1.Columns(i).ColumnName)
        Next
        Dim CHECKcol As Boolean = False
        For i As Integer = 0 To datatab1.Columns.Count - 1
            If MYCOLNAMESTR(i) = "班别" Then
                CHECKcol = True
                Exit For
            Else
                CHECKcol = False
            End If
        Next
        If CHECKcol = False Then
            MsgBox("Excel第一行没有 班别 列,请增加此列.请注意班别的录入如:初三(1),高二(12),不是初三[1]等")
            Return datatab
        End If

        ' Besides 班别, all six of these headers must exist. The first one missing stops the import
        ' with a message naming it.
        Dim mychecklie() As String = {"姓名", "性别", "出生", "父母", "电话", "住址"}
        For i As Integer = 0 To mychecklie.Length - 1
            CHECKcol = False
            For ii As Integer = 0 To datatab1.Columns.Count - 1
                If Trim(MYCOLNAMESTR(ii)) = Trim(mychecklie(i)) Then
                    CHECKcol = True
                    Exit For
                Else
                    CHECKcol = False
                End If
            Next
            If CHECKcol = False Then
                MsgBox("Excel中第一行没有 " & mychecklie(i) & "  列,请增加此列")
                Return datatab
            End If

        Next
        ' Rows are matched against checkpbj only after repldatanej has processed the table.
        datatab1 = repldatanej(datatab1)

        For ii As Integer = 0 To datatab1.Rows.Count - 1
            If Not IsDBNull(datatab1.Rows(ii)("班别")) And Not IsDBNull(datatab1.Rows(ii)("姓名")) Then
                If Trim(datatab1.Rows(ii)("班别")) = Trim(checkpbj) And Trim(datatab1.Rows(ii)("姓名")) <> "" Then
                    Dim adoNEWx As DataRow = datatab.NewRow
                    Dim kk As Integer = 0
                    Dim J As Integer = 0
                    ' kk advances only for kept columns, so it stays aligned with datatab, whose
                    ' columns were added in the same order under the same skip rule. For example,
                    ' with 班别, F2, 姓名, 班别 goes to kk 0 and 姓名 to kk 1.
                    For J = 0 To datatab1.Columns.Count - 1
                        If IsDBNull(datatab1.Columns(J).ColumnName) Or datatab1.Columns(J).ColumnName = "F" & Trim(Str(J + 1)) Then Continue For
                        If Not IsDBNull(datatab1.Rows(ii)(J)) Then
                            adoNEWx(kk) = CStr(datatab1.Rows(ii)(J))

                        Else
                            adoNEWx(kk) = ""
                        End If
                        kk = kk + 1


                    Next
                    datatab.Rows.Add(adoNEWx)

                End If
            End If
        Next


        Return datatab
    End Function

    ''' <summary>
    ''' Exports the current class, using the seven columns that the importer expects, to
    ''' btnExporttoexcel under the title mynej plus "班学生信息". An empty class stops with a message.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
        my_sql = "SELECT 班别,姓名,性别,出生,父母,电话,住址 FROM XSXJ WHERE 班别='" & Replace(mynej, "'", "''") & "' AND 类别=0"
        Dim adoimp As DataTable = READTABLE(my_sql, sqldataconnstring)

        If adoimp.Rows.Count = 0 Then
            MsgBox("无" & mynej & "学生信息")
            Exit Sub
        End If
        If MsgBox("是否导出 " & mynej & CStr(adoimp.Rows.Count) & " 个学生信息", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        btnExporttoexcel(adoimp, mynej & "班学生信息")

    End Sub

    ''' <summary>
    ''' Sets the shared MY_Boolean_NAME before TCPIMAGE is shown.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        MY_Boolean_NAME = "MY_XSXJ_IMAGE"
        TCPIMAGE.Show()
    End Sub

    ''' <summary>
    ''' Binds the class rows to an unshown DataGridView and hands it to MYP for a print preview,
    ''' with a 90 row zoom and a title built from the class key.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
        my_sql = "SELECT 班别,姓名,性别,出生,父母,电话,住址 FROM XSXJ WHERE 班别='" & Replace(mynej, "'", "''") & "' AND 类别=0"
        Dim adoimp As DataTable = READTABLE(my_sql, sqldataconnstring)

        If adoimp.Rows.Count = 0 Then
            MsgBox("无" & mynej & "学生信息")
            Exit Sub
        End If

        If MsgBox("是否打印 " & mynej & " 学生花名册", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If


        Dim mydata As New DataGridView
        mydata.Height = 300
        mydata.Width = 700
        mydata.DataSource = adoimp
        MYP.Rowzoom = 90
        MYP.Title = mynej & "花名册"
        MYP.MyDataGridView = mydata
        MYP.PrintPreview()

    End Sub

    ''' <summary>
    ''' With CheckBox1 checked, PRINTDATATAB is replaced by the whole class; otherwise it holds the
    ''' record last selected. RadioButton1 adds a 校名 column filled with schoolname before MY_REPORT
    ''' opens. PRINTDATATAB is cleared afterwards, so the next print needs a fresh selection or the
    ''' checkbox.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        If CheckBox1.Checked Then
            mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
            my_sql = "SELECT * FROM XSXJ WHERE 班别='" & Replace(mynej, "'", "''") & "' AND 类别=0"
            PRINTDATATAB = READTABLE(my_sql, sqldataconnstring)
        End If


        If IsNothing(PRINTDATATAB) Then
            MsgBox("请选择学生")
            Exit Sub
        End If
        If PRINTDATATAB.Rows.Count = 0 Then
            MsgBox("请选择学生")
            Exit Sub
        End If
        If RadioButton1.Checked Then
            MY_PRINT_ROPOTR_NAME = "学生校卡报表"
            PRINTDATATAB.Columns.Add("校名", System.Type.GetType("System.String"))
            For ij As Integer = 0 To PRINTDATATAB.Rows.Count - 1
                PRINTDATATAB.Rows(ij)("校名") = schoolname
            Next
        Else
            MY_PRINT_ROPOTR_NAME = "学生基本信息报表"
        End If

        MY_REPORT.ShowDialog()
        PRINTDATATAB = Nothing

    End Sub

    ''' <summary>
    ''' Writes an import template. The ID=0 query supplies the seven column headers that
    ''' OPEXCELGODATATAB checks for, one sample row shows the expected formats, and btnExporttoexcel
    ''' writes it out.
    ''' </summary>
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        my_sql = "SELECT 班别,姓名,性别,出生,父母,电话,住址 FROM XSXJ WHERE ID=0"

        Dim adoimp As DataTable = READTABLE(my_sql, sqldataconnstring)
        Dim adoNEWx As DataRow = adoimp.NewRow

        adoNEWx("班别") = "初一(1)"
        adoNEWx("姓名") = "张三"
        adoNEWx("性别") = "男"
        adoNEWx("出生") = "2023.01.14"
        adoNEWx("父母") = "张大三"
        adoNEWx("电话") = "13500000000"
        adoNEWx("住址") = "张家村XX号"

        adoimp.Rows.Add(adoNEWx)

        btnExporttoexcel(adoimp, "导入学生信息模板")

    End Sub
End Class

''' <summary>
''' This form lets the user choose a grade and class, loaded from the NEJ and PBJ tables at startup,
''' and then fill a grid with one of three record sets picked by radio buttons: current students of
''' that class, graduates of that class for a given year, or all teachers. Each successful query
''' also builds the title string PRINTSTR. The preview and print buttons copy that title, the grid
''' and a row zoom value into MYP. A query must therefore run before printing, or the title stays
''' empty or belongs to the last successful query.
''' </summary>
Public Class MY_PRINT

    ''' <summary>
    ''' An unsuccessful query clears the grid but leaves this title unchanged.
    ''' </summary>
    Dim PRINTSTR As String = ""

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        MYP.PrintPreviewFont()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        MYP.PageSetup()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        MYP.PrintName()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' Val reads only the leading number, so "20x" gives 20 and empty text gives 0.
        MYP.Rowzoom = CInt(Val(Trim(ComboBox1.Text)))
        MYP.Title = PRINTSTR
        MYP.MyDataGridView = DataGridView1
        MYP.PrintPreview()
    End Sub

    Private Sub MY_PRINT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mydatenow As Date
        Dim mynddv As Integer

        mydatenow = Date.Now
        mynddv = mydatenow.Year

        ' The current year is the default graduation year for the graduate query.
        TextBox1.Text = CStr(mynddv)
        my_sql = "SELECT * FROM NEJ "
        CoBKIM.Items.Clear()
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        ' When NEJ has no rows, PBJ is never read, so the class list stays empty.
        If adonej.Rows.Count = 0 Then
            MsgBox("请输入年级数据")
        Else
            If adonej.Rows.Count <> 0 Then
                Dim I As Integer
                For I = 0 To adonej.Rows.Count - 1
                    If Not IsDBNull(adonej.Rows(I).Item("年级")) Then CoBKIM.Items.Add(Trim(CStr(adonej.Rows(I).Item("年级"))))
                Next I
            End If
            ' The first grade row becomes the default selection, unless its grade is null.
            If Not IsDBNull(adonej.Rows(0).Item("年级")) Then
                CoBKIM.Text = Trim(CStr(adonej.Rows(0).Item("年级")))
            End If
            my_sql = "SELECT * FROM PBJ "
            objpbj.Items.Clear()
            adonej = READTABLE(my_sql, SQLDATACONNSTRING)
            If adonej.Rows.Count = 0 Then
                MsgBox("请输入班级数据")
            Else
                If adonej.Rows.Count <> 0 Then
                    Dim J, K As Integer
                    ' The class count comes only from PBJ's first row. For example, 3 fills the
                    ' list with "(1)", "(2)" and "(3)".
                    J = CInt(adonej.Rows(0).Item("班数"))
                    For K = 1 To J
                        objpbj.Items.Add("(" & CStr(K) & ")")
                    Next K
                    objpbj.SelectedIndex = 0
                End If
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim mydatatable As DataTable = Nothing
        Dim mynNYEAR As Integer
        If RB1.Checked = True Then
            ' The class key is the grade text followed by the class label, such as "(2)". Single
            ' quotes are doubled so the value stays one SQL literal.
            mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
            ' Category 0 selects students still enrolled. The graduate query uses category 1 and a
            ' matching graduation year.
            my_sql = "SELECT 班别,姓名,性别,出生,父母,电话,住址 FROM XSXJ WHERE 班别='" & Replace(mynej, "'", "''") & "' AND 类别=0"
            mydatatable = READTABLE(my_sql, SQLDATACONNSTRING)
            If mydatatable.Rows.Count = 0 Then
                MsgBox("无" & mynej & "学生信息")
                DataGridView1.DataSource = Nothing
                Exit Sub
            End If
            PRINTSTR = schoolname & mynej & "学生信息表"
        End If
        If RB2.Checked = True Then
            mynej = Trim(CoBKIM.Text) & Trim(objpbj.Text)
            ' Empty or non-numeric year text is reported and stops the query, whereas the row-height box goes
            ' through Val and falls back to 0.
            If Not Integer.TryParse(Trim(TextBox1.Text), mynNYEAR) Then
                MsgBox("请输入正确的毕业年份")
                Exit Sub
            End If
            my_sql = "SELECT 班别,姓名,性别,出生,父母,电话,住址,毕业时间,毕业去向 FROM XSXJ WHERE 班别='" & Replace(mynej, "'", "''") & "' AND 类别=1 AND 毕业时间=" & CStr(mynNYEAR)
            mydatatable = READTABLE(my_sql, SQLDATACONNSTRING)
            If mydatatable.Rows.Count = 0 Then
                MsgBox("无" & mynej & "毕业学生信息")
                DataGridView1.DataSource = Nothing
                Exit Sub
            End If
            PRINTSTR = schoolname & Trim(TextBox1.Text) & "届" & mynej & "毕业生信息表"
        End If
        ' If no radio button is checked, mydatatable stays Nothing and the grid is cleared.
        If RB3.Checked = True Then
            my_sql = "SELECT 姓名,身份证号,性别,出生,电话,职称,专业,学历,毕业院校 FROM JSDATA "
            mydatatable = READTABLE(my_sql, SQLDATACONNSTRING)
            If mydatatable.Rows.Count = 0 Then
                DataGridView1.DataSource = Nothing
                MsgBox("无教师信息")
                Exit Sub
            End If

            PRINTSTR = schoolname & "教师信息表"
        End If
        DataGridView1.DataSource = mydatatable
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' This uses the same setup as the preview button but sends the grid straight to the
        ' printer.
        MYP.Rowzoom = CInt(Val(Trim(ComboBox1.Text)))
        MYP.Title = PRINTSTR
        MYP.MyDataGridView = DataGridView1
        MYP.Print()
    End Sub
End Class

' Loads one class prefix's scores for a chosen year, term and exam type into the grid, taking its
' column list from the subject table KM. It also returns the first table name found in an Excel
' file. loadqsdata sets the shared fields adonej and publdatatab, and redexcelname picks its OLE
' DB provider from the shared myexceltype.
Imports System.Data.OleDb

Partial Class QSSCRFR
    Inherits System.Windows.Forms.Form

    Private Sub loadqsdata()
        Dim adotable As DataTable
        mynej = Trim(NEJBOX.Text)
        Dim myxnd, MYEXAMSSS, myxq As String
        myxnd = Trim(XYDCOMM.Text)
        MYEXAMSSS = Trim(kscass.Text)
        myxq = Trim(xqcass.Text)
        ' Two fixed columns come first, then one column per KM row's 科目 value, so subjects 语文 and
        ' 数学 give "姓名,班别,语文,数学".
        Dim mytit As String = "姓名,班别"
        my_sql = "SELECT * FROM KM "
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            Dim myi As Integer
            For myi = 0 To adonej.Rows.Count - 1
                mytit = mytit + "," + Trim(adonej.Rows(myi)("科目"))
            Next
        Else
            MsgBox("请先录入科目")
            Exit Sub
        End If
        ' Each filter value has its single quotes doubled, and 班别 matches by prefix through LIKE.
        my_sql = "SELECT " + mytit + "  FROM XSQS where 班别 LIKE '" + Replace(mynej, "'", "''") + "%' " & _
                        " AND 学年度='" + Replace(myxnd, "'", "''") + "' AND 学期='" + Replace(myxq, "'", "''") + "' AND 考试类型='" + Replace(MYEXAMSSS, "'", "''") + "'"
        adotable = READTABLE(my_sql, SQLDATACONNSTRING)
        If adotable.Rows.Count = 0 Then
            DataGridView1.DataSource = Nothing
            MsgBox("库中无" + mynej + myxnd + myxq + MYEXAMSSS + "成绩数据")
            Exit Sub
        Else
            ProgressBar1.Visible = True
            ProgressBar1.Value = 50
            ' The grid and publdatatab get the table that repldatanej returns, not the raw query
            ' table.
            publdatatab = repldatanej(adotable)
            adotable.Dispose()
            DataGridView1.DataSource = publdatatab
            ProgressBar1.Value = 100
            ProgressBar1.Visible = False
            Label9.Text = "原成绩表"
        End If
    End Sub

    Private Function redexcelname(ByVal MYEXCLFILE As String) As String
        Dim schemaTable As New DataTable
        Dim connectionString As String = "" & _
        "Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "Data Source=" + MYEXCLFILE + ";" & _
        "Extended Properties=Excel 8.0;"
        ' Jet with Excel 8.0 is the default; only "Excel 12.0" switches to the ACE provider.
        If myexceltype = "Excel 8.0" Then
            connectionString = "" & _
                   "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                   "Data Source=" + MYEXCLFILE + ";" & _
                   "Extended Properties=Excel 8.0;"
        End If
        If myexceltype = "Excel 12.0" Then
            connectionString = "" & _
               "Provider=Microsoft.ACE.OLEDB.12.0;" & _
               "Data Source=" + MYEXCLFILE + ";" & _
               "Extended Properties=Excel 12.0;"
        End If
        Dim olecon As New OleDbConnection(connectionString)
        Try
            Dim i As Integer
            olecon.Open()
            olecon.GetSchema("Tables")
            schemaTable = olecon.GetOleDbSchemaTable( _
                                 OleDbSchemaGuid.Tables, _
                                 New Object() {Nothing, Nothing, Nothing, "TABLE"})
            olecon.Close()
        Catch ex As System.Exception
            MsgBox(ex.Message)
            olecon.Close()
            ' A failure to open or read the schema shows the message and returns an empty string.
            Return ""
        End Try
        ' Only the first listed table's name is returned.
        Return schemaTable.Rows(0)("TABLE_NAME")
    End Function

End Class

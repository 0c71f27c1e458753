' Loads grade data from an Excel workbook into the form's grid. loadqsdata takes a table from
' newOPEXCELGODATATAB, passes it through repldatanej, stores the result in the shared publdatatab
' and binds it to DataGridView1. redexcelname opens the workbook over OLE DB and returns the first
' table name its schema lists.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Partial Public Class EXCELQSSCRFR
    Inherits System.Windows.Forms.Form

    Private Sub loadqsdata()
        Dim datatab As DataTable = newOPEXCELGODATATAB()

        ' An empty table clears the grid and exits before publdatatab is reassigned, so that field
        ' keeps its previous table.
        If datatab.Rows.Count = 0 Then
            DataGridView1.DataSource = Nothing
            MsgBox("Excel文件中无" + mynej + "成绩数据")

            Exit Sub
        End If
        ProgressBar1.Visible = True
        ProgressBar1.Value = 50
        publdatatab = repldatanej(datatab)
        ' The source table is disposed only after repldatanej has returned its result.
        datatab.Dispose()
        DataGridView1.DataSource = publdatatab
        ProgressBar1.Value = 100
        ProgressBar1.Visible = False
        Label9.Text = "原成绩表"
    End Sub

    Private Function redexcelname(MYEXCLFILE As String) As String


        Dim objTableDt As New DataTable
        ' Jet with Excel 8.0 stays the default when myexceltype matches neither value checked
        ' below.
        Dim s As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + MYEXCLFILE + ";Extended Properties=Excel 8.0;"

        If myexceltype = "Excel 8.0" Then s = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + MYEXCLFILE + ";Extended Properties=Excel 8.0;"
        If myexceltype = "Excel 12.0" Then s = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + MYEXCLFILE + ";Extended Properties=Excel 12.0;"
        Dim objDataConn As New OleDbConnection(s)
        Try
            objDataConn.Open()
            objDataConn.GetSchema("Tables")
            ' The restriction array filters on the fourth schema column, table type, keeping only
            ' rows of type TABLE.
            objTableDt = objDataConn.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, _
                                          New Object() {Nothing, Nothing, Nothing, "TABLE"})
            objDataConn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
            objDataConn.Close()
            ' Exiting here returns Nothing, because the function's result was never assigned.
            Exit Function
        End Try
        redexcelname = objTableDt.Rows(0)("TABLE_NAME")
    End Function

End Class

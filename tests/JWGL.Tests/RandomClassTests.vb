Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

' Excel数据新生入学随机分班 (MY_AUTOFB) by score, through its own buttons on a workbook made here.
Public Class RandomClassTests
    <Fact>
    Public Sub ByScoreTheHighestTotalGoesFirst()
        Dim file As String = Path.Combine(Path.GetTempPath(), "jwgl-i18-新生.xls")
        Dim book As New HSSFWorkbook()
        Dim sheet As ISheet = book.CreateSheet("新生")
        Dim rows()() As Object = {New Object() {"姓名", "性别", "班别", "总分"}, New Object() {"甲", "男", "", 95},
                                  New Object() {"乙", "男", "", 298}, New Object() {"丙", "男", "", 150}, New Object() {"丁", "女", "", 200}}
        For r As Integer = 0 To rows.Length - 1
            Dim row As IRow = sheet.CreateRow(r)
            For c As Integer = 0 To 3
                If TypeOf rows(r)(c) Is String Then row.CreateCell(c).SetCellValue(CStr(rows(r)(c))) Else row.CreateCell(c).SetCellValue(CDbl(rows(r)(c)))
            Next
        Next
        Using fs As New FileStream(file, FileMode.Create)
            book.Write(fs)
        End Using
        Using f As New MY_AUTOFB
            f.Show()
            Dialogs.Choosing(file, Sub() f.Button1.PerformClick())
            f.TextBox1.Text = "3"
            f.RadioButton3.Checked = True
            f.Button3.PerformClick()
            Dim placed As DataTable = f.DataGridView1.DataSource
            Assert.Equal({"初一(3)", "初一(1)", "初一(2)"}, placed.Rows.Cast(Of DataRow)().Take(3).Select(Function(r) r("班别")))
        End Using
    End Sub
End Class

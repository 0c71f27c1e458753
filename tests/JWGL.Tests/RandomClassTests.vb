Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

' Excel数据新生入学随机分班 (MY_AUTOFB), by score and at random, through its own buttons on a workbook made here.
Public Class RandomClassTests
    <Fact>
    Public Sub ByScoreTheHighestTotalGoesFirst()
        ' The header row comes first; 班别 is left empty for every student, and the totals are 95,
        ' 298, 150 and 200.
        Dim rows()() As Object = {New Object() {"姓名", "性别", "班别", "总分"}, New Object() {"甲", "男", "", 95},
                                  New Object() {"乙", "男", "", 298}, New Object() {"丙", "男", "", 150}, New Object() {"丁", "女", "", 200}}
        Dim file As String = Workbook(rows)
        Using f As New MY_AUTOFB
            f.Show()
            Dialogs.Choosing(file, Sub() f.Button1.PerformClick())
            f.TextBox1.Text = "3"
            f.RadioButton3.Checked = True
            f.Button3.PerformClick()
            Dim placed As DataTable = f.DataGridView1.DataSource
            ' Only the first three placed rows are checked, for the 班别 values that three classes
            ' produce.
            Assert.Equal({"初一(3)", "初一(1)", "初一(2)"}, placed.Rows.Cast(Of DataRow)().Take(3).Select(Function(r) r("班别")))
        End Using
    End Sub

    ' 随机分班 of nine students into six classes: each class gets one or two of them.
    <Fact>
    Public Sub AtRandomClassSizesDifferByOneAtMost()
        ' Nine students with totals 101 to 109 and an empty 班别.
        Dim rows As New List(Of Object()) From {New Object() {"姓名", "性别", "班别", "总分"}}
        For i As Integer = 1 To 9
            rows.Add(New Object() {"生" & i, "男", "", 100 + i})
        Next
        Dim file As String = Workbook(rows.ToArray())
        Using f As New MY_AUTOFB
            f.Show()
            Dialogs.Choosing(file, Sub() f.Button1.PerformClick())
            f.TextBox1.Text = "6"
            f.RadioButton1.Checked = True
            f.Button3.PerformClick()
            Dim placed As DataTable = f.DataGridView1.DataSource
            Dim sizes = placed.Rows.Cast(Of DataRow)().GroupBy(Function(r) r("班别")).Select(Function(g) g.Count())
            ' 9 students in 6 classes is 6 × 1 with 3 left over, so three classes hold two
            ' students and three hold one; sorting the sizes makes the check independent of which
            ' classes get the extra student.
            Assert.Equal({1, 1, 1, 2, 2, 2}, sizes.OrderBy(Function(n) n))
        End Using
    End Sub

    ' A workbook of the given rows (the first the header) in the temporary folder.
    Private Shared Function Workbook(ByVal rows()() As Object) As String
        ' A fixed name in the temporary folder, overwritten by each call.
        Dim file As String = Path.Combine(Path.GetTempPath(), "jwgl-新生.xls")
        Dim book As New HSSFWorkbook()
        Dim sheet As ISheet = book.CreateSheet("新生")
        For r As Integer = 0 To rows.Length - 1
            Dim row As IRow = sheet.CreateRow(r)
            For c As Integer = 0 To 3
                ' Strings, including the empty 班别, become text cells and everything else a numeric
                ' cell; columns 0 to 3 are always written, so each row needs at least four
                ' entries.
                If TypeOf rows(r)(c) Is String Then row.CreateCell(c).SetCellValue(CStr(rows(r)(c))) Else row.CreateCell(c).SetCellValue(CDbl(rows(r)(c)))
            Next
        Next
        Using fs As New FileStream(file, FileMode.Create)
            book.Write(fs)
        End Using
        Return file
    End Function
End Class

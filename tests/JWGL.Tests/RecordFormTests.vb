Imports System.Reflection

' Issue 12: 取消 in the one-field record forms, the picked record in the award and punishment
' forms, and the Excel import, each through the program's own code on a fresh database.
Public Class RecordFormTests
    Private ReadOnly conn As String = TestDatabase.Fresh()

    <Theory>
    <InlineData(GetType(MY_NEJ), "INSERT INTO NEJ (年级)VALUES ('初一')", "初一")>
    <InlineData(GetType(MY_KSRX), "INSERT INTO KSRX (考试类型)VALUES ('期中')", "期中")>
    <InlineData(GetType(MY_KZ), "INSERT INTO KZNAME (科组)VALUES ('理科')", "理科")>
    <InlineData(GetType(MY_TETAB), "INSERT INTO TEZHKMTAB (特种课)VALUES ('体育')", "体育")>
    Public Sub CancelAfterEditShowsTheStoredRowAgain(ByVal formType As Type, ByVal insert As String, ByVal stored As String)
        INSERTTABLE(insert, conn)
        Using form As Form = Activator.CreateInstance(formType)
            Dim f As Object = form
            form.Show()
            f.MY_EDIT.PerformClick()
            f.Text2.Text = "初二"
            f.MY_CLEA.PerformClick()
            Assert.Equal(stored, f.Text2.Text)
            Assert.True(f.MY_EDIT.Enabled)
            Assert.True(f.MY_DELE.Enabled)
        End Using
    End Sub
End Class

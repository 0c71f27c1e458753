Imports System.Data.SqlServerCe
Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' A fresh database made from the shipped schema, in DATA beside the tests as the build puts it beside
' the program; Module1 is pointed at it with the connection string that frmLogin builds.
Public Module TestDatabase
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)

    Public Function Fresh() As String
        Directory.CreateDirectory(Path.Combine(Folder, "DATA"))
        File.WriteAllBytes(Path.Combine(Folder, "DATA", "教务管理.SDF"), New Byte() {})
        Module1.TCPSERVERorSQLSERVER = False
        Module1.SQLDATACONNSTRING = "Data Source=" & Folder & "\DATA\教务管理.SDF;Password=YOUR_DB_PASSWORD;Persist Security Info=True;Max Database Size=20"
        Using connection As New SqlCeConnection(Module1.SQLDATACONNSTRING)
            connection.Open()
            Call New SqlCeCommand(File.ReadAllText(Path.Combine(Folder, "教务管理.sql")), connection).ExecuteNonQuery()
        End Using
        Return Module1.SQLDATACONNSTRING
    End Function

    ' In tests the program's folder (Application.StartupPath) is the test host's: for the code that
    ' opens DATA\教务管理.SDF there, the fresh database is copied to it (and deleted after the test).
    Public ReadOnly AtStartupPath As String = Path.Combine(Application.StartupPath, "DATA", "教务管理.SDF")

    Public Sub FreshAtStartupPath()
        Fresh()
        Directory.CreateDirectory(Path.GetDirectoryName(AtStartupPath))
        File.Copy(Path.Combine(Folder, "DATA", "教务管理.SDF"), AtStartupPath, True)
    End Sub
End Module

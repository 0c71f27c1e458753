Imports System.Data.SqlServerCe
Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' A fresh database made from the shipped schema, in DATA beside the program, as the build makes it;
' Module1 is pointed at it with the connection string that frmLogin builds.
Public Module TestDatabase
    Public Function Fresh() As String
        Dim folder As String = Path.Combine(Application.StartupPath, "DATA")
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, "教务管理.SDF")
        IO.File.WriteAllBytes(file, New Byte() {})
        Module1.TCPSERVERorSQLSERVER = False
        Module1.SQLDATACONNSTRING = "Data Source=" & Application.StartupPath & "\DATA\教务管理.SDF;Password=YOUR_DB_PASSWORD;Persist Security Info=True;Max Database Size=20"
        Using connection As New SqlCeConnection(Module1.SQLDATACONNSTRING)
            connection.Open()
            Dim schema As String = IO.File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "教务管理.sql"))
            Call New SqlCeCommand(schema, connection).ExecuteNonQuery()
        End Using
        Return Module1.SQLDATACONNSTRING
    End Function
End Module

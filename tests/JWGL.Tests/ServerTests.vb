Imports System.IO
Imports System.Net
Imports System.Net.Sockets

' The data server (002_part) listening on 127.0.0.1 at a free port, and the client's Module1
' in remote mode pointed at it; the server's handlers open the database at Application.StartupPath.
Public Class ServerTests
    Implements IDisposable

    ''' <summary>
    ''' The server is a form from the server project. Showing it starts its listening.
    ''' </summary>
    Private ReadOnly server As New 教务管理服务器.Form1

    Public Sub New()
        ' The server's handlers open the database at Application.StartupPath, so the fresh file is
        ' put there rather than made per test.
        TestDatabase.FreshAtStartupPath()
        server.TCPSERVERip4 = IPAddress.Loopback
        server.TCPSERVERip6 = IPAddress.IPv6Loopback
        ' Using a free loopback port keeps the test away from any server already running.
        server.TCPSERVERIPT = FreePort()
        server.Show()
        ' In remote mode, READTABLE, INSERTTABLE and the *_TABL calls go to the server instead of
        ' opening a file themselves.
        Module1.TCPSERVERorSQLSERVER = True
        Module1.TCPSERVERipdz = "127.0.0.1"
        Module1.TCPSERVERIPT = server.TCPSERVERIPT
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Module1 is shared by every test class, so remote mode is turned off again for the
        ' local-database tests.
        Module1.TCPSERVERorSQLSERVER = False
        server.Close()
        File.Delete(TestDatabase.AtStartupPath)
    End Sub

    ' A port P with P + 1 free as well (reads on P, writes on P + 1).
    Private Shared Function FreePort() As Integer
        Do
            ' Port 0 lets the system choose a free port. The probe is stopped at once so the
            ' server can bind it.
            Dim probe As New TcpListener(IPAddress.Loopback, 0)
            probe.Start()
            Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
            probe.Stop()
            Try
                ' The server also needs port + 1. If that cannot be bound, the SocketException is
                ' swallowed and the loop probes a new port.
                probe = New TcpListener(IPAddress.Loopback, port + 1)
                probe.Start()
                probe.Stop()
                Return port
            Catch ex As SocketException
            End Try
        Loop
    End Function

    <Fact>
    Public Sub ReadTableReturnsTheServersRowsWithTheirTypes()
        Dim users As DataTable = READTABLE("SELECT * FROM USEM", "")
        ' The first USEM row is the seeded admin user.
        Assert.Equal("admin", users.Rows(0)("NAME"))
        ' The types survive the trip through the server: USECHECK comes back as Boolean, and 相片 as
        ' a byte array.
        Assert.Equal(GetType(Boolean), users.Columns("USECHECK").DataType)
        Assert.Equal(GetType(Byte()), READTABLE("SELECT * FROM XSXJ WHERE ID=0", "").Columns("相片").DataType)
    End Sub

    <Fact>
    Public Sub XsxjTablAddsAndEditsAStudentOnTheServer()
        ' ID 0 matches no student, so this gives an empty table with XSXJ's columns to build the
        ' new row from.
        Dim row As DataTable = READTABLE("SELECT * FROM XSXJ WHERE ID=0", "")
        row.Rows.Add(row.NewRow())
        row.Rows(0)("姓名") = "张三" : row.Rows(0)("班别") = "初一(1)" : row.Rows(0)("类别") = 0
        ' The photo bytes include 0 and 255 to check that binary data is stored unchanged.
        row.Rows(0)("相片") = New Byte() {1, 2, 3, 0, 255}
        Assert.True(XSXJ_TABL(row, "", True))
        Dim stored As DataTable = READTABLE("SELECT * FROM XSXJ", "")
        Assert.Equal(New Byte() {1, 2, 3, 0, 255}, stored.Rows(0)("相片"))
        stored.Rows(0)("住址") = "北京"
        ' False writes the edit to the existing row. The next checks show the edited 住址 and the
        ' untouched 姓名 together.
        Assert.True(XSXJ_TABL(stored, "", False))
        Dim again As DataRow = READTABLE("SELECT * FROM XSXJ", "").Rows(0)
        Assert.Equal("北京", again("住址"))
        Assert.Equal("张三", again("姓名"))
    End Sub

    <Fact>
    Public Sub InsertTableTellsWhetherTheServerChangedARow()
        ' INSERTTABLE returns True only when the statement changed a row. No row has ID 999, so
        ' the second update gives False.
        Assert.True(INSERTTABLE("UPDATE USEM SET PASSE='123' WHERE NAME='admin'", ""))
        Assert.Equal("123", READTABLE("SELECT * FROM USEM", "").Rows(0)("PASSE"))
        Assert.False(INSERTTABLE("UPDATE USEM SET PASSE='456' WHERE ID=999", ""))
    End Sub

    <Fact>
    Public Sub SchtabTablWritesTheTrialRowOnTheServer()
        ' The same byte encoding as the trial row in RegistrationTests: SCHTAB's values are bytes.
        Dim n As System.Text.Encoding = System.Text.Encoding.Default
        Dim table As DataTable = READTABLE("SELECT * FROM SCHTAB ", "")
        table.Rows.Add(table.NewRow())
        table.Rows(0)("SCHNAME") = n.GetBytes("XX市XX学校") : table.Rows(0)("SCHID") = n.GetBytes("535934")
        table.Rows(0)("SCHAD") = n.GetBytes("0") : table.Rows(0)("SCHCOUN") = n.GetBytes("1")
        Assert.True(SCHTAB_TABL(table, "", True))
        Dim stored As DataRow = READTABLE("SELECT * FROM SCHTAB ", "").Rows(0)
        Assert.Equal("XX市XX学校", n.GetString(stored("SCHNAME")))
        Assert.Equal("1", n.GetString(stored("SCHCOUN")))
    End Sub

    ' A server that closes each connection at once: a read and a write try a few times and give up,
    ' as they do when no server answers.
    <Fact>
    Public Sub ServerThatDropsTheConnectionIsGivenUp()
        ' The real server is closed, and plain listeners take both of its ports: reads on the
        ' port, writes on the port + 1.
        server.Close()
        Dim accepted As Integer = 0
        Dim listeners() As TcpListener = {New TcpListener(IPAddress.Loopback, Module1.TCPSERVERIPT), New TcpListener(IPAddress.Loopback, Module1.TCPSERVERIPT + 1)}
        For Each listener As TcpListener In listeners
            listener.Start()
            Dim t As New Threading.Thread(Sub()
                                              Try
                                                  For i As Integer = 1 To 100
                                                      listener.AcceptSocket().Close()
                                                      ' Interlocked is used because the two listener
                                                      ' threads both count into accepted.
                                                      Threading.Interlocked.Increment(accepted)
                                                  Next
                                              Catch ex As SocketException
                                              End Try
                                              listener.Stop()
                                          End Sub)
            ' A background thread cannot keep the test process alive if an accept is still
            ' blocked.
            t.IsBackground = True
            t.Start()
        Next
        Dim table As DataTable = Nothing
        Dim changed As Boolean = True
        Dialogs.Answering(Sub()
                              ' Giving up, READTABLE returns an empty table and INSERTTABLE
                              ' returns False.
                              table = READTABLE("SELECT * FROM USEM", "")
                              changed = INSERTTABLE("UPDATE USEM SET PASSE='1'", "")
                          End Sub)
        Array.ForEach(listeners, Sub(l) l.Stop())
        Assert.Equal(0, table.Rows.Count)
        Assert.False(changed)
        ' At least one connection per call shows both calls reached the listeners. The upper bound
        ' of 20 shows they stop retrying.
        Assert.InRange(accepted, 2, 20)
    End Sub

    <Fact>
    Public Sub ClosingTheServerWindowStopsListening()
        ' With the window closed nothing listens on the port, so the read fails at connecting.
        server.Close()
        Dim table As DataTable = Nothing
        Dialogs.Answering(Sub() table = READTABLE("SELECT * FROM USEM", ""))
        Assert.Equal(0, table.Rows.Count)
        ' The first message shown names the server as not running.
        Assert.Contains("地址的教务管理服务器没有运行", Dialogs.Shown(0))
    End Sub
End Class

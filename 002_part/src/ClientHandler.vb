Imports System
Imports System.Net.Sockets
Imports System.Net
Imports System.Threading
Imports System.Text
Imports System.IO
Imports System.Data.SqlServerCe
''' <summary>
''' Serves one connected client per instance: the client names a database and a query, and gets the
''' result back as a table. The signal in alldone is cleared when MAIN starts and set when it ends,
''' whether it finishes or fails.
''' </summary>
Public Class ClientHandler
    Public acceptSocket As Socket
    Public mySQLEXPRESSname As String = ""
    ''' <summary>
    ''' Size of each send chunk used when returning the result; chosen by the client's first
    ''' message.
    ''' </summary>
    Public connvitstr As Integer = 0
    Public byteback() As Byte
    Public alldone As New ManualResetEvent(False)

    Private Shared encode As Encoding = Encoding.Default

    Public Sub MAIN()
        ' Any runtime error jumps to FailRequest, which closes the socket and still sets alldone
        ' so that waiters are released.
        On Error GoTo FailRequest
        alldone.Reset()
        acceptSocket.NoDelay = False
        Dim ipe As IPEndPoint = acceptSocket.RemoteEndPoint
        Dim ipAddress As String = ipe.Address.ToString()
        Dim port As String = ipe.Port


        If acceptSocket.Connected Then
            Dim command As String = String.Empty

            Dim recBuf(1024) As Byte
            acceptSocket.Receive(recBuf)
            command = encode.GetString(recBuf.ToArray, 0, recBuf.Count)
            ' Val reads only the leading number, so the zero bytes left in the buffer after the
            ' text are ignored.
            Dim nCount As Integer = Val(Trim(command))

            If nCount <= 0 Then
                ' A value of zero, a negative value or non-numeric text falls back to CONNVIT.
                connvitstr = CONNVIT
            Else
                connvitstr = nCount
            End If
            '置返回的数据 把目前过去的消息放入到缓冲区
            acceptSocket.Send(encode.GetBytes("OK"))

            Dim command0 As String = String.Empty
            Dim recBuf0(1024) As Byte
            acceptSocket.Receive(recBuf0)
            command0 = encode.GetString(recBuf0.ToArray, 0, recBuf0.Count)
            '以上是锁定操作
            Dim nsizebuf As Integer = Val(Trim(command0))
            ' VB array bounds are inclusive, so this holds nsizebuf+1 bytes; only the first
            ' nsizebuf are filled.
            Dim buf1byte(nsizebuf) As Byte

            ' Echoes the chunk size the server will use, as text from Str, which begins with a
            ' space for a positive number.
            acceptSocket.Send(encode.GetBytes(Str(connvitstr)))

            Dim command1 As String = String.Empty
            ' Only the byte count that RECEIVEALL returns is decoded.
            Dim gotlen As Integer = RECEIVEALL(acceptSocket, buf1byte, 0, nsizebuf)
            command1 = encode.GetString(buf1byte, 0, gotlen)


            ''我已经知道了  数据库的 语句


            Dim OBJLOCASTR As String = Mid(command1, 5, command1.Length - 4)
            ' The first four characters name the database file, and the rest is the SQL text. For
            ' "ABCDSELECT * FROM T", the name is "ABCD" and the query is "SELECT * FROM T".
            ' GetFileName drops any folder part of the name.
            Dim KIM_CONS_NAME As String = Path.GetFileName(Mid(command1, 1, 4))

            Dim sqldtadd As DataTable = READTABLE(OBJLOCASTR, KIM_CONS_NAME)

            Dim DataSend As New DataSet
            DataSend.Tables.Add(sqldtadd)
            Dim ms As New MemoryStream
            ' The schema is written along with the data so the receiver can rebuild the column
            ' types.
            DataSend.WriteXml(ms, XmlWriteMode.WriteSchema)
            Dim readproc As Integer = 0
            ms.Seek(0, SeekOrigin.Begin)

            Dim sislend As Integer = ms.Length
            Dim BUFF(sislend - 1) As Byte

            ms.Read(BUFF, 0, ms.Length)
            readproc = sislend
            Dim byteback() As Byte = byteCompress(BUFF)
            ' The client is told the byte length of the packed data first, then replies before any
            ' data is sent.
            acceptSocket.Send(encode.GetBytes(Trim(Str(byteback.Length))))
            Dim command2(1024) As Byte
            acceptSocket.Receive(command2)
            Dim commandstr As String = String.Empty
            commandstr = encode.GetString(command2.ToArray, 0, command2.Count)

            readproc = byteback.Length
            Dim point As Integer = 0
            Dim readcha As Integer
            ' Sends in chunks of connvitstr and waits for a reply after each. For 2500 bytes with
            ' a chunk size of 1000, the chunks are 1000, 1000 and 500.
            Do While readproc > 0


                readcha = connvitstr
                If readproc < readcha Then
                    readcha = readproc
                End If

                acceptSocket.Send(byteback, point, readcha, SocketFlags.None)
                Dim command3(1024) As Byte

                acceptSocket.Receive(command3)
                Dim commandstrs As String = String.Empty
                commandstrs = encode.GetString(command3.ToArray, 0, command3.Count)
                point = point + readcha
                readproc = readproc - readcha
            Loop
            ms.Dispose()
            DataSend.Dispose()
            sqldtadd.Dispose()
        End If

        acceptSocket.Shutdown(System.Net.Sockets.SocketShutdown.Both)
        acceptSocket.Dispose()
        alldone.Set()
        Exit Sub
FailRequest:
        acceptSocket.Close()
        alldone.Set()
    End Sub
    ''' <summary>
    ''' Holds a socket, a 1025-byte buffer and a text accumulator.
    ''' </summary>
    Public Class stateobj
        Public worksock As Socket = Nothing
        Public Const bufesize As Integer = 1024
        Public buff(bufesize) As Byte
        Public sb As New StringBuilder
    End Class

    ''' <summary>
    ''' Runs the query against DATA\&lt;name&gt;.SDF under the application folder, with the maximum
    ''' size taken from TYPESDFSIZE. If opening or filling fails, the exception is dropped and the
    ''' table is returned with whatever rows it holds, possibly none.
    ''' </summary>
    Public Function READTABLE(ByVal OBJLOCASTR As String, ByVal MY_KIM_CONS_NAME As String) As DataTable

        MYSDFZISE = TYPESDFSIZE(MY_KIM_CONS_NAME)


        Dim MyConnString As String = "Data Source=" + Application.StartupPath + "\DATA\" + Trim(MY_KIM_CONS_NAME) + ".SDF" + ";Password=YOUR_DB_PASSWORD;Persist Security Info=True;Max Database Size=" + MYSDFZISE
        Dim sdasdf As DataTable = New DataTable()
        Dim MyDataAddapters As SqlCeDataAdapter = New SqlCeDataAdapter()
        Dim mycland As New SqlCeConnection(MyConnString)
        Dim MyComm As SqlCeCommand = New SqlCeCommand(OBJLOCASTR, mycland)


        Try

            mycland.Open()

            MyDataAddapters.SelectCommand = MyComm
            MyDataAddapters.Fill(sdasdf)

            mycland.Close()
        Catch ex As Exception
        Finally
            mycland.Close()
            MyComm.Dispose()
            MyDataAddapters.Dispose()
            mycland.Dispose()
        End Try


        Return sdasdf
    End Function

End Class

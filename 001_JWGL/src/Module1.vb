Imports System.Data.SqlServerCe
Imports System.IO.Compression
Imports System.IO
Imports System.Drawing.Bitmap
Imports System.Drawing.Image
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Data
Imports System.Xml
Imports System.Text
Imports NPOI.SS.UserModel
Imports NPOI.HSSF.UserModel
Imports NPOI.XSSF.UserModel
Imports NPOI.HSSF.Util
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports Microsoft.Reporting.WinForms
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Management

''' <summary>
''' Shared helpers for a Windows Forms school administration program: global settings, data access
''' that goes to either a local SQL Server Compact database or a TCP server, Excel import and export
''' through NPOI, DES and compression helpers, image conversion, and timetable grid loading and
''' saving. The flag TCPSERVERorSQLSERVER picks the path: when it is False, READTABLE, INSERTTABLE
''' and the *_TABL wrappers use SqlCe with a connection string; when it is True, they run a
''' step-by-step text and length handshake with TCPSERVERipdz, reading on port TCPSERVERIPT and
''' writing on the next port. Tables cross the network as XML with schema, passed through
''' byteCompress or byteDecompress and sent in chunks whose size the server names. Excel import runs
''' btnImportexcel, then checks the required headers against the KM subject list and normalises
''' class names with repldatanej. The timetable helpers expect KBKEYS to build a fresh command whose
''' key parameters KBREAD, KBGRIDLOAD and KBGRIDSAVE then reuse.
''' </summary>
Module Module1
    Public MY_FILEPATH As String
    Public getval As Integer
    Public MYLOCAUSEMID As Integer
    Public MYLOCAUSEMNAME As String
    ''' <summary>
    ''' Declared with upper bound 30, so the array holds 31 elements, indexes 0 to 30.
    ''' </summary>
    Public QUZH(30) As String
    Public MYP As New previewgrid
    Public MYP2 As New previewgrid2
    Public adroidtcpdata As New DataTable
    Public PRINTDATATAB As New DataTable

    Public addroid_ip4thThreadRead2 As Thread = Nothing

    Public MY_MAIN_CAPTION As String = "2024"
    ''' <summary>
    ''' Built from the executable's folder, so the path points beside the program whatever the
    ''' current directory is.
    ''' </summary>
    Public KMIMYLILENAME As String = Application.StartupPath & "\成绩分析参数.xml"

    Public ID_STR_NAME As String
    Public ID_STR_loca As String
    Public mynej As String
    Public BOOL_doupf As Boolean = False
    Public ID_STR As Integer = 0
    Public MY_addiw As Boolean = False
    Public MY_Boolean_NAME As String = ""
    Public MY_PRINT_ROPOTR_NAME As String = ""

    ''' <summary>
    ''' One generator is shared by getrandomnumbr so quick successive calls don't repeat a seed; the
    ''' tick count is reduced modulo Integer.MaxValue so it fits the Integer seed constructor.
    ''' </summary>
    Dim objrandom As New Random(DateTime.Now.Ticks Mod Integer.MaxValue)
    Public schoolname As String = "XX市XX学校"

    Public node_check_BOOL As Boolean = False

    Public xydstr As String = ""
    Public xqstr As String = ""

    Public adonej As DataTable = Nothing
    ''' <summary>
    ''' Prefixed to every request text sent to the TCP server, and used by TYPESDFSIZE as the
    ''' database file name under the DATA folder.
    ''' </summary>
    Public MY_KIM_CONS_NAME As String = "教务管理"
    ''' <summary>
    ''' Connection string for the local database; KBKEYS opens every timetable command on it, and
    ''' newOPEXCELGODATATAB passes it to READTABLE.
    ''' </summary>
    Public SQLDATACONNSTRING As String = ""
    Public KIMSC1 As New DataSet
    Public okBOOL_doupf As Boolean = False

    ''' <summary>
    ''' False sends READTABLE, INSERTTABLE and the *_TABL wrappers to the local SqlCe database; True
    ''' sends them over TCP to TCPSERVERipdz.
    ''' </summary>
    Public TCPSERVERorSQLSERVER As Boolean = False
    Public httpsqpipboot As Boolean = False
    ''' <summary>
    ''' READTABLE connects on this port; tcpsqlconn and INSERTTABLE connect on the port after it,
    ''' 8061 with this default.
    ''' </summary>
    Public TCPSERVERIPT As Integer = 8060
    ''' <summary>
    ''' The socket family is chosen only when this is a literal IPv4 or IPv6 address; a host name
    ''' matches neither check and keeps the IPv4 socket, and Connect then resolves the name.
    ''' </summary>
    Public TCPSERVERipdz As String = "10.16.97.60"
    Public NEWjxpdjsdip As String = ""
    Public USE_SERVER_BOOL As Boolean = True
    Public NETSETVER_BDTSERVER As Boolean = True

    ''' <summary>
    ''' True only when the text parses as an address of the IPv4 family; empty text, host names,
    ''' IPv6 text and anything Parse rejects give False instead of an exception.
    ''' </summary>
    Public Function checkip4(ByVal objip As String) As Boolean
        If objip = "" Then Return False
        Try
            Dim address As System.Net.IPAddress = System.Net.IPAddress.Parse(objip)
            If address.AddressFamily() = System.Net.Sockets.AddressFamily.InterNetwork Then
                Return True
            Else
                Return False
            End If
        Catch ex As System.Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Mirror of checkip4 for the IPv6 family; an address has one family, so at most one of the two
    ''' returns True for the same text.
    ''' </summary>
    Public Function checkip6(ByVal objip As String) As Boolean
        If objip = "" Then Return False
        Try
            Dim address As System.Net.IPAddress = System.Net.IPAddress.Parse(objip)
            If address.AddressFamily() = System.Net.Sockets.AddressFamily.InterNetworkV6 Then
                Return True
            Else
                Return False
            End If
        Catch ex As System.Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Uploads a DataTable to the TCP server as a new (myadddata True) or edited record set and
    ''' returns the server's final reply text. It returns "0" when the socket family isn't
    ''' supported, when the connection fails, or when the chunk size has been halved to zero. The
    ''' table is written as XML with schema, passed to byteCompress and sent in chunks; any
    ''' exception or short send closes the socket and starts again at label 1111.
    ''' </summary>
    Public Function tcpsqlconn(ByVal NEWJXROW As DataTable, ByVal dataname As String, ByVal myadddata As Boolean) As String
        Dim messstr As String = "编辑"
        If myadddata = True Then
            messstr = "新增"
        Else
            messstr = "编辑"
        End If
        ' mybz counts failed attempts since the last halving, and mybz2 carries the chunk size the
        ' server last named; both are declared above the label so a GoTo retry keeps their values.
        Dim mybz As Integer = 0
        Dim mybz2 As Integer = 0
1111:
        ' Starts as IPv4 and is replaced only when the address text parses as a specific family,
        ' so a host name stays on IPv4.
        Dim mysocket As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
        If checkip4(TCPSERVERipdz) Then
            If Socket.OSSupportsIPv4 Then
                mysocket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            Else
                MsgBox("基础操作系统和网络适配器不支持IPV4", MsgBoxStyle.OkOnly)
                Return "0"
            End If
        End If
        If checkip6(TCPSERVERipdz) Then
            If Socket.OSSupportsIPv6 Then
                mysocket = New Socket(AddressFamily.InterNetworkV6, SocketType.Stream, ProtocolType.Tcp)
            Else
                MsgBox("基础操作系统和网络适配器不支持IPV6", MsgBoxStyle.OkOnly)
                Return "0"
            End If
        End If
        ' Encoding.Default is the system ANSI code page, so every length sent is a byte count in
        ' that encoding, which differs from the character count for Chinese text.
        Dim encoder As System.Text.Encoding = System.Text.Encoding.Default
        mysocket.NoDelay = False
        ' Writes go to the port after TCPSERVERIPT; a failed connect shows the family and port
        ' that were tried, disposes the socket and returns "0" without retrying.
        Try
            ' 目的IP及端口号
            mysocket.Connect(TCPSERVERipdz, TCPSERVERIPT + 1)
        Catch ew As System.Exception
            If mysocket.AddressFamily = Sockets.AddressFamily.InterNetworkV6 Then
                MsgBox("1.IPV6:" & TCPSERVERipdz & " 端口:" & Str(TCPSERVERIPT + 1) & _
                         "可能网络不能运行IPV6环境" & Chr(13) & _
                        "2.或者教务管理服务器没有运行" & Chr(13) & _
                        "3." & ew.Message())
            Else
                If mysocket.AddressFamily = Sockets.AddressFamily.InterNetwork Then
                    MsgBox("1.IPV4:" & TCPSERVERipdz & " 端口:" & Str(TCPSERVERIPT + 1) & " 地址的教务管理服务器没有运行；" & Chr(13) & _
                        "2.或网络不通,请检查！" & Chr(13) & _
                        "3." & ew.Message())
                End If
            End If
            mysocket.Dispose()
            Return "0"
        End Try
        Dim ScreenCapTureJpegArr() As Byte
        Try
            If mysocket.Connected = True Then
                ' Every third failed attempt halves the chunk size. VB's / gives a Double that is
                ' rounded back to Integer with banker's rounding, so 4096 becomes 2048 and 1
                ' becomes 0, which ends the retries with "0".
                If mybz = 3 Then
                    mybz = 0
                    mybz2 = mybz2 / 2
                    If mybz2 = 0 Then mysocket.Dispose() : Return "0"
                End If
                ' First message: the current chunk size as text, 0 on the first attempt. Str pads
                ' positive numbers with a leading space, which Trim removes; the reply only paces
                ' the exchange.
                mysocket.Send(encoder.GetBytes(Trim(Str(mybz2))))   '这个就是向服务器发信息 
                Dim mystr2 As String = String.Empty
                Dim bytes2(1024) As Byte
                mysocket.Receive(bytes2)     '接收从服务器传回的信息 
                mystr2 = encoder.GetString(bytes2.ToArray, 0, bytes2.Count)

                ' The header is the operation word, the database name and a fixed marker; its byte
                ' length in the default encoding is sent as text before the header itself.
                Dim sendmesslen2 As Integer = encoder.GetBytes(messstr & MY_KIM_CONS_NAME & "空").Length
                mysocket.Send(encoder.GetBytes(Trim(Str(sendmesslen2))))   '这个就是向服务器发信息 
                Dim mystr1 As String = String.Empty
                Dim bytes1(1024) As Byte
                mysocket.Receive(bytes1)     '接收从服务器传回的信息 
                mystr1 = encoder.GetString(bytes1.ToArray, 0, bytes1.Count)

                mysocket.Send(encoder.GetBytes(messstr & MY_KIM_CONS_NAME & "空"))

                Dim mystr11 As String = String.Empty
                Dim bytes11(1024) As Byte
                mysocket.Receive(bytes11)
                mystr11 = encoder.GetString(bytes11.ToArray, 0, bytes11.Count)

                ' Renames the caller's table in place, and the copy keeps that name (XSXJ, SCHTAB,
                ' JSDATA or JSDANGAN from the wrappers). The copy is needed because a DataTable
                ' can belong to only one DataSet, and the caller's table may already be in one.
                NEWJXROW.TableName = dataname
                Dim datasetnej As New DataSet
                Dim dt As DataTable = NEWJXROW.Copy()
                datasetnej.Tables.Add(dt)
                Dim MYSTREAM As New MemoryStream()
                ' WriteSchema stores column names and types in the XML, so a reader using
                ' XmlReadMode.ReadSchema, as READTABLE does, rebuilds the same columns.
                datasetnej.WriteXml(MYSTREAM, XmlWriteMode.WriteSchema)
                MYSTREAM.Seek(0, SeekOrigin.Begin)
                Dim objlen As Integer = MYSTREAM.Length
                ' Declared with upper bound objlen, the array holds objlen + 1 bytes, so one zero
                ' byte follows the XML into byteCompress.
                Dim objby(objlen) As Byte
                MYSTREAM.Read(objby, 0, MYSTREAM.Length)


                ScreenCapTureJpegArr = byteCompress(objby)

                ' Announces the compressed length; the server's reply, parsed with Val, becomes
                ' the chunk size mylen for the send loop.
                mysocket.Send(encoder.GetBytes(Trim(Str(ScreenCapTureJpegArr.Length))))   '这个就是向服务器发信息 

                Dim bytesstr(1024) As Byte
                mysocket.Receive(bytesstr)

                Dim sendmess3 As String = String.Empty
                sendmess3 = encoder.GetString(bytesstr.ToArray, 0, bytesstr.Count)

                ' Val stops at the first character it cannot read as a number, so the NUL padding
                ' left by the fixed 1025-byte buffer is ignored; a reply that isn't numeric gives
                ' 0.
                Dim mylen As Integer = Val(sendmess3)
                mybz2 = mylen
                objlen = ScreenCapTureJpegArr.Length
                Dim totalSend As Integer = 0                '已发送的总数
                Dim SendArea As Integer = 0                 '单次发送的头指针
                Dim bytesSend As Integer = 0                '单次已发送的长度
                ' Sends at most mylen bytes per step, starting at offset SendArea, and waits for
                ' one reply after each step. For example, 10,000 bytes with mylen 4096 go out as
                ' 4096, 4096 and 1808.
                Do While (objlen > 0)
                    bytesSend = mylen
                    If objlen < bytesSend Then
                        bytesSend = objlen
                    End If
                    totalSend += mysocket.Send(ScreenCapTureJpegArr, SendArea, bytesSend, SocketFlags.None)  '发起发送
                    Dim bytesstr2(1024) As Byte
                    mysocket.Receive(bytesstr2)
                    Dim sendmess2 As String = String.Empty
                    sendmess2 = encoder.GetString(bytesstr2.ToArray, 0, bytesstr2.Count)
                    SendArea += bytesSend
                    objlen -= bytesSend
                Loop
                ' The closing message is sent only when the Send counts add up to the whole
                ' buffer, and its reply text becomes the method's result.
                If totalSend = ScreenCapTureJpegArr.Length Then

                    mysocket.Send(encoder.GetBytes("数据接收成功是否"))
                    Dim bytesstr1(1024) As Byte
                    mysocket.Receive(bytesstr1)
                    Dim sendmess1 As String = String.Empty
                    sendmess1 = encoder.GetString(bytesstr1.ToArray, 0, bytesstr1.Count)
                    Return sendmess1

                End If
                ' A short total counts as a failed attempt, like an exception in the Catch, and
                ' restarts from socket creation.
                mysocket.Dispose()
                mybz = mybz + 1
                GoTo 1111

            Else
                mysocket.Shutdown(SocketShutdown.Both)
                mysocket.Dispose()
            End If
        Catch

            ' Any exception during the exchange closes the socket, counts as a failure and jumps
            ' back to 1111 for a new connection.
            If mysocket.Connected Then mysocket.Shutdown(SocketShutdown.Both)
            mysocket.Dispose()
            mybz = mybz + 1
            GoTo 1111
        End Try

    End Function


    ''' <summary>
    ''' Runs one SQL statement and reports success. Locally it gives True only when ExecuteNonQuery
    ''' reports at least one affected row, so an UPDATE that matches nothing gives False. Over TCP
    ''' the statement travels in the header, after "编辑" and the database name, to the write port. An
    ''' empty two-column table follows as the payload, with the same handshake and retry rules as
    ''' tcpsqlconn, and the server's closing reply is converted to the Boolean result.
    ''' </summary>
    Public Function INSERTTABLE(ByVal OBJLOCASTR As String, ByVal OBJSQLCONN As String) As Boolean
        Dim mybz As Integer = 0
        Dim mybz2 As Integer = 0
        If TCPSERVERorSQLSERVER = False Then
            Dim sqlconnBB1 As New SqlCeConnection(OBJSQLCONN)
            Dim sqlcmdBB1 As New SqlCeCommand(OBJLOCASTR, sqlconnBB1)
            Try
                sqlconnBB1.Open()
                ' A statement that affects zero rows returns False without an error message.
                If sqlcmdBB1.ExecuteNonQuery() > 0 Then
                    sqlconnBB1.Close()
                    Return True
                Else
                    Return False

                End If
            Catch ex As Exception
                sqlconnBB1.Close()
                MsgBox(ex.Message)
                Return False
            End Try
        Else


1111:
            ' Socket setup, connect and error messages match tcpsqlconn, but every failure returns
            ' False.
            Dim mysocket As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            If checkip4(TCPSERVERipdz) Then
                If Socket.OSSupportsIPv4 Then
                    mysocket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
                Else
                    MsgBox("基础操作系统和网络适配器不支持IPV4", MsgBoxStyle.OkOnly)
                    Return False
                End If
            End If
            If checkip6(TCPSERVERipdz) Then
                If Socket.OSSupportsIPv6 Then
                    mysocket = New Socket(AddressFamily.InterNetworkV6, SocketType.Stream, ProtocolType.Tcp)
                Else
                    MsgBox("基础操作系统和网络适配器不支持IPV6", MsgBoxStyle.OkOnly)
                    Return False
                End If
            End If
            Dim encoder As System.Text.Encoding = System.Text.Encoding.Default
            mysocket.NoDelay = False
            Try
                ' 目的IP及端口号
                mysocket.Connect(TCPSERVERipdz, TCPSERVERIPT + 1)
            Catch ew As System.Exception
                If mysocket.AddressFamily = Sockets.AddressFamily.InterNetworkV6 Then
                    MsgBox("1.IPV6:" & TCPSERVERipdz & " 端口:" & Str(TCPSERVERIPT + 1) & _
                             "可能网络不能运行IPV6环境" & Chr(13) & _
                            "2.或者教务管理服务器没有运行" & Chr(13) & _
                            "3." & ew.Message())
                Else
                    If mysocket.AddressFamily = Sockets.AddressFamily.InterNetwork Then
                        MsgBox("1.IPV4:" & TCPSERVERipdz & " 端口:" & Str(TCPSERVERIPT + 1) & " 地址的教务管理服务器没有运行；" & Chr(13) & _
                            "2.或网络不通,请检查！" & Chr(13) & _
                            "3." & ew.Message())
                    End If
                End If
                mysocket.Dispose()
                Return False
            End Try
            Dim ScreenCapTureJpegArr() As Byte
            Try
                If mysocket.Connected = True Then
                    ' Same halving rule as tcpsqlconn: after three failures the chunk size is
                    ' halved, and reaching 0 returns False.
                    If mybz = 3 Then
                        mybz = 0
                        mybz2 = mybz2 / 2
                        If mybz2 = 0 Then mysocket.Dispose() : Return False
                    End If
                    mysocket.Send(encoder.GetBytes(Trim(Str(mybz2))))   '这个就是向服务器发信息 
                    Dim mystr2 As String = String.Empty
                    Dim bytes2(1024) As Byte
                    mysocket.Receive(bytes2)     '接收从服务器传回的信息 
                    mystr2 = encoder.GetString(bytes2.ToArray, 0, bytes2.Count)

                    ' The SQL text is part of the header, so its announced length counts bytes in
                    ' the default encoding, including any Chinese characters in the statement.
                    Dim sendmesslen2 As Integer = encoder.GetBytes("编辑" & MY_KIM_CONS_NAME & OBJLOCASTR).Length
                    mysocket.Send(encoder.GetBytes(Trim(Str(sendmesslen2))))   '这个就是向服务器发信息 
                    Dim mystr1 As String = String.Empty
                    Dim bytes1(1024) As Byte
                    mysocket.Receive(bytes1)     '接收从服务器传回的信息 
                    mystr1 = encoder.GetString(bytes1.ToArray, 0, bytes1.Count)

                    mysocket.Send(encoder.GetBytes("编辑" & MY_KIM_CONS_NAME & OBJLOCASTR))

                    Dim mystr11 As String = String.Empty
                    Dim bytes11(1024) As Byte
                    mysocket.Receive(bytes11)
                    mystr11 = encoder.GetString(bytes11.ToArray, 0, bytes11.Count)
                    Dim datasetnej As DataTable = Nothing
                    ' An empty two-column table is serialised and sent after the header, so the
                    ' exchange keeps the same steps as tcpsqlconn's table upload.
                    datasetnej = New DataTable("空表")
                    datasetnej.Columns.Add("列1")
                    datasetnej.Columns.Add("列2")
                    Dim mydataset As New DataSet
                    mydataset.Tables.Add(datasetnej)
                    Dim MYSTREAM10 As New MemoryStream()
                    mydataset.WriteXml(MYSTREAM10, XmlWriteMode.WriteSchema)
                    MYSTREAM10.Seek(0, SeekOrigin.Begin)
                    Dim objlen1 As Integer = MYSTREAM10.Length
                    Dim objby1(objlen1) As Byte
                    MYSTREAM10.Read(objby1, 0, MYSTREAM10.Length)

                    ScreenCapTureJpegArr = byteCompress(objby1)

                    mysocket.Send(encoder.GetBytes(Trim(Str(ScreenCapTureJpegArr.Length))))   '这个就是向服务器发信息 

                    Dim bytesstr(1024) As Byte
                    mysocket.Receive(bytesstr)

                    Dim sendmess3 As String = String.Empty
                    sendmess3 = encoder.GetString(bytesstr.ToArray, 0, bytesstr.Count)

                    Dim mylen As Integer = Val(sendmess3)
                    mybz2 = mylen
                    objlen1 = ScreenCapTureJpegArr.Length
                    Dim totalSend As Integer = 0                '已发送的总数
                    Dim SendArea As Integer = 0                 '单次发送的头指针
                    Dim bytesSend As Integer = 0                '单次已发送的长度
                    ' Chunked send identical to tcpsqlconn, with one reply read from the server
                    ' after each chunk.
                    Do While (objlen1 > 0)
                        bytesSend = mylen
                        If objlen1 < bytesSend Then
                            bytesSend = objlen1
                        End If
                        totalSend += mysocket.Send(ScreenCapTureJpegArr, SendArea, bytesSend, SocketFlags.None)  '发起发送
                        Dim bytesstr2(1024) As Byte
                        mysocket.Receive(bytesstr2)
                        Dim sendmess2 As String = String.Empty
                        sendmess2 = encoder.GetString(bytesstr2.ToArray, 0, bytesstr2.Count)
                        SendArea += bytesSend
                        objlen1 -= bytesSend
                    Loop
                    If totalSend = ScreenCapTureJpegArr.Length Then

                        mysocket.Send(encoder.GetBytes("数据接收成功是否"))
                        Dim bytesstr1(1024) As Byte
                        mysocket.Receive(bytesstr1)
                        Dim sendmess1 As String = String.Empty
                        sendmess1 = encoder.GetString(bytesstr1.ToArray, 0, bytesstr1.Count)
                        Return sendmess1

                    End If
                    mysocket.Dispose()
                    mybz = mybz + 1
                    GoTo 1111

                Else
                    mysocket.Shutdown(SocketShutdown.Both)

                    mysocket.Dispose()
                End If
            Catch
                If mysocket.Connected Then mysocket.Shutdown(SocketShutdown.Both)

                mysocket.Dispose()
                mybz = mybz + 1
                GoTo 1111
            End Try
        End If
    End Function



    ''' <summary>
    ''' Chooses between the local helper newXSXJ and a TCP upload tagged XSXJ by the global flag. On
    ''' the TCP path the reply string is converted to the Boolean result, and "0", returned by every
    ''' failure path of tcpsqlconn, converts to False.
    ''' </summary>
    Public Function XSXJ_TABL(ByVal NEWJXROW As DataTable, ByVal adoconnidstr As String, ByVal myadddata As Boolean) As Boolean
        If TCPSERVERorSQLSERVER = False Then
            Return newXSXJ(NEWJXROW, adoconnidstr, myadddata)
        Else
            Return tcpsqlconn(NEWJXROW, "XSXJ", myadddata)
        End If

    End Function

    ''' <summary>
    ''' Same dispatch as XSXJ_TABL, with the tag SCHTAB.
    ''' </summary>
    Public Function SCHTAB_TABL(ByVal NEWJXROW As DataTable, ByVal adoconnidstr As String, ByVal myadddata As Boolean) As Boolean
        If TCPSERVERorSQLSERVER = False Then
            Return newSCHTAB(NEWJXROW, adoconnidstr, myadddata)
        Else
            Return tcpsqlconn(NEWJXROW, "SCHTAB", myadddata)
        End If

    End Function
    ''' <summary>
    ''' Same dispatch as XSXJ_TABL, with the tag JSDATA.
    ''' </summary>
    Public Function JSDATA_TABL(ByVal NEWJXROW As DataTable, ByVal adoconnidstr As String, ByVal myadddata As Boolean) As Boolean
        If TCPSERVERorSQLSERVER = False Then
            Return newJSDATA(NEWJXROW, adoconnidstr, myadddata)
        Else
            Return tcpsqlconn(NEWJXROW, "JSDATA", myadddata)
        End If

    End Function


    ''' <summary>
    ''' Same dispatch as XSXJ_TABL, with the tag JSDANGAN.
    ''' </summary>
    Public Function JSDANGAN_TABL(ByVal NEWJXROW As DataTable, ByVal adoconnidstr As String, ByVal myadddata As Boolean) As Boolean
        If TCPSERVERorSQLSERVER = False Then
            Return newJSDANGAN(NEWJXROW, adoconnidstr, myadddata)
        Else
            Return tcpsqlconn(NEWJXROW, "JSDANGAN", myadddata)
        End If

    End Function

    ''' <summary>
    ''' Returns the result of a query. Locally an adapter fills a new table. Over TCP it connects to
    ''' TCPSERVERIPT, sends the query after the database name, receives compressed XML in chunks of
    ''' a size the server names, and returns the first table of the rebuilt DataSet. An unsupported
    ''' family, a failed connect, a non-positive size or a halved size of zero gives an empty table;
    ''' a socket that is not connected gives Nothing, so callers reading Rows must expect both.
    ''' </summary>
    Public Function READTABLE(ByVal OBJLOCASTR As String, ByVal OBJSQLCONN As String) As DataTable
        Dim mycontable As New DataTable
        Dim mybz As Integer = 0
        Dim mybz2 As Integer = 0
        If TCPSERVERorSQLSERVER = False Then
            Dim sdapter1 As New SqlCeDataAdapter
            Dim myconn1 As New SqlCeConnection(OBJSQLCONN)
            Dim myosdt1 As New SqlCeCommand(OBJLOCASTR, myconn1)
            Try
                myconn1.Open()
                sdapter1.SelectCommand = myosdt1
                ' If Fill fails, the message is shown and the table, empty or partly filled, is
                ' still returned below.
                sdapter1.Fill(mycontable)
                myconn1.Close()
            Catch exer3 As Exception
                MsgBox(exer3.Message)

                myconn1.Close()
            End Try
            myconn1.Dispose()
        Else

1111:

            Dim mysocket As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            If checkip4(TCPSERVERipdz) Then
                If Socket.OSSupportsIPv4 Then
                    mysocket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
                Else
                    MsgBox("基础操作系统和网络适配器不支持IPV4", MsgBoxStyle.OkOnly)
                    Return New DataTable
                End If
            End If
            If checkip6(TCPSERVERipdz) Then
                If Socket.OSSupportsIPv6 Then
                    mysocket = New Socket(AddressFamily.InterNetworkV6, SocketType.Stream, ProtocolType.Tcp)
                Else
                    MsgBox("基础操作系统和网络适配器不支持IPV6", MsgBoxStyle.OkOnly)
                    Return New DataTable
                End If
            End If
            Dim encoder As System.Text.Encoding = System.Text.Encoding.Default


            mysocket.NoDelay = False
            Try
                ' 目的IP及端口号
                mysocket.Connect(TCPSERVERipdz, TCPSERVERIPT)
            Catch ew As System.Exception


                If mysocket.AddressFamily = Sockets.AddressFamily.InterNetworkV6 Then
                    MsgBox("1.IPV6:" & TCPSERVERipdz & " 端口:" & Str(TCPSERVERIPT) & _
                             "可能网络不能运行IPV6环境" & Chr(13) & _
                            "2.或者教务管理服务器没有运行" & Chr(13) & _
                            "3." & ew.Message())
                Else
                    If mysocket.AddressFamily = Sockets.AddressFamily.InterNetwork Then
                        MsgBox("1.IPV4:" & TCPSERVERipdz & " 端口:" & Str(TCPSERVERIPT) & " 地址的教务管理服务器没有运行；" & Chr(13) & _
                            "2.或网络不通,请检查！" & Chr(13) & _
                            "3." & ew.Message())
                    End If
                End If
                mysocket.Dispose()
                Return New DataTable
            End Try
            Try
                If mysocket.Connected = True Then
                    ' Same halving rule as the writers, except that reaching 0 returns an empty
                    ' table.
                    If mybz = 3 Then
                        mybz = 0
                        mybz2 = mybz2 / 2
                        If mybz2 = 0 Then mysocket.Dispose() : Return New DataTable
                    End If
                    mysocket.Send(encoder.GetBytes(Trim(Str(mybz2))))   '这个就是向服务器发信息 
                    Dim mystr2 As String = String.Empty
                    Dim bytes2(1024) As Byte
                    mysocket.Receive(bytes2)     '接收从服务器传回的信息 
                    mystr2 = encoder.GetString(bytes2.ToArray, 0, bytes2.Count)

                    Dim sendmesslen2 As Integer = encoder.GetBytes(MY_KIM_CONS_NAME & OBJLOCASTR).Length
                    mysocket.Send(encoder.GetBytes(Trim(Str(sendmesslen2))))   '这个就是向服务器发信息 
                    Dim mystr1 As String = String.Empty
                    Dim bytes1(1024) As Byte
                    mysocket.Receive(bytes1)     '接收从服务器传回的信息 
                    mystr1 = encoder.GetString(bytes1.ToArray, 0, bytes1.Count)

                    ' The reply to the length announcement is the server's chunk size for
                    ' receiving, converted with Int and stored in mybz2, so a later retry sends
                    ' this value first.
                    mybz2 = Int(mystr1)

                    mysocket.Send(encoder.GetBytes(MY_KIM_CONS_NAME & OBJLOCASTR))


                    Dim mystr11 As String = String.Empty
                    Dim bytes11(1024) As Byte
                    mysocket.Receive(bytes11)
                    mystr11 = encoder.GetString(bytes11.ToArray, 0, bytes11.Count)

                    ' The reply to the query text is the total compressed length to expect; a
                    ' negative length or a chunk size of 0 or less ends the call with an empty
                    ' table instead of retrying.
                    Dim mylen As Integer = Int(Trim(mystr11))

                    If mylen < 0 OrElse mybz2 <= 0 Then
                        mysocket.Shutdown(SocketShutdown.Both)
                        mysocket.Dispose()
                        Return New DataTable
                    End If

                    ' The data transfer begins after this request text, once both sizes are known.
                    mysocket.Send(encoder.GetBytes("发送数据"))

                    ' The upper-bound declaration sizes the array at mylen + 1; the loop fills the
                    ' first mylen bytes, and the whole array, including its final zero byte, goes
                    ' to byteDecompress.
                    Dim data12(mylen) As Byte
                    Dim totalRecv As Integer = 0
                    Dim bytesRecv As Integer = 0
                    Dim recvArea As Integer = 0
                    Dim objlen As Integer = mylen
                    ' Receives min(mybz2, remaining) bytes at offset recvArea through RECEIVEALL
                    ' and answers each chunk with okok. For example, mylen 5000 with mybz2 2048
                    ' reads 2048, 2048 and 904.
                    Do While True
                        If objlen = 0 Then
                            Exit Do
                        End If
                        bytesRecv = mybz2
                        If objlen < bytesRecv Then
                            bytesRecv = objlen
                        End If
                        totalRecv += RECEIVEALL(mysocket, data12, recvArea, bytesRecv)

                        mysocket.Send(encoder.GetBytes("okok"))

                        recvArea += bytesRecv
                        objlen -= bytesRecv

                    Loop
                    ' Only a byte total that matches the announced length is decompressed and read
                    ' back with its schema; Tables(0) is the first table of the server's DataSet.
                    If totalRecv = mylen Then
                        mysocket.Shutdown(SocketShutdown.Both)

                        mysocket.Dispose()
                        Dim ret_ByteToPara() As Byte = byteDecompress(data12)
                        Dim destream3 As New MemoryStream
                        destream3.Write(ret_ByteToPara, 0, ret_ByteToPara.Count)
                        destream3.Seek(0, SeekOrigin.Begin)
                        Dim datasetnej2 As New DataSet
                        datasetnej2.ReadXml(destream3, XmlReadMode.ReadSchema)
                        destream3.Dispose()
                        Return datasetnej2.Tables(0)

                    End If


                    ' A received total that falls short closes the socket, counts a failure and
                    ' retries from a new connection.
                    mysocket.Shutdown(SocketShutdown.Both)

                    mysocket.Dispose()
                    mybz = mybz + 1
                    GoTo 1111


                Else
                    ' Unlike the other failure paths, a socket that reports no connection here
                    ' returns Nothing rather than an empty table.
                    mysocket.Shutdown(SocketShutdown.Both)

                    mysocket.Dispose()
                    Return Nothing
                End If
            Catch
                If mysocket.Connected Then mysocket.Shutdown(SocketShutdown.Both)

                mysocket.Dispose()
                mybz = mybz + 1
                GoTo 1111
            End Try
        End If
        Return mycontable
    End Function

    ''' <summary>
    ''' DES-encrypts the text using keystr's ASCII bytes as both key and IV. DES needs an 8-byte key
    ''' and IV, so keystr must be 8 ASCII characters or CreateEncryptor throws. The StreamWriter
    ''' writes UTF-8, and WriteLine appends a line break, so strDecrypt of the result returns the
    ''' text followed by a newline.
    ''' </summary>
    Public Function strEncrypt(ByVal PlainText As String, ByVal keystr As String) As Byte()

        Dim DES As New DESCryptoServiceProvider         ' 实例化 DES 对象
        Dim Key, IV As Byte()                           ' 定义字节数组，用来存储密钥及初始向量
        Dim InputByteArray() As Byte                    ' 定义字节数组
        Dim mStream As New MemoryStream()               ' 实例化内存流对象
        Dim cStream As CryptoStream                     ' 声明加密流对象
        Dim writer As StreamWriter                      ' 声明写流对象


        Key = System.Text.Encoding.ASCII.GetBytes(keystr)   ' 获取密钥
        IV = System.Text.Encoding.ASCII.GetBytes(keystr)    ' 获取初始向量
        cStream = New CryptoStream(mStream, DES.CreateEncryptor(Key, IV), CryptoStreamMode.Write)   ' 实例化 加密流对象
        writer = New StreamWriter(cStream)       ' 实例化写流对象
        writer.WriteLine(PlainText)                     ' 写入流
        ' Closing the writer and then the crypto stream flushes the final padded block into
        ' mStream; ToArray must come after both, or the last block is missing.
        writer.Close()                                  ' 关闭写流
        cStream.Close()                                 ' 关闭加密流
        InputByteArray = mStream.ToArray()              ' 将流中的内容转换为字节数组


        mStream.Close()                                 ' 关闭内存流

        Return InputByteArray                          ' 返回加密后的字节数组

    End Function

    ''' <summary>
    ''' Reverses strEncrypt with the same key and IV rule. A wrong key or damaged data normally
    ''' fails the padding check with a CryptographicException, which is not caught here.
    ''' </summary>
    Public Function strDecrypt(ByVal CypherText() As Byte, ByVal keystr As String) As String

        Dim DES As New DESCryptoServiceProvider         ' 实例化 DES 对象
        Dim Key, IV As Byte()                           ' 定义字节数组，用来存储密钥及初始向量
        Dim mStream As MemoryStream                     ' 声明内存流对象
        Dim cStream As CryptoStream                     ' 声明加密流对象
        Dim reader As StreamReader                      ' 声明读流对象

        Key = System.Text.Encoding.ASCII.GetBytes(keystr)   ' 获取密钥
        IV = System.Text.Encoding.ASCII.GetBytes(keystr)    ' 获取初始向量
        mStream = New MemoryStream(CypherText)          ' 实例化内存流对象，并将密文传入
        cStream = New CryptoStream(mStream, DES.CreateDecryptor(Key, IV), CryptoStreamMode.Read)   ' 实例化解密流对象
        reader = New StreamReader(cStream)              ' 实例化读流对象
        strDecrypt = reader.ReadToEnd()                 ' 读取解密后的数据
        reader.Close()                                  ' 关闭读流
        cStream.Close()                                 ' 关闭解密流
        mStream.Close()                                 ' 关闭内存流
        mStream.Close()                                 ' 关闭内存流
        Return strDecrypt                               ' 返回解密后的明文

    End Function
    ''' <summary>
    ''' Puts a fixed block, produced by strEncrypt from two constant strings, in front of the input
    ''' and copies the input bytes after it unchanged. For example, with a 16-byte block a 10-byte
    ''' input gives a 26-byte array, with the input at indexes 16 to 25.
    ''' </summary>
    Public Function btyEncrypt(ByVal by1() As Byte) As Byte()

        Dim my_dollar_len As Integer = by1.Length
        Dim objbystr As Byte() = strEncrypt("df56hyui@*^", "ws23rf46")
        Dim akeylenth As Integer = objbystr.Length
        Dim result(my_dollar_len + akeylenth - 1) As Byte
        Dim j As Integer = 0
        For j = 0 To akeylenth - 1
            result(j) = objbystr(j)
        Next
        j = akeylenth
        For i As Integer = 0 To my_dollar_len - 1
            result(j) = by1(i)
            j += 1
        Next
        Return result

    End Function

    ''' <summary>
    ''' Recomputes the same block only to learn its length and returns the bytes after it; the
    ''' leading bytes are not compared with the block. An input exactly as long as the block gives
    ''' an empty array, and a shorter one fails at the array declaration.
    ''' </summary>
    Public Function btyDecrypt(ByVal by3() As Byte) As Byte()

        Dim objbystr As Byte() = strEncrypt("df56hyui@*^", "ws23rf46")
        Dim myakey As Integer = objbystr.Length
        Dim result(by3.Length - myakey - 1) As Byte
        Dim j As Integer = 0
        For i As Integer = myakey To by3.Length - 1
            result(j) = by3(i)
            j += 1
        Next
        Return result
    End Function
    ''' <summary>
    ''' ASCII-encodes and compresses the text, then adds btyEncrypt's leading block. ASCII encoding
    ''' turns every non-ASCII character into '?', so Decrypt can only restore ASCII text.
    ''' </summary>
    Public Function Encrypt(ByVal PlainText As String, ByVal keystr As String) As Byte()
        Dim objbystr As Byte() = zipstrgobyCompress(PlainText)
        Dim data1() As Byte = btyEncrypt(objbystr)
        Return data1
    End Function

    ''' <summary>
    ''' Exact inverse of Encrypt: strips the leading block, then decompresses and decodes as ASCII.
    ''' </summary>
    Public Function Decrypt(ByVal CypherText() As Byte, ByVal keystr As String) As String
        Dim sd() As Byte = btyDecrypt(CypherText)
        Return zipbygostrDecompress(sd)
    End Function

    ''' <summary>
    ''' Text goes through ASCII encoding before compression, so non-ASCII characters do not survive
    ''' the round trip through zipbygostrDecompress.
    ''' </summary>
    Public Function zipstrgobyCompress(ByVal objrtf As String) As Byte()
        Dim bslen As Byte() = System.Text.Encoding.ASCII.GetBytes(objrtf)
        Dim byzip As Byte() = byteCompress(bslen)
        Return byzip


    End Function

    Public Function zipbygostrDecompress(ByVal objby As Byte()) As String

        Dim ito As Byte() = byteDecompress(objby)
        Return System.Text.Encoding.ASCII.GetString(ito)
    End Function

    ''' <summary>
    ''' Lets the user pick an Excel file and returns its data as a table with only string columns,
    ''' or an empty table after a message when a required column is missing. The required headers
    ''' are 班别, 姓名 and every 科目 listed in table KM, and class names are normalised by repldatanej
    ''' before rows are copied. Cancelling returns an empty table named NEWMYEXCEL1; the other early
    ''' exits return an unnamed empty one.
    ''' </summary>
    Public Function newOPEXCELGODATATAB() As DataTable
        Dim goodjg As New DataTable
        Dim datagfe As New DataTable("NEWMYEXCEL1")
        Dim dialog1 As New OpenFileDialog
        dialog1.Filter = "Excel|*.xl*"
        If dialog1.ShowDialog = DialogResult.Cancel Then
            Return datagfe
        End If
        Dim myfilename As String = dialog1.FileName
        datagfe = btnImportexcel(myfilename)
        If datagfe Is Nothing OrElse datagfe.Rows.Count = 0 Then
            Return goodjg
        End If
        For m As Integer = 0 To datagfe.Columns.Count - 1
            ' Columns named F plus their 1-based position, such as a third column named F3, are
            ' left out here and skipped again in the row copy so the positions stay aligned. Two
            ' headers that are equal after trimming make Columns.Add throw.
            If IsDBNull(datagfe.Columns(m).ColumnName) = True Or datagfe.Columns(m).ColumnName = "F" & Trim(Str(m + 1)) Then
                Continue For
            End If
            goodjg.Columns.Add(Trim(datagfe.Columns(m).ColumnName), GetType(String))
        Next
        Dim boolnej As Boolean = False
        Dim pxdvc As String = ""
        ' One slot larger than needed; only indexes 0 to Count - 1 are filled and compared.
        Dim newcolumns(datagfe.Columns.Count) As String
        For z As Integer = 0 To datagfe.Columns.Count - 1
            newcolumns(z) = Trim(datagfe.Columns(z).ColumnName)
        Next
        boolnej = False
        For kim3 As Integer = 0 To datagfe.Columns.Count - 1
            If newcolumns(kim3) = "班别" Then
                boolnej = True
                Exit For
            Else
                boolnej = False
            End If
        Next
        If boolnej = False Then
            MsgBox("电子表格中第一行中没有 班别 列,请增加此列.请注意班别的录入如:初三(1),高二(12),不是初三[1]等")
            Return goodjg
        End If
        boolnej = False
        For kim3 As Integer = 0 To datagfe.Columns.Count - 1
            If newcolumns(kim3) = "姓名" Then
                boolnej = True
                Exit For
            Else
                boolnej = False
            End If
        Next
        If boolnej = False Then
            MsgBox("电子表格第一行中没有 姓名 列,请增加此列")
            Return goodjg
        End If

        ' Every subject in KM must appear as a trimmed header; when KM has no rows, this check is
        ' skipped.
        my_sql = "SELECT * FROM KM "
        Dim adonejkms As DataTable = READTABLE(my_sql, SQLDATACONNSTRING)

        If adonejkms.Rows.Count <> 0 Then
            Dim stringkm(adonejkms.Rows.Count - 1) As String
            For kims2 As Integer = 0 To adonejkms.Rows.Count - 1
                stringkm(kims2) = Trim(adonejkms.Rows(kims2).Item("科目"))
            Next
            For kims As Integer = 0 To stringkm.Length - 1
                boolnej = False
                For m2 As Integer = 0 To datagfe.Columns.Count - 1
                    If Trim(newcolumns(m2)) = Trim(stringkm(kims)) Then
                        boolnej = True
                        Exit For
                    Else
                        boolnej = False
                    End If
                Next
                If boolnej = False Then
                    MsgBox("Excel中第一行没有 " & stringkm(kims) & "  列,请增加此列")
                    Return goodjg
                End If
            Next
        End If

        ' Normalisation runs before the row filter, so a class typed as 初三（１） or 初三[1] arrives as
        ' 初三(1).
        datagfe = repldatanej(datagfe)
        For mj As Integer = 0 To datagfe.Rows.Count - 1

            ' A row needs a non-empty class and name after trimming; empty sheet rows, which
            ' btnImportexcel fills with single spaces, are dropped here.
            If Not IsDBNull(datagfe.Rows(mj)("班别")) And Not IsDBNull(datagfe.Rows(mj)("姓名")) Then
                If Trim(datagfe.Rows(mj)("班别")) <> "" And Trim(datagfe.Rows(mj)("姓名")) <> "" Then


                    Dim myrow As DataRow = goodjg.NewRow
                    ' k is the target column index in goodjg; it advances only for kept columns,
                    ' in the same order they were added above.
                    Dim k As Integer = 0
                    For m As Integer = 0 To datagfe.Columns.Count - 1
                        If IsDBNull(datagfe.Columns(m).ColumnName) = True Or datagfe.Columns(m).ColumnName = "F" & Trim(Str(m + 1)) Then
                            Continue For
                        End If
                        If Not IsDBNull(datagfe.Rows(mj)(m)) Then

                            myrow(k) = CStr(datagfe.Rows(mj)(m))

                        Else
                            myrow(k) = ""
                        End If
                        k += 1
                    Next
                    goodjg.Rows.Add(myrow)

                End If
            End If
        Next
        Return goodjg
    End Function

    ''' <summary>
    ''' Starts Excel with the file as its argument, trying EXCEL.EXE in the current directory first
    ''' and then two Office12 paths under Program Files (x86). If none exists, the file name stays
    ''' empty, Start throws, and the Catch tries et.exe; a message appears only when that also
    ''' fails.
    ''' </summary>
    Public Sub newopenexcel(ByVal openfilename As String)
        Dim filedir1 As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFilesX86)
        Dim filedir2 As String = "\Microsoft Office 2007\Office12\EXCEL.EXE"
        Dim filedir3 As String = "\Microsoft Office \Office12\EXCEL.EXE"
        Dim mystr2 As String = ""
        Try
            Dim fpro9 As New Process

            If Dir("EXCEL.EXE") <> "" Then
                mystr2 = "EXCEL.EXE"
            Else
                If Dir(filedir1 & filedir2) <> "" Then
                    mystr2 = filedir1 & filedir2
                Else
                    If Dir(filedir1 & filedir3) <> "" Then
                        mystr2 = filedir1 & filedir3
                    End If
                End If

            End If
            fpro9.StartInfo.FileName = mystr2
            fpro9.StartInfo.Arguments = openfilename

            fpro9.Start()
        Catch ex As Exception
            Try
                Dim fpro9 As New Process
                fpro9.StartInfo.FileName = "et.exe"
                fpro9.StartInfo.Arguments = openfilename

                fpro9.Start()
            Catch ex3 As Exception
                MsgBox("WINDOWS系统未正确安装EXCEL或WPS表格")
            End Try

        End Try


    End Sub

    '将数据table数据导出到excel
    Public Sub newdatatabgotoexcel2( _
       ByVal outdatatab As DataTable, ByVal excelfile As String, ByVal PZQSTR As String)
        ' Writes the table to a user-chosen .xls or .xlsx file: one header row of captions, one
        ' text row per data row, and PZQSTR alone in a final row. It then offers to open the file.
        Try

            Dim sdialog As New System.Windows.Forms.SaveFileDialog

            sdialog.Filter = "97-2003Excel(*.xls)|*.xls|2007Excel(*.xlsx)|*.xlsx"
            sdialog.FileName = excelfile
            If sdialog.ShowDialog() = DialogResult.Cancel Then
                Return
            End If

            Dim workbook As NPOI.SS.UserModel.IWorkbook = Nothing
            ' FilterIndex is 1-based, so 1 is the .xls entry and selects the older HSSF format;
            ' any other index uses XSSF.
            If sdialog.FilterIndex = 1 Then
                workbook = New HSSFWorkbook
            Else
                workbook = New XSSFWorkbook
            End If

            ' The sheet takes the suggested file name as its name.
            Dim sheet As NPOI.SS.UserModel.ISheet = workbook.CreateSheet(excelfile)


            Dim row As NPOI.SS.UserModel.IRow
            Dim cell As NPOI.SS.UserModel.ICell

            row = sheet.CreateRow(0)

            row = sheet.CreateRow(0)
            Dim c2 As Integer = 0
            For Each col As DataColumn In outdatatab.Columns

                cell = row.CreateCell(c2)
                cell.SetCellType(CellType.String)
                cell.SetCellValue(col.Caption)
                c2 += 1

            Next
            Dim c3 As Integer
            For c3 = 0 To outdatatab.Rows.Count - 1
                Dim f As Integer = 0
                row = sheet.CreateRow(c3 + 1)
                For Each col2 As DataColumn In outdatatab.Columns

                    cell = row.CreateCell(f)
                    cell.SetCellType(CellType.String)
                    ' Values are looked up by Caption, so each column's Caption must equal a
                    ' column name, which holds by default when no caption is set.
                    cell.SetCellValue(outdatatab.Rows(c3)(col2.Caption).ToString)
                    f += 1
                Next

            Next
            ' After the loop c3 equals Rows.Count, so this row sits just below the last data row:
            ' with 3 data rows at indexes 1 to 3 it is index 4, and with none it is index 1.
            row = sheet.CreateRow(c3 + 1)


            cell = row.CreateCell(0)
            cell.SetCellType(CellType.String)
            cell.SetCellValue(PZQSTR)
            ' The workbook is written to memory first and copied to the file in one write;
            ' FileMode.Create overwrites an existing file.
            Dim ms As New MemoryStream()
            workbook.Write(ms)
            workbook = Nothing
            Using fs As New IO.FileStream(sdialog.FileName, IO.FileMode.Create, IO.FileAccess.Write)
                Dim mydata As Byte() = ms.ToArray()

                fs.Write(mydata, 0, mydata.Length)
                fs.Flush()
                ms.Close()
                ms.Dispose()

                If MsgBox("成功导出！是否用EXCEL打开", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    newopenexcel(sdialog.FileName)
                End If
            End Using
            sdialog.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites each row's 班别 in place and returns the same table. Bracket variants become ASCII
    ''' parentheses, full-width digits become ASCII digits, and spaces are removed, so 初三 《１２》
    ''' becomes 初三(12). A null cell is written back as an empty string, and the table must have a 班别
    ''' column.
    ''' </summary>
    Public Function repldatanej(ByVal objmydata As DataTable) As DataTable
        For i As Integer = 0 To objmydata.Rows.Count - 1
            Dim mybjname As String = ""
            If Not IsDBNull(objmydata.Rows(i)("班别")) Then
                mybjname = Trim(objmydata.Rows(i)("班别"))
            End If

            Dim strnej As String = ""
            For m As Integer = 1 To mybjname.Length
                Dim nejkim As String = Mid(mybjname, m, 1)
                If nejkim = "（" Or nejkim = "[" Or nejkim = "<" Or nejkim = "＜" Or nejkim = "〈" Or nejkim = "《" Then
                    nejkim = "("
                End If
                If nejkim = "）" Or nejkim = "]" Or nejkim = ">" Or nejkim = "＞" Or nejkim = "〉" Or nejkim = "》" Then
                    nejkim = ")"
                End If
                If nejkim = "０" Then
                    nejkim = "0"
                End If
                If nejkim = "１" Then
                    nejkim = "1"
                End If
                If nejkim = "２" Then
                    nejkim = "2"
                End If
                If nejkim = "３" Then
                    nejkim = "3"
                End If
                If nejkim = "４" Then
                    nejkim = "4"
                End If
                If nejkim = "５" Then
                    nejkim = "5"
                End If
                If nejkim = "６" Then
                    nejkim = "6"
                End If
                If nejkim = "７" Then
                    nejkim = "7"
                End If
                If nejkim = "８" Then
                    nejkim = "8"
                End If
                If nejkim = "９" Then
                    nejkim = "9"
                End If

                ' Trim on a single character removes it entirely when it is an ASCII space, which
                ' strips spaces anywhere in the name, not only at the ends.
                strnej = strnej & Trim(nejkim)
            Next
            objmydata.Rows(i)("班别") = strnej
        Next

        Return objmydata

    End Function

    ''' <summary>
    ''' Reads the VolumeSerialNumber of the Win32_LogicalDisk whose key is built from driceletter
    ''' and turns it into a number. Each character except the last is replaced by its character code
    ''' in decimal, the codes are joined, and at most the first 9 digits are kept. For example,
    ''' serial text 1A2B uses 1, A and 2, which gives 496550.
    ''' </summary>
    Public Function getdriveserial(ByVal driceletter As String) As Integer


        'This function will return the serial number of the disk the
        'drive letter of which is passed to it.
        'The letter should not include the colon
        Dim disk As ManagementObject

        disk = New _
        ManagementObject("Win32_logicaldisk='" & driceletter & "'")

        ' Get loads the instance's properties; a key that matches no disk makes WMI throw, and
        ' that exception is not caught here.
        disk.Get()

        Dim serial As String, serlen As Integer, a As Integer
        serial = Trim(disk.Properties("VolumeSerialNumber").Value)
        serlen = Len(serial)
        a = 1
        Dim objstr As String = ""
        ' The loop stops at serlen - 1, so the serial's last character never contributes.
        Do While Not a > serlen - 1
            objstr = objstr & Trim(Str(Asc(Mid(serial, a, 1))))
            a = a + 1
        Loop
        ' Nine digits stay below Integer.MaxValue (2,147,483,647); ten could overflow the Integer
        ' result.
        If Len(objstr) >= 9 Then
            getdriveserial = Val(Mid(objstr, 1, 9))
        Else
            getdriveserial = Val(objstr)
        End If
    End Function

    ''' <summary>
    ''' A node is always among its parent's children, so this returns True for every node that has a
    ''' parent. A root node's Parent is Nothing, and the resulting exception gives False.
    ''' </summary>
    Public Function MYCHNODE(ByVal MYNODES As TreeNode) As Boolean
        Try
            If MYNODES.Parent.GetNodeCount(False) > 0 Then
                Return True

            Else
                Return False
            End If
        Catch ew As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' File.CreateText replaces any existing file and writes UTF-8.
    ''' </summary>
    Public Sub WRITETEXTTOFILE(ByVal FILENAME As String, ByVal TEXT As String)
        Dim fsa As IO.StreamWriter
        fsa = IO.File.CreateText(FILENAME)
        fsa.Write(TEXT)

        fsa.Close()
    End Sub
    ''' <summary>
    ''' Reads the whole file with UTF-8 detection; a missing file throws to the caller.
    ''' </summary>
    Public Function READTEXT(ByVal FILENAME As String) As String

        Dim fsa As IO.StreamReader
        fsa = IO.File.OpenText(FILENAME)
        READTEXT = fsa.ReadToEnd()
        fsa.Close()
        Return READTEXT
    End Function

    ''' <summary>
    ''' Uses the same DES scheme as strEncrypt, with key and IV from sKey, but writes the cipher
    ''' bytes to sOutputFilename. Any failure shows the message, and End then terminates the whole
    ''' program.
    ''' </summary>
    Sub EncryptFile1(ByVal sInputText As String, ByVal sOutputFilename As String, ByVal sKey As String)
        Try
            Dim DES As New DESCryptoServiceProvider         ' 实例化 DES 对象
            Dim Key, IV As Byte()                           ' 定义字节数组，用来存储密钥及初始向量
            Dim mStream As New MemoryStream()               ' 实例化内存流对象
            Dim cStream As CryptoStream                     ' 声明加密流对象
            Dim writer As StreamWriter                      ' 声明写流对象

            Key = System.Text.Encoding.ASCII.GetBytes(sKey)   ' 获取密钥
            IV = System.Text.Encoding.ASCII.GetBytes(sKey)    ' 获取初始向量
            cStream = New CryptoStream(mStream, DES.CreateEncryptor(Key, IV), CryptoStreamMode.Write)   ' 实例化 加密流对象
            writer = New StreamWriter(cStream)       ' 实例化写流对象
            writer.WriteLine(sInputText)                     ' 写入流
            writer.Close()                                  ' 关闭写流
            cStream.Close()                                 ' 关闭加密流
            Dim encryptedBytes() As Byte = mStream.ToArray()              ' 将流中的内容转换为字节数组
            mStream.Close()                                 ' 关闭内存流

            File.WriteAllBytes(sOutputFilename, encryptedBytes)

        Catch ex As Exception
            MsgBox(ex.Message)
            End
        End Try
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Decrypts a file written by EncryptFile1 and returns its text, including the line break that
    ''' WriteLine added. A missing or unreadable file, or a wrong key, shows a message and End
    ''' terminates the program, so callers never receive a failure value.
    ''' </summary>
    Function DecryptFile1(ByVal sInputFilename As String, ByVal sKey As String) As String
        Try
            Dim encryptedBytes As Byte() = File.ReadAllBytes(sInputFilename)

            Dim DES As New DESCryptoServiceProvider         ' 实例化 DES 对象
            Dim Key, IV As Byte()                           ' 定义字节数组，用来存储密钥及初始向量
            Dim mStream As MemoryStream                     ' 声明内存流对象
            Dim cStream As CryptoStream                     ' 声明加密流对象
            Dim reader As StreamReader                      ' 声明读流对象

            Key = System.Text.Encoding.ASCII.GetBytes(sKey)   ' 获取密钥
            IV = System.Text.Encoding.ASCII.GetBytes(sKey)    ' 获取初始向量
            mStream = New MemoryStream(encryptedBytes)          ' 实例化内存流对象，并将密文传入
            cStream = New CryptoStream(mStream, DES.CreateDecryptor(Key, IV), CryptoStreamMode.Read)   ' 实例化解密流对象
            reader = New StreamReader(cStream)              ' 实例化读流对象
            DecryptFile1 = reader.ReadToEnd()                 ' 读取解密后的数据
            reader.Close()                                  ' 关闭读流
            cStream.Close()                                 ' 关闭解密流
            mStream.Close()                                 ' 关闭内存流
            mStream.Close()                                 ' 关闭内存流
            Return DecryptFile1                             ' 返回解密后的明文
        Catch ex As Exception
            MsgBox("文件已损坏,系统无法进行，请重新安装系统")
            End
        End Try
        GC.Collect()
    End Function


    ''' <summary>
    ''' Produces byte for byte the same output as strEncrypt for equal arguments, so the result can
    ''' be read by either strDecrypt or Decrypt2.
    ''' </summary>
    Public Function Encrypt2(ByVal PlainText As String, ByVal keystr As String) As Byte()

        Dim DES As New DESCryptoServiceProvider         ' 实例化 DES 对象
        Dim Key, IV As Byte()                           ' 定义字节数组，用来存储密钥及初始向量
        Dim mStream As New MemoryStream()               ' 实例化内存流对象
        Dim cStream As CryptoStream                     ' 声明加密流对象
        Dim writer As StreamWriter                      ' 声明写流对象


        Key = System.Text.Encoding.ASCII.GetBytes(keystr)   ' 获取密钥
        IV = System.Text.Encoding.ASCII.GetBytes(keystr)    ' 获取初始向量
        cStream = New CryptoStream(mStream, DES.CreateEncryptor(Key, IV), CryptoStreamMode.Write)   ' 实例化 加密流对象
        writer = New StreamWriter(cStream)       ' 实例化写流对象
        writer.WriteLine(PlainText)                     ' 写入流
        writer.Close()                                  ' 关闭写流
        cStream.Close()                                 ' 关闭加密流
        Encrypt2 = mStream.ToArray()                    ' 将流中的内容转换为字节数组
        mStream.Close()                                 ' 关闭内存流

    End Function

    ''' <summary>
    ''' Same steps as strDecrypt; the result is returned through the function name.
    ''' </summary>
    Public Function Decrypt2(ByVal CypherText() As Byte, ByVal keystr As String) As String

        Dim DES As New DESCryptoServiceProvider         ' 实例化 DES 对象
        Dim Key, IV As Byte()                           ' 定义字节数组，用来存储密钥及初始向量
        Dim mStream As MemoryStream                     ' 声明内存流对象
        Dim cStream As CryptoStream                     ' 声明加密流对象
        Dim reader As StreamReader                      ' 声明读流对象

        Key = System.Text.Encoding.ASCII.GetBytes(keystr)   ' 获取密钥
        IV = System.Text.Encoding.ASCII.GetBytes(keystr)    ' 获取初始向量
        mStream = New MemoryStream(CypherText)          ' 实例化内存流对象，并将密文传入
        cStream = New CryptoStream(mStream, DES.CreateDecryptor(Key, IV), CryptoStreamMode.Read)   ' 实例化解密流对象
        reader = New StreamReader(cStream)              ' 实例化读流对象
        Decrypt2 = reader.ReadToEnd()                 ' 读取解密后的数据
        reader.Close()                                  ' 关闭读流
        cStream.Close()                                 ' 关闭解密流
        mStream.Close()                                 ' 关闭内存流
        mStream.Close()                                 ' 关闭内存流

    End Function

    ''' <summary>
    ''' Random.Next excludes its upper bound, so high + 1 makes high reachable and the default range
    ''' is 1 to 100 inclusive. A high of Integer.MaxValue overflows that addition and throws.
    ''' </summary>
    Public Function getrandomnumbr(Optional ByVal low As Integer = 1, Optional ByVal high As Integer = 100) As Integer
        Return objrandom.Next(low, high + 1)
    End Function

    ''' <summary>
    ''' Returns the database file size in whole megabytes, rounded down, plus 20; for example, a
    ''' 35.6 MB file gives 55, and a missing file gives 20.
    ''' </summary>
    Public Function TYPESDFSIZE() As Integer
        Dim objsdflplilern As String = Application.StartupPath & "\DATA\" & MY_KIM_CONS_NAME & ".SDF"
        Dim objlen As Integer = 0
        If IO.File.Exists(objsdflplilern) = True Then
            objlen = Int(FileLen(objsdflplilern) / 1024 / 1024)
        End If
        Return objlen + 20
    End Function

    ''' <summary>
    ''' ExecuteNonQuery returns -1 for statements other than INSERT, UPDATE and DELETE, so only
    ''' schema statements such as ALTER or CREATE give True; a data statement gives False even when
    ''' it succeeds.
    ''' </summary>
    Public Function ALTERTABLEBOOT(ByVal OBJLOCASTR As String, ByVal OBJSQLCONN As String) As Boolean

        Dim sqlconnBB1 As New SqlCeConnection(OBJSQLCONN)
        Dim sqlcmdBB1 As New SqlCeCommand(OBJLOCASTR, sqlconnBB1)
        Try
            sqlconnBB1.Open()
            If sqlcmdBB1.ExecuteNonQuery() = -1 Then
                sqlconnBB1.Close()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            sqlconnBB1.Close()
            MsgBox(ex.Message)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Reads the first sheet of an Excel file into a table of string columns named from the header
    ''' row; a file that cannot be opened gives Nothing after a message.
    ''' </summary>
    Public Function btnImportexcel(ByVal myexcelname As String) As DataTable
        Dim dt As DataTable = Nothing
        Dim fs As FileStream
        Try
            fs = New FileStream(myexcelname, FileMode.Open, FileAccess.Read)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return dt
        End Try

        Dim isExcel2007 As Boolean = False


        Dim ext As String = Path.GetExtension(myexcelname).ToLower()

        ' Any extension containing xlsx selects XSSF; everything else, including .xls, is opened
        ' as the older binary format.
        If ext.Contains("xlsx") Then

            isExcel2007 = True
        End If

        Dim workbook As IWorkbook = Nothing

        If isExcel2007 Then
            workbook = New XSSFWorkbook(fs)
        Else

            workbook = New HSSFWorkbook(fs)
        End If

        Dim SheetCount As Integer = workbook.NumberOfSheets
        '初始化需要导入的Sheet
        Dim sheet As ISheet = workbook.GetSheetAt(0)

        '开始遍历获取Excel的行
        Dim headerRow As IRow = sheet.GetRow(0)
        ' FirstCellNum is the first used column and LastCellNum is one past the last, so a header
        ' in columns B to E gives 1 and 5, and four table columns.
        Dim cellcount As Integer = headerRow.FirstCellNum
        Dim colCount As Integer = headerRow.LastCellNum

        dt = New DataTable(sheet.SheetName)
        For col As Integer = cellcount To colCount - 1
            ' Header cells must be present, text and unique; a missing, numeric or repeated header
            ' throws out of the method.
            dt.Columns.Add(headerRow.GetCell(col).StringCellValue, GetType(String))
        Next

        '获取Excel中有内容的所有行
        Dim rowCount As Integer = sheet.LastRowNum

        ' LastRowNum is the 0-based index of the last row, so rows 1 through it, inclusive, are
        ' data, with the header excluded.
        For i As Integer = 1 To rowCount

            Dim dtt As DataRow = dt.NewRow
            For j As Integer = cellcount To colCount - 1
                Try
                    ' A missing row makes GetRow return Nothing, and the exception lands in the
                    ' Catch, so every cell of an empty row becomes a single space. Formula,
                    ' boolean, error and blank cells also become a space, and numbers go through
                    ' CStr, so a date cell arrives as its serial number.
                    If Not IsNothing(sheet.GetRow(i).GetCell(j)) Then
                        If sheet.GetRow(i).GetCell(j).CellType = NPOI.SS.UserModel.CellType.String Then
                            dtt(j - cellcount) = sheet.GetRow(i).GetCell(j).StringCellValue
                        End If
                        If sheet.GetRow(i).GetCell(j).CellType = NPOI.SS.UserModel.CellType.Boolean Then
                            dtt(j - cellcount) = " "
                        End If
                        If sheet.GetRow(i).GetCell(j).CellType = NPOI.SS.UserModel.CellType.Formula Then
                            dtt(j - cellcount) = " "
                        End If
                        If sheet.GetRow(i).GetCell(j).CellType = NPOI.SS.UserModel.CellType.Error Then
                            dtt(j - cellcount) = " "
                        End If
                        If sheet.GetRow(i).GetCell(j).CellType = NPOI.SS.UserModel.CellType.Blank Then
                            dtt(j - cellcount) = " "
                        End If
                        If sheet.GetRow(i).GetCell(j).CellType = NPOI.SS.UserModel.CellType.Unknown Then
                            dtt(j - cellcount) = " "
                        End If
                        If sheet.GetRow(i).GetCell(j).CellType = NPOI.SS.UserModel.CellType.Numeric Then
                            dtt(j - cellcount) = CStr(sheet.GetRow(i).GetCell(j).NumericCellValue)
                        End If
                    Else
                        dtt(j - cellcount) = " "
                    End If
                Catch ew As Exception
                    dtt(j - cellcount) = " "
                End Try
            Next
            ' Every sheet row becomes a table row, including empty ones.
            dt.Rows.Add(dtt)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' 导出数据内容到excel表
    ''' </summary>
    ''' <param name="outdatatab">数据表</param>
    ''' <param name="excelfile">文件的地址</param>
    Public Sub btnExporttoexcel(ByVal outdatatab As DataTable, ByVal excelfile As String)
        ' Same workbook layout and format choice as newdatatabgotoexcel2, without the closing text
        ' row; it reports the saved path instead of offering to open the file.
        Try

            Dim sdialog As New System.Windows.Forms.SaveFileDialog

            sdialog.Filter = "Excel97-2003|*.xls|Excel2007|*.xlsx"
            sdialog.FileName = excelfile
            If sdialog.ShowDialog() = DialogResult.Cancel Then
                Return
            End If

            Dim workbook As NPOI.SS.UserModel.IWorkbook = Nothing
            If sdialog.FilterIndex = 1 Then
                workbook = New HSSFWorkbook
            Else
                workbook = New XSSFWorkbook
            End If

            Dim sheet As NPOI.SS.UserModel.ISheet = workbook.CreateSheet(excelfile)


            Dim row As NPOI.SS.UserModel.IRow
            Dim cell As NPOI.SS.UserModel.ICell

            Dim c2 As Integer = 0
            row = sheet.CreateRow(0)
            For Each col As DataColumn In outdatatab.Columns

                cell = row.CreateCell(c2)
                cell.SetCellType(CellType.String)
                cell.SetCellValue(col.Caption)
                c2 += 1

            Next
            For c3 As Integer = 0 To outdatatab.Rows.Count - 1
                Dim f As Integer = 0
                row = sheet.CreateRow(c3 + 1)
                For Each col2 As DataColumn In outdatatab.Columns

                    cell = row.CreateCell(f)
                    cell.SetCellType(CellType.String)
                    cell.SetCellValue(outdatatab.Rows(c3)(col2.Caption).ToString)
                    f += 1
                Next

            Next


            Dim ms As New MemoryStream()
            workbook.Write(ms)
            workbook = Nothing
            Using fs As New IO.FileStream(sdialog.FileName, IO.FileMode.Create, IO.FileAccess.Write)
                Dim mydata As Byte() = ms.ToArray()

                fs.Write(mydata, 0, mydata.Length)
                fs.Flush()
                ms.Close()
                ms.Dispose()
            End Using
            MsgBox("成功保存在" & sdialog.FileName)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' 将图片按指定宽度等比缩放
    ''' </summary>
    ''' <param name="sourceImage">原图片</param>
    ''' <param name="thumbwidth">缩放图片宽度</param>
    ''' <returns></returns>
    Public Function imagegonew(ByVal sourceImage As System.Drawing.Image, ByVal thumbwidth As Integer) As Bitmap

        Dim w As Integer = sourceImage.Width
        Dim h As Integer = sourceImage.Height

        If thumbwidth <= 0 Then
            thumbwidth = 120
        End If
        Dim tw As Integer = thumbwidth
        ' Height keeps the aspect ratio and rounds down, so an 800×600 image at width 120 gives
        ' 90. A very flat image can round to 0, which the Bitmap constructor rejects.
        Dim th As Integer = System.Math.Floor(CDbl(h * thumbwidth / w))

        Dim bmp As New Bitmap(tw, th)
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
        ' Bicubic interpolation is set before DrawImage, which maps the whole source rectangle
        ' onto the target size.
        g.InterpolationMode = InterpolationMode.HighQualityBicubic

        g.DrawImage(sourceImage, New Rectangle(0, 0, tw, th), 0, 0, w, h, GraphicsUnit.Pixel)

        Return bmp
    End Function
    ''' <summary>
    ''' 将数组内容转换为图片
    ''' </summary>
    ''' <param name="bytes">字节数组</param>
    ''' <returns></returns>
    Public Function mybypegoimage(ByVal bytes() As Byte) As Image
        Try


            ' The stream is left open because Image.FromStream needs its stream for the life of
            ' the image; bytes that are not a readable image give Nothing.
            Dim ms As New MemoryStream()
            ms.Write(bytes, 0, bytes.Length)
            ms.Seek(0, SeekOrigin.Begin)
            Return System.Drawing.Image.FromStream(ms)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' 将图片内容转换为字节数组
    ''' </summary>
    ''' <param name="myimage">图片文件</param>
    ''' <returns></returns>
    Public Function imagegobyte(ByVal myimage As Image) As Byte()
        Try
            Dim mstream2 As New MemoryStream
            ' Always re-encodes as JPEG whatever the source format, so transparency is lost; any
            ' failure gives Nothing.
            myimage.Save(mstream2, System.Drawing.Imaging.ImageFormat.Jpeg)
            Return mstream2.ToArray

        Catch ex As Exception

            Return Nothing
        End Try
    End Function

    ' A timetable row of KECHBI, KECHBI1, KECHBI2 or KECHBI3 (cells 星期{day}{period}) shown in a grid
    ' of period rows and day columns (TEZHKM, MY_KEZU, NEJPBJKB, JSTYPEJKB); keycommand (KBKEYS) holds
    ' the row's keys, named in keys.
    Private Function KBWHERE(ByVal keys As String) As String
        ' Turns a comma list of key columns into matching parameter tests, so "A,B" gives "A=@A
        ' AND B=@B". Names are used as written, so a space after a comma ends up in the SQL.
        Return String.Join(" AND ", keys.Split(","c).Select(Function(k) k & "=@" & k))
    End Function

    ' A command on the program's database with a parameter @key for each key and value given.
    Public Function KBKEYS(ByVal ParamArray keysAndValues() As String) As SqlCeCommand
        ' Each command gets its own new, unopened connection on SQLDATACONNSTRING; the read and
        ' save helpers open and close it.
        Dim sqlcommand As New SqlCeCommand("", New SqlCeConnection(SQLDATACONNSTRING))
        ' Arguments come as name-value pairs; an odd count makes k + 1 run past the array and
        ' throws.
        For k As Integer = 0 To keysAndValues.Length - 1 Step 2
            Dim param As New SqlCeParameter("@" & keysAndValues(k), SqlDbType.NVarChar, 0, keysAndValues(k))
            param.Value = keysAndValues(k + 1)
            sqlcommand.Parameters.Add(param)
        Next
        Return sqlcommand
    End Function

    ' The row (none or one) of table with keycommand's keys; Nothing, after the message, when it can't be read.
    Public Function KBREAD(ByVal table As String, ByVal keys As String, ByVal keycommand As SqlCeCommand) As DataTable
        Dim sdapter1 As New SqlCeDataAdapter
        ' The WHERE clause reuses the parameters already on keycommand, so every key listed here
        ' needs one from KBKEYS.
        keycommand.CommandText = "SELECT * FROM " & table & " where " & KBWHERE(keys)
        sdapter1.SelectCommand = keycommand
        Dim adokb As New DataTable
        Try
            keycommand.Connection.Open()
            sdapter1.Fill(adokb)
            keycommand.Connection.Close()
        Catch ex As Exception
            keycommand.Connection.Close()
            MsgBox(ex.Message)
            Return Nothing
        End Try
        Return adokb
    End Function

    ' Shows the row in the grid's day columns (blank where it has no row) and gives it; a row that
    ' can't be read leaves the grid as it was.
    Public Function KBGRIDLOAD(ByVal grid As DataGridView, ByVal table As String, ByVal keys As String, ByVal keycommand As SqlCeCommand) As DataTable
        Dim adokb As DataTable = KBREAD(table, keys, keycommand)
        If adokb Is Nothing Then Return Nothing
        ' Columns 1 and up are days, rows 0 to 8 are periods, and each cell shows field
        ' 星期{column}{row+1}: column 3, row index 4 is 星期35. The grid needs at least 9 rows, and
        ' each cell is cleared first so a missing row shows blanks.
        For i1 As Integer = 1 To grid.ColumnCount - 1
            For j1 As Integer = 1 To 9
                Dim str1 As String = "星期" & i1 & j1
                grid.Rows(j1 - 1).Cells(i1).Value = ""
                If adokb.Rows.Count <> 0 Then
                    ' Only the first returned row is used.
                    If IsDBNull(adokb.Rows(0)(str1)) = False Then
                        grid.Rows(j1 - 1).Cells(i1).Value = Trim(adokb.Rows(0)(str1))
                    End If
                End If
            Next
        Next
        Return adokb
    End Function

    ' Updates the row, or inserts it when there is none; an empty cell is stored as ''.
    Public Function KBGRIDSAVE(ByVal grid As DataGridView, ByVal table As String, ByVal keys As String, ByVal keycommand As SqlCeCommand) As Boolean
        ' EndEdit commits a cell that is still being edited, so its typed value is saved.
        grid.EndEdit()
        Dim o1 As String = ""
        Dim o2 As String = ""
        Dim o3 As String = ""
        ' Always six day columns by nine periods, which makes 54 parameters whatever
        ' grid.ColumnCount is, so the grid needs columns 1 to 6. The parameters are added to
        ' keycommand, so a command should go through this method only once.
        For i1 As Integer = 1 To 6
            For j1 As Integer = 1 To 9
                Dim str1 As String = "星期" & i1 & j1
                o1 = o1 & "," & str1 & "=@" & str1
                o2 = o2 & "," & str1
                o3 = o3 & ",@" & str1
                Dim param1 As New SqlCeParameter("@" & str1, SqlDbType.NVarChar, 0, str1)
                ' Concatenating "" turns a Nothing cell value into an empty string before Trim.
                param1.Value = Trim(grid.Rows(j1 - 1).Cells(i1).Value & "")
                keycommand.Parameters.Add(param1)
            Next
        Next
        Try
            keycommand.Connection.Open()
            ' Each builder string starts with a comma, which Mid(o1, 2) drops for the SET list.
            keycommand.CommandText = "UPDATE " & table & " SET " & Mid(o1, 2) & " where " & KBWHERE(keys)
            ' An UPDATE that touches no row means the row doesn't exist yet. The INSERT lists the
            ' keys before the 54 fields and reuses their parameters, so keys "A,B" give
            ' "(A,B,星期11,...) VALUES (@A,@B,@星期11,...)".
            If keycommand.ExecuteNonQuery() = 0 Then
                keycommand.CommandText = "INSERT INTO " & table & " (" & keys & o2 & ") VALUES (@" & Replace(keys, ",", ",@") & o3 & ")"
                keycommand.ExecuteNonQuery()
            End If
            keycommand.Connection.Close()
            Return True
        Catch ex As Exception
            keycommand.Connection.Close()
            MsgBox(ex.Message)
            Return False
        End Try
    End Function

End Module

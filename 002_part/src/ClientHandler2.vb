Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.Data.SqlServerCe

Public Class ClientHandler2

    ''' <summary>
    ''' Must be assigned an already accepted socket before MAIN2 runs, because MAIN2 reads its
    ''' remote endpoint and disposes it at the end.
    ''' </summary>
    Public acceptSocket2 As Socket
    Public mySQLEXPRESSname2 As String = ""
    ''' <summary>
    ''' Chunk size for the payload transfer. It starts at CONNVIT and is replaced by the client's
    ''' positive value in the first exchange.
    ''' </summary>
    Public MYSETCONNVIT As Integer = CONNVIT

    ''' <summary>
    ''' Reset when MAIN2 starts and set in CleanUp on every exit path, so a thread waiting on it is
    ''' released even after an error.
    ''' </summary>
    Public alldone As New ManualResetEvent(False)
    ''' <summary>
    ''' Every text message in both directions uses the system's default ANSI code page, so the
    ''' client must encode with the same one.
    ''' </summary>
    Private Shared ReadOnly encode As Encoding = Encoding.Default
    Sub MAIN2()
        ' Any runtime error jumps straight to CleanUp, which disposes the socket and signals
        ' alldone.
        On Error GoTo CleanUp
        alldone.Reset()
        acceptSocket2.NoDelay = False
        Dim remoteIp = DirectCast(acceptSocket2.RemoteEndPoint, IPEndPoint)
        Dim ip = remoteIp.Address.ToString()
        Dim port As String = CStr(remoteIp.Port)
        If acceptSocket2.Connected = True Then
            Dim buffer_Str2 As String = String.Empty
            Dim len As Integer
            Dim line_Byte2 = New Byte(1024) {}
            acceptSocket2.Receive(line_Byte2)
            buffer_Str2 = encode.GetString(line_Byte2.ToArray(), 0, line_Byte2.Count())
            ' Val stops at the first non-numeric character and gives 0 for text with no number, so
            ' a zero, negative or non-numeric request falls back to CONNVIT.
            len = Val(Trim(buffer_Str2))
            If len <= 0 Then
                MYSETCONNVIT = CONNVIT
            Else
                MYSETCONNVIT = len
            End If
            acceptSocket2.Send(encode.GetBytes("OK"))
            '接收指令代码********************************************
            Dim buffer_Str As String = String.Empty
            Dim len2 As Integer
            Dim line_Byte = New Byte(1024) {}
            acceptSocket2.Receive(line_Byte)
            buffer_Str = encode.GetString(line_Byte.ToArray(), 0, line_Byte.Count())
            len2 = Val(Trim(buffer_Str))
            ' VB array bounds are inclusive, so this holds len2 + 1 bytes while RECEIVEALL fills
            ' only len2 of them, and the decoded string ends with one extra zero character.
            Dim s3(len2) As Byte
            acceptSocket2.Send(encode.GetBytes("字符长收到"))


            '接收指令代码********************************************
            Dim buffer_Str3 As String = String.Empty

            RECEIVEALL(acceptSocket2, s3, 0, len2)
            buffer_Str3 = encode.GetString(s3.ToArray(), 0, s3.Count())

            ' The command text is split by fixed character positions: 1-2 give the action, 3-6 the
            ' database name and 7 onward the SQL. For example, "AB1234UPDATE T" gives action "AB",
            ' database "1234" and SQL "UPDATE T".
            Dim strMsg2 As String = Mid(buffer_Str3, 7, buffer_Str3.Length - 6)
            ' GetFileName keeps only the last path segment of those four characters, so the name
            ' that goes into the .SDF path cannot include a directory part.
            Dim STRinseparatedby As String = Path.GetFileName(Mid(buffer_Str3, 3, 4))
            Dim strFilename As String = Mid(buffer_Str3, 1, 2)

            acceptSocket2.Send(encode.GetBytes("发送数据1"))
            '接收指令代码********************************************
            Dim buffer_Str5 As String = String.Empty
            Dim len3 As Integer

            Dim line_Byte4 = New Byte(1024) {}
            acceptSocket2.Receive(line_Byte4)
            buffer_Str5 = encode.GetString(line_Byte4.ToArray(), 0, line_Byte4.Count())
            len3 = Int(Trim(buffer_Str5))

            ' Echoing the chunk size tells the client how large each chunk of the compressed
            ' payload must be.
            acceptSocket2.Send(encode.GetBytes(Trim(Str(MYSETCONNVIT))))
            Dim s(len3) As Byte

            Dim received As Integer = 0
            Dim offset As Integer = 0
            Dim remaining As Integer = len3
            ' With len3 = 10000 and a chunk size of 4096, the loop reads 4096, 4096 and 1808 bytes
            ' and acknowledges each chunk with "okok". If len3 is 0, the loop is skipped.
            While remaining <> 0
                Dim amtTransferred As Integer = Math.Min(MYSETCONNVIT, remaining)

                received += RECEIVEALL(acceptSocket2, s, offset, amtTransferred)
                acceptSocket2.Send(encode.GetBytes("okok"))

                offset += amtTransferred
                remaining -= amtTransferred
            End While
            ' The transfer is accepted only if the bytes RECEIVEALL reports add up to the
            ' announced length. Otherwise the client is told to resend, and the reply includes the
            ' chunk size.
            If received = len3 Then
                buffer_Str5 = String.Empty
                Dim tihuan2 = New Byte(1024) {}
                ' One more client message is read here before any processing, which keeps this
                ' side in step with the client's send order.
                acceptSocket2.Receive(tihuan2)
                buffer_Str5 = encode.GetString(tihuan2.ToArray(), 0, tihuan2.Count())

                Dim tempOBJ() As Byte = byteDecompress(s)
                Dim DATAMemoryStream = New MemoryStream()
                DATAMemoryStream.Write(tempOBJ, 0, tempOBJ.Count)
                DATAMemoryStream.Seek(0, SeekOrigin.Begin)
                ' The client's schema gives its columns the XSD types; one that names a .NET type
                ' (msdata:DataType/InstanceType) or loads another schema is refused before any row is read.
                Dim typeCheck As Xml.XmlReader = Xml.XmlReader.Create(DATAMemoryStream)
                Do While typeCheck.Read() AndAlso Not (typeCheck.Depth = 0 AndAlso typeCheck.NodeType = Xml.XmlNodeType.EndElement)
                    If typeCheck.GetAttribute("DataType", "urn:schemas-microsoft-com:xml-msdata") IsNot Nothing OrElse typeCheck.GetAttribute("InstanceType", "urn:schemas-microsoft-com:xml-msdata") IsNot Nothing OrElse typeCheck.GetAttribute("schemaLocation") IsNot Nothing Then
                        acceptSocket2.Send(encode.GetBytes("0"))
                        GoTo CleanUp
                    End If
                Loop
                DATAMemoryStream.Seek(0, SeekOrigin.Begin)
                Dim ds_OBJDATA As New DataSet
                ' ReadSchema builds the table structure, including its TableName, from the schema
                ' in the XML, and inteditdel relies on that name to choose its handler.
                ds_OBJDATA.ReadXml(DATAMemoryStream, XmlReadMode.ReadSchema)
                DATAMemoryStream.Dispose()

                ' The result of inteditdel is sent back as text: "0", "1" or whatever the table
                ' handler returns.
                Dim retuser = inteditdel(STRinseparatedby, strMsg2, ds_OBJDATA.Tables(0), strFilename)
                ds_OBJDATA.Dispose()
                acceptSocket2.Send(encode.GetBytes(retuser))
            Else

                acceptSocket2.Send(encode.GetBytes("重新发送" & Trim(Str(MYSETCONNVIT))))
            End If

        End If
CleanUp:
        acceptSocket2.Dispose()
        alldone.Set()
    End Sub

    ''' <summary>
    ''' Runs a query against DATA\&lt;name&gt;.SDF and returns the filled table. Any exception is
    ''' swallowed, so the caller gets an empty or partly filled table.
    ''' </summary>
    Function READTABLE(ByVal OBJLOCASTR As String, ByVal MY_KIM_CONS_NAME As String) As DataTable  '获取表内容
        ' The maximum database size is looked up for each database and stored in the shared
        ' MYSDFZISE before the connection string is built.
        MYSDFZISE = TYPESDFSIZE(MY_KIM_CONS_NAME)
        Dim connect_sdf As String = "Data Source=" & Application.StartupPath & "\DATA\" & Trim(MY_KIM_CONS_NAME) & ".SDF" & ";Password=YOUR_DB_PASSWORD;Persist Security Info=True;Max Database Size=" & MYSDFZISE
        Dim objTable As New DataTable
        Dim ada As New SqlCeDataAdapter
        Dim conn As New SqlCeConnection(connect_sdf)
        Dim comm As New SqlCeCommand(OBJLOCASTR, conn)
        Try
            conn.Open()
            ada.SelectCommand = comm
            ada.Fill(objTable)
            conn.Close()
        Catch ex As Exception
        Finally
            conn.Dispose()
        End Try
        Return objTable
    End Function

    ''' <summary>
    ''' A table with rows is sent to the handler for its TableName: 新增 passes True and 编辑 passes
    ''' False. An empty table falls back to running objsqlcomm as a plain command.
    ''' </summary>
    Function inteditdel(ByVal dataname As String, ByVal objsqlcomm As String, ByVal objdata As DataTable, ByVal adoredit As String) As String
        ' After an error, execution continues with the next statement, so a failing handler leaves
        ' retcal at its last assigned value.
        On Error Resume Next
        ' Stays "0" when the table name or the action matches no case.
        Dim retcal As String = "0"
        If objdata.Rows.Count <> 0 Then
            MYSDFZISE = TYPESDFSIZE(dataname)
            Dim connect_sdf As String = "Data Source=" & Application.StartupPath & "\DATA\" & Trim(dataname) & ".SDF" & ";Password=YOUR_DB_PASSWORD;Persist Security Info=True;Max Database Size=" & MYSDFZISE
            Select Case objdata.TableName

                Case "JSDANGAN"
                    Select Case adoredit

                        Case "编辑"
                            retcal = newJSDANGAN(objdata, connect_sdf, False)

                        Case "新增"
                            retcal = newJSDANGAN(objdata, connect_sdf, True)

                    End Select

                Case "JSDATA"
                    Select Case adoredit

                        Case "编辑"
                            retcal = newJSDATA(objdata, connect_sdf, False)

                        Case "新增"
                            retcal = newJSDATA(objdata, connect_sdf, True)

                    End Select

                Case "XSXJ"
                    Select Case adoredit

                        Case "编辑"
                            retcal = newXSXJ(objdata, connect_sdf, False)

                        Case "新增"
                            retcal = newXSXJ(objdata, connect_sdf, True)

                    End Select

                Case "SCHTAB"
                    Select Case adoredit

                        Case "编辑"
                            retcal = newschtab(objdata, connect_sdf, False)

                        Case "新增"
                            retcal = newschtab(objdata, connect_sdf, True)

                    End Select

            End Select
        Else

            retcal = INSERTTABLE(objsqlcomm, dataname)
        End If
        Return retcal

    End Function

    ''' <summary>
    ''' Returns "1" when the command affects at least one row. It returns "0" when no rows change or
    ''' any exception occurs, and the exception message goes only to debug output.
    ''' </summary>
    Function INSERTTABLE(ByVal OBJLOCASTR As String, ByVal MY_KIM_CONS_NAME As String) As String   '是否更新成功
        MYSDFZISE = TYPESDFSIZE(MY_KIM_CONS_NAME)
        Dim connect_sdf As String = "Data Source=" & Application.StartupPath & "\DATA\" & Trim(MY_KIM_CONS_NAME) & ".SDF" & ";Password=YOUR_DB_PASSWORD;Persist Security Info=True;Max Database Size=" & MYSDFZISE
        Dim con As New SqlCeConnection(connect_sdf)
        Dim comm As New SqlCeCommand(OBJLOCASTR, con)
        Try
            con.Open()
            If comm.ExecuteNonQuery() > 0 Then
                con.Close()
                Return "1"
            Else
                con.Close()
                Return "0"
            End If
        Catch ex As Exception
            con.Close()
            System.Diagnostics.Debug.WriteLine(ex.Message)
            Return "0"
        End Try
    End Function

End Class

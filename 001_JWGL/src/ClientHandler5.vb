Imports System.Threading
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.IO
''' <summary>
''' Handles one accepted TCP client. MAIN3 reads an 8-byte length header and echoes the length back
''' as text. It then receives that many bytes, stores them, replies "OKOK" and closes the
''' connection.
''' </summary>
Public Class ClientHandler5
    Public acceptSocket2 As TcpClient
    Public stream As NetworkStream
    ''' <summary>
    ''' Largest number of bytes asked from the stream in one read, both in MAIN3 and as the chunk
    ''' size in RecvPacket.
    ''' </summary>
    Public MYSETCONNVIT As Int32 = 1024
    Shared encode As Encoding = Encoding.UTF8
    Public alldone As New ManualResetEvent(False)
    ''' <summary>
    ''' The caller must set acceptSocket2 before calling. The stream is created here, so SendData1
    ''' and the other send methods need MAIN3 to have run first.
    ''' </summary>
    Public Sub MAIN3()
        If acceptSocket2.Connected = True Then
            stream = acceptSocket2.GetStream()
            acceptSocket2.NoDelay = False '开始传的时候一直不发全部数据
            acceptSocket2.ReceiveBufferSize = 1024 * 8
            acceptSocket2.SendBufferSize = 1024 * 8
            Try
                Dim strReceive As [String] = [String].Empty
                Dim bufLen As Byte() = New [Byte](7) {}
                ' A single Read may return fewer than 8 bytes even when the client sent all of
                ' them, and any short header ends the call here.
                Dim iRecvLen As Int32 = stream.Read(bufLen, 0, bufLen.Length)
                If iRecvLen <> 8 Then
                    Exit Sub
                End If
                ' BitConverter reads in machine byte order (little-endian on usual hosts), unlike
                ' LongToBytes, which writes network order.
                Dim lPacketLen As Int64 = System.BitConverter.ToInt64(bufLen, 0)
                If lPacketLen <= 0 Then
                    Exit Sub
                End If
                ' Lengths over Int32.MaxValue are refused so that Convert.ToInt32 below cannot
                ' overflow.
                If lPacketLen > Int32.MaxValue Then
                    Exit Sub
                End If
                Dim iPacketLen As Int32 = Convert.ToInt32(lPacketLen)
                Dim received As New MemoryStream()
                Dim iRevSum As Int32 = 0
                Dim iRecvOffset As Int32 = 0
                Dim iNeedRecv As Int32 = iPacketLen
                Dim notice As Int32 = 1
                ' Replies with the length as decimal text, so 5000 becomes the four ASCII bytes
                ' "5000". Str adds a leading space for positive numbers, and Trim removes it.
                SendData1(encode.GetBytes(Trim(Str(iPacketLen))))  '可以开始传了，在发送相应的数据到客户端 
                Dim s As Byte() = New Byte(1024) {}
                Dim r As Int32 = 0
                r = stream.Read(s, 0, s.Length)
                Do While iNeedRecv > 0
                    ' Each pass asks for at most MYSETCONNVIT bytes. For 2500 bytes, full reads
                    ' ask for 1024, 1024, then 452.
                    Dim iStepRecv As Int32 = MYSETCONNVIT
                    If iNeedRecv < iStepRecv Then
                        iStepRecv = iNeedRecv
                    End If
                    Do While True
                        ' The upper bound works out to iStepRecv - 1, so the buffer holds exactly
                        ' iStepRecv bytes.
                        Dim TempData As Byte() = New Byte(iStepRecv - 1 + 1 - 1) {}
                        Dim iCurrRecvLen As Int32 = 0
                        iCurrRecvLen = stream.Read(TempData, 0, TempData.Length)
                        ' Read may return fewer bytes than asked. Only the count actually received
                        ' is written and subtracted, so the outer loop asks again for the rest.
                        If iCurrRecvLen > 0 Then
                            received.Write(TempData, 0, iCurrRecvLen)
                            iRevSum += iCurrRecvLen
                            iRecvOffset += iCurrRecvLen
                            iNeedRecv -= iCurrRecvLen
                            Exit Do
                        End If
                        ' A Read returning 0 means the peer closed. Zeroing iNeedRecv ends the
                        ' outer loop, and the iRevSum check below then skips the partial data.
                        iNeedRecv = 0
                        Exit Do
                    Loop
                Loop
                ' Only a complete packet is acknowledged and stored. A short one gets no reply and
                ' goes straight to the closing code.
                If iRevSum = iPacketLen Then
                    Dim DataBytes As Byte() = received.ToArray()
                    Try

                        ' "OKOK" is sent before the row is added, so the client receives it even
                        ' if adding the row then fails.
                        SendData1(encode.GetBytes("OKOK")) '可以开始传了,一定是OKOK
                        ' The whole payload goes into the 图象 column of a new row in adroidtcpdata.
                        Dim da As DataRow = adroidtcpdata.NewRow

                        da("图象") = DataBytes
                        adroidtcpdata.Rows.Add(da)
                        stream.Close()
                        acceptSocket2.Close()
                    Catch ex As Exception
                        stream.Close()
                        acceptSocket2.Close()
                        MsgBox("图片上传损坏，重新上传。或者是" & ex.Message)
                    End Try
                End If 'revsum
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        ' stream is still Nothing when the socket was not connected at entry.
        If stream IsNot Nothing Then
            stream.Close()
        End If
        acceptSocket2.Close()
    End Sub
    Private Function RecvData(ByVal buffer As Byte()) As Int32
        Return RecvData(buffer, buffer.Length)
    End Function
    ''' <summary>
    ''' Loops until iNeedRecvLen bytes are in buffer, the socket disconnects, or a read returns 0.
    ''' It returns the count actually read, which callers compare with what they asked for. With no
    ''' data available it spins again at once without waiting.
    ''' </summary>
    Private Function RecvData(ByVal buffer As Byte(), ByVal iNeedRecvLen As Int32) As Int32
        Dim iRecvSum As Int32 = 0
        Dim iRecvLen As Int32 = 0
        Try
            Do While acceptSocket2.Connected AndAlso stream IsNot Nothing AndAlso iRecvSum < iNeedRecvLen
                If Not stream.DataAvailable Then
                    Continue Do
                End If
                If acceptSocket2.Connected AndAlso stream IsNot Nothing AndAlso stream.CanRead Then
                    iRecvLen = 0
                    ' Reading at offset iRecvSum makes each partial read append after the previous
                    ' one.
                    iRecvLen = stream.Read(buffer, iRecvSum, iNeedRecvLen - iRecvSum)
                    If iRecvLen <= 0 Then
                        Exit Do
                    End If
                    iRecvSum += iRecvLen
                End If
            Loop
        Catch ex As Exception
            ' The exception is not rethrown, so the returned count reports how much arrived before
            ' the failure.
            If stream IsNot Nothing Then
                stream.Close()
            End If
            If stream IsNot Nothing Then
                stream.Dispose()
            End If
        Finally

        End Try
        Return iRecvSum
    End Function
    ''' <summary>
    ''' Uses the same framing as MAIN3 (an 8-byte host-order length, then the payload) but reads
    ''' through RecvData. It returns Nothing on a short header, a bad length or a short chunk, and
    ''' sends no replies.
    ''' </summary>
    Private Function RecvPacket() As Byte()
        Dim bufLen As Byte() = New [Byte](7) {}
        Dim iRecvLen As Int32 = RecvData(bufLen)
        If iRecvLen <> 8 Then
            Return Nothing
        End If
        Dim lPacketLen As Int64 = System.BitConverter.ToInt64(bufLen, 0)
        If lPacketLen <= 0 Then
            Return Nothing
        End If
        If lPacketLen > Int32.MaxValue Then
            Return Nothing
        End If
        Dim iPacketLen As Int32 = Convert.ToInt32(lPacketLen)
        Dim received As New MemoryStream()
        Dim chunk As Byte() = New Byte(MYSETCONNVIT - 1) {}
        Dim iRemaining As Int32 = iPacketLen
        Do While iRemaining > 0
            ' With 2500 bytes to read and a 1024-byte chunk, the reads ask for 1024, 1024, then
            ' 452.
            Dim iWant As Int32 = Math.Min(chunk.Length, iRemaining)
            If RecvData(chunk, iWant) <> iWant Then
                Return Nothing
            End If
            received.Write(chunk, 0, iWant)
            iRemaining -= iWant
        Loop
        Return received.ToArray()
    End Function

    ''' <summary>
    ''' Writes the first iLen bytes and returns iLen. It returns 0 when Bytes is Nothing, the stream
    ''' cannot write, the socket is disconnected, or the write throws.
    ''' </summary>
    Private Function SendDataByLen(ByVal Bytes As Byte(), ByVal iLen As Int32, ByVal bIsFlushStream As Boolean) As Int32
        If Bytes Is Nothing Then
            Return 0
        End If
        Try
            If stream IsNot Nothing AndAlso stream.CanWrite AndAlso acceptSocket2.Connected Then
                stream.Write(Bytes, 0, iLen)
                If bIsFlushStream Then
                    stream.Flush()
                End If
                Return iLen
            End If
        Catch ex As Exception
            ' 这里的异常不用处理，异常这里不处理，在读数据的时候处理
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Writes without a length header and flushes. Unlike SendDataByLen, exceptions reach the
    ''' caller, and the result is always 0.
    ''' </summary>
    Public Function SendData1(ByVal Bytes As [Byte]()) As Int64
        stream.Write(Bytes, 0, Bytes.Length)
        stream.Flush()
        Return CInt(0)
    End Function
    ''' <summary>
    ''' Frames the payload as an 8-byte big-endian length followed by the data. Nothing sends a zero
    ''' length and flushes. The result reflects only the payload write, not the header.
    ''' </summary>
    Public Function SendData(ByVal Bytes As [Byte]()) As Int64
        Dim BytesLen As [Byte]() = Nothing
        If Bytes Is Nothing Then
            BytesLen = LongToBytes(0)
            Return SendDataByLen(BytesLen, 8, True)
        Else
            BytesLen = LongToBytes(Bytes.Length)
            SendDataByLen(BytesLen, 8, False)
            Return SendDataByLen(Bytes, Bytes.Length, False)
        End If
    End Function

    Private Function LongToBytes(ByVal lLength As Int64) As Byte()
        ' HostToNetworkOrder makes the value big-endian. On a little-endian host GetBytes then
        ' yields the most significant byte first, so 5000 gives 00 00 00 00 00 00 13 88.
        Return System.BitConverter.GetBytes(System.Net.IPAddress.HostToNetworkOrder(lLength))
    End Function
    ''' <summary>
    ''' Produces little-endian bytes whatever the host, with the lowest byte at index 0, so 5000
    ''' gives 88 13 00 00 00 00 00 00.
    ''' </summary>
    Public Shared Function newlongToBytes(ByVal i As Long) As Byte()
        Dim targets As Byte() = New Byte(7) {}
        targets(7) = CByte((i >> 56 And &HFF))
        targets(6) = CByte((i >> 48 And &HFF))
        targets(5) = CByte((i >> 40 And &HFF))
        targets(4) = CByte((i >> 32 And &HFF))
        targets(3) = CByte((i >> 24 And &HFF))
        targets(2) = CByte((i >> 16 And &HFF))
        targets(1) = CByte((i >> 8 And &HFF))
        targets(0) = CByte(i And &HFF)
        Return targets
    End Function
    ''' <summary>
    ''' Writes the same little-endian 8 bytes in place at offset through offset+7 and returns the
    ''' same array. instance must have at least offset+8 elements.
    ''' </summary>
    Public Function SetBytes(ByVal instance As Byte(), ByVal offset As Integer, ByVal value As Long) As Byte()
        instance(offset) = CByte(value And &HFF)
        offset += 1
        instance(offset) = CByte((value >> 8) And &HFF)
        offset += 1
        instance(offset) = CByte((value >> 16) And &HFF)
        offset += 1
        instance(offset) = CByte((value >> 24) And &HFF)
        offset += 1
        instance(offset) = CByte((value >> 32) And &HFF)
        offset += 1
        instance(offset) = CByte((value >> 40) And &HFF)
        offset += 1
        instance(offset) = CByte((value >> 48) And &HFF)
        offset += 1
        instance(offset) = CByte((value >> 56) And &HFF)
        Return instance
    End Function

End Class

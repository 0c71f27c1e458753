Imports System.Net.Sockets
Imports System.Net

Imports System.Data.OleDb
Imports System.Threading
Imports System.Net.NetworkInformation
Public Class TCPIMAGE

    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        GC.Collect()
    End Sub

    Shared android_jxtcpPpot As Integer = 49020
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim localIP As String = ""
        Dim dns As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName)
        ' With exactly two host addresses, the second one is shown.
        If dns.AddressList.Length = 2 Then
            localIP = dns.AddressList(1).ToString
        End If
        ' With a single address, that address is used whether or not it is a Teredo IPv6 address,
        ' since both branches do the same thing.
        If dns.AddressList.Length = 1 Then
            If dns.AddressList(0).IsIPv6Teredo = True Then
                localIP = dns.AddressList(0).ToString()
            Else
                localIP = dns.AddressList(0).ToString()
            End If
        End If
        ' If no address was picked, fall back to the first IPv4 address that is not loopback.
        If localIP = "" Then
            For Each addr As System.Net.IPAddress In dns.AddressList
                If addr.AddressFamily = AddressFamily.InterNetwork AndAlso Not System.Net.IPAddress.IsLoopback(addr) Then localIP = addr.ToString() : Exit For
            Next
        End If
        ' The listener thread is created only while this field is Nothing, so reopening the form
        ' reuses the running listener and its port instead of binding again.
        If IsNothing(addroid_ip4thThreadRead2) Then
            ' The free port is chosen before the thread starts, so the listener and the label
            ' below show the same port.
            android_jxtcpPpot = chechippot(android_jxtcpPpot)
            addroid_ip4thThreadRead2 = New Thread(AddressOf App_ip4lierdata11)
            ' A background thread does not keep the process alive after the forms close.
            addroid_ip4thThreadRead2.IsBackground = True
            addroid_ip4thThreadRead2.Name = "myimagetcp"
            If addroid_ip4thThreadRead2.IsAlive = False Then
                addroid_ip4thThreadRead2.Start()
            End If
        End If
        Me.Label4.Text = "IP:" & localIP & " 端口:" & android_jxtcpPpot
    End Sub
    '手机客户端
    Public Sub App_ip4lierdata11()
        '监听端口  android_jxtcpport 
        Dim android_jxtcpport As Integer = android_jxtcpPpot
        ' Listens on every local interface, using the shared port chosen in Form1_Load.
        Dim myTcpListener As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Any, android_jxtcpPpot)
        myTcpListener.Start()
        ' This loop never ends. Each accepted client is handed to its own ClientHandler5 instance
        ' on a separate thread, so one slow client does not block the next accept.
        Do While True
            Dim mysocket2 As System.Net.Sockets.TcpClient = myTcpListener.AcceptTcpClient()
            ' Disables Nagle buffering, so small writes go out at once.
            mysocket2.NoDelay = True
            Dim newclient As New ClientHandler5
            newclient.acceptSocket2 = mysocket2
            Dim newthread As New System.Threading.Thread(AddressOf newclient.MAIN3)
            newthread.Name = "MYTCP"
            newthread.Start()
        Loop
    End Sub
    ''' <summary>
    ''' Scans upward from inpot to 65530 and returns the first port that appears in neither the
    ''' active TCP nor the active UDP listener lists. For example, with 49020 taken by TCP and 49021
    ''' free, it returns 49021.
    ''' </summary>
    Function chechippot(ByVal inpot As Integer) As Integer
        On Error Resume Next
        Dim i As Integer
        For i = inpot To 65530
            If checkTCPipiPort(i) = False And checkUDPipiPort(i) = False Then
                chechippot = i
                Exit For
            End If
        Next
    End Function
    Function checkTCPipiPort(ByVal objiPort As Integer) As Boolean
        '检测TCP端口是否被占用
        On Error Resume Next
        checkTCPipiPort = False
        Dim ipGlobalProperties As IPGlobalProperties = IPGlobalProperties.GetIPGlobalProperties()
        Dim ipsTcp As IPEndPoint() = ipGlobalProperties.GetActiveTcpListeners()
        Dim endPoint As IPEndPoint
        For Each endPoint In ipsTcp
            If endPoint.Port = objiPort Then checkTCPipiPort = True : Exit For
        Next
    End Function
    Function checkUDPipiPort(ByVal objiPort As Integer) As Boolean
        '检测UDP端口是否被占用
        On Error Resume Next
        checkUDPipiPort = False
        Dim ipGlobalProperties As IPGlobalProperties = IPGlobalProperties.GetIPGlobalProperties()
        Dim ipsTcp As IPEndPoint() = ipGlobalProperties.GetActiveUdpListeners()
        Dim endPoint As IPEndPoint
        For Each endPoint In ipsTcp
            If endPoint.Port = objiPort Then checkUDPipiPort = True : Exit For
        Next
    End Function
  
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If adroidtcpdata.Rows.Count = 0 Then
            MsgBox("无手机上传图象")
            Exit Sub
        End If
        Dim iis As Integer = 0
        ' Only the first row is read. Its "图象" column must hold the raw image bytes.
        Dim TBobj As Byte() = adroidtcpdata.Rows(iis)("图象")
        Dim objimage2 As Image '(最后转换的图象) 
        Dim memoryStream As New System.IO.MemoryStream

        memoryStream.Write(TBobj, 0, TBobj.Length)
        ' Rewind the stream, because Image.FromStream reads from the current position.
        memoryStream.Seek(0, System.IO.SeekOrigin.Begin)
        objimage2 = Image.FromStream(memoryStream)
        PictureBox1.Image = objimage2
        ' All pending rows are cleared, so another click needs a fresh upload.
        adroidtcpdata.Rows.Clear()  '收到数据后清空
        ' MY_Boolean_NAME selects which form's xsimage receives the image, sized to that control's
        ' width.
        If MY_Boolean_NAME = "MY_XSXJ_IMAGE" Then MY_XSXJ.xsimage.Image = imagegonew(objimage2, MY_XSXJ.xsimage.Width)
        If MY_Boolean_NAME = "MY_JSDATA_IMAGE" Then MY_JSDATA.xsimage.Image = imagegonew(objimage2, MY_JSDATA.xsimage.Width)
        If MY_Boolean_NAME = "MY_BYXSXJ_IMAGE" Then MY_BYXSXJ.xsimage.Image = imagegonew(objimage2, MY_BYXSXJ.xsimage.Width)
        ' The decoded image is disposed only after the target form's image has been set from it.
        objimage2.Dispose()
        memoryStream.Close()
        memoryStream.Dispose()
        Me.Close()

    End Sub

End Class

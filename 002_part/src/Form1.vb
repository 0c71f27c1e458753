Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class Form1
    ''' <summary>
    ''' Read connections use this port and write connections use the next one up, so with the
    ''' default values both 8060 and 8061 must be free.
    ''' </summary>
    Public TCPSERVERIPT As Integer = 8060
    Public TCPSERVERip4 As IPAddress = IPAddress.Any
    Public TCPSERVERip6 As IPAddress = IPAddress.IPv6Any
    Dim myTcpListeners As New List(Of TcpListener)

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Label1.Text = ""
        ' Every accepted socket gets a new handler object, so no handler instance state is shared
        ' between connections.
        Dim TCPREAD As Action(Of Socket) = Sub(s) Call New ClientHandler With {.acceptSocket = s}.MAIN()
        Dim TCPWRITE As Action(Of Socket) = Sub(s) Call New ClientHandler2 With {.acceptSocket2 = s}.MAIN2()
        TCPLISTEN(TCPSERVERip4, TCPSERVERIPT, TCPREAD, "读数据")
        TCPLISTEN(TCPSERVERip4, TCPSERVERIPT + 1, TCPWRITE, "写数据")
        If Socket.OSSupportsIPv6 Then
            TCPLISTEN(TCPSERVERip6, TCPSERVERIPT, TCPREAD, "读数据")
            TCPLISTEN(TCPSERVERip6, TCPSERVERIPT + 1, TCPWRITE, "写数据")
        End If
    End Sub

    Sub TCPLISTEN(ByVal objip As IPAddress, ByVal objport As Integer, ByVal objhandler As Action(Of Socket), ByVal objname As String)
        Dim myTcpListener As New TcpListener(objip, objport)
        If objip.AddressFamily = AddressFamily.InterNetworkV6 Then
            ' This is set before Start binds the socket. Without it, an IPv6 wildcard listener
            ' could also take IPv4 traffic on a port the IPv4 listener already holds, and Start
            ' would fail.
            myTcpListener.Server.SetSocketOption(SocketOptionLevel.IPv6, SocketOptionName.IPv6Only, True)
        End If
        Try
            myTcpListener.Start()
        Catch ex As Exception
            ' A listener that cannot start is only reported here and is not kept; the remaining
            ' listeners still start.
            Me.Label1.Text = Me.Label1.Text & objname & " 不能监听 " & New IPEndPoint(objip, objport).ToString & ":" & ex.Message & vbCrLf
            Exit Sub
        End Try
        myTcpListeners.Add(myTcpListener)
        Dim newthread As New Thread(Sub() TCPACCEPT(myTcpListener, objhandler))
        ' These are background threads, so a blocked accept loop does not keep the process alive
        ' after the form closes.
        newthread.IsBackground = True
        newthread.Start()
        Me.Label1.Text = Me.Label1.Text & objname & " 监听 " & myTcpListener.LocalEndpoint.ToString & vbCrLf
    End Sub

    '每个连接在自己的线程上交给 objhandler:读数据 ClientHandler.MAIN,写数据 ClientHandler2.MAIN2
    Sub TCPACCEPT(ByVal objlistener As TcpListener, ByVal objhandler As Action(Of Socket))
        Try
            Do While True
                Dim acceptSocket As Socket = objlistener.AcceptSocket()
                ' acceptSocket is declared inside the loop, so each thread's lambda captures its
                ' own socket rather than the next one accepted.
                Dim newthread As New Thread(Sub() objhandler(acceptSocket))
                newthread.IsBackground = True
                newthread.Start()
            Loop
        Catch ex As Exception
            '监听已停止
        End Try
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        For Each myTcpListener As TcpListener In myTcpListeners
            ' Stopping a listener makes the blocked AcceptSocket in its TCPACCEPT thread throw,
            ' which ends that loop.
            myTcpListener.Stop()
        Next
    End Sub
End Class

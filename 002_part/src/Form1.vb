Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Class Form1
    Public TCPSERVERIPT As Integer = 8060
    Public TCPSERVERip4 As IPAddress = IPAddress.Any
    Public TCPSERVERip6 As IPAddress = IPAddress.IPv6Any
    Dim myTcpListeners As New List(Of TcpListener)

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Label1.Text = ""
        TCPLISTEN(TCPSERVERip4, TCPSERVERIPT, AddressOf TCPREAD, "读数据")
        TCPLISTEN(TCPSERVERip4, TCPSERVERIPT + 1, AddressOf TCPWRITE, "写数据")
        If Socket.OSSupportsIPv6 Then
            TCPLISTEN(TCPSERVERip6, TCPSERVERIPT, AddressOf TCPREAD, "读数据")
            TCPLISTEN(TCPSERVERip6, TCPSERVERIPT + 1, AddressOf TCPWRITE, "写数据")
        End If
    End Sub

    Sub TCPLISTEN(ByVal objip As IPAddress, ByVal objport As Integer, ByVal objaccept As ParameterizedThreadStart, ByVal objname As String)
        Dim myTcpListener As New TcpListener(objip, objport)
        If objip.AddressFamily = AddressFamily.InterNetworkV6 Then
            myTcpListener.Server.SetSocketOption(SocketOptionLevel.IPv6, SocketOptionName.IPv6Only, True)
        End If
        Try
            myTcpListener.Start()
        Catch ex As Exception
            Me.Label1.Text = Me.Label1.Text & objname & " 不能监听 " & New IPEndPoint(objip, objport).ToString & ":" & ex.Message & vbCrLf
            Exit Sub
        End Try
        myTcpListeners.Add(myTcpListener)
        Dim newthread As New Thread(objaccept)
        newthread.IsBackground = True
        newthread.Start(myTcpListener)
        Me.Label1.Text = Me.Label1.Text & objname & " 监听 " & myTcpListener.LocalEndpoint.ToString & vbCrLf
    End Sub

    '读数据:每个连接一个 ClientHandler
    Sub TCPREAD(ByVal objlistener As Object)
        Try
            Do While True
                Dim newclient As New ClientHandler
                newclient.acceptSocket = CType(objlistener, TcpListener).AcceptSocket()
                Dim newthread As New Thread(AddressOf newclient.MAIN)
                newthread.IsBackground = True
                newthread.Start()
            Loop
        Catch ex As Exception
            '监听已停止
        End Try
    End Sub

    '写数据:每个连接一个 ClientHandler2
    Sub TCPWRITE(ByVal objlistener As Object)
        Try
            Do While True
                Dim newclient As New ClientHandler2
                newclient.acceptSocket2 = CType(objlistener, TcpListener).AcceptSocket()
                Dim newthread As New Thread(AddressOf newclient.MAIN2)
                newthread.IsBackground = True
                newthread.Start()
            Loop
        Catch ex As Exception
            '监听已停止
        End Try
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        For Each myTcpListener As TcpListener In myTcpListeners
            myTcpListener.Stop()
        Next
    End Sub
End Class

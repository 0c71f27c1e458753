' Login form that picks the database mode, starts the session and also maintains the local SDF
' database file. The constructor ends the program if another copy is already running. Load sets up
' local-SDF or server mode and refills the last server address and port from an XML file. The
' login click checks the input, saves the address and port, stores them in globals and then starts
' the worker thread mait and the timer Timer1. mait runs the trial check and reads table USEM,
' then sets the shared flag httpsqpipboot, which Timer1 polls before it opens USEMA. The remaining
' buttons compact, verify and repair, back up and restore the SDF file.
Imports System.IO
Imports System.Net.Sockets
Imports System.Net
Imports System.Data.SqlServerCe
Imports System.Net.Dns
Friend Class frmLogin
    Inherits System.Windows.Forms.Form
    Dim inbuf(5) As String
    Dim mydirsize As Integer = 4091
    ''' <summary>
    ''' The worker thread that runs mait. The login click creates it, and mait also refers to it
    ''' through this field.
    ''' </summary>
    Dim t As Threading.Thread
    '注意线程对象必须在窗体的类里面定义
    Dim xsusespath As String = System.Windows.Forms.Application.StartupPath & "\jssqlserver.xml"

    ''' <summary>
    ''' Counts processes whose trimmed name matches this program's name. The running copy counts
    ''' too, so a total of 2 or more means another copy is open. End then stops the program before
    ''' the form is built.
    ''' </summary>
    Public Sub New()
        Dim procList() As System.Diagnostics.Process
        Dim proc As System.Diagnostics.Process
        Dim runCount As Integer = 0
        procList = System.Diagnostics.Process.GetProcesses()
        For Each proc In procList
            Try
                If Trim(proc.ProcessName) = "教学平台教师SDF版" Then runCount = runCount + 1
            Catch ex As InvalidOperationException
                ' The process ended after GetProcesses: it is passed over.
            End Try
        Next
        If runCount >= 2 Then
            MsgBox("教学平台教师SDF版已经运行")
            End
        End If
        InitializeComponent()
    End Sub

#Region "成员"
    ''' <summary>
    ''' End stops the whole application, not just this form.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        End
    End Sub
    Private Sub cmdLogin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLogin.Click
        Dim okip As Boolean
        Dim schoolname As String
        ' In local mode the SDF file must already exist under DATA, named after MY_KIM_CONS_NAME.
        ' Otherwise the login stops here.
        If SCEButton.Checked Then
            Try
                Dim dbnewstring = System.Windows.Forms.Application.StartupPath & "\DATA\" & MY_KIM_CONS_NAME & ".SDF"
                If Not System.IO.File.Exists(dbnewstring) Then
                    MsgBox("数据库本地文件" & dbnewstring & "不存在，请访问远程数据库")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End If
        If tcpButton.Checked Then
            Try
                ' An exception from either check aborts the login. An address that passes checkip6
                ' also needs IPv6 support from the OS. Text that passes neither check still goes
                ' on to the next steps.
                okip = checkip4(Trim(cobServer.Text)) Or checkip6(Trim(cobServer.Text))
                If okip Then
                    If checkip6(Trim(cobServer.Text)) Then
                        If Socket.OSSupportsIPv6 = False Then
                            MsgBox("本机不支持IP6,请用IP4")
                            Exit Sub
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox("IP4网址不正确 或 IP6网址不正确")
                Exit Sub
            End Try
        End If
        ' TYPESDFSIZE is later used as "Max Database Size" in the connection string, and here it
        ' is compared with free space in megabytes.
        Dim mysixjyssize As Integer = TYPESDFSIZE()
        Dim zzdrive As String = PROGRAMDRIVE()
        Dim fsize As Integer = 0

        ' Finds the free megabytes on the program's drive. For example, 5,368,709,120 bytes / 1024
        ' / 1024 gives 5120. If no drive name matches, fsize stays 0.
        Dim di As DriveInfo() = DriveInfo.GetDrives '获取可用逻辑驱动器
        For Each dr As DriveInfo In di
            If dr.Name = zzdrive Then
                fsize = dr.TotalFreeSpace / 1024 / 1024
                Exit For
            End If
        Next

        ' Low space only shows a warning. The login still goes on.
        If mysixjyssize < fsize Then
        Else
            MsgBox(zzdrive & "磁盘空间不足,请换磁盘空间")
        End If
        ' Saves the entered address and port as a one-row table so the next Load can fill them in.
        ' A write failure is shown and the login still goes on.
        Try
            ' 创建DataSet的示例
            Dim mydataset As New DataSet("NEWLOADDataSet")
            ' 创建DataTable的示例
            Dim myTable As New DataTable("NEWLOADXML")
            ' 创建字段IPADD 和 IPIPT.
            myTable.Columns.Add("IPADD")
            myTable.Columns.Add("IPIPT")
            ' 创建DataRow的实例 
            Dim myRow As DataRow
            myRow = myTable.NewRow()
            ' 给每一个字段赋值 
            myRow("IPADD") = Trim(cobServer.Text)
            myRow("IPIPT") = Trim(TCPIPT.Text)
            ' 将行加入到DataTable中 
            myTable.Rows.Add(myRow)
            mydataset.Tables.Add(myTable)
            '将数据集保存到文件
            mydataset.WriteXml(xsusespath)
        Catch z As Exception
            MsgBox(z.Message)
        End Try
        ' These globals carry the server address and port to the rest of the program.
        TCPSERVERipdz = Trim(cobServer.Text)
        schoolname = Trim(cobServer.Text)
        TCPSERVERIPT = Me.TCPIPT.Text
        ' Clears the flag before the timer and thread start, so a true value left from an earlier
        ' attempt cannot open the main form at once.
        ProgressBar1.Value = 0
        httpsqpipboot = False
        Timer1.Enabled = True
        t = New Threading.Thread(AddressOf mait)
        t.Name = "mywerty"  '线程的名称
        t.Start()
    End Sub
    Private Sub frmLogin_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' NETSETVER_BDTSERVER locks the form into local-SDF mode. Otherwise only server mode is
        ' offered.
        If NETSETVER_BDTSERVER Then
            tcpButton.Enabled = False
            tcpButton.Checked = False
            SCEButton.Checked = True
            SCEButton.Checked = True
            lblServer.Text = "访问本机SDF数据库"
        Else
            SCEButton.Checked = False
            SCEButton.Enabled = False
            tcpButton.Checked = True
            tcpButton.Enabled = True
            GroupBox1.Visible = False
            lblServer.Text = "服务器IP4/IP6地址"
        End If
        ' With exactly two host addresses the second is kept. With one, that single address is
        ' kept on both paths of the Teredo test. With any other count NEWjxpdjsdip is left
        ' unchanged.
        Dim host As IPHostEntry = GetHostEntry(GetHostName)
        If host.AddressList.Length = 2 Then
            NEWjxpdjsdip = host.AddressList(1).ToString
        End If
        If host.AddressList.Length = 1 Then
            If host.AddressList(0).IsIPv6Teredo = True Then
                NEWjxpdjsdip = host.AddressList(0).ToString
            Else
                NEWjxpdjsdip = host.AddressList(0).ToString
            End If
        End If

        ' Reads back the first row written by the login click. A file with no table or no row
        ' would raise an exception here.
        If System.IO.File.Exists(xsusespath) Then
            Dim ds As New DataSet("NEWLOADXML")
            ds.ReadXml(xsusespath)
            Me.cobServer.Text = Trim(ds.Tables(0).Rows(0)("IPADD"))
            Me.TCPIPT.Text = Trim(ds.Tables(0).Rows(0)("IPIPT"))
        End If
        ' Fixed sizes for the collapsed form and login frame.
        Me.Height = 194
        fraLogin.Height = 161
    End Sub

    ''' <summary>
    ''' Stores the local mode in the global TCPSERVERorSQLSERVER. The tcpButton handler sets it back
    ''' to True.
    ''' </summary>
    Private Sub SCEButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SCEButton.CheckedChanged
        TCPSERVERorSQLSERVER = False
        lblServer.Text = "访问本机数据库"
    End Sub
    Private Sub WEBButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TCPSERVERorSQLSERVER = False
        lblServer.Text = "输入WEB服务器IP地址"
    End Sub
    ''' <summary>
    ''' Each tick adds 2 to the bar. On Error Resume Next skips any error from setting a value past
    ''' the bar's limits.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        On Error Resume Next
        Me.ProgressBar1.Value = ProgressBar1.Value + 2
        If Me.ProgressBar1.Value >= 100 Then
            Me.ProgressBar1.Value = 100
        End If
        ' httpsqpipboot is set by mait on the worker thread. The timer is stopped before
        ' ShowDialog, because ShowDialog blocks this handler until USEMA closes.
        If httpsqpipboot Then
            Me.ProgressBar1.Value = 100
            Timer1.Enabled = False
            Me.Hide()
            USEMA.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Runs on thread t. It builds the connection string, runs the trial check and then tries to
    ''' read USEM. It reports the result only through httpsqpipboot and by stopping Timer1.
    ''' </summary>
    Public Sub mait()
        Dim mysixjyssize As Integer = TYPESDFSIZE()
        ' Stored in the global SQLDATACONNSTRING, which READTABLE uses here and in
        ' new_schda_CHECK. The size limit comes from TYPESDFSIZE.
        SQLDATACONNSTRING = "Data Source=" & System.Windows.Forms.Application.StartupPath & "\DATA\" & Trim(MY_KIM_CONS_NAME) & ".SDF;Password=YOUR_DB_PASSWORD;Persist Security Info=True;Max Database Size=" & CStr(mysixjyssize)
        ' Runs before any connection test, and it can end the program.
        new_schda_CHECK()
        Try
            ' In local mode, opening and closing a connection tests the file and password. Only
            ' then is USEM read into adonej and success flagged.
            If SCEButton.Checked Then
                Dim mysqlcn As SqlCeConnection = New SqlCeConnection(SQLDATACONNSTRING)
                Try
                    mysqlcn.Open()
                    mysqlcn.Close()
                    mysqlcn.Dispose()
                    my_sql = "SELECT * FROM USEM "
                    adonej = READTABLE(my_sql, SQLDATACONNSTRING)
                    httpsqpipboot = True
                    t.Join(2000)
                Catch ex As Exception
                    Timer1.Enabled = False
                    httpsqpipboot = False
                    t.Join(2000)
                    MsgBox(ex.Message)
                End Try
            End If
        Catch ex As Exception
            Timer1.Enabled = False
            httpsqpipboot = False
            t.Join(2000)
            MsgBox(ex.Message)
        End Try

        ' Server mode sets the global mode flag, then reads USEM through the same connection
        ' string. An empty USEM or any exception stops the timer with no message, so the form just
        ' waits.
        If tcpButton.Checked Then
            Try
                TCPSERVERorSQLSERVER = True
                my_sql = "SELECT * FROM USEM "
                adonej = READTABLE(my_sql, SQLDATACONNSTRING)
                If adonej.Rows.Count = 0 Then
                    Timer1.Enabled = False
                    httpsqpipboot = False
                    t.Join(2000)
                Else
                    httpsqpipboot = True
                    t.Join(2000)
                End If
            Catch ex As Exception
                Timer1.Enabled = False
                httpsqpipboot = False
                t.Join(2000)
            End Try
        End If

    End Sub
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcpButton.CheckedChanged
        TCPSERVERorSQLSERVER = True
        lblServer.Text = "服务器IP4/IP6地址"
    End Sub
    ''' <summary>
    ''' The address and port fields can only be edited while CheckBox1 is ticked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            cobServer.Enabled = True
            TCPIPT.Enabled = True
        Else
            cobServer.Enabled = False
            TCPIPT.Enabled = False
        End If
    End Sub

#End Region


#Region "初始化"
    ''' <summary>
    ''' Trial and registration check kept in the single row of SCHTAB. Each field is stored as bytes
    ''' in the system default encoding. SCHID holds a random id, SCHAD holds a registration value (0
    ''' when none) and SCHCOUN holds the run count. The trial limit is 60 runs.
    ''' </summary>
    Private Sub new_schda_CHECK()
        Dim okcounnum As New Integer

        okcounnum = CInt(60)

        Dim schoolname As String = Module1.schoolname
        Dim cpathnumber As String = CStr(0)
        Dim oknumber As String = CStr(1)
        Dim n = System.Text.Encoding.Default

        Dim myode As Int64, mytokyn As Int64
        Dim myx As String = ""
        Dim mystring As String
        Dim Atable As DataTable
        my_sql = "SELECT * FROM SCHTAB "
        Atable = READTABLE(my_sql, SQLDATACONNSTRING)
        ' A result with no columns means SCHTAB could not be read, and the program ends.
        If Atable.Columns.Count = 0 Then
            MsgBox("无法访问数据库")
            End
        End If
        ' First run: a new row is created with a random id, SCHAD "0" and count "1".
        If Atable.Rows.Count = 0 Then
            ' Str adds a leading space, which Trim removes. For example, random values 10 and 20
            ' give 535 and 934, so mystring is "535934". That is under 9 characters, so it is kept
            ' whole.
            mytokyn = getrandomnumbr(1, 99) * 30 + 235
            myode = getrandomnumbr(1, 99) * 40 + 134
            mystring = Trim(Str(mytokyn)) & Trim(Str(myode))
            If Len(mystring) >= 9 Then
                myx = Mid(mystring, 1, 9)
            Else
                myx = mystring
            End If

            ' getval holds the numeric id for the registration check below.
            getval = Val(myx)

            Dim schname1() As Byte = Nothing
            schname1 = n.GetBytes(schoolname)
            Dim mykode1() As Byte = Nothing
            mykode1 = n.GetBytes(myx)
            Dim mysczpa1() As Byte = Nothing
            mysczpa1 = n.GetBytes(cpathnumber)
            Dim myscunmer1() As Byte = Nothing
            myscunmer1 = n.GetBytes(oknumber)
            Dim objRow As DataRow
            objRow = Atable.NewRow
            objRow("SCHNAME") = schname1
            objRow("SCHID") = mykode1
            objRow("SCHAD") = mysczpa1
            objRow("SCHCOUN") = myscunmer1
            Atable.Rows.Add(objRow)
            Try
                ' The third argument is True for this first write and False for the later update.
                ' A failed or throwing save ends the program.
                If SCHTAB_TABL(Atable, SQLDATACONNSTRING, True) Then
                    MsgBox("你还有" & Str(okcounnum - 1) & "试使用次数,请注册")
                Else
                    End
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                End
            End Try

            Module1.schoolname = schoolname
        Else
            ' Later runs decode all four fields, and the school name goes into Module1.schoolname.
            Dim schjn() As Byte = Atable.Rows(0)("SCHNAME")
            schoolname = Trim(n.GetString(schjn, 0, schjn.Count))
            Dim myid() As Byte = Atable.Rows(0)("SCHID")
            getval = Val(Trim(n.GetString(myid, 0, myid.Count)))
            Dim schpat() As Byte = Atable.Rows(0)("SCHAD")
            cpathnumber = Val(n.GetString(schpat, 0, schpat.Count))
            Dim myco() As Byte = Atable.Rows(0)("SCHCOUN")
            oknumber = Trim(n.GetString(myco, 0, myco.Count))
            Dim mycd As Integer = Val(oknumber)
            Module1.schoolname = schoolname

            ' A nonzero SCHAD is tested against a value computed from the id. On a match,
            ' okBOOL_doupf is set and the method returns without counting a run. On a mismatch,
            ' login is disabled, newDialog is shown and the program ends.
            If Not Val(cpathnumber) = 0 Then
                If Not Math.Abs(Int((getval - 1034678) / 5)) + 3249 = Val(cpathnumber) Then
                    Me.cmdLogin.Enabled = False
                    BOOL_doupf = True
                    newDialog.ShowDialog()
                    MsgBox("退出本系统，请重新运行本系统")
                    End
                Else
                    okBOOL_doupf = True
                    Exit Sub
                End If
            End If
            ' After 60 counted runs, newDialog is shown and the program ends.
            If mycd >= okcounnum Then
                newDialog.ShowDialog()
                MsgBox("退出本系统，请重新运行本系统")
                End
            End If
            ' Counts this run and writes it back. For example, a stored "5" becomes "6" and the
            ' message reports 54 runs left.
            oknumber = Trim(Str(Val(oknumber) + 1))
            mycd = CInt(Val(oknumber))
            Dim mykode() As Byte = Nothing
            mykode = n.GetBytes(oknumber)
            Atable.Rows(0)("SCHCOUN") = mykode
            Try
                If SCHTAB_TABL(Atable, SQLDATACONNSTRING, False) Then
                    MsgBox("你还有" & Str(okcounnum - mycd) & "次试使用次数,请注册")
                Else
                    End
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                End
            End Try

        End If
        ' Reached only on the paths that neither end the program nor return after a registration
        ' match.
        Atable.Dispose()
    End Sub


#End Region
    ' The drive that holds the program, in the form of DriveInfo.Name: the longest drive name its
    ' path starts with, such as "C:\" on Windows or a mount point such as "/" on Linux.
    Private Function PROGRAMDRIVE() As String
        ' If no drive name is a prefix of the path, this returns Nothing, and the callers' loops
        ' leave free space at 0.
        Return (From dr In DriveInfo.GetDrives Where System.Windows.Forms.Application.StartupPath.StartsWith(dr.Name) Order By dr.Name.Length Descending Select dr.Name).FirstOrDefault
    End Function

    ''' <summary>
    ''' Compaction needs free space above twice the size limit in megabytes. For example, a limit of
    ''' 500 needs more than 1000 MB free.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim mysixjyssize As Integer = TYPESDFSIZE()
        Dim zzdrive As String = PROGRAMDRIVE()
        Dim fsize As Integer = 0
        Dim di As DriveInfo() = DriveInfo.GetDrives '获取可用逻辑驱动器
        For Each dr As DriveInfo In di
            If dr.Name = zzdrive Then
                fsize = dr.TotalFreeSpace / 1024 / 1024
                Exit For
            End If
        Next

        If fsize > mysixjyssize * 2 Then
            If MsgBox("是否压缩数据库文件：" & System.Windows.Forms.Application.StartupPath & "\DATA\" & Trim(MY_KIM_CONS_NAME) & ".SDF", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                Dim SqlCeConnStr As String
                SqlCeConnStr = "Data Source=" & System.Windows.Forms.Application.StartupPath & "\DATA\" & Trim(MY_KIM_CONS_NAME) & ".SDF;Password=YOUR_DB_PASSWORD;Persist Security Info=True;Max Database Size=" & CStr(mysixjyssize)

                If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\DATA\" & Trim(MY_KIM_CONS_NAME) & ".SDF") Then
                    '压缩数据库
                    Me.Cursor = Cursors.WaitCursor
                    Try
                        ' The engine is disposed by Using. The wait cursor is reset on both
                        ' success and failure.
                        Using eng As New SqlCeEngine(SqlCeConnStr)
                            eng.Compact(SqlCeConnStr)
                        End Using
                        Me.Cursor = Cursors.Arrow
                        MsgBox("压缩完成")
                    Catch ex As Exception
                        Me.Cursor = Cursors.Arrow
                        MsgBox(ex.Message)
                    End Try
                Else
                    MsgBox("数据库文件不存在")
                    Exit Sub
                End If
            End If
        Else
            MsgBox(zzdrive & "剩余容量不足数据库文件的2倍,不能压缩数据库文件")
        End If
    End Sub

    ''' <summary>
    ''' Verify checks the file first, and only a failed check offers the repair. The same
    ''' twice-the-size space rule as compaction applies.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim mysixjyssize As Integer = TYPESDFSIZE()
        Dim zzdrive As String = PROGRAMDRIVE()
        Dim fsize As Integer = 0
        Dim di As DriveInfo() = DriveInfo.GetDrives '获取可用逻辑驱动器
        For Each dr As DriveInfo In di
            If dr.Name = zzdrive Then
                fsize = dr.TotalFreeSpace / 1024 / 1024
                Exit For
            End If
        Next

        If fsize > mysixjyssize * 2 Then
            Dim SqlCeConnStr As String
            SqlCeConnStr = "Data Source=" & System.Windows.Forms.Application.StartupPath & "\DATA\" & Trim(MY_KIM_CONS_NAME) & ".SDF;Password=YOUR_DB_PASSWORD;Persist Security Info=True;Max Database Size=" & CStr(mysixjyssize)

            Using eng As New SqlCeEngine(SqlCeConnStr)
                If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\DATA\" & Trim(MY_KIM_CONS_NAME) & ".SDF") Then
                    If eng.Verify = False Then
                        '修复数据库
                        If MsgBox(Trim(MY_KIM_CONS_NAME) & "损坏，是否修复？", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                            Me.Cursor = Cursors.WaitCursor
                            ' RecoverCorruptedRows keeps the rows that can still be read.
                            eng.Repair(SqlCeConnStr, RepairOption.RecoverCorruptedRows)
                            Me.Cursor = Cursors.Arrow
                            MsgBox(Trim(MY_KIM_CONS_NAME) & "修复完成！")
                        End If
                    Else
                        MsgBox(Trim(MY_KIM_CONS_NAME) & "无损坏，不用修复")
                    End If
                Else
                    MsgBox("数据库文件不存在")
                    Exit Sub
                End If
            End Using
        Else
            MsgBox(zzdrive & "剩余容量不足数据库文件的2倍,不能压缩数据库文件")
        End If
    End Sub

    ''' <summary>
    ''' Copies the SDF file to a chosen path and overwrites an existing file there. The suggested
    ''' name is MY_KIM_CONS_NAME.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim dbnewstring = System.Windows.Forms.Application.StartupPath & "\DATA\" & Trim(MY_KIM_CONS_NAME) & ".SDF"
        If System.IO.File.Exists(dbnewstring) Then
            '如果文件存在则复制一份到备份文件夹中
            Dim codia As New SaveFileDialog
            codia.Filter = "数据库|*.SDF"
            codia.FileName = Trim(MY_KIM_CONS_NAME)
            If codia.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                Try
                    System.IO.File.Copy(dbnewstring, codia.FileName, True)
                    Me.Cursor = Cursors.Arrow
                    MsgBox(Trim(MY_KIM_CONS_NAME) & "备份完成！")
                Catch ex As Exception
                    Me.Cursor = Cursors.Arrow
                    MsgBox(ex.Message)
                    Exit Sub
                End Try

            End If
        Else
            MsgBox(dbnewstring & "  " & "文件不存在")
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' After a Yes, the chosen file overwrites the local SDF file. A copy failure is only shown as
    ''' a message.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim dbnewstring = System.Windows.Forms.Application.StartupPath & "\DATA\" & Trim(MY_KIM_CONS_NAME) & ".SDF"
        Dim codia As New OpenFileDialog
        codia.Filter = "数据库|*.SDF"
        codia.FileName = ""
        If codia.ShowDialog = Windows.Forms.DialogResult.OK Then
            If MsgBox("警告:是否用数据库文件" & codia.FileName & " 替代 " & Trim(MY_KIM_CONS_NAME) & ".SDF", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                '复制数据库
                Try
                    System.IO.File.Copy(codia.FileName, dbnewstring, True)
                    Me.Cursor = Cursors.Arrow
                    MsgBox(Trim(MY_KIM_CONS_NAME) & ".SDF" & " 还原完成！")
                Catch ex As Exception
                    Me.Cursor = Cursors.Arrow
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End If
        End If
    End Sub
End Class

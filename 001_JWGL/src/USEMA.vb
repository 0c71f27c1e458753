Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.SqlServerCe
Imports System
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Net.NetworkInformation

Partial Class USEMA
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' A login window. On load it fills the user-name combo box from the USEM table. The login
    ''' button looks up a USEM row that matches the typed name and password, stores the user's name,
    ''' ID and USECHECK flag in shared variables, then hides this form and shows MY_MAIN modally. A
    ''' check box starts or ends the on-screen keyboard. The helper functions save and read back up
    ''' to four "$"-joined strings through strEncrypt/strDecrypt, compare string arrays, search a
    ''' combo box, find a free port and read the first ID from a local SQL Server Compact table.
    ''' </summary>
    Dim inbuf(3) As String

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        '软键盘不会自动隐藏,没找到解决方法,只好结束它的进程
        Dim osk() = Process.GetProcesses
        For Each p In osk
            Try
                If p.ProcessName = "osk" Then
                    p.Kill()
                End If
            Catch ex As InvalidOperationException
                ' The process ended after GetProcesses: it is passed over.
            End Try
        Next
        ' Single quotes are doubled so that a quote typed in the name or password stays inside the
        ' SQL string literal. Both fields are trimmed before the comparison.
        my_sql = "SELECT * FROM USEM WHERE NAME='" & Trim(Combo1.Text).Replace("'", "''") & "' AND PASSE='" & Trim(Text2.Text).Replace("'", "''") & "'"
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        If adonej.Rows.Count <> 0 Then
            MYLOCAUSEMNAME = Trim(Combo1.Text)
            ' Only the first matching row is used if more than one row matches.
            MYLOCAUSEMID = adonej.Rows(0).Item("ID")
            ' A NULL USECHECK leaves USE_SERVER_BOOL at whatever value it already held.
            If IsDBNull(adonej.Rows(0).Item("USECHECK")) Then

            Else
                USE_SERVER_BOOL = adonej.Rows(0).Item("USECHECK")
            End If
            Me.Hide()          '将窗口隐藏;只是隐藏窗体内容,窗体事件继续有效
            ' ShowDialog blocks until MY_MAIN closes, so the Dispose below runs only after the
            ' main window is gone.
            MY_MAIN.ShowDialog()     '将窗体一显示窗口
        Else
            MsgBox("用户或密码不正确")
        End If
        adonej.Dispose()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        ' End stops the whole application at once, and form closing events are not raised.
        On Error Resume Next
        End
    End Sub

    Sub locsusem()
        ' Because of On Error Resume Next, an empty USEM table makes Rows(0) fail silently, and
        ' the combo box is left empty with no message.
        On Error Resume Next
        my_sql = "SELECT * FROM USEM "
        adonej = READTABLE(my_sql, SQLDATACONNSTRING)
        Combo1.Items.Clear()    '清空所有项目
        ' The first user's name is preset as the combo text before the list is filled.
        Combo1.Text = adonej.Rows(0).Item("name") '默认指向第一条
        For j = 0 To adonej.Rows.Count - 1
            Combo1.Items.Add(adonej.Rows(j).Item("name"))  '用户名加入到COMBO表
        Next
    End Sub


    Private Sub USEM_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        locsusem()
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            Dim processInfo As New ProcessStartInfo()
            ' osk.exe is looked for in the Windows system folder. If it is absent, nothing starts
            ' and the box stays checked.
            Dim osk As String = System.Environment.GetFolderPath(Environment.SpecialFolder.System) + "\osk.exe"
            If IO.File.Exists(osk) Then
                processInfo.FileName = osk
                Process.Start(processInfo)
                Text2.Focus()
            End If
        Else
            ' Unchecking kills every process named osk, not only one started by this form.
            Dim osk() = Process.GetProcesses
            For Each p In osk
                If p.ProcessName = "osk" Then
                    p.Kill()
                End If
            Next

        End If
    End Sub
    '判断目录中是否有只读文件
    Function checkDirectoryFileAttributes(ByVal Path As String) As Boolean
        ' Only files directly inside Path are checked, not subfolders. The loop stops at the first
        ' read-only file.
        checkDirectoryFileAttributes = False
        For Each path1 As String In Directory.GetFiles(Path)
            Dim fileAttr As FileAttributes = File.GetAttributes(path1)
            If (fileAttr And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                checkDirectoryFileAttributes = True
                Exit For
            End If
        Next
    End Function


    ''' <summary>
    ''' Parts are joined with "$" between them, so {"a","b","c"} is saved as "a$b$c". Because "$" is
    ''' the separator, any part containing it makes the function show a message and return False
    ''' before the file is written. An existing file is overwritten.
    ''' </summary>
    Function jsptsavefile(ByVal sr() As String, ByVal myfile As String) As Boolean
        Dim my_outstring As String
        Dim bytes() As Byte
        '预先检查符号
        Dim count As Integer = sr.Length - 1
        Dim n As Integer = 0
        For n = 0 To count
            If checkstr(sr(n)) = True Then
                MsgBox("不能有$符号")
                Return False
            End If
        Next n
        ' sr must have at least one element. With only one element the loop does not run and a
        ' trailing "$" remains, so {"a"} becomes "a$".
        my_outstring = sr(0) + "$"
        For i As Integer = 1 To sr.Count - 1
            If i = sr.Count - 1 Then
                my_outstring = my_outstring + sr(i)
            Else
                my_outstring = my_outstring + sr(i) + "$"
            End If
        Next
        bytes = strEncrypt(my_outstring, "YOUR_FILE_KEY")
        File.WriteAllBytes(myfile, bytes)
        Return True
    End Function
    ''' <summary>
    ''' The result always has four slots. When the file does not exist, all four slots stay Nothing.
    ''' </summary>
    Function jsptgetfile(ByVal myfile As String) As String()
        Dim outbuf(3) As String
        If File.Exists(myfile) Then
            Try
                Dim bytes() As Byte
                bytes = File.ReadAllBytes(myfile)
                Dim str_out = strDecrypt(bytes, "YOUR_FILE_KEY")
                Dim st_string As String = ""
                Dim stnumb As Integer = 0
                ' Each "$" closes a field and moves to the next slot. The last field is stored
                ' when the final character is reached, so "a$b$c" yields "a", "b", "c". A fifth
                ' field would index past outbuf(3) and land in the Catch.
                For i As Integer = 0 To str_out.Length - 1
                    Dim chr As String = ""
                    chr = Mid(str_out, i + 1, 1)
                    If chr = "$" Then
                        outbuf(stnumb) = st_string
                        st_string = ""
                        stnumb = stnumb + 1
                    Else
                        st_string = st_string + chr
                        If i = str_out.Length - 1 Then
                            outbuf(stnumb) = st_string
                        End If
                    End If
                Next

            Catch ex As Exception
                ' On any failure, such as a decrypt error or too many fields, all four slots are
                ' blanked, so callers get empty strings rather than partial data.
                For j As Integer = 0 To 3
                    outbuf(j) = ""
                Next
                MsgBox("登陆信息文件已损坏，请重新录入登陆信息")
            End Try

        End If
        Return outbuf
    End Function

    Function checkstr(ByVal tystr As String) As Boolean
        checkstr = False
        ' The scan continues after a "$" is found; the result is True if any character is "$".
        For i As Integer = 0 To tystr.Length - 1
            Dim chr As String = ""
            chr = Mid(tystr, i + 1, 1)
            If chr = "$" Then
                checkstr = True
            End If
        Next
    End Function
    ''' <summary>
    ''' Carriage returns are stripped from both arrays in place, and the elements are then compared
    ''' trimmed. outbuf must be at least as long as adinbuf. The function returns False at the first
    ''' difference.
    ''' </summary>
    Function commibfbot(ByVal adinbuf() As String, ByVal outbuf() As String) As Boolean
        commibfbot = True
        Dim my_int As Integer = 0
        For my_int = 0 To adinbuf.Length - 1
            adinbuf(my_int) = adinbuf(my_int).Replace(vbCr, "")
            outbuf(my_int) = outbuf(my_int).Replace(vbCr, "")
            If Trim(adinbuf(my_int)) <> Trim(outbuf(my_int)) Then
                commibfbot = False
                Exit For
            End If
        Next
    End Function
    Function checkComboBox(ByVal st1 As String, ByVal objComboBox As ComboBox) As Boolean
        checkComboBox = False
        For i = 0 To objComboBox.Items.Count - 1
            If Trim(objComboBox.Items.Item(i).ToString) = Trim(st1) Then
                checkComboBox = True
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Scans upward from inpot and returns the first port that has neither a TCP nor a UDP
    ''' listener. If every port up to 65530 is busy, or inpot is above 65530, the result stays 0.
    ''' Each check takes a fresh listener snapshot, so another program may take the port before it
    ''' is used.
    ''' </summary>
    Function chechippot(ByVal inpot As Integer) As Integer
        For i = inpot To 65530
            If checkTCPipiPort(i) = False And checkUDPipiPort(i) = False Then
                chechippot = i
                Exit For
            End If
        Next

    End Function

    Function checkTCPipiPort(ByVal objiPort As Integer) As Boolean
        checkTCPipiPort = False
        Dim ipProps As IPGlobalProperties = IPGlobalProperties.GetIPGlobalProperties
        ' Only listening endpoints are compared; ports used solely by outgoing connections are not
        ' seen here.
        Dim ipView() As System.Net.IPEndPoint = ipProps.GetActiveTcpListeners()
        For Each en In ipView
            If en.Port = objiPort Then
                checkTCPipiPort = True
                Exit For
            End If
        Next


    End Function
    Function checkUDPipiPort(ByVal objiPort As Integer) As Boolean
        checkUDPipiPort = False
        Dim ipProps As IPGlobalProperties = IPGlobalProperties.GetIPGlobalProperties
        Dim ipView() As System.Net.IPEndPoint = ipProps.GetActiveUdpListeners()
        For Each en In ipView
            If en.Port = objiPort Then
                checkUDPipiPort = True
                Exit For
            End If
        Next

    End Function


    Function retyrnid() As Integer
        retyrnid = 0
        Dim connectionstring As String
        Dim sqlSelect As String
        Dim da As SqlCeDataAdapter
        Dim Tabela As DataTable
        connectionstring = "Data Source=" & Application.StartupPath & "\DATA\参数库.SDF;Password=YOUR_DB_PASSWORD;Persist Security Info=True"
        sqlSelect = "SELECT * FROM SCHNEJPBJ "
        Tabela = New Data.DataTable
        da = New SqlCeDataAdapter
        Dim objconnection As New SqlCeConnection(connectionstring)
        Dim objCommand As New SqlCeCommand(sqlSelect, objconnection)
        Try
            objconnection.Open()
            da.SelectCommand = objCommand
            da.Fill(Tabela)
        Catch ex As Exception
            MsgBox(ex.Message)
            End
        End Try
        objconnection.Close()
        ' Returns 0 for an empty table; otherwise returns the ID of the first row the query
        ' yields.
        If Tabela.Rows.Count = 0 Then
            Tabela.Dispose()
            Return 0
        Else
            retyrnid = Tabela.Rows(0).Item("ID")
            Tabela.Dispose()
            Return retyrnid
        End If

    End Function
End Class

Imports System.IO
Imports System.Net.Sockets
Imports System.Reflection

' The start: frmLogin's trial check and its upkeep of the database file, USEMA's login into MY_MAIN,
' MY_MAIN's items, and a photo from a phone through TCPIMAGE.
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own database. Tests that work on the file at Application.StartupPath
    ''' delete it in Dispose.
    ''' </summary>
    Private ReadOnly conn As String = TestDatabase.Fresh()

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(TestDatabase.AtStartupPath)
    End Sub

    ' Logs in through USEMA as the program does; MY_MAIN, which it opens modally, is handed to
    ' whileOpen and then hidden. Each login starts as a new run of the program would.
    Private Function LogIn(ByVal name As String, ByVal password As String, Optional ByVal whileOpen As Action(Of MY_MAIN) = Nothing) As MY_MAIN
        ' The photo test waits for a row in adroidtcpdata, so each login starts it empty.
        Module1.adroidtcpdata = New DataTable
        ' Assigning Nothing to the My.Forms default instance makes the next access build a new
        ' MY_MAIN, so a window hidden by an earlier login is not reused.
        Global.JWGL.My.MyProject.Forms.MY_MAIN = Nothing
        Dim window As New USEMA
        window.Show()
        window.Combo1.Text = name
        ' Combo1 takes the user name and Text2 the password.
        window.Text2.Text = password
        Dim main As MY_MAIN = Nothing
        ' Command1's click blocks in MY_MAIN's ShowDialog. This timer, ticking on the UI thread
        ' during that modal loop, is how the test reaches the open window.
        Using ticker As New Timer With {.Interval = 50}
            AddHandler ticker.Tick, Sub()
                                        main = Application.OpenForms.OfType(Of MY_MAIN)().FirstOrDefault(Function(f) f.Visible)
                                        If main Is Nothing Then Exit Sub
                                        ' Stopping first makes whileOpen run once even though the
                                        ' timer would tick again.
                                        ticker.Stop()
                                        ' BeginInvoke defers the work until after this Tick
                                        ' returns. whileOpen then runs inside MY_MAIN's own modal
                                        ' loop.
                                        main.BeginInvoke(Sub()
                                                             If whileOpen IsNot Nothing Then whileOpen(main)
                                                             ' Ending its ShowDialog asks the closing question: Cancel, as End would end the tests.
                                                             Dialogs.Answers.Enqueue(DialogResult.Cancel)
                                                             main.Hide()
                                                         End Sub)
                                    End Sub
            ticker.Start()
            ' With a wrong password MY_MAIN never becomes visible, so main stays Nothing and the
            ' timer polls until it is disposed.
            Dialogs.Answering(Sub() window.Command1.PerformClick())
        End Using
        window.Dispose()
        Return main
    End Function

    <Fact>
    Public Sub FirstStartSeedsTheTrialRowAndEachStartCounts()
        ' new_schda_CHECK is a private instance method, so it is called through reflection.
        Dim check As MethodInfo = GetType(frmLogin).GetMethod("new_schda_CHECK", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim start As New frmLogin
        ' The first check seeds the trial row and counts one start, leaving 59. The second counts
        ' again, leaving 58, which fits 60 minus the count of 2 stored in SCHCOUN below.
        Dialogs.Answering(Sub() check.Invoke(start, Nothing))
        Assert.Equal({"你还有 59试使用次数,请注册"}, Dialogs.Shown)
        Dialogs.Answering(Sub() check.Invoke(start, Nothing))
        Assert.Equal({"你还有 58次试使用次数,请注册"}, Dialogs.Shown)
        Dim n As Text.Encoding = Text.Encoding.Default
        Dim row As DataRow = READTABLE("SELECT * FROM SCHTAB", conn).Rows.Cast(Of DataRow)().Single()
        ' SCHAD stays 0 while unregistered. SCHID matches the getval global that the check leaves
        ' behind.
        Assert.Equal({"0", "2", CStr(getval)}, {n.GetString(row("SCHAD")), n.GetString(row("SCHCOUN")), n.GetString(row("SCHID"))})
        ' The check does not mark the program registered.
        Assert.False(okBOOL_doupf)
    End Sub

    <Fact>
    Public Sub TheSeededUserLogsInAndAWrongPasswordIsRefused()
        ' The wrong password keeps MY_MAIN closed, so LogIn returns Nothing.
        Assert.Null(LogIn("admin", "wrong"))
        Assert.Equal({"用户或密码不正确"}, Dialogs.Shown)
        ' The window closes only with its confirmation (answered Cancel here).
        Dim main As MY_MAIN = LogIn("admin", "admin", Sub(shown)
                                                          ' The Cancel queued here answers the exit question,
                                                          ' so Close is refused and the window is still
                                                          ' visible on the next line.
                                                          Dialogs.Answers.Enqueue(DialogResult.Cancel)
                                                          shown.Close()
                                                          Assert.True(shown.Visible)
                                                      End Sub)
        ' The first message is that exit question, raised by the refused Close.
        Assert.Equal("是否退出中小学通用教务管理系统", Dialogs.Shown(0))
        Assert.Equal("admin", MYLOCAUSEMNAME)
        Assert.Equal("正在使用者：admin", main.Label2.Text)
        ' The admin user gets the administration menu item and toolbar button enabled.
        Assert.True(main.年级ToolStripMenuItem.Enabled AndAlso main.TOOB1.Enabled)
    End Sub

    <Fact>
    Public Sub AnOrdinaryUserFindsTheAdministrationItemsDisabled()
        ' USECHECK 0 makes 张老师 an ordinary user.
        Assert.True(INSERTTABLE("INSERT INTO USEM (PASSE,NAME,USECHECK)VALUES ('1','张老师',0)", conn))
        Dim main As MY_MAIN = LogIn("张老师", "1")
        ' Or over all five items makes the check fail if any one of them is enabled.
        Assert.False(main.年级ToolStripMenuItem.Enabled Or main.科组名称录入ToolStripMenuItem.Enabled Or main.增删用户ToolStripMenuItem.Enabled Or main.TOOB1.Enabled Or main.系统注册ToolStripMenuItem.Enabled)
        ' Changing one's own password and score analysis stay open to ordinary users.
        Assert.True(main.用户修改密码ToolStripMenuItem.Enabled And main.成绩分析ToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub EveryMenuAndToolbarItemOpensItsForm()
        ' The lookups are seeded so the forms opened from the menu have grades, classes, subjects
        ' and an exam type to load.
        For Each sql As String In {"INSERT INTO NEJ (年级)VALUES ('初一')", "INSERT INTO PBJ (班数)VALUES (2)", "INSERT INTO KSRX (考试类型)VALUES ('期中')",
                                   "INSERT INTO KM (科目,满分)VALUES ('语文',100)", "INSERT INTO KM (科目,满分)VALUES ('数学',100)", "INSERT INTO KM (科目,满分)VALUES ('英语',100)"}
            INSERTTABLE(sql, conn)
        Next
        Dim opened As New Dictionary(Of String, String)
        Dim items As New List(Of ToolStripItem)
        LogIn("admin", "admin", Sub(main)
                                    ' leaves starts as Nothing so the lambda can call itself,
                                    ' descending into every drop-down and keeping only the items
                                    ' without one.
                                    Dim leaves As Func(Of ToolStripItemCollection, IEnumerable(Of ToolStripItem)) = Nothing
                                    leaves = Function(c) c.OfType(Of ToolStripMenuItem)().SelectMany(Function(m) If(m.HasDropDownItems, leaves(m.DropDownItems), {m}))
                                    ' TOOB9 is 退出: it ends the program.
                                    items.AddRange(leaves(main.MenuStrip1.Items).Concat(main.Toolbar1.Items.OfType(Of ToolStripButton)().Where(Function(b) b IsNot main.TOOB9)))
                                    ' Every 100 ms the closer records which form the current item
                                    ' opened and closes it. That also ends a modal ShowDialog, so
                                    ' PerformClick returns.
                                    Using closer As New Timer With {.Interval = 100}
                                        Dim current As ToolStripItem = Nothing
                                        AddHandler closer.Tick, Sub()
                                                                    ' main itself and forms whose type name ends in
                                                                    ' BoxForm are not counted as opened forms.
                                                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso x IsNot main AndAlso Not x.GetType().Name.EndsWith("BoxForm")).ToList()
                                                                        ' current is the loop variable below, so the key is
                                                                        ' the item whose click is still running.
                                                                        opened(current.Name) = f.GetType().Name
                                                                        f.Close()
                                                                    Next
                                                                End Sub
                                        closer.Start()
                                        For Each current In items
                                            current.PerformClick()
                                        Next
                                    End Using
                                End Sub)
        ' Every item must have opened some form. An item that opened none would be missing from
        ' the keys.
        Assert.Equal(items.Select(Function(i) i.Name), opened.Keys)
        Assert.Equal("MY_KZ", opened("科组名称录入ToolStripMenuItem"))
        ' Toolbar buttons are keyed by their own names, here TOOB6.
        Assert.Equal("NEJPBJKB", opened("TOOB6"))
    End Sub

    <Fact>
    Public Sub CompactRepairBackUpAndRestoreTheDatabaseFile()
        ' The upkeep buttons work on the live file at Application.StartupPath, so a fresh one is
        ' placed there.
        TestDatabase.FreshAtStartupPath()
        Dim live As String = Application.StartupPath & "\DATA\教务管理.SDF"
        Dim liveconn As String = "Data Source=" & live
        Dim upkeep As New frmLogin
        upkeep.Show()
        ' Button4 compacts after a confirmation.
        Dialogs.Answering(Sub() upkeep.Button4.PerformClick())
        Assert.Equal({"是否压缩数据库文件：" & live, "压缩完成"}, Dialogs.Shown)
        ' Button5 checks the file and finds nothing to repair.
        Dialogs.Answering(Sub() upkeep.Button5.PerformClick())
        Assert.Equal({"教务管理无损坏，不用修复"}, Dialogs.Shown)
        Dim backup As String = Path.Combine(TestDatabase.Folder, "备份.SDF")
        ' Button6 backs up to the path the file dialog is answered with.
        Dialogs.Choosing(backup, Sub() upkeep.Button6.PerformClick())
        Assert.Equal({"教务管理备份完成！"}, Dialogs.Shown)
        ' This row is added after the backup, so the restore must remove it.
        Assert.True(INSERTTABLE("INSERT INTO NEJ (年级)VALUES ('初一')", liveconn))
        ' Button7 restores from the chosen backup. Yes answers its confirmation.
        Dialogs.Choosing(backup, Sub() upkeep.Button7.PerformClick(), DialogResult.Yes)
        Assert.Equal("教务管理.SDF 还原完成！", Dialogs.Shown.Last())
        ' The restored file has no NEJ row, yet keeps its seeded admin user.
        Assert.Equal(0, READTABLE("SELECT * FROM NEJ", liveconn).Rows.Count)
        Assert.Equal("admin", READTABLE("SELECT * FROM USEM", liveconn).Rows(0)("NAME"))
        upkeep.Dispose()
    End Sub

    ' The second cell pointer of NEJ's page points into the page header: 修复 finds it, rebuilds the
    ' file from the rows that can still be read (not the one it makes of the header), the file passes
    ' the check again and the program logs in on it.
    <Fact>
    Public Sub RepairRebuildsADamagedFileFromTheRowsItCanRead()
        TestDatabase.FreshAtStartupPath()
        Dim liveconn As String = "Data Source=" & Application.StartupPath & "\DATA\教务管理.SDF"
        For Each grade As String In {"初一", "初二", "初三"}
            INSERTTABLE("INSERT INTO NEJ (年级)VALUES ('" & grade & "')", liveconn)
        Next
        ' The file is read through sqlite_master, and rootpage is NEJ's 1-based page number.
        Dim root As Integer = CInt(READTABLE("SELECT rootpage FROM sqlite_master WHERE name='NEJ'", liveconn).Rows(0)(0))
        Dim bytes() As Byte = File.ReadAllBytes(TestDatabase.AtStartupPath)
        ' In the SQLite file header, bytes 16 and 17 hold the page size big-endian: for example,
        ' 16 and 0 give 16 × 256 = 4096.
        Dim pageSize As Integer = bytes(16) * 256 + bytes(17)
        ' A table leaf page has an 8-byte header, so its cell pointers start at offset 8 and bytes
        ' 10 and 11 hold the second one. Zeroing both points it at offset 0. NEJ's root is not
        ' page 1, which begins with the 100-byte file header.
        bytes((root - 1) * pageSize + 10) = 0 : bytes((root - 1) * pageSize + 11) = 0
        File.WriteAllBytes(TestDatabase.AtStartupPath, bytes)
        Dim upkeep As New frmLogin
        upkeep.Show()
        ' OK answers the repair question.
        Dialogs.Answering(Sub() upkeep.Button5.PerformClick(), DialogResult.OK)
        Assert.Equal({"教务管理损坏，是否修复？", "教务管理修复完成！"}, Dialogs.Shown)
        Dialogs.Answering(Sub() upkeep.Button5.PerformClick())
        Assert.Equal({"教务管理无损坏，不用修复"}, Dialogs.Shown)
        upkeep.Dispose()
        ' The second row, 初二, is the one behind the broken pointer, so only 初一 and 初三 survive the
        ' rebuild.
        Assert.Equal({"初一", "初三"}, READTABLE("SELECT * FROM NEJ", liveconn).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("年级"))))
        ' The login reads the connection string from Module1, which is pointed here at the
        ' repaired file.
        Module1.SQLDATACONNSTRING = liveconn
        Assert.NotNull(LogIn("admin", "admin"))
    End Sub

    ' Sends image as the phone app does (protocol in shared/NOTES.md) to the port TCPIMAGE shows.
    Private Shared Sub Upload(ByVal image() As Byte)
        ' Label4 ends with the listening port after its last colon.
        Dim port As Integer = CInt(Global.JWGL.My.MyProject.Forms.TCPIMAGE.Label4.Text.Split(":"c).Last())
        Dim phone As New TcpClient
        ' TCPIMAGE starts listening on a thread of its own.
        For tries As Integer = 1 To 100
            Try
                phone.Connect("127.0.0.1", port)
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(50)
            End Try
        Next
        Using stream As NetworkStream = phone.GetStream()
            Dim reply(1023) As Byte
            ' The length goes first as an 8-byte Int64 from BitConverter, in the machine's byte
            ' order.
            stream.Write(BitConverter.GetBytes(CLng(image.Length)), 0, 8)
            ' TCPIMAGE answers with the length as UTF-8 text.
            Assert.Equal(CStr(image.Length), Text.Encoding.UTF8.GetString(reply, 0, stream.Read(reply, 0, reply.Length)))
            ' The single byte 1 acknowledges that length reply.
            stream.Write({1}, 0, 1)
            ' The acknowledgement is read on its own before the image.
            Threading.Thread.Sleep(200)
            stream.Write(image, 0, image.Length)
            ' After receiving the image, TCPIMAGE replies OKOK.
            Assert.Equal("OKOK", Text.Encoding.UTF8.GetString(reply, 0, stream.Read(reply, 0, reply.Length)))
        End Using
        Dim waited As Integer = 0
        ' The received photo lands in adroidtcpdata on TCPIMAGE's side. The upload waits up to
        ' five seconds for its row.
        Do While adroidtcpdata.Rows.Count = 0 AndAlso waited < 5000
            Threading.Thread.Sleep(50) : waited += 50
        Loop
    End Sub

    <Fact>
    Public Sub APhotoFromAPhoneReachesTheStudentsAndTheGraduatesForm()
        ' Logging in first sets up MY_MAIN and clears adroidtcpdata, as a run of the program
        ' would.
        LogIn("admin", "admin")
        Dim photo As New IO.MemoryStream
        ' A blank 40 × 60 PNG is enough to show the photo reached the form.
        Call New Drawing.Bitmap(40, 60).Save(photo, Drawing.Imaging.ImageFormat.Png)
        ' These are the My.Forms default instances, the same objects the program opens.
        Dim student As MY_XSXJ = Global.JWGL.My.MyProject.Forms.MY_XSXJ
        Dim graduate As MY_BYXSXJ = Global.JWGL.My.MyProject.Forms.MY_BYXSXJ
        For Each form As Form In {student, graduate}
            Dialogs.Answering(Sub()
                                  form.Show()
                                  ' Button4 on each form starts receiving a photo through
                                  ' TCPIMAGE. It is found by name because the test holds the form
                                  ' only as Form.
                                  CType(form.Controls.Find("Button4", True).Single(), Button).PerformClick()
                                  Upload(photo.ToArray())
                                  ' TCPIMAGE's Button2 hands the received photo to the form that
                                  ' asked for it.
                                  Global.JWGL.My.MyProject.Forms.TCPIMAGE.Button2.PerformClick()
                              End Sub)
            ' The form's xsimage picture box now shows the uploaded image.
            Assert.NotNull(CType(form.Controls.Find("xsimage", True).Single(), PictureBox).Image)
            form.Close()
        Next
    End Sub
End Class

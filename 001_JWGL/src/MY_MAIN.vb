' Main window of the program: every menu item and toolbar button opens one other form modally
' through its default instance, so the main window stays blocked until that form closes. Load
' fills the caption and status labels from the shared schoolname, MYLOCAUSEMNAME, MY_MAIN_CAPTION
' and NETSETVER_BDTSERVER values. When USE_SERVER_BOOL is False, Load also disables a fixed set of
' entry and setup items. Load starts Timer1, whose ticks reveal the school title in Label1 one
' character at a time, using the listsch and STRLEN fields. The close box and TOOB9 both ask for
' confirmation, then stop the timer and end the whole process.
Imports System.Data.SqlServerCe
Partial Class MY_MAIN
    ''' <summary>
    ''' Title text that Timer1 reveals. Load replaces this initial value, and so does every tick, so
    ''' it only matters before the first tick.
    ''' </summary>
    Dim listsch As String = "教务管理"
    ''' <summary>
    ''' Number of leading characters of listsch that the next tick shows. It cycles from 0 up to
    ''' listsch.Length. Starting at 1 makes the first tick show one character instead of a blank
    ''' label.
    ''' </summary>
    Dim STRLEN As Integer = 1
    ''' <summary>
    ''' Each handler like this calls ShowDialog, so control returns to the main window only after
    ''' the opened form is closed.
    ''' </summary>
    Private Sub 年级ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 年级ToolStripMenuItem.Click
        MY_NEJ.ShowDialog()
    End Sub


    Private Sub 班级录入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 班级录入ToolStripMenuItem.Click
        MY_PBJNEW.ShowDialog()
    End Sub

    Private Sub 科目录入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 科目录入ToolStripMenuItem.Click
        MY_KM.ShowDialog()
    End Sub

    Private Sub 学生信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 学生信息ToolStripMenuItem.Click
        MY_XSXJ.ShowDialog()
    End Sub

    Private Sub JWGLMAIN_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only OK lets the close go ahead. Any other answer falls to the Else branch and keeps the
        ' window open.
        If MsgBox("是否退出中小学通用教务管理系统", vbOKCancel, "提示") = vbOK Then
            addroid_ip4thThreadRead2 = Nothing
            e.Cancel = False
            ' The timer is stopped and the shared reference cleared before End. End terminates the
            ' process at once, so no later closing code in this or any other form runs.
            Timer1.Enabled = False
            End
        Else
            ' Setting Cancel here makes the close request a no-op and leaves the whole program
            ' running.
            e.Cancel = True
        End If
    End Sub

    Private Sub 考试类型录入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 考试类型录入ToolStripMenuItem.Click
        MY_KSRX.ShowDialog()
    End Sub

    Private Sub 科组名称录入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 科组名称录入ToolStripMenuItem.Click
        MY_KZ.ShowDialog()
    End Sub

    Private Sub JWGLMAIN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Adds a byte-array column named 图象 to adroidtcpdata. This runs on every Load of this
        ' form, so the column is added once per time the form is loaded.
        adroidtcpdata.Columns.Add("图象", GetType(Byte()))
        ' Timer ticks are handled on the UI message loop, so the first tick runs only after Load
        ' returns. By then listsch already holds the school name.
        Timer1.Enabled = True
        Label1.Text = ""
        listsch = schoolname + "教务管理"
        Me.Label2.Text = "正在使用者：" + MYLOCAUSEMNAME
        ' Label3 shows the server or client wording, depending on NETSETVER_BDTSERVER, followed by
        ' the version caption. The window caption uses the same version text.
        If NETSETVER_BDTSERVER = True Then
            Label3.Text = "服务器端(V" + MY_MAIN_CAPTION + "版)"

        Else
            Label3.Text = "客户端(V" + MY_MAIN_CAPTION + "版)"
        End If
        Me.Text = schoolname + "中小学通用教务管理系统(V" + MY_MAIN_CAPTION + "版)"
        ' Any item not listed in this branch stays enabled for this user, for example 成绩分析, 班级课表,
        ' 在校生查询, and the TOOB2, TOOB3 and TOOB6 to TOOB9 buttons.
        If USE_SERVER_BOOL = False Then
            年级ToolStripMenuItem.Enabled = False
            班级录入ToolStripMenuItem.Enabled = False
            科目录入ToolStripMenuItem.Enabled = False
            考试类型录入ToolStripMenuItem.Enabled = False
            特种课名称ToolStripMenuItem.Enabled = False
            科组名称录入ToolStripMenuItem.Enabled = False
            增删用户ToolStripMenuItem.Enabled = False
            成绩录入ToolStripMenuItem.Enabled = False
            升级毕业ToolStripMenuItem.Enabled = False
            教工数据ToolStripMenuItem.Enabled = False
            教师任课录入ToolStripMenuItem.Enabled = False
            ToolStripMenuItem2.Enabled = False
            科组活动安排ToolStripMenuItem.Enabled = False
            智能排课ToolStripMenuItem1.Enabled = False
            系统注册ToolStripMenuItem.Enabled = False
            系统初始化操作ToolStripMenuItem.Enabled = False
            ' These toolbar buttons open the same forms as the score-entry, teacher-data and
            ' head-teacher menu entries. They must be disabled here on their own, since disabling
            ' a menu item does not affect its toolbar route.
            TOOB1.Enabled = False
            TOOB4.Enabled = False
            TOOB5.Enabled = False
            教师业务考核权重参数ToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub 成绩录入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 成绩录入ToolStripMenuItem.Click
        addqs.ShowDialog()
    End Sub

    Private Sub 成绩分析ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 成绩分析ToolStripMenuItem.Click
        QSSCRFR.ShowDialog()
    End Sub

    Private Sub 升级毕业ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 升级毕业ToolStripMenuItem.Click
        sxby.ShowDialog()
    End Sub

    Private Sub 毕业生信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 毕业生信息ToolStripMenuItem.Click
        MY_BYXSXJ.ShowDialog()
    End Sub

    Private Sub 教师信息录入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 教师信息录入ToolStripMenuItem.Click
        MY_JSDATA.ShowDialog()
    End Sub



    Private Sub 班主任名单录入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 班主任名单录入ToolStripMenuItem.Click
        MY_BZR.ShowDialog()
    End Sub

    Private Sub 师生获奖信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 师生获奖信息ToolStripMenuItem.Click
        MY_HUJI.ShowDialog()
    End Sub

    Private Sub 教师奖励录入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 教师奖励录入ToolStripMenuItem.Click
        MY_JSHUJI.ShowDialog()
    End Sub

    Private Sub 教师任课录入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 教师任课录入ToolStripMenuItem.Click
        JSREKE.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens TEZHKM. This entry is one of the items disabled in Load when USE_SERVER_BOOL is False.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        TEZHKM.ShowDialog()
    End Sub

    Private Sub 科组活动安排ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 科组活动安排ToolStripMenuItem.Click
        MY_KEZU.ShowDialog()
    End Sub

    Private Sub 特种课名称ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 特种课名称ToolStripMenuItem.Click
        MY_TETAB.ShowDialog()
    End Sub

    Private Sub 智能排课ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 智能排课ToolStripMenuItem1.Click
        MY_PAKE.ShowDialog()
    End Sub

    Private Sub 班级课表ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 班级课表ToolStripMenuItem.Click
        NEJPBJKB.ShowDialog()
    End Sub

    Private Sub 教师课表ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 教师课表ToolStripMenuItem.Click
        JSTYPEJKB.ShowDialog()
    End Sub

    Private Sub 全校课表查询ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全校课表查询ToolStripMenuItem.Click
        ALLKBLIST.ShowDialog()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The title is rebuilt on every tick, so a change to schoolname appears on the next cycle.
        ' Example: schoolname "AB" gives a 6-character title. Successive ticks show "A", "AB" and
        ' so on up to all 6 characters. STRLEN then becomes 7, which is above 6, so it resets.
        listsch = schoolname + "教务管理"
        Label1.Text = Mid(listsch, 1, STRLEN)
        STRLEN = STRLEN + 1
        If STRLEN > listsch.Length Then
            ' Resetting to 0 makes the next tick call Mid with length 0, which shows an empty
            ' label. After that the count is back to 1, so each full cycle takes Length + 1 ticks.
            STRLEN = 0
        End If
    End Sub

    Private Sub 教师业务档案录入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 教师业务档案录入ToolStripMenuItem.Click
        MY_JSDANGAN.ShowDialog()
    End Sub

    Private Sub 关于系统ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于系统ToolStripMenuItem1.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub 系统注册ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 系统注册ToolStripMenuItem.Click
        ' Opens newDialog. This is one of the entries disabled in Load when USE_SERVER_BOOL is
        ' False.
        newDialog.ShowDialog()
    End Sub

    Private Sub 增删用户ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 增删用户ToolStripMenuItem.Click
        MY_USE.ShowDialog()
    End Sub

    Private Sub 用户修改密码ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 用户修改密码ToolStripMenuItem.Click
        MY_USE1.ShowDialog()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOOB9.Click
        ' Same confirmation as the close box, but with no event to cancel. If the user does not
        ' press OK, the handler simply returns.
        If MsgBox("是否退出中小学通用教务管理系统", vbOKCancel, "提示") = vbOK Then
            addroid_ip4thThreadRead2 = Nothing
            Timer1.Enabled = False
            End
        End If
    End Sub

    Private Sub 学生处罚信息ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 学生处罚信息ToolStripMenuItem.Click
        MY_XSCHUFA.ShowDialog()
    End Sub

    ''' <summary>
    ''' Toolbar buttons TOOB1 to TOOB8 reuse the same default form instances as their matching menu
    ''' items. A change to one of those forms affects both routes.
    ''' </summary>
    Private Sub TOOB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOOB1.Click
        addqs.ShowDialog()
    End Sub

    Private Sub TOOB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOOB2.Click
        QSSCRFR.ShowDialog()
    End Sub

    Private Sub TOOB3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOOB3.Click
        MY_XSXJ.ShowDialog()
    End Sub

    Private Sub TOOB4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOOB4.Click
        MY_JSDATA.ShowDialog()
    End Sub

    Private Sub TOOB5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOOB5.Click
        MY_BZR.ShowDialog()
    End Sub

    Private Sub TOOB6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOOB6.Click
        NEJPBJKB.ShowDialog()
    End Sub

    Private Sub TOOB7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOOB7.Click
        ALLKBLIST.ShowDialog()
    End Sub

    Private Sub TOOB8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOOB8.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub 报表打印查询ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 报表打印查询ToolStripMenuItem.Click
        MY_PRINT.ShowDialog()
    End Sub

    Private Sub Excel成绩汇总ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Excel成绩汇总ToolStripMenuItem.Click
        SCRFR1.ShowDialog()

    End Sub

    Private Sub 成绩比较汇总ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 成绩比较汇总ToolStripMenuItem.Click
        SCRFR2.ShowDialog()
    End Sub

    Private Sub Excel成绩分析ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Excel成绩分析ToolStripMenuItem.Click
        EXCELQSSCRFR.ShowDialog()

    End Sub

    Private Sub Excel成绩比较ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Excel成绩比较ToolStripMenuItem.Click
        EXCELSCRFR2.ShowDialog()
    End Sub

    Private Sub Eccel文件新生入学随机分班ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Eccel文件新生入学随机分班ToolStripMenuItem.Click
        MY_AUTOFB.ShowDialog()
    End Sub

    Private Sub 在校生查询ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 在校生查询ToolStripMenuItem.Click
        MY_XSXJLIST.ShowDialog()
    End Sub

    Private Sub 毕业生查询ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 毕业生查询ToolStripMenuItem.Click
        MY_BYXSXJLIST.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens addqs_dk. This item is not in Load's disable list, so it stays available even when
    ''' USE_SERVER_BOOL is False.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        addqs_dk.ShowDialog()
    End Sub

    Private Sub 系统初始化操作ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 系统初始化操作ToolStripMenuItem.Click
        ' Opens my_delall. Load disables this entry when USE_SERVER_BOOL is False.
        my_delall.ShowDialog()
    End Sub

    Private Sub 教师业务考核录入ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 教师业务考核录入ToolStripMenuItem.Click
        MY_JSYWKH.ShowDialog()
    End Sub

    Private Sub 教师业务考核权重参数ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 教师业务考核权重参数ToolStripMenuItem.Click
        ' Opens MY_JSYWKHQZ. This menu item is disabled in Load for the same users as the other
        ' setup entries, while 教师业务考核录入 above stays enabled.
        MY_JSYWKHQZ.ShowDialog()
    End Sub

End Class

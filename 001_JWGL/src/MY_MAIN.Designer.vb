<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MY_MAIN
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    '运行 Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Public WithEvents TOOB1 As System.Windows.Forms.ToolStripButton
    Public WithEvents TOOB2 As System.Windows.Forms.ToolStripButton
    Public WithEvents TOOB3 As System.Windows.Forms.ToolStripButton
    Public WithEvents TOOB4 As System.Windows.Forms.ToolStripButton
    Public WithEvents TOOB5 As System.Windows.Forms.ToolStripButton
    Public WithEvents TOOB6 As System.Windows.Forms.ToolStripButton
    Public WithEvents TOOB7 As System.Windows.Forms.ToolStripButton
    Public WithEvents TOOB8 As System.Windows.Forms.ToolStripButton
    Public WithEvents TOOB9 As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MY_MAIN))
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TOOB1 = New System.Windows.Forms.ToolStripButton()
        Me.TOOB2 = New System.Windows.Forms.ToolStripButton()
        Me.TOOB3 = New System.Windows.Forms.ToolStripButton()
        Me.TOOB4 = New System.Windows.Forms.ToolStripButton()
        Me.TOOB5 = New System.Windows.Forms.ToolStripButton()
        Me.TOOB6 = New System.Windows.Forms.ToolStripButton()
        Me.TOOB7 = New System.Windows.Forms.ToolStripButton()
        Me.TOOB8 = New System.Windows.Forms.ToolStripButton()
        Me.TOOB9 = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.参数录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.年级ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.班级录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.科目录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.考试类型录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.特种课名称ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.科组名称录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.增删用户ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.用户修改密码ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.系统初始化操作ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.学生数据ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.学生信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.升级毕业ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.毕业生信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.师生获奖信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.学生处罚信息ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.成绩数据ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.成绩录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.成绩分析ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.成绩比较汇总ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.教工数据ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.教师信息录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.班主任名单录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.教师奖励录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.教师业务档案录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.教师业务考核录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.智能排课ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.教师任课录入ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.科组活动安排ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.智能排课ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.班级课表ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.教师课表ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全校课表查询ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.系统查询ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.报表打印查询ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.在校生查询ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.毕业生查询ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Excel文件操作ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Excel成绩汇总ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Excel成绩分析ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Excel成绩比较ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Eccel文件新生入学随机分班ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关于系统ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关于系统ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.系统注册ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.教师业务考核权重参数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Toolbar1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("黑体", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label8.Location = New System.Drawing.Point(533, 703)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(298, 30)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "软件设计：  elsaro "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Green
        Me.Label7.Location = New System.Drawing.Point(869, 701)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(152, 27)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "@copy 2024"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("黑体", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(408, 585)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(134, 34)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "现用户:"
        '
        'Toolbar1
        '
        Me.Toolbar1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Toolbar1.Dock = System.Windows.Forms.DockStyle.None
        Me.Toolbar1.ImageList = Me.ImageList1
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TOOB1, Me.TOOB2, Me.TOOB3, Me.TOOB4, Me.TOOB5, Me.TOOB6, Me.TOOB7, Me.TOOB8, Me.TOOB9})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 30)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(372, 42)
        Me.Toolbar1.TabIndex = 2
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "")
        Me.ImageList1.Images.SetKeyName(6, "")
        Me.ImageList1.Images.SetKeyName(7, "")
        Me.ImageList1.Images.SetKeyName(8, "")
        '
        'TOOB1
        '
        Me.TOOB1.AutoSize = False
        Me.TOOB1.ImageIndex = 5
        Me.TOOB1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TOOB1.Name = "TOOB1"
        Me.TOOB1.Size = New System.Drawing.Size(40, 39)
        Me.TOOB1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TOOB1.ToolTipText = "输入成绩"
        '
        'TOOB2
        '
        Me.TOOB2.AutoSize = False
        Me.TOOB2.ImageIndex = 0
        Me.TOOB2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TOOB2.Name = "TOOB2"
        Me.TOOB2.Size = New System.Drawing.Size(40, 39)
        Me.TOOB2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TOOB2.ToolTipText = "成绩分析"
        '
        'TOOB3
        '
        Me.TOOB3.AutoSize = False
        Me.TOOB3.ImageIndex = 3
        Me.TOOB3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TOOB3.Name = "TOOB3"
        Me.TOOB3.Size = New System.Drawing.Size(40, 39)
        Me.TOOB3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TOOB3.ToolTipText = "输入学籍"
        '
        'TOOB4
        '
        Me.TOOB4.AutoSize = False
        Me.TOOB4.ImageIndex = 1
        Me.TOOB4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TOOB4.Name = "TOOB4"
        Me.TOOB4.Size = New System.Drawing.Size(40, 39)
        Me.TOOB4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TOOB4.ToolTipText = "输入教师信息"
        '
        'TOOB5
        '
        Me.TOOB5.AutoSize = False
        Me.TOOB5.ImageIndex = 4
        Me.TOOB5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TOOB5.Name = "TOOB5"
        Me.TOOB5.Size = New System.Drawing.Size(40, 39)
        Me.TOOB5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TOOB5.ToolTipText = "输入班主任信息"
        '
        'TOOB6
        '
        Me.TOOB6.AutoSize = False
        Me.TOOB6.ImageIndex = 7
        Me.TOOB6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TOOB6.Name = "TOOB6"
        Me.TOOB6.Size = New System.Drawing.Size(40, 39)
        Me.TOOB6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TOOB6.ToolTipText = "班级课表"
        '
        'TOOB7
        '
        Me.TOOB7.AutoSize = False
        Me.TOOB7.ImageIndex = 2
        Me.TOOB7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TOOB7.Name = "TOOB7"
        Me.TOOB7.Size = New System.Drawing.Size(40, 39)
        Me.TOOB7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TOOB7.ToolTipText = "打印课表"
        '
        'TOOB8
        '
        Me.TOOB8.AutoSize = False
        Me.TOOB8.ImageIndex = 6
        Me.TOOB8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TOOB8.Name = "TOOB8"
        Me.TOOB8.Size = New System.Drawing.Size(40, 39)
        Me.TOOB8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TOOB8.ToolTipText = "帮助"
        '
        'TOOB9
        '
        Me.TOOB9.AutoSize = False
        Me.TOOB9.ImageIndex = 8
        Me.TOOB9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TOOB9.Name = "TOOB9"
        Me.TOOB9.Size = New System.Drawing.Size(40, 39)
        Me.TOOB9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.TOOB9.ToolTipText = "退出"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 60.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(22, 155)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(654, 113)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "教务管理系统"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(168, 691)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(324, 42)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "版权所有,盗版必究"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(406, 429)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(343, 46)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "服务端(V2024版)  "
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.参数录入ToolStripMenuItem, Me.学生数据ToolStripMenuItem, Me.成绩数据ToolStripMenuItem1, Me.教工数据ToolStripMenuItem, Me.智能排课ToolStripMenuItem, Me.系统查询ToolStripMenuItem, Me.Excel文件操作ToolStripMenuItem, Me.关于系统ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1394, 28)
        Me.MenuStrip1.TabIndex = 14
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '参数录入ToolStripMenuItem
        '
        Me.参数录入ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.年级ToolStripMenuItem, Me.班级录入ToolStripMenuItem, Me.科目录入ToolStripMenuItem, Me.考试类型录入ToolStripMenuItem, Me.特种课名称ToolStripMenuItem, Me.科组名称录入ToolStripMenuItem, Me.增删用户ToolStripMenuItem, Me.用户修改密码ToolStripMenuItem, Me.系统初始化操作ToolStripMenuItem, Me.教师业务考核权重参数ToolStripMenuItem})
        Me.参数录入ToolStripMenuItem.Name = "参数录入ToolStripMenuItem"
        Me.参数录入ToolStripMenuItem.Size = New System.Drawing.Size(81, 24)
        Me.参数录入ToolStripMenuItem.Text = "参数录入"
        '
        '年级ToolStripMenuItem
        '
        Me.年级ToolStripMenuItem.Name = "年级ToolStripMenuItem"
        Me.年级ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.年级ToolStripMenuItem.Size = New System.Drawing.Size(278, 24)
        Me.年级ToolStripMenuItem.Text = "年级录入"
        '
        '班级录入ToolStripMenuItem
        '
        Me.班级录入ToolStripMenuItem.Name = "班级录入ToolStripMenuItem"
        Me.班级录入ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.班级录入ToolStripMenuItem.Size = New System.Drawing.Size(278, 24)
        Me.班级录入ToolStripMenuItem.Text = "班级录入"
        '
        '科目录入ToolStripMenuItem
        '
        Me.科目录入ToolStripMenuItem.Name = "科目录入ToolStripMenuItem"
        Me.科目录入ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.科目录入ToolStripMenuItem.Size = New System.Drawing.Size(278, 24)
        Me.科目录入ToolStripMenuItem.Text = "考试科目录入"
        '
        '考试类型录入ToolStripMenuItem
        '
        Me.考试类型录入ToolStripMenuItem.Name = "考试类型录入ToolStripMenuItem"
        Me.考试类型录入ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.考试类型录入ToolStripMenuItem.Size = New System.Drawing.Size(278, 24)
        Me.考试类型录入ToolStripMenuItem.Text = "考试类型录入"
        '
        '特种课名称ToolStripMenuItem
        '
        Me.特种课名称ToolStripMenuItem.Name = "特种课名称ToolStripMenuItem"
        Me.特种课名称ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.特种课名称ToolStripMenuItem.Size = New System.Drawing.Size(278, 24)
        Me.特种课名称ToolStripMenuItem.Text = "特种课名称录入"
        '
        '科组名称录入ToolStripMenuItem
        '
        Me.科组名称录入ToolStripMenuItem.Name = "科组名称录入ToolStripMenuItem"
        Me.科组名称录入ToolStripMenuItem.Size = New System.Drawing.Size(278, 24)
        Me.科组名称录入ToolStripMenuItem.Text = "科组名称录入"
        '
        '增删用户ToolStripMenuItem
        '
        Me.增删用户ToolStripMenuItem.Name = "增删用户ToolStripMenuItem"
        Me.增删用户ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.增删用户ToolStripMenuItem.Size = New System.Drawing.Size(278, 24)
        Me.增删用户ToolStripMenuItem.Text = "增加删除用户"
        '
        '用户修改密码ToolStripMenuItem
        '
        Me.用户修改密码ToolStripMenuItem.Name = "用户修改密码ToolStripMenuItem"
        Me.用户修改密码ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.用户修改密码ToolStripMenuItem.Size = New System.Drawing.Size(278, 24)
        Me.用户修改密码ToolStripMenuItem.Text = "用户修改密码"
        '
        '系统初始化操作ToolStripMenuItem
        '
        Me.系统初始化操作ToolStripMenuItem.Name = "系统初始化操作ToolStripMenuItem"
        Me.系统初始化操作ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.系统初始化操作ToolStripMenuItem.Size = New System.Drawing.Size(278, 24)
        Me.系统初始化操作ToolStripMenuItem.Text = "系统初始化操作"
        '
        '学生数据ToolStripMenuItem
        '
        Me.学生数据ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.学生信息ToolStripMenuItem, Me.升级毕业ToolStripMenuItem, Me.毕业生信息ToolStripMenuItem, Me.师生获奖信息ToolStripMenuItem, Me.学生处罚信息ToolStripMenuItem})
        Me.学生数据ToolStripMenuItem.Name = "学生数据ToolStripMenuItem"
        Me.学生数据ToolStripMenuItem.Size = New System.Drawing.Size(81, 24)
        Me.学生数据ToolStripMenuItem.Text = "学籍数据"
        '
        '学生信息ToolStripMenuItem
        '
        Me.学生信息ToolStripMenuItem.Name = "学生信息ToolStripMenuItem"
        Me.学生信息ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.学生信息ToolStripMenuItem.Size = New System.Drawing.Size(233, 24)
        Me.学生信息ToolStripMenuItem.Text = "在校生信息"
        '
        '升级毕业ToolStripMenuItem
        '
        Me.升级毕业ToolStripMenuItem.Name = "升级毕业ToolStripMenuItem"
        Me.升级毕业ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.升级毕业ToolStripMenuItem.Size = New System.Drawing.Size(233, 24)
        Me.升级毕业ToolStripMenuItem.Text = "升级毕业处理"
        '
        '毕业生信息ToolStripMenuItem
        '
        Me.毕业生信息ToolStripMenuItem.Name = "毕业生信息ToolStripMenuItem"
        Me.毕业生信息ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.毕业生信息ToolStripMenuItem.Size = New System.Drawing.Size(233, 24)
        Me.毕业生信息ToolStripMenuItem.Text = "毕业生动向信息"
        '
        '师生获奖信息ToolStripMenuItem
        '
        Me.师生获奖信息ToolStripMenuItem.Name = "师生获奖信息ToolStripMenuItem"
        Me.师生获奖信息ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.师生获奖信息ToolStripMenuItem.Size = New System.Drawing.Size(233, 24)
        Me.师生获奖信息ToolStripMenuItem.Text = "学生获奖信息"
        '
        '学生处罚信息ToolStripMenuItem
        '
        Me.学生处罚信息ToolStripMenuItem.Name = "学生处罚信息ToolStripMenuItem"
        Me.学生处罚信息ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.学生处罚信息ToolStripMenuItem.Size = New System.Drawing.Size(233, 24)
        Me.学生处罚信息ToolStripMenuItem.Text = "学生处罚信息"
        '
        '成绩数据ToolStripMenuItem1
        '
        Me.成绩数据ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.成绩录入ToolStripMenuItem, Me.ToolStripMenuItem1, Me.成绩分析ToolStripMenuItem, Me.成绩比较汇总ToolStripMenuItem})
        Me.成绩数据ToolStripMenuItem1.Name = "成绩数据ToolStripMenuItem1"
        Me.成绩数据ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.成绩数据ToolStripMenuItem1.Size = New System.Drawing.Size(81, 24)
        Me.成绩数据ToolStripMenuItem1.Text = "成绩数据"
        '
        '成绩录入ToolStripMenuItem
        '
        Me.成绩录入ToolStripMenuItem.Name = "成绩录入ToolStripMenuItem"
        Me.成绩录入ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.成绩录入ToolStripMenuItem.Size = New System.Drawing.Size(253, 24)
        Me.成绩录入ToolStripMenuItem.Text = "成绩创建和录入"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(253, 24)
        Me.ToolStripMenuItem1.Text = "单科录入成绩"
        '
        '成绩分析ToolStripMenuItem
        '
        Me.成绩分析ToolStripMenuItem.Name = "成绩分析ToolStripMenuItem"
        Me.成绩分析ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.成绩分析ToolStripMenuItem.Size = New System.Drawing.Size(253, 24)
        Me.成绩分析ToolStripMenuItem.Text = "成绩综合分析查询"
        '
        '成绩比较汇总ToolStripMenuItem
        '
        Me.成绩比较汇总ToolStripMenuItem.Name = "成绩比较汇总ToolStripMenuItem"
        Me.成绩比较汇总ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.成绩比较汇总ToolStripMenuItem.Size = New System.Drawing.Size(253, 24)
        Me.成绩比较汇总ToolStripMenuItem.Text = "成绩进步比较汇总"
        '
        '教工数据ToolStripMenuItem
        '
        Me.教工数据ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.教师信息录入ToolStripMenuItem, Me.班主任名单录入ToolStripMenuItem, Me.教师奖励录入ToolStripMenuItem, Me.教师业务档案录入ToolStripMenuItem, Me.教师业务考核录入ToolStripMenuItem})
        Me.教工数据ToolStripMenuItem.Name = "教工数据ToolStripMenuItem"
        Me.教工数据ToolStripMenuItem.Size = New System.Drawing.Size(81, 24)
        Me.教工数据ToolStripMenuItem.Text = "教工数据"
        '
        '教师信息录入ToolStripMenuItem
        '
        Me.教师信息录入ToolStripMenuItem.Name = "教师信息录入ToolStripMenuItem"
        Me.教师信息录入ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.教师信息录入ToolStripMenuItem.Size = New System.Drawing.Size(286, 24)
        Me.教师信息录入ToolStripMenuItem.Text = "教师信息录入"
        '
        '班主任名单录入ToolStripMenuItem
        '
        Me.班主任名单录入ToolStripMenuItem.Name = "班主任名单录入ToolStripMenuItem"
        Me.班主任名单录入ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.班主任名单录入ToolStripMenuItem.Size = New System.Drawing.Size(286, 24)
        Me.班主任名单录入ToolStripMenuItem.Text = "班主任名单录入"
        '
        '教师奖励录入ToolStripMenuItem
        '
        Me.教师奖励录入ToolStripMenuItem.Name = "教师奖励录入ToolStripMenuItem"
        Me.教师奖励录入ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.教师奖励录入ToolStripMenuItem.Size = New System.Drawing.Size(286, 24)
        Me.教师奖励录入ToolStripMenuItem.Text = "教师奖励录入"
        '
        '教师业务档案录入ToolStripMenuItem
        '
        Me.教师业务档案录入ToolStripMenuItem.Name = "教师业务档案录入ToolStripMenuItem"
        Me.教师业务档案录入ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.教师业务档案录入ToolStripMenuItem.Size = New System.Drawing.Size(286, 24)
        Me.教师业务档案录入ToolStripMenuItem.Text = "教师业务档案录入"
        '
        '教师业务考核录入ToolStripMenuItem
        '
        Me.教师业务考核录入ToolStripMenuItem.Name = "教师业务考核录入ToolStripMenuItem"
        Me.教师业务考核录入ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.教师业务考核录入ToolStripMenuItem.Size = New System.Drawing.Size(286, 24)
        Me.教师业务考核录入ToolStripMenuItem.Text = "教师业务考核录入"
        '
        '智能排课ToolStripMenuItem
        '
        Me.智能排课ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.教师任课录入ToolStripMenuItem, Me.ToolStripMenuItem2, Me.科组活动安排ToolStripMenuItem, Me.智能排课ToolStripMenuItem1, Me.班级课表ToolStripMenuItem, Me.教师课表ToolStripMenuItem, Me.全校课表查询ToolStripMenuItem})
        Me.智能排课ToolStripMenuItem.Name = "智能排课ToolStripMenuItem"
        Me.智能排课ToolStripMenuItem.Size = New System.Drawing.Size(81, 24)
        Me.智能排课ToolStripMenuItem.Text = "智能排课"
        '
        '教师任课录入ToolStripMenuItem
        '
        Me.教师任课录入ToolStripMenuItem.Name = "教师任课录入ToolStripMenuItem"
        Me.教师任课录入ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.教师任课录入ToolStripMenuItem.Size = New System.Drawing.Size(247, 24)
        Me.教师任课录入ToolStripMenuItem.Text = "教师任课录入"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(247, 24)
        Me.ToolStripMenuItem2.Text = "特种课程安排"
        '
        '科组活动安排ToolStripMenuItem
        '
        Me.科组活动安排ToolStripMenuItem.Name = "科组活动安排ToolStripMenuItem"
        Me.科组活动安排ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.科组活动安排ToolStripMenuItem.Size = New System.Drawing.Size(247, 24)
        Me.科组活动安排ToolStripMenuItem.Text = "科组活动安排"
        '
        '智能排课ToolStripMenuItem1
        '
        Me.智能排课ToolStripMenuItem1.Name = "智能排课ToolStripMenuItem1"
        Me.智能排课ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.智能排课ToolStripMenuItem1.Size = New System.Drawing.Size(247, 24)
        Me.智能排课ToolStripMenuItem1.Text = "系统智能排课"
        '
        '班级课表ToolStripMenuItem
        '
        Me.班级课表ToolStripMenuItem.Name = "班级课表ToolStripMenuItem"
        Me.班级课表ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.班级课表ToolStripMenuItem.Size = New System.Drawing.Size(247, 24)
        Me.班级课表ToolStripMenuItem.Text = "班级课表调课排课"
        '
        '教师课表ToolStripMenuItem
        '
        Me.教师课表ToolStripMenuItem.Name = "教师课表ToolStripMenuItem"
        Me.教师课表ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.教师课表ToolStripMenuItem.Size = New System.Drawing.Size(247, 24)
        Me.教师课表ToolStripMenuItem.Text = "教师课表查询"
        '
        '全校课表查询ToolStripMenuItem
        '
        Me.全校课表查询ToolStripMenuItem.Name = "全校课表查询ToolStripMenuItem"
        Me.全校课表查询ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.全校课表查询ToolStripMenuItem.Size = New System.Drawing.Size(247, 24)
        Me.全校课表查询ToolStripMenuItem.Text = "全校课表查询"
        '
        '系统查询ToolStripMenuItem
        '
        Me.系统查询ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.报表打印查询ToolStripMenuItem, Me.在校生查询ToolStripMenuItem, Me.毕业生查询ToolStripMenuItem})
        Me.系统查询ToolStripMenuItem.Name = "系统查询ToolStripMenuItem"
        Me.系统查询ToolStripMenuItem.Size = New System.Drawing.Size(81, 24)
        Me.系统查询ToolStripMenuItem.Text = "查询功能"
        '
        '报表打印查询ToolStripMenuItem
        '
        Me.报表打印查询ToolStripMenuItem.Name = "报表打印查询ToolStripMenuItem"
        Me.报表打印查询ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.报表打印查询ToolStripMenuItem.Size = New System.Drawing.Size(219, 24)
        Me.报表打印查询ToolStripMenuItem.Text = "报表打印查询"
        '
        '在校生查询ToolStripMenuItem
        '
        Me.在校生查询ToolStripMenuItem.Name = "在校生查询ToolStripMenuItem"
        Me.在校生查询ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.在校生查询ToolStripMenuItem.Size = New System.Drawing.Size(219, 24)
        Me.在校生查询ToolStripMenuItem.Text = "在校生查询"
        '
        '毕业生查询ToolStripMenuItem
        '
        Me.毕业生查询ToolStripMenuItem.Name = "毕业生查询ToolStripMenuItem"
        Me.毕业生查询ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.毕业生查询ToolStripMenuItem.Size = New System.Drawing.Size(219, 24)
        Me.毕业生查询ToolStripMenuItem.Text = "毕业生查询"
        '
        'Excel文件操作ToolStripMenuItem
        '
        Me.Excel文件操作ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Excel成绩汇总ToolStripMenuItem, Me.Excel成绩分析ToolStripMenuItem, Me.Excel成绩比较ToolStripMenuItem, Me.Eccel文件新生入学随机分班ToolStripMenuItem})
        Me.Excel文件操作ToolStripMenuItem.Name = "Excel文件操作ToolStripMenuItem"
        Me.Excel文件操作ToolStripMenuItem.Size = New System.Drawing.Size(118, 24)
        Me.Excel文件操作ToolStripMenuItem.Text = "Excel文件操作"
        '
        'Excel成绩汇总ToolStripMenuItem
        '
        Me.Excel成绩汇总ToolStripMenuItem.Name = "Excel成绩汇总ToolStripMenuItem"
        Me.Excel成绩汇总ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.Excel成绩汇总ToolStripMenuItem.Size = New System.Drawing.Size(328, 24)
        Me.Excel成绩汇总ToolStripMenuItem.Text = "Excel成绩汇总"
        '
        'Excel成绩分析ToolStripMenuItem
        '
        Me.Excel成绩分析ToolStripMenuItem.Name = "Excel成绩分析ToolStripMenuItem"
        Me.Excel成绩分析ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.Excel成绩分析ToolStripMenuItem.Size = New System.Drawing.Size(328, 24)
        Me.Excel成绩分析ToolStripMenuItem.Text = "Excel成绩分析"
        '
        'Excel成绩比较ToolStripMenuItem
        '
        Me.Excel成绩比较ToolStripMenuItem.Name = "Excel成绩比较ToolStripMenuItem"
        Me.Excel成绩比较ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.Excel成绩比较ToolStripMenuItem.Size = New System.Drawing.Size(328, 24)
        Me.Excel成绩比较ToolStripMenuItem.Text = "Excel成绩比较"
        '
        'Eccel文件新生入学随机分班ToolStripMenuItem
        '
        Me.Eccel文件新生入学随机分班ToolStripMenuItem.Name = "Eccel文件新生入学随机分班ToolStripMenuItem"
        Me.Eccel文件新生入学随机分班ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.Eccel文件新生入学随机分班ToolStripMenuItem.Size = New System.Drawing.Size(328, 24)
        Me.Eccel文件新生入学随机分班ToolStripMenuItem.Text = "Excel数据新生入学随机分班"
        '
        '关于系统ToolStripMenuItem
        '
        Me.关于系统ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.关于系统ToolStripMenuItem1, Me.系统注册ToolStripMenuItem})
        Me.关于系统ToolStripMenuItem.Name = "关于系统ToolStripMenuItem"
        Me.关于系统ToolStripMenuItem.Size = New System.Drawing.Size(81, 24)
        Me.关于系统ToolStripMenuItem.Text = "关于系统"
        '
        '关于系统ToolStripMenuItem1
        '
        Me.关于系统ToolStripMenuItem1.Name = "关于系统ToolStripMenuItem1"
        Me.关于系统ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.关于系统ToolStripMenuItem1.Size = New System.Drawing.Size(201, 24)
        Me.关于系统ToolStripMenuItem1.Text = "关于系统"
        '
        '系统注册ToolStripMenuItem
        '
        Me.系统注册ToolStripMenuItem.Name = "系统注册ToolStripMenuItem"
        Me.系统注册ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.系统注册ToolStripMenuItem.Size = New System.Drawing.Size(201, 24)
        Me.系统注册ToolStripMenuItem.Text = "系统注册"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        '教师业务考核权重参数ToolStripMenuItem
        '
        Me.教师业务考核权重参数ToolStripMenuItem.Name = "教师业务考核权重参数ToolStripMenuItem"
        Me.教师业务考核权重参数ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.教师业务考核权重参数ToolStripMenuItem.Size = New System.Drawing.Size(278, 24)
        Me.教师业务考核权重参数ToolStripMenuItem.Text = "教师业务考核权重参数"
        '
        'MY_MAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(1394, 768)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(113, 122)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "MY_MAIN"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "远程题库管理系统工程1.1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 参数录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 年级ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 班级录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 科目录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 考试类型录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 特种课名称ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 科组名称录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 增删用户ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 用户修改密码ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 学生数据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 学生信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 升级毕业ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 毕业生信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 师生获奖信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 学生处罚信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 成绩数据ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 成绩录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 成绩分析ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 成绩比较汇总ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 教工数据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 教师信息录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 班主任名单录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 教师奖励录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 教师业务档案录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 智能排课ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 教师任课录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 科组活动安排ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 智能排课ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 班级课表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 教师课表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全校课表查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系统查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于系统ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于系统ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系统注册ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents 报表打印查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Excel文件操作ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Excel成绩汇总ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Excel成绩分析ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Excel成绩比较ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Eccel文件新生入学随机分班ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 在校生查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 毕业生查询ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 系统初始化操作ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 教师业务考核录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 教师业务考核权重参数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class

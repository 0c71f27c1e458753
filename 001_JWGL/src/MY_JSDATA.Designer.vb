<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MY_JSDATA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents MY_ADD As System.Windows.Forms.Button
    Public WithEvents MY_SAVE As System.Windows.Forms.Button
    Public WithEvents MY_EDIT As System.Windows.Forms.Button
    Public WithEvents MY_CLEA As System.Windows.Forms.Button
    Public WithEvents MY_DELE As System.Windows.Forms.Button
    Public WithEvents JSname As System.Windows.Forms.TextBox
    Public WithEvents TreeView1 As System.Windows.Forms.TreeView
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MY_JSDATA))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MY_ADD = New System.Windows.Forms.Button()
        Me.MY_SAVE = New System.Windows.Forms.Button()
        Me.MY_EDIT = New System.Windows.Forms.Button()
        Me.MY_CLEA = New System.Windows.Forms.Button()
        Me.MY_DELE = New System.Windows.Forms.Button()
        Me.JSname = New System.Windows.Forms.TextBox()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.DIHUMA = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.MIMA = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ZHAGHAO = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GOZUSHJI = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SHFEZH = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.KEZU = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ZHCH = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.JSXL = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ZHZH = New System.Windows.Forms.TextBox()
        Me.DXYX = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.xsimage = New System.Windows.Forms.PictureBox()
        Me.ZHUYE = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.XSSB = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.xssy = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.xsimage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MY_ADD
        '
        Me.MY_ADD.BackColor = System.Drawing.SystemColors.Control
        Me.MY_ADD.Cursor = System.Windows.Forms.Cursors.Default
        Me.MY_ADD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MY_ADD.Location = New System.Drawing.Point(12, 30)
        Me.MY_ADD.Margin = New System.Windows.Forms.Padding(4)
        Me.MY_ADD.Name = "MY_ADD"
        Me.MY_ADD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MY_ADD.Size = New System.Drawing.Size(119, 64)
        Me.MY_ADD.TabIndex = 6
        Me.MY_ADD.Text = "(&A)增加记录"
        Me.MY_ADD.UseVisualStyleBackColor = False
        '
        'MY_SAVE
        '
        Me.MY_SAVE.BackColor = System.Drawing.SystemColors.Control
        Me.MY_SAVE.Cursor = System.Windows.Forms.Cursors.Default
        Me.MY_SAVE.Enabled = False
        Me.MY_SAVE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MY_SAVE.Location = New System.Drawing.Point(266, 31)
        Me.MY_SAVE.Margin = New System.Windows.Forms.Padding(4)
        Me.MY_SAVE.Name = "MY_SAVE"
        Me.MY_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MY_SAVE.Size = New System.Drawing.Size(119, 63)
        Me.MY_SAVE.TabIndex = 5
        Me.MY_SAVE.Text = "(&S)保存记录"
        Me.MY_SAVE.UseVisualStyleBackColor = False
        '
        'MY_EDIT
        '
        Me.MY_EDIT.BackColor = System.Drawing.SystemColors.Control
        Me.MY_EDIT.Cursor = System.Windows.Forms.Cursors.Default
        Me.MY_EDIT.Enabled = False
        Me.MY_EDIT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MY_EDIT.Location = New System.Drawing.Point(139, 31)
        Me.MY_EDIT.Margin = New System.Windows.Forms.Padding(4)
        Me.MY_EDIT.Name = "MY_EDIT"
        Me.MY_EDIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MY_EDIT.Size = New System.Drawing.Size(119, 63)
        Me.MY_EDIT.TabIndex = 4
        Me.MY_EDIT.Text = "(&E)编辑"
        Me.MY_EDIT.UseVisualStyleBackColor = False
        '
        'MY_CLEA
        '
        Me.MY_CLEA.BackColor = System.Drawing.SystemColors.Control
        Me.MY_CLEA.Cursor = System.Windows.Forms.Cursors.Default
        Me.MY_CLEA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MY_CLEA.Location = New System.Drawing.Point(521, 32)
        Me.MY_CLEA.Margin = New System.Windows.Forms.Padding(4)
        Me.MY_CLEA.Name = "MY_CLEA"
        Me.MY_CLEA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MY_CLEA.Size = New System.Drawing.Size(119, 62)
        Me.MY_CLEA.TabIndex = 3
        Me.MY_CLEA.Text = "(&C)取消"
        Me.MY_CLEA.UseVisualStyleBackColor = False
        '
        'MY_DELE
        '
        Me.MY_DELE.BackColor = System.Drawing.SystemColors.Control
        Me.MY_DELE.Cursor = System.Windows.Forms.Cursors.Default
        Me.MY_DELE.Enabled = False
        Me.MY_DELE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MY_DELE.Location = New System.Drawing.Point(393, 32)
        Me.MY_DELE.Margin = New System.Windows.Forms.Padding(4)
        Me.MY_DELE.Name = "MY_DELE"
        Me.MY_DELE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MY_DELE.Size = New System.Drawing.Size(119, 62)
        Me.MY_DELE.TabIndex = 2
        Me.MY_DELE.Text = "(&D)删除记录"
        Me.MY_DELE.UseVisualStyleBackColor = False
        '
        'JSname
        '
        Me.JSname.AcceptsReturn = True
        Me.JSname.BackColor = System.Drawing.Color.Yellow
        Me.JSname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.JSname.Enabled = False
        Me.JSname.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.JSname.Location = New System.Drawing.Point(109, 30)
        Me.JSname.Margin = New System.Windows.Forms.Padding(4)
        Me.JSname.MaxLength = 0
        Me.JSname.Name = "JSname"
        Me.JSname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.JSname.Size = New System.Drawing.Size(149, 25)
        Me.JSname.TabIndex = 1
        '
        'TreeView1
        '
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeView1.Font = New System.Drawing.Font("宋体", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TreeView1.FullRowSelect = True
        Me.TreeView1.HideSelection = False
        Me.TreeView1.HotTracking = True
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.ImageList1
        Me.TreeView1.Indent = 30
        Me.TreeView1.LabelEdit = True
        Me.TreeView1.Location = New System.Drawing.Point(11, 33)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 1
        Me.TreeView1.Size = New System.Drawing.Size(204, 420)
        Me.TreeView1.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "BOOK01A.ICO")
        Me.ImageList1.Images.SetKeyName(1, "BOOK01B.ICO")
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.MY_DELE)
        Me.Frame1.Controls.Add(Me.MY_SAVE)
        Me.Frame1.Controls.Add(Me.MY_ADD)
        Me.Frame1.Controls.Add(Me.MY_CLEA)
        Me.Frame1.Controls.Add(Me.MY_EDIT)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(235, 457)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(653, 98)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "操作框"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.DIHUMA)
        Me.Frame2.Controls.Add(Me.Label18)
        Me.Frame2.Controls.Add(Me.MIMA)
        Me.Frame2.Controls.Add(Me.Label17)
        Me.Frame2.Controls.Add(Me.ZHAGHAO)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.GOZUSHJI)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.SHFEZH)
        Me.Frame2.Controls.Add(Me.Label16)
        Me.Frame2.Controls.Add(Me.KEZU)
        Me.Frame2.Controls.Add(Me.Label15)
        Me.Frame2.Controls.Add(Me.Label14)
        Me.Frame2.Controls.Add(Me.ZHCH)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.JSXL)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.Button4)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Button1)
        Me.Frame2.Controls.Add(Me.JSname)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.Controls.Add(Me.ZHZH)
        Me.Frame2.Controls.Add(Me.DXYX)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.xsimage)
        Me.Frame2.Controls.Add(Me.ZHUYE)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.XSSB)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.xssy)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(235, 33)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(653, 420)
        Me.Frame2.TabIndex = 8
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "输入框"
        '
        'DIHUMA
        '
        Me.DIHUMA.AcceptsReturn = True
        Me.DIHUMA.BackColor = System.Drawing.Color.Yellow
        Me.DIHUMA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DIHUMA.Enabled = False
        Me.DIHUMA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DIHUMA.Location = New System.Drawing.Point(445, 308)
        Me.DIHUMA.Margin = New System.Windows.Forms.Padding(4)
        Me.DIHUMA.MaxLength = 0
        Me.DIHUMA.Name = "DIHUMA"
        Me.DIHUMA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DIHUMA.Size = New System.Drawing.Size(160, 25)
        Me.DIHUMA.TabIndex = 51
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(388, 307)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(49, 20)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = "电话"
        '
        'MIMA
        '
        Me.MIMA.AcceptsReturn = True
        Me.MIMA.BackColor = System.Drawing.Color.Yellow
        Me.MIMA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MIMA.Enabled = False
        Me.MIMA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MIMA.Location = New System.Drawing.Point(445, 357)
        Me.MIMA.Margin = New System.Windows.Forms.Padding(4)
        Me.MIMA.MaxLength = 0
        Me.MIMA.Name = "MIMA"
        Me.MIMA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MIMA.Size = New System.Drawing.Size(160, 25)
        Me.MIMA.TabIndex = 49
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(351, 362)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(89, 20)
        Me.Label17.TabIndex = 48
        Me.Label17.Text = "登陆密码"
        '
        'ZHAGHAO
        '
        Me.ZHAGHAO.AcceptsReturn = True
        Me.ZHAGHAO.BackColor = System.Drawing.Color.Yellow
        Me.ZHAGHAO.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ZHAGHAO.Enabled = False
        Me.ZHAGHAO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ZHAGHAO.Location = New System.Drawing.Point(109, 362)
        Me.ZHAGHAO.Margin = New System.Windows.Forms.Padding(4)
        Me.ZHAGHAO.MaxLength = 0
        Me.ZHAGHAO.Name = "ZHAGHAO"
        Me.ZHAGHAO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ZHAGHAO.Size = New System.Drawing.Size(234, 25)
        Me.ZHAGHAO.TabIndex = 47
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(12, 362)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(89, 20)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "登陆帐号"
        '
        'GOZUSHJI
        '
        Me.GOZUSHJI.AcceptsReturn = True
        Me.GOZUSHJI.BackColor = System.Drawing.Color.Yellow
        Me.GOZUSHJI.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GOZUSHJI.Enabled = False
        Me.GOZUSHJI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GOZUSHJI.Location = New System.Drawing.Point(107, 208)
        Me.GOZUSHJI.Margin = New System.Windows.Forms.Padding(4)
        Me.GOZUSHJI.MaxLength = 0
        Me.GOZUSHJI.Name = "GOZUSHJI"
        Me.GOZUSHJI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GOZUSHJI.Size = New System.Drawing.Size(234, 25)
        Me.GOZUSHJI.TabIndex = 44
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(6, 207)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(89, 20)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "教学时间"
        '
        'SHFEZH
        '
        Me.SHFEZH.AcceptsReturn = True
        Me.SHFEZH.BackColor = System.Drawing.Color.Yellow
        Me.SHFEZH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SHFEZH.Enabled = False
        Me.SHFEZH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SHFEZH.Location = New System.Drawing.Point(109, 302)
        Me.SHFEZH.Margin = New System.Windows.Forms.Padding(4)
        Me.SHFEZH.MaxLength = 0
        Me.SHFEZH.Name = "SHFEZH"
        Me.SHFEZH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SHFEZH.Size = New System.Drawing.Size(234, 25)
        Me.SHFEZH.TabIndex = 42
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(357, 211)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 15)
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "例:2005.01.31"
        '
        'KEZU
        '
        Me.KEZU.BackColor = System.Drawing.Color.Yellow
        Me.KEZU.FormattingEnabled = True
        Me.KEZU.Items.AddRange(New Object() {"正高级教师", "高级教师", "一级教师", "二级教师", "三级教师", "未定级"})
        Me.KEZU.Location = New System.Drawing.Point(325, 138)
        Me.KEZU.Name = "KEZU"
        Me.KEZU.Size = New System.Drawing.Size(142, 23)
        Me.KEZU.TabIndex = 40
        Me.KEZU.Text = "数学组"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(265, 138)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(49, 20)
        Me.Label15.TabIndex = 39
        Me.Label15.Text = "科组"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(7, 134)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(89, 20)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "所学专业"
        '
        'ZHCH
        '
        Me.ZHCH.BackColor = System.Drawing.Color.Yellow
        Me.ZHCH.FormattingEnabled = True
        Me.ZHCH.Items.AddRange(New Object() {"正高级教师", "高级教师", "一级教师", "二级教师", "三级教师", "未定级"})
        Me.ZHCH.Location = New System.Drawing.Point(325, 101)
        Me.ZHCH.Name = "ZHCH"
        Me.ZHCH.Size = New System.Drawing.Size(142, 23)
        Me.ZHCH.TabIndex = 37
        Me.ZHCH.Text = "高级教师"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(265, 101)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 20)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "职称"
        '
        'JSXL
        '
        Me.JSXL.BackColor = System.Drawing.Color.Yellow
        Me.JSXL.FormattingEnabled = True
        Me.JSXL.Items.AddRange(New Object() {"博士研究生", "硕士研究生", "研究生", "本科", "大专", "中专", "高中", "初中", "小学"})
        Me.JSXL.Location = New System.Drawing.Point(109, 98)
        Me.JSXL.Name = "JSXL"
        Me.JSXL.Size = New System.Drawing.Size(148, 23)
        Me.JSXL.TabIndex = 35
        Me.JSXL.Text = "本科"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(7, 97)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(89, 20)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "最高学历"
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button4.Location = New System.Drawing.Point(552, 30)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(77, 30)
        Me.Button4.TabIndex = 33
        Me.Button4.Text = "手机上传"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(267, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 15)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "例:2005.01.31"
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(466, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(77, 30)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = "选择相片"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(4, 301)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(89, 20)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "身份证号"
        '
        'ZHZH
        '
        Me.ZHZH.AcceptsReturn = True
        Me.ZHZH.BackColor = System.Drawing.Color.Yellow
        Me.ZHZH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ZHZH.Enabled = False
        Me.ZHZH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ZHZH.Location = New System.Drawing.Point(109, 245)
        Me.ZHZH.Margin = New System.Windows.Forms.Padding(4)
        Me.ZHZH.MaxLength = 0
        Me.ZHZH.Multiline = True
        Me.ZHZH.Name = "ZHZH"
        Me.ZHZH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ZHZH.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.ZHZH.Size = New System.Drawing.Size(516, 49)
        Me.ZHZH.TabIndex = 24
        '
        'DXYX
        '
        Me.DXYX.AcceptsReturn = True
        Me.DXYX.BackColor = System.Drawing.Color.Yellow
        Me.DXYX.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DXYX.Enabled = False
        Me.DXYX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DXYX.Location = New System.Drawing.Point(109, 168)
        Me.DXYX.Margin = New System.Windows.Forms.Padding(4)
        Me.DXYX.MaxLength = 0
        Me.DXYX.Name = "DXYX"
        Me.DXYX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DXYX.Size = New System.Drawing.Size(358, 25)
        Me.DXYX.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(6, 256)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(89, 20)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "家庭住址"
        '
        'xsimage
        '
        Me.xsimage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.xsimage.Location = New System.Drawing.Point(473, 73)
        Me.xsimage.Name = "xsimage"
        Me.xsimage.Size = New System.Drawing.Size(150, 150)
        Me.xsimage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.xsimage.TabIndex = 18
        Me.xsimage.TabStop = False
        '
        'ZHUYE
        '
        Me.ZHUYE.AcceptsReturn = True
        Me.ZHUYE.BackColor = System.Drawing.Color.Yellow
        Me.ZHUYE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ZHUYE.Enabled = False
        Me.ZHUYE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ZHUYE.Location = New System.Drawing.Point(109, 134)
        Me.ZHUYE.Margin = New System.Windows.Forms.Padding(4)
        Me.ZHUYE.MaxLength = 0
        Me.ZHUYE.Name = "ZHUYE"
        Me.ZHUYE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ZHUYE.Size = New System.Drawing.Size(149, 25)
        Me.ZHUYE.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(6, 171)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(99, 20)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "毕业院校 "
        '
        'XSSB
        '
        Me.XSSB.BackColor = System.Drawing.Color.Yellow
        Me.XSSB.FormattingEnabled = True
        Me.XSSB.Items.AddRange(New Object() {"男", "女"})
        Me.XSSB.Location = New System.Drawing.Point(325, 35)
        Me.XSSB.Name = "XSSB"
        Me.XSSB.Size = New System.Drawing.Size(132, 23)
        Me.XSSB.TabIndex = 14
        Me.XSSB.Text = "男"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(265, 35)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(59, 20)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "性别 "
        '
        'xssy
        '
        Me.xssy.AcceptsReturn = True
        Me.xssy.BackColor = System.Drawing.Color.Yellow
        Me.xssy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.xssy.Enabled = False
        Me.xssy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.xssy.Location = New System.Drawing.Point(109, 62)
        Me.xssy.Margin = New System.Windows.Forms.Padding(4)
        Me.xssy.MaxLength = 0
        Me.xssy.Name = "xssy"
        Me.xssy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.xssy.Size = New System.Drawing.Size(149, 25)
        Me.xssy.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(9, 63)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(89, 20)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "出生时间"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(44, 31)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(49, 20)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "姓名"
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(315, 4)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(131, 34)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "(&I)导入教师信息"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(660, 4)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button3.Size = New System.Drawing.Size(132, 34)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "(&O)导出教师信息"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(2, 461)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(213, 14)
        Me.ProgressBar1.TabIndex = 11
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.BackColor = System.Drawing.SystemColors.Control
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button5.Location = New System.Drawing.Point(11, 495)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button5.Size = New System.Drawing.Size(101, 56)
        Me.Button5.TabIndex = 12
        Me.Button5.Text = "(&P)打印预览"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(119, 515)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(119, 19)
        Me.CheckBox1.TabIndex = 13
        Me.CheckBox1.Text = "打印全部记录"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button6.Location = New System.Drawing.Point(477, 4)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4)
        Me.Button6.Name = "Button6"
        Me.Button6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button6.Size = New System.Drawing.Size(135, 34)
        Me.Button6.TabIndex = 14
        Me.Button6.Text = "(&M)导入信息模板"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'MY_JSDATA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(915, 573)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "MY_JSDATA"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "录入在校教工数据"
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.xsimage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents XSSB As System.Windows.Forms.ComboBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents xssy As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents ZHZH As System.Windows.Forms.TextBox
    Public WithEvents DXYX As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents xsimage As System.Windows.Forms.PictureBox
    Public WithEvents ZHUYE As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ZHCH As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents JSXL As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents DIHUMA As System.Windows.Forms.TextBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents MIMA As System.Windows.Forms.TextBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents ZHAGHAO As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents GOZUSHJI As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents SHFEZH As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents KEZU As System.Windows.Forms.ComboBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Public WithEvents Button6 As System.Windows.Forms.Button
End Class

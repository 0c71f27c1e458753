<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MY_BYXSXJ
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CoBKIM As System.Windows.Forms.ComboBox
    Friend WithEvents objpbj As System.Windows.Forms.ComboBox
    Friend WithEvents XSSB As System.Windows.Forms.ComboBox
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents MY_ADD As System.Windows.Forms.Button
    Public WithEvents MY_SAVE As System.Windows.Forms.Button
    Public WithEvents MY_EDIT As System.Windows.Forms.Button
    Public WithEvents MY_CLEA As System.Windows.Forms.Button
    Public WithEvents MY_DELE As System.Windows.Forms.Button
    Public WithEvents xsname As System.Windows.Forms.TextBox
    Public WithEvents TreeView1 As System.Windows.Forms.TreeView
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Private components As System.ComponentModel.IContainer
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents xssy As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents XSQZ As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents XSLB As System.Windows.Forms.ComboBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents XSAD As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents xsimage As System.Windows.Forms.PictureBox
    Public WithEvents xsyz As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents BYTM As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents XSTC As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MY_BYXSXJ))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MY_ADD = New System.Windows.Forms.Button()
        Me.MY_SAVE = New System.Windows.Forms.Button()
        Me.MY_EDIT = New System.Windows.Forms.Button()
        Me.MY_CLEA = New System.Windows.Forms.Button()
        Me.MY_DELE = New System.Windows.Forms.Button()
        Me.xsname = New System.Windows.Forms.TextBox()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.XSTC = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BYTM = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.XSQZ = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.XSLB = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.XSAD = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.xsimage = New System.Windows.Forms.PictureBox()
        Me.xsyz = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.XSSB = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.xssy = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CoBKIM = New System.Windows.Forms.ComboBox()
        Me.objpbj = New System.Windows.Forms.ComboBox()
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.xsimage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MY_ADD
        '
        Me.MY_ADD.BackColor = System.Drawing.SystemColors.Control
        Me.MY_ADD.Cursor = System.Windows.Forms.Cursors.Default
        Me.MY_ADD.Enabled = False
        Me.MY_ADD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MY_ADD.Location = New System.Drawing.Point(12, 30)
        Me.MY_ADD.Margin = New System.Windows.Forms.Padding(4)
        Me.MY_ADD.Name = "MY_ADD"
        Me.MY_ADD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MY_ADD.Size = New System.Drawing.Size(119, 70)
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
        Me.MY_SAVE.Size = New System.Drawing.Size(119, 69)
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
        Me.MY_EDIT.Size = New System.Drawing.Size(119, 69)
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
        Me.MY_CLEA.Size = New System.Drawing.Size(119, 68)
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
        Me.MY_DELE.Size = New System.Drawing.Size(119, 68)
        Me.MY_DELE.TabIndex = 2
        Me.MY_DELE.Text = "(&D)删除记录"
        Me.MY_DELE.UseVisualStyleBackColor = False
        '
        'xsname
        '
        Me.xsname.AcceptsReturn = True
        Me.xsname.BackColor = System.Drawing.Color.Yellow
        Me.xsname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.xsname.Enabled = False
        Me.xsname.ForeColor = System.Drawing.Color.FromArgb(255, 0, 255)
        Me.xsname.Location = New System.Drawing.Point(118, 31)
        Me.xsname.Margin = New System.Windows.Forms.Padding(4)
        Me.xsname.MaxLength = 0
        Me.xsname.Name = "xsname"
        Me.xsname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.xsname.Size = New System.Drawing.Size(279, 25)
        Me.xsname.TabIndex = 1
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
        Me.TreeView1.Location = New System.Drawing.Point(11, 90)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 1
        Me.TreeView1.Size = New System.Drawing.Size(204, 363)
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
        Me.Frame1.Size = New System.Drawing.Size(653, 104)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "操作框"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Button4)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Button1)
        Me.Frame2.Controls.Add(Me.XSTC)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.BYTM)
        Me.Frame2.Controls.Add(Me.xsname)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.Controls.Add(Me.XSQZ)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.XSLB)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.XSAD)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.xsimage)
        Me.Frame2.Controls.Add(Me.xsyz)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.XSSB)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.xssy)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(235, 20)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(642, 429)
        Me.Frame2.TabIndex = 8
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "输入框"
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button4.Location = New System.Drawing.Point(298, 113)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(107, 30)
        Me.Button4.TabIndex = 33
        Me.Button4.Text = "手机相片"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(285, 385)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 15)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "例: 2023"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(115, 143)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(118, 15)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "例: 2005.01.31"
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(298, 70)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(107, 30)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = "选择相片"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'XSTC
        '
        Me.XSTC.AcceptsReturn = True
        Me.XSTC.BackColor = System.Drawing.Color.Yellow
        Me.XSTC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.XSTC.Enabled = False
        Me.XSTC.ForeColor = System.Drawing.Color.FromArgb(255, 0, 255)
        Me.XSTC.Location = New System.Drawing.Point(118, 205)
        Me.XSTC.Margin = New System.Windows.Forms.Padding(4)
        Me.XSTC.MaxLength = 0
        Me.XSTC.Name = "XSTC"
        Me.XSTC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XSTC.Size = New System.Drawing.Size(279, 25)
        Me.XSTC.TabIndex = 29
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(21, 205)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(89, 20)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "联系电话"
        '
        'BYTM
        '
        Me.BYTM.AcceptsReturn = True
        Me.BYTM.BackColor = System.Drawing.Color.Yellow
        Me.BYTM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BYTM.Enabled = False
        Me.BYTM.ForeColor = System.Drawing.Color.FromArgb(255, 0, 255)
        Me.BYTM.Location = New System.Drawing.Point(118, 385)
        Me.BYTM.Margin = New System.Windows.Forms.Padding(4)
        Me.BYTM.MaxLength = 0
        Me.BYTM.Name = "BYTM"
        Me.BYTM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BYTM.Size = New System.Drawing.Size(160, 25)
        Me.BYTM.TabIndex = 27
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(21, 323)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(89, 20)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "毕业去向"
        '
        'XSQZ
        '
        Me.XSQZ.AcceptsReturn = True
        Me.XSQZ.BackColor = System.Drawing.Color.Yellow
        Me.XSQZ.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.XSQZ.Enabled = False
        Me.XSQZ.ForeColor = System.Drawing.Color.FromArgb(255, 0, 255)
        Me.XSQZ.Location = New System.Drawing.Point(118, 314)
        Me.XSQZ.Margin = New System.Windows.Forms.Padding(4)
        Me.XSQZ.MaxLength = 0
        Me.XSQZ.Multiline = True
        Me.XSQZ.Name = "XSQZ"
        Me.XSQZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XSQZ.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.XSQZ.Size = New System.Drawing.Size(511, 46)
        Me.XSQZ.TabIndex = 24
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(20, 384)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(89, 20)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "毕业时间"
        '
        'XSLB
        '
        Me.XSLB.BackColor = System.Drawing.Color.Yellow
        Me.XSLB.FormattingEnabled = True
        Me.XSLB.Items.AddRange(New Object() {"在校生", "毕业生"})
        Me.XSLB.Location = New System.Drawing.Point(477, 387)
        Me.XSLB.Name = "XSLB"
        Me.XSLB.Size = New System.Drawing.Size(148, 23)
        Me.XSLB.TabIndex = 22
        Me.XSLB.Text = "在校生"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(403, 390)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(49, 20)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "类别"
        '
        'XSAD
        '
        Me.XSAD.AcceptsReturn = True
        Me.XSAD.BackColor = System.Drawing.Color.Yellow
        Me.XSAD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.XSAD.Enabled = False
        Me.XSAD.ForeColor = System.Drawing.Color.FromArgb(255, 0, 255)
        Me.XSAD.Location = New System.Drawing.Point(118, 245)
        Me.XSAD.Margin = New System.Windows.Forms.Padding(4)
        Me.XSAD.MaxLength = 0
        Me.XSAD.Multiline = True
        Me.XSAD.Name = "XSAD"
        Me.XSAD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XSAD.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.XSAD.Size = New System.Drawing.Size(507, 48)
        Me.XSAD.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(21, 259)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(89, 20)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "家庭住址"
        '
        'xsimage
        '
        Me.xsimage.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me.xsimage.Location = New System.Drawing.Point(425, 30)
        Me.xsimage.Name = "xsimage"
        Me.xsimage.Size = New System.Drawing.Size(150, 150)
        Me.xsimage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.xsimage.TabIndex = 18
        Me.xsimage.TabStop = False
        '
        'xsyz
        '
        Me.xsyz.AcceptsReturn = True
        Me.xsyz.BackColor = System.Drawing.Color.Yellow
        Me.xsyz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.xsyz.Enabled = False
        Me.xsyz.ForeColor = System.Drawing.Color.FromArgb(255, 0, 255)
        Me.xsyz.Location = New System.Drawing.Point(118, 162)
        Me.xsyz.Margin = New System.Windows.Forms.Padding(4)
        Me.xsyz.MaxLength = 0
        Me.xsyz.Name = "xsyz"
        Me.xsyz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.xsyz.Size = New System.Drawing.Size(279, 25)
        Me.xsyz.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(21, 167)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(89, 20)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "家长姓名"
        '
        'XSSB
        '
        Me.XSSB.BackColor = System.Drawing.Color.Yellow
        Me.XSSB.FormattingEnabled = True
        Me.XSSB.Items.AddRange(New Object() {"男", "女"})
        Me.XSSB.Location = New System.Drawing.Point(118, 72)
        Me.XSSB.Name = "XSSB"
        Me.XSSB.Size = New System.Drawing.Size(160, 23)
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
        Me.Label5.Location = New System.Drawing.Point(61, 75)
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
        Me.xssy.ForeColor = System.Drawing.Color.FromArgb(255, 0, 255)
        Me.xssy.Location = New System.Drawing.Point(118, 113)
        Me.xssy.Margin = New System.Windows.Forms.Padding(4)
        Me.xssy.MaxLength = 0
        Me.xssy.Name = "xssy"
        Me.xssy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.xssy.Size = New System.Drawing.Size(160, 25)
        Me.xssy.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(60, 118)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(49, 20)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "出生"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(60, 31)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(49, 20)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "姓名"
        '
        'CoBKIM
        '
        Me.CoBKIM.FormattingEnabled = True
        Me.CoBKIM.Location = New System.Drawing.Point(12, 60)
        Me.CoBKIM.Name = "CoBKIM"
        Me.CoBKIM.Size = New System.Drawing.Size(98, 23)
        Me.CoBKIM.TabIndex = 9
        '
        'objpbj
        '
        Me.objpbj.FormattingEnabled = True
        Me.objpbj.Location = New System.Drawing.Point(116, 60)
        Me.objpbj.Name = "objpbj"
        Me.objpbj.Size = New System.Drawing.Size(102, 23)
        Me.objpbj.TabIndex = 10
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.Enabled = False
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(2, 485)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(101, 34)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "(&I)导入信息"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(114, 485)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button3.Size = New System.Drawing.Size(101, 34)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "(&O)导出信息"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(2, 461)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(213, 14)
        Me.ProgressBar1.TabIndex = 11
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(114, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(99, 25)
        Me.TextBox1.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(36, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "毕业年份"
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.BackColor = System.Drawing.SystemColors.Control
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button5.Location = New System.Drawing.Point(2, 527)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button5.Size = New System.Drawing.Size(101, 34)
        Me.Button5.TabIndex = 14
        Me.Button5.Text = "(&P)打印预览"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(115, 538)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(119, 19)
        Me.CheckBox1.TabIndex = 15
        Me.CheckBox1.Text = "打印全班记录"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'MY_BYXSXJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(915, 589)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.objpbj)
        Me.Controls.Add(Me.CoBKIM)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "MY_BYXSXJ"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "录入毕业学生数据"
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.xsimage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MY_JSDANGAN
#Region "Windows 窗体设计器生成的代码 "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents MY_ADD As System.Windows.Forms.Button
    Public WithEvents MY_SAVE As System.Windows.Forms.Button
    Public WithEvents MY_EDIT As System.Windows.Forms.Button
    Public WithEvents MY_CLEA As System.Windows.Forms.Button
    Public WithEvents MY_DELE As System.Windows.Forms.Button
    Public WithEvents TreeView1 As System.Windows.Forms.TreeView
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MY_JSDANGAN))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MY_ADD = New System.Windows.Forms.Button
        Me.MY_SAVE = New System.Windows.Forms.Button
        Me.MY_EDIT = New System.Windows.Forms.Button
        Me.MY_CLEA = New System.Windows.Forms.Button
        Me.MY_DELE = New System.Windows.Forms.Button
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.GKKE = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.XSJL = New System.Windows.Forms.TextBox
        Me.JSJL = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.JXZJ = New System.Windows.Forms.RichTextBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.xqcass = New System.Windows.Forms.ComboBox
        Me.XYDCOMM = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.JXJF = New System.Windows.Forms.RichTextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.XKL2 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.YSL2 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.HGL2 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.PYZUF2 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.XKL1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.YSL1 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.HGL1 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.PYZUF1 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.XKL = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.YSL = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.HGL = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.PYZUF = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.YDKH = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.KEJZZ = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.SHKEJS = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.PBJZR = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.RSCOUN = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.KEZU = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.RJPBJ = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CommonDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.Button3 = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.JSRKNAME = New System.Windows.Forms.ComboBox
        Me.KSRXCASS = New System.Windows.Forms.ComboBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MY_ADD
        '
        Me.MY_ADD.BackColor = System.Drawing.SystemColors.Control
        Me.MY_ADD.Cursor = System.Windows.Forms.Cursors.Default
        Me.MY_ADD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MY_ADD.Location = New System.Drawing.Point(25, 22)
        Me.MY_ADD.Margin = New System.Windows.Forms.Padding(4)
        Me.MY_ADD.Name = "MY_ADD"
        Me.MY_ADD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MY_ADD.Size = New System.Drawing.Size(119, 34)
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
        Me.MY_SAVE.Location = New System.Drawing.Point(326, 22)
        Me.MY_SAVE.Margin = New System.Windows.Forms.Padding(4)
        Me.MY_SAVE.Name = "MY_SAVE"
        Me.MY_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MY_SAVE.Size = New System.Drawing.Size(119, 34)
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
        Me.MY_EDIT.Location = New System.Drawing.Point(171, 22)
        Me.MY_EDIT.Margin = New System.Windows.Forms.Padding(4)
        Me.MY_EDIT.Name = "MY_EDIT"
        Me.MY_EDIT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MY_EDIT.Size = New System.Drawing.Size(119, 34)
        Me.MY_EDIT.TabIndex = 4
        Me.MY_EDIT.Text = "(&E)编辑"
        Me.MY_EDIT.UseVisualStyleBackColor = False
        '
        'MY_CLEA
        '
        Me.MY_CLEA.BackColor = System.Drawing.SystemColors.Control
        Me.MY_CLEA.Cursor = System.Windows.Forms.Cursors.Default
        Me.MY_CLEA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MY_CLEA.Location = New System.Drawing.Point(636, 22)
        Me.MY_CLEA.Margin = New System.Windows.Forms.Padding(4)
        Me.MY_CLEA.Name = "MY_CLEA"
        Me.MY_CLEA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MY_CLEA.Size = New System.Drawing.Size(119, 34)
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
        Me.MY_DELE.Location = New System.Drawing.Point(485, 22)
        Me.MY_DELE.Margin = New System.Windows.Forms.Padding(4)
        Me.MY_DELE.Name = "MY_DELE"
        Me.MY_DELE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MY_DELE.Size = New System.Drawing.Size(119, 34)
        Me.MY_DELE.TabIndex = 2
        Me.MY_DELE.Text = "(&D)删除记录"
        Me.MY_DELE.UseVisualStyleBackColor = False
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
        Me.TreeView1.Location = New System.Drawing.Point(11, 86)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 1
        Me.TreeView1.Size = New System.Drawing.Size(181, 367)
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
        Me.Frame1.Location = New System.Drawing.Point(272, 482)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(771, 73)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "操作框"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.GKKE)
        Me.Frame2.Controls.Add(Me.Label27)
        Me.Frame2.Controls.Add(Me.XSJL)
        Me.Frame2.Controls.Add(Me.JSJL)
        Me.Frame2.Controls.Add(Me.Label26)
        Me.Frame2.Controls.Add(Me.Label25)
        Me.Frame2.Controls.Add(Me.JXZJ)
        Me.Frame2.Controls.Add(Me.xqcass)
        Me.Frame2.Controls.Add(Me.XYDCOMM)
        Me.Frame2.Controls.Add(Me.Label23)
        Me.Frame2.Controls.Add(Me.JXJF)
        Me.Frame2.Controls.Add(Me.Label22)
        Me.Frame2.Controls.Add(Me.Label21)
        Me.Frame2.Controls.Add(Me.Label20)
        Me.Frame2.Controls.Add(Me.XKL2)
        Me.Frame2.Controls.Add(Me.Label16)
        Me.Frame2.Controls.Add(Me.YSL2)
        Me.Frame2.Controls.Add(Me.Label17)
        Me.Frame2.Controls.Add(Me.HGL2)
        Me.Frame2.Controls.Add(Me.Label18)
        Me.Frame2.Controls.Add(Me.PYZUF2)
        Me.Frame2.Controls.Add(Me.Label19)
        Me.Frame2.Controls.Add(Me.XKL1)
        Me.Frame2.Controls.Add(Me.Label12)
        Me.Frame2.Controls.Add(Me.YSL1)
        Me.Frame2.Controls.Add(Me.Label13)
        Me.Frame2.Controls.Add(Me.HGL1)
        Me.Frame2.Controls.Add(Me.Label14)
        Me.Frame2.Controls.Add(Me.PYZUF1)
        Me.Frame2.Controls.Add(Me.Label15)
        Me.Frame2.Controls.Add(Me.XKL)
        Me.Frame2.Controls.Add(Me.Label11)
        Me.Frame2.Controls.Add(Me.YSL)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.HGL)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.PYZUF)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.YDKH)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.KEJZZ)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.SHKEJS)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.PBJZR)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.RSCOUN)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.KEZU)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.RJPBJ)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(210, 20)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(929, 454)
        Me.Frame2.TabIndex = 8
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "输入框"
        '
        'GKKE
        '
        Me.GKKE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GKKE.Location = New System.Drawing.Point(70, 73)
        Me.GKKE.Name = "GKKE"
        Me.GKKE.Size = New System.Drawing.Size(370, 25)
        Me.GKKE.TabIndex = 28
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(3, 76)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(55, 15)
        Me.Label27.TabIndex = 49
        Me.Label27.Text = "公开课"
        '
        'XSJL
        '
        Me.XSJL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.XSJL.Location = New System.Drawing.Point(226, 262)
        Me.XSJL.Multiline = True
        Me.XSJL.Name = "XSJL"
        Me.XSJL.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.XSJL.Size = New System.Drawing.Size(187, 182)
        Me.XSJL.TabIndex = 48
        '
        'JSJL
        '
        Me.JSJL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.JSJL.Location = New System.Drawing.Point(19, 262)
        Me.JSJL.Multiline = True
        Me.JSJL.Name = "JSJL"
        Me.JSJL.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.JSJL.Size = New System.Drawing.Size(187, 182)
        Me.JSJL.TabIndex = 47
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(208, 28)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(39, 15)
        Me.Label26.TabIndex = 46
        Me.Label26.Text = "学期"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(3, 33)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(55, 15)
        Me.Label25.TabIndex = 25
        Me.Label25.Text = "学年度"
        '
        'JXZJ
        '
        Me.JXZJ.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.JXZJ.ContextMenuStrip = Me.ContextMenuStrip1
        Me.JXZJ.Location = New System.Drawing.Point(682, 262)
        Me.JXZJ.Name = "JXZJ"
        Me.JXZJ.Size = New System.Drawing.Size(227, 171)
        Me.JXZJ.TabIndex = 45
        Me.JXZJ.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(187, 100)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(186, 24)
        Me.ToolStripMenuItem1.Text = "剪切"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(186, 24)
        Me.ToolStripMenuItem2.Text = "复制"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(186, 24)
        Me.ToolStripMenuItem3.Text = "粘贴"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(186, 24)
        Me.ToolStripMenuItem4.Text = "导入WORD文件"
        '
        'xqcass
        '
        Me.xqcass.AutoCompleteCustomSource.AddRange(New String() {"第一学期", "第二学期"})
        Me.xqcass.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.xqcass.FormattingEnabled = True
        Me.xqcass.Items.AddRange(New Object() {"第一学期", "第二学期"})
        Me.xqcass.Location = New System.Drawing.Point(253, 25)
        Me.xqcass.Name = "xqcass"
        Me.xqcass.Size = New System.Drawing.Size(99, 23)
        Me.xqcass.TabIndex = 22
        Me.xqcass.Text = "第一学期"
        '
        'XYDCOMM
        '
        Me.XYDCOMM.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.XYDCOMM.FormattingEnabled = True
        Me.XYDCOMM.Location = New System.Drawing.Point(71, 28)
        Me.XYDCOMM.Name = "XYDCOMM"
        Me.XYDCOMM.Size = New System.Drawing.Size(123, 23)
        Me.XYDCOMM.TabIndex = 23
        Me.XYDCOMM.Text = "2001-2002"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(730, 234)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(103, 15)
        Me.Label23.TabIndex = 44
        Me.Label23.Text = "学期教学总结"
        '
        'JXJF
        '
        Me.JXJF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.JXJF.ContextMenuStrip = Me.ContextMenuStrip1
        Me.JXJF.Location = New System.Drawing.Point(432, 262)
        Me.JXJF.Name = "JXJF"
        Me.JXJF.Size = New System.Drawing.Size(227, 171)
        Me.JXJF.TabIndex = 43
        Me.JXJF.Text = ""
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(481, 234)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(103, 15)
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "学期教学计划"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(241, 234)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(135, 15)
        Me.Label21.TabIndex = 40
        Me.Label21.Text = "指导学生获奖记录"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(59, 234)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(103, 15)
        Me.Label20.TabIndex = 38
        Me.Label20.Text = "教师获奖记录"
        '
        'XKL2
        '
        Me.XKL2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.XKL2.Location = New System.Drawing.Point(805, 186)
        Me.XKL2.Name = "XKL2"
        Me.XKL2.Size = New System.Drawing.Size(99, 25)
        Me.XKL2.TabIndex = 37
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(731, 186)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 15)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "学困对比"
        '
        'YSL2
        '
        Me.YSL2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.YSL2.Location = New System.Drawing.Point(616, 186)
        Me.YSL2.Name = "YSL2"
        Me.YSL2.Size = New System.Drawing.Size(99, 25)
        Me.YSL2.TabIndex = 35
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(539, 186)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 15)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "优率对比"
        '
        'HGL2
        '
        Me.HGL2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.HGL2.Location = New System.Drawing.Point(434, 186)
        Me.HGL2.Name = "HGL2"
        Me.HGL2.Size = New System.Drawing.Size(99, 25)
        Me.HGL2.TabIndex = 33
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(358, 189)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 15)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "合格对比"
        '
        'PYZUF2
        '
        Me.PYZUF2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PYZUF2.Location = New System.Drawing.Point(253, 186)
        Me.PYZUF2.Name = "PYZUF2"
        Me.PYZUF2.Size = New System.Drawing.Size(99, 25)
        Me.PYZUF2.TabIndex = 31
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(176, 189)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(71, 15)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "平均对比"
        '
        'XKL1
        '
        Me.XKL1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.XKL1.Location = New System.Drawing.Point(805, 148)
        Me.XKL1.Name = "XKL1"
        Me.XKL1.Size = New System.Drawing.Size(99, 25)
        Me.XKL1.TabIndex = 29
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(731, 148)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 15)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "校学困率"
        '
        'YSL1
        '
        Me.YSL1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.YSL1.Location = New System.Drawing.Point(616, 151)
        Me.YSL1.Name = "YSL1"
        Me.YSL1.Size = New System.Drawing.Size(99, 25)
        Me.YSL1.TabIndex = 27
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(539, 151)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 15)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "校优秀率"
        '
        'HGL1
        '
        Me.HGL1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.HGL1.Location = New System.Drawing.Point(434, 148)
        Me.HGL1.Name = "HGL1"
        Me.HGL1.Size = New System.Drawing.Size(99, 25)
        Me.HGL1.TabIndex = 25
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(358, 151)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 15)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "校合格率"
        '
        'PYZUF1
        '
        Me.PYZUF1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PYZUF1.Location = New System.Drawing.Point(253, 148)
        Me.PYZUF1.Name = "PYZUF1"
        Me.PYZUF1.Size = New System.Drawing.Size(99, 25)
        Me.PYZUF1.TabIndex = 23
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(176, 151)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 15)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "校平均分"
        '
        'XKL
        '
        Me.XKL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.XKL.Location = New System.Drawing.Point(805, 110)
        Me.XKL.Name = "XKL"
        Me.XKL.Size = New System.Drawing.Size(99, 25)
        Me.XKL.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(731, 116)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 15)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "学困率"
        '
        'YSL
        '
        Me.YSL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.YSL.Location = New System.Drawing.Point(616, 113)
        Me.YSL.Name = "YSL"
        Me.YSL.Size = New System.Drawing.Size(99, 25)
        Me.YSL.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(544, 113)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 15)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "优秀率"
        '
        'HGL
        '
        Me.HGL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.HGL.Location = New System.Drawing.Point(434, 110)
        Me.HGL.Name = "HGL"
        Me.HGL.Size = New System.Drawing.Size(99, 25)
        Me.HGL.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(358, 110)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 15)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "合格率"
        '
        'PYZUF
        '
        Me.PYZUF.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PYZUF.Location = New System.Drawing.Point(253, 110)
        Me.PYZUF.Name = "PYZUF"
        Me.PYZUF.Size = New System.Drawing.Size(99, 25)
        Me.PYZUF.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(192, 113)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 15)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "平均分"
        '
        'YDKH
        '
        Me.YDKH.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.YDKH.FormattingEnabled = True
        Me.YDKH.Items.AddRange(New Object() {"优秀", "合格", "基本合格", "不合格"})
        Me.YDKH.Location = New System.Drawing.Point(805, 70)
        Me.YDKH.Name = "YDKH"
        Me.YDKH.Size = New System.Drawing.Size(99, 23)
        Me.YDKH.TabIndex = 13
        Me.YDKH.Text = "合格"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(728, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 15)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "年度考核"
        '
        'KEJZZ
        '
        Me.KEJZZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.KEJZZ.Location = New System.Drawing.Point(805, 21)
        Me.KEJZZ.Name = "KEJZZ"
        Me.KEJZZ.Size = New System.Drawing.Size(99, 25)
        Me.KEJZZ.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(740, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 15)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "任职务"
        '
        'SHKEJS
        '
        Me.SHKEJS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SHKEJS.Location = New System.Drawing.Point(70, 148)
        Me.SHKEJS.Name = "SHKEJS"
        Me.SHKEJS.Size = New System.Drawing.Size(99, 25)
        Me.SHKEJS.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(0, 154)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "工作量"
        '
        'PBJZR
        '
        Me.PBJZR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PBJZR.Location = New System.Drawing.Point(513, 73)
        Me.PBJZR.Name = "PBJZR"
        Me.PBJZR.Size = New System.Drawing.Size(202, 25)
        Me.PBJZR.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(452, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "班主任"
        '
        'RSCOUN
        '
        Me.RSCOUN.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RSCOUN.Location = New System.Drawing.Point(71, 183)
        Me.RSCOUN.Name = "RSCOUN"
        Me.RSCOUN.Size = New System.Drawing.Size(99, 25)
        Me.RSCOUN.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(3, 189)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 15)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "学生数"
        '
        'KEZU
        '
        Me.KEZU.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.KEZU.FormattingEnabled = True
        Me.KEZU.Location = New System.Drawing.Point(70, 113)
        Me.KEZU.Name = "KEZU"
        Me.KEZU.Size = New System.Drawing.Size(99, 23)
        Me.KEZU.TabIndex = 3
        Me.KEZU.Text = "数学"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(3, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "任科目"
        '
        'RJPBJ
        '
        Me.RJPBJ.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RJPBJ.Location = New System.Drawing.Point(432, 23)
        Me.RJPBJ.Name = "RJPBJ"
        Me.RJPBJ.Size = New System.Drawing.Size(283, 25)
        Me.RJPBJ.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(358, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "任教班"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(11, 504)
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
        Me.ProgressBar1.Size = New System.Drawing.Size(190, 14)
        Me.ProgressBar1.TabIndex = 11
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.BackColor = System.Drawing.SystemColors.Control
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button5.Location = New System.Drawing.Point(120, 504)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button5.Size = New System.Drawing.Size(101, 34)
        Me.Button5.TabIndex = 12
        Me.Button5.Text = "(&P)打印预览"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(401, 1)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(160, 24)
        Me.Label24.TabIndex = 24
        Me.Label24.Text = "教师业务档案"
        '
        'JSRKNAME
        '
        Me.JSRKNAME.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.JSRKNAME.FormattingEnabled = True
        Me.JSRKNAME.Location = New System.Drawing.Point(26, 48)
        Me.JSRKNAME.Name = "JSRKNAME"
        Me.JSRKNAME.Size = New System.Drawing.Size(144, 25)
        Me.JSRKNAME.TabIndex = 26
        '
        'KSRXCASS
        '
        Me.KSRXCASS.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.KSRXCASS.FormattingEnabled = True
        Me.KSRXCASS.Location = New System.Drawing.Point(26, 9)
        Me.KSRXCASS.Name = "KSRXCASS"
        Me.KSRXCASS.Size = New System.Drawing.Size(144, 25)
        Me.KSRXCASS.TabIndex = 27
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(125, 546)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(89, 19)
        Me.CheckBox1.TabIndex = 28
        Me.CheckBox1.Text = "批量打印"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'MY_JSDANGAN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1167, 573)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.KSRXCASS)
        Me.Controls.Add(Me.JSRKNAME)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "MY_JSDANGAN"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "录入在校教工数据"
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CommonDialog1Open As System.Windows.Forms.OpenFileDialog
    Public WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Public WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents XYDCOMM As System.Windows.Forms.ComboBox
    Friend WithEvents xqcass As System.Windows.Forms.ComboBox
    Friend WithEvents RSCOUN As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents KEZU As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RJPBJ As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents JXZJ As System.Windows.Forms.RichTextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents JXJF As System.Windows.Forms.RichTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents XKL2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents YSL2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents HGL2 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PYZUF2 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents XKL1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents YSL1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents HGL1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents PYZUF1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents XKL As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents YSL As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents HGL As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PYZUF As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents YDKH As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents KEJZZ As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SHKEJS As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PBJZR As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents JSRKNAME As System.Windows.Forms.ComboBox
    Friend WithEvents KSRXCASS As System.Windows.Forms.ComboBox
    Friend WithEvents XSJL As System.Windows.Forms.TextBox
    Friend WithEvents JSJL As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GKKE As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

#End Region
End Class

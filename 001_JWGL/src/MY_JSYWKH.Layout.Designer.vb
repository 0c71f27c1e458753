Partial Class MY_JSYWKH
    Inherits System.Windows.Forms.Form

    'NOTE: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.xqcass = New System.Windows.Forms.ComboBox()
        Me.XYDCOMM = New System.Windows.Forms.ComboBox()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DD = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.D3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SD3 = New System.Windows.Forms.ComboBox()
        Me.D2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SD2 = New System.Windows.Forms.ComboBox()
        Me.D1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SD1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.N8 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.SN8 = New System.Windows.Forms.ComboBox()
        Me.N6 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.SN6 = New System.Windows.Forms.ComboBox()
        Me.N4 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.SN4 = New System.Windows.Forms.ComboBox()
        Me.N7 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.SN7 = New System.Windows.Forms.ComboBox()
        Me.N5 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.SN5 = New System.Windows.Forms.ComboBox()
        Me.NN = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.N2 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SN2 = New System.Windows.Forms.ComboBox()
        Me.N3 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SN3 = New System.Windows.Forms.ComboBox()
        Me.N1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.SN1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Q4 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.SQ4 = New System.Windows.Forms.ComboBox()
        Me.Q6 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.SQ6 = New System.Windows.Forms.ComboBox()
        Me.Q5 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.SQ5 = New System.Windows.Forms.ComboBox()
        Me.QQ = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Q2 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.SQ2 = New System.Windows.Forms.ComboBox()
        Me.Q3 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.SQ3 = New System.Windows.Forms.ComboBox()
        Me.Q1 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.SQ1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.SC6 = New System.Windows.Forms.ComboBox()
        Me.C7 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.C4 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.SC4 = New System.Windows.Forms.ComboBox()
        Me.C6 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.C5 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.SC5 = New System.Windows.Forms.ComboBox()
        Me.CC = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.C2 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.SC2 = New System.Windows.Forms.ComboBox()
        Me.C3 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.SC3 = New System.Windows.Forms.ComboBox()
        Me.C1 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.SC1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.QN3 = New System.Windows.Forms.TextBox()
        Me.LQN3 = New System.Windows.Forms.Label()
        Me.QN2 = New System.Windows.Forms.TextBox()
        Me.LQN2 = New System.Windows.Forms.Label()
        Me.QN1 = New System.Windows.Forms.TextBox()
        Me.LQN1 = New System.Windows.Forms.Label()
        Me.XQ13 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.XQ12 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.XQ11 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.MY_DELE = New System.Windows.Forms.Button()
        Me.MY_SAVE = New System.Windows.Forms.Button()
        Me.MY_EDIT = New System.Windows.Forms.Button()
        Me.MY_ADD = New System.Windows.Forms.Button()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.MY_CLA = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'xqcass
        '
        Me.xqcass.AutoCompleteCustomSource.AddRange(New String() {"第一学期", "第二学期"})
        Me.xqcass.FormattingEnabled = True
        Me.xqcass.Items.AddRange(New Object() {"第一学期", "第二学期"})
        Me.xqcass.Location = New System.Drawing.Point(29, 50)
        Me.xqcass.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.xqcass.Name = "xqcass"
        Me.xqcass.Size = New System.Drawing.Size(121, 23)
        Me.xqcass.TabIndex = 10
        Me.xqcass.Text = "第一学期"
        '
        'XYDCOMM
        '
        Me.XYDCOMM.FormattingEnabled = True
        Me.XYDCOMM.Location = New System.Drawing.Point(29, 12)
        Me.XYDCOMM.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XYDCOMM.Name = "XYDCOMM"
        Me.XYDCOMM.Size = New System.Drawing.Size(121, 23)
        Me.XYDCOMM.TabIndex = 9
        Me.XYDCOMM.Text = "2001-2002"
        '
        'TreeView1
        '
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeView1.CheckBoxes = True
        Me.TreeView1.Font = New System.Drawing.Font("宋体", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TreeView1.FullRowSelect = True
        Me.TreeView1.HideSelection = False
        Me.TreeView1.HotTracking = True
        Me.TreeView1.Indent = 30
        Me.TreeView1.Location = New System.Drawing.Point(19, 91)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.ShowRootLines = False
        Me.TreeView1.Size = New System.Drawing.Size(148, 542)
        Me.TreeView1.TabIndex = 11
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DD)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.D3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.SD3)
        Me.GroupBox1.Controls.Add(Me.D2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.SD2)
        Me.GroupBox1.Controls.Add(Me.D1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.SD1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Red
        Me.GroupBox1.Location = New System.Drawing.Point(189, 38)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(649, 101)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "师德考核"
        '
        'DD
        '
        Me.DD.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.DD.Location = New System.Drawing.Point(543, 61)
        Me.DD.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DD.Name = "DD"
        Me.DD.Size = New System.Drawing.Size(87, 25)
        Me.DD.TabIndex = 13
        Me.DD.Text = "0"
        Me.DD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(483, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 15)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "德计分"
        '
        'D3
        '
        Me.D3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.D3.Location = New System.Drawing.Point(543, 22)
        Me.D3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.D3.Name = "D3"
        Me.D3.Size = New System.Drawing.Size(87, 25)
        Me.D3.TabIndex = 11
        Me.D3.Text = "0"
        Me.D3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(499, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 15)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "分值"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(329, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 15)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "遵纪守法"
        '
        'SD3
        '
        Me.SD3.FormattingEnabled = True
        Me.SD3.Items.AddRange(New Object() {"优", "良", "中", "差"})
        Me.SD3.Location = New System.Drawing.Point(411, 22)
        Me.SD3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SD3.Name = "SD3"
        Me.SD3.Size = New System.Drawing.Size(72, 23)
        Me.SD3.TabIndex = 8
        Me.SD3.Text = "优"
        '
        'D2
        '
        Me.D2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.D2.Location = New System.Drawing.Point(229, 59)
        Me.D2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.D2.Name = "D2"
        Me.D2.Size = New System.Drawing.Size(87, 25)
        Me.D2.TabIndex = 7
        Me.D2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(184, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "分值"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(15, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 15)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "师德师风"
        '
        'SD2
        '
        Me.SD2.FormattingEnabled = True
        Me.SD2.Items.AddRange(New Object() {"优", "良", "中", "差"})
        Me.SD2.Location = New System.Drawing.Point(97, 58)
        Me.SD2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SD2.Name = "SD2"
        Me.SD2.Size = New System.Drawing.Size(72, 23)
        Me.SD2.TabIndex = 4
        Me.SD2.Text = "优"
        '
        'D1
        '
        Me.D1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.D1.Location = New System.Drawing.Point(229, 22)
        Me.D1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.D1.Name = "D1"
        Me.D1.Size = New System.Drawing.Size(87, 25)
        Me.D1.TabIndex = 3
        Me.D1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(184, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "分值"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(15, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "思想政治"
        '
        'SD1
        '
        Me.SD1.FormattingEnabled = True
        Me.SD1.Items.AddRange(New Object() {"优", "良", "中", "差"})
        Me.SD1.Location = New System.Drawing.Point(97, 22)
        Me.SD1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SD1.Name = "SD1"
        Me.SD1.Size = New System.Drawing.Size(72, 23)
        Me.SD1.TabIndex = 0
        Me.SD1.Text = "优"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.N8)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.SN8)
        Me.GroupBox2.Controls.Add(Me.N6)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.SN6)
        Me.GroupBox2.Controls.Add(Me.N4)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.SN4)
        Me.GroupBox2.Controls.Add(Me.N7)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.SN7)
        Me.GroupBox2.Controls.Add(Me.N5)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.SN5)
        Me.GroupBox2.Controls.Add(Me.NN)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.N2)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.SN2)
        Me.GroupBox2.Controls.Add(Me.N3)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.SN3)
        Me.GroupBox2.Controls.Add(Me.N1)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.SN1)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Red
        Me.GroupBox2.Location = New System.Drawing.Point(189, 145)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Size = New System.Drawing.Size(649, 192)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "能力考核"
        '
        'N8
        '
        Me.N8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.N8.Location = New System.Drawing.Point(543, 131)
        Me.N8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.N8.Name = "N8"
        Me.N8.Size = New System.Drawing.Size(87, 25)
        Me.N8.TabIndex = 33
        Me.N8.Text = "0"
        Me.N8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(499, 132)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 15)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "分值"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(329, 132)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(71, 15)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "教研情况"
        '
        'SN8
        '
        Me.SN8.FormattingEnabled = True
        Me.SN8.Items.AddRange(New Object() {"优", "良", "中", "差"})
        Me.SN8.Location = New System.Drawing.Point(411, 128)
        Me.SN8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SN8.Name = "SN8"
        Me.SN8.Size = New System.Drawing.Size(72, 23)
        Me.SN8.TabIndex = 30
        Me.SN8.Text = "优"
        '
        'N6
        '
        Me.N6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.N6.Location = New System.Drawing.Point(543, 94)
        Me.N6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.N6.Name = "N6"
        Me.N6.Size = New System.Drawing.Size(87, 25)
        Me.N6.TabIndex = 29
        Me.N6.Text = "0"
        Me.N6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(499, 98)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(39, 15)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "分值"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(329, 98)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 15)
        Me.Label22.TabIndex = 27
        Me.Label22.Text = "第二课堂"
        '
        'SN6
        '
        Me.SN6.FormattingEnabled = True
        Me.SN6.Items.AddRange(New Object() {"优", "良", "中", "差"})
        Me.SN6.Location = New System.Drawing.Point(411, 94)
        Me.SN6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SN6.Name = "SN6"
        Me.SN6.Size = New System.Drawing.Size(72, 23)
        Me.SN6.TabIndex = 26
        Me.SN6.Text = "优"
        '
        'N4
        '
        Me.N4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.N4.Location = New System.Drawing.Point(543, 60)
        Me.N4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.N4.Name = "N4"
        Me.N4.Size = New System.Drawing.Size(87, 25)
        Me.N4.TabIndex = 25
        Me.N4.Text = "0"
        Me.N4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(499, 62)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(39, 15)
        Me.Label23.TabIndex = 24
        Me.Label23.Text = "分值"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(329, 61)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(71, 15)
        Me.Label24.TabIndex = 23
        Me.Label24.Text = "备课情况"
        '
        'SN4
        '
        Me.SN4.FormattingEnabled = True
        Me.SN4.Items.AddRange(New Object() {"优", "良", "中", "差"})
        Me.SN4.Location = New System.Drawing.Point(411, 58)
        Me.SN4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SN4.Name = "SN4"
        Me.SN4.Size = New System.Drawing.Size(72, 23)
        Me.SN4.TabIndex = 22
        Me.SN4.Text = "优"
        '
        'N7
        '
        Me.N7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.N7.Location = New System.Drawing.Point(229, 130)
        Me.N7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.N7.Name = "N7"
        Me.N7.Size = New System.Drawing.Size(87, 25)
        Me.N7.TabIndex = 21
        Me.N7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(184, 132)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 15)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "分值"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(15, 131)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 15)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "班主任能"
        '
        'SN7
        '
        Me.SN7.FormattingEnabled = True
        Me.SN7.Items.AddRange(New Object() {"优", "良", "中", "差"})
        Me.SN7.Location = New System.Drawing.Point(97, 128)
        Me.SN7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SN7.Name = "SN7"
        Me.SN7.Size = New System.Drawing.Size(72, 23)
        Me.SN7.TabIndex = 18
        Me.SN7.Text = "优"
        '
        'N5
        '
        Me.N5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.N5.Location = New System.Drawing.Point(229, 92)
        Me.N5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.N5.Name = "N5"
        Me.N5.Size = New System.Drawing.Size(87, 25)
        Me.N5.TabIndex = 17
        Me.N5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(184, 96)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 15)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "分值"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Blue
        Me.Label18.Location = New System.Drawing.Point(15, 96)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 15)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "公开课质"
        '
        'SN5
        '
        Me.SN5.FormattingEnabled = True
        Me.SN5.Items.AddRange(New Object() {"优", "良", "中", "差"})
        Me.SN5.Location = New System.Drawing.Point(97, 92)
        Me.SN5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SN5.Name = "SN5"
        Me.SN5.Size = New System.Drawing.Size(72, 23)
        Me.SN5.TabIndex = 14
        Me.SN5.Text = "优"
        '
        'NN
        '
        Me.NN.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NN.Location = New System.Drawing.Point(543, 162)
        Me.NN.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.NN.Name = "NN"
        Me.NN.Size = New System.Drawing.Size(87, 25)
        Me.NN.TabIndex = 13
        Me.NN.Text = "0"
        Me.NN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(483, 169)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 15)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "能计分"
        '
        'N2
        '
        Me.N2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.N2.Location = New System.Drawing.Point(543, 22)
        Me.N2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.N2.Name = "N2"
        Me.N2.Size = New System.Drawing.Size(87, 25)
        Me.N2.TabIndex = 11
        Me.N2.Text = "0"
        Me.N2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(499, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 15)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "分值"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(329, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 15)
        Me.Label10.TabIndex = 9
        Me.Label10.Tag = " "
        Me.Label10.Text = "上课计量"
        '
        'SN2
        '
        Me.SN2.FormattingEnabled = True
        Me.SN2.Items.AddRange(New Object() {"超量", "合格", "不足"})
        Me.SN2.Location = New System.Drawing.Point(411, 22)
        Me.SN2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SN2.Name = "SN2"
        Me.SN2.Size = New System.Drawing.Size(72, 23)
        Me.SN2.TabIndex = 8
        Me.SN2.Text = "优"
        '
        'N3
        '
        Me.N3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.N3.Location = New System.Drawing.Point(229, 59)
        Me.N3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.N3.Name = "N3"
        Me.N3.Size = New System.Drawing.Size(87, 25)
        Me.N3.TabIndex = 7
        Me.N3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(184, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 15)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "分值"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(15, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 15)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "社会工作"
        '
        'SN3
        '
        Me.SN3.FormattingEnabled = True
        Me.SN3.Items.AddRange(New Object() {"优", "良", "中", "差"})
        Me.SN3.Location = New System.Drawing.Point(97, 56)
        Me.SN3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SN3.Name = "SN3"
        Me.SN3.Size = New System.Drawing.Size(72, 23)
        Me.SN3.TabIndex = 4
        Me.SN3.Text = "优"
        '
        'N1
        '
        Me.N1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.N1.Location = New System.Drawing.Point(229, 22)
        Me.N1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.N1.Name = "N1"
        Me.N1.Size = New System.Drawing.Size(87, 25)
        Me.N1.TabIndex = 3
        Me.N1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(184, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(39, 15)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "分值"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(15, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 15)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "任务类型"
        '
        'SN1
        '
        Me.SN1.FormattingEnabled = True
        Me.SN1.Items.AddRange(New Object() {"毕业班", "非毕班"})
        Me.SN1.Location = New System.Drawing.Point(97, 22)
        Me.SN1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SN1.Name = "SN1"
        Me.SN1.Size = New System.Drawing.Size(72, 23)
        Me.SN1.TabIndex = 0
        Me.SN1.Text = "毕业班"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Q4)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.SQ4)
        Me.GroupBox3.Controls.Add(Me.Q6)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.SQ6)
        Me.GroupBox3.Controls.Add(Me.Q5)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.SQ5)
        Me.GroupBox3.Controls.Add(Me.QQ)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Q2)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.SQ2)
        Me.GroupBox3.Controls.Add(Me.Q3)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Controls.Add(Me.SQ3)
        Me.GroupBox3.Controls.Add(Me.Q1)
        Me.GroupBox3.Controls.Add(Me.Label40)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Controls.Add(Me.SQ1)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Red
        Me.GroupBox3.Location = New System.Drawing.Point(189, 342)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox3.Size = New System.Drawing.Size(649, 168)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "勤奋考核"
        '
        'Q4
        '
        Me.Q4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Q4.Location = New System.Drawing.Point(543, 52)
        Me.Q4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Q4.Name = "Q4"
        Me.Q4.Size = New System.Drawing.Size(87, 25)
        Me.Q4.TabIndex = 25
        Me.Q4.Text = "0"
        Me.Q4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(499, 60)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(39, 15)
        Me.Label29.TabIndex = 24
        Me.Label29.Text = "分值"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Blue
        Me.Label30.Location = New System.Drawing.Point(329, 61)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(71, 15)
        Me.Label30.TabIndex = 23
        Me.Label30.Text = "培优补差"
        '
        'SQ4
        '
        Me.SQ4.FormattingEnabled = True
        Me.SQ4.Items.AddRange(New Object() {"优", "良", "中", "差"})
        Me.SQ4.Location = New System.Drawing.Point(411, 58)
        Me.SQ4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SQ4.Name = "SQ4"
        Me.SQ4.Size = New System.Drawing.Size(72, 23)
        Me.SQ4.TabIndex = 22
        Me.SQ4.Text = "优"
        '
        'Q6
        '
        Me.Q6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Q6.Location = New System.Drawing.Point(543, 90)
        Me.Q6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Q6.Name = "Q6"
        Me.Q6.Size = New System.Drawing.Size(87, 25)
        Me.Q6.TabIndex = 21
        Me.Q6.Text = "0"
        Me.Q6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Location = New System.Drawing.Point(499, 98)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(39, 15)
        Me.Label31.TabIndex = 20
        Me.Label31.Text = "分值"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Location = New System.Drawing.Point(329, 98)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(71, 15)
        Me.Label32.TabIndex = 19
        Me.Label32.Text = "学生评价"
        '
        'SQ6
        '
        Me.SQ6.FormattingEnabled = True
        Me.SQ6.Items.AddRange(New Object() {"优", "良", "中", "差"})
        Me.SQ6.Location = New System.Drawing.Point(411, 95)
        Me.SQ6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SQ6.Name = "SQ6"
        Me.SQ6.Size = New System.Drawing.Size(72, 23)
        Me.SQ6.TabIndex = 18
        Me.SQ6.Text = "优"
        '
        'Q5
        '
        Me.Q5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Q5.Location = New System.Drawing.Point(229, 92)
        Me.Q5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Q5.Name = "Q5"
        Me.Q5.Size = New System.Drawing.Size(87, 25)
        Me.Q5.TabIndex = 17
        Me.Q5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Blue
        Me.Label33.Location = New System.Drawing.Point(184, 96)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(39, 15)
        Me.Label33.TabIndex = 16
        Me.Label33.Text = "分值"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(15, 96)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(71, 15)
        Me.Label34.TabIndex = 15
        Me.Label34.Text = "级组评价"
        '
        'SQ5
        '
        Me.SQ5.FormattingEnabled = True
        Me.SQ5.Items.AddRange(New Object() {"优", "良", "中", "差"})
        Me.SQ5.Location = New System.Drawing.Point(97, 92)
        Me.SQ5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SQ5.Name = "SQ5"
        Me.SQ5.Size = New System.Drawing.Size(72, 23)
        Me.SQ5.TabIndex = 14
        Me.SQ5.Text = "优"
        '
        'QQ
        '
        Me.QQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.QQ.Location = New System.Drawing.Point(543, 129)
        Me.QQ.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.QQ.Name = "QQ"
        Me.QQ.Size = New System.Drawing.Size(87, 25)
        Me.QQ.TabIndex = 13
        Me.QQ.Text = "0"
        Me.QQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Red
        Me.Label35.Location = New System.Drawing.Point(483, 135)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(55, 15)
        Me.Label35.TabIndex = 12
        Me.Label35.Text = "勤计分"
        '
        'Q2
        '
        Me.Q2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Q2.Location = New System.Drawing.Point(543, 19)
        Me.Q2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Q2.Name = "Q2"
        Me.Q2.Size = New System.Drawing.Size(87, 25)
        Me.Q2.TabIndex = 11
        Me.Q2.Text = "0"
        Me.Q2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Blue
        Me.Label36.Location = New System.Drawing.Point(499, 25)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(39, 15)
        Me.Label36.TabIndex = 10
        Me.Label36.Text = "分值"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(329, 25)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(71, 15)
        Me.Label37.TabIndex = 9
        Me.Label37.Tag = " "
        Me.Label37.Text = "领导评价"
        '
        'SQ2
        '
        Me.SQ2.FormattingEnabled = True
        Me.SQ2.Items.AddRange(New Object() {"优", "良", "中", "差"})
        Me.SQ2.Location = New System.Drawing.Point(411, 22)
        Me.SQ2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SQ2.Name = "SQ2"
        Me.SQ2.Size = New System.Drawing.Size(72, 23)
        Me.SQ2.TabIndex = 8
        Me.SQ2.Text = "优"
        '
        'Q3
        '
        Me.Q3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Q3.Location = New System.Drawing.Point(229, 59)
        Me.Q3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Q3.Name = "Q3"
        Me.Q3.Size = New System.Drawing.Size(87, 25)
        Me.Q3.TabIndex = 7
        Me.Q3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Blue
        Me.Label38.Location = New System.Drawing.Point(184, 61)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(39, 15)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "分值"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Blue
        Me.Label39.Location = New System.Drawing.Point(15, 60)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(71, 15)
        Me.Label39.TabIndex = 5
        Me.Label39.Text = "科组评价"
        '
        'SQ3
        '
        Me.SQ3.FormattingEnabled = True
        Me.SQ3.Items.AddRange(New Object() {"优", "良", "中", "差"})
        Me.SQ3.Location = New System.Drawing.Point(97, 56)
        Me.SQ3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SQ3.Name = "SQ3"
        Me.SQ3.Size = New System.Drawing.Size(72, 23)
        Me.SQ3.TabIndex = 4
        Me.SQ3.Text = "优"
        '
        'Q1
        '
        Me.Q1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Q1.Location = New System.Drawing.Point(229, 22)
        Me.Q1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Q1.Name = "Q1"
        Me.Q1.Size = New System.Drawing.Size(87, 25)
        Me.Q1.TabIndex = 3
        Me.Q1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Blue
        Me.Label40.Location = New System.Drawing.Point(184, 25)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(39, 15)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "分值"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Blue
        Me.Label41.Location = New System.Drawing.Point(15, 25)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(71, 15)
        Me.Label41.TabIndex = 1
        Me.Label41.Text = "出勤情况"
        '
        'SQ1
        '
        Me.SQ1.FormattingEnabled = True
        Me.SQ1.Items.AddRange(New Object() {"优", "良", "中", "差"})
        Me.SQ1.Location = New System.Drawing.Point(97, 22)
        Me.SQ1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SQ1.Name = "SQ1"
        Me.SQ1.Size = New System.Drawing.Size(72, 23)
        Me.SQ1.TabIndex = 0
        Me.SQ1.Text = "优"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.SC6)
        Me.GroupBox4.Controls.Add(Me.C7)
        Me.GroupBox4.Controls.Add(Me.Label51)
        Me.GroupBox4.Controls.Add(Me.C4)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.SC4)
        Me.GroupBox4.Controls.Add(Me.C6)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.C5)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.Label43)
        Me.GroupBox4.Controls.Add(Me.SC5)
        Me.GroupBox4.Controls.Add(Me.CC)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.C2)
        Me.GroupBox4.Controls.Add(Me.Label45)
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.GroupBox4.Controls.Add(Me.SC2)
        Me.GroupBox4.Controls.Add(Me.C3)
        Me.GroupBox4.Controls.Add(Me.Label47)
        Me.GroupBox4.Controls.Add(Me.Label48)
        Me.GroupBox4.Controls.Add(Me.SC3)
        Me.GroupBox4.Controls.Add(Me.C1)
        Me.GroupBox4.Controls.Add(Me.Label49)
        Me.GroupBox4.Controls.Add(Me.Label50)
        Me.GroupBox4.Controls.Add(Me.SC1)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Red
        Me.GroupBox4.Location = New System.Drawing.Point(189, 516)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox4.Size = New System.Drawing.Size(649, 168)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "成绩考核"
        '
        'SC6
        '
        Me.SC6.FormattingEnabled = True
        Me.SC6.Items.AddRange(New Object() {"", "国一等", "国二等", "国三等", "省一等", "省二等", "省三等", "市一等", "市二等", "市三等", "县一等", "县二等", "县三等"})
        Me.SC6.Location = New System.Drawing.Point(411, 96)
        Me.SC6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SC6.Name = "SC6"
        Me.SC6.Size = New System.Drawing.Size(72, 23)
        Me.SC6.TabIndex = 28
        Me.SC6.Text = "国一等"
        '
        'C7
        '
        Me.C7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C7.Location = New System.Drawing.Point(229, 129)
        Me.C7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.C7.Name = "C7"
        Me.C7.Size = New System.Drawing.Size(87, 25)
        Me.C7.TabIndex = 27
        Me.C7.Text = "0"
        Me.C7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Blue
        Me.Label51.Location = New System.Drawing.Point(152, 135)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(71, 15)
        Me.Label51.TabIndex = 26
        Me.Label51.Text = "其他加分"
        '
        'C4
        '
        Me.C4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C4.Location = New System.Drawing.Point(543, 60)
        Me.C4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.C4.Name = "C4"
        Me.C4.Size = New System.Drawing.Size(87, 25)
        Me.C4.TabIndex = 25
        Me.C4.Text = "0"
        Me.C4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(499, 62)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(39, 15)
        Me.Label25.TabIndex = 24
        Me.Label25.Text = "分值"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(329, 61)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 15)
        Me.Label26.TabIndex = 23
        Me.Label26.Text = "学困率"
        '
        'SC4
        '
        Me.SC4.FormattingEnabled = True
        Me.SC4.Items.AddRange(New Object() {"一等奖", "二等奖", "三等奖", "四等奖"})
        Me.SC4.Location = New System.Drawing.Point(411, 58)
        Me.SC4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SC4.Name = "SC4"
        Me.SC4.Size = New System.Drawing.Size(72, 23)
        Me.SC4.TabIndex = 22
        Me.SC4.Text = "一等奖"
        '
        'C6
        '
        Me.C6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C6.Location = New System.Drawing.Point(543, 92)
        Me.C6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.C6.Name = "C6"
        Me.C6.Size = New System.Drawing.Size(87, 25)
        Me.C6.TabIndex = 21
        Me.C6.Text = "0"
        Me.C6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(499, 101)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(39, 15)
        Me.Label27.TabIndex = 20
        Me.Label27.Text = "分值"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(329, 98)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(71, 15)
        Me.Label28.TabIndex = 19
        Me.Label28.Text = "竞赛加分"
        '
        'C5
        '
        Me.C5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C5.Location = New System.Drawing.Point(229, 92)
        Me.C5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.C5.Name = "C5"
        Me.C5.Size = New System.Drawing.Size(87, 25)
        Me.C5.TabIndex = 17
        Me.C5.Text = "0"
        Me.C5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Blue
        Me.Label42.Location = New System.Drawing.Point(184, 96)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(39, 15)
        Me.Label42.TabIndex = 16
        Me.Label42.Text = "分值"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Blue
        Me.Label43.Location = New System.Drawing.Point(15, 96)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(71, 15)
        Me.Label43.TabIndex = 15
        Me.Label43.Text = "论文加分"
        '
        'SC5
        '
        Me.SC5.FormattingEnabled = True
        Me.SC5.Items.AddRange(New Object() {"", "国一等", "国二等", "国三等", "省一等", "省二等", "省三等", "市一等", "市二等", "市三等", "县一等", "县二等", "县三等"})
        Me.SC5.Location = New System.Drawing.Point(97, 92)
        Me.SC5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SC5.Name = "SC5"
        Me.SC5.Size = New System.Drawing.Size(72, 23)
        Me.SC5.TabIndex = 14
        Me.SC5.Text = "国一等"
        '
        'CC
        '
        Me.CC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CC.Location = New System.Drawing.Point(543, 129)
        Me.CC.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CC.Name = "CC"
        Me.CC.Size = New System.Drawing.Size(87, 25)
        Me.CC.TabIndex = 13
        Me.CC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Red
        Me.Label44.Location = New System.Drawing.Point(483, 135)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(55, 15)
        Me.Label44.TabIndex = 12
        Me.Label44.Text = "绩计分"
        '
        'C2
        '
        Me.C2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C2.Location = New System.Drawing.Point(543, 22)
        Me.C2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.C2.Name = "C2"
        Me.C2.Size = New System.Drawing.Size(87, 25)
        Me.C2.TabIndex = 11
        Me.C2.Text = "0"
        Me.C2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Blue
        Me.Label45.Location = New System.Drawing.Point(499, 25)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(39, 15)
        Me.Label45.TabIndex = 10
        Me.Label45.Text = "分值"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Blue
        Me.Label46.Location = New System.Drawing.Point(329, 25)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(55, 15)
        Me.Label46.TabIndex = 9
        Me.Label46.Tag = " "
        Me.Label46.Text = "合格率"
        '
        'SC2
        '
        Me.SC2.FormattingEnabled = True
        Me.SC2.Items.AddRange(New Object() {"一等奖", "二等奖", "三等奖", "四等奖"})
        Me.SC2.Location = New System.Drawing.Point(411, 22)
        Me.SC2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SC2.Name = "SC2"
        Me.SC2.Size = New System.Drawing.Size(72, 23)
        Me.SC2.TabIndex = 8
        Me.SC2.Text = "一等奖"
        '
        'C3
        '
        Me.C3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C3.Location = New System.Drawing.Point(229, 59)
        Me.C3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.C3.Name = "C3"
        Me.C3.Size = New System.Drawing.Size(87, 25)
        Me.C3.TabIndex = 7
        Me.C3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Blue
        Me.Label47.Location = New System.Drawing.Point(184, 61)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(39, 15)
        Me.Label47.TabIndex = 6
        Me.Label47.Text = "分值"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Blue
        Me.Label48.Location = New System.Drawing.Point(15, 60)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(55, 15)
        Me.Label48.TabIndex = 5
        Me.Label48.Text = "优秀率"
        '
        'SC3
        '
        Me.SC3.FormattingEnabled = True
        Me.SC3.Items.AddRange(New Object() {"一等奖", "二等奖", "三等奖", "四等奖"})
        Me.SC3.Location = New System.Drawing.Point(97, 56)
        Me.SC3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SC3.Name = "SC3"
        Me.SC3.Size = New System.Drawing.Size(72, 23)
        Me.SC3.TabIndex = 4
        Me.SC3.Text = "一等奖"
        '
        'C1
        '
        Me.C1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.C1.Location = New System.Drawing.Point(229, 22)
        Me.C1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(87, 25)
        Me.C1.TabIndex = 3
        Me.C1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Blue
        Me.Label49.Location = New System.Drawing.Point(184, 25)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(39, 15)
        Me.Label49.TabIndex = 2
        Me.Label49.Text = "分值"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Blue
        Me.Label50.Location = New System.Drawing.Point(15, 25)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(71, 15)
        Me.Label50.TabIndex = 1
        Me.Label50.Text = "均分情况"
        '
        'SC1
        '
        Me.SC1.FormattingEnabled = True
        Me.SC1.Items.AddRange(New Object() {"一等奖", "二等奖", "三等奖", "四等奖"})
        Me.SC1.Location = New System.Drawing.Point(97, 22)
        Me.SC1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SC1.Name = "SC1"
        Me.SC1.Size = New System.Drawing.Size(72, 23)
        Me.SC1.TabIndex = 0
        Me.SC1.Text = "一等奖"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.QN3)
        Me.GroupBox5.Controls.Add(Me.LQN3)
        Me.GroupBox5.Controls.Add(Me.QN2)
        Me.GroupBox5.Controls.Add(Me.LQN2)
        Me.GroupBox5.Controls.Add(Me.QN1)
        Me.GroupBox5.Controls.Add(Me.LQN1)
        Me.GroupBox5.Controls.Add(Me.XQ13)
        Me.GroupBox5.Controls.Add(Me.Label54)
        Me.GroupBox5.Controls.Add(Me.XQ12)
        Me.GroupBox5.Controls.Add(Me.Label53)
        Me.GroupBox5.Controls.Add(Me.XQ11)
        Me.GroupBox5.Controls.Add(Me.Label52)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Red
        Me.GroupBox5.Location = New System.Drawing.Point(853, 38)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox5.Size = New System.Drawing.Size(277, 331)
        Me.GroupBox5.TabIndex = 16
        Me.GroupBox5.TabStop = False
        '
        'QN3
        '
        Me.QN3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.QN3.ForeColor = System.Drawing.Color.Red
        Me.QN3.Location = New System.Drawing.Point(144, 270)
        Me.QN3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.QN3.Name = "QN3"
        Me.QN3.Size = New System.Drawing.Size(87, 25)
        Me.QN3.TabIndex = 30
        Me.QN3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LQN3
        '
        Me.LQN3.AutoSize = True
        Me.LQN3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LQN3.ForeColor = System.Drawing.Color.Red
        Me.LQN3.Location = New System.Drawing.Point(23, 272)
        Me.LQN3.Name = "LQN3"
        Me.LQN3.Size = New System.Drawing.Size(87, 15)
        Me.LQN3.TabIndex = 29
        Me.LQN3.Text = "全学年总评"
        '
        'QN2
        '
        Me.QN2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.QN2.ForeColor = System.Drawing.Color.Red
        Me.QN2.Location = New System.Drawing.Point(144, 224)
        Me.QN2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.QN2.Name = "QN2"
        Me.QN2.Size = New System.Drawing.Size(87, 25)
        Me.QN2.TabIndex = 28
        Me.QN2.Text = "0"
        Me.QN2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LQN2
        '
        Me.LQN2.AutoSize = True
        Me.LQN2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LQN2.ForeColor = System.Drawing.Color.Red
        Me.LQN2.Location = New System.Drawing.Point(23, 226)
        Me.LQN2.Name = "LQN2"
        Me.LQN2.Size = New System.Drawing.Size(87, 15)
        Me.LQN2.TabIndex = 27
        Me.LQN2.Text = "全学年排名"
        '
        'QN1
        '
        Me.QN1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.QN1.ForeColor = System.Drawing.Color.Red
        Me.QN1.Location = New System.Drawing.Point(144, 178)
        Me.QN1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.QN1.Name = "QN1"
        Me.QN1.Size = New System.Drawing.Size(87, 25)
        Me.QN1.TabIndex = 26
        Me.QN1.Text = "0"
        Me.QN1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LQN1
        '
        Me.LQN1.AutoSize = True
        Me.LQN1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LQN1.ForeColor = System.Drawing.Color.Red
        Me.LQN1.Location = New System.Drawing.Point(23, 180)
        Me.LQN1.Name = "LQN1"
        Me.LQN1.Size = New System.Drawing.Size(87, 15)
        Me.LQN1.TabIndex = 25
        Me.LQN1.Text = "全学年得分"
        '
        'XQ13
        '
        Me.XQ13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XQ13.ForeColor = System.Drawing.Color.Red
        Me.XQ13.Location = New System.Drawing.Point(144, 126)
        Me.XQ13.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XQ13.Name = "XQ13"
        Me.XQ13.Size = New System.Drawing.Size(87, 25)
        Me.XQ13.TabIndex = 18
        Me.XQ13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Blue
        Me.Label54.Location = New System.Drawing.Point(27, 128)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(71, 15)
        Me.Label54.TabIndex = 17
        Me.Label54.Text = "学期等级"
        '
        'XQ12
        '
        Me.XQ12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XQ12.ForeColor = System.Drawing.Color.Red
        Me.XQ12.Location = New System.Drawing.Point(144, 80)
        Me.XQ12.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XQ12.Name = "XQ12"
        Me.XQ12.Size = New System.Drawing.Size(87, 25)
        Me.XQ12.TabIndex = 16
        Me.XQ12.Text = "0"
        Me.XQ12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Blue
        Me.Label53.Location = New System.Drawing.Point(29, 82)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(71, 15)
        Me.Label53.TabIndex = 15
        Me.Label53.Text = "学期排名"
        '
        'XQ11
        '
        Me.XQ11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XQ11.ForeColor = System.Drawing.Color.Red
        Me.XQ11.Location = New System.Drawing.Point(144, 34)
        Me.XQ11.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XQ11.Name = "XQ11"
        Me.XQ11.Size = New System.Drawing.Size(87, 25)
        Me.XQ11.TabIndex = 14
        Me.XQ11.Text = "0"
        Me.XQ11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Blue
        Me.Label52.Location = New System.Drawing.Point(29, 36)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(71, 15)
        Me.Label52.TabIndex = 2
        Me.Label52.Text = "学期得分"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.MY_CLA)
        Me.GroupBox6.Controls.Add(Me.MY_DELE)
        Me.GroupBox6.Controls.Add(Me.MY_SAVE)
        Me.GroupBox6.Controls.Add(Me.MY_EDIT)
        Me.GroupBox6.Controls.Add(Me.MY_ADD)
        Me.GroupBox6.Location = New System.Drawing.Point(858, 372)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox6.Size = New System.Drawing.Size(277, 174)
        Me.GroupBox6.TabIndex = 17
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "操作"
        '
        'MY_DELE
        '
        Me.MY_DELE.Location = New System.Drawing.Point(145, 76)
        Me.MY_DELE.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MY_DELE.Name = "MY_DELE"
        Me.MY_DELE.Size = New System.Drawing.Size(113, 41)
        Me.MY_DELE.TabIndex = 3
        Me.MY_DELE.Text = "删除"
        Me.MY_DELE.UseVisualStyleBackColor = True
        '
        'MY_SAVE
        '
        Me.MY_SAVE.Location = New System.Drawing.Point(27, 75)
        Me.MY_SAVE.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MY_SAVE.Name = "MY_SAVE"
        Me.MY_SAVE.Size = New System.Drawing.Size(113, 41)
        Me.MY_SAVE.TabIndex = 2
        Me.MY_SAVE.Text = "保存"
        Me.MY_SAVE.UseVisualStyleBackColor = True
        '
        'MY_EDIT
        '
        Me.MY_EDIT.Location = New System.Drawing.Point(145, 25)
        Me.MY_EDIT.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MY_EDIT.Name = "MY_EDIT"
        Me.MY_EDIT.Size = New System.Drawing.Size(115, 41)
        Me.MY_EDIT.TabIndex = 1
        Me.MY_EDIT.Text = "编辑"
        Me.MY_EDIT.UseVisualStyleBackColor = True
        '
        'MY_ADD
        '
        Me.MY_ADD.Location = New System.Drawing.Point(27, 25)
        Me.MY_ADD.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MY_ADD.Name = "MY_ADD"
        Me.MY_ADD.Size = New System.Drawing.Size(113, 41)
        Me.MY_ADD.TabIndex = 0
        Me.MY_ADD.Text = "增加"
        Me.MY_ADD.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Red
        Me.Label61.Location = New System.Drawing.Point(465, 12)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(210, 24)
        Me.Label61.TabIndex = 18
        Me.Label61.Text = "教师业务考核操作"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(948, 2)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(113, 39)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "计算考核结果"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(869, 573)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(117, 46)
        Me.Button2.TabIndex = 20
        Me.Button2.Text = "打印报表"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(1003, 573)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(127, 48)
        Me.Button3.TabIndex = 21
        Me.Button3.Text = "打印个人考核表"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(1004, 639)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(119, 19)
        Me.CheckBox1.TabIndex = 22
        Me.CheckBox1.Text = "打印全部记录"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(29, 639)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(117, 45)
        Me.Button4.TabIndex = 23
        Me.Button4.Text = "权重参数设置"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'MY_CLA
        '
        Me.MY_CLA.Location = New System.Drawing.Point(27, 121)
        Me.MY_CLA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MY_CLA.Name = "MY_CLA"
        Me.MY_CLA.Size = New System.Drawing.Size(113, 41)
        Me.MY_CLA.TabIndex = 24
        Me.MY_CLA.Text = "取消"
        Me.MY_CLA.UseVisualStyleBackColor = True
        '
        'MY_JSYWKH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1173, 701)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.xqcass)
        Me.Controls.Add(Me.XYDCOMM)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "MY_JSYWKH"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "教师业务考核"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

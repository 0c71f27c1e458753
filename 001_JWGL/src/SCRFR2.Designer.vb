<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SCRFR2
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OBJPB3 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.kscass = New System.Windows.Forms.ComboBox()
        Me.xqcass = New System.Windows.Forms.ComboBox()
        Me.XYDCOMM = New System.Windows.Forms.ComboBox()
        Me.NEJBOX = New System.Windows.Forms.ComboBox()
        Me.XYDCOMM2 = New System.Windows.Forms.ComboBox()
        Me.NEJBOX2 = New System.Windows.Forms.ComboBox()
        Me.kscass2 = New System.Windows.Forms.ComboBox()
        Me.xqcass2 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.选择 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(146, 17)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(114, 111)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "打开原数据源"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(147, 24)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(127, 111)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "打开新数据源"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(27, 169)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 27
        Me.DataGridView1.Size = New System.Drawing.Size(286, 395)
        Me.DataGridView1.TabIndex = 2
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView2.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Location = New System.Drawing.Point(330, 169)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowTemplate.Height = 27
        Me.DataGridView2.Size = New System.Drawing.Size(331, 395)
        Me.DataGridView2.TabIndex = 3
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(1041, 24)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(132, 65)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "生成比较后数据"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(1041, 110)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(132, 50)
        Me.Button4.TabIndex = 46
        Me.Button4.Text = "保存文件"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
        Me.DataGridView3.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Location = New System.Drawing.Point(667, 169)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RowTemplate.Height = 27
        Me.DataGridView3.Size = New System.Drawing.Size(506, 395)
        Me.DataGridView3.TabIndex = 47
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(694, 338)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(449, 34)
        Me.ProgressBar1.TabIndex = 48
        Me.ProgressBar1.Visible = False
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(1068, 571)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 72)
        Me.Button6.TabIndex = 50
        Me.Button6.Text = "打印预览"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(748, 570)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 73)
        Me.Button7.TabIndex = 51
        Me.Button7.Text = "打印字体"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(851, 570)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 72)
        Me.Button8.TabIndex = 52
        Me.Button8.Text = "页面设置"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(127, 580)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(396, 25)
        Me.TextBox1.TabIndex = 53
        Me.TextBox1.Text = "成绩比较表"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 580)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 20)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "打印标题"
        '
        'OBJPB3
        '
        Me.OBJPB3.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.OBJPB3.FormattingEnabled = True
        Me.OBJPB3.Location = New System.Drawing.Point(633, 577)
        Me.OBJPB3.Name = "OBJPB3"
        Me.OBJPB3.Size = New System.Drawing.Size(109, 28)
        Me.OBJPB3.TabIndex = 56
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.Location = New System.Drawing.Point(536, 581)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(89, 20)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "打印班别"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(284, 621)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(183, 21)
        Me.CheckBox1.TabIndex = 57
        Me.CheckBox1.Text = "是否打印学生成绩条"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"70", "80", "90", "100", "110", "120"})
        Me.ComboBox1.Location = New System.Drawing.Point(633, 614)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(109, 28)
        Me.ComboBox1.TabIndex = 58
        Me.ComboBox1.Text = "80"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(536, 616)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 20)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "行高比例"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(960, 571)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 73)
        Me.Button5.TabIndex = 60
        Me.Button5.Text = "选打印机"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(127, 621)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(132, 21)
        Me.CheckBox2.TabIndex = 61
        Me.CheckBox2.Text = "是否显示名次"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'kscass
        '
        Me.kscass.FormattingEnabled = True
        Me.kscass.Location = New System.Drawing.Point(6, 75)
        Me.kscass.Name = "kscass"
        Me.kscass.Size = New System.Drawing.Size(112, 23)
        Me.kscass.TabIndex = 107
        Me.kscass.Text = "中段"
        '
        'xqcass
        '
        Me.xqcass.FormattingEnabled = True
        Me.xqcass.Items.AddRange(New Object() {"第一学期", "第二学期"})
        Me.xqcass.Location = New System.Drawing.Point(6, 46)
        Me.xqcass.Name = "xqcass"
        Me.xqcass.Size = New System.Drawing.Size(115, 23)
        Me.xqcass.TabIndex = 106
        Me.xqcass.Text = "第一学期"
        '
        'XYDCOMM
        '
        Me.XYDCOMM.FormattingEnabled = True
        Me.XYDCOMM.Location = New System.Drawing.Point(6, 17)
        Me.XYDCOMM.Name = "XYDCOMM"
        Me.XYDCOMM.Size = New System.Drawing.Size(115, 23)
        Me.XYDCOMM.TabIndex = 105
        Me.XYDCOMM.Text = "2020-2021"
        '
        'NEJBOX
        '
        Me.NEJBOX.FormattingEnabled = True
        Me.NEJBOX.Items.AddRange(New Object() {"初一", "初二", "初三", "初四", "高一", "高二", "高三", "小一", "小二", "小三", "小四", "小五", "小六"})
        Me.NEJBOX.Location = New System.Drawing.Point(6, 105)
        Me.NEJBOX.Name = "NEJBOX"
        Me.NEJBOX.Size = New System.Drawing.Size(112, 23)
        Me.NEJBOX.TabIndex = 103
        Me.NEJBOX.Text = "初三"
        '
        'XYDCOMM2
        '
        Me.XYDCOMM2.FormattingEnabled = True
        Me.XYDCOMM2.Location = New System.Drawing.Point(6, 24)
        Me.XYDCOMM2.Name = "XYDCOMM2"
        Me.XYDCOMM2.Size = New System.Drawing.Size(105, 23)
        Me.XYDCOMM2.TabIndex = 110
        Me.XYDCOMM2.Text = "2020-2021"
        '
        'NEJBOX2
        '
        Me.NEJBOX2.FormattingEnabled = True
        Me.NEJBOX2.Items.AddRange(New Object() {"初一", "初二", "初三", "初四", "高一", "高二", "高三", "小一", "小二", "小三", "小四", "小五", "小六"})
        Me.NEJBOX2.Location = New System.Drawing.Point(6, 112)
        Me.NEJBOX2.Name = "NEJBOX2"
        Me.NEJBOX2.Size = New System.Drawing.Size(105, 23)
        Me.NEJBOX2.TabIndex = 111
        Me.NEJBOX2.Text = "初三"
        '
        'kscass2
        '
        Me.kscass2.FormattingEnabled = True
        Me.kscass2.Location = New System.Drawing.Point(6, 82)
        Me.kscass2.Name = "kscass2"
        Me.kscass2.Size = New System.Drawing.Size(105, 23)
        Me.kscass2.TabIndex = 113
        Me.kscass2.Text = "中段"
        '
        'xqcass2
        '
        Me.xqcass2.FormattingEnabled = True
        Me.xqcass2.Items.AddRange(New Object() {"第一学期", "第二学期"})
        Me.xqcass2.Location = New System.Drawing.Point(6, 53)
        Me.xqcass2.Name = "xqcass2"
        Me.xqcass2.Size = New System.Drawing.Size(105, 23)
        Me.xqcass2.TabIndex = 114
        Me.xqcass2.Text = "第一学期"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.XYDCOMM2)
        Me.GroupBox1.Controls.Add(Me.kscass2)
        Me.GroupBox1.Controls.Add(Me.NEJBOX2)
        Me.GroupBox1.Controls.Add(Me.xqcass2)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Location = New System.Drawing.Point(330, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(331, 151)
        Me.GroupBox1.TabIndex = 115
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "选择新数据参数"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.XYDCOMM)
        Me.GroupBox3.Controls.Add(Me.xqcass)
        Me.GroupBox3.Controls.Add(Me.kscass)
        Me.GroupBox3.Controls.Add(Me.NEJBOX)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Location = New System.Drawing.Point(33, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(280, 150)
        Me.GroupBox3.TabIndex = 117
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "选择原数据参数"
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView4.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView4.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.选择})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView4.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView4.Location = New System.Drawing.Point(679, 24)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.RowTemplate.Height = 27
        Me.DataGridView4.Size = New System.Drawing.Size(356, 136)
        Me.DataGridView4.TabIndex = 118
        '
        '选择
        '
        Me.选择.HeaderText = "选择"
        Me.选择.Name = "选择"
        Me.选择.Width = 43
        '
        'SCRFR2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1209, 655)
        Me.Controls.Add(Me.DataGridView4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.OBJPB3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.DataGridView3)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "SCRFR2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "二次成绩数据比较"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OBJPB3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents kscass As System.Windows.Forms.ComboBox
    Friend WithEvents xqcass As System.Windows.Forms.ComboBox
    Friend WithEvents XYDCOMM As System.Windows.Forms.ComboBox
    Friend WithEvents NEJBOX As System.Windows.Forms.ComboBox
    Friend WithEvents XYDCOMM2 As System.Windows.Forms.ComboBox
    Friend WithEvents NEJBOX2 As System.Windows.Forms.ComboBox
    Friend WithEvents kscass2 As System.Windows.Forms.ComboBox
    Friend WithEvents xqcass2 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView4 As DataGridView
    Friend WithEvents 选择 As DataGridViewCheckBoxColumn
End Class

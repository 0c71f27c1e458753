<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JSTYPEJKB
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
        Me.XYDCOMM = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.xqcass = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.JSNAME = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.节次 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.星期一 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.星期二 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.星期三 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.星期四 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.星期五 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.星期六 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.星期日 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XYDCOMM
        '
        Me.XYDCOMM.FormattingEnabled = True
        Me.XYDCOMM.Location = New System.Drawing.Point(90, 68)
        Me.XYDCOMM.Name = "XYDCOMM"
        Me.XYDCOMM.Size = New System.Drawing.Size(121, 23)
        Me.XYDCOMM.TabIndex = 0
        Me.XYDCOMM.Text = "2001-2002"
        '
        'xqcass
        '
        Me.xqcass.AutoCompleteCustomSource.AddRange(New String() {"第一学期", "第二学期"})
        Me.xqcass.FormattingEnabled = True
        Me.xqcass.Items.AddRange(New Object() {"第一学期", "第二学期"})
        Me.xqcass.Location = New System.Drawing.Point(280, 68)
        Me.xqcass.Name = "xqcass"
        Me.xqcass.Size = New System.Drawing.Size(121, 23)
        Me.xqcass.TabIndex = 1
        Me.xqcass.Text = "第一学期"
        '
        'JSNAME
        '
        Me.JSNAME.FormattingEnabled = True
        Me.JSNAME.Location = New System.Drawing.Point(470, 68)
        Me.JSNAME.Name = "JSNAME"
        Me.JSNAME.Size = New System.Drawing.Size(121, 23)
        Me.JSNAME.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(20, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "学年度"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(228, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "学期"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(418, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 17)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "教师"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(330, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(210, 24)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "教师课表查询打印"
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(640, 478)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(113, 35)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "查询"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.Font = New System.Drawing.Font("宋体", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(760, 478)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(113, 35)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "打印"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.节次, Me.星期一, Me.星期二, Me.星期三, Me.星期四, Me.星期五, Me.星期六, Me.星期日})
        Me.DataGridView1.Location = New System.Drawing.Point(20, 110)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 27
        Me.DataGridView1.Size = New System.Drawing.Size(853, 318)
        Me.DataGridView1.TabIndex = 12
        '
        '节次
        '
        Me.节次.HeaderText = "节次"
        Me.节次.Name = "节次"
        Me.节次.ReadOnly = True
        Me.节次.FillWeight = 60.0!
        '
        '星期一
        '
        Me.星期一.HeaderText = "星期一"
        Me.星期一.Name = "星期一"
        '
        '星期二
        '
        Me.星期二.HeaderText = "星期二"
        Me.星期二.Name = "星期二"
        '
        '星期三
        '
        Me.星期三.HeaderText = "星期三"
        Me.星期三.Name = "星期三"
        '
        '星期四
        '
        Me.星期四.HeaderText = "星期四"
        Me.星期四.Name = "星期四"
        '
        '星期五
        '
        Me.星期五.HeaderText = "星期五"
        Me.星期五.Name = "星期五"
        '
        '星期六
        '
        Me.星期六.HeaderText = "星期六"
        Me.星期六.Name = "星期六"
        '
        '星期日
        '
        Me.星期日.HeaderText = "星期日"
        Me.星期日.Name = "星期日"
        '
        'JSTYPEJKB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 530)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.JSNAME)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.xqcass)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.XYDCOMM)
        Me.Name = "JSTYPEJKB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "教师课表"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents XYDCOMM As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents xqcass As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents JSNAME As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents 节次 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 星期一 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 星期二 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 星期三 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 星期四 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 星期五 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 星期六 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 星期日 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

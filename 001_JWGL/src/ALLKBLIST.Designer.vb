<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ALLKBLIST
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.xqcass = New System.Windows.Forms.ComboBox()
        Me.XYDCOMM = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.NEJBOX = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.N1 = New System.Windows.Forms.NumericUpDown()
        Me.N2 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.ColumnHeader
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(42, 145)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowTemplate.Height = 27
        Me.DataGridView1.Size = New System.Drawing.Size(1023, 474)
        Me.DataGridView1.TabIndex = 0
        '
        'xqcass
        '
        Me.xqcass.AutoCompleteCustomSource.AddRange(New String() {"第一学期", "第二学期"})
        Me.xqcass.FormattingEnabled = True
        Me.xqcass.Items.AddRange(New Object() {"第一学期", "第二学期"})
        Me.xqcass.Location = New System.Drawing.Point(42, 60)
        Me.xqcass.Name = "xqcass"
        Me.xqcass.Size = New System.Drawing.Size(107, 23)
        Me.xqcass.TabIndex = 21
        Me.xqcass.Text = "第一学期"
        '
        'XYDCOMM
        '
        Me.XYDCOMM.FormattingEnabled = True
        Me.XYDCOMM.Location = New System.Drawing.Point(43, 14)
        Me.XYDCOMM.Name = "XYDCOMM"
        Me.XYDCOMM.Size = New System.Drawing.Size(107, 23)
        Me.XYDCOMM.TabIndex = 20
        Me.XYDCOMM.Text = "2001-2002"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(561, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 70)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "查询"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Location = New System.Drawing.Point(688, 14)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 67)
        Me.Button2.TabIndex = 23
        Me.Button2.Text = "打印"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(946, 18)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 65)
        Me.Button3.TabIndex = 24
        Me.Button3.Text = "导出"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(285, 16)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(103, 19)
        Me.RadioButton1.TabIndex = 25
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "五天简化版"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(285, 61)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(103, 19)
        Me.RadioButton2.TabIndex = 26
        Me.RadioButton2.Text = "五天详细版"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(427, 16)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(103, 19)
        Me.RadioButton3.TabIndex = 27
        Me.RadioButton3.Text = "六天简化版"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(427, 61)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(103, 19)
        Me.RadioButton4.TabIndex = 28
        Me.RadioButton4.Text = "六天详细版"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(819, 16)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 67)
        Me.Button4.TabIndex = 29
        Me.Button4.Text = "页面设置"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'NEJBOX
        '
        Me.NEJBOX.FormattingEnabled = True
        Me.NEJBOX.Location = New System.Drawing.Point(168, 14)
        Me.NEJBOX.Name = "NEJBOX"
        Me.NEJBOX.Size = New System.Drawing.Size(107, 23)
        Me.NEJBOX.TabIndex = 32
        Me.NEJBOX.Text = "初一"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(172, 61)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(97, 19)
        Me.CheckBox1.TabIndex = 33
        Me.CheckBox1.Text = "年级/全校"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(42, 105)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(217, 19)
        Me.CheckBox2.TabIndex = 34
        Me.CheckBox2.Text = "五天简版打印全部/打印部份"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'N1
        '
        Me.N1.Location = New System.Drawing.Point(338, 100)
        Me.N1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N1.Name = "N1"
        Me.N1.Size = New System.Drawing.Size(73, 25)
        Me.N1.TabIndex = 35
        Me.N1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.N1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'N2
        '
        Me.N2.Location = New System.Drawing.Point(452, 100)
        Me.N2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N2.Name = "N2"
        Me.N2.Size = New System.Drawing.Size(73, 25)
        Me.N2.TabIndex = 36
        Me.N2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.N2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(283, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 15)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "范围从"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(421, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 15)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "到"
        '
        'ALLKBLIST
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1089, 631)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.N2)
        Me.Controls.Add(Me.N1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.NEJBOX)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.RadioButton4)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.xqcass)
        Me.Controls.Add(Me.XYDCOMM)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "ALLKBLIST"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "全校课表查询打印"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents xqcass As System.Windows.Forms.ComboBox
    Friend WithEvents XYDCOMM As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents NEJBOX As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents N1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents N2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
    Public WithEvents cmdLogin As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents lblServer As System.Windows.Forms.Label
    Public WithEvents fraLogin As System.Windows.Forms.GroupBox
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cobServer = New System.Windows.Forms.TextBox
        Me.lblServer = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TCPIPT = New System.Windows.Forms.TextBox
        Me.fraLogin = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.tcpButton = New System.Windows.Forms.RadioButton
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.SCEButton = New System.Windows.Forms.RadioButton
        Me.cmdLogin = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.fraLogin.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cobServer
        '
        Me.cobServer.Enabled = False
        Me.cobServer.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cobServer.ForeColor = System.Drawing.Color.Blue
        Me.cobServer.Location = New System.Drawing.Point(5, 54)
        Me.cobServer.Margin = New System.Windows.Forms.Padding(2)
        Me.cobServer.Name = "cobServer"
        Me.cobServer.Size = New System.Drawing.Size(220, 30)
        Me.cobServer.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.cobServer, "示例：202.96.128.25")
        '
        'lblServer
        '
        Me.lblServer.AutoSize = True
        Me.lblServer.BackColor = System.Drawing.SystemColors.Control
        Me.lblServer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServer.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblServer.ForeColor = System.Drawing.Color.Blue
        Me.lblServer.Location = New System.Drawing.Point(5, 22)
        Me.lblServer.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServer.Size = New System.Drawing.Size(169, 20)
        Me.lblServer.TabIndex = 7
        Me.lblServer.Text = "输入服务器IP地址"
        Me.ToolTip1.SetToolTip(Me.lblServer, "示例：202.96.128.25")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(251, 22)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(49, 20)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "端口"
        Me.ToolTip1.SetToolTip(Me.Label1, "必须是教学平台服务器的端口")
        '
        'TCPIPT
        '
        Me.TCPIPT.Enabled = False
        Me.TCPIPT.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TCPIPT.ForeColor = System.Drawing.Color.Blue
        Me.TCPIPT.Location = New System.Drawing.Point(229, 54)
        Me.TCPIPT.Margin = New System.Windows.Forms.Padding(2)
        Me.TCPIPT.Name = "TCPIPT"
        Me.TCPIPT.Size = New System.Drawing.Size(93, 30)
        Me.TCPIPT.TabIndex = 22
        Me.TCPIPT.Text = "8060"
        Me.ToolTip1.SetToolTip(Me.TCPIPT, "示例：必须是教学平台服务器的端口如8001")
        '
        'fraLogin
        '
        Me.fraLogin.AutoSize = True
        Me.fraLogin.BackColor = System.Drawing.SystemColors.Control
        Me.fraLogin.Controls.Add(Me.CheckBox1)
        Me.fraLogin.Controls.Add(Me.TCPIPT)
        Me.fraLogin.Controls.Add(Me.cmdCancel)
        Me.fraLogin.Controls.Add(Me.Label1)
        Me.fraLogin.Controls.Add(Me.tcpButton)
        Me.fraLogin.Controls.Add(Me.ProgressBar1)
        Me.fraLogin.Controls.Add(Me.cobServer)
        Me.fraLogin.Controls.Add(Me.SCEButton)
        Me.fraLogin.Controls.Add(Me.cmdLogin)
        Me.fraLogin.Controls.Add(Me.lblServer)
        Me.fraLogin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraLogin.Location = New System.Drawing.Point(9, 5)
        Me.fraLogin.Margin = New System.Windows.Forms.Padding(5)
        Me.fraLogin.Name = "fraLogin"
        Me.fraLogin.Padding = New System.Windows.Forms.Padding(0)
        Me.fraLogin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraLogin.Size = New System.Drawing.Size(464, 272)
        Me.fraLogin.TabIndex = 2
        Me.fraLogin.TabStop = False
        Me.fraLogin.Text = "连接远程库"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(326, 60)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(120, 19)
        Me.CheckBox1.TabIndex = 23
        Me.CheckBox1.Text = "设置IP和端口"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.AutoSize = True
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(345, 133)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(5)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(101, 55)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "退出(&E)"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'tcpButton
        '
        Me.tcpButton.AutoSize = True
        Me.tcpButton.Location = New System.Drawing.Point(28, 148)
        Me.tcpButton.Margin = New System.Windows.Forms.Padding(5)
        Me.tcpButton.Name = "tcpButton"
        Me.tcpButton.Size = New System.Drawing.Size(103, 19)
        Me.tcpButton.TabIndex = 20
        Me.tcpButton.Text = "远程数据库"
        Me.tcpButton.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(10, 211)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(5)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(436, 38)
        Me.ProgressBar1.TabIndex = 3
        '
        'SCEButton
        '
        Me.SCEButton.AutoSize = True
        Me.SCEButton.Checked = True
        Me.SCEButton.Location = New System.Drawing.Point(28, 105)
        Me.SCEButton.Margin = New System.Windows.Forms.Padding(5)
        Me.SCEButton.Name = "SCEButton"
        Me.SCEButton.Size = New System.Drawing.Size(103, 19)
        Me.SCEButton.TabIndex = 18
        Me.SCEButton.TabStop = True
        Me.SCEButton.Text = "本机数据库"
        Me.SCEButton.UseVisualStyleBackColor = True
        '
        'cmdLogin
        '
        Me.cmdLogin.AutoSize = True
        Me.cmdLogin.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLogin.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLogin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLogin.Location = New System.Drawing.Point(199, 131)
        Me.cmdLogin.Margin = New System.Windows.Forms.Padding(5)
        Me.cmdLogin.Name = "cmdLogin"
        Me.cmdLogin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLogin.Size = New System.Drawing.Size(101, 58)
        Me.cmdLogin.TabIndex = 3
        Me.cmdLogin.Text = "登陆(&L)"
        Me.cmdLogin.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 305)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(459, 70)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "数据库维护"
        '
        'Button7
        '
        Me.Button7.AutoSize = True
        Me.Button7.Location = New System.Drawing.Point(235, 23)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(101, 35)
        Me.Button7.TabIndex = 24
        Me.Button7.Text = "还原数据库"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.AutoSize = True
        Me.Button6.Location = New System.Drawing.Point(353, 23)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(101, 35)
        Me.Button6.TabIndex = 23
        Me.Button6.Text = "备份数据库"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.Location = New System.Drawing.Point(6, 23)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(101, 35)
        Me.Button4.TabIndex = 21
        Me.Button4.Text = "压缩数据库"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.Location = New System.Drawing.Point(119, 23)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(101, 35)
        Me.Button5.TabIndex = 22
        Me.Button5.Text = "修复数据库"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'frmLogin
        '
        Me.AcceptButton = Me.cmdLogin
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(505, 408)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.fraLogin)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "教务管理系统"
        Me.fraLogin.ResumeLayout(False)
        Me.fraLogin.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SCEButton As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Public WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cobServer As System.Windows.Forms.TextBox
    Friend WithEvents tcpButton As System.Windows.Forms.RadioButton
    Friend WithEvents TCPIPT As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
End Class

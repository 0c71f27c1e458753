<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MY_PBJNEW
#Region "Windows 窗体设计器生成的代码 "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'该调用是 Windows 窗体设计器所必需的。
		InitializeComponent()
	End Sub
	'Form 重写 Dispose，以清理组件列表。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows 窗体设计器所必需的
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents MY_ADD As System.Windows.Forms.Button
	Public WithEvents MY_SAVE As System.Windows.Forms.Button
	Public WithEvents MY_EDIT As System.Windows.Forms.Button
	Public WithEvents MY_CLEA As System.Windows.Forms.Button
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	'注意：以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。  不要使用代码编辑器修改它。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MY_PBJNEW))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MY_ADD = New System.Windows.Forms.Button()
        Me.MY_SAVE = New System.Windows.Forms.Button()
        Me.MY_EDIT = New System.Windows.Forms.Button()
        Me.MY_CLEA = New System.Windows.Forms.Button()
        Me.Text2 = New System.Windows.Forms.TextBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MY_ADD
        '
        Me.MY_ADD.BackColor = System.Drawing.SystemColors.Control
        Me.MY_ADD.Cursor = System.Windows.Forms.Cursors.Default
        Me.MY_ADD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MY_ADD.Location = New System.Drawing.Point(12, 31)
        Me.MY_ADD.Margin = New System.Windows.Forms.Padding(4)
        Me.MY_ADD.Name = "MY_ADD"
        Me.MY_ADD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MY_ADD.Size = New System.Drawing.Size(119, 51)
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
        Me.MY_SAVE.Location = New System.Drawing.Point(12, 90)
        Me.MY_SAVE.Margin = New System.Windows.Forms.Padding(4)
        Me.MY_SAVE.Name = "MY_SAVE"
        Me.MY_SAVE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MY_SAVE.Size = New System.Drawing.Size(119, 51)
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
        Me.MY_EDIT.Size = New System.Drawing.Size(119, 51)
        Me.MY_EDIT.TabIndex = 4
        Me.MY_EDIT.Text = "(&E)编辑"
        Me.MY_EDIT.UseVisualStyleBackColor = False
        '
        'MY_CLEA
        '
        Me.MY_CLEA.BackColor = System.Drawing.SystemColors.Control
        Me.MY_CLEA.Cursor = System.Windows.Forms.Cursors.Default
        Me.MY_CLEA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MY_CLEA.Location = New System.Drawing.Point(139, 90)
        Me.MY_CLEA.Margin = New System.Windows.Forms.Padding(4)
        Me.MY_CLEA.Name = "MY_CLEA"
        Me.MY_CLEA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MY_CLEA.Size = New System.Drawing.Size(119, 51)
        Me.MY_CLEA.TabIndex = 3
        Me.MY_CLEA.Text = "(&C)取消"
        Me.MY_CLEA.UseVisualStyleBackColor = False
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.Color.Yellow
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.Enabled = False
        Me.Text2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Text2.Location = New System.Drawing.Point(139, 28)
        Me.Text2.Margin = New System.Windows.Forms.Padding(4)
        Me.Text2.MaxLength = 0
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(119, 25)
        Me.Text2.TabIndex = 1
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
        Me.Frame1.Controls.Add(Me.MY_SAVE)
        Me.Frame1.Controls.Add(Me.MY_ADD)
        Me.Frame1.Controls.Add(Me.MY_CLEA)
        Me.Frame1.Controls.Add(Me.MY_EDIT)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(20, 139)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(289, 158)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "操作框"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Text2)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(20, 13)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(289, 111)
        Me.Frame2.TabIndex = 8
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "输入框"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(135, 64)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(89, 20)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "如:   60"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(22, 33)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(109, 20)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "设置班级数"
        '
        'MY_PBJNEW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(329, 315)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "MY_PBJNEW"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "录入班级"
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Label2 As System.Windows.Forms.Label
#End Region 
End Class

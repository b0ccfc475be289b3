<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Sensor_Level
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.EditConfig_9 = New UserControl.EditConfig_()
        Me.EditConfig_8 = New UserControl.EditConfig_()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.EditConfig_6 = New UserControl.EditConfig_()
        Me.EditConfig_5 = New UserControl.EditConfig_()
        Me.EditConfig_4 = New UserControl.EditConfig_()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.EditConfig_2 = New UserControl.EditConfig_()
        Me.EditConfig_3 = New UserControl.EditConfig_()
        Me.EditConfig_1 = New UserControl.EditConfig_()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.EditConfig_7 = New UserControl.EditConfig_()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(42, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(716, 544)
        Me.Panel1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(12, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(695, 526)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "燃油位传感器"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.CheckBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 164)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(677, 94)
        Me.GroupBox2.TabIndex = 54
        Me.GroupBox2.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.EditConfig_9)
        Me.Panel4.Controls.Add(Me.EditConfig_8)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 22)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(671, 69)
        Me.Panel4.TabIndex = 56
        '
        'EditConfig_9
        '
        Me.EditConfig_9.CName = "延时值"
        Me.EditConfig_9.CNTScale = 1
        Me.EditConfig_9.CNumIncrement = 1.0R
        Me.EditConfig_9.CNumMax = 3600.0R
        Me.EditConfig_9.CNumMin = 0.0R
        Me.EditConfig_9.CNumPoint = 0.0R
        Me.EditConfig_9.CNumRightMove = -30
        Me.EditConfig_9.CRange = "(0-3600)s"
        Me.EditConfig_9.CRangeRightMove = 0
        Me.EditConfig_9.CTrackMax = 3600.0R
        Me.EditConfig_9.CTrackMin = 0.0R
        Me.EditConfig_9.CUnit = "s"
        Me.EditConfig_9.CValue = CType(0, Long)
        Me.EditConfig_9.CView = "CView"
        Me.EditConfig_9.CViewStyle = UserControl.EditConfig_.CVType.CView
        Me.EditConfig_9.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_9.Location = New System.Drawing.Point(6, 34)
        Me.EditConfig_9.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_9.Name = "EditConfig_9"
        Me.EditConfig_9.Size = New System.Drawing.Size(652, 29)
        Me.EditConfig_9.TabIndex = 56
        '
        'EditConfig_8
        '
        Me.EditConfig_8.CName = "阈值"
        Me.EditConfig_8.CNTScale = 1
        Me.EditConfig_8.CNumIncrement = 1.0R
        Me.EditConfig_8.CNumMax = 1000.0R
        Me.EditConfig_8.CNumMin = 0.0R
        Me.EditConfig_8.CNumPoint = 0.0R
        Me.EditConfig_8.CNumRightMove = -30
        Me.EditConfig_8.CRange = "(0-1000)%"
        Me.EditConfig_8.CRangeRightMove = 0
        Me.EditConfig_8.CTrackMax = 1000.0R
        Me.EditConfig_8.CTrackMin = 0.0R
        Me.EditConfig_8.CUnit = "%"
        Me.EditConfig_8.CValue = CType(0, Long)
        Me.EditConfig_8.CView = "CView"
        Me.EditConfig_8.CViewStyle = UserControl.EditConfig_.CVType.CNum
        Me.EditConfig_8.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_8.Location = New System.Drawing.Point(6, 5)
        Me.EditConfig_8.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_8.Name = "EditConfig_8"
        Me.EditConfig_8.Size = New System.Drawing.Size(651, 29)
        Me.EditConfig_8.TabIndex = 56
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.CheckBox3.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox3.Location = New System.Drawing.Point(10, 1)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(82, 18)
        Me.CheckBox3.TabIndex = 55
        Me.CheckBox3.Text = "过低停机"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Panel3)
        Me.GroupBox6.Controls.Add(Me.CheckBox2)
        Me.GroupBox6.Location = New System.Drawing.Point(9, 390)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(677, 120)
        Me.GroupBox6.TabIndex = 53
        Me.GroupBox6.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.EditConfig_6)
        Me.Panel3.Controls.Add(Me.EditConfig_5)
        Me.Panel3.Controls.Add(Me.EditConfig_4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 22)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(671, 95)
        Me.Panel3.TabIndex = 55
        '
        'EditConfig_6
        '
        Me.EditConfig_6.CName = "最大输出延时"
        Me.EditConfig_6.CNTScale = 1
        Me.EditConfig_6.CNumIncrement = 1.0R
        Me.EditConfig_6.CNumMax = 3600.0R
        Me.EditConfig_6.CNumMin = 0.0R
        Me.EditConfig_6.CNumPoint = 0.0R
        Me.EditConfig_6.CNumRightMove = -30
        Me.EditConfig_6.CRange = "(0-3600)s"
        Me.EditConfig_6.CRangeRightMove = 0
        Me.EditConfig_6.CTrackMax = 3600.0R
        Me.EditConfig_6.CTrackMin = 0.0R
        Me.EditConfig_6.CUnit = "s"
        Me.EditConfig_6.CValue = CType(0, Long)
        Me.EditConfig_6.CView = "CView"
        Me.EditConfig_6.CViewStyle = UserControl.EditConfig_.CVType.CView
        Me.EditConfig_6.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_6.Location = New System.Drawing.Point(6, 63)
        Me.EditConfig_6.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_6.Name = "EditConfig_6"
        Me.EditConfig_6.Size = New System.Drawing.Size(651, 29)
        Me.EditConfig_6.TabIndex = 56
        '
        'EditConfig_5
        '
        Me.EditConfig_5.CName = "关闭"
        Me.EditConfig_5.CNTScale = 1
        Me.EditConfig_5.CNumIncrement = 1.0R
        Me.EditConfig_5.CNumMax = 1000.0R
        Me.EditConfig_5.CNumMin = 0.0R
        Me.EditConfig_5.CNumPoint = 0.0R
        Me.EditConfig_5.CNumRightMove = -30
        Me.EditConfig_5.CRange = "(0-1000)%"
        Me.EditConfig_5.CRangeRightMove = 0
        Me.EditConfig_5.CTrackMax = 1000.0R
        Me.EditConfig_5.CTrackMin = 0.0R
        Me.EditConfig_5.CUnit = "%"
        Me.EditConfig_5.CValue = CType(0, Long)
        Me.EditConfig_5.CView = "CView"
        Me.EditConfig_5.CViewStyle = UserControl.EditConfig_.CVType.CNum
        Me.EditConfig_5.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_5.Location = New System.Drawing.Point(6, 34)
        Me.EditConfig_5.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_5.Name = "EditConfig_5"
        Me.EditConfig_5.Size = New System.Drawing.Size(651, 29)
        Me.EditConfig_5.TabIndex = 56
        '
        'EditConfig_4
        '
        Me.EditConfig_4.CName = "打开"
        Me.EditConfig_4.CNTScale = 1
        Me.EditConfig_4.CNumIncrement = 1.0R
        Me.EditConfig_4.CNumMax = 1000.0R
        Me.EditConfig_4.CNumMin = 0.0R
        Me.EditConfig_4.CNumPoint = 0.0R
        Me.EditConfig_4.CNumRightMove = -30
        Me.EditConfig_4.CRange = "(0-1000)%"
        Me.EditConfig_4.CRangeRightMove = 0
        Me.EditConfig_4.CTrackMax = 1000.0R
        Me.EditConfig_4.CTrackMin = 0.0R
        Me.EditConfig_4.CUnit = "%"
        Me.EditConfig_4.CValue = CType(0, Long)
        Me.EditConfig_4.CView = "CView"
        Me.EditConfig_4.CViewStyle = UserControl.EditConfig_.CVType.CNum
        Me.EditConfig_4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_4.Location = New System.Drawing.Point(6, 5)
        Me.EditConfig_4.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_4.Name = "EditConfig_4"
        Me.EditConfig_4.Size = New System.Drawing.Size(651, 29)
        Me.EditConfig_4.TabIndex = 56
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.CheckBox2.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(10, 0)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(96, 18)
        Me.CheckBox2.TabIndex = 54
        Me.CheckBox2.Text = "燃油泵输出"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel2)
        Me.GroupBox4.Controls.Add(Me.CheckBox1)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 261)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(677, 120)
        Me.GroupBox4.TabIndex = 49
        Me.GroupBox4.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.EditConfig_2)
        Me.Panel2.Controls.Add(Me.EditConfig_3)
        Me.Panel2.Controls.Add(Me.EditConfig_1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 22)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(671, 95)
        Me.Panel2.TabIndex = 56
        '
        'EditConfig_2
        '
        Me.EditConfig_2.CName = "返回值"
        Me.EditConfig_2.CNTScale = 1
        Me.EditConfig_2.CNumIncrement = 1.0R
        Me.EditConfig_2.CNumMax = 1000.0R
        Me.EditConfig_2.CNumMin = 0.0R
        Me.EditConfig_2.CNumPoint = 0.0R
        Me.EditConfig_2.CNumRightMove = -30
        Me.EditConfig_2.CRange = "(0-1000)%"
        Me.EditConfig_2.CRangeRightMove = 0
        Me.EditConfig_2.CTrackMax = 1000.0R
        Me.EditConfig_2.CTrackMin = 0.0R
        Me.EditConfig_2.CUnit = "%"
        Me.EditConfig_2.CValue = CType(0, Long)
        Me.EditConfig_2.CView = "CView"
        Me.EditConfig_2.CViewStyle = UserControl.EditConfig_.CVType.CNum
        Me.EditConfig_2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_2.Location = New System.Drawing.Point(6, 34)
        Me.EditConfig_2.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_2.Name = "EditConfig_2"
        Me.EditConfig_2.Size = New System.Drawing.Size(651, 29)
        Me.EditConfig_2.TabIndex = 56
        '
        'EditConfig_3
        '
        Me.EditConfig_3.CName = "延时值"
        Me.EditConfig_3.CNTScale = 1
        Me.EditConfig_3.CNumIncrement = 1.0R
        Me.EditConfig_3.CNumMax = 3600.0R
        Me.EditConfig_3.CNumMin = 0.0R
        Me.EditConfig_3.CNumPoint = 0.0R
        Me.EditConfig_3.CNumRightMove = -30
        Me.EditConfig_3.CRange = "(0-3600)s"
        Me.EditConfig_3.CRangeRightMove = 0
        Me.EditConfig_3.CTrackMax = 3600.0R
        Me.EditConfig_3.CTrackMin = 0.0R
        Me.EditConfig_3.CUnit = "s"
        Me.EditConfig_3.CValue = CType(0, Long)
        Me.EditConfig_3.CView = "CView"
        Me.EditConfig_3.CViewStyle = UserControl.EditConfig_.CVType.CNum
        Me.EditConfig_3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_3.Location = New System.Drawing.Point(6, 63)
        Me.EditConfig_3.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_3.Name = "EditConfig_3"
        Me.EditConfig_3.Size = New System.Drawing.Size(651, 29)
        Me.EditConfig_3.TabIndex = 56
        '
        'EditConfig_1
        '
        Me.EditConfig_1.CName = "阈值"
        Me.EditConfig_1.CNTScale = 1
        Me.EditConfig_1.CNumIncrement = 1.0R
        Me.EditConfig_1.CNumMax = 1000.0R
        Me.EditConfig_1.CNumMin = 0.0R
        Me.EditConfig_1.CNumPoint = 0.0R
        Me.EditConfig_1.CNumRightMove = -30
        Me.EditConfig_1.CRange = "(0-1000)%"
        Me.EditConfig_1.CRangeRightMove = 0
        Me.EditConfig_1.CTrackMax = 1000.0R
        Me.EditConfig_1.CTrackMin = 0.0R
        Me.EditConfig_1.CUnit = "%"
        Me.EditConfig_1.CValue = CType(0, Long)
        Me.EditConfig_1.CView = "CView"
        Me.EditConfig_1.CViewStyle = UserControl.EditConfig_.CVType.CNum
        Me.EditConfig_1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_1.Location = New System.Drawing.Point(6, 5)
        Me.EditConfig_1.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_1.Name = "EditConfig_1"
        Me.EditConfig_1.Size = New System.Drawing.Size(651, 29)
        Me.EditConfig_1.TabIndex = 56
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.CheckBox1.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(10, 1)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(82, 18)
        Me.CheckBox1.TabIndex = 55
        Me.CheckBox1.Text = "过低警告"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.EditConfig_7)
        Me.GroupBox8.Controls.Add(Me.ComboBox3)
        Me.GroupBox8.Controls.Add(Me.Label3)
        Me.GroupBox8.Controls.Add(Me.Button1)
        Me.GroupBox8.Controls.Add(Me.ComboBox2)
        Me.GroupBox8.Controls.Add(Me.Label1)
        Me.GroupBox8.Controls.Add(Me.ComboBox1)
        Me.GroupBox8.Controls.Add(Me.Label2)
        Me.GroupBox8.Location = New System.Drawing.Point(9, 16)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(677, 141)
        Me.GroupBox8.TabIndex = 44
        Me.GroupBox8.TabStop = False
        '
        'EditConfig_7
        '
        Me.EditConfig_7.CName = "油箱容积"
        Me.EditConfig_7.CNTScale = 1
        Me.EditConfig_7.CNumIncrement = 1.0R
        Me.EditConfig_7.CNumMax = 10000.0R
        Me.EditConfig_7.CNumMin = 0.0R
        Me.EditConfig_7.CNumPoint = 0.0R
        Me.EditConfig_7.CNumRightMove = -30
        Me.EditConfig_7.CRange = "0-10000"
        Me.EditConfig_7.CRangeRightMove = 0
        Me.EditConfig_7.CTrackMax = 10000.0R
        Me.EditConfig_7.CTrackMin = 0.0R
        Me.EditConfig_7.CUnit = "L"
        Me.EditConfig_7.CValue = CType(0, Long)
        Me.EditConfig_7.CView = "CView"
        Me.EditConfig_7.CViewStyle = UserControl.EditConfig_.CVType.CNum
        Me.EditConfig_7.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_7.Location = New System.Drawing.Point(10, 106)
        Me.EditConfig_7.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_7.Name = "EditConfig_7"
        Me.EditConfig_7.Size = New System.Drawing.Size(651, 29)
        Me.EditConfig_7.TabIndex = 57
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(108, 80)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(175, 22)
        Me.ComboBox3.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(10, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 14)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "显示单位"
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.曲线
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(285, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(38, 24)
        Me.Button1.TabIndex = 10
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(108, 50)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(175, 22)
        Me.ComboBox2.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(10, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "曲线类型"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(108, 20)
        Me.ComboBox1.MaxDropDownItems = 25
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(175, 22)
        Me.ComboBox1.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(10, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "开路动作"
        '
        'Frm_Sensor_Level
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(804, 596)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Frm_Sensor_Level"
        Me.Text = "Frm_Sensor_Level"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents EditConfig_5 As UserControl.EditConfig_
    Friend WithEvents EditConfig_3 As UserControl.EditConfig_
    Friend WithEvents EditConfig_4 As UserControl.EditConfig_
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents EditConfig_2 As UserControl.EditConfig_
    Friend WithEvents EditConfig_1 As UserControl.EditConfig_
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EditConfig_6 As UserControl.EditConfig_
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents EditConfig_7 As UserControl.EditConfig_
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents EditConfig_9 As UserControl.EditConfig_
    Friend WithEvents EditConfig_8 As UserControl.EditConfig_
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
End Class

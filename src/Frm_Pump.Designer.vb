<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Pump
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
        Me.components = New System.ComponentModel.Container
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LblV_18 = New System.Windows.Forms.Label
        Me.LblC_18 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LblV_19 = New System.Windows.Forms.Label
        Me.LblC_19 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.LblV_20 = New System.Windows.Forms.Label
        Me.LblC_20 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LblV_26 = New System.Windows.Forms.Label
        Me.LblV_25 = New System.Windows.Forms.Label
        Me.LblC_23 = New System.Windows.Forms.Label
        Me.LblC_26 = New System.Windows.Forms.Label
        Me.LblC_25 = New System.Windows.Forms.Label
        Me.LblV_23 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.LblV_29 = New System.Windows.Forms.Label
        Me.LblV_28 = New System.Windows.Forms.Label
        Me.LblV_27 = New System.Windows.Forms.Label
        Me.LblC_27 = New System.Windows.Forms.Label
        Me.LblC_28 = New System.Windows.Forms.Label
        Me.LblC_29 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox1.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox1.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(440, 310)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "高压泵信息"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel2)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel3)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel6)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 22)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(434, 285)
        Me.FlowLayoutPanel1.TabIndex = 68
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LblV_18)
        Me.Panel1.Controls.Add(Me.LblC_18)
        Me.Panel1.Location = New System.Drawing.Point(0, 2)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(424, 27)
        Me.Panel1.TabIndex = 0
        '
        'LblV_18
        '
        Me.LblV_18.AutoSize = True
        Me.LblV_18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblV_18.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblV_18.Location = New System.Drawing.Point(171, 1)
        Me.LblV_18.Name = "LblV_18"
        Me.LblV_18.Size = New System.Drawing.Size(32, 19)
        Me.LblV_18.TabIndex = 27
        Me.LblV_18.Text = "- - -"
        Me.LblV_18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_18
        '
        Me.LblC_18.AutoSize = True
        Me.LblC_18.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.LblC_18.ForeColor = System.Drawing.Color.Black
        Me.LblC_18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblC_18.Location = New System.Drawing.Point(33, 5)
        Me.LblC_18.Margin = New System.Windows.Forms.Padding(0)
        Me.LblC_18.Name = "LblC_18"
        Me.LblC_18.Size = New System.Drawing.Size(49, 14)
        Me.LblC_18.TabIndex = 29
        Me.LblC_18.Text = "扬  程"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.LblV_19)
        Me.Panel2.Controls.Add(Me.LblC_19)
        Me.Panel2.Location = New System.Drawing.Point(0, 30)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(424, 27)
        Me.Panel2.TabIndex = 0
        '
        'LblV_19
        '
        Me.LblV_19.AutoSize = True
        Me.LblV_19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblV_19.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblV_19.Location = New System.Drawing.Point(171, 1)
        Me.LblV_19.Name = "LblV_19"
        Me.LblV_19.Size = New System.Drawing.Size(32, 19)
        Me.LblV_19.TabIndex = 26
        Me.LblV_19.Text = "- - -"
        Me.LblV_19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_19
        '
        Me.LblC_19.AutoSize = True
        Me.LblC_19.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.LblC_19.ForeColor = System.Drawing.Color.Black
        Me.LblC_19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblC_19.Location = New System.Drawing.Point(33, 5)
        Me.LblC_19.Name = "LblC_19"
        Me.LblC_19.Size = New System.Drawing.Size(77, 14)
        Me.LblC_19.TabIndex = 28
        Me.LblC_19.Text = "高压泵流量"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.LblV_20)
        Me.Panel3.Controls.Add(Me.LblC_20)
        Me.Panel3.Location = New System.Drawing.Point(0, 58)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(424, 27)
        Me.Panel3.TabIndex = 0
        '
        'LblV_20
        '
        Me.LblV_20.AutoSize = True
        Me.LblV_20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblV_20.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblV_20.Location = New System.Drawing.Point(171, 1)
        Me.LblV_20.Name = "LblV_20"
        Me.LblV_20.Size = New System.Drawing.Size(32, 19)
        Me.LblV_20.TabIndex = 26
        Me.LblV_20.Text = "- - -"
        Me.LblV_20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_20
        '
        Me.LblC_20.AutoSize = True
        Me.LblC_20.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.LblC_20.ForeColor = System.Drawing.Color.Black
        Me.LblC_20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblC_20.Location = New System.Drawing.Point(33, 5)
        Me.LblC_20.Name = "LblC_20"
        Me.LblC_20.Size = New System.Drawing.Size(63, 14)
        Me.LblC_20.TabIndex = 28
        Me.LblC_20.Text = "累计流量"
        '
        'Timer1
        '
        Me.Timer1.Interval = 20
        '
        'LblV_26
        '
        Me.LblV_26.AutoSize = True
        Me.LblV_26.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblV_26.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblV_26.Location = New System.Drawing.Point(174, 73)
        Me.LblV_26.Name = "LblV_26"
        Me.LblV_26.Size = New System.Drawing.Size(32, 19)
        Me.LblV_26.TabIndex = 79
        Me.LblV_26.Text = "- - -"
        Me.LblV_26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_25
        '
        Me.LblV_25.AutoSize = True
        Me.LblV_25.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblV_25.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblV_25.Location = New System.Drawing.Point(174, 47)
        Me.LblV_25.Name = "LblV_25"
        Me.LblV_25.Size = New System.Drawing.Size(32, 19)
        Me.LblV_25.TabIndex = 78
        Me.LblV_25.Text = "- - -"
        Me.LblV_25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_23
        '
        Me.LblC_23.AutoSize = True
        Me.LblC_23.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.LblC_23.ForeColor = System.Drawing.Color.Black
        Me.LblC_23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblC_23.Location = New System.Drawing.Point(36, 24)
        Me.LblC_23.Name = "LblC_23"
        Me.LblC_23.Size = New System.Drawing.Size(63, 14)
        Me.LblC_23.TabIndex = 70
        Me.LblC_23.Text = "出水压力"
        '
        'LblC_26
        '
        Me.LblC_26.AutoSize = True
        Me.LblC_26.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.LblC_26.ForeColor = System.Drawing.Color.Black
        Me.LblC_26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblC_26.Location = New System.Drawing.Point(36, 76)
        Me.LblC_26.Name = "LblC_26"
        Me.LblC_26.Size = New System.Drawing.Size(98, 14)
        Me.LblC_26.TabIndex = 73
        Me.LblC_26.Text = "可编程传感器3"
        '
        'LblC_25
        '
        Me.LblC_25.AutoSize = True
        Me.LblC_25.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.LblC_25.ForeColor = System.Drawing.Color.Black
        Me.LblC_25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblC_25.Location = New System.Drawing.Point(36, 50)
        Me.LblC_25.Name = "LblC_25"
        Me.LblC_25.Size = New System.Drawing.Size(98, 14)
        Me.LblC_25.TabIndex = 72
        Me.LblC_25.Text = "可编程传感器2"
        '
        'LblV_23
        '
        Me.LblV_23.AutoSize = True
        Me.LblV_23.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblV_23.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblV_23.Location = New System.Drawing.Point(174, 21)
        Me.LblV_23.Name = "LblV_23"
        Me.LblV_23.Size = New System.Drawing.Size(32, 19)
        Me.LblV_23.TabIndex = 74
        Me.LblV_23.Text = "- - -"
        Me.LblV_23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LblC_23)
        Me.GroupBox2.Controls.Add(Me.LblV_29)
        Me.GroupBox2.Controls.Add(Me.LblV_23)
        Me.GroupBox2.Controls.Add(Me.LblV_28)
        Me.GroupBox2.Controls.Add(Me.LblC_25)
        Me.GroupBox2.Controls.Add(Me.LblV_27)
        Me.GroupBox2.Controls.Add(Me.LblC_26)
        Me.GroupBox2.Controls.Add(Me.LblV_26)
        Me.GroupBox2.Controls.Add(Me.LblC_27)
        Me.GroupBox2.Controls.Add(Me.LblC_29)
        Me.GroupBox2.Controls.Add(Me.LblC_28)
        Me.GroupBox2.Controls.Add(Me.LblV_25)
        Me.GroupBox2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(3, 326)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(440, 187)
        Me.GroupBox2.TabIndex = 80
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "传感器"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.FlowLayoutPanel2.Controls.Add(Me.GroupBox1)
        Me.FlowLayoutPanel2.Controls.Add(Me.GroupBox2)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(233, 12)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(451, 533)
        Me.FlowLayoutPanel2.TabIndex = 81
        '
        'Panel6
        '
        Me.Panel6.Location = New System.Drawing.Point(0, 86)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(424, 27)
        Me.Panel6.TabIndex = 0
        '
        'LblV_29
        '
        Me.LblV_29.AutoSize = True
        Me.LblV_29.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblV_29.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblV_29.Location = New System.Drawing.Point(174, 151)
        Me.LblV_29.Name = "LblV_29"
        Me.LblV_29.Size = New System.Drawing.Size(32, 19)
        Me.LblV_29.TabIndex = 76
        Me.LblV_29.Text = "- - -"
        Me.LblV_29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_28
        '
        Me.LblV_28.AutoSize = True
        Me.LblV_28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblV_28.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblV_28.Location = New System.Drawing.Point(174, 125)
        Me.LblV_28.Name = "LblV_28"
        Me.LblV_28.Size = New System.Drawing.Size(32, 19)
        Me.LblV_28.TabIndex = 75
        Me.LblV_28.Text = "- - -"
        Me.LblV_28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_27
        '
        Me.LblV_27.AutoSize = True
        Me.LblV_27.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LblV_27.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblV_27.Location = New System.Drawing.Point(174, 99)
        Me.LblV_27.Name = "LblV_27"
        Me.LblV_27.Size = New System.Drawing.Size(32, 19)
        Me.LblV_27.TabIndex = 77
        Me.LblV_27.Text = "- - -"
        Me.LblV_27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_27
        '
        Me.LblC_27.AutoSize = True
        Me.LblC_27.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.LblC_27.ForeColor = System.Drawing.Color.Black
        Me.LblC_27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblC_27.Location = New System.Drawing.Point(36, 102)
        Me.LblC_27.Name = "LblC_27"
        Me.LblC_27.Size = New System.Drawing.Size(98, 14)
        Me.LblC_27.TabIndex = 71
        Me.LblC_27.Text = "可编程传感器4"
        '
        'LblC_28
        '
        Me.LblC_28.AutoSize = True
        Me.LblC_28.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.LblC_28.ForeColor = System.Drawing.Color.Black
        Me.LblC_28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblC_28.Location = New System.Drawing.Point(36, 128)
        Me.LblC_28.Name = "LblC_28"
        Me.LblC_28.Size = New System.Drawing.Size(98, 14)
        Me.LblC_28.TabIndex = 68
        Me.LblC_28.Text = "可编程传感器5"
        '
        'LblC_29
        '
        Me.LblC_29.AutoSize = True
        Me.LblC_29.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.LblC_29.ForeColor = System.Drawing.Color.Black
        Me.LblC_29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblC_29.Location = New System.Drawing.Point(36, 154)
        Me.LblC_29.Name = "LblC_29"
        Me.LblC_29.Size = New System.Drawing.Size(98, 14)
        Me.LblC_29.TabIndex = 69
        Me.LblC_29.Text = "可编程传感器6"
        '
        'Frm_Pump
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(889, 601)
        Me.Controls.Add(Me.FlowLayoutPanel2)
        Me.Name = "Frm_Pump"
        Me.Text = "Frm_Pump"
        Me.GroupBox1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LblC_20 As System.Windows.Forms.Label
    Friend WithEvents LblC_19 As System.Windows.Forms.Label
    Friend WithEvents LblC_18 As System.Windows.Forms.Label
    Friend WithEvents LblV_20 As System.Windows.Forms.Label
    Friend WithEvents LblV_19 As System.Windows.Forms.Label
    Friend WithEvents LblV_18 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents LblV_26 As System.Windows.Forms.Label
    Friend WithEvents LblV_25 As System.Windows.Forms.Label
    Friend WithEvents LblC_23 As System.Windows.Forms.Label
    Friend WithEvents LblC_26 As System.Windows.Forms.Label
    Friend WithEvents LblC_25 As System.Windows.Forms.Label
    Friend WithEvents LblV_23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents LblV_29 As System.Windows.Forms.Label
    Friend WithEvents LblV_28 As System.Windows.Forms.Label
    Friend WithEvents LblV_27 As System.Windows.Forms.Label
    Friend WithEvents LblC_27 As System.Windows.Forms.Label
    Friend WithEvents LblC_29 As System.Windows.Forms.Label
    Friend WithEvents LblC_28 As System.Windows.Forms.Label
End Class

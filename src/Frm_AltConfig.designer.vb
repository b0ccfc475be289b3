<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_AltConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.EditConfig_7 = New UserControl.EditConfig_
        Me.EditConfig_12 = New UserControl.EditConfig_
        Me.EditConfig_8 = New UserControl.EditConfig_
        Me.EditConfig_9 = New UserControl.EditConfig_
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.EditConfig_4 = New UserControl.EditConfig_
        Me.EditConfig_11 = New UserControl.EditConfig_
        Me.EditConfig_5 = New UserControl.EditConfig_
        Me.EditConfig_6 = New UserControl.EditConfig_
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.EditConfig_3 = New UserControl.EditConfig_
        Me.EditConfig_10 = New UserControl.EditConfig_
        Me.EditConfig_2 = New UserControl.EditConfig_
        Me.EditConfig_1 = New UserControl.EditConfig_
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Location = New System.Drawing.Point(3, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(748, 625)
        Me.Panel2.TabIndex = 28
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel4)
        Me.GroupBox3.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox3.Location = New System.Drawing.Point(13, 354)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(735, 157)
        Me.GroupBox3.TabIndex = 28
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "选择性配置3"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.EditConfig_7)
        Me.Panel4.Controls.Add(Me.EditConfig_12)
        Me.Panel4.Controls.Add(Me.EditConfig_8)
        Me.Panel4.Controls.Add(Me.EditConfig_9)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Panel4.Location = New System.Drawing.Point(3, 22)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(729, 132)
        Me.Panel4.TabIndex = 0
        '
        'EditConfig_7
        '
        Me.EditConfig_7.CName = "机油压力"
        Me.EditConfig_7.CNTScale = 1
        Me.EditConfig_7.CNumIncrement = 1
        Me.EditConfig_7.CNumMax = 9000
        Me.EditConfig_7.CNumMin = 0
        Me.EditConfig_7.CNumPoint = 0
        Me.EditConfig_7.CNumRightMove = 10
        Me.EditConfig_7.CRange = "(0-9000)kPa"
        Me.EditConfig_7.CRangeRightMove = 15
        Me.EditConfig_7.CTrackMax = 9000
        Me.EditConfig_7.CTrackMin = 0
        Me.EditConfig_7.CUnit = "kPa"
        Me.EditConfig_7.CValue = 0
        Me.EditConfig_7.CView = "CView"
        Me.EditConfig_7.CViewStyle = UserControl.EditConfig_.CVType.CVEditShow
        Me.EditConfig_7.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_7.Location = New System.Drawing.Point(14, 67)
        Me.EditConfig_7.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_7.Name = "EditConfig_7"
        Me.EditConfig_7.Size = New System.Drawing.Size(712, 29)
        Me.EditConfig_7.TabIndex = 0
        '
        'EditConfig_12
        '
        Me.EditConfig_12.CName = "中心(SW1)"
        Me.EditConfig_12.CNTScale = 10
        Me.EditConfig_12.CNumIncrement = 1
        Me.EditConfig_12.CNumMax = 10
        Me.EditConfig_12.CNumMin = 0
        Me.EditConfig_12.CNumPoint = 1
        Me.EditConfig_12.CNumRightMove = 10
        Me.EditConfig_12.CRange = "(0-10.0)"
        Me.EditConfig_12.CRangeRightMove = 15
        Me.EditConfig_12.CTrackMax = 100
        Me.EditConfig_12.CTrackMin = 0
        Me.EditConfig_12.CUnit = ""
        Me.EditConfig_12.CValue = 0
        Me.EditConfig_12.CView = "CView"
        Me.EditConfig_12.CViewStyle = UserControl.EditConfig_.CVType.CVEditShow
        Me.EditConfig_12.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_12.Location = New System.Drawing.Point(14, 96)
        Me.EditConfig_12.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_12.Name = "EditConfig_12"
        Me.EditConfig_12.Size = New System.Drawing.Size(712, 29)
        Me.EditConfig_12.TabIndex = 56
        '
        'EditConfig_8
        '
        Me.EditConfig_8.CName = "发动机怠速"
        Me.EditConfig_8.CNTScale = 1
        Me.EditConfig_8.CNumIncrement = 1
        Me.EditConfig_8.CNumMax = 100
        Me.EditConfig_8.CNumMin = 0
        Me.EditConfig_8.CNumPoint = 0
        Me.EditConfig_8.CNumRightMove = 10
        Me.EditConfig_8.CRange = "(0-100)%"
        Me.EditConfig_8.CRangeRightMove = 15
        Me.EditConfig_8.CTrackMax = 100
        Me.EditConfig_8.CTrackMin = 0
        Me.EditConfig_8.CUnit = "%"
        Me.EditConfig_8.CValue = 0
        Me.EditConfig_8.CView = "CView"
        Me.EditConfig_8.CViewStyle = UserControl.EditConfig_.CVType.CVEditShow
        Me.EditConfig_8.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_8.Location = New System.Drawing.Point(14, 36)
        Me.EditConfig_8.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_8.Name = "EditConfig_8"
        Me.EditConfig_8.Size = New System.Drawing.Size(712, 29)
        Me.EditConfig_8.TabIndex = 56
        '
        'EditConfig_9
        '
        Me.EditConfig_9.CName = "发动机额定转速"
        Me.EditConfig_9.CNTScale = 1
        Me.EditConfig_9.CNumIncrement = 1
        Me.EditConfig_9.CNumMax = 6000
        Me.EditConfig_9.CNumMin = 0
        Me.EditConfig_9.CNumPoint = 0
        Me.EditConfig_9.CNumRightMove = 10
        Me.EditConfig_9.CRange = "(0-6000)r/min"
        Me.EditConfig_9.CRangeRightMove = 15
        Me.EditConfig_9.CTrackMax = 6000
        Me.EditConfig_9.CTrackMin = 0
        Me.EditConfig_9.CUnit = "r/min"
        Me.EditConfig_9.CValue = 0
        Me.EditConfig_9.CView = "CView"
        Me.EditConfig_9.CViewStyle = UserControl.EditConfig_.CVType.CVEditShow
        Me.EditConfig_9.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_9.Location = New System.Drawing.Point(14, 5)
        Me.EditConfig_9.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_9.Name = "EditConfig_9"
        Me.EditConfig_9.Size = New System.Drawing.Size(712, 29)
        Me.EditConfig_9.TabIndex = 56
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox2.Location = New System.Drawing.Point(10, 186)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(735, 157)
        Me.GroupBox2.TabIndex = 28
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "选择性配置2"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.EditConfig_4)
        Me.Panel3.Controls.Add(Me.EditConfig_11)
        Me.Panel3.Controls.Add(Me.EditConfig_5)
        Me.Panel3.Controls.Add(Me.EditConfig_6)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Panel3.Location = New System.Drawing.Point(3, 22)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(729, 132)
        Me.Panel3.TabIndex = 0
        '
        'EditConfig_4
        '
        Me.EditConfig_4.CName = "机油压力"
        Me.EditConfig_4.CNTScale = 1
        Me.EditConfig_4.CNumIncrement = 1
        Me.EditConfig_4.CNumMax = 9000
        Me.EditConfig_4.CNumMin = 0
        Me.EditConfig_4.CNumPoint = 0
        Me.EditConfig_4.CNumRightMove = 10
        Me.EditConfig_4.CRange = "(0-9000)kPa"
        Me.EditConfig_4.CRangeRightMove = 15
        Me.EditConfig_4.CTrackMax = 9000
        Me.EditConfig_4.CTrackMin = 0
        Me.EditConfig_4.CUnit = "kPa"
        Me.EditConfig_4.CValue = 0
        Me.EditConfig_4.CView = "CView"
        Me.EditConfig_4.CViewStyle = UserControl.EditConfig_.CVType.CVEditShow
        Me.EditConfig_4.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_4.Location = New System.Drawing.Point(14, 67)
        Me.EditConfig_4.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_4.Name = "EditConfig_4"
        Me.EditConfig_4.Size = New System.Drawing.Size(712, 29)
        Me.EditConfig_4.TabIndex = 0
        '
        'EditConfig_11
        '
        Me.EditConfig_11.CName = "中心(SW1)"
        Me.EditConfig_11.CNTScale = 10
        Me.EditConfig_11.CNumIncrement = 1
        Me.EditConfig_11.CNumMax = 10
        Me.EditConfig_11.CNumMin = 0
        Me.EditConfig_11.CNumPoint = 1
        Me.EditConfig_11.CNumRightMove = 10
        Me.EditConfig_11.CRange = "(0-10.0)"
        Me.EditConfig_11.CRangeRightMove = 15
        Me.EditConfig_11.CTrackMax = 100
        Me.EditConfig_11.CTrackMin = 0
        Me.EditConfig_11.CUnit = ""
        Me.EditConfig_11.CValue = 0
        Me.EditConfig_11.CView = "CView"
        Me.EditConfig_11.CViewStyle = UserControl.EditConfig_.CVType.CVEditShow
        Me.EditConfig_11.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_11.Location = New System.Drawing.Point(14, 96)
        Me.EditConfig_11.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_11.Name = "EditConfig_11"
        Me.EditConfig_11.Size = New System.Drawing.Size(712, 29)
        Me.EditConfig_11.TabIndex = 56
        '
        'EditConfig_5
        '
        Me.EditConfig_5.CName = "发动机怠速"
        Me.EditConfig_5.CNTScale = 1
        Me.EditConfig_5.CNumIncrement = 1
        Me.EditConfig_5.CNumMax = 100
        Me.EditConfig_5.CNumMin = 0
        Me.EditConfig_5.CNumPoint = 0
        Me.EditConfig_5.CNumRightMove = 10
        Me.EditConfig_5.CRange = "(0-100)%"
        Me.EditConfig_5.CRangeRightMove = 15
        Me.EditConfig_5.CTrackMax = 100
        Me.EditConfig_5.CTrackMin = 0
        Me.EditConfig_5.CUnit = "%"
        Me.EditConfig_5.CValue = 0
        Me.EditConfig_5.CView = "CView"
        Me.EditConfig_5.CViewStyle = UserControl.EditConfig_.CVType.CVEditShow
        Me.EditConfig_5.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_5.Location = New System.Drawing.Point(14, 36)
        Me.EditConfig_5.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_5.Name = "EditConfig_5"
        Me.EditConfig_5.Size = New System.Drawing.Size(712, 29)
        Me.EditConfig_5.TabIndex = 56
        '
        'EditConfig_6
        '
        Me.EditConfig_6.CName = "发动机额定转速"
        Me.EditConfig_6.CNTScale = 1
        Me.EditConfig_6.CNumIncrement = 1
        Me.EditConfig_6.CNumMax = 6000
        Me.EditConfig_6.CNumMin = 0
        Me.EditConfig_6.CNumPoint = 0
        Me.EditConfig_6.CNumRightMove = 10
        Me.EditConfig_6.CRange = "(0-6000)r/min"
        Me.EditConfig_6.CRangeRightMove = 15
        Me.EditConfig_6.CTrackMax = 6000
        Me.EditConfig_6.CTrackMin = 0
        Me.EditConfig_6.CUnit = "r/min"
        Me.EditConfig_6.CValue = 0
        Me.EditConfig_6.CView = "CView"
        Me.EditConfig_6.CViewStyle = UserControl.EditConfig_.CVType.CVEditShow
        Me.EditConfig_6.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_6.Location = New System.Drawing.Point(14, 5)
        Me.EditConfig_6.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_6.Name = "EditConfig_6"
        Me.EditConfig_6.Size = New System.Drawing.Size(712, 29)
        Me.EditConfig_6.TabIndex = 56
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(7, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(735, 157)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "选择性配置1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.EditConfig_3)
        Me.Panel1.Controls.Add(Me.EditConfig_10)
        Me.Panel1.Controls.Add(Me.EditConfig_2)
        Me.Panel1.Controls.Add(Me.EditConfig_1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Panel1.Location = New System.Drawing.Point(3, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(729, 132)
        Me.Panel1.TabIndex = 0
        '
        'EditConfig_3
        '
        Me.EditConfig_3.CName = "机油压力"
        Me.EditConfig_3.CNTScale = 1
        Me.EditConfig_3.CNumIncrement = 1
        Me.EditConfig_3.CNumMax = 9000
        Me.EditConfig_3.CNumMin = 0
        Me.EditConfig_3.CNumPoint = 0
        Me.EditConfig_3.CNumRightMove = 10
        Me.EditConfig_3.CRange = "(0-9000)kPa"
        Me.EditConfig_3.CRangeRightMove = 15
        Me.EditConfig_3.CTrackMax = 9000
        Me.EditConfig_3.CTrackMin = 0
        Me.EditConfig_3.CUnit = "kPa"
        Me.EditConfig_3.CValue = 0
        Me.EditConfig_3.CView = "CView"
        Me.EditConfig_3.CViewStyle = UserControl.EditConfig_.CVType.CVEditShow
        Me.EditConfig_3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_3.Location = New System.Drawing.Point(14, 67)
        Me.EditConfig_3.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_3.Name = "EditConfig_3"
        Me.EditConfig_3.Size = New System.Drawing.Size(712, 29)
        Me.EditConfig_3.TabIndex = 0
        '
        'EditConfig_10
        '
        Me.EditConfig_10.CName = "中心(SW1)"
        Me.EditConfig_10.CNTScale = 10
        Me.EditConfig_10.CNumIncrement = 1
        Me.EditConfig_10.CNumMax = 10
        Me.EditConfig_10.CNumMin = 0
        Me.EditConfig_10.CNumPoint = 1
        Me.EditConfig_10.CNumRightMove = 10
        Me.EditConfig_10.CRange = "(0-10.0)"
        Me.EditConfig_10.CRangeRightMove = 15
        Me.EditConfig_10.CTrackMax = 100
        Me.EditConfig_10.CTrackMin = 0
        Me.EditConfig_10.CUnit = ""
        Me.EditConfig_10.CValue = 0
        Me.EditConfig_10.CView = "CView"
        Me.EditConfig_10.CViewStyle = UserControl.EditConfig_.CVType.CVEditShow
        Me.EditConfig_10.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_10.Location = New System.Drawing.Point(14, 96)
        Me.EditConfig_10.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_10.Name = "EditConfig_10"
        Me.EditConfig_10.Size = New System.Drawing.Size(712, 29)
        Me.EditConfig_10.TabIndex = 56
        '
        'EditConfig_2
        '
        Me.EditConfig_2.CName = "发动机怠速"
        Me.EditConfig_2.CNTScale = 1
        Me.EditConfig_2.CNumIncrement = 1
        Me.EditConfig_2.CNumMax = 100
        Me.EditConfig_2.CNumMin = 0
        Me.EditConfig_2.CNumPoint = 0
        Me.EditConfig_2.CNumRightMove = 10
        Me.EditConfig_2.CRange = "(0-100)%"
        Me.EditConfig_2.CRangeRightMove = 15
        Me.EditConfig_2.CTrackMax = 100
        Me.EditConfig_2.CTrackMin = 0
        Me.EditConfig_2.CUnit = "%"
        Me.EditConfig_2.CValue = 0
        Me.EditConfig_2.CView = "CView"
        Me.EditConfig_2.CViewStyle = UserControl.EditConfig_.CVType.CVEditShow
        Me.EditConfig_2.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_2.Location = New System.Drawing.Point(14, 36)
        Me.EditConfig_2.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_2.Name = "EditConfig_2"
        Me.EditConfig_2.Size = New System.Drawing.Size(712, 29)
        Me.EditConfig_2.TabIndex = 56
        '
        'EditConfig_1
        '
        Me.EditConfig_1.CName = "发动机额定转速"
        Me.EditConfig_1.CNTScale = 1
        Me.EditConfig_1.CNumIncrement = 1
        Me.EditConfig_1.CNumMax = 6000
        Me.EditConfig_1.CNumMin = 0
        Me.EditConfig_1.CNumPoint = 0
        Me.EditConfig_1.CNumRightMove = 10
        Me.EditConfig_1.CRange = "(0-6000)r/min"
        Me.EditConfig_1.CRangeRightMove = 15
        Me.EditConfig_1.CTrackMax = 6000
        Me.EditConfig_1.CTrackMin = 0
        Me.EditConfig_1.CUnit = "r/min"
        Me.EditConfig_1.CValue = 0
        Me.EditConfig_1.CView = "CView"
        Me.EditConfig_1.CViewStyle = UserControl.EditConfig_.CVType.CVEditShow
        Me.EditConfig_1.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.EditConfig_1.Location = New System.Drawing.Point(14, 5)
        Me.EditConfig_1.Margin = New System.Windows.Forms.Padding(0)
        Me.EditConfig_1.Name = "EditConfig_1"
        Me.EditConfig_1.Size = New System.Drawing.Size(712, 29)
        Me.EditConfig_1.TabIndex = 56
        '
        'Frm_AltConfig
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(755, 649)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "Frm_AltConfig"
        Me.Text = "Frm_Engine"
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents EditConfig_1 As UserControl.EditConfig_
    Friend WithEvents EditConfig_3 As UserControl.EditConfig_
    Friend WithEvents EditConfig_2 As UserControl.EditConfig_
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents EditConfig_4 As UserControl.EditConfig_
    Friend WithEvents EditConfig_5 As UserControl.EditConfig_
    Friend WithEvents EditConfig_6 As UserControl.EditConfig_
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents EditConfig_7 As UserControl.EditConfig_
    Friend WithEvents EditConfig_8 As UserControl.EditConfig_
    Friend WithEvents EditConfig_9 As UserControl.EditConfig_
    Friend WithEvents EditConfig_10 As UserControl.EditConfig_
    Friend WithEvents EditConfig_12 As UserControl.EditConfig_
    Friend WithEvents EditConfig_11 As UserControl.EditConfig_
End Class

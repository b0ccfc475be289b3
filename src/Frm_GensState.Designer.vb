<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_GensState

    Public Sub New()
        InitializeComponent()
    End Sub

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

    '报警列表的上一次内容，Timer1_Tick 用来判断是否需要刷新
    Dim Alarms1Str(20), Alarms2Str(20), Alarms3Str(20), Alarms4Str(20), Alarms5Str(20) As String

    '注意: 以下过程是 Windows 窗体设计器所必需的
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LblC_11 = New System.Windows.Forms.Label
        Me.LblV_11 = New System.Windows.Forms.Label
        Me.LblC_12 = New System.Windows.Forms.Label
        Me.LblV_12 = New System.Windows.Forms.Label
        Me.LblC_13 = New System.Windows.Forms.Label
        Me.LblV_13 = New System.Windows.Forms.Label
        Me.LblC_20 = New System.Windows.Forms.Label
        Me.LblV_20 = New System.Windows.Forms.Label
        Me.LblC_21 = New System.Windows.Forms.Label
        Me.LblV_21 = New System.Windows.Forms.Label
        Me.LblC_22 = New System.Windows.Forms.Label
        Me.LblV_22 = New System.Windows.Forms.Label
        Me.LblC_23 = New System.Windows.Forms.Label
        Me.LblV_23 = New System.Windows.Forms.Label
        Me.LblC_24 = New System.Windows.Forms.Label
        Me.LblV_24 = New System.Windows.Forms.Label
        Me.LblC_25 = New System.Windows.Forms.Label
        Me.LblV_25 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.LblC_31 = New System.Windows.Forms.Label
        Me.LblV_31 = New System.Windows.Forms.Label
        Me.LblC_32 = New System.Windows.Forms.Label
        Me.LblV_32 = New System.Windows.Forms.Label
        Me.LblC_33 = New System.Windows.Forms.Label
        Me.LblV_33 = New System.Windows.Forms.Label
        Me.LblC_34 = New System.Windows.Forms.Label
        Me.LblV_34 = New System.Windows.Forms.Label
        Me.LblC_35 = New System.Windows.Forms.Label
        Me.LblV_35 = New System.Windows.Forms.Label
        Me.LblC_36 = New System.Windows.Forms.Label
        Me.LblV_36 = New System.Windows.Forms.Label
        Me.LblC_37 = New System.Windows.Forms.Label
        Me.LblV_37 = New System.Windows.Forms.Label
        Me.LblC_38 = New System.Windows.Forms.Label
        Me.LblV_38 = New System.Windows.Forms.Label
        Me.LblC_39 = New System.Windows.Forms.Label
        Me.LblV_39 = New System.Windows.Forms.Label
        Me.LblC_310 = New System.Windows.Forms.Label
        Me.LblV_310 = New System.Windows.Forms.Label
        Me.LblC_311 = New System.Windows.Forms.Label
        Me.LblV_311 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LblV_101 = New System.Windows.Forms.Label
        Me.LblV_102 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.LblC_111 = New System.Windows.Forms.Label
        Me.LblV_111 = New System.Windows.Forms.Label
        Me.LblC_112 = New System.Windows.Forms.Label
        Me.LblV_112 = New System.Windows.Forms.Label
        Me.LblC_113 = New System.Windows.Forms.Label
        Me.LblV_113 = New System.Windows.Forms.Label
        Me.LblC_114 = New System.Windows.Forms.Label
        Me.LblV_114 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.LblC_51 = New System.Windows.Forms.Label
        Me.LblV_51 = New System.Windows.Forms.Label
        Me.LblC_52 = New System.Windows.Forms.Label
        Me.LblV_52 = New System.Windows.Forms.Label
        Me.LblC_53 = New System.Windows.Forms.Label
        Me.LblV_53 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.LblC_61 = New System.Windows.Forms.Label
        Me.LblV_61 = New System.Windows.Forms.Label
        Me.LblC_62 = New System.Windows.Forms.Label
        Me.LblV_62 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.LblC_71 = New System.Windows.Forms.Label
        Me.LblV_71 = New System.Windows.Forms.Label
        Me.LblC_72 = New System.Windows.Forms.Label
        Me.LblV_72 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.LblC_1201 = New System.Windows.Forms.Label
        Me.LblV_1201 = New System.Windows.Forms.Label
        Me.LblC_1202 = New System.Windows.Forms.Label
        Me.LblV_1202 = New System.Windows.Forms.Label
        Me.LblC_1203 = New System.Windows.Forms.Label
        Me.LblV_1203 = New System.Windows.Forms.Label
        Me.LblC_1204 = New System.Windows.Forms.Label
        Me.LblV_1204 = New System.Windows.Forms.Label
        Me.LblC_1205 = New System.Windows.Forms.Label
        Me.LblV_1205 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Panel_Input = New System.Windows.Forms.Panel
        Me.Pic_Input1 = New System.Windows.Forms.PictureBox
        Me.LblC_41 = New System.Windows.Forms.Label
        Me.Pic_Input2 = New System.Windows.Forms.PictureBox
        Me.LblC_42 = New System.Windows.Forms.Label
        Me.Pic_Input3 = New System.Windows.Forms.PictureBox
        Me.LblC_43 = New System.Windows.Forms.Label
        Me.Pic_Input4 = New System.Windows.Forms.PictureBox
        Me.LblC_44 = New System.Windows.Forms.Label
        Me.Pic_Input5 = New System.Windows.Forms.PictureBox
        Me.LblC_45 = New System.Windows.Forms.Label
        Me.Pic_Stop = New System.Windows.Forms.PictureBox
        Me.LblC_Stop = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Panel_Output = New System.Windows.Forms.Panel
        Me.Pic_Output1 = New System.Windows.Forms.PictureBox
        Me.LblC_81 = New System.Windows.Forms.Label
        Me.Btn_11 = New System.Windows.Forms.Button
        Me.Btn_12 = New System.Windows.Forms.Button
        Me.Pic_Output2 = New System.Windows.Forms.PictureBox
        Me.LblC_82 = New System.Windows.Forms.Label
        Me.Btn_21 = New System.Windows.Forms.Button
        Me.Btn_22 = New System.Windows.Forms.Button
        Me.Pic_Output3 = New System.Windows.Forms.PictureBox
        Me.LblC_83 = New System.Windows.Forms.Label
        Me.Btn_31 = New System.Windows.Forms.Button
        Me.Btn_32 = New System.Windows.Forms.Button
        Me.Pic_Output4 = New System.Windows.Forms.PictureBox
        Me.LblC_84 = New System.Windows.Forms.Label
        Me.Btn_41 = New System.Windows.Forms.Button
        Me.Btn_42 = New System.Windows.Forms.Button
        Me.Pic_Output5 = New System.Windows.Forms.PictureBox
        Me.LblC_85 = New System.Windows.Forms.Label
        Me.Btn_51 = New System.Windows.Forms.Button
        Me.Btn_52 = New System.Windows.Forms.Button
        Me.Pic_Output6 = New System.Windows.Forms.PictureBox
        Me.LblC_86 = New System.Windows.Forms.Label
        Me.Btn_61 = New System.Windows.Forms.Button
        Me.Btn_62 = New System.Windows.Forms.Button
        Me.Pic_Oil = New System.Windows.Forms.PictureBox
        Me.LblC_Oil = New System.Windows.Forms.Label
        Me.Pic_Start = New System.Windows.Forms.PictureBox
        Me.LblC_Start = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Panel_State = New System.Windows.Forms.Panel
        Me.Pic_state1 = New System.Windows.Forms.PictureBox
        Me.LblC_State1 = New System.Windows.Forms.Label
        Me.Pic_state2 = New System.Windows.Forms.PictureBox
        Me.LblC_State2 = New System.Windows.Forms.Label
        Me.Pic_state3 = New System.Windows.Forms.PictureBox
        Me.LblC_State3 = New System.Windows.Forms.Label
        Me.Pic_state4 = New System.Windows.Forms.PictureBox
        Me.LblC_State4 = New System.Windows.Forms.Label
        Me.Pic_state5 = New System.Windows.Forms.PictureBox
        Me.LblC_State5 = New System.Windows.Forms.Label
        Me.Lbl_Alarm1 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Lbl_Alarm2 = New System.Windows.Forms.Label
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Lbl_Alarm3 = New System.Windows.Forms.Label
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.Lbl_Alarm4 = New System.Windows.Forms.Label
        Me.ListBox4 = New System.Windows.Forms.ListBox
        Me.Lbl_Alarm5 = New System.Windows.Forms.Label
        Me.ListBox5 = New System.Windows.Forms.ListBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel_Input.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Panel_Output.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.Panel_State.SuspendLayout()
        CType(Me.Pic_Input1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Input5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Stop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Output6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Oil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_state1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_state2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_state3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_state4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_state5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LblC_11)
        Me.GroupBox1.Controls.Add(Me.LblV_11)
        Me.GroupBox1.Controls.Add(Me.LblC_12)
        Me.GroupBox1.Controls.Add(Me.LblV_12)
        Me.GroupBox1.Controls.Add(Me.LblC_13)
        Me.GroupBox1.Controls.Add(Me.LblV_13)
        Me.GroupBox1.Controls.Add(Me.LblC_20)
        Me.GroupBox1.Controls.Add(Me.LblV_20)
        Me.GroupBox1.Controls.Add(Me.LblC_21)
        Me.GroupBox1.Controls.Add(Me.LblV_21)
        Me.GroupBox1.Controls.Add(Me.LblC_22)
        Me.GroupBox1.Controls.Add(Me.LblV_22)
        Me.GroupBox1.Controls.Add(Me.LblC_23)
        Me.GroupBox1.Controls.Add(Me.LblV_23)
        Me.GroupBox1.Controls.Add(Me.LblC_24)
        Me.GroupBox1.Controls.Add(Me.LblV_24)
        Me.GroupBox1.Controls.Add(Me.LblC_25)
        Me.GroupBox1.Controls.Add(Me.LblV_25)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(355, 208)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'LblC_11
        '
        Me.LblC_11.AutoSize = False
        Me.LblC_11.Location = New System.Drawing.Point(8, 20)
        Me.LblC_11.Name = "LblC_11"
        Me.LblC_11.Size = New System.Drawing.Size(150, 18)
        Me.LblC_11.TabIndex = 2
        Me.LblC_11.Text = "LblC_11"
        Me.LblC_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_11
        '
        Me.LblV_11.AutoSize = False
        Me.LblV_11.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_11.Location = New System.Drawing.Point(160, 20)
        Me.LblV_11.Name = "LblV_11"
        Me.LblV_11.Size = New System.Drawing.Size(190, 18)
        Me.LblV_11.TabIndex = 3
        Me.LblV_11.Text = "- - -"
        Me.LblV_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_12
        '
        Me.LblC_12.AutoSize = False
        Me.LblC_12.Location = New System.Drawing.Point(8, 40)
        Me.LblC_12.Name = "LblC_12"
        Me.LblC_12.Size = New System.Drawing.Size(150, 18)
        Me.LblC_12.TabIndex = 4
        Me.LblC_12.Text = "LblC_12"
        Me.LblC_12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_12
        '
        Me.LblV_12.AutoSize = False
        Me.LblV_12.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_12.Location = New System.Drawing.Point(160, 40)
        Me.LblV_12.Name = "LblV_12"
        Me.LblV_12.Size = New System.Drawing.Size(190, 18)
        Me.LblV_12.TabIndex = 5
        Me.LblV_12.Text = "- - -"
        Me.LblV_12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_13
        '
        Me.LblC_13.AutoSize = False
        Me.LblC_13.Location = New System.Drawing.Point(8, 60)
        Me.LblC_13.Name = "LblC_13"
        Me.LblC_13.Size = New System.Drawing.Size(150, 18)
        Me.LblC_13.TabIndex = 6
        Me.LblC_13.Text = "LblC_13"
        Me.LblC_13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_13
        '
        Me.LblV_13.AutoSize = False
        Me.LblV_13.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_13.Location = New System.Drawing.Point(160, 60)
        Me.LblV_13.Name = "LblV_13"
        Me.LblV_13.Size = New System.Drawing.Size(190, 18)
        Me.LblV_13.TabIndex = 7
        Me.LblV_13.Text = "- - -"
        Me.LblV_13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_20
        '
        Me.LblC_20.AutoSize = False
        Me.LblC_20.Location = New System.Drawing.Point(8, 80)
        Me.LblC_20.Name = "LblC_20"
        Me.LblC_20.Size = New System.Drawing.Size(150, 18)
        Me.LblC_20.TabIndex = 8
        Me.LblC_20.Text = "LblC_20"
        Me.LblC_20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_20
        '
        Me.LblV_20.AutoSize = False
        Me.LblV_20.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_20.Location = New System.Drawing.Point(160, 80)
        Me.LblV_20.Name = "LblV_20"
        Me.LblV_20.Size = New System.Drawing.Size(190, 18)
        Me.LblV_20.TabIndex = 9
        Me.LblV_20.Text = "- - -"
        Me.LblV_20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_21
        '
        Me.LblC_21.AutoSize = False
        Me.LblC_21.Location = New System.Drawing.Point(8, 100)
        Me.LblC_21.Name = "LblC_21"
        Me.LblC_21.Size = New System.Drawing.Size(150, 18)
        Me.LblC_21.TabIndex = 10
        Me.LblC_21.Text = "LblC_21"
        Me.LblC_21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_21
        '
        Me.LblV_21.AutoSize = False
        Me.LblV_21.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_21.Location = New System.Drawing.Point(160, 100)
        Me.LblV_21.Name = "LblV_21"
        Me.LblV_21.Size = New System.Drawing.Size(190, 18)
        Me.LblV_21.TabIndex = 11
        Me.LblV_21.Text = "- - -"
        Me.LblV_21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_22
        '
        Me.LblC_22.AutoSize = False
        Me.LblC_22.Location = New System.Drawing.Point(8, 120)
        Me.LblC_22.Name = "LblC_22"
        Me.LblC_22.Size = New System.Drawing.Size(150, 18)
        Me.LblC_22.TabIndex = 12
        Me.LblC_22.Text = "LblC_22"
        Me.LblC_22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_22
        '
        Me.LblV_22.AutoSize = False
        Me.LblV_22.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_22.Location = New System.Drawing.Point(160, 120)
        Me.LblV_22.Name = "LblV_22"
        Me.LblV_22.Size = New System.Drawing.Size(190, 18)
        Me.LblV_22.TabIndex = 13
        Me.LblV_22.Text = "- - -"
        Me.LblV_22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_23
        '
        Me.LblC_23.AutoSize = False
        Me.LblC_23.Location = New System.Drawing.Point(8, 140)
        Me.LblC_23.Name = "LblC_23"
        Me.LblC_23.Size = New System.Drawing.Size(150, 18)
        Me.LblC_23.TabIndex = 14
        Me.LblC_23.Text = "LblC_23"
        Me.LblC_23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_23
        '
        Me.LblV_23.AutoSize = False
        Me.LblV_23.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_23.Location = New System.Drawing.Point(160, 140)
        Me.LblV_23.Name = "LblV_23"
        Me.LblV_23.Size = New System.Drawing.Size(190, 18)
        Me.LblV_23.TabIndex = 15
        Me.LblV_23.Text = "- - -"
        Me.LblV_23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_24
        '
        Me.LblC_24.AutoSize = False
        Me.LblC_24.Location = New System.Drawing.Point(8, 160)
        Me.LblC_24.Name = "LblC_24"
        Me.LblC_24.Size = New System.Drawing.Size(150, 18)
        Me.LblC_24.TabIndex = 16
        Me.LblC_24.Text = "LblC_24"
        Me.LblC_24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_24
        '
        Me.LblV_24.AutoSize = False
        Me.LblV_24.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_24.Location = New System.Drawing.Point(160, 160)
        Me.LblV_24.Name = "LblV_24"
        Me.LblV_24.Size = New System.Drawing.Size(190, 18)
        Me.LblV_24.TabIndex = 17
        Me.LblV_24.Text = "- - -"
        Me.LblV_24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_25
        '
        Me.LblC_25.AutoSize = False
        Me.LblC_25.Location = New System.Drawing.Point(8, 180)
        Me.LblC_25.Name = "LblC_25"
        Me.LblC_25.Size = New System.Drawing.Size(150, 18)
        Me.LblC_25.TabIndex = 18
        Me.LblC_25.Text = "LblC_25"
        Me.LblC_25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_25
        '
        Me.LblV_25.AutoSize = False
        Me.LblV_25.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_25.Location = New System.Drawing.Point(160, 180)
        Me.LblV_25.Name = "LblV_25"
        Me.LblV_25.Size = New System.Drawing.Size(190, 18)
        Me.LblV_25.TabIndex = 19
        Me.LblV_25.Text = "- - -"
        Me.LblV_25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LblC_31)
        Me.GroupBox3.Controls.Add(Me.LblV_31)
        Me.GroupBox3.Controls.Add(Me.LblC_32)
        Me.GroupBox3.Controls.Add(Me.LblV_32)
        Me.GroupBox3.Controls.Add(Me.LblC_33)
        Me.GroupBox3.Controls.Add(Me.LblV_33)
        Me.GroupBox3.Controls.Add(Me.LblC_34)
        Me.GroupBox3.Controls.Add(Me.LblV_34)
        Me.GroupBox3.Controls.Add(Me.LblC_35)
        Me.GroupBox3.Controls.Add(Me.LblV_35)
        Me.GroupBox3.Controls.Add(Me.LblC_36)
        Me.GroupBox3.Controls.Add(Me.LblV_36)
        Me.GroupBox3.Controls.Add(Me.LblC_37)
        Me.GroupBox3.Controls.Add(Me.LblV_37)
        Me.GroupBox3.Controls.Add(Me.LblC_38)
        Me.GroupBox3.Controls.Add(Me.LblV_38)
        Me.GroupBox3.Controls.Add(Me.LblC_39)
        Me.GroupBox3.Controls.Add(Me.LblV_39)
        Me.GroupBox3.Controls.Add(Me.LblC_310)
        Me.GroupBox3.Controls.Add(Me.LblV_310)
        Me.GroupBox3.Controls.Add(Me.LblC_311)
        Me.GroupBox3.Controls.Add(Me.LblV_311)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 218)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(355, 248)
        Me.GroupBox3.TabIndex = 20
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        '
        'LblC_31
        '
        Me.LblC_31.AutoSize = False
        Me.LblC_31.Location = New System.Drawing.Point(8, 20)
        Me.LblC_31.Name = "LblC_31"
        Me.LblC_31.Size = New System.Drawing.Size(150, 18)
        Me.LblC_31.TabIndex = 21
        Me.LblC_31.Text = "LblC_31"
        Me.LblC_31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_31
        '
        Me.LblV_31.AutoSize = False
        Me.LblV_31.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_31.Location = New System.Drawing.Point(160, 20)
        Me.LblV_31.Name = "LblV_31"
        Me.LblV_31.Size = New System.Drawing.Size(190, 18)
        Me.LblV_31.TabIndex = 22
        Me.LblV_31.Text = "- - -"
        Me.LblV_31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_32
        '
        Me.LblC_32.AutoSize = False
        Me.LblC_32.Location = New System.Drawing.Point(8, 40)
        Me.LblC_32.Name = "LblC_32"
        Me.LblC_32.Size = New System.Drawing.Size(150, 18)
        Me.LblC_32.TabIndex = 23
        Me.LblC_32.Text = "LblC_32"
        Me.LblC_32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_32
        '
        Me.LblV_32.AutoSize = False
        Me.LblV_32.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_32.Location = New System.Drawing.Point(160, 40)
        Me.LblV_32.Name = "LblV_32"
        Me.LblV_32.Size = New System.Drawing.Size(190, 18)
        Me.LblV_32.TabIndex = 24
        Me.LblV_32.Text = "- - -"
        Me.LblV_32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_33
        '
        Me.LblC_33.AutoSize = False
        Me.LblC_33.Location = New System.Drawing.Point(8, 60)
        Me.LblC_33.Name = "LblC_33"
        Me.LblC_33.Size = New System.Drawing.Size(150, 18)
        Me.LblC_33.TabIndex = 25
        Me.LblC_33.Text = "LblC_33"
        Me.LblC_33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_33
        '
        Me.LblV_33.AutoSize = False
        Me.LblV_33.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_33.Location = New System.Drawing.Point(160, 60)
        Me.LblV_33.Name = "LblV_33"
        Me.LblV_33.Size = New System.Drawing.Size(190, 18)
        Me.LblV_33.TabIndex = 26
        Me.LblV_33.Text = "- - -"
        Me.LblV_33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_34
        '
        Me.LblC_34.AutoSize = False
        Me.LblC_34.Location = New System.Drawing.Point(8, 80)
        Me.LblC_34.Name = "LblC_34"
        Me.LblC_34.Size = New System.Drawing.Size(150, 18)
        Me.LblC_34.TabIndex = 27
        Me.LblC_34.Text = "LblC_34"
        Me.LblC_34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_34
        '
        Me.LblV_34.AutoSize = False
        Me.LblV_34.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_34.Location = New System.Drawing.Point(160, 80)
        Me.LblV_34.Name = "LblV_34"
        Me.LblV_34.Size = New System.Drawing.Size(190, 18)
        Me.LblV_34.TabIndex = 28
        Me.LblV_34.Text = "- - -"
        Me.LblV_34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_35
        '
        Me.LblC_35.AutoSize = False
        Me.LblC_35.Location = New System.Drawing.Point(8, 100)
        Me.LblC_35.Name = "LblC_35"
        Me.LblC_35.Size = New System.Drawing.Size(150, 18)
        Me.LblC_35.TabIndex = 29
        Me.LblC_35.Text = "LblC_35"
        Me.LblC_35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_35
        '
        Me.LblV_35.AutoSize = False
        Me.LblV_35.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_35.Location = New System.Drawing.Point(160, 100)
        Me.LblV_35.Name = "LblV_35"
        Me.LblV_35.Size = New System.Drawing.Size(190, 18)
        Me.LblV_35.TabIndex = 30
        Me.LblV_35.Text = "- - -"
        Me.LblV_35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_36
        '
        Me.LblC_36.AutoSize = False
        Me.LblC_36.Location = New System.Drawing.Point(8, 120)
        Me.LblC_36.Name = "LblC_36"
        Me.LblC_36.Size = New System.Drawing.Size(150, 18)
        Me.LblC_36.TabIndex = 31
        Me.LblC_36.Text = "LblC_36"
        Me.LblC_36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_36
        '
        Me.LblV_36.AutoSize = False
        Me.LblV_36.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_36.Location = New System.Drawing.Point(160, 120)
        Me.LblV_36.Name = "LblV_36"
        Me.LblV_36.Size = New System.Drawing.Size(190, 18)
        Me.LblV_36.TabIndex = 32
        Me.LblV_36.Text = "- - -"
        Me.LblV_36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_37
        '
        Me.LblC_37.AutoSize = False
        Me.LblC_37.Location = New System.Drawing.Point(8, 140)
        Me.LblC_37.Name = "LblC_37"
        Me.LblC_37.Size = New System.Drawing.Size(150, 18)
        Me.LblC_37.TabIndex = 33
        Me.LblC_37.Text = "LblC_37"
        Me.LblC_37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_37
        '
        Me.LblV_37.AutoSize = False
        Me.LblV_37.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_37.Location = New System.Drawing.Point(160, 140)
        Me.LblV_37.Name = "LblV_37"
        Me.LblV_37.Size = New System.Drawing.Size(190, 18)
        Me.LblV_37.TabIndex = 34
        Me.LblV_37.Text = "- - -"
        Me.LblV_37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_38
        '
        Me.LblC_38.AutoSize = False
        Me.LblC_38.Location = New System.Drawing.Point(8, 160)
        Me.LblC_38.Name = "LblC_38"
        Me.LblC_38.Size = New System.Drawing.Size(150, 18)
        Me.LblC_38.TabIndex = 35
        Me.LblC_38.Text = "LblC_38"
        Me.LblC_38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_38
        '
        Me.LblV_38.AutoSize = False
        Me.LblV_38.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_38.Location = New System.Drawing.Point(160, 160)
        Me.LblV_38.Name = "LblV_38"
        Me.LblV_38.Size = New System.Drawing.Size(190, 18)
        Me.LblV_38.TabIndex = 36
        Me.LblV_38.Text = "- - -"
        Me.LblV_38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_39
        '
        Me.LblC_39.AutoSize = False
        Me.LblC_39.Location = New System.Drawing.Point(8, 180)
        Me.LblC_39.Name = "LblC_39"
        Me.LblC_39.Size = New System.Drawing.Size(150, 18)
        Me.LblC_39.TabIndex = 37
        Me.LblC_39.Text = "LblC_39"
        Me.LblC_39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_39
        '
        Me.LblV_39.AutoSize = False
        Me.LblV_39.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_39.Location = New System.Drawing.Point(160, 180)
        Me.LblV_39.Name = "LblV_39"
        Me.LblV_39.Size = New System.Drawing.Size(190, 18)
        Me.LblV_39.TabIndex = 38
        Me.LblV_39.Text = "- - -"
        Me.LblV_39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_310
        '
        Me.LblC_310.AutoSize = False
        Me.LblC_310.Location = New System.Drawing.Point(8, 200)
        Me.LblC_310.Name = "LblC_310"
        Me.LblC_310.Size = New System.Drawing.Size(150, 18)
        Me.LblC_310.TabIndex = 39
        Me.LblC_310.Text = "LblC_310"
        Me.LblC_310.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_310
        '
        Me.LblV_310.AutoSize = False
        Me.LblV_310.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_310.Location = New System.Drawing.Point(160, 200)
        Me.LblV_310.Name = "LblV_310"
        Me.LblV_310.Size = New System.Drawing.Size(190, 18)
        Me.LblV_310.TabIndex = 40
        Me.LblV_310.Text = "- - -"
        Me.LblV_310.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_311
        '
        Me.LblC_311.AutoSize = False
        Me.LblC_311.Location = New System.Drawing.Point(8, 220)
        Me.LblC_311.Name = "LblC_311"
        Me.LblC_311.Size = New System.Drawing.Size(150, 18)
        Me.LblC_311.TabIndex = 41
        Me.LblC_311.Text = "LblC_311"
        Me.LblC_311.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_311
        '
        Me.LblV_311.AutoSize = False
        Me.LblV_311.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_311.Location = New System.Drawing.Point(160, 220)
        Me.LblV_311.Name = "LblV_311"
        Me.LblV_311.Size = New System.Drawing.Size(190, 18)
        Me.LblV_311.TabIndex = 42
        Me.LblV_311.Text = "- - -"
        Me.LblV_311.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LblV_101)
        Me.GroupBox2.Controls.Add(Me.LblV_102)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 471)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(355, 48)
        Me.GroupBox2.TabIndex = 43
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "GroupBox2"
        '
        'LblV_101
        '
        Me.LblV_101.AutoSize = False
        Me.LblV_101.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_101.Location = New System.Drawing.Point(8, 20)
        Me.LblV_101.Name = "LblV_101"
        Me.LblV_101.Size = New System.Drawing.Size(120, 18)
        Me.LblV_101.TabIndex = 44
        Me.LblV_101.Text = "- - -"
        Me.LblV_101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_102
        '
        Me.LblV_102.AutoSize = False
        Me.LblV_102.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_102.Location = New System.Drawing.Point(160, 20)
        Me.LblV_102.Name = "LblV_102"
        Me.LblV_102.Size = New System.Drawing.Size(120, 18)
        Me.LblV_102.TabIndex = 45
        Me.LblV_102.Text = "- - -"
        Me.LblV_102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.LblC_111)
        Me.GroupBox11.Controls.Add(Me.LblV_111)
        Me.GroupBox11.Controls.Add(Me.LblC_112)
        Me.GroupBox11.Controls.Add(Me.LblV_112)
        Me.GroupBox11.Controls.Add(Me.LblC_113)
        Me.GroupBox11.Controls.Add(Me.LblV_113)
        Me.GroupBox11.Controls.Add(Me.LblC_114)
        Me.GroupBox11.Controls.Add(Me.LblV_114)
        Me.GroupBox11.Location = New System.Drawing.Point(365, 5)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(290, 108)
        Me.GroupBox11.TabIndex = 46
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "GroupBox11"
        '
        'LblC_111
        '
        Me.LblC_111.AutoSize = False
        Me.LblC_111.Location = New System.Drawing.Point(8, 20)
        Me.LblC_111.Name = "LblC_111"
        Me.LblC_111.Size = New System.Drawing.Size(110, 18)
        Me.LblC_111.TabIndex = 47
        Me.LblC_111.Text = "LblC_111"
        Me.LblC_111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_111
        '
        Me.LblV_111.AutoSize = False
        Me.LblV_111.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_111.Location = New System.Drawing.Point(120, 20)
        Me.LblV_111.Name = "LblV_111"
        Me.LblV_111.Size = New System.Drawing.Size(165, 18)
        Me.LblV_111.TabIndex = 48
        Me.LblV_111.Text = "- - -"
        Me.LblV_111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_112
        '
        Me.LblC_112.AutoSize = False
        Me.LblC_112.Location = New System.Drawing.Point(8, 40)
        Me.LblC_112.Name = "LblC_112"
        Me.LblC_112.Size = New System.Drawing.Size(110, 18)
        Me.LblC_112.TabIndex = 49
        Me.LblC_112.Text = "LblC_112"
        Me.LblC_112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_112
        '
        Me.LblV_112.AutoSize = False
        Me.LblV_112.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_112.Location = New System.Drawing.Point(120, 40)
        Me.LblV_112.Name = "LblV_112"
        Me.LblV_112.Size = New System.Drawing.Size(165, 18)
        Me.LblV_112.TabIndex = 50
        Me.LblV_112.Text = "- - -"
        Me.LblV_112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_113
        '
        Me.LblC_113.AutoSize = False
        Me.LblC_113.Location = New System.Drawing.Point(8, 60)
        Me.LblC_113.Name = "LblC_113"
        Me.LblC_113.Size = New System.Drawing.Size(110, 18)
        Me.LblC_113.TabIndex = 51
        Me.LblC_113.Text = "LblC_113"
        Me.LblC_113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_113
        '
        Me.LblV_113.AutoSize = False
        Me.LblV_113.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_113.Location = New System.Drawing.Point(120, 60)
        Me.LblV_113.Name = "LblV_113"
        Me.LblV_113.Size = New System.Drawing.Size(165, 18)
        Me.LblV_113.TabIndex = 52
        Me.LblV_113.Text = "- - -"
        Me.LblV_113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_114
        '
        Me.LblC_114.AutoSize = False
        Me.LblC_114.Location = New System.Drawing.Point(8, 80)
        Me.LblC_114.Name = "LblC_114"
        Me.LblC_114.Size = New System.Drawing.Size(110, 18)
        Me.LblC_114.TabIndex = 53
        Me.LblC_114.Text = "LblC_114"
        Me.LblC_114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_114
        '
        Me.LblV_114.AutoSize = False
        Me.LblV_114.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_114.Location = New System.Drawing.Point(120, 80)
        Me.LblV_114.Name = "LblV_114"
        Me.LblV_114.Size = New System.Drawing.Size(165, 18)
        Me.LblV_114.TabIndex = 54
        Me.LblV_114.Text = "- - -"
        Me.LblV_114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LblC_51)
        Me.GroupBox5.Controls.Add(Me.LblV_51)
        Me.GroupBox5.Controls.Add(Me.LblC_52)
        Me.GroupBox5.Controls.Add(Me.LblV_52)
        Me.GroupBox5.Controls.Add(Me.LblC_53)
        Me.GroupBox5.Controls.Add(Me.LblV_53)
        Me.GroupBox5.Location = New System.Drawing.Point(365, 118)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(290, 88)
        Me.GroupBox5.TabIndex = 55
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "GroupBox5"
        '
        'LblC_51
        '
        Me.LblC_51.AutoSize = False
        Me.LblC_51.Location = New System.Drawing.Point(8, 20)
        Me.LblC_51.Name = "LblC_51"
        Me.LblC_51.Size = New System.Drawing.Size(110, 18)
        Me.LblC_51.TabIndex = 56
        Me.LblC_51.Text = "LblC_51"
        Me.LblC_51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_51
        '
        Me.LblV_51.AutoSize = False
        Me.LblV_51.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_51.Location = New System.Drawing.Point(120, 20)
        Me.LblV_51.Name = "LblV_51"
        Me.LblV_51.Size = New System.Drawing.Size(165, 18)
        Me.LblV_51.TabIndex = 57
        Me.LblV_51.Text = "- - -"
        Me.LblV_51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_52
        '
        Me.LblC_52.AutoSize = False
        Me.LblC_52.Location = New System.Drawing.Point(8, 40)
        Me.LblC_52.Name = "LblC_52"
        Me.LblC_52.Size = New System.Drawing.Size(110, 18)
        Me.LblC_52.TabIndex = 58
        Me.LblC_52.Text = "LblC_52"
        Me.LblC_52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_52
        '
        Me.LblV_52.AutoSize = False
        Me.LblV_52.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_52.Location = New System.Drawing.Point(120, 40)
        Me.LblV_52.Name = "LblV_52"
        Me.LblV_52.Size = New System.Drawing.Size(165, 18)
        Me.LblV_52.TabIndex = 59
        Me.LblV_52.Text = "- - -"
        Me.LblV_52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_53
        '
        Me.LblC_53.AutoSize = False
        Me.LblC_53.Location = New System.Drawing.Point(8, 60)
        Me.LblC_53.Name = "LblC_53"
        Me.LblC_53.Size = New System.Drawing.Size(110, 18)
        Me.LblC_53.TabIndex = 60
        Me.LblC_53.Text = "LblC_53"
        Me.LblC_53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_53
        '
        Me.LblV_53.AutoSize = False
        Me.LblV_53.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_53.Location = New System.Drawing.Point(120, 60)
        Me.LblV_53.Name = "LblV_53"
        Me.LblV_53.Size = New System.Drawing.Size(165, 18)
        Me.LblV_53.TabIndex = 61
        Me.LblV_53.Text = "- - -"
        Me.LblV_53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.LblC_61)
        Me.GroupBox6.Controls.Add(Me.LblV_61)
        Me.GroupBox6.Controls.Add(Me.LblC_62)
        Me.GroupBox6.Controls.Add(Me.LblV_62)
        Me.GroupBox6.Location = New System.Drawing.Point(365, 211)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(290, 68)
        Me.GroupBox6.TabIndex = 62
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "GroupBox6"
        '
        'LblC_61
        '
        Me.LblC_61.AutoSize = False
        Me.LblC_61.Location = New System.Drawing.Point(8, 20)
        Me.LblC_61.Name = "LblC_61"
        Me.LblC_61.Size = New System.Drawing.Size(110, 18)
        Me.LblC_61.TabIndex = 63
        Me.LblC_61.Text = "LblC_61"
        Me.LblC_61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_61
        '
        Me.LblV_61.AutoSize = False
        Me.LblV_61.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_61.Location = New System.Drawing.Point(120, 20)
        Me.LblV_61.Name = "LblV_61"
        Me.LblV_61.Size = New System.Drawing.Size(165, 18)
        Me.LblV_61.TabIndex = 64
        Me.LblV_61.Text = "- - -"
        Me.LblV_61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_62
        '
        Me.LblC_62.AutoSize = False
        Me.LblC_62.Location = New System.Drawing.Point(8, 40)
        Me.LblC_62.Name = "LblC_62"
        Me.LblC_62.Size = New System.Drawing.Size(110, 18)
        Me.LblC_62.TabIndex = 65
        Me.LblC_62.Text = "LblC_62"
        Me.LblC_62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_62
        '
        Me.LblV_62.AutoSize = False
        Me.LblV_62.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_62.Location = New System.Drawing.Point(120, 40)
        Me.LblV_62.Name = "LblV_62"
        Me.LblV_62.Size = New System.Drawing.Size(165, 18)
        Me.LblV_62.TabIndex = 66
        Me.LblV_62.Text = "- - -"
        Me.LblV_62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.LblC_71)
        Me.GroupBox7.Controls.Add(Me.LblV_71)
        Me.GroupBox7.Controls.Add(Me.LblC_72)
        Me.GroupBox7.Controls.Add(Me.LblV_72)
        Me.GroupBox7.Location = New System.Drawing.Point(365, 284)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(290, 68)
        Me.GroupBox7.TabIndex = 67
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "GroupBox7"
        '
        'LblC_71
        '
        Me.LblC_71.AutoSize = False
        Me.LblC_71.Location = New System.Drawing.Point(8, 20)
        Me.LblC_71.Name = "LblC_71"
        Me.LblC_71.Size = New System.Drawing.Size(110, 18)
        Me.LblC_71.TabIndex = 68
        Me.LblC_71.Text = "LblC_71"
        Me.LblC_71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_71
        '
        Me.LblV_71.AutoSize = False
        Me.LblV_71.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_71.Location = New System.Drawing.Point(120, 20)
        Me.LblV_71.Name = "LblV_71"
        Me.LblV_71.Size = New System.Drawing.Size(165, 18)
        Me.LblV_71.TabIndex = 69
        Me.LblV_71.Text = "- - -"
        Me.LblV_71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_72
        '
        Me.LblC_72.AutoSize = False
        Me.LblC_72.Location = New System.Drawing.Point(8, 40)
        Me.LblC_72.Name = "LblC_72"
        Me.LblC_72.Size = New System.Drawing.Size(110, 18)
        Me.LblC_72.TabIndex = 70
        Me.LblC_72.Text = "LblC_72"
        Me.LblC_72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_72
        '
        Me.LblV_72.AutoSize = False
        Me.LblV_72.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_72.Location = New System.Drawing.Point(120, 40)
        Me.LblV_72.Name = "LblV_72"
        Me.LblV_72.Size = New System.Drawing.Size(165, 18)
        Me.LblV_72.TabIndex = 71
        Me.LblV_72.Text = "- - -"
        Me.LblV_72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.LblC_1201)
        Me.GroupBox12.Controls.Add(Me.LblV_1201)
        Me.GroupBox12.Controls.Add(Me.LblC_1202)
        Me.GroupBox12.Controls.Add(Me.LblV_1202)
        Me.GroupBox12.Controls.Add(Me.LblC_1203)
        Me.GroupBox12.Controls.Add(Me.LblV_1203)
        Me.GroupBox12.Controls.Add(Me.LblC_1204)
        Me.GroupBox12.Controls.Add(Me.LblV_1204)
        Me.GroupBox12.Controls.Add(Me.LblC_1205)
        Me.GroupBox12.Controls.Add(Me.LblV_1205)
        Me.GroupBox12.Location = New System.Drawing.Point(365, 357)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(290, 128)
        Me.GroupBox12.TabIndex = 72
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "GroupBox12"
        '
        'LblC_1201
        '
        Me.LblC_1201.AutoSize = False
        Me.LblC_1201.Location = New System.Drawing.Point(8, 20)
        Me.LblC_1201.Name = "LblC_1201"
        Me.LblC_1201.Size = New System.Drawing.Size(110, 18)
        Me.LblC_1201.TabIndex = 73
        Me.LblC_1201.Text = "LblC_1201"
        Me.LblC_1201.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_1201
        '
        Me.LblV_1201.AutoSize = False
        Me.LblV_1201.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_1201.Location = New System.Drawing.Point(120, 20)
        Me.LblV_1201.Name = "LblV_1201"
        Me.LblV_1201.Size = New System.Drawing.Size(165, 18)
        Me.LblV_1201.TabIndex = 74
        Me.LblV_1201.Text = "- - -"
        Me.LblV_1201.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_1202
        '
        Me.LblC_1202.AutoSize = False
        Me.LblC_1202.Location = New System.Drawing.Point(8, 40)
        Me.LblC_1202.Name = "LblC_1202"
        Me.LblC_1202.Size = New System.Drawing.Size(110, 18)
        Me.LblC_1202.TabIndex = 75
        Me.LblC_1202.Text = "LblC_1202"
        Me.LblC_1202.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_1202
        '
        Me.LblV_1202.AutoSize = False
        Me.LblV_1202.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_1202.Location = New System.Drawing.Point(120, 40)
        Me.LblV_1202.Name = "LblV_1202"
        Me.LblV_1202.Size = New System.Drawing.Size(165, 18)
        Me.LblV_1202.TabIndex = 76
        Me.LblV_1202.Text = "- - -"
        Me.LblV_1202.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_1203
        '
        Me.LblC_1203.AutoSize = False
        Me.LblC_1203.Location = New System.Drawing.Point(8, 60)
        Me.LblC_1203.Name = "LblC_1203"
        Me.LblC_1203.Size = New System.Drawing.Size(110, 18)
        Me.LblC_1203.TabIndex = 77
        Me.LblC_1203.Text = "LblC_1203"
        Me.LblC_1203.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_1203
        '
        Me.LblV_1203.AutoSize = False
        Me.LblV_1203.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_1203.Location = New System.Drawing.Point(120, 60)
        Me.LblV_1203.Name = "LblV_1203"
        Me.LblV_1203.Size = New System.Drawing.Size(165, 18)
        Me.LblV_1203.TabIndex = 78
        Me.LblV_1203.Text = "- - -"
        Me.LblV_1203.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_1204
        '
        Me.LblC_1204.AutoSize = False
        Me.LblC_1204.Location = New System.Drawing.Point(8, 80)
        Me.LblC_1204.Name = "LblC_1204"
        Me.LblC_1204.Size = New System.Drawing.Size(110, 18)
        Me.LblC_1204.TabIndex = 79
        Me.LblC_1204.Text = "LblC_1204"
        Me.LblC_1204.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_1204
        '
        Me.LblV_1204.AutoSize = False
        Me.LblV_1204.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_1204.Location = New System.Drawing.Point(120, 80)
        Me.LblV_1204.Name = "LblV_1204"
        Me.LblV_1204.Size = New System.Drawing.Size(165, 18)
        Me.LblV_1204.TabIndex = 80
        Me.LblV_1204.Text = "- - -"
        Me.LblV_1204.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblC_1205
        '
        Me.LblC_1205.AutoSize = False
        Me.LblC_1205.Location = New System.Drawing.Point(8, 100)
        Me.LblC_1205.Name = "LblC_1205"
        Me.LblC_1205.Size = New System.Drawing.Size(110, 18)
        Me.LblC_1205.TabIndex = 81
        Me.LblC_1205.Text = "LblC_1205"
        Me.LblC_1205.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV_1205
        '
        Me.LblV_1205.AutoSize = False
        Me.LblV_1205.ForeColor = System.Drawing.Color.Sienna
        Me.LblV_1205.Location = New System.Drawing.Point(120, 100)
        Me.LblV_1205.Name = "LblV_1205"
        Me.LblV_1205.Size = New System.Drawing.Size(165, 18)
        Me.LblV_1205.TabIndex = 82
        Me.LblV_1205.Text = "- - -"
        Me.LblV_1205.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel_Input)
        Me.GroupBox4.Controls.Add(Me.LblC_41)
        Me.GroupBox4.Controls.Add(Me.LblC_42)
        Me.GroupBox4.Controls.Add(Me.LblC_43)
        Me.GroupBox4.Controls.Add(Me.LblC_44)
        Me.GroupBox4.Controls.Add(Me.LblC_45)
        Me.GroupBox4.Controls.Add(Me.Pic_Stop)
        Me.GroupBox4.Controls.Add(Me.LblC_Stop)
        Me.GroupBox4.Location = New System.Drawing.Point(660, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(335, 148)
        Me.GroupBox4.TabIndex = 83
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "GroupBox4"
        '
        'Panel_Input
        '
        Me.Panel_Input.Controls.Add(Me.Pic_Input1)
        Me.Panel_Input.Controls.Add(Me.Pic_Input2)
        Me.Panel_Input.Controls.Add(Me.Pic_Input3)
        Me.Panel_Input.Controls.Add(Me.Pic_Input4)
        Me.Panel_Input.Controls.Add(Me.Pic_Input5)
        Me.Panel_Input.Location = New System.Drawing.Point(8, 20)
        Me.Panel_Input.Name = "Panel_Input"
        Me.Panel_Input.Size = New System.Drawing.Size(20, 100)
        Me.Panel_Input.TabIndex = 84
        '
        'Pic_Input1
        '
        Me.Pic_Input1.Location = New System.Drawing.Point(1, 1)
        Me.Pic_Input1.Name = "Pic_Input1"
        Me.Pic_Input1.Size = New System.Drawing.Size(18, 18)
        Me.Pic_Input1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Input1.TabIndex = 85
        Me.Pic_Input1.TabStop = False
        '
        'LblC_41
        '
        Me.LblC_41.AutoSize = False
        Me.LblC_41.Location = New System.Drawing.Point(32, 20)
        Me.LblC_41.Name = "LblC_41"
        Me.LblC_41.Size = New System.Drawing.Size(295, 18)
        Me.LblC_41.TabIndex = 86
        Me.LblC_41.Text = "LblC_41"
        Me.LblC_41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_Input2
        '
        Me.Pic_Input2.Location = New System.Drawing.Point(1, 21)
        Me.Pic_Input2.Name = "Pic_Input2"
        Me.Pic_Input2.Size = New System.Drawing.Size(18, 18)
        Me.Pic_Input2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Input2.TabIndex = 87
        Me.Pic_Input2.TabStop = False
        '
        'LblC_42
        '
        Me.LblC_42.AutoSize = False
        Me.LblC_42.Location = New System.Drawing.Point(32, 40)
        Me.LblC_42.Name = "LblC_42"
        Me.LblC_42.Size = New System.Drawing.Size(295, 18)
        Me.LblC_42.TabIndex = 88
        Me.LblC_42.Text = "LblC_42"
        Me.LblC_42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_Input3
        '
        Me.Pic_Input3.Location = New System.Drawing.Point(1, 41)
        Me.Pic_Input3.Name = "Pic_Input3"
        Me.Pic_Input3.Size = New System.Drawing.Size(18, 18)
        Me.Pic_Input3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Input3.TabIndex = 89
        Me.Pic_Input3.TabStop = False
        '
        'LblC_43
        '
        Me.LblC_43.AutoSize = False
        Me.LblC_43.Location = New System.Drawing.Point(32, 60)
        Me.LblC_43.Name = "LblC_43"
        Me.LblC_43.Size = New System.Drawing.Size(295, 18)
        Me.LblC_43.TabIndex = 90
        Me.LblC_43.Text = "LblC_43"
        Me.LblC_43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_Input4
        '
        Me.Pic_Input4.Location = New System.Drawing.Point(1, 61)
        Me.Pic_Input4.Name = "Pic_Input4"
        Me.Pic_Input4.Size = New System.Drawing.Size(18, 18)
        Me.Pic_Input4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Input4.TabIndex = 91
        Me.Pic_Input4.TabStop = False
        '
        'LblC_44
        '
        Me.LblC_44.AutoSize = False
        Me.LblC_44.Location = New System.Drawing.Point(32, 80)
        Me.LblC_44.Name = "LblC_44"
        Me.LblC_44.Size = New System.Drawing.Size(295, 18)
        Me.LblC_44.TabIndex = 92
        Me.LblC_44.Text = "LblC_44"
        Me.LblC_44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_Input5
        '
        Me.Pic_Input5.Location = New System.Drawing.Point(1, 81)
        Me.Pic_Input5.Name = "Pic_Input5"
        Me.Pic_Input5.Size = New System.Drawing.Size(18, 18)
        Me.Pic_Input5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Input5.TabIndex = 93
        Me.Pic_Input5.TabStop = False
        '
        'LblC_45
        '
        Me.LblC_45.AutoSize = False
        Me.LblC_45.Location = New System.Drawing.Point(32, 100)
        Me.LblC_45.Name = "LblC_45"
        Me.LblC_45.Size = New System.Drawing.Size(295, 18)
        Me.LblC_45.TabIndex = 94
        Me.LblC_45.Text = "LblC_45"
        Me.LblC_45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_Stop
        '
        Me.Pic_Stop.Location = New System.Drawing.Point(9, 121)
        Me.Pic_Stop.Name = "Pic_Stop"
        Me.Pic_Stop.Size = New System.Drawing.Size(18, 18)
        Me.Pic_Stop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Stop.TabIndex = 95
        Me.Pic_Stop.TabStop = False
        '
        'LblC_Stop
        '
        Me.LblC_Stop.AutoSize = False
        Me.LblC_Stop.Location = New System.Drawing.Point(32, 120)
        Me.LblC_Stop.Name = "LblC_Stop"
        Me.LblC_Stop.Size = New System.Drawing.Size(295, 18)
        Me.LblC_Stop.TabIndex = 96
        Me.LblC_Stop.Text = "LblC_Stop"
        Me.LblC_Stop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Panel_Output)
        Me.GroupBox8.Controls.Add(Me.LblC_81)
        Me.GroupBox8.Controls.Add(Me.Btn_11)
        Me.GroupBox8.Controls.Add(Me.Btn_12)
        Me.GroupBox8.Controls.Add(Me.LblC_82)
        Me.GroupBox8.Controls.Add(Me.Btn_21)
        Me.GroupBox8.Controls.Add(Me.Btn_22)
        Me.GroupBox8.Controls.Add(Me.LblC_83)
        Me.GroupBox8.Controls.Add(Me.Btn_31)
        Me.GroupBox8.Controls.Add(Me.Btn_32)
        Me.GroupBox8.Controls.Add(Me.LblC_84)
        Me.GroupBox8.Controls.Add(Me.Btn_41)
        Me.GroupBox8.Controls.Add(Me.Btn_42)
        Me.GroupBox8.Controls.Add(Me.LblC_85)
        Me.GroupBox8.Controls.Add(Me.Btn_51)
        Me.GroupBox8.Controls.Add(Me.Btn_52)
        Me.GroupBox8.Controls.Add(Me.LblC_86)
        Me.GroupBox8.Controls.Add(Me.Btn_61)
        Me.GroupBox8.Controls.Add(Me.Btn_62)
        Me.GroupBox8.Controls.Add(Me.Pic_Oil)
        Me.GroupBox8.Controls.Add(Me.LblC_Oil)
        Me.GroupBox8.Controls.Add(Me.Pic_Start)
        Me.GroupBox8.Controls.Add(Me.LblC_Start)
        Me.GroupBox8.Location = New System.Drawing.Point(660, 158)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(335, 204)
        Me.GroupBox8.TabIndex = 97
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "GroupBox8"
        '
        'Panel_Output
        '
        Me.Panel_Output.Controls.Add(Me.Pic_Output1)
        Me.Panel_Output.Controls.Add(Me.Pic_Output2)
        Me.Panel_Output.Controls.Add(Me.Pic_Output3)
        Me.Panel_Output.Controls.Add(Me.Pic_Output4)
        Me.Panel_Output.Controls.Add(Me.Pic_Output5)
        Me.Panel_Output.Controls.Add(Me.Pic_Output6)
        Me.Panel_Output.Location = New System.Drawing.Point(8, 20)
        Me.Panel_Output.Name = "Panel_Output"
        Me.Panel_Output.Size = New System.Drawing.Size(20, 132)
        Me.Panel_Output.TabIndex = 98
        '
        'Pic_Output1
        '
        Me.Pic_Output1.Location = New System.Drawing.Point(1, 2)
        Me.Pic_Output1.Name = "Pic_Output1"
        Me.Pic_Output1.Size = New System.Drawing.Size(18, 18)
        Me.Pic_Output1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Output1.TabIndex = 99
        Me.Pic_Output1.TabStop = False
        '
        'LblC_81
        '
        Me.LblC_81.AutoSize = False
        Me.LblC_81.Location = New System.Drawing.Point(32, 21)
        Me.LblC_81.Name = "LblC_81"
        Me.LblC_81.Size = New System.Drawing.Size(200, 18)
        Me.LblC_81.TabIndex = 100
        Me.LblC_81.Text = "LblC_81"
        Me.LblC_81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn_11
        '
        Me.Btn_11.Location = New System.Drawing.Point(238, 20)
        Me.Btn_11.Name = "Btn_11"
        Me.Btn_11.Size = New System.Drawing.Size(42, 24)
        Me.Btn_11.TabIndex = 101
        Me.Btn_11.Text = "Btn_11"
        Me.Btn_11.UseVisualStyleBackColor = True
        Me.Btn_11.Visible = False
        '
        'Btn_12
        '
        Me.Btn_12.Location = New System.Drawing.Point(284, 20)
        Me.Btn_12.Name = "Btn_12"
        Me.Btn_12.Size = New System.Drawing.Size(42, 24)
        Me.Btn_12.TabIndex = 102
        Me.Btn_12.Text = "Btn_12"
        Me.Btn_12.UseVisualStyleBackColor = True
        Me.Btn_12.Visible = False
        '
        'Pic_Output2
        '
        Me.Pic_Output2.Location = New System.Drawing.Point(1, 24)
        Me.Pic_Output2.Name = "Pic_Output2"
        Me.Pic_Output2.Size = New System.Drawing.Size(18, 18)
        Me.Pic_Output2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Output2.TabIndex = 103
        Me.Pic_Output2.TabStop = False
        '
        'LblC_82
        '
        Me.LblC_82.AutoSize = False
        Me.LblC_82.Location = New System.Drawing.Point(32, 43)
        Me.LblC_82.Name = "LblC_82"
        Me.LblC_82.Size = New System.Drawing.Size(200, 18)
        Me.LblC_82.TabIndex = 104
        Me.LblC_82.Text = "LblC_82"
        Me.LblC_82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn_21
        '
        Me.Btn_21.Location = New System.Drawing.Point(238, 42)
        Me.Btn_21.Name = "Btn_21"
        Me.Btn_21.Size = New System.Drawing.Size(42, 24)
        Me.Btn_21.TabIndex = 105
        Me.Btn_21.Text = "Btn_21"
        Me.Btn_21.UseVisualStyleBackColor = True
        Me.Btn_21.Visible = False
        '
        'Btn_22
        '
        Me.Btn_22.Location = New System.Drawing.Point(284, 42)
        Me.Btn_22.Name = "Btn_22"
        Me.Btn_22.Size = New System.Drawing.Size(42, 24)
        Me.Btn_22.TabIndex = 106
        Me.Btn_22.Text = "Btn_22"
        Me.Btn_22.UseVisualStyleBackColor = True
        Me.Btn_22.Visible = False
        '
        'Pic_Output3
        '
        Me.Pic_Output3.Location = New System.Drawing.Point(1, 46)
        Me.Pic_Output3.Name = "Pic_Output3"
        Me.Pic_Output3.Size = New System.Drawing.Size(18, 18)
        Me.Pic_Output3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Output3.TabIndex = 107
        Me.Pic_Output3.TabStop = False
        '
        'LblC_83
        '
        Me.LblC_83.AutoSize = False
        Me.LblC_83.Location = New System.Drawing.Point(32, 65)
        Me.LblC_83.Name = "LblC_83"
        Me.LblC_83.Size = New System.Drawing.Size(200, 18)
        Me.LblC_83.TabIndex = 108
        Me.LblC_83.Text = "LblC_83"
        Me.LblC_83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn_31
        '
        Me.Btn_31.Location = New System.Drawing.Point(238, 64)
        Me.Btn_31.Name = "Btn_31"
        Me.Btn_31.Size = New System.Drawing.Size(42, 24)
        Me.Btn_31.TabIndex = 109
        Me.Btn_31.Text = "Btn_31"
        Me.Btn_31.UseVisualStyleBackColor = True
        Me.Btn_31.Visible = False
        '
        'Btn_32
        '
        Me.Btn_32.Location = New System.Drawing.Point(284, 64)
        Me.Btn_32.Name = "Btn_32"
        Me.Btn_32.Size = New System.Drawing.Size(42, 24)
        Me.Btn_32.TabIndex = 110
        Me.Btn_32.Text = "Btn_32"
        Me.Btn_32.UseVisualStyleBackColor = True
        Me.Btn_32.Visible = False
        '
        'Pic_Output4
        '
        Me.Pic_Output4.Location = New System.Drawing.Point(1, 68)
        Me.Pic_Output4.Name = "Pic_Output4"
        Me.Pic_Output4.Size = New System.Drawing.Size(18, 18)
        Me.Pic_Output4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Output4.TabIndex = 111
        Me.Pic_Output4.TabStop = False
        '
        'LblC_84
        '
        Me.LblC_84.AutoSize = False
        Me.LblC_84.Location = New System.Drawing.Point(32, 87)
        Me.LblC_84.Name = "LblC_84"
        Me.LblC_84.Size = New System.Drawing.Size(200, 18)
        Me.LblC_84.TabIndex = 112
        Me.LblC_84.Text = "LblC_84"
        Me.LblC_84.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn_41
        '
        Me.Btn_41.Location = New System.Drawing.Point(238, 86)
        Me.Btn_41.Name = "Btn_41"
        Me.Btn_41.Size = New System.Drawing.Size(42, 24)
        Me.Btn_41.TabIndex = 113
        Me.Btn_41.Text = "Btn_41"
        Me.Btn_41.UseVisualStyleBackColor = True
        Me.Btn_41.Visible = False
        '
        'Btn_42
        '
        Me.Btn_42.Location = New System.Drawing.Point(284, 86)
        Me.Btn_42.Name = "Btn_42"
        Me.Btn_42.Size = New System.Drawing.Size(42, 24)
        Me.Btn_42.TabIndex = 114
        Me.Btn_42.Text = "Btn_42"
        Me.Btn_42.UseVisualStyleBackColor = True
        Me.Btn_42.Visible = False
        '
        'Pic_Output5
        '
        Me.Pic_Output5.Location = New System.Drawing.Point(1, 90)
        Me.Pic_Output5.Name = "Pic_Output5"
        Me.Pic_Output5.Size = New System.Drawing.Size(18, 18)
        Me.Pic_Output5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Output5.TabIndex = 115
        Me.Pic_Output5.TabStop = False
        '
        'LblC_85
        '
        Me.LblC_85.AutoSize = False
        Me.LblC_85.Location = New System.Drawing.Point(32, 109)
        Me.LblC_85.Name = "LblC_85"
        Me.LblC_85.Size = New System.Drawing.Size(200, 18)
        Me.LblC_85.TabIndex = 116
        Me.LblC_85.Text = "LblC_85"
        Me.LblC_85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn_51
        '
        Me.Btn_51.Location = New System.Drawing.Point(238, 108)
        Me.Btn_51.Name = "Btn_51"
        Me.Btn_51.Size = New System.Drawing.Size(42, 24)
        Me.Btn_51.TabIndex = 117
        Me.Btn_51.Text = "Btn_51"
        Me.Btn_51.UseVisualStyleBackColor = True
        Me.Btn_51.Visible = False
        '
        'Btn_52
        '
        Me.Btn_52.Location = New System.Drawing.Point(284, 108)
        Me.Btn_52.Name = "Btn_52"
        Me.Btn_52.Size = New System.Drawing.Size(42, 24)
        Me.Btn_52.TabIndex = 118
        Me.Btn_52.Text = "Btn_52"
        Me.Btn_52.UseVisualStyleBackColor = True
        Me.Btn_52.Visible = False
        '
        'Pic_Output6
        '
        Me.Pic_Output6.Location = New System.Drawing.Point(1, 112)
        Me.Pic_Output6.Name = "Pic_Output6"
        Me.Pic_Output6.Size = New System.Drawing.Size(18, 18)
        Me.Pic_Output6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Output6.TabIndex = 119
        Me.Pic_Output6.TabStop = False
        '
        'LblC_86
        '
        Me.LblC_86.AutoSize = False
        Me.LblC_86.Location = New System.Drawing.Point(32, 131)
        Me.LblC_86.Name = "LblC_86"
        Me.LblC_86.Size = New System.Drawing.Size(200, 18)
        Me.LblC_86.TabIndex = 120
        Me.LblC_86.Text = "LblC_86"
        Me.LblC_86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Btn_61
        '
        Me.Btn_61.Location = New System.Drawing.Point(238, 130)
        Me.Btn_61.Name = "Btn_61"
        Me.Btn_61.Size = New System.Drawing.Size(42, 24)
        Me.Btn_61.TabIndex = 121
        Me.Btn_61.Text = "Btn_61"
        Me.Btn_61.UseVisualStyleBackColor = True
        Me.Btn_61.Visible = False
        '
        'Btn_62
        '
        Me.Btn_62.Location = New System.Drawing.Point(284, 130)
        Me.Btn_62.Name = "Btn_62"
        Me.Btn_62.Size = New System.Drawing.Size(42, 24)
        Me.Btn_62.TabIndex = 122
        Me.Btn_62.Text = "Btn_62"
        Me.Btn_62.UseVisualStyleBackColor = True
        Me.Btn_62.Visible = False
        '
        'Pic_Oil
        '
        Me.Pic_Oil.Location = New System.Drawing.Point(9, 154)
        Me.Pic_Oil.Name = "Pic_Oil"
        Me.Pic_Oil.Size = New System.Drawing.Size(18, 18)
        Me.Pic_Oil.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Oil.TabIndex = 123
        Me.Pic_Oil.TabStop = False
        '
        'LblC_Oil
        '
        Me.LblC_Oil.AutoSize = False
        Me.LblC_Oil.Location = New System.Drawing.Point(32, 153)
        Me.LblC_Oil.Name = "LblC_Oil"
        Me.LblC_Oil.Size = New System.Drawing.Size(295, 18)
        Me.LblC_Oil.TabIndex = 124
        Me.LblC_Oil.Text = "LblC_Oil"
        Me.LblC_Oil.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_Start
        '
        Me.Pic_Start.Location = New System.Drawing.Point(9, 176)
        Me.Pic_Start.Name = "Pic_Start"
        Me.Pic_Start.Size = New System.Drawing.Size(18, 18)
        Me.Pic_Start.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_Start.TabIndex = 125
        Me.Pic_Start.TabStop = False
        '
        'LblC_Start
        '
        Me.LblC_Start.AutoSize = False
        Me.LblC_Start.Location = New System.Drawing.Point(32, 175)
        Me.LblC_Start.Name = "LblC_Start"
        Me.LblC_Start.Size = New System.Drawing.Size(295, 18)
        Me.LblC_Start.TabIndex = 126
        Me.LblC_Start.Text = "LblC_Start"
        Me.LblC_Start.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Panel_State)
        Me.GroupBox9.Controls.Add(Me.LblC_State1)
        Me.GroupBox9.Controls.Add(Me.LblC_State2)
        Me.GroupBox9.Controls.Add(Me.LblC_State3)
        Me.GroupBox9.Controls.Add(Me.LblC_State4)
        Me.GroupBox9.Controls.Add(Me.LblC_State5)
        Me.GroupBox9.Location = New System.Drawing.Point(660, 370)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(335, 128)
        Me.GroupBox9.TabIndex = 127
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "GroupBox9"
        '
        'Panel_State
        '
        Me.Panel_State.Controls.Add(Me.Pic_state1)
        Me.Panel_State.Controls.Add(Me.Pic_state2)
        Me.Panel_State.Controls.Add(Me.Pic_state3)
        Me.Panel_State.Controls.Add(Me.Pic_state4)
        Me.Panel_State.Controls.Add(Me.Pic_state5)
        Me.Panel_State.Location = New System.Drawing.Point(8, 20)
        Me.Panel_State.Name = "Panel_State"
        Me.Panel_State.Size = New System.Drawing.Size(20, 100)
        Me.Panel_State.TabIndex = 128
        '
        'Pic_state1
        '
        Me.Pic_state1.Location = New System.Drawing.Point(1, 1)
        Me.Pic_state1.Name = "Pic_state1"
        Me.Pic_state1.Size = New System.Drawing.Size(18, 18)
        Me.Pic_state1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_state1.TabIndex = 129
        Me.Pic_state1.TabStop = False
        '
        'LblC_State1
        '
        Me.LblC_State1.AutoSize = False
        Me.LblC_State1.Location = New System.Drawing.Point(32, 20)
        Me.LblC_State1.Name = "LblC_State1"
        Me.LblC_State1.Size = New System.Drawing.Size(295, 18)
        Me.LblC_State1.TabIndex = 130
        Me.LblC_State1.Text = "LblC_State1"
        Me.LblC_State1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_state2
        '
        Me.Pic_state2.Location = New System.Drawing.Point(1, 21)
        Me.Pic_state2.Name = "Pic_state2"
        Me.Pic_state2.Size = New System.Drawing.Size(18, 18)
        Me.Pic_state2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_state2.TabIndex = 131
        Me.Pic_state2.TabStop = False
        '
        'LblC_State2
        '
        Me.LblC_State2.AutoSize = False
        Me.LblC_State2.Location = New System.Drawing.Point(32, 40)
        Me.LblC_State2.Name = "LblC_State2"
        Me.LblC_State2.Size = New System.Drawing.Size(295, 18)
        Me.LblC_State2.TabIndex = 132
        Me.LblC_State2.Text = "LblC_State2"
        Me.LblC_State2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_state3
        '
        Me.Pic_state3.Location = New System.Drawing.Point(1, 41)
        Me.Pic_state3.Name = "Pic_state3"
        Me.Pic_state3.Size = New System.Drawing.Size(18, 18)
        Me.Pic_state3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_state3.TabIndex = 133
        Me.Pic_state3.TabStop = False
        '
        'LblC_State3
        '
        Me.LblC_State3.AutoSize = False
        Me.LblC_State3.Location = New System.Drawing.Point(32, 60)
        Me.LblC_State3.Name = "LblC_State3"
        Me.LblC_State3.Size = New System.Drawing.Size(295, 18)
        Me.LblC_State3.TabIndex = 134
        Me.LblC_State3.Text = "LblC_State3"
        Me.LblC_State3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_state4
        '
        Me.Pic_state4.Location = New System.Drawing.Point(1, 61)
        Me.Pic_state4.Name = "Pic_state4"
        Me.Pic_state4.Size = New System.Drawing.Size(18, 18)
        Me.Pic_state4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_state4.TabIndex = 135
        Me.Pic_state4.TabStop = False
        '
        'LblC_State4
        '
        Me.LblC_State4.AutoSize = False
        Me.LblC_State4.Location = New System.Drawing.Point(32, 80)
        Me.LblC_State4.Name = "LblC_State4"
        Me.LblC_State4.Size = New System.Drawing.Size(295, 18)
        Me.LblC_State4.TabIndex = 136
        Me.LblC_State4.Text = "LblC_State4"
        Me.LblC_State4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pic_state5
        '
        Me.Pic_state5.Location = New System.Drawing.Point(1, 81)
        Me.Pic_state5.Name = "Pic_state5"
        Me.Pic_state5.Size = New System.Drawing.Size(18, 18)
        Me.Pic_state5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_state5.TabIndex = 137
        Me.Pic_state5.TabStop = False
        '
        'LblC_State5
        '
        Me.LblC_State5.AutoSize = False
        Me.LblC_State5.Location = New System.Drawing.Point(32, 100)
        Me.LblC_State5.Name = "LblC_State5"
        Me.LblC_State5.Size = New System.Drawing.Size(295, 18)
        Me.LblC_State5.TabIndex = 138
        Me.LblC_State5.Text = "LblC_State5"
        Me.LblC_State5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Alarm1
        '
        Me.Lbl_Alarm1.AutoSize = False
        Me.Lbl_Alarm1.BackColor = System.Drawing.Color.White
        Me.Lbl_Alarm1.Location = New System.Drawing.Point(5, 526)
        Me.Lbl_Alarm1.Name = "Lbl_Alarm1"
        Me.Lbl_Alarm1.Size = New System.Drawing.Size(192, 18)
        Me.Lbl_Alarm1.TabIndex = 139
        Me.Lbl_Alarm1.Text = "Lbl_Alarm1"
        Me.Lbl_Alarm1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.Location = New System.Drawing.Point(5, 546)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(192, 99)
        Me.ListBox1.TabIndex = 140
        '
        'Lbl_Alarm2
        '
        Me.Lbl_Alarm2.AutoSize = False
        Me.Lbl_Alarm2.BackColor = System.Drawing.Color.White
        Me.Lbl_Alarm2.Location = New System.Drawing.Point(203, 526)
        Me.Lbl_Alarm2.Name = "Lbl_Alarm2"
        Me.Lbl_Alarm2.Size = New System.Drawing.Size(192, 18)
        Me.Lbl_Alarm2.TabIndex = 141
        Me.Lbl_Alarm2.Text = "Lbl_Alarm2"
        Me.Lbl_Alarm2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.IntegralHeight = False
        Me.ListBox2.Location = New System.Drawing.Point(203, 546)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(192, 99)
        Me.ListBox2.TabIndex = 142
        '
        'Lbl_Alarm3
        '
        Me.Lbl_Alarm3.AutoSize = False
        Me.Lbl_Alarm3.BackColor = System.Drawing.Color.White
        Me.Lbl_Alarm3.Location = New System.Drawing.Point(401, 526)
        Me.Lbl_Alarm3.Name = "Lbl_Alarm3"
        Me.Lbl_Alarm3.Size = New System.Drawing.Size(192, 18)
        Me.Lbl_Alarm3.TabIndex = 143
        Me.Lbl_Alarm3.Text = "Lbl_Alarm3"
        Me.Lbl_Alarm3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.IntegralHeight = False
        Me.ListBox3.Location = New System.Drawing.Point(401, 546)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(192, 99)
        Me.ListBox3.TabIndex = 144
        '
        'Lbl_Alarm4
        '
        Me.Lbl_Alarm4.AutoSize = False
        Me.Lbl_Alarm4.BackColor = System.Drawing.Color.White
        Me.Lbl_Alarm4.Location = New System.Drawing.Point(599, 526)
        Me.Lbl_Alarm4.Name = "Lbl_Alarm4"
        Me.Lbl_Alarm4.Size = New System.Drawing.Size(192, 18)
        Me.Lbl_Alarm4.TabIndex = 145
        Me.Lbl_Alarm4.Text = "Lbl_Alarm4"
        Me.Lbl_Alarm4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox4
        '
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.IntegralHeight = False
        Me.ListBox4.Location = New System.Drawing.Point(599, 546)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(192, 99)
        Me.ListBox4.TabIndex = 146
        '
        'Lbl_Alarm5
        '
        Me.Lbl_Alarm5.AutoSize = False
        Me.Lbl_Alarm5.BackColor = System.Drawing.Color.White
        Me.Lbl_Alarm5.Location = New System.Drawing.Point(797, 526)
        Me.Lbl_Alarm5.Name = "Lbl_Alarm5"
        Me.Lbl_Alarm5.Size = New System.Drawing.Size(192, 18)
        Me.Lbl_Alarm5.TabIndex = 147
        Me.Lbl_Alarm5.Text = "Lbl_Alarm5"
        Me.Lbl_Alarm5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox5
        '
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.IntegralHeight = False
        Me.ListBox5.Location = New System.Drawing.Point(797, 546)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(192, 99)
        Me.ListBox5.TabIndex = 148
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Frm_GensState
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.Lbl_Alarm1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Lbl_Alarm2)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Lbl_Alarm3)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.Lbl_Alarm4)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.Lbl_Alarm5)
        Me.Controls.Add(Me.ListBox5)
        Me.Name = "Frm_GensState"
        Me.Text = "Frm_GensState"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel_Input.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.Panel_Output.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.Panel_State.ResumeLayout(False)
        CType(Me.Pic_Input1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Input5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Stop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Output6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Oil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_state1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_state2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_state3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_state4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_state5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblC_11 As System.Windows.Forms.Label
    Friend WithEvents LblV_11 As System.Windows.Forms.Label
    Friend WithEvents LblC_12 As System.Windows.Forms.Label
    Friend WithEvents LblV_12 As System.Windows.Forms.Label
    Friend WithEvents LblC_13 As System.Windows.Forms.Label
    Friend WithEvents LblV_13 As System.Windows.Forms.Label
    Friend WithEvents LblC_20 As System.Windows.Forms.Label
    Friend WithEvents LblV_20 As System.Windows.Forms.Label
    Friend WithEvents LblC_21 As System.Windows.Forms.Label
    Friend WithEvents LblV_21 As System.Windows.Forms.Label
    Friend WithEvents LblC_22 As System.Windows.Forms.Label
    Friend WithEvents LblV_22 As System.Windows.Forms.Label
    Friend WithEvents LblC_23 As System.Windows.Forms.Label
    Friend WithEvents LblV_23 As System.Windows.Forms.Label
    Friend WithEvents LblV_24 As System.Windows.Forms.Label
    Friend WithEvents LblV_25 As System.Windows.Forms.Label
    Friend WithEvents LblC_31 As System.Windows.Forms.Label
    Friend WithEvents LblV_31 As System.Windows.Forms.Label
    Friend WithEvents LblC_32 As System.Windows.Forms.Label
    Friend WithEvents LblV_32 As System.Windows.Forms.Label
    Friend WithEvents LblC_33 As System.Windows.Forms.Label
    Friend WithEvents LblV_33 As System.Windows.Forms.Label
    Friend WithEvents LblC_34 As System.Windows.Forms.Label
    Friend WithEvents LblV_34 As System.Windows.Forms.Label
    Friend WithEvents LblC_35 As System.Windows.Forms.Label
    Friend WithEvents LblV_35 As System.Windows.Forms.Label
    Friend WithEvents LblC_36 As System.Windows.Forms.Label
    Friend WithEvents LblV_36 As System.Windows.Forms.Label
    Friend WithEvents LblC_37 As System.Windows.Forms.Label
    Friend WithEvents LblV_37 As System.Windows.Forms.Label
    Friend WithEvents LblC_38 As System.Windows.Forms.Label
    Friend WithEvents LblV_38 As System.Windows.Forms.Label
    Friend WithEvents LblC_39 As System.Windows.Forms.Label
    Friend WithEvents LblV_39 As System.Windows.Forms.Label
    Friend WithEvents LblC_310 As System.Windows.Forms.Label
    Friend WithEvents LblV_310 As System.Windows.Forms.Label
    Friend WithEvents LblC_311 As System.Windows.Forms.Label
    Friend WithEvents LblV_311 As System.Windows.Forms.Label
    Friend WithEvents LblC_111 As System.Windows.Forms.Label
    Friend WithEvents LblV_111 As System.Windows.Forms.Label
    Friend WithEvents LblC_112 As System.Windows.Forms.Label
    Friend WithEvents LblV_112 As System.Windows.Forms.Label
    Friend WithEvents LblC_113 As System.Windows.Forms.Label
    Friend WithEvents LblV_113 As System.Windows.Forms.Label
    Friend WithEvents LblC_114 As System.Windows.Forms.Label
    Friend WithEvents LblV_114 As System.Windows.Forms.Label
    Friend WithEvents LblC_51 As System.Windows.Forms.Label
    Friend WithEvents LblV_51 As System.Windows.Forms.Label
    Friend WithEvents LblC_52 As System.Windows.Forms.Label
    Friend WithEvents LblV_52 As System.Windows.Forms.Label
    Friend WithEvents LblC_53 As System.Windows.Forms.Label
    Friend WithEvents LblV_53 As System.Windows.Forms.Label
    Friend WithEvents LblC_61 As System.Windows.Forms.Label
    Friend WithEvents LblV_61 As System.Windows.Forms.Label
    Friend WithEvents LblC_62 As System.Windows.Forms.Label
    Friend WithEvents LblV_62 As System.Windows.Forms.Label
    Friend WithEvents LblC_71 As System.Windows.Forms.Label
    Friend WithEvents LblV_71 As System.Windows.Forms.Label
    Friend WithEvents LblC_72 As System.Windows.Forms.Label
    Friend WithEvents LblV_72 As System.Windows.Forms.Label
    Friend WithEvents LblV_1201 As System.Windows.Forms.Label
    Friend WithEvents LblV_1202 As System.Windows.Forms.Label
    Friend WithEvents LblV_1203 As System.Windows.Forms.Label
    Friend WithEvents LblV_1204 As System.Windows.Forms.Label
    Friend WithEvents LblV_1205 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Pic_Input1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Input2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Input3 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Input4 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Input5 As System.Windows.Forms.PictureBox
    Friend WithEvents LblC_Stop As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Pic_Output1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Output2 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Output3 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Output4 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Output5 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Output6 As System.Windows.Forms.PictureBox
    Friend WithEvents LblC_Oil As System.Windows.Forms.Label
    Friend WithEvents LblC_Start As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Pic_state1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblC_State1 As System.Windows.Forms.Label
    Friend WithEvents Pic_state2 As System.Windows.Forms.PictureBox
    Friend WithEvents LblC_State2 As System.Windows.Forms.Label
    Friend WithEvents Pic_state3 As System.Windows.Forms.PictureBox
    Friend WithEvents LblC_State3 As System.Windows.Forms.Label
    Friend WithEvents Pic_state4 As System.Windows.Forms.PictureBox
    Friend WithEvents LblC_State4 As System.Windows.Forms.Label
    Friend WithEvents Pic_state5 As System.Windows.Forms.PictureBox
    Friend WithEvents LblC_State5 As System.Windows.Forms.Label
End Class

''' <summary>
''' Edits three alternative engine configurations, each holding rated speed, idle speed, rated
''' outlet pressure and a CAN SW1 value, stored as entries of BigConfig_1200.ConfigList. ReadValue
''' copies the stored entries into the EditConfig controls and WriteValue copies them back. Which
''' one runs when the form is re-enabled depends on APC.Common.ReadWriteFlag, and closing the form
''' always writes. Load first chooses the pressure unit from BigConfig_2000, then sets the captions,
''' then reads. Each idle field shows its percentage together with the speed derived from the rated
''' speed in the same group.
''' </summary>
Public Class Frm_AltConfig

    '成功配置索引
    Dim sucessIndex As Byte
    ''' <summary>
    ''' Acts only when the form becomes enabled, and disabling does nothing. A true ReadWriteFlag
    ''' pulls stored values into the controls; a false one pushes the current control values into
    ''' the store.
    ''' </summary>
    Private Sub Frm_AltConfig_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            If APC.Common.ReadWriteFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes without checking ReadWriteFlag, so whatever the controls hold when the form closes
    ''' ends up in BigConfig_1200.
    ''' </summary>
    Private Sub Frm_AltConfig_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub
    Private Sub Frm_AltConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A pressure display unit of MPa selects MPa for all three pressure fields; any other
        ' value falls back to kPa.
        If BigConfig_2000.ConfigList(Config_2000.压力显示单位).IndataValue = Pressure_Unit.MPa Then
            ' MPa pairs a scale of 10 with one decimal place and a 0.1 step, while kPa uses scale
            ' 1, no decimals and a step of 1. The ranges 900.0 and 9000 differ by that same factor
            ' of 10. The three pressure fields must be kept consistent, or one group would show a
            ' different unit.
            PressureUnit = Pressure_Unit.MPa
            EditConfig_3.CUnit = "MPa"
            EditConfig_3.CRange = "(0-900.0)MPa"
            EditConfig_3.CNTScale = 10
            EditConfig_3.CNumIncrement = 0.1
            EditConfig_3.CNumPoint = 1
            EditConfig_4.CUnit = "MPa"
            EditConfig_4.CRange = "(0-900.0)MPa"
            EditConfig_4.CNTScale = 10
            EditConfig_4.CNumIncrement = 0.1
            EditConfig_4.CNumPoint = 1
            EditConfig_7.CUnit = "MPa"
            EditConfig_7.CRange = "(0-900.0)MPa"
            EditConfig_7.CNTScale = 10
            EditConfig_7.CNumIncrement = 0.1
            EditConfig_7.CNumPoint = 1
        Else
            PressureUnit = Pressure_Unit.kPa
            EditConfig_3.CUnit = "kPa"
            EditConfig_3.CRange = "(0-9000)kPa"
            EditConfig_3.CNTScale = 1
            EditConfig_3.CNumIncrement = 1
            EditConfig_3.CNumPoint = 0
            EditConfig_4.CUnit = "kPa"
            EditConfig_4.CRange = "(0-9000)kPa"
            EditConfig_4.CNTScale = 1
            EditConfig_4.CNumIncrement = 1
            EditConfig_4.CNumPoint = 0
            EditConfig_7.CUnit = "kPa"
            EditConfig_7.CRange = "(0-9000)kPa"
            EditConfig_7.CNTScale = 1
            EditConfig_7.CNumIncrement = 1
            EditConfig_7.CNumPoint = 0
        End If
        ' ReadValue runs last, so values reach the controls only after their unit, scale and
        ' decimal settings are in place.
        Linguister()
        ReadValue()
    End Sub
    ''' <summary>
    ''' 读赋值
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ReadValue()
        ' Control numbers do not follow field order. Group 1 uses controls 1, 2, 3 and 10; group 2
        ' uses 6, 5, 4 and 11; group 3 uses 9, 8, 7 and 12. WriteValue must use exactly the same
        ' pairing, or values would move between fields on a read/write cycle.
        EditConfig_1.CValue = BigConfig_1200.ConfigList(Config_1200.选择性配置1发动机额定转速).IndataValue
        EditConfig_2.CValue = BigConfig_1200.ConfigList(Config_1200.选择性配置1发动机怠速).IndataValue
        EditConfig_3.CValue = BigConfig_1200.ConfigList(Config_1200.选择性配置1额定出水压力).IndataValue
        EditConfig_10.CValue = BigConfig_1200.ConfigList(Config_1200.选择性配置1中心SW1).IndataValue

        EditConfig_6.CValue = BigConfig_1200.ConfigList(Config_1200.选择性配置2发动机额定转速).IndataValue
        EditConfig_5.CValue = BigConfig_1200.ConfigList(Config_1200.选择性配置2发动机怠速).IndataValue
        EditConfig_4.CValue = BigConfig_1200.ConfigList(Config_1200.选择性配置2额定出水压力).IndataValue
        EditConfig_11.CValue = BigConfig_1200.ConfigList(Config_1200.选择性配置2中心SW1).IndataValue

        EditConfig_9.CValue = BigConfig_1200.ConfigList(Config_1200.选择性配置3发动机额定转速).IndataValue
        EditConfig_8.CValue = BigConfig_1200.ConfigList(Config_1200.选择性配置3发动机怠速).IndataValue
        EditConfig_7.CValue = BigConfig_1200.ConfigList(Config_1200.选择性配置3额定出水压力).IndataValue
        EditConfig_12.CValue = BigConfig_1200.ConfigList(Config_1200.选择性配置3中心SW1).IndataValue
    End Sub
    ''' <summary>
    ''' 写赋值
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WriteValue()
        ' Every value goes through CType to UInt16, which rounds a fractional number and throws
        ' for anything below 0 or above 65535. An out-of-range control value therefore stops the
        ' write partway through the list.
        BigConfig_1200.ConfigList(Config_1200.选择性配置1发动机额定转速).IndataValue = CType(EditConfig_1.CValue, UInt16)
        BigConfig_1200.ConfigList(Config_1200.选择性配置1发动机怠速).IndataValue = CType(EditConfig_2.CValue, UInt16)
        BigConfig_1200.ConfigList(Config_1200.选择性配置1额定出水压力).IndataValue = CType(EditConfig_3.CValue, UInt16)
        BigConfig_1200.ConfigList(Config_1200.选择性配置1中心SW1).IndataValue = CType(EditConfig_10.CValue, UInt16)

        BigConfig_1200.ConfigList(Config_1200.选择性配置2发动机额定转速).IndataValue = CType(EditConfig_6.CValue, UInt16)
        BigConfig_1200.ConfigList(Config_1200.选择性配置2发动机怠速).IndataValue = CType(EditConfig_5.CValue, UInt16)
        BigConfig_1200.ConfigList(Config_1200.选择性配置2额定出水压力).IndataValue = CType(EditConfig_4.CValue, UInt16)
        BigConfig_1200.ConfigList(Config_1200.选择性配置2中心SW1).IndataValue = CType(EditConfig_11.CValue, UInt16)

        BigConfig_1200.ConfigList(Config_1200.选择性配置3发动机额定转速).IndataValue = CType(EditConfig_9.CValue, UInt16)
        BigConfig_1200.ConfigList(Config_1200.选择性配置3发动机怠速).IndataValue = CType(EditConfig_8.CValue, UInt16)
        BigConfig_1200.ConfigList(Config_1200.选择性配置3额定出水压力).IndataValue = CType(EditConfig_7.CValue, UInt16)
        BigConfig_1200.ConfigList(Config_1200.选择性配置3中心SW1).IndataValue = CType(EditConfig_12.CValue, UInt16)
    End Sub

    ''' <summary>
    ''' Rebuilds the group 1 idle text as a percentage plus rated speed × percent / 100. For
    ''' example, rated 2000 and idle 40 give "40%(800r/min)". CLng rounds halves to even, so 2150 ×
    ''' 33 / 100 = 709.5 shows as 710. Changes to controls 10, 11 and 12 also trigger this refresh,
    ''' even though they are not part of the formula.
    ''' </summary>
    Private Sub EditConfig_2_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_1.CValueChange, EditConfig_2.CValueChange, EditConfig_10.CValueChange, EditConfig_12.CValueChange, EditConfig_11.CValueChange
        EditConfig_2.CView = EditConfig_2.CValue & "%" & "(" & CLng(EditConfig_1.CValue * EditConfig_2.CValue / 100) & "r/min" & ")"
    End Sub

    ''' <summary>
    ''' Same calculation for group 2, where control 6 holds the rated speed and control 5 the idle
    ''' percentage.
    ''' </summary>
    Private Sub EditConfig_6_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_6.CValueChange, EditConfig_5.CValueChange
        EditConfig_5.CView = EditConfig_5.CValue & "%" & "(" & CLng(EditConfig_6.CValue * EditConfig_5.CValue / 100) & "r/min" & ")"
    End Sub

    ''' <summary>
    ''' Same calculation for group 3, where control 9 holds the rated speed and control 8 the idle
    ''' percentage.
    ''' </summary>
    Private Sub EditConfig_9_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_9.CValueChange, EditConfig_8.CValueChange
        EditConfig_8.CView = EditConfig_8.CValue & "%" & "(" & CLng(EditConfig_9.CValue * EditConfig_8.CValue / 100) & "r/min" & ")"
    End Sub
    ''' <summary>
    ''' Simplified Chinese and Traditional Chinese get their own captions, and any other language
    ''' falls back to English. Only CName and the group captions change; units, ranges and values
    ''' are left as Load set them.
    ''' </summary>
    Private Sub Linguister()
        If APC.Common.Language = APC.Common._Language.Chinese Then
            GroupBox1.Text = "选择性配置1"
            GroupBox2.Text = "选择性配置2"
            GroupBox3.Text = "选择性配置3"
            EditConfig_1.CName = "发动机额定转速"
            EditConfig_2.CName = "发动机怠速"
            EditConfig_3.CName = "额定出水压力"
            EditConfig_6.CName = "发动机额定转速"
            EditConfig_5.CName = "发动机怠速"
            EditConfig_4.CName = "额定出水压力"
            EditConfig_9.CName = "发动机额定转速"
            EditConfig_8.CName = "发动机怠速"
            EditConfig_7.CName = "额定出水压力"

            ' The SW1 fields of all three groups share one label, so only their group box tells
            ' them apart.
            EditConfig_10.CName = "Can调速中心点(SW1)"
            EditConfig_11.CName = "Can调速中心点(SW1)"
            EditConfig_12.CName = "Can调速中心点(SW1)"
        ElseIf APC.Common.Language = APC.Common._Language.ChineseTraditional Then
            GroupBox1.Text = "選擇性配置1"
            GroupBox2.Text = "選擇性配置2"
            GroupBox3.Text = "選擇性配置3"
            EditConfig_1.CName = "發動機額定轉速"
            EditConfig_2.CName = "發動機怠速"
            EditConfig_3.CName = "額定出水壓力"
            EditConfig_6.CName = "發動機額定轉速"
            EditConfig_5.CName = "發動機怠速"
            EditConfig_4.CName = "額定出水壓力"
            EditConfig_9.CName = "發動機額定轉速"
            EditConfig_8.CName = "發動機怠速"
            EditConfig_7.CName = "額定出水壓力"

            EditConfig_10.CName = "Can調速中心點(SW1)"
            EditConfig_11.CName = "Can調速中心點(SW1)"
            EditConfig_12.CName = "Can調速中心點(SW1)"
        Else
            GroupBox1.Text = "Alt. Config 1"
            GroupBox2.Text = "Alt. Config 2"
            GroupBox3.Text = "Alt. Config 3"
            EditConfig_1.CName = "Engine Rated Speed"
            EditConfig_2.CName = "Engine Idle Speed"
            EditConfig_3.CName = "Rated Outlet"
            EditConfig_6.CName = "Engine Rated Speed"
            EditConfig_5.CName = "Engine Idle Speed"
            EditConfig_4.CName = "Rated Outlet"
            EditConfig_9.CName = "Engine Rated Speed"
            EditConfig_8.CName = "Engine Idle Speed"
            EditConfig_7.CName = "Rated Outlet"

            EditConfig_10.CName = "CAN Adj Speed SW1"
            EditConfig_11.CName = "CAN Adj Speed SW1"
            EditConfig_12.CName = "CAN Adj Speed SW1"
        End If
    End Sub
End Class

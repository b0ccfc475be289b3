' A settings form for a fuel level sensor that edits entries of
' Define_APC615.BigConfig_2000.ConfigList: curve type, open action and display unit; tank
' capacity; low shutdown; low warning; and fuel pump control. On load it fills the three combo
' boxes, sets captions for the current language and copies the stored values into the controls
' with ReadValue. WriteValue copies the controls back into the same entries, both when the form
' closes and when the form is re-enabled while APC.Common.ReadWriteFlag is False. Each percentage
' field shows its litre equivalent, worked out from the capacity in EditConfig_7.
Imports System.Windows.Forms
Public Class Frm_Sensor_Level
    ''' <summary>
    ''' The form only reacts when it becomes enabled again. APC.Common.ReadWriteFlag picks the
    ''' direction: True reloads the controls from the config list, and False saves the controls into
    ''' it.
    ''' </summary>
    Private Sub Frm_Sensor_Level_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If (Me.Enabled = True) Then
            If APC.Common.ReadWriteFlag = True Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits are stored whenever the form closes, with no confirmation step, so any value left in a
    ''' control is kept.
    ''' </summary>
    Private Sub Frm_Sensor_Level_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub
    Private Sub Frm_Sensor_Level_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo boxes must be filled before ReadValue runs, because ReadValue compares each
        ' stored index with Items.Count; with empty lists every selection would become -1.
        Common_APC615.AddComboItem(ComboBox1, ParaSet_APC615.LevelCureType_C, _
                                    ParaSet_APC615.LevelCureType_TW, ParaSet_APC615.LevelCureType_E)

        Common_APC615.AddComboItem(ComboBox2, ParaSet_APC615.SensorAction_C, _
                                   ParaSet_APC615.SensorAction_TW, ParaSet_APC615.SensorAction_E)
        Common_APC615.AddComboItem(ComboBox3, ParaSet_APC615.LevelUnit_C, _
                                   ParaSet_APC615.LevelUnit_TW, ParaSet_APC615.LevelUnit_E)
        ' Captions are set before values are loaded. ReadValue then drives the CValueChange
        ' handlers, which rebuild each percentage field's CView.
        Linguister()
        ReadValue()

    End Sub
    ''' <summary>
    ''' Each control is filled from the config entry that WriteValue later writes it back to. Keep
    ''' the two methods' pairings identical when adding or moving a field.
    ''' </summary>
    Private Sub ReadValue()
        Dim ex As Exception
        Try
            ' A stored value outside a combo box's item list selects nothing, and WriteValue then
            ' keeps that stored value, so the lines below still load.
            ComboBox1.SelectedIndex = If(Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2曲线类型).IndataValue < ComboBox1.Items.Count, Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2曲线类型).IndataValue, -1)
            ComboBox2.SelectedIndex = If(Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2开路动作).IndataValue < ComboBox2.Items.Count, Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2开路动作).IndataValue, -1)
            ComboBox3.SelectedIndex = If(Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2显示单位).IndataValue < ComboBox3.Items.Count, Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2显示单位).IndataValue, -1)
            ' Capacity is loaded before the percentage fields. If their CValueChange handler is
            ' raised by the later assignments, it then works out litres from the new capacity
            ' rather than the old one.
            EditConfig_7.CValue = Define_APC615.BigConfig_2000.ConfigList(Config_2000.油箱容积).IndataValue

            ' Any nonzero stored value counts as enabled, so a stored 2 shows as checked but is
            ' saved back as 1.
            CheckBox3.Checked = (Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2下限停机值使能).IndataValue <> 0)
            EditConfig_8.CValue = Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2下限停机值阈值或百分比).IndataValue
            EditConfig_9.CValue = Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2下限停机值延时值).IndataValue

            CheckBox1.Checked = (Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2下限警告值使能).IndataValue <> 0)
            EditConfig_1.CValue = Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2下限警告值阈值或百分比).IndataValue
            EditConfig_2.CValue = Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2下限警告值返回值或百分比).IndataValue
            EditConfig_3.CValue = Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2下限警告值延时值).IndataValue

            CheckBox2.Checked = (Define_APC615.BigConfig_2000.ConfigList(Config_2000.燃油泵控制内容警告使能).IndataValue <> 0)
            EditConfig_4.CValue = Define_APC615.BigConfig_2000.ConfigList(Config_2000.燃油泵控制内容警告阈值或百分比).IndataValue
            EditConfig_5.CValue = Define_APC615.BigConfig_2000.ConfigList(Config_2000.燃油泵控制内容警告返回值或百分比).IndataValue
            EditConfig_6.CValue = Define_APC615.BigConfig_2000.ConfigList(Config_2000.燃油泵控制内容警告延时值).IndataValue
        Catch ex
            MsgBox(ex.Message + vbCr + "Error:" + Me.Name + ".ReadValue", MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' No exceptions are caught here, unlike ReadValue. A failing assignment escapes to the event
    ''' that called it: FormClosed or EnabledChanged.
    ''' </summary>
    Private Sub WriteValue()
        If ComboBox1.SelectedIndex >= 0 Then Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2曲线类型).IndataValue = ComboBox1.SelectedIndex
        If ComboBox2.SelectedIndex >= 0 Then Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2开路动作).IndataValue = ComboBox2.SelectedIndex
        If ComboBox3.SelectedIndex >= 0 Then Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2显示单位).IndataValue = ComboBox3.SelectedIndex
        Define_APC615.BigConfig_2000.ConfigList(Config_2000.油箱容积).IndataValue = EditConfig_7.CValue

        ' Each check box is stored as exactly 1 or 0, the opposite of the nonzero test in
        ' ReadValue.
        Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2下限停机值使能).IndataValue = IIf(CheckBox3.Checked = True, 1, 0)
        Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2下限停机值阈值或百分比).IndataValue = EditConfig_8.CValue
        Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2下限停机值延时值).IndataValue = EditConfig_9.CValue

        Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2下限警告值使能).IndataValue = IIf(CheckBox1.Checked = True, 1, 0)
        Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2下限警告值阈值或百分比).IndataValue = EditConfig_1.CValue
        Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2下限警告值返回值或百分比).IndataValue = EditConfig_2.CValue
        Define_APC615.BigConfig_2000.ConfigList(Config_2000.传感器2下限警告值延时值).IndataValue = EditConfig_3.CValue

        Define_APC615.BigConfig_2000.ConfigList(Config_2000.燃油泵控制内容警告使能).IndataValue = IIf(CheckBox2.Checked = True, 1, 0)
        Define_APC615.BigConfig_2000.ConfigList(Config_2000.燃油泵控制内容警告阈值或百分比).IndataValue = EditConfig_4.CValue
        Define_APC615.BigConfig_2000.ConfigList(Config_2000.燃油泵控制内容警告返回值或百分比).IndataValue = EditConfig_5.CValue
        Define_APC615.BigConfig_2000.ConfigList(Config_2000.燃油泵控制内容警告延时值).IndataValue = EditConfig_6.CValue


    End Sub

    ''' <summary>
    ''' Each check box enables the panel that holds its settings. Here CheckBox1 goes with Panel2,
    ''' CheckBox2 with Panel3 and CheckBox3 with Panel4.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Panel2.Enabled = CheckBox1.Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Panel3.Enabled = CheckBox2.Checked
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Panel4.Enabled = CheckBox3.Checked
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens the curve window for ComboBox1's curve type. The shared Curve_ variables are set
        ' before ShowDialog so that they hold this form's caption, the curve kind and the combo
        ' box while the dialog is open.
        Dim Curve_Window As New Frm_curve()

        Curve_Caption = Me.Text
        Curve_Type = CurveType.液位曲线
        ' ComboBox1 itself is handed over, not its selected index.
        Curve_CommBox = ComboBox1
        Curve_Window.ShowDialog()
        ' ShowDialog returns only after the dialog closes. The window is then closed and disposed
        ' here because a modal form is not disposed automatically.
        Curve_Window.Close()
        Curve_Window.Dispose()
    End Sub
    ''' <summary>
    ''' When capacity changes, the CView of all five percentage fields (1, 2, 4, 5 and 8) is
    ''' rebuilt. For example, 20 with capacity 500 gives 20 * 500 / 100 = 100 and shows "20%(100L)".
    ''' With the "###" format a result of 0 prints no digits.
    ''' </summary>
    Private Sub EditConfig_7_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_7.CValueChange
        Dim Capacity As Double
        Capacity = EditConfig_7.CValue
        EditConfig_1.CView = CStr(EditConfig_1.CValue) + "%" + "(" + Format((EditConfig_1.CValue * Capacity / 100), "###") + "L" + ")"
        EditConfig_2.CView = CStr(EditConfig_2.CValue) + "%" + "(" + Format((EditConfig_2.CValue * Capacity / 100), "###") + "L" + ")"
        EditConfig_4.CView = CStr(EditConfig_4.CValue) + "%" + "(" + Format((EditConfig_4.CValue * Capacity / 100), "###") + "L" + ")"
        EditConfig_5.CView = CStr(EditConfig_5.CValue) + "%" + "(" + Format((EditConfig_5.CValue * Capacity / 100), "###") + "L" + ")"
        EditConfig_8.CView = CStr(EditConfig_8.CValue) + "%" + "(" + Format((EditConfig_8.CValue * Capacity / 100), "###") + "L" + ")"
    End Sub
    ''' <summary>
    ''' One handler serves the five percentage fields and rebuilds only the field that raised the
    ''' event, using the current capacity. EditConfig_3, 6 and 9 are not percentages, and
    ''' EditConfig_7 has its own handler.
    ''' </summary>
    Private Sub EditConfig_1_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_1.CValueChange, _
    EditConfig_2.CValueChange, EditConfig_4.CValueChange, EditConfig_5.CValueChange, EditConfig_8.CValueChange
        Dim ClickConfig As UserControl.EditConfig_
        ClickConfig = CType(sender, UserControl.EditConfig_)
        ' Same text as in the capacity handler. For example, 15% of 1200 gives 15 * 1200 / 100 =
        ' 180, shown as "15%(180L)".
        ClickConfig.CView = CStr(ClickConfig.CValue) + "%" + "(" + Format((ClickConfig.CValue * EditConfig_7.CValue / 100), "###") + "L" + ")"
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Index 0 turns off the curve button. Any other index, including -1 for no selection,
        ' turns it on.
        If (ComboBox1.SelectedIndex = 0) Then
            Button1.Enabled = False
        Else
            Button1.Enabled = True
        End If
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Capacity can be edited only for index 1 and is locked for index 0. Other indices,
        ' including -1, leave its state unchanged.
        If ComboBox3.SelectedIndex = 1 Then
            EditConfig_7.Enabled = True
        ElseIf ComboBox3.SelectedIndex = 0 Then
            EditConfig_7.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sets captions only. Selection, values and enabled states are not touched, so this can run
    ''' before or after ReadValue.
    ''' </summary>
    Private Sub Linguister()
        ' Any language other than Chinese or ChineseTraditional falls back to English.
        If APC.Common.Language = APC.Common._Language.Chinese Then
            '组态燃油位传感器
            GroupBox1.Text = "燃油位传感器"
            Label1.Text = "曲线类型"
            Label2.Text = "开路动作"
            Label3.Text = "显示单位"

            CheckBox1.Text = "过低警告"
            EditConfig_1.CName = "阈值"
            EditConfig_2.CName = "返回值"
            EditConfig_3.CName = "延时值"

            CheckBox2.Text = "燃油泵输出"
            EditConfig_4.CName = "打开"
            EditConfig_5.CName = "关闭"
            EditConfig_6.CName = "最大输出延时"
            EditConfig_7.CName = "油箱容积"

            CheckBox3.Text = "过低停机"
            ' EditConfig_8 and 9 reuse the captions of EditConfig_1 and 3 because each group has
            ' its own threshold and delay.
            EditConfig_8.CName = "阈值"
            EditConfig_9.CName = "延时值"

        ElseIf APC.Common.Language = APC.Common._Language.ChineseTraditional Then
            '组态燃油位传感器
            GroupBox1.Text = "燃油位傳感器"
            Label1.Text = "曲綫類型"
            Label2.Text = "開路動作"
            Label3.Text = "顯示單位"

            CheckBox1.Text = "過低警告"
            EditConfig_1.CName = "閾值"
            EditConfig_2.CName = "返回值"
            EditConfig_3.CName = "延時值"

            CheckBox2.Text = "燃油泵輸出"
            EditConfig_4.CName = "打開"
            EditConfig_5.CName = "關閉"
            EditConfig_6.CName = "最大輸出延時"
            EditConfig_7.CName = "油箱容積"

            CheckBox3.Text = "過低停機"
            EditConfig_8.CName = "閾值"
            EditConfig_9.CName = "延時值"

        Else
            '组态燃油位传感器
            GroupBox1.Text = "Fuel Level Sensor"
            Label1.Text = "Curve Type"
            Label2.Text = "Open Action"
            Label3.Text = "Show Unit"

            CheckBox1.Text = "Low Warning"
            EditConfig_1.CName = "Set Value"
            EditConfig_2.CName = "Return"
            EditConfig_3.CName = "Delay"

            CheckBox2.Text = "Fuel Pump Control"
            EditConfig_4.CName = "On"
            EditConfig_5.CName = "Off"
            EditConfig_6.CName = "Max Time"
            EditConfig_7.CName = "Capacity"

            CheckBox3.Text = "Low Shutdown"
            ' The English captions follow the same control pairing as the two Chinese branches, so
            ' a caption added to one branch needs adding to all three.
            EditConfig_8.CName = "Set Value"
            EditConfig_9.CName = "Delay"

        End If
    End Sub
End Class

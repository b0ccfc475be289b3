' Drives a status form that shows live readings, digital inputs and outputs, counters and alarms
' in one of three languages. On load, captions are set in the current language and then copied
' into string arrays, and InitView later uses those arrays to restore label defaults. Helper
' functions build input and output captions from configuration tables and per-language string
' tables, and decide whether each remote on/off button pair is visible. A sensor helper turns a
' RealTimeData value into label text with unit conversions. One click handler turns any of twelve
' remote buttons into a RemoteControl code, an on/off flag and a WorkNum.
Imports APC.Common

Partial Public Class Frm_GensState
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Holds the captions of LblC_24 and LblC_25 as they read after Linguister has run in
  ''' Frm_GensState_Load.
  ''' </summary>
  Dim ConfigSensorStr(1) As String
  ''' <summary>
  ''' Default captions of the five input labels LblC_41..LblC_45, filled in Frm_GensState_Load and
  ''' written back by InitView.
  ''' </summary>
  Dim InputStr(4) As String  '输入
  ''' <summary>
  ''' Default captions of the six output labels LblC_81..LblC_86, in the same order as the labels.
  ''' </summary>
  Dim OutputStr(5) As String   '输出
  ''' <summary>
  ''' Default captions of the five maintenance labels LblC_1201..LblC_1205.
  ''' </summary>
  Dim WHStr(4) As String
  Dim AlarmLbl(4) As String
  ''' <summary>
  ''' Set only by ReadConfigSensor, and only when the sensor type is 4 with a unit code of 0 or 1.
  ''' Any other unit code leaves the unit from an earlier call, so all flexible-flow labels share
  ''' the last unit chosen.
  ''' </summary>
  Dim FlexibleFlowUnit As String 'Flexible display flow unit

  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
  Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
  Friend WithEvents Lbl_Alarm3 As System.Windows.Forms.Label
  Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
  Friend WithEvents Lbl_Alarm4 As System.Windows.Forms.Label
  Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
  Friend WithEvents Lbl_Alarm5 As System.Windows.Forms.Label
  Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
  Friend WithEvents Lbl_Alarm1 As System.Windows.Forms.Label
  Friend WithEvents Lbl_Alarm2 As System.Windows.Forms.Label
  Friend WithEvents Pic_Stop As System.Windows.Forms.PictureBox
  Friend WithEvents Panel_Input As System.Windows.Forms.Panel
  Friend WithEvents LblC_45 As System.Windows.Forms.Label
  Friend WithEvents LblC_44 As System.Windows.Forms.Label
  Friend WithEvents LblC_43 As System.Windows.Forms.Label
  Friend WithEvents LblC_41 As System.Windows.Forms.Label
  Friend WithEvents LblC_42 As System.Windows.Forms.Label
  Friend WithEvents Pic_Oil As System.Windows.Forms.PictureBox
  Friend WithEvents Btn_62 As System.Windows.Forms.Button
  Friend WithEvents Btn_52 As System.Windows.Forms.Button
  Friend WithEvents Btn_42 As System.Windows.Forms.Button
  Friend WithEvents Btn_32 As System.Windows.Forms.Button
  Friend WithEvents Btn_22 As System.Windows.Forms.Button
  Friend WithEvents Btn_12 As System.Windows.Forms.Button
  Friend WithEvents Btn_61 As System.Windows.Forms.Button
  Friend WithEvents Btn_51 As System.Windows.Forms.Button
  Friend WithEvents Btn_41 As System.Windows.Forms.Button
  Friend WithEvents Btn_31 As System.Windows.Forms.Button
  Friend WithEvents Btn_21 As System.Windows.Forms.Button
  Friend WithEvents Btn_11 As System.Windows.Forms.Button
  Friend WithEvents Panel_Output As System.Windows.Forms.Panel
  Friend WithEvents LblC_86 As System.Windows.Forms.Label
  Friend WithEvents LblC_85 As System.Windows.Forms.Label
  Friend WithEvents LblC_84 As System.Windows.Forms.Label
  Friend WithEvents LblC_83 As System.Windows.Forms.Label
  Friend WithEvents LblC_81 As System.Windows.Forms.Label
  Friend WithEvents LblC_82 As System.Windows.Forms.Label
  Friend WithEvents Pic_Start As System.Windows.Forms.PictureBox
  Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
  Friend WithEvents Panel_State As System.Windows.Forms.Panel
  Friend WithEvents LblV_102 As System.Windows.Forms.Label
  Friend WithEvents LblV_101 As System.Windows.Forms.Label
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents Timer1 As System.Windows.Forms.Timer
  Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
  Friend WithEvents LblC_1203 As System.Windows.Forms.Label
  Friend WithEvents LblC_1202 As System.Windows.Forms.Label
  Friend WithEvents LblC_1205 As System.Windows.Forms.Label
  Friend WithEvents LblC_1204 As System.Windows.Forms.Label
  Friend WithEvents LblC_1201 As System.Windows.Forms.Label
  Friend WithEvents LblC_25 As System.Windows.Forms.Label
  Friend WithEvents LblC_24 As System.Windows.Forms.Label
  Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox

#Region "构造函数"
  ''' <summary>
  ''' Builds an input caption as the ID, two spaces, then the language table entry picked by the
  ''' configured ModValue, with that entry's first three characters dropped.
  ''' </summary>
  Private Function GetInputString(ByVal Index As Mod_Enum_615.Config_2500, ByVal MonitorStr As String, ByVal ID As Byte) As String
    Dim str As String
    If Language = _Language.Chinese Then
      str = Input_C(BigConfig_2500.ConfigList(Index).ModValue)
    ElseIf Language = _Language.ChineseTraditional Then
      str = Input_TW(BigConfig_2500.ConfigList(Index).ModValue)
    Else
      str = Input_E(BigConfig_2500.ConfigList(Index).ModValue)
    End If
    ' Mid from position 4 with length Length-3 keeps everything after the first three characters;
    ' for a 10-character entry, that is characters 4 through 10. Each table entry must therefore
    ' be at least three characters long, or the length argument goes negative.
    str = ID & "  " & Mid(str, 4, str.Length - 3)
    ' ModValue 0 uses the caller's MonitorStr instead of the table text, unless MonitorStr is
    ' blank or only spaces. In that case the caption falls back to the table-derived string.
    If BigConfig_2500.ConfigList(Index).ModValue = 0 Then
      Return IIf(Trim(MonitorStr) = "", str, ID & "  " & MonitorStr)
    Else
      Return str
    End If
  End Function
  ''' <summary>
  ''' Works like GetInputString for outputs but drops four leading characters instead of three, and
  ''' it has no MonitorStr fallback.
  ''' </summary>
  Private Function GetOutputString(ByVal Index As Mod_Enum_615.Config_3000, ByVal ID As Byte) As String
    Dim str As String
    If Language = _Language.Chinese Then
      str = Output_C(BigConfig_3000.ConfigList(Index).ModValue)
    ElseIf Language = _Language.ChineseTraditional Then
      str = Output_TW(BigConfig_3000.ConfigList(Index).ModValue)
    Else
      str = Output_E(BigConfig_3000.ConfigList(Index).ModValue)
    End If
    ' For an ID of 2 and an entry of length 9, this keeps characters 5 through 9 and gives "2  "
    ' followed by those five characters.
    str = ID & "  " & Mid(str, 5, str.Length - 4)
    Return str
  End Function
  ''' <summary>
  ''' 远程操作显示按钮
  ''' </summary>
  ''' <param name="Index">index of config</param>
  ''' <param name="btn1">button start</param>
  ''' <param name="btn2">button stop</param>
  Private Sub RemoteOutput(ByVal Index As Mod_Enum_615.Config_3000, ByVal btn1 As Button, ByVal btn2 As Button)
    ' The on/off button pair is shown only when this output is configured as the remote output (RemoteOutputIndex).
    If BigConfig_3000.ConfigList(Index).ModValue = ParaSet_APC615.RemoteOutputIndex Then
      btn1.Visible = True
      btn2.Visible = True
    Else
      btn1.Visible = False
      btn2.Visible = False
    End If
  End Sub
  ''' <summary>
  ''' Shows one configurable sensor: SensorType picks the display format, CurveType 0 or SensorType
  ''' 0 disables the pair, and CurveUnit matters only for type 4. LblC and LblV are the caption and
  ''' value labels for this sensor.
  ''' </summary>
  Private Sub ReadConfigSensor(ByVal SensorType As Mod_Enum_615.Config_2000, ByVal CurveType As Mod_Enum_615.Config_2000, _
    ByVal CurveUnit As Mod_Enum_615.Config_2000, ByVal SensorValue As JianKong, ByVal LblC As Label, ByVal LblV As Label)
    ' Either a zero sensor type or a zero curve type greys out both labels and shows the
    ' placeholder, without reading RealTimeData.
    If (BigConfig_2000.ConfigList(SensorType).ModValue = 0 Or BigConfig_2000.ConfigList(CurveType).ModValue = 0) Then
      LblC.Enabled = False
      LblV.Enabled = False
      LblV.Text = "- - -"
    Else
      ' The flow unit is decided before the Select, so the case 4 branch below already has the
      ' right unit text on this call.
      If (BigConfig_2000.ConfigList(SensorType).ModValue = 4 And BigConfig_2000.ConfigList(CurveUnit).ModValue = 0) Then
        FlexibleFlowUnit = "m³/h"
      ElseIf (BigConfig_2000.ConfigList(SensorType).ModValue = 4 And BigConfig_2000.ConfigList(CurveUnit).ModValue = 1) Then
        FlexibleFlowUnit = "L/s"
      End If
      LblC.Enabled = True
      LblV.Enabled = True
      ' Each case treats &H7FFF and &H7FFE as special codes that show "++++" or "####"
      ' placeholders instead of a number. Sensor types above 7 enable the labels but leave
      ' LblV.Text as it was.
      Select Case BigConfig_2000.ConfigList(SensorType).ModValue
        'Exhaust_Temp
        Case 1
          If RealTimeData(SensorValue) = &H7FFF Then
            LblV.Text = "++++°C,++++°F"
          ElseIf RealTimeData(SensorValue) = &H7FFE Then
            LblV.Text = "####°C,####°F"
          Else
            ' Fahrenheit is 32 + °C × 1.8, so a reading of 100 gives "100°C,212°F". The "###"
            ' format drops any fraction.
            LblV.Text = Cint16(RealTimeData(SensorValue)) & "°C," & Format(32 + CDbl(Cint16(RealTimeData(SensorValue))) * 1.8, "###") & "°F"
          End If
          'Turbo_Press
        Case 2
          If RealTimeData(SensorValue) = &H7FFF Then
            LblV.Text = "++++kPa,++++Bar,++++Psi"
          ElseIf RealTimeData(SensorValue) = &H7FFE Then
            LblV.Text = "####kPa,####Bar,####Psi"
          Else
            ' Bar is kPa / 100 and Psi is kPa × 0.145. For example, 250 gives
            ' "250kPa,2.50Bar,36.25Psi".
            LblV.Text = RealTimeData(SensorValue) & "kPa," & Format(RealTimeData(SensorValue) / 100, "0.00") & "Bar," & Format(RealTimeData(SensorValue) * 0.145, "0.00") & "Psi"
          End If
          'Battery
        Case 3
          If RealTimeData(SensorValue) = &H7FFF Then
            LblV.Text = "++++%"
          ElseIf RealTimeData(SensorValue) = &H7FFE Then
            LblV.Text = "####%"
          Else
            LblV.Text = RealTimeData(SensorValue) & "%"
          End If
          'Flexible Flow
        Case 4
          If RealTimeData(SensorValue) = &H7FFF Then
            LblV.Text = "++++" & FlexibleFlowUnit
          ElseIf RealTimeData(SensorValue) = &H7FFE Then
            LblV.Text = "####" & FlexibleFlowUnit
          Else
            ' No conversion is done here: the raw value is followed by whichever unit
            ' FlexibleFlowUnit currently holds.
            LblV.Text = RealTimeData(SensorValue) & FlexibleFlowUnit
          End If
          'Air pressure
        Case 5
          If RealTimeData(SensorValue) = &H7FFF Then
            LblV.Text = "++++kPa,++++Bar,++++Psi"
          ElseIf RealTimeData(SensorValue) = &H7FFE Then
            LblV.Text = "####kPa,####Bar,####Psi"
          Else
            ' Type 5 uses the same kPa/Bar/Psi conversion and placeholders as type 2.
            LblV.Text = RealTimeData(SensorValue) & "kPa," & Format(RealTimeData(SensorValue) / 100, "0.00") & "Bar," & Format(RealTimeData(SensorValue) * 0.145, "0.00") & "Psi"
          End If
        ' Type 6 shows exactly like types 2 and 5.
        Case 6
          If RealTimeData(SensorValue) = &H7FFF Then
            LblV.Text = "++++kPa,++++Bar,++++Psi"
          ElseIf RealTimeData(SensorValue) = &H7FFE Then
            LblV.Text = "####kPa,####Bar,####Psi"
          Else
            LblV.Text = RealTimeData(SensorValue) & "kPa," & Format(RealTimeData(SensorValue) / 100, "0.00") & "Bar," & Format(RealTimeData(SensorValue) * 0.145, "0.00") & "Psi"
          End If
        ' Type 7 shows the raw value as a percentage, like type 3.
        Case 7
          If RealTimeData(SensorValue) = &H7FFF Then
            LblV.Text = "++++%"
          ElseIf RealTimeData(SensorValue) = &H7FFE Then
            LblV.Text = "####%"
          Else
            LblV.Text = RealTimeData(SensorValue) & "%"
          End If
      End Select
    End If
  End Sub
  ''' <summary>
  ''' Resets the form to its idle look: value labels show "- - -", date and time show X
  ''' placeholders, indicators show their off images, and captions return to their stored defaults.
  ''' It relies on the arrays filled in Frm_GensState_Load. Before that, they hold Nothing and the
  ''' captions would come out empty.
  ''' </summary>
  Private Sub InitView()
    ' For Each with "As Label" casts every child, so these group boxes must contain only Labels.
    ' Any other control type would throw an InvalidCastException. Only labels whose names start
    ' with "LblV" are cleared, so the LblC captions stay.
    For Each ctrl As Label In GroupBox1.Controls
      If ctrl.Name.StartsWith("LblV") Then
        ctrl.Text = "- - -"
      End If
    Next
    For Each ctrl As Label In GroupBox2.Controls
      If ctrl.Name.StartsWith("LblV") Then
        ctrl.Text = "- - -"
      End If
    Next
    For Each ctrl As Label In GroupBox3.Controls
      If ctrl.Name.StartsWith("LblV") Then
        ctrl.Text = "- - -"
      End If
    Next
    For Each ctrl As Label In GroupBox5.Controls
      If ctrl.Name.StartsWith("LblV") Then
        ctrl.Text = "- - -"
      End If
    Next
    For Each ctrl As Label In GroupBox6.Controls
      If ctrl.Name.StartsWith("LblV") Then
        ctrl.Text = "- - -"
      End If
    Next
    For Each ctrl As Label In GroupBox7.Controls
      If ctrl.Name.StartsWith("LblV") Then
        ctrl.Text = "- - -"
      End If
    Next
    For Each ctrl As Label In GroupBox11.Controls
      If ctrl.Name.StartsWith("LblV") Then
        ctrl.Text = "- - -"
      End If
    Next

    For Each ctrl As Label In GroupBox12.Controls
      If ctrl.Name.StartsWith("LblV") Then
        ctrl.Text = "- - -"
      End If
    Next

    LblV_101.Text = "XX-XX-XX"
    LblV_102.Text = "XX:XX:XX"

    ' Every child of Panel_Input, Panel_Output and Panel_State must be a PictureBox for these
    ' loops to cast cleanly.
    For Each ctrl As PictureBox In Panel_Input.Controls
      ctrl.Image = My.Resources.开关_断
    Next
    Pic_Stop.Image = My.Resources.急停_断
    For Each ctrl As PictureBox In Panel_Output.Controls
      ctrl.Image = My.Resources.LED暗
    Next
    Pic_Oil.Image = My.Resources.LED暗
    Pic_Start.Image = My.Resources.LED暗
    For Each ctrl As PictureBox In Panel_State.Controls
      ctrl.Image = My.Resources.LED暗
    Next

    ' Puts back the input captions captured at load time, which undoes any per-input text set
    ' later.
    LblC_41.Text = InputStr(0)
    LblC_42.Text = InputStr(1)
    LblC_43.Text = InputStr(2)
    LblC_44.Text = InputStr(3)
    LblC_45.Text = InputStr(4)

    LblC_81.Text = OutputStr(0)
    LblC_82.Text = OutputStr(1)
    LblC_83.Text = OutputStr(2)
    LblC_84.Text = OutputStr(3)
    LblC_85.Text = OutputStr(4)
    LblC_86.Text = OutputStr(5)

    LblC_1201.Text = WHStr(0)
    LblC_1202.Text = WHStr(1)
    LblC_1203.Text = WHStr(2)
    LblC_1204.Text = WHStr(3)
    LblC_1205.Text = WHStr(4)

    ' The alarm lists and their titles are hidden until there is something to show.
    ListBox1.Visible = False
    ListBox2.Visible = False
    ListBox3.Visible = False
    ListBox4.Visible = False
    ListBox5.Visible = False

    Lbl_Alarm1.Visible = False
    Lbl_Alarm2.Visible = False
    Lbl_Alarm3.Visible = False
    Lbl_Alarm4.Visible = False
    Lbl_Alarm5.Visible = False
  End Sub
#End Region

#Region "加载"
  ''' <summary>
  ''' The order matters: Linguister runs first so that the arrays below capture the captions in the
  ''' current language, not the designer text. A Windows Forms Timer ticks on the UI thread, so
  ''' Timer1 cannot fire before this handler returns.
  ''' </summary>
  Private Sub Frm_GensState_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Timer1.Enabled = True
    Linguister()
    ' These copies become the defaults that InitView writes back to the labels.
    ConfigSensorStr(0) = LblC_24.Text
    ConfigSensorStr(1) = LblC_25.Text

    InputStr(0) = LblC_41.Text
    InputStr(1) = LblC_42.Text
    InputStr(2) = LblC_43.Text
    InputStr(3) = LblC_44.Text
    InputStr(4) = LblC_45.Text

    OutputStr(0) = LblC_81.Text
    OutputStr(1) = LblC_82.Text
    OutputStr(2) = LblC_83.Text
    OutputStr(3) = LblC_84.Text
    OutputStr(4) = LblC_85.Text
    OutputStr(5) = LblC_86.Text

    ' Saves the alarm titles that Linguister set, so they can be reused after the labels change.
    AlarmLbl(0) = Lbl_Alarm1.Text
    AlarmLbl(1) = Lbl_Alarm2.Text
    AlarmLbl(2) = Lbl_Alarm3.Text
    AlarmLbl(3) = Lbl_Alarm4.Text
    AlarmLbl(4) = Lbl_Alarm5.Text

    WHStr(0) = LblC_1201.Text
    WHStr(1) = LblC_1202.Text
    WHStr(2) = LblC_1203.Text
    WHStr(3) = LblC_1204.Text
    WHStr(4) = LblC_1205.Text
  End Sub
  ''' <summary>
  ''' Sets every fixed caption (group boxes, LblC_* captions, alarm titles, buttons) in the current language.
  ''' </summary>
  Private Sub Linguister()
    GroupBox1.Text = LangText("运行参数", "運行參數", "Running data")
    GroupBox2.Text = LangText("时钟", "時鐘", "Clock")
    GroupBox3.Text = LangText("排气阀", "排氣閥", "Exhaust valve")
    GroupBox4.Text = LangText("输入", "輸入", "Inputs")
    GroupBox5.Text = LangText("运行统计", "運行統計", "Run counters")
    GroupBox6.Text = LangText("蒸汽阻尼", "蒸汽阻尼", "Steam damper")
    GroupBox7.Text = LangText("流量", "流量", "Flow")
    GroupBox8.Text = LangText("输出", "輸出", "Outputs")
    GroupBox9.Text = LangText("远程状态", "遠程狀態", "Remote state")
    GroupBox11.Text = LangText("机组状态", "機組狀態", "Unit state")
    GroupBox12.Text = LangText("维护", "維護", "Maintenance")

    LblC_11.Text = LangText("转速", "轉速", "Speed")
    LblC_12.Text = LangText("供电电压U", "供電電壓U", "Supply voltage U")
    LblC_13.Text = LangText("供电电压V", "供電電壓V", "Supply voltage V")
    LblC_20.Text = LangText("进排气温度", "進排氣溫度", "Inlet/exhaust temp.")
    LblC_21.Text = LangText("进气阀位置", "進氣閥位置", "Valve position")
    LblC_22.Text = LangText("进排气压力", "進排氣壓力", "Inlet/exhaust pressure")
    LblC_23.Text = LangText("吸气压力", "吸氣壓力", "Suction pressure")
    LblC_24.Text = LangText("可编程传感器5", "可編程傳感器5", "Flexible sensor 5")
    LblC_25.Text = LangText("可编程传感器6", "可編程傳感器6", "Flexible sensor 6")

    LblC_31.Text = LangText("轴封排气压力", "軸封排氣壓力", "Shaft-seal exhaust pressure")
    LblC_32.Text = LangText("排气阀出口温度", "排氣閥出口溫度", "Valve outlet temp.")
    LblC_33.Text = LangText("缸盖排气温度", "缸蓋排氣溫度", "Cylinder-head exhaust temp.")
    LblC_34.Text = LangText("水入口温度", "水入口溫度", "Water inlet temp.")
    LblC_35.Text = LangText("水出口温度", "水出口溫度", "Water outlet temp.")
    LblC_36.Text = LangText("水入口压力", "水入口壓力", "Water inlet pressure")
    LblC_37.Text = LangText("进气阀位置2", "進氣閥位置2", "Valve position 2")
    LblC_38.Text = LangText("小一缸排气压力", "小一缸排氣壓力", "Cylinder exhaust pressure")
    LblC_39.Text = LangText("油滴率", "油滴率", "Oil drip rate")
    LblC_310.Text = LangText("油滴消耗总量", "油滴消耗總量", "Oil drip total")
    LblC_311.Text = LangText("驱动电流", "驅動電流", "Drive current")

    LblC_51.Text = LangText("运行时间", "運行時間", "Run time")
    LblC_52.Text = LangText("启动次数", "啟動次數", "Start count")
    LblC_53.Text = LangText("总排气量", "總排氣量", "Total exhaust volume")
    LblC_61.Text = LangText("蒸汽阻尼计时", "蒸汽阻尼計時", "Steam-damper timer")
    LblC_62.Text = LangText("蒸汽阻尼累计", "蒸汽阻尼累計", "Steam-damper total")
    LblC_71.Text = LangText("瞬时流量", "瞬時流量", "Instantaneous flow")
    LblC_72.Text = LangText("沉积深度", "沉積深度", "Deposit depth")
    LblC_111.Text = LangText("机组状态", "機組狀態", "Unit state")
    LblC_112.Text = LangText("状态计时", "狀態計時", "State timer")
    LblC_113.Text = LangText("远程启动", "遠程啟動", "Remote start")
    LblC_114.Text = LangText("远程启动计时", "遠程啟動計時", "Remote start timer")

    LblC_1201.Text = LangText("维护1", "維護1", "Maintenance 1")
    LblC_1202.Text = LangText("维护2", "維護2", "Maintenance 2")
    LblC_1203.Text = LangText("维护3", "維護3", "Maintenance 3")
    LblC_1204.Text = LangText("维护4", "維護4", "Maintenance 4")
    LblC_1205.Text = LangText("维护5", "維護5", "Maintenance 5")

    ' These input and output captions are the defaults that Frm_GensState_Load copies into
    ' InputStr and OutputStr.
    LblC_41.Text = LangText("输入口1", "輸入口1", "Input 1")
    LblC_42.Text = LangText("输入口2", "輸入口2", "Input 2")
    LblC_43.Text = LangText("输入口3", "輸入口3", "Input 3")
    LblC_44.Text = LangText("输入口4", "輸入口4", "Input 4")
    LblC_45.Text = LangText("输入口5", "輸入口5", "Input 5")
    LblC_Stop.Text = LangText("急停", "急停", "Emergency stop")
    LblC_81.Text = LangText("输出口1", "輸出口1", "Output 1")
    LblC_82.Text = LangText("输出口2", "輸出口2", "Output 2")
    LblC_83.Text = LangText("输出口3", "輸出口3", "Output 3")
    LblC_84.Text = LangText("输出口4", "輸出口4", "Output 4")
    LblC_85.Text = LangText("输出口5", "輸出口5", "Output 5")
    LblC_86.Text = LangText("输出口6", "輸出口6", "Output 6")
    LblC_Oil.Text = LangText("预加油阀", "預加油閥", "Pre-lube valve")
    LblC_Start.Text = LangText("启动排污阀", "啟動排污閥", "Start drain valve")

    LblC_State1.Text = LangText("远程输入口7", "遠程輸入口7", "Remote input 7")
    LblC_State2.Text = LangText("远程输入口6", "遠程輸入口6", "Remote input 6")
    LblC_State3.Text = LangText("备用", "備用", "Spare")
    LblC_State4.Text = LangText("远程继电器输出口6", "遠程繼電器輸出口6", "Remote relay output 6")
    LblC_State5.Text = LangText("远程继电器输出口1", "遠程繼電器輸出口1", "Remote relay output 1")

    ' Lbl_Alarm1..Lbl_Alarm5 map in order to AlarmLbl(0)..AlarmLbl(4) in Frm_GensState_Load.
    Lbl_Alarm1.Text = LangText("停机报警", "停機報警", "Shutdown")
    Lbl_Alarm2.Text = LangText("散热停机", "散熱停機", "Cool-down shutdown")
    Lbl_Alarm3.Text = LangText("故障怠速", "故障怠速", "Fault idle")
    Lbl_Alarm4.Text = LangText("警告", "警告", "Warning")
    Lbl_Alarm5.Text = LangText("指示", "指示", "Indication")

    ' The "1" button of each pair is labelled On and the "2" button Off. The click handler follows
    ' the same pairing.
    For Each btn As Button In New Button() {Btn_11, Btn_21, Btn_31, Btn_41, Btn_51, Btn_61}
      btn.Text = LangText("合", "合", "On")
    Next
    For Each btn As Button In New Button() {Btn_12, Btn_22, Btn_32, Btn_42, Btn_52, Btn_62}
      btn.Text = LangText("分", "分", "Off")
    Next
  End Sub
#End Region

#Region "远程控制"
  ''' <summary>
  ''' Handles all twelve remote buttons. The pair number picks the RemoteControl code, 21 through
  ''' 26, and the second button of a pair clears RemoteContorlFlag. For example, Btn_32 sends code
  ''' 23 with the flag at 0, while Btn_31 sends 23 with the flag at 1.
  ''' </summary>
  Private Sub Btn_11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Btn_11.Click, Btn_12.Click, Btn_21.Click, Btn_22.Click, Btn_31.Click, Btn_32.Click, _
    Btn_41.Click, Btn_42.Click, Btn_51.Click, Btn_52.Click, Btn_61.Click, Btn_62.Click
    Try
      Dim tempBtn As Button = CType(sender, Button)
      ' The flag starts at 1 for every click and is lowered only in the Off branches below.
      RemoteContorlFlag = 1
      ' Any WorkNum other than 4 is switched to 3, marked manual in the code's own comment. A
      ' WorkNum of 4 is left as it is.
      If WorkNum <> 4 Then WorkNum = 3 '手动
      ' Matching is done by control name, so each button in the Handles list must keep a distinct
      ' Name.
      Select Case tempBtn.Name
        Case Btn_11.Name
          ComCmd.RemoteControl = 21
        Case Btn_12.Name
          RemoteContorlFlag = 0
          ComCmd.RemoteControl = 21
        Case Btn_21.Name
          ComCmd.RemoteControl = 22
        Case Btn_22.Name
          RemoteContorlFlag = 0
          ComCmd.RemoteControl = 22
        Case Btn_31.Name
          ComCmd.RemoteControl = 23
        Case Btn_32.Name
          RemoteContorlFlag = 0
          ComCmd.RemoteControl = 23
        Case Btn_41.Name
          ComCmd.RemoteControl = 24
        Case Btn_42.Name
          RemoteContorlFlag = 0
          ComCmd.RemoteControl = 24
        Case Btn_51.Name
          ComCmd.RemoteControl = 25
        Case Btn_52.Name
          RemoteContorlFlag = 0
          ComCmd.RemoteControl = 25
        Case Btn_61.Name
          ComCmd.RemoteControl = 26
        Case Btn_62.Name
          RemoteContorlFlag = 0
          ComCmd.RemoteControl = 26
      End Select
    Catch ex As Exception
      ' Any exception raised while handling the click is shown in full in a message box, and no
      ' command is changed after that point.
      MsgBox(ex.ToString)
    End Try
  End Sub
#End Region
End Class

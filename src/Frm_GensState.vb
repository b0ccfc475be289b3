' Refreshes a monitoring form on each timer tick from shared readings (RealTimeData), bit words
' (BitData) and the BigConfig_* configuration lists. The handler stops the timer and reads a few
' display settings. Unless a communication error flag is set, it formats each reading into its
' label, with 32767 and 32766 shown as "++++" and "####" placeholders, and with optional blocks
' turned off by configuration switches. It then draws input and output LEDs, the unit and
' remote-start state, counters, maintenance timers and the controller clock. Last, it builds five
' category lists from consecutive bit words, and the Alarms1Str to Alarms5Str fields carry each
' list from one tick to the next.
Imports APC

Partial Public Class Frm_GensState
    Inherits Form

    ''' <summary>
    ''' Reads the shared RealTimeData, BitData, configuration lists and Monitor_string. It writes to
    ''' this form's controls, the Alarms*Str fields and ComCmd.RModeConfig.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim i, index As UInt16
        Dim k As Byte
        Dim FullOpenVolume As Integer
        Dim FlowUnit, VolumeUnit, PressUnit As UInt16
        ' These counters are locals, so every category count starts again at zero on each tick;
        ' each one is used both as the next free list slot and as the count shown in the header.
        Dim AlarmCount, CoolCount, IdleCount, WarnCount, IndicationCount As Byte
        ' The timer stays off for the whole pass and is re-enabled only in the Finally. A slow
        ' pass or an open error box therefore delays the next tick instead of overlapping with it.
        Timer1.Enabled = False
        ' RModeConfig is set to the opposite of WConfig. This happens before the error check, so
        ' it follows WConfig on every tick, even while communication is in error.
        If ComCmd.WConfig = True Then
            ComCmd.RModeConfig = False
        Else
            ComCmd.RModeConfig = True
        End If

        ' These four settings are read once and reused below. PressUnit picks MPa or kPa for the
        ' second pressure label, FlowUnit picks the flow unit text, VolumeUnit decides whether
        ' litres follow the percent, and FullOpenVolume is the litre scale.
        PressUnit = BigConfig_2000.ConfigList(Config_2000.压力显示单位).ModValue      '压力显示单位
        FlowUnit = BigConfig_2000.ConfigList(Config_2000.瞬时流量单位).ModValue      '瞬时流量单位
        VolumeUnit = BigConfig_2000.ConfigList(Config_2000.体积流量单位).ModValue      '体积流量单位
        FullOpenVolume = BigConfig_2000.ConfigList(Config_2000.进气阀全开容积).ModValue      '进气阀全开容积

        ' Any exception inside this block ends the tick and is shown in a message box. Labels not yet
        ' reached keep their previous text, and the Finally still restarts the timer.
        Try
            ' On a data or link error, InitView resets the labels and the group is disabled. Exit
            ' Sub still passes through the Finally, so the timer keeps polling and the form fills
            ' again once both flags clear.
            If ComData_Err Or Com_Err Then
                InitView()
                GroupBox3.Enabled = False
                Exit Sub
            End If
            ' Every reading below uses the same three-way test: 32767 shows "++++", 32766 shows
            ' "####", and any other value is formatted with its unit. Keep both checks ahead of
            ' the value branch when adding a reading.
            If RealTimeData(Realtime.转速) = 32767 Then
                LblV_11.Text = "++++ r/min "
            ElseIf RealTimeData(Realtime.转速) = 32766 Then
                LblV_11.Text = "#### r/min "
            Else
                LblV_11.Text = RealTimeData(Realtime.转速) & " r/min "
            End If
            If RealTimeData(Realtime.供电电压U) = 32767 Then
                LblV_12.Text = "++++ V"
            ElseIf RealTimeData(Realtime.供电电压U) = 32766 Then
                LblV_12.Text = "#### V"
            Else
                ' The reading is in tenths: 2305 shows 230.5 V. The format "###0.0" keeps one
                ' decimal and at least one integer digit, so 5 shows 0.5 V.
                LblV_12.Text = Format((RealTimeData(Realtime.供电电压U) / 10), "###0.0") & " V "
            End If
            If RealTimeData(Realtime.供电电压V) = 32767 Then
                LblV_13.Text = "++++ V"
            ElseIf RealTimeData(Realtime.供电电压V) = 32766 Then
                LblV_13.Text = "#### V"
            Else
                LblV_13.Text = Format((RealTimeData(Realtime.供电电压V) / 10), "###0.0") & " V"
            End If

            ' With the switch off, the caption and value labels are greyed out and given the
            ' placeholder text, so no stale reading stays visible. With it on, they are enabled
            ' again after the value is written.
            If BigConfig_2000.ConfigList(Config_2000.温度显示功能开关).ModValue = (0) Then '温度显示功能 0不显示，1显示
                LblC_20.Enabled = False
                LblV_20.Enabled = False
                LblV_20.Text = "++++" & "°C" & ",++++" & "°F"

            Else
                If RealTimeData(Realtime.进排气温度) = 32767 Then
                    LblV_20.Text = "++++" & "°C" & ",++++" & "°F"
                ElseIf RealTimeData(Realtime.进排气温度) = 32766 Then
                    LblV_20.Text = "####" & "°C" & ",####" & "°F"
                Else
                    ' Cint16 converts the raw reading before both uses. Fahrenheit is 32 + C × 1.8
                    ' with the format "###", which rounds to a whole number: 25 shows 25°C,77°F
                    ' and 21 shows 21°C,70°F, since 69.8 is rounded.
                    LblV_20.Text = Cint16(RealTimeData(Realtime.进排气温度)) & "°C" & "," & Format((32 + Cint16(RealTimeData(Realtime.进排气温度)) * 1.8), "###") & "°F"
                End If
                LblC_20.Enabled = True
                LblV_20.Enabled = True
            End If

            If BigConfig_2000.ConfigList(Config_2000.真空度显示功能开关).ModValue = (0) Then '真空度显示功能 0不显示，1显示
                LblC_21.Enabled = False
                LblV_21.Enabled = False
                ' With the switch off, the plain percent placeholder is shown whatever VolumeUnit
                ' is set to.
                LblV_21.Text = "++++%"
            Else
                If RealTimeData(Realtime.进气阀位置) = 32767 Then
                    ' Only VolumeUnit 0 and 1 set the text. Any other value leaves LblV_21 showing
                    ' the previous tick's text.
                    If VolumeUnit = (0) Then
                        LblV_21.Text = "++++%"
                    ElseIf VolumeUnit = (1) Then
                        LblV_21.Text = "++++%" & "," & "++++L"
                    End If
                ElseIf RealTimeData(Realtime.进气阀位置) = 32766 Then
                    If VolumeUnit = (0) Then
                        LblV_21.Text = "####%"
                    ElseIf VolumeUnit = (1) Then
                        LblV_21.Text = "####%" & "," & "####L"
                    End If
                Else
                    If VolumeUnit = (0) Then
                        LblV_21.Text = RealTimeData(Realtime.进气阀位置) & "%"
                    ElseIf VolumeUnit = (1) Then
                        ' Litres are percent * FullOpenVolume / 100. For example, 40 % of a volume of
                        ' 500 shows 200 L.
                        LblV_21.Text = RealTimeData(Realtime.进气阀位置) & "%" & "," & Format((RealTimeData(Realtime.进气阀位置) * FullOpenVolume) / 100, "0") & "L"
                    End If
                End If
                LblC_21.Enabled = True
                LblV_21.Enabled = True
            End If

            If BigConfig_2000.ConfigList(Config_2000.压力显示功能开关).ModValue = (0) Then '压力显示功能 0不显示，1显示
                LblC_22.Enabled = False
                LblV_22.Enabled = False
                ' The disabled text has the same kPa, Bar, Psi layout as a live reading, so the
                ' label width does not jump when the switch changes.
                LblV_22.Text = "++++kPa,++++Bar,++++Psi"
            Else
                If RealTimeData(Realtime.进排气压力) = 32767 Then
                    LblV_22.Text = "++++kPa,++++Bar,++++Psi"
                ElseIf RealTimeData(Realtime.进排气压力) = 32766 Then
                    LblV_22.Text = "####kPa,####Bar,####Psi"
                Else
                    ' Bar is kPa / 100 and Psi is kPa × 0.145, both with two decimals. A reading
                    ' of 250 shows 250kPa,2.50Bar,36.25Psi.
                    LblV_22.Text = RealTimeData(Realtime.进排气压力) & "kPa," & Format((RealTimeData(Realtime.进排气压力) / 100), "0.00") & "Bar," & Format((RealTimeData(Realtime.进排气压力) * 0.145), "0.00") & "Psi"
                End If
                LblC_22.Enabled = True
                LblV_22.Enabled = True
            End If

            If BigConfig_2000.ConfigList(Config_2000.吸气压力显示开关).ModValue = (0) Then '吸气压力显示开关 0不显示，1显示
                LblC_23.Enabled = False
                LblV_23.Enabled = False
                ' Even when the label is switched off, the first unit of the placeholder follows
                ' PressUnit, so it matches the layout of the live text.
                If PressUnit = Pressure_Unit.MPa Then
                    LblV_23.Text = "++++MPa,++++Bar,++++Psi"
                Else
                    LblV_23.Text = "++++kPa,++++Bar,++++Psi"
                End If
            Else
                If RealTimeData(Realtime.进排气压力2) = 32767 Then
                    If PressUnit = Pressure_Unit.MPa Then
                        LblV_23.Text = "++++MPa,++++Bar,++++Psi"
                    Else
                        LblV_23.Text = "++++kPa,++++Bar,++++Psi"
                    End If
                ElseIf RealTimeData(Realtime.进排气压力2) = 32766 Then
                    If PressUnit = Pressure_Unit.MPa Then
                        LblV_23.Text = "####MPa,####Bar,####Psi"
                    Else
                        LblV_23.Text = "####kPa,####Bar,####Psi"
                    End If
                Else
                    If PressUnit = Pressure_Unit.MPa Then
                        ' With PressUnit MPa the reading is in tenths of MPa. For example, 15 shows
                        ' 1.5 MPa. It is then 1500 kPa, which gives 15.0 Bar and 217.5 Psi.
                        LblV_23.Text = Format((RealTimeData(Realtime.进排气压力2) / 10), "0.0") & "MPa," & Format((RealTimeData(Realtime.进排气压力2) * 1000 / 10 / 100), "0.0#") & "Bar," & Format((RealTimeData(Realtime.进排气压力2) * 1000 / 10 * 0.145), "0.0#") & "Psi"
                    Else
                        ' The kPa branch uses the same factors as LblV_22, but the format "0.0#"
                        ' drops a trailing zero. A reading of 250 shows 250kPa,2.5Bar,36.25Psi.
                        LblV_23.Text = RealTimeData(Realtime.进排气压力2) & "kPa," & Format((RealTimeData(Realtime.进排气压力2) / 100), "0.0#") & "Bar," & Format((RealTimeData(Realtime.进排气压力2) * 0.145), "0.0#") & "Psi"
                    End If
                End If
                LblC_23.Enabled = True
                LblV_23.Enabled = True
            End If

            ' Monitor_string is refreshed here, before the sensor captions, the input-port
            ' captions and the maintenance captions below read it. All of them therefore use this
            ' tick's text.
            Get_Monitor_string()    '读取用户自定义的传感器显示内容
            If Trim(Monitor_string.传感器5字符串) = "" Then
                ' A custom caption that is empty or only spaces falls back to the default
                ' ConfigSensorStr(0). Sensor 6 uses index 1 in the same way.
                LblC_24.Text = ConfigSensorStr(0)
            Else
                LblC_24.Text = Monitor_string.传感器5字符串
            End If
            ' The caption is set before this call. Both labels are passed in, together with sensor
            ' 5's type, curve, unit and value keys.
            ReadConfigSensor(Config_2000.传感器5类型, Config_2000.传感器5曲线类型, Config_2000.传感器5显示单位, JianKong.传感器5数值, LblC_24, LblV_24)

            If Trim(Monitor_string.传感器6字符串) = "" Then
                LblC_25.Text = ConfigSensorStr(1)
            Else
                LblC_25.Text = Monitor_string.传感器6字符串
            End If
            ReadConfigSensor(Config_2000.传感器6类型, Config_2000.传感器6曲线类型, Config_2000.传感器6显示单位, JianKong.传感器6数值, LblC_25, LblV_25)

            ' With this switch at 0 the group is disabled, and each control whose name starts with
            ' LblV shows "- - -", while captions keep their text. The loop variable is typed
            ' Label, so every control in GroupBox3 must be a Label, or the cast throws into the
            ' Catch.
            If (BigConfig_1200.ConfigList(Config_1200.排气位开关).ModValue = 0) Then
                GroupBox3.Enabled = False
                Dim reallabel As Label
                For Each reallabel In GroupBox3.Controls
                    If reallabel.Name.StartsWith("LblV") Then
                        reallabel.Text = "- - -"
                    End If
                Next
            Else
                GroupBox3.Enabled = True
                If RealTimeData(Realtime.轴封排气压力) = 32767 Then
                    LblV_31.Text = "++++kPa"
                ElseIf RealTimeData(Realtime.轴封排气压力) = 32766 Then
                    LblV_31.Text = "####kPa"
                Else
                    ' The kPa labels in this group (LblV_31, LblV_36, LblV_38) show the raw
                    ' integer with no scaling. The temperature labels use the same
                    ' Celsius-to-Fahrenheit rule as LblV_20.
                    LblV_31.Text = RealTimeData(Realtime.轴封排气压力) & "kPa"
                End If

                If RealTimeData(Realtime.排气阀出口温度) = 32767 Then
                    LblV_32.Text = "++++°C,++++°F"
                ElseIf RealTimeData(Realtime.排气阀出口温度) = 32766 Then
                    LblV_32.Text = "####°C,####°F"
                Else
                    LblV_32.Text = Cint16(RealTimeData(Realtime.排气阀出口温度)) & "°C," & Format((32 + Cint16(RealTimeData(Realtime.排气阀出口温度)) * 1.8), "###") & "°F"
                End If
                If RealTimeData(Realtime.缸盖排气温度) = 32767 Then
                    LblV_33.Text = "++++°C,++++°F"
                ElseIf RealTimeData(Realtime.缸盖排气温度) = 32766 Then
                    LblV_33.Text = "####°C,####°F"
                Else
                    LblV_33.Text = Cint16(RealTimeData(Realtime.缸盖排气温度)) & "°C," & Format((32 + Cint16(RealTimeData(Realtime.缸盖排气温度)) * 1.8), "###") & "°F"
                End If

                If RealTimeData(Realtime.水入口温度) = 32767 Then
                    LblV_34.Text = "++++°C,++++°F"
                ElseIf RealTimeData(Realtime.水入口温度) = 32766 Then
                    LblV_34.Text = "####°C,####°F"
                Else
                    LblV_34.Text = Cint16(RealTimeData(Realtime.水入口温度)) & "°C," & Format((32 + Cint16(RealTimeData(Realtime.水入口温度)) * 1.8), "###") & "°F"
                End If
                If RealTimeData(Realtime.水出口温度) = 32767 Then
                    LblV_35.Text = "++++°C,++++°F"
                ElseIf RealTimeData(Realtime.水出口温度) = 32766 Then
                    LblV_35.Text = "####°C,####°F"
                Else
                    LblV_35.Text = Cint16(RealTimeData(Realtime.水出口温度)) & "°C," & Format((32 + Cint16(RealTimeData(Realtime.水出口温度)) * 1.8), "###") & "°F"
                End If

                If RealTimeData(Realtime.水入口压力) = 32767 Then
                    LblV_36.Text = "++++kPa"
                ElseIf RealTimeData(Realtime.水入口压力) = 32766 Then
                    LblV_36.Text = "####kPa"
                Else
                    LblV_36.Text = RealTimeData(Realtime.水入口压力) & "kPa"
                End If

                If RealTimeData(Realtime.进气阀位置2) = 32767 Then
                    LblV_37.Text = "++++%"
                ElseIf RealTimeData(Realtime.进气阀位置2) = 32766 Then
                    LblV_37.Text = "####%"
                Else
                    LblV_37.Text = RealTimeData(Realtime.进气阀位置2) & "%"
                End If

                If RealTimeData(Realtime.小一缸排气压力) = 32767 Then
                    LblV_38.Text = "++++kPa"
                ElseIf RealTimeData(Realtime.小一缸排气压力) = 32766 Then
                    LblV_38.Text = "####kPa"
                Else
                    LblV_38.Text = RealTimeData(Realtime.小一缸排气压力) & "kPa"
                End If

                If RealTimeData(Realtime.油滴率) = 32767 Then
                    LblV_39.Text = "++++ L/h"
                ElseIf RealTimeData(Realtime.油滴率) = 32766 Then
                    LblV_39.Text = "#### L/h"
                Else
                    ' The reading is in tenths again: 125 shows 12.5 L/h.
                    LblV_39.Text = Format(RealTimeData(Realtime.油滴率) / 10, "#######0.0") & " L/h"
                End If

                ' The two words form one 32-bit value: the high word shifted left by 16, plus the
                ' low word. High 1 and low 5 give 65541. Its placeholders are Integer.MaxValue and
                ' 2147483646 instead of 32767 and 32766, and the sum is worked out again in each
                ' branch.
                If ((CInt(RealTimeData(Realtime.油滴消耗高位)) << 16) + RealTimeData(Realtime.油滴消耗低位)) = Integer.MaxValue Then
                    LblV_310.Text = "++++ L"
                ElseIf ((CInt(RealTimeData(Realtime.油滴消耗高位)) << 16) + RealTimeData(Realtime.油滴消耗低位)) = 2147483646 Then
                    LblV_310.Text = "#### L"
                Else
                    LblV_310.Text = ((CInt(RealTimeData(Realtime.油滴消耗高位)) << 16) + RealTimeData(Realtime.油滴消耗低位)) & " L"
                End If

                ' When the program version reading is below 28, LblV_311 is not written and keeps
                ' whatever text it already had.
                If RealTimeData(Realtime.主板程序版本) >= 28 Then
                    If RealTimeData(Realtime.驱动电流幅值) = 32767 Then
                        LblV_311.Text = "++++%"
                    ElseIf RealTimeData(Realtime.驱动电流幅值) = 32766 Then
                        LblV_311.Text = "####%"
                    Else
                        LblV_311.Text = RealTimeData(Realtime.驱动电流幅值) & "%"
                    End If
                End If
            End If

            ' Each input caption is built from its config key, its custom Monitor_string text and
            ' the port number, 1 to 5.
            LblC_41.Text = GetInputString(Config_2500.开关量输入口1设置, Monitor_string.开关量输入口1显示字符串, 1)
            LblC_42.Text = GetInputString(Config_2500.开关量输入口2设置, Monitor_string.开关量输入口2显示字符串, 2)
            LblC_43.Text = GetInputString(Config_2500.开关量输入口3设置, Monitor_string.开关量输入口3显示字符串, 3)
            LblC_44.Text = GetInputString(Config_2500.开关量输入口4设置, Monitor_string.开关量输入口4显示字符串, 4)
            LblC_45.Text = GetInputString(Config_2500.开关量输入口5设置, Monitor_string.开关量输入口5显示字符串, 5)
            Dim LedDisp As PictureBox
            ' Panel control k is matched to the JianKong36 member whose name holds the number k +
            ' 1, so the order of controls in the panel decides which LED shows which input. Every
            ' control must be a PictureBox, and the panel may hold no more controls than there are
            ' such members; otherwise the cast or Enum.Parse throws into the Catch.
            For k = 0 To Panel_Input.Controls.Count - 1
                LedDisp = Panel_Input.Controls(k)
                DigitalDisplayN(LedDisp, BitData(JianKong35.远程开关量输入口状态156), CType([Enum].Parse(GetType(JianKong36), "输入口" & CStr(k + 1) & "状态"), JianKong36))
            Next

            ' The emergency-stop picture reads another bit of the same input status word.
            If (BitDataN(BitData(JianKong35.远程开关量输入口状态156), JianKong36.远程急停指令) = True) Then
                Pic_Stop.Image = My.Resources.急停_合
            Else
                Pic_Stop.Image = My.Resources.急停_断
            End If

            ' Output captions take only the config key and the port number, 1 to 6. Unlike the
            ' inputs, no custom text is passed.
            LblC_81.Text = GetOutputString(Config_3000.开关量输出口1设置, 1)
            LblC_82.Text = GetOutputString(Config_3000.开关量输出口2设置, 2)
            LblC_83.Text = GetOutputString(Config_3000.开关量输出口3设置, 3)
            LblC_84.Text = GetOutputString(Config_3000.开关量输出口4设置, 4)
            LblC_85.Text = GetOutputString(Config_3000.开关量输出口5设置, 5)
            LblC_86.Text = GetOutputString(Config_3000.开关量输出口6设置, 6)
            Dim LedPic1 As PictureBox
            ' This uses the same index-to-name mapping as the input panel, with the JianKong38
            ' member whose name holds k + 1.
            For k = 0 To Panel_Output.Controls.Count - 1
                LedPic1 = Panel_Output.Controls(k)
                LedDisplayN1(LedPic1, BitData(JianKong37.可编程开关量输出当前状态90), CType([Enum].Parse(GetType(JianKong38), "可编程输出口" & CStr(k + 1) & "状态"), JianKong38))     '操作界面
            Next

            ' These two LEDs read two more named bits of the same output status word.
            LedDisplayN1(Pic_Oil, BitData(JianKong37.可编程开关量输出当前状态90), JianKong38.蒸汽阻尼盒预加油阀状态)
            LedDisplayN1(Pic_Start, BitData(JianKong37.可编程开关量输出当前状态90), JianKong38.启动排污阀状态)

            ' Each output port's config key is paired with its two buttons: port N uses Btn_N1 and
            ' Btn_N2.
            RemoteOutput(Config_3000.开关量输出口1设置, Btn_11, Btn_12)
            RemoteOutput(Config_3000.开关量输出口2设置, Btn_21, Btn_22)
            RemoteOutput(Config_3000.开关量输出口3设置, Btn_31, Btn_32)
            RemoteOutput(Config_3000.开关量输出口4设置, Btn_41, Btn_42)
            RemoteOutput(Config_3000.开关量输出口5设置, Btn_51, Btn_52)
            RemoteOutput(Config_3000.开关量输出口6设置, Btn_61, Btn_62)
            '远程开关量输入口6、7和继电器输出口1~6的状态指示灯显示
            LedDisplayN1(Pic_state1, BitData(0), BitStatus00.远程输入口7状态)
            ' All four LEDs in this block read BitData(0). That word is used nowhere else in this
            ' handler, because the category lists below start at word 1.
            LedDisplayN1(Pic_state2, BitData(0), BitStatus00.远程输入口6状态)
            LedDisplayN1(Pic_state4, BitData(0), BitStatus00.远程继电器输出口6状态)
            LedDisplayN1(Pic_state5, BitData(0), BitStatus00.远程继电器输出口1状态)

            ' The idle-run bit takes priority. Its fixed text, in one of three languages, replaces
            ' the lookup in the state table, and the state timer is hidden.
            If (BitDataN(BitData(JianKong39.机组状态324), JianKong40.怠速运行指令) = True) Then                  '怠速运行指令先于机组状态结构中的第9位指令
                If (Language = _Language.Chinese) Then
                    LblV_111.Text = "怠速运行"
                ElseIf (Language = _Language.ChineseTraditional) Then
                    LblV_111.Text = "怠速運行"
                Else
                    LblV_111.Text = "Idle Runing"
                End If
                LblC_112.Visible = False
                LblV_112.Visible = False
            Else
                If (Language = _Language.Chinese) Then
                    ' The state reading is used directly as the index into the state text table
                    ' for the chosen language.
                    LblV_111.Text = GensState_C(RealTimeData(Realtime.机组状态))
                ElseIf (Language = _Language.ChineseTraditional) Then
                    LblV_111.Text = GensState_TW(RealTimeData(Realtime.机组状态))
                Else
                    LblV_111.Text = GensState_E(RealTimeData(Realtime.机组状态))
                End If
                ' States 0, 11, 12 and 17 never show the timer; any other state shows it only
                ' while the timer reading is not zero. The text is written even while hidden, so
                ' it is already current when it appears.
                Select Case RealTimeData(Realtime.机组状态)
                    Case 0, 11, 12, 17
                        LblC_112.Visible = False
                        LblV_112.Visible = False
                    Case Else
                        If (RealTimeData(Realtime.机组状态时间计时) = 0) Then
                            LblC_112.Visible = False
                            LblV_112.Visible = False
                        Else
                            LblC_112.Visible = True
                            LblV_112.Visible = True
                        End If
                        LblV_112.Text = RealTimeData(Realtime.机组状态时间计时) & " s"
                End Select
            End If

            ' A nonzero command status selects the status text table. At zero, the start-type
            ' reading is looked up instead, in the same three languages.
            If (RealTimeData(Realtime.远程启动指令状态) <> 0) Then
                If (Language = _Language.Chinese) Then
                    LblV_113.Text = RemoteStartState_C(RealTimeData(Realtime.远程启动指令状态))
                ElseIf (Language = _Language.ChineseTraditional) Then
                    LblV_113.Text = RemoteStartState_TW(RealTimeData(Realtime.远程启动指令状态))
                Else
                    LblV_113.Text = RemoteStartState_E(RealTimeData(Realtime.远程启动指令状态))
                End If
            Else
                If (Language = _Language.Chinese) Then
                    LblV_113.Text = RemoteStartType_C(RealTimeData(Realtime.远程启动与外部信号))
                ElseIf (Language = _Language.ChineseTraditional) Then
                    LblV_113.Text = RemoteStartType_TW(RealTimeData(Realtime.远程启动与外部信号))
                Else
                    LblV_113.Text = RemoteStartType_E(RealTimeData(Realtime.远程启动与外部信号))
                End If
            End If
            Select Case RealTimeData(Realtime.远程启动指令状态)
                Case 0
                    LblC_114.Visible = False
                    LblV_114.Visible = False
                Case Else
                    ' The timer reading is integer-divided by 10, so 57 shows 5 s, and any value
                    ' from 0 to 9 hides both labels.
                    If (RealTimeData(Realtime.远程启动指令时间计时) \ 10 = 0) Then
                        LblC_114.Visible = False
                        LblV_114.Visible = False
                    Else
                        LblC_114.Visible = True
                        LblV_114.Visible = True
                    End If
                    LblV_114.Text = (RealTimeData(Realtime.远程启动指令时间计时) \ 10) & " s"
            End Select

            ' Hours, minutes and seconds come from three readings, with minutes and seconds padded
            ' to two digits. Hours 123, minutes 4 and seconds 5 read as 123:04:05.
            LblV_51.Text = Format(RealTimeData(Realtime.运行时间小时), "######0:") & Format(RealTimeData(Realtime.运行时间分钟), "00:") & Format(RealTimeData(Realtime.运行时间秒), "00")
            LblV_52.Text = RealTimeData(Realtime.排气阀开关次数)
            ' The total volume combines a high and a low word as high × 65536 + low: high 2 and
            ' low 100 give 131172 m³. No placeholder test is made for this value or for LblV_62.
            LblV_53.Text = ((CUInt(RealTimeData(Realtime.总的排气量高位)) << 16) + RealTimeData(Realtime.总的排气量低位)) & " m³"
            LblV_61.Text = Format(RealTimeData(Realtime.蒸汽阻尼启动计时小时), "######0:") & Format(RealTimeData(Realtime.蒸汽阻尼启动计时分钟), "00:") & Format(RealTimeData(Realtime.蒸汽阻尼启动计时秒), "00")
            LblV_62.Text = ((CInt(RealTimeData(Realtime.蒸汽阻尼加油计时高位)) << 16) + RealTimeData(Realtime.蒸汽阻尼加油计时低位)) & " m³"
            ' FlowUnit changes only the unit text. The reading is shown unscaled either way, and
            ' any nonzero setting shows L/s.
            If (FlowUnit = (0)) Then     '瞬时流量单位
                LblV_71.Text = RealTimeData(Realtime.瞬时流量) & "m³/h"
            Else
                LblV_71.Text = RealTimeData(Realtime.瞬时流量) & "L/s"
            End If
            LblV_72.Text = RealTimeData(Realtime.进气环沉积深度) & "m"

            '维护项时间显示

            If (BigConfig_4800.ConfigList(Config_4800.维护1时间设置).ModValue = 0) Then      '时间为0，无维护项
                LblV_1201.Text = "- - -"
            Else
                ' A maintenance item whose configured time is 0 shows "- - -". Otherwise its three
                ' time readings use the same hours:minutes:seconds layout as the run time.
                LblV_1201.Text = Format(RealTimeData(Realtime.维护1之前运行时间小时), "######0:") & Format(RealTimeData(Realtime.维护1之前运行时间分钟), "00:") & Format(RealTimeData(Realtime.维护1之前运行时间秒), "00")
            End If

            If (BigConfig_4800.ConfigList(Config_4800.维护2时间设置).ModValue = 0) Then
                LblV_1202.Text = "- - -"
            Else
                LblV_1202.Text = Format(RealTimeData(Realtime.维护2之前运行时间小时), "######0:") & Format(RealTimeData(Realtime.维护2之前运行时间分钟), "00:") & Format(RealTimeData(Realtime.维护2之前运行时间秒), "00")
            End If

            If (BigConfig_4800.ConfigList(Config_4800.维护3时间设置).ModValue = 0) Then
                LblV_1203.Text = "- - -"
            Else
                LblV_1203.Text = Format(RealTimeData(Realtime.维护3之前运行时间小时), "######0:") & Format(RealTimeData(Realtime.维护3之前运行时间分钟), "00:") & Format(RealTimeData(Realtime.维护3之前运行时间秒), "00")
            End If

            If (BigConfig_4800.ConfigList(Config_4800.维护4时间设置).ModValue = 0) Then
                LblV_1204.Text = "- - -"
            Else
                LblV_1204.Text = Format(RealTimeData(Realtime.维护4之前运行时间小时), "######0:") & Format(RealTimeData(Realtime.维护4之前运行时间分钟), "00:") & Format(RealTimeData(Realtime.维护4之前运行时间秒), "00")
            End If

            If (BigConfig_4800.ConfigList(Config_4800.维护5时间设置).ModValue = 0) Then
                LblV_1205.Text = "- - -"
            Else
                LblV_1205.Text = Format(RealTimeData(Realtime.维护5之前运行时间小时), "######0:") & Format(RealTimeData(Realtime.维护5之前运行时间分钟), "00:") & Format(RealTimeData(Realtime.维护5之前运行时间秒), "00")
            End If
            ' Maintenance captions fall back to WHStr(0) to WHStr(4) when the custom label is
            ' blank or only spaces.
            If Trim(Monitor_string.维护1标签) = "" Then
                LblC_1201.Text = WHStr(0)
            Else
                LblC_1201.Text = Monitor_string.维护1标签
            End If
            If Trim(Monitor_string.维护2标签) = "" Then
                LblC_1202.Text = WHStr(1)
            Else
                LblC_1202.Text = Monitor_string.维护2标签
            End If
            If Trim(Monitor_string.维护3标签) = "" Then
                LblC_1203.Text = WHStr(2)
            Else
                LblC_1203.Text = Monitor_string.维护3标签
            End If
            If Trim(Monitor_string.维护4标签) = "" Then
                LblC_1204.Text = WHStr(3)
            Else
                LblC_1204.Text = Monitor_string.维护4标签
            End If
            If Trim(Monitor_string.维护5标签) = "" Then
                LblC_1205.Text = WHStr(4)
            Else
                LblC_1205.Text = Monitor_string.维护5标签
            End If

            '时钟显示
            LblV_101.Text = "20" & Format(RealTimeData(Realtime.主板日历年), "00") & "-" & Format(RealTimeData(Realtime.主板日历月), "00") & "-" & Format(RealTimeData(Realtime.主板日历日), "00")
            ' The date line above puts "20" in front of the two-digit year reading. Date and time
            ' fields are each padded to two digits, so 9, 5 and 7 show 09:05:07.
            LblV_102.Text = Format(RealTimeData(Realtime.主板日历时), "00") & ":" & Format(RealTimeData(Realtime.主板日历分), "00") & ":" & Format(RealTimeData(Realtime.主板日历秒), "00")
            ' Each active list holds at most 21 entries (indexes 0 to 20), and the counters are
            ' Byte. A 22nd set bit in one category throws out of range, and the catch then shows
            ' the error and skips the rest of the tick. AlarmTexts holds 176 texts, one per bit in 11 words of 16.
            Dim ShutdownItems(20), CoolItems(20), IdleItems(20), WarnItems(20), IndicationItems(20), AlarmTexts(175) As String

            ' The text table for the chosen language is copied into AlarmTexts, with 176 entries
            ' for the first category.
            If (Language = _Language.Chinese) Then
                For index = 0 To UBound(AlarmTexts)
                    AlarmTexts(index) = ParaSet_APC615.ShutDown_C(index)
                Next index
            ElseIf (Language = _Language.ChineseTraditional) Then
                For index = 0 To UBound(AlarmTexts)
                    AlarmTexts(index) = ParaSet_APC615.ShutDown_TW(index)
                Next index
            Else
                For index = 0 To UBound(AlarmTexts)
                    AlarmTexts(index) = ParaSet_APC615.ShutDown_E(index)
                Next index
            End If
            BitDataN(BitData(0), 1)

            ' Words 1 to 11 of BitData feed this list. Bit i of word index + 1 maps to text slot
            ' index × 16 + i, so bit 4 of word 3 is slot 36. UserConfiguredStr receives category
            ' 1, that slot and the default text, and entries are added in word and bit order.
            For index = 0 To 10
                For i = 0 To 15
                    If BitDataN(BitData(index + 1), i) = True Then
                        ShutdownItems(AlarmCount) = UserConfiguredStr(1, index * 16 + i, AlarmTexts(index * 16 + i))
                        AlarmCount = AlarmCount + 1
                    End If
                Next
            Next
            If (AlarmCount > 0) Then
                ListBox1.Visible = True
                Lbl_Alarm1.Visible = True
                ' AlarmLbl(0) to AlarmLbl(4) are the five headers, each followed by its count in
                ' brackets. The back and fore colours swap on every tick, so a header blinks at
                ' the timer rate while any entry is active.
                Lbl_Alarm1.Text = AlarmLbl(0) & "(" & (AlarmCount) & ")"
                If Lbl_Alarm1.BackColor = Color.Red Then
                    Lbl_Alarm1.BackColor = Color.White
                    Lbl_Alarm1.ForeColor = Color.Red
                Else
                    Lbl_Alarm1.BackColor = Color.Red
                    Lbl_Alarm1.ForeColor = Color.White
                End If

                ' All 21 slots are compared with the previous tick's list. The ListBox is rebuilt
                ' only when one differs, so an unchanged list is not cleared every tick and keeps
                ' its selection.
                For i = 0 To 20
                    ' Slots past the count stay Nothing in both arrays and compare as equal.
                    ' Keeping only a reference in Alarms1Str is enough, because the Dim above
                    ' creates new arrays on every tick.
                    If (Alarms1Str(i) <> ShutdownItems(i)) Then
                        ListBox1.Items.Clear()
                        Alarms1Str = ShutdownItems
                        ' The box is filled only from the first AlarmCount slots, so the empty
                        ' slots beyond them are never added.
                        For index = 1 To AlarmCount
                            ListBox1.Items.Add(ShutdownItems(index - 1))
                        Next index
                        Exit For
                    End If
                Next
            Else
                ' Hiding leaves the ListBox items and Alarms1Str unchanged, so if the same entries
                ' come back the box reappears without a rebuild.
                ListBox1.Visible = False
                Lbl_Alarm1.Visible = False
            End If

            ' ReDim without Preserve replaces AlarmTexts with 64 empty slots, which is enough for
            ' the four words of the next category.
            ReDim AlarmTexts(63)

            If (Language = _Language.Chinese) Then
                For index = 0 To UBound(AlarmTexts)
                    AlarmTexts(index) = ParaSet_APC615.CoolShutdown_C(index)
                Next index
            ElseIf (Language = _Language.ChineseTraditional) Then
                For index = 0 To UBound(AlarmTexts)
                    AlarmTexts(index) = ParaSet_APC615.CoolShutdown_TW(index)
                Next index
            Else
                For index = 0 To UBound(AlarmTexts)
                    AlarmTexts(index) = ParaSet_APC615.CoolShutdown_E(index)
                Next index
            End If

            ' Words 12 to 15 feed the second list with the same bit-to-slot rule. These texts go
            ' in directly, without UserConfiguredStr.
            For index = 0 To 3
                For i = 0 To 15
                    If BitDataN(BitData(index + 12), i) = True Then
                        CoolItems(CoolCount) = AlarmTexts(index * 16 + i)
                        CoolCount = CoolCount + 1
                    End If
                Next
            Next

            If (CoolCount > 0) Then
                ListBox2.Visible = True
                Lbl_Alarm2.Visible = True
                Lbl_Alarm2.Text = AlarmLbl(1) & "(" & (CoolCount) & ")"
                If Lbl_Alarm2.BackColor = Color.Purple Then
                    Lbl_Alarm2.BackColor = Color.White
                    Lbl_Alarm2.ForeColor = Color.Purple
                Else
                    Lbl_Alarm2.BackColor = Color.Purple
                    Lbl_Alarm2.ForeColor = Color.White
                End If

                For i = 0 To 20
                    If (Alarms2Str(i) <> CoolItems(i)) Then
                        ListBox2.Items.Clear()
                        Alarms2Str = CoolItems
                        For index = 1 To CoolCount
                            ListBox2.Items.Add(CoolItems(index - 1))
                        Next index
                        Exit For
                    End If
                Next
            Else
                ListBox2.Visible = False
                Lbl_Alarm2.Visible = False
            End If

            ReDim AlarmTexts(63)

            If (Language = _Language.Chinese) Then
                For index = 0 To UBound(AlarmTexts)
                    AlarmTexts(index) = ParaSet_APC615.FaultIdle_C(index)
                Next index
            ElseIf (Language = _Language.ChineseTraditional) Then
                For index = 0 To UBound(AlarmTexts)
                    AlarmTexts(index) = ParaSet_APC615.FaultIdle_TW(index)
                Next index
            Else
                For index = 0 To UBound(AlarmTexts)
                    AlarmTexts(index) = ParaSet_APC615.FaultIdle_E(index)
                Next index
            End If

            ' Words 16 to 19 feed the third list, again taken straight from the table.
            For index = 0 To 3
                For i = 0 To 15
                    If BitDataN(BitData(index + 16), i) = True Then
                        IdleItems(IdleCount) = AlarmTexts(index * 16 + i)
                        IdleCount = IdleCount + 1
                    End If
                Next
            Next
            If (IdleCount > 0) Then
                ListBox3.Visible = True
                Lbl_Alarm3.Visible = True
                Lbl_Alarm3.Text = AlarmLbl(2) & "(" & (IdleCount) & ")"
                If Lbl_Alarm3.BackColor = Color.Olive Then
                    Lbl_Alarm3.BackColor = Color.White
                    Lbl_Alarm3.ForeColor = Color.Olive
                Else
                    Lbl_Alarm3.BackColor = Color.Olive
                    Lbl_Alarm3.ForeColor = Color.White
                End If

                For i = 0 To 20
                    If (Alarms3Str(i) <> IdleItems(i)) Then
                        ListBox3.Items.Clear()
                        Alarms3Str = IdleItems
                        For index = 1 To IdleCount
                            ListBox3.Items.Add(IdleItems(index - 1))
                        Next index
                        Exit For
                    End If
                Next
            Else
                ListBox3.Visible = False
                Lbl_Alarm3.Visible = False
            End If

            ' AlarmTexts goes back to 176 slots for the eleven words of the fourth category.
            ReDim AlarmTexts(175)
            If (Language = _Language.Chinese) Then
                For index = 0 To UBound(AlarmTexts)
                    AlarmTexts(index) = ParaSet_APC615.Warn_C(index)
                Next index
            ElseIf (Language = _Language.ChineseTraditional) Then
                For index = 0 To UBound(AlarmTexts)
                    AlarmTexts(index) = ParaSet_APC615.Warn_TW(index)
                Next index
            Else
                For index = 0 To UBound(AlarmTexts)
                    AlarmTexts(index) = ParaSet_APC615.Warn_E(index)
                Next index
            End If

            ' Words 20 to 30 feed the fourth list, through UserConfiguredStr with category 4.
            For index = 0 To 10
                For i = 0 To 15
                    If BitDataN(BitData(index + 20), i) = True Then
                        WarnItems(WarnCount) = UserConfiguredStr(4, index * 16 + i, AlarmTexts(index * 16 + i))
                        WarnCount = WarnCount + 1
                    End If
                Next
            Next
            If (WarnCount > 0) Then
                ListBox4.Visible = True
                Lbl_Alarm4.Visible = True
                Lbl_Alarm4.Text = AlarmLbl(3) & "(" & (WarnCount) & ")"
                ' Only the background toggles here, between yellow and white; the fore colour is
                ' left as it is.
                If Lbl_Alarm4.BackColor = Color.Yellow Then
                    Lbl_Alarm4.BackColor = Color.White
                Else
                    Lbl_Alarm4.BackColor = Color.Yellow
                End If

                For i = 0 To 20
                    If (Alarms4Str(i) <> WarnItems(i)) Then
                        ListBox4.Items.Clear()
                        Alarms4Str = WarnItems
                        For index = 1 To WarnCount
                            ListBox4.Items.Add(WarnItems(index - 1))
                        Next index
                        Exit For
                    End If
                Next
            Else
                ListBox4.Visible = False
                Lbl_Alarm4.Visible = False
            End If

            ' AlarmTexts gets 64 slots for the four words of the last category.
            ReDim AlarmTexts(63)

            If (Language = _Language.Chinese) Then
                For index = 0 To UBound(AlarmTexts)
                    AlarmTexts(index) = ParaSet_APC615.Indicate_C(index)
                Next index
            ElseIf (Language = _Language.ChineseTraditional) Then
                For index = 0 To UBound(AlarmTexts)
                    AlarmTexts(index) = ParaSet_APC615.Indicate_TW(index)
                Next index
            Else
                For index = 0 To UBound(AlarmTexts)
                    AlarmTexts(index) = ParaSet_APC615.Indicate_E(index)
                Next index
            End If

            ' Words 31 to 34 feed the fifth list, through UserConfiguredStr with category 5.
            ' Together the five loops read words 1 to 34 in order, and no word is shared between
            ' categories.
            For index = 0 To 3
                For i = 0 To 15
                    If BitDataN(BitData(index + 31), i) = True Then
                        IndicationItems(IndicationCount) = UserConfiguredStr(5, index * 16 + i, AlarmTexts(index * 16 + i))
                        IndicationCount = IndicationCount + 1
                    End If
                Next
            Next
            If (IndicationCount > 0) Then
                ListBox5.Visible = True
                Lbl_Alarm5.Visible = True
                Lbl_Alarm5.Text = AlarmLbl(4) & "(" & (IndicationCount) & ")"
                If Lbl_Alarm5.BackColor = Color.LimeGreen Then
                    Lbl_Alarm5.BackColor = Color.White
                    Lbl_Alarm5.ForeColor = Color.LimeGreen
                Else
                    Lbl_Alarm5.BackColor = Color.LimeGreen
                    Lbl_Alarm5.ForeColor = Color.White
                End If
                For i = 0 To 20
                    If (Alarms5Str(i) <> IndicationItems(i)) Then
                        ListBox5.Items.Clear()
                        Alarms5Str = IndicationItems
                        For index = 1 To IndicationCount
                            ListBox5.Items.Add(IndicationItems(index - 1))
                        Next index
                        Exit For
                    End If
                Next
            Else
                ListBox5.Visible = False
                Lbl_Alarm5.Visible = False
            End If

        Catch ex As Exception   '其他不可预知的异常
            ' The full exception text is shown in a modal box. The Finally runs only after the box
            ' is closed, so no tick fires while it is open.
            MsgBox(ex.ToString)
        Finally
            ' Re-enabling here covers every way out of the Try, including the early Exit Sub and
            ' the Catch.
            Timer1.Enabled = True
        End Try
    End Sub
End Class

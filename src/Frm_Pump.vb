' Shows a pump's readings and its sensor values on a form, refreshed by Timer1 from the shared
' RealTimeData array and the BigConfig_2000 and BigConfig_4300 configuration lists. Load sets the
' captions for the current language through Linguister, saves the captions of LblC_25 and LblC_26,
' and starts the timer. Each tick asks for a mode-config read when no configuration transfer is
' pending, then fills the head, flow, total flow and outlet pressure labels. It hands each of the
' five programmable sensors to ReadConfigSensor, which picks the units from that sensor's
' configured type. Readings of 32767 and 32766 are shown as "++++" and "####" markers instead of
' numbers.
Imports APC.Common

Public Class Frm_Pump
    ''' <summary>
    ''' Captions saved at load: index 1 holds LblC_25's caption and index 2 holds LblC_26's, both
    ''' already in the current language.
    ''' </summary>
    Dim ConfigSensorStr(5) As String
    Dim FlowUnit As String

    Private Sub Frm_Pump_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
        Linguister()
        ' This runs after Linguister, so the saved caption is the localized one. The tick puts it
        ' back on LblC_25 when sensor 5 has no name string.
        ConfigSensorStr(1) = LblC_25.Text
        ConfigSensorStr(2) = LblC_26.Text
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim PressUnit As UInt16
        ' The timer stays stopped for the whole tick and is restarted in Finally. A slow tick or
        ' the modal MsgBox in Catch therefore cannot pile up more ticks.
        Timer1.Enabled = False
        PressUnit = BigConfig_2000.ConfigList(Config_2000.压力显示单位).ModValue      '压力显示单位
        ' While a configuration read or write waits, step 3 may clear RModeConfig so that steps 6 and 7 run.
        If ComCmd.RConfig = False And ComCmd.WConfig = False Then ComCmd.RModeConfig = True
        Try
            Panel1.Visible = True
            '控制方式显示
            If BigConfig_2000.ConfigList(145).ModValue = 4 Then
                Panel2.Visible = False
                GroupBox1.Height = 110
            Else
                Panel2.Visible = True
                GroupBox1.Height = 140
            End If

            ' On a communication error only the three pump labels are blanked. The outlet pressure
            ' and sensor labels keep the text from the last good tick.
            If ComData_Err Or Com_Err Then
                LblV_18.Text = "- - -"
                LblV_19.Text = "- - -"
                LblV_20.Text = "- - -"
            Else
                ' Each reading is first checked against the two sentinel values, and only other
                ' values are printed as numbers.
                If RealTimeData(JianKong.扬程) = 32767 Then
                    LblV_18.Text = "++++ m"
                ElseIf RealTimeData(JianKong.扬程) = 32766 Then
                    LblV_18.Text = "#### m"
                Else
                    LblV_18.Text = RealTimeData(JianKong.扬程) & " m"
                End If
                If RealTimeData(JianKong.水泵流量) = 32767 Then
                    LblV_19.Text = "++++" & FlowUnit
                ElseIf RealTimeData(JianKong.水泵流量) = 32766 Then
                    LblV_19.Text = "####" & FlowUnit
                Else
                    LblV_19.Text = RealTimeData(JianKong.水泵流量) & FlowUnit                      '输入单位
                End If
                ' Total flow spans two 16-bit words, with 累计流量高 as the high word and 累计流量低 as
                ' the low word. For example, 1 and 500 give 65536 + 500 = 66036 m³.
                LblV_20.Text = ((CUInt(RealTimeData(JianKong.累计流量高)) << 16) + (RealTimeData(JianKong.累计流量低))) & " m³"              '累计流量

                '2#传感器信息---------------------------------------------------------       

                If BigConfig_2000.ConfigList(146).ModValue = 0 Then   '出水压力
                    ' When config 146 is 0, the outlet pressure row is greyed out and shows the
                    ' ++++ markers in the display unit, whatever reading index 130 holds.
                    LblC_23.Enabled = False
                    LblV_23.Enabled = False
                    If PressUnit = Pressure_Unit.MPa Then
                        LblV_23.Text = "++++MPa,++++Bar,++++Psi"
                    Else
                        LblV_23.Text = "++++kPa,++++Bar,++++Psi"
                    End If
                Else
                    If RealTimeData(130) = 32767 Then
                        If PressUnit = Pressure_Unit.MPa Then
                            LblV_23.Text = "++++MPa,++++Bar,++++Psi"
                        Else
                            LblV_23.Text = "++++kPa,++++Bar,++++Psi"
                        End If

                    ElseIf RealTimeData(130) = 32766 Then
                        If PressUnit = Pressure_Unit.MPa Then
                            LblV_23.Text = "####MPa,####Bar,####Psi"
                        Else
                            LblV_23.Text = "####kPa,####Bar,####Psi"
                        End If

                    Else
                        ' With MPa the raw value is in 0.1 MPa. For example, 15 gives 1.5MPa,
                        ' 15.0Bar and 1500 × 0.145 = 217.5Psi.
                        If PressUnit = Pressure_Unit.MPa Then
                            LblV_23.Text = Format(RealTimeData(130) / 10, "0.0") _
                                & "MPa," & Format((RealTimeData(130) * 1000 / 10) / 100, "0.0#") _
                                & "Bar," & Format((RealTimeData(130) * 1000 / 10) * 0.145, "0.0#") & "Psi"
                        Else
                            ' In kPa the raw value is printed as is. For example, 250 gives
                            ' 250kPa, 250 / 100 = 2.5Bar and 250 × 0.145 = 36.25Psi.
                            LblV_23.Text = RealTimeData(130) _
                                & "kPa," & Format(RealTimeData(130) / 100, "0.0#") _
                                & "Bar," & Format(RealTimeData(130) * 0.145, "0.0#") & "Psi"
                        End If
                    End If
                    ' The row is enabled again here because the config-146 branch may have greyed
                    ' it out on an earlier tick.
                    LblC_23.Enabled = True
                    LblV_23.Enabled = True
                End If

                '2#传感器信息---------------------------------------------------------       
                If Trim(Monitor_string.传感器5字符串) = "" Then
                    ' With a blank sensor 5 name, the caption depends on 调速稳定对象: a value of 1
                    ' gives an inlet-pressure caption in the current language, and any other value
                    ' restores the caption saved at load. A non-blank name leaves LblC_25
                    ' unchanged.
                    If BigConfig_4300.ConfigList(Config_4300.调速稳定对象).ModValue = 1 Then
                        If Language = _Language.Chinese Then
                            LblC_25.Text = "进水压力"
                        ElseIf Language = _Language.ChineseTraditional Then
                            LblC_25.Text = "進水壓力"
                        Else
                            LblC_25.Text = "Inlet Pressure"
                        End If
                    Else
                        LblC_25.Text = ConfigSensorStr(1)
                    End If
                End If

                ' ReadConfigSensor changes only the enabled state and the value text, so the
                ' caption chosen above stays.
                ReadConfigSensor(Config_Sensor.传感器5类型, Config_Sensor.传感器5曲线类型, JianKong.传感器5数值, LblC_25, LblV_25)
                ReadConfigSensor(Config_Sensor.传感器6类型, Config_Sensor.传感器6曲线类型, JianKong.传感器6数值, LblC_26, LblV_26)
                ReadConfigSensor(Config_Sensor.传感器7类型, Config_Sensor.传感器7曲线类型, JianKong.传感器7数值, LblC_27, LblV_27)
                ReadConfigSensor(Config_Sensor.传感器8类型, Config_Sensor.传感器8曲线类型, JianKong.传感器8数值, LblC_28, LblV_28)
                ReadConfigSensor(Config_Sensor.传感器9类型, Config_Sensor.传感器9曲线类型, JianKong.传感器9数值, LblC_29, LblV_29)


            End If

        Catch ex As Exception
            ' The error is shown and the tick ends early. Finally still restarts the timer, so the
            ' next tick tries again.
            MsgBox(ex.ToString)
        Finally
            Timer1.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Fills one sensor row. It reads the sensor's type and curve type from BigConfig_2000, then
    ''' formats the reading at SensorValue in RealTimeData with the units for that type.
    ''' </summary>
    Private Sub ReadConfigSensor(ByVal SensorType As Mod_ComProtocol_APC615.Config_Sensor, ByVal CurveType As Mod_ComProtocol_APC615.Config_Sensor, ByVal SensorValue As Mod_Enum_615.JianKong, ByVal LblC As Label, ByVal LblV As Label)

        ' If either the curve type or the sensor type is 0, the row is greyed out and shows "- -
        ' -".
        If BigConfig_2000.ConfigList(CurveType).ModValue = 0 Or BigConfig_2000.ConfigList(SensorType).ModValue = 0 Then
            LblC.Enabled = False
            LblV.Enabled = False
            LblV.Text = "- - -"
        Else
            LblC.Enabled = True
            LblV.Enabled = True
            ' A type other than 1 to 5 matches no case. The labels are then enabled but the value
            ' keeps its previous text.
            Select Case BigConfig_2000.ConfigList(SensorType).ModValue
                Case 1                              '温度
                    ' The sentinel check uses the raw value, before Cint16 is applied.
                    If RealTimeData(SensorValue) = 32767 Then
                        LblV.Text = "++++°C,++++°F"
                    ElseIf RealTimeData(SensorValue) = 32766 Then
                        LblV.Text = "####°C,####°F"
                    Else
                        ' °F is 32 + °C × 1.8, formatted with "###". For example, 25 gives 25°C
                        ' and 32 + 45 = 77°F.
                        LblV.Text = Cint16(RealTimeData(SensorValue)) & "°C," & Format(32 + (Cint16(RealTimeData(SensorValue))) * 1.8, "###") & "°F"
                    End If
                Case 2          'Pressure
                    If RealTimeData(SensorValue) = 32767 Then
                        LblV.Text = "++++kPa,++++Bar,++++Psi"
                    ElseIf RealTimeData(SensorValue) = 32766 Then
                        LblV.Text = "####kPa,####Bar,####Psi"
                    Else
                        ' For example, 250 gives 250kPa, 2.50Bar and 36.25Psi. Unlike the outlet
                        ' pressure row, this format always has two decimals.
                        LblV.Text = RealTimeData(SensorValue) _
                                & "kPa," & Format(RealTimeData(SensorValue) / 100, "0.00") _
                                & "Bar," & Format(RealTimeData(SensorValue) * 0.145, "0.00") & "Psi"
                    End If
                Case 3              '百分比显示
                    If RealTimeData(SensorValue) = 32767 Then
                        LblV.Text = "++++%"
                    ElseIf RealTimeData(SensorValue) = 32766 Then
                        LblV.Text = "####%"
                    Else
                        LblV.Text = RealTimeData(SensorValue) & "%"
                    End If
                Case 4                              '流量
                    If RealTimeData(SensorValue) = 32767 Then
                        LblV.Text = "++++" & FlowUnit
                    ElseIf RealTimeData(SensorValue) = 32766 Then
                        LblV.Text = "####" & FlowUnit
                    Else
                        LblV.Text = RealTimeData(SensorValue) & FlowUnit
                    End If
                ' Type 5 produces exactly the same text as type 2.
                Case 5
                    If RealTimeData(SensorValue) = 32767 Then
                        LblV.Text = "++++kPa,++++Bar,++++Psi"
                    ElseIf RealTimeData(SensorValue) = 32766 Then
                        LblV.Text = "####kPa,####Bar,####Psi"
                    Else
                        LblV.Text = RealTimeData(SensorValue) _
                                        & "kPa," & Format(RealTimeData(SensorValue) / 100, "0.00") _
                                        & "Bar," & Format(RealTimeData(SensorValue) * 0.145, "0.00") & "Psi"
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Any language other than Chinese or ChineseTraditional gets the English captions.
    ''' </summary>
    Private Sub Linguister()
        ' This must run before Load saves ConfigSensorStr, because those saved copies are the
        ' captions the tick puts back.
        If Language = _Language.Chinese Then
            GroupBox1.Text = "高压泵信息"
            LblC_18.Text = "扬   程"
            LblC_19.Text = "高压泵流量"
            LblC_20.Text = "累计流量"

            GroupBox2.Text = "传感器信息"
            LblC_23.Text = "出水压力"
            ' The captions for sensors 2 to 6 are only defaults. The tick can replace LblC_25 with
            ' an inlet-pressure caption.
            LblC_25.Text = "可编程传感器2"
            LblC_26.Text = "可编程传感器3"
            LblC_27.Text = "可编程传感器4"
            LblC_28.Text = "可编程传感器5"
            LblC_29.Text = "可编程传感器6"

        ElseIf Language = _Language.ChineseTraditional Then
            GroupBox1.Text = "高壓泵信息"
            LblC_18.Text = "揚   程"
            LblC_19.Text = "高壓泵流量"
            LblC_20.Text = "累計流量"

            GroupBox2.Text = "傳感器信息"
            LblC_23.Text = "出水壓力"
            LblC_25.Text = "可編程傳感器2"
            LblC_26.Text = "可編程傳感器3"
            LblC_27.Text = "可編程傳感器4"
            LblC_28.Text = "可編程傳感器5"
            LblC_29.Text = "可編程傳感器6"

        Else
            GroupBox1.Text = "Pump Status"
            LblC_18.Text = "Pump Head"
            LblC_19.Text = "Pump Flow"
            LblC_20.Text = "Total Flow"

            GroupBox2.Text = "Sensor Info"
            LblC_23.Text = "Outlet Pressure"
            LblC_25.Text = "Flexible Sensor 2"
            LblC_26.Text = "Flexible Sensor 3"
            LblC_27.Text = "Flexible Sensor 4"
            LblC_28.Text = "Flexible Sensor 5"
            LblC_29.Text = "Flexible Sensor 6"

        End If

    End Sub

End Class

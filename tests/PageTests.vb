Imports APC.Common

''' <summary>The monitor and settings pages, shown under Xvfb and refreshed by their own code.</summary>
Public Class PageTests
    Public Sub New()
        ' Controller.Reset runs before each test because the tests change shared RealTimeData,
        ' BitData and configuration entries directly and let the page's tick format them.
        Controller.Reset()
    End Sub

    ''' <summary>Runs the page's private Timer1_Tick; the page must not show any box.</summary>
    Private Shared Sub Tick(ByVal F As Form)
        Assert.Empty(WithDialogs(Sub() CallPrivate(F, "Timer1_Tick")))
    End Sub

    <Fact>
    Public Sub GensStateShowsReadings()
        ' The speed is shown as a whole number with a trailing space, as "1500 r/min ".
        RealTimeData(Realtime.转速) = 1500
        ' The voltage is shown with one decimal, so 243 becomes "24.3 V ".
        RealTimeData(Realtime.供电电压U) = 243
        RealTimeData(Realtime.机组状态) = 11
        ' The run time keeps the hours unpadded and pads minutes and seconds to two digits, as in
        ' 123:04:05.
        RealTimeData(Realtime.运行时间小时) = 123 : RealTimeData(Realtime.运行时间分钟) = 4 : RealTimeData(Realtime.运行时间秒) = 5
        ' A calendar year of 26 is shown as 2026.
        RealTimeData(Realtime.主板日历年) = 26 : RealTimeData(Realtime.主板日历月) = 12 : RealTimeData(Realtime.主板日历日) = 15
        ' Value 8 sets bit 3 of BitData(20), which ListBox4 lists as warning 4.
        BitData(20) = 8
        ' With 维护1时间设置 at 500, LblV_1201 shows the stored 250:15 with seconds 00, while LblV_1202
        ' stays at dashes.
        BigConfig_4800.ConfigList(Config_4800.维护1时间设置).ModValue = 500
        RealTimeData(Realtime.维护1之前运行时间小时) = 250 : RealTimeData(Realtime.维护1之前运行时间分钟) = 15
        Using F As New Frm_GensState
            F.Show()
            Tick(F)
            Assert.Equal("1500 r/min ", F.LblV_11.Text)
            Assert.Equal("24.3 V ", F.LblV_12.Text)
            Assert.Equal("123:04:05", F.LblV_51.Text)
            Assert.Equal("正常运行", F.LblV_111.Text)
            Assert.Equal("250:15:00", F.LblV_1201.Text)
            Assert.Equal("- - -", F.LblV_1202.Text)
            Assert.Equal("2026-12-15", F.LblV_101.Text)
            Assert.Equal({"警告报警 4"}, F.ListBox4.Items.Cast(Of String)())
            ' After a communication error, the next tick replaces readings with dashes and the
            ' date with XX-XX-XX.
            ComData_Err = True
            Tick(F)
            Assert.Equal("- - -", F.LblV_11.Text)
            Assert.Equal("XX-XX-XX", F.LblV_101.Text)
            F.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PumpShowsReadings()
        RealTimeData(92) = 35
        ' Indexes 156 and 155 form one total, 1 × 65536 + 500 = 66036 m³.
        RealTimeData(156) = 1 : RealTimeData(155) = 500
        ' With the two 传感器5 settings at 3 and 2, the reading 70 shows as 70% and its label is
        ' enabled.
        BigConfig_2000.ConfigList(Config_Sensor.传感器5类型).ModValue = 3
        BigConfig_2000.ConfigList(Config_Sensor.传感器5曲线类型).ModValue = 2
        RealTimeData(JianKong.传感器5数值) = 70
        Using F As New Frm_Pump
            F.Show()
            Tick(F)
            Assert.Equal("35 m", F.LblV_18.Text)
            Assert.Equal("66036 m³", F.LblV_20.Text)
            Assert.Equal("70%", F.LblV_25.Text)
            Assert.True(F.LblV_25.Enabled)
            Assert.Equal("- - -", F.LblV_26.Text)
            ComData_Err = True
            Tick(F)
            Assert.Equal("- - -", F.LblV_18.Text)
            F.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AltConfigShowsIdleSpeedInRpm()
        ' Entries 39 and 43 are percentages of entries 38 and 42: 45% of 1800 is 810 r/min, and
        ' 40% of 1500 is 600 r/min.
        BigConfig_1200.ConfigList(38).IndataValue = 1800
        BigConfig_1200.ConfigList(39).IndataValue = 45
        BigConfig_1200.ConfigList(42).IndataValue = 1500
        BigConfig_1200.ConfigList(43).IndataValue = 40
        Using F As New Frm_AltConfig
            F.Show()
            Assert.Equal(1800L, F.EditConfig_1.CValue)
            Assert.Equal("45%(810r/min)", F.EditConfig_2.CView)
            Assert.Equal("40%(600r/min)", F.EditConfig_5.CView)
            ' Editing the percentage recomputes the view (50% of 1800 is 900), and the assert
            ' after the page closes shows that 50 is stored in entry 39.
            F.EditConfig_2.CValue = 50
            Assert.Equal("50%(900r/min)", F.EditConfig_2.CView)
            F.Close()
        End Using
        Assert.Equal(50US, BigConfig_1200.ConfigList(39).IndataValue)
    End Sub

    <Fact>
    Public Sub SensorLevelShowsSettingsAndLitres()
        Dim C = BigConfig_2000.ConfigList
        ' Entry 53 selects ComboBox1 item 2 and entry 54 selects ComboBox2 item 1; entry 96 is the
        ' capacity in EditConfig_7, and entry 66 sets CheckBox1.
        C(53).IndataValue = 2 : C(54).IndataValue = 1 : C(55).IndataValue = 1 : C(96).IndataValue = 500
        ' Entries 67 and 68 show as litres of the capacity: 20% of 500 is 100L, and 25% is 125L.
        C(66).IndataValue = 1 : C(67).IndataValue = 20 : C(68).IndataValue = 25 : C(69).IndataValue = 5
        Using F As New Frm_Sensor_Level
            Assert.Empty(WithDialogs(Sub() F.Show()))
            Assert.Equal(2, F.ComboBox1.SelectedIndex)
            Assert.True(F.Button1.Enabled)
            Assert.Equal(1, F.ComboBox2.SelectedIndex)
            Assert.True(F.EditConfig_7.Enabled)
            Assert.Equal(500L, F.EditConfig_7.CValue)
            Assert.True(F.CheckBox1.Checked)
            Assert.Equal("20%(100L)", F.EditConfig_1.CView)
            Assert.Equal("25%(125L)", F.EditConfig_2.CView)
            Assert.Equal(5L, F.EditConfig_3.CValue)
            ' Lowering the capacity to 200 recomputes the litres (20% of 200 is 40L), and the new
            ' value is kept in entry 96.
            F.EditConfig_7.CValue = 200
            Assert.Equal("20%(40L)", F.EditConfig_1.CView)
            F.Close()
        End Using
        Assert.Equal(200US, C(96).IndataValue)
    End Sub

    <Fact>
    Public Sub SensorLevelKeepsAChoiceOutsideItsList()
        Dim C = BigConfig_2000.ConfigList
        C(54).IndataValue = 1
        Using F As New Frm_Sensor_Level
            F.Show()
            ' A configuration read that brings a choice outside the list reloads the page.
            C(54).IndataValue = 7 : C(96).IndataValue = 500 : C(66).IndataValue = 1
            ' Re-enabling the page while ReadWriteFlag is set triggers the reload, and the reload
            ' must not show a box.
            ReadWriteFlag = True
            F.Enabled = False
            Assert.Empty(WithDialogs(Sub() F.Enabled = True))
            ' Value 7 leaves ComboBox2 with no selection, yet after the page closes the entry
            ' still holds 7 rather than being overwritten.
            Assert.Equal(-1, F.ComboBox2.SelectedIndex)
            Assert.Equal(500L, F.EditConfig_7.CValue)
            Assert.True(F.CheckBox1.Checked)
            F.Close()
        End Using
        Assert.Equal({7US, 500US, 1US}, {C(54).IndataValue, C(96).IndataValue, C(66).IndataValue})
    End Sub

    <Fact>
    Public Sub MarkersShowAsPlusAndHash()
        ' A reading of 32767 is shown as ++++ and 32766 as #### in every unit of a field; the
        ' voltage marker drops the decimal format and the trailing space.
        RealTimeData(Realtime.转速) = 32767
        RealTimeData(Realtime.供电电压U) = 32766
        BigConfig_2000.ConfigList(Config_2000.温度显示功能开关).ModValue = 1
        RealTimeData(Realtime.进排气温度) = 32767
        BigConfig_2000.ConfigList(Config_2000.压力显示功能开关).ModValue = 1
        RealTimeData(Realtime.进排气压力) = 32766
        Using F As New Frm_GensState
            F.Show()
            Tick(F)
            Assert.Equal("++++ r/min ", F.LblV_11.Text)
            Assert.Equal("#### V", F.LblV_12.Text)
            Assert.Equal("++++°C,++++°F", F.LblV_20.Text)
            Assert.Equal("####kPa,####Bar,####Psi", F.LblV_22.Text)
            F.Close()
        End Using
        RealTimeData(92) = 32766
        ' The pump page uses the same markers for its indexes 92 and 130, with entry 146 at 1.
        BigConfig_2000.ConfigList(146).ModValue = 1
        RealTimeData(130) = 32767
        Using F As New Frm_Pump
            F.Show()
            Tick(F)
            Assert.Equal("#### m", F.LblV_18.Text)
            Assert.Equal("++++kPa,++++Bar,++++Psi", F.LblV_23.Text)
            F.Close()
        End Using
    End Sub

    <Fact>
    Public Sub UnitConversions()
        Dim C = BigConfig_2000.ConfigList
        C(Config_2000.温度显示功能开关).ModValue = 1
        ' 100°C shows as 212°F, by F = C × 9/5 + 32.
        RealTimeData(Realtime.进排气温度) = 100
        C(Config_2000.真空度显示功能开关).ModValue = 1
        C(Config_2000.体积流量单位).ModValue = 1
        C(Config_2000.进气阀全开容积).ModValue = 500
        ' A valve at 40% of a 500 L full-open volume shows 200L.
        RealTimeData(Realtime.进气阀位置) = 40
        C(Config_2000.压力显示功能开关).ModValue = 1
        ' 250 kPa shows as 2.50 Bar and 36.25 Psi, at 0.145 Psi per kPa.
        RealTimeData(Realtime.进排气压力) = 250
        C(Config_2000.吸气压力显示开关).ModValue = 1
        ' With unit setting 3, a value of 15 reads as 1.5MPa, 15.0Bar and 217.5Psi.
        C(Config_2000.压力显示单位).ModValue = 3
        RealTimeData(Realtime.进排气压力2) = 15
        BigConfig_1200.ConfigList(Config_1200.排气位开关).ModValue = 1
        ' 65526 is read as a signed 16-bit value, -10°C, which gives 14°F.
        RealTimeData(Realtime.排气阀出口温度) = CUShort(65536 - 10)
        Using F As New Frm_GensState
            F.Show()
            Tick(F)
            Assert.Equal("100°C,212°F", F.LblV_20.Text)
            Assert.Equal("40%,200L", F.LblV_21.Text)
            Assert.Equal("250kPa,2.50Bar,36.25Psi", F.LblV_22.Text)
            Assert.Equal("1.5MPa,15.0Bar,217.5Psi", F.LblV_23.Text)
            Assert.Equal("-10°C,14°F", F.LblV_32.Text)
            F.Close()
        End Using
        C(146).ModValue = 1
        RealTimeData(130) = 15
        Using F As New Frm_Pump
            F.Show()
            Tick(F)
            Assert.Equal("1.5MPa,15.0Bar,217.5Psi", F.LblV_23.Text)
            ' With the unit at 0, the pump page shows 250 in kPa but with one decimal in Bar
            ' (2.5), where the monitor page shows two.
            C(Config_2000.压力显示单位).ModValue = 0
            RealTimeData(130) = 250
            Tick(F)
            Assert.Equal("250kPa,2.5Bar,36.25Psi", F.LblV_23.Text)
            F.Close()
        End Using
    End Sub
End Class

' Declares a base address beside an enum of 56 consecutive configuration slots numbered 0 to 55,
' with 总数 equal to 56 and one alias placed after it.
Partial Module Mod_Enum_615

    '----Config_1200----   Common_2Bytes   Chip1_M24C01_CPU
    Public Addr_Config_1200 As UShort = &H4B0
    ''' <summary>
    ''' &amp;H4B0 is 1200 decimal, matching the suffix. 排气位开关 is set to 保留, so it shares value 3,
    ''' and because it comes after 总数 it leaves the count unchanged.
    ''' </summary>
    Enum Config_1200
        发动机类型
        发动机齿数
        额定转速
        保留
        速度信号丢失延时
        速度信号丢失动作
        超速停机使能
        超速停机动作值
        超速停机延时值
        欠速停机使能
        欠速停机动作值
        欠速停机延时值
        超速警告使能
        超速警告动作值
        超速警告返回值
        超速警告延时值
        欠速警告使能
        欠速警告动作值
        欠速警告返回值
        欠速警告延时值
        电池额定电压
        电池过压警告使能
        电池过压警告动作值
        电池过压警告返回值
        电池过压警告延时值
        电池欠压警告使能
        电池欠压警告动作值
        电池欠压警告返回值
        电池欠压警告延时值
        充电失败警告使能
        充电失败警告动作值
        充电失败警告返回值
        充电失败警告延时值
        起动次数
        起动成功条件内容
        ''' <summary>
        ''' Value 35, so every later member up to 发动机怠速 at 55 depends on the order above.
        ''' </summary>
        D正电压来源
        起动成功转速
        起动成功油压
        选择性配置1发动机额定转速
        选择性配置1发动机怠速
        选择性配置1额定出水压力
        选择性配置1中心SW1
        选择性配置2发动机额定转速
        选择性配置2发动机怠速
        选择性配置2额定出水压力
        选择性配置2中心SW1
        选择性配置3发动机额定转速
        选择性配置3发动机怠速
        选择性配置3额定出水压力
        选择性配置3中心SW1
        预供油间隔时间
        预供油时间
        吸水泵类型
        吸水泵故障报警延时
        停机出水压力
        发动机怠速
        总数
        排气位开关 = 保留
    End Enum

End Module

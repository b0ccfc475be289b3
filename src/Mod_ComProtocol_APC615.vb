''' <summary>
''' Names the pages use for words, bits and registers that Mod_Enum_615 holds under other names.
''' Each member equals the member or bit that holds that value.
''' </summary>
Module Mod_ComProtocol_APC615
    ''' <summary>
    ''' Flexible sensors 2 to 6 of the pump page are Config_2000's sensors 2 to 6.
    ''' </summary>
    Enum Config_Sensor
        传感器5类型 = Config_2000.传感器2类型
        传感器5曲线类型 = Config_2000.传感器2曲线类型
        传感器6类型 = Config_2000.传感器3类型
        传感器6曲线类型 = Config_2000.传感器3曲线类型
        传感器7类型 = Config_2000.传感器4类型
        传感器7曲线类型 = Config_2000.传感器4曲线类型
        传感器8类型 = Config_2000.传感器5类型
        传感器8曲线类型 = Config_2000.传感器5曲线类型
        传感器9类型 = Config_2000.传感器6类型
        传感器9曲线类型 = Config_2000.传感器6曲线类型
    End Enum

    ''' <summary>
    ''' RealTimeData slots under the unit-state page's names.
    ''' </summary>
    Enum Realtime
        转速 = JianKong.发动机转速
        供电电压U = JianKong.电池电压
        供电电压V = JianKong.电池2电压
        进排气温度 = JianKong.传感器1数值
        进气阀位置 = JianKong.传感器2数值
        进排气压力 = JianKong.传感器3数值
        进排气压力2 = JianKong.传感器4数值
        轴封排气压力 = JianKong.冷却液压力
        排气阀出口温度 = JianKong.排气口温度
        缸盖排气温度 = JianKong.机油温度
        水入口温度 = JianKong.进气口温度
        水出口温度 = JianKong.燃油温度
        水入口压力 = JianKong.燃油压力
        进气阀位置2 = JianKong.冷却液位
        小一缸排气压力 = JianKong.涡轮压力
        油滴率 = JianKong.燃油消耗
        油滴消耗高位 = JianKong.累计燃油消耗高位
        油滴消耗低位 = JianKong.累计燃油消耗低位
        主板程序版本 = JianKong.控制器软件版本
        驱动电流幅值 = JianKong.GOV输出百分比
        机组状态 = JianKong.发动机状态
        机组状态时间计时 = JianKong.发动机延时值
        远程启动指令状态 = JianKong.远程开机状态
        远程启动指令时间计时 = JianKong.远程开机延时值
        远程启动与外部信号 = JianKong.远程开机类型
        运行时间小时 = JianKong.累计运行小时
        运行时间分钟 = JianKong.累计运行分钟
        运行时间秒 = JianKong.累计运行秒种
        排气阀开关次数 = JianKong.累计开机次数
        总的排气量高位 = JianKong.累计流量高
        总的排气量低位 = JianKong.累计流量低
        蒸汽阻尼启动计时小时 = JianKong.本次运行小时
        蒸汽阻尼启动计时分钟 = JianKong.本次运行分钟
        蒸汽阻尼启动计时秒 = JianKong.本次运行秒钟
        蒸汽阻尼加油计时高位 = JianKong.本次累计流量高
        蒸汽阻尼加油计时低位 = JianKong.本次累计流量低
        瞬时流量 = JianKong.水泵流量
        进气环沉积深度 = JianKong.扬程
        维护1之前运行时间小时 = JianKong.维护1剩余时间小时
        维护1之前运行时间分钟 = JianKong.维护1剩余时间分钟
        维护1之前运行时间秒 = JianKong.维护1剩余时间秒钟
        维护2之前运行时间小时 = JianKong.维护2剩余时间小时
        维护2之前运行时间分钟 = JianKong.维护2剩余时间分钟
        维护2之前运行时间秒 = JianKong.维护2剩余时间秒钟
        维护3之前运行时间小时 = JianKong.维护3剩余时间小时
        维护3之前运行时间分钟 = JianKong.维护3剩余时间分钟
        维护3之前运行时间秒 = JianKong.维护3剩余时间秒钟
        维护4之前运行时间小时 = JianKong.维护4剩余时间小时
        维护4之前运行时间分钟 = JianKong.维护4剩余时间分钟
        维护4之前运行时间秒 = JianKong.维护4剩余时间秒钟
        维护5之前运行时间小时 = JianKong.维护5剩余时间小时
        维护5之前运行时间分钟 = JianKong.维护5剩余时间分钟
        维护5之前运行时间秒 = JianKong.维护5剩余时间秒钟
        主板日历年 = JianKong.控制器时间年
        主板日历月 = JianKong.控制器时间月
        主板日历日 = JianKong.控制器时间日
        主板日历时 = JianKong.控制器时间时
        主板日历分 = JianKong.控制器时间分
        主板日历秒 = JianKong.控制器时间秒
    End Enum

    ''' <summary>
    ''' BitData words: JianKong1's bits are word 0 and JianKongNN's bits are word NN.
    ''' </summary>
    Enum JianKong35
        远程开关量输入口状态156 = 36
    End Enum

    Enum JianKong40
        怠速运行指令 = 0
    End Enum

    ''' <summary>
    ''' Bits of word 0 beside JianKong1, on its reserved bits.
    ''' </summary>
    Enum BitStatus00
        远程输入口7状态 = 6
        远程输入口6状态 = 7
        远程继电器输出口6状态 = 12
        远程继电器输出口1状态 = 13
    End Enum
End Module

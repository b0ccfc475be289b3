' Declares an address, &H30 or 48 decimal, and an enum of 34 slots numbered 0 to 33, with 总数 equal
' to 34.
Partial Module Mod_Enum_615

    '----Fun05----

    Public JianKongAddr As UShort = &H30

    ''' <summary>
    ''' The reserved entries hold places, so 遥控输出口1输出 through 遥控输出口10输出 take values 20 to 29.
    ''' </summary>
    Enum Fun05
        遥控开机按键
        遥控停机按键
        遥控试机按键
        遥控自动按键
        遥控手动按键
        遥控怠速按键
        遥控发电合分闸按键
        遥控上翻按键
        遥控下翻按键
        遥控升速按键
        遥控降速按键
        遥控确定按键翻页按键
        遥控消音按键
        保留1
        保留2
        遥控油机快速停机
        遥控油机紧急报警停机
        保留3
        保留4
        保留5

        遥控输出口1输出
        遥控输出口2输出
        遥控输出口3输出
        遥控输出口4输出
        遥控输出口5输出
        遥控输出口6输出
        遥控输出口7输出
        遥控输出口8输出
        遥控输出口9输出
        遥控输出口10输出
        保留6
        保留7
        清除累计档位时间
        清除累计流量
        总数
    End Enum
End Module

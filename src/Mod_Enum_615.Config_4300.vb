' Declares base address &H10CC, 4300 decimal, and an enum of 27 consecutive slots numbered 0 to
' 26, with 总数 equal to 27.
Partial Module Mod_Enum_615

    '----Config_4300----  Common_1Bytes   Chip1_M24C01_CPU 
    Public Addr_Config_4300 As UShort = &H10CC
    Enum Config_4300
        不带电母排电压
        同步电压差
        同步正频差
        同步负频差
        进水压力调速稳定值
        调速稳定对象
        调速板接口类型
        GOV电压输出中心
        GOV电压输出范围
        调速输出反选择
        GOV增益
        GOV稳定度
        手动调速步进系数
        有功功率负载稳定度
        调压板接口类型
        ''' <summary>
        ''' The AVR center and range take 15 and 16, mirroring the GOV pair at 7 and 8.
        ''' </summary>
        AVR电压输出中心
        AVR电压输出范围
        调压输出反选择
        同步电压增益
        同步电压稳定度
        无功功率负载增益
        无功功率负载稳定度
        同步频率继电器不工作区
        同步频率继电器增益
        同步频率继电器稳定
        同步频率继电器响应
        上电调速模式
        总数
    End Enum

End Module

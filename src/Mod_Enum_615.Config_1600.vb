' Declares base address &H640, 1600 decimal, and ten setting slots numbered 0 to 9, so 总数 is 10.
Partial Module Mod_Enum_615

    '----Config_1600----   Common_2Bytes   Chip1_M24C01_CPU
    Public Addr_Config_1600 As UShort = &H640
    Enum Config_1600
        上电模式
        模块地址
        语言选择
        口令设置
        ECU调速地址
        通信口2设置
        温度压力单位设置
        Can通信1设置
        本地远端模式选择
        停止位设置
        总数
    End Enum

End Module

''' <summary>
''' Declares base address &amp;H44C, 1100 decimal, and 14 slots numbered 0 to 13, so 总数 is 14; the
''' Partial declarations elsewhere merge into this module.
''' </summary>
Module Mod_Enum_615

    '----Config_1100----   Common_2Bytes   Chip1_M24C01_CPU
    Public Addr_Config_1100 As UShort = &H44C
    Enum Config_1100
        开机延时
        停机延时
        预热时间
        起动前燃油时间
        起动时间
        起动间隔时间
        安全运行时间
        开机怠速时间
        高速暖机时间
        高速散热时间
        停机怠速时间
        得电停机时间
        机组停稳时间
        机组停稳后时间
        总数
    End Enum

End Module

Partial Module Mod_Enum_615

    '----JianKong1
    '----Swich_Data
    Public Enum JianKong1
        公共报警          '0
        公共停机报警
        公共警告报警
        公共散热停机报警
        公共故障怠速报警
        公共跳闸停机报警和公共停机报警
        保留1
        保留2
        系统在手动试机模式
        系统在自动模式
        系统在手动模式
        系统在停机模式
        保留3
        保留4
        保留5
        系统开机     '15
        总数
    End Enum

End Module

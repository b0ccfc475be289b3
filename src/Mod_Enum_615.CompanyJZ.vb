' Declares a base address and an enum of consecutive slots numbered 0 to 24, with 总数 last so that
' it equals the slot count, 25.
Partial Module Mod_Enum_615
    '----CompanyJZ----   
    Public CompanyJZAddr As UShort = &H2328
    ''' <summary>
    ''' No member has an explicit value, so blank lines add nothing and 授权期限动作 stays 21.
    ''' </summary>
    Enum CompanyJZ
        传感器1出厂系数       '0
        传感器2出厂系数       '1
        传感器3出厂系数       '2
        传感器4出厂系数       '3
        传感器5出厂系数       '4
        传感器6出厂系数       '5
        传感器1出厂系数电流       '6
        传感器2出厂系数电流       '7
        传感器3出厂系数电流       '8
        传感器4出厂系数电流       '9
        传感器5出厂系数电流       '10
        传感器6出厂系数电流       '11

        传感器1出厂系数电压       '12
        传感器2出厂系数电压       '13
        传感器3出厂系数电压       '14
        传感器4出厂系数电压       '15
        传感器5出厂系数电压       '16
        传感器6出厂系数电压       '17
        电池电压系数        '18
        D电压系数               '19
        控制器类型          '20


        授权期限动作          '21
        授权期限年           '22
        授权期限月           '23
        授权期限日           '24

        总数            '25
    End Enum

End Module

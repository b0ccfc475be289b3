' Names 48 consecutive bit positions, 0 to 47, so 总数 is 48 and the whole set fits in six bytes.
Partial Module Mod_Enum_615

    '----JianKongBitData----bit data
    Enum JianKongBitData
        公共报警          '0  
        紧急停机报警
        ECU通信失败报警停机
        传感器3开路报警停机
        传感器7开路报警停机
        扩展输入模块2传感器停机
        扩展输入模块3传感器停机
        扩展输入模块4传感器停机
        输入口1停机
        扩展输入模块1输入口1报警停机

        'bit10
        GSM通信失败报警停机
        扩展显示模块2通信失败报警停机
        过流跳闸停机
        扩展输入模块1输入口1跳闸停机
        ''' <summary>
        ''' Value 14; trip bits 12 to 15 and their no-stop twins 16 to 19 keep the same source
        ''' order, so each pair differs by 4.
        ''' </summary>
        GSM通信失败跳闸停机
        扩展显示模块2通信失败跳闸停机
        过流跳闸不停机
        扩展输入模块1输入口1跳闸不停机
        GSM通信失败跳闸不停机
        扩展显示模块2通信失败跳闸不停机

        'bit20
        发动机超速警告
        保留2
        传感器3开路警告
        传感器7开路警告
        扩展输入模块2传感器警告
        扩展输入模块3传感器警告
        扩展输入模块4传感器警告
        ''' <summary>
        ''' Value 27; GSM failure appears as bit 10 for alarm shutdown, 14 and 18 for trips, and 27
        ''' for a warning.
        ''' </summary>
        GSM通信失败警告
        扩展显示模块2通信失败警告
        输入口1警告

        'bit30
        扩展输入模块1输入口1警告
        禁止报警停机指示
        扩展输出模块9通信失败指示
        输入口1指示
        扩展输入模块1输入口1指示
        紧急输入口状态
        扩展输入模块1输入口1状态
        燃油继电器输出状态
        扩展输出模块1输出口1状态
        扩展输出模块34输出口状态

        'bit40
        扩展输出模块56输出口状态
        扩展输出模块78输出口状态
        扩展输出模块910输出口状态
        灯状态

        市电异常
        输入口1有效
        扩展输入模块1输入口1有效
        市电过频电气跳闸

        总数    'bit48
    End Enum

End Module

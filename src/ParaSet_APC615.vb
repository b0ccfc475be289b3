''' <summary>
''' Display texts in three languages: _C Simplified Chinese, _TW Traditional Chinese, _E English.
''' The alarm tables are numbered; only the digital input alarms have their own names.
''' </summary>
Module ParaSet_APC615

#Region "提示信息"
    Public Enum info_Text
        提示
        读取数据失败
        写入数据失败
        读取配置完成
        模块配置写入完成
        读历史记录成功
        读历史记录失败
        清除历史记录成功
        清除历史记录失败
        缺少字库文件_请与厂家联系
    End Enum

    Private ReadOnly Info_C() As String = {"提示", "读取数据失败", "写入数据失败", "读取配置完成", "模块配置写入完成", _
        "读历史记录成功", "读历史记录失败", "清除历史记录成功", "清除历史记录失败", "缺少字库文件,请与厂家联系"}
    Private ReadOnly Info_TW() As String = {"提示", "讀取數據失敗", "寫入數據失敗", "讀取配置完成", "模塊配置寫入完成", _
        "讀歷史記錄成功", "讀歷史記錄失敗", "清除歷史記錄成功", "清除歷史記錄失敗", "缺少字庫文件,請與廠家聯繫"}
    Private ReadOnly Info_E() As String = {"Information", "Read data failed", "Write data failed", "Read configuration completed", _
        "Module configuration written", "Read history records succeeded", "Read history records failed", _
        "Clear history records succeeded", "Clear history records failed", "Font library file missing, please contact the manufacturer"}

    ''' <summary>
    ''' The message text in the current language.
    ''' </summary>
    Public Function Info(ByVal t As info_Text) As String
        Return LangText(Info_C, Info_TW, Info_E)(t)
    End Function
#End Region

#Region "报警表"
    ''' <summary>
    ''' Indices InputAlarmIndex .. InputAlarmIndex+4 of ShutDown, Warn and Indicate are the alarms
    ''' raised by digital inputs 1..5.
    ''' </summary>
    Public Const InputAlarmIndex As Integer = 16
    Private Const InputAlarmCount As Integer = 5

    ''' <summary>
    ''' Count texts "Prefix 1" .. "Prefix Count". When InputText is given, the entries from
    ''' InputAlarmIndex name digital inputs 1..5 ({0} is the input number).
    ''' </summary>
    Private Function Numbered(ByVal Prefix As String, ByVal Count As Integer, Optional ByVal InputText As String = Nothing) As String()
        Dim t(Count - 1) As String
        For i As Integer = 0 To Count - 1
            t(i) = Prefix & (i + 1)
        Next
        If InputText IsNot Nothing Then
            For n As Integer = 1 To InputAlarmCount
                t(InputAlarmIndex + n - 1) = String.Format(InputText, n)
            Next
        End If
        Return t
    End Function

    '停机报警: BitData words 1..11, index = (word - 1) * 16 + bit
    Public ShutDown_C() As String = Numbered("停机报警 ", 176, "开关量输入口{0}停机")
    Public ShutDown_TW() As String = Numbered("停機報警 ", 176, "開關量輸入口{0}停機")
    Public ShutDown_E() As String = Numbered("Shutdown alarm ", 176, "Digital input {0} shutdown")

    '警告报警: BitData words 20..30
    Public Warn_C() As String = Numbered("警告报警 ", 176, "开关量输入口{0}警告")
    Public Warn_TW() As String = Numbered("警告報警 ", 176, "開關量輸入口{0}警告")
    Public Warn_E() As String = Numbered("Warning alarm ", 176, "Digital input {0} warning")

    Public CoolShutdown_C() As String = Numbered("散热停机报警 ", 64)
    Public CoolShutdown_TW() As String = Numbered("散熱停機報警 ", 64)
    Public CoolShutdown_E() As String = Numbered("Cooling shutdown alarm ", 64)

    Public FaultIdle_C() As String = Numbered("故障怠速报警 ", 64)
    Public FaultIdle_TW() As String = Numbered("故障怠速報警 ", 64)
    Public FaultIdle_E() As String = Numbered("Fault idle alarm ", 64)

    Public Indicate_C() As String = Numbered("指示 ", 64, "开关量输入口{0}指示")
    Public Indicate_TW() As String = Numbered("指示 ", 64, "開關量輸入口{0}指示")
    Public Indicate_E() As String = Numbered("Indication ", 64, "Digital input {0} indication")

    '历史记录类型: 1 停机, 2 散热停机, 3 故障怠速, 4 警告, 5 指示 (0 unknown)
    Public EventType_C() As String = {"未知", "停机", "散热停机", "故障怠速", "警告", "指示"}
    Public EventType_TW() As String = {"未知", "停機", "散熱停機", "故障怠速", "警告", "指示"}
    Public EventType_E() As String = {"Unknown", "Shutdown", "Cooling shutdown", "Fault idle", "Warning", "Indication"}
#End Region

#Region "机组状态"
    ''' <summary>
    ''' Unit state. 0, 11, 12 and 17 have no state timer; the other states are the timed phases of
    ''' Config_1100. The order of the numbers is to be checked against the controller.
    ''' </summary>
    Public GensState_C() As String = {"待机", "开机延时", "预热", "起动前燃油", "起动", "起动间隔", _
        "安全运行延时", "开机怠速", "高速暖机", "停机延时", "高速散热", "正常运行", "带载运行", _
        "停机怠速", "得电停机", "等待机组停稳", "机组停稳后", "停机失败"}
    Public GensState_TW() As String = {"待機", "開機延時", "預熱", "起動前燃油", "起動", "起動間隔", _
        "安全運行延時", "開機怠速", "高速暖機", "停機延時", "高速散熱", "正常運行", "帶載運行", _
        "停機怠速", "得電停機", "等待機組停穩", "機組停穩後", "停機失敗"}
    Public GensState_E() As String = {"Standby", "Start delay", "Preheat", "Fuel on before crank", "Cranking", "Crank rest", _
        "Safety-on delay", "Start idle", "Warming up", "Stop delay", "Cooling down", "Running", "Running on load", _
        "Stop idle", "Energise to stop", "Wait for stop", "After stop", "Fail to stop"}

    '远程启动指令状态 (0 unused)
    Public RemoteStartState_C() As String = {"", "远程开机延时", "远程开机", "远程停机延时", "远程停机", "远程开机失败"}
    Public RemoteStartState_TW() As String = {"", "遠程開機延時", "遠程開機", "遠程停機延時", "遠程停機", "遠程開機失敗"}
    Public RemoteStartState_E() As String = {"", "Remote start delay", "Remote start", "Remote stop delay", "Remote stop", "Remote start failed"}

    '启动来源
    Public RemoteStartType_C() As String = {"无", "远程输入", "通讯", "定时", "液位信号", "压力信号"}
    Public RemoteStartType_TW() As String = {"無", "遠程輸入", "通訊", "定時", "液位信號", "壓力信號"}
    Public RemoteStartType_E() As String = {"None", "Remote input", "Communication", "Scheduled", "Level signal", "Pressure signal"}
#End Region

#Region "输入输出功能"
    ''' <summary>
    ''' Plain names first, then "NN Prefix NN" up to Count entries. Sep follows the number
    ''' (" " for inputs, ": " for outputs), because callers drop the leading 3 or 4 characters.
    ''' </summary>
    Private Function Functions(ByVal Plain() As String, ByVal Prefix As String, ByVal Count As Integer, ByVal Sep As String) As String()
        Dim t(Count - 1) As String
        For i As Integer = 0 To Count - 1
            t(i) = Format(i, "00") & Sep & If(i <= UBound(Plain), Plain(i), Prefix & Format(i, "00"))
        Next
        Return t
    End Function

    Private Function WithRemote(ByVal t() As String, ByVal Text As String) As String()
        t(RemoteOutputIndex) = Format(RemoteOutputIndex, "00") & ": " & Text
        Return t
    End Function

    '开关量输入口N设置: 0 = user defined; callers drop the first 3 characters ("NN ")
    Public Input_C() As String = Functions(New String() {"用户自定义", "远程开机", "远程停机", "紧急停机", "报警复位", "怠速控制", "试灯", "面板锁定"}, "输入功能 ", 30, " ")
    Public Input_TW() As String = Functions(New String() {"用戶自定義", "遠程開機", "遠程停機", "緊急停機", "報警復位", "怠速控制", "試燈", "面板鎖定"}, "輸入功能 ", 30, " ")
    Public Input_E() As String = Functions(New String() {"User defined", "Remote start", "Remote stop", "Emergency stop", "Alarm reset", "Idle control", "Lamp test", "Panel lock"}, "Input function ", 30, " ")

    ''' <summary>Output setting that the remote control buttons drive.</summary>
    Public Const RemoteOutputIndex As Integer = 26

    '开关量输出口N设置: 0 = not used; callers drop the first 4 characters ("NN: ")
    Public Output_C() As String = WithRemote(Functions(New String() {"未使用", "公共报警", "燃油输出", "起动输出", "预热输出", "得电停机输出"}, "输出功能 ", 32, ": "), "远程输出")
    Public Output_TW() As String = WithRemote(Functions(New String() {"未使用", "公共報警", "燃油輸出", "起動輸出", "預熱輸出", "得電停機輸出"}, "輸出功能 ", 32, ": "), "遠程輸出")
    Public Output_E() As String = WithRemote(Functions(New String() {"Not used", "Common alarm", "Fuel output", "Crank output", "Preheat output", "Energise to stop"}, "Output function ", 32, ": "), "Remote output")
#End Region

#Region "传感器"
    Public LevelCureType_C() As String = {"未使用", "电阻曲线1", "电阻曲线2", "电阻曲线3", "用户自定义"}
    Public LevelCureType_TW() As String = {"未使用", "電阻曲線1", "電阻曲線2", "電阻曲線3", "用戶自定義"}
    Public LevelCureType_E() As String = {"Not used", "Resistive curve 1", "Resistive curve 2", "Resistive curve 3", "User defined"}

    '传感器开路动作
    Public SensorAction_C() As String = {"无动作", "警告", "停机"}
    Public SensorAction_TW() As String = {"無動作", "警告", "停機"}
    Public SensorAction_E() As String = {"None", "Warning", "Shutdown"}

    Public LevelUnit_C() As String = {"%", "%和升"}
    Public LevelUnit_TW() As String = {"%", "%和升"}
    Public LevelUnit_E() As String = {"%", "% and litres"}
#End Region

End Module

Namespace Global.APC
    ''' <summary>
    ''' The link to the controller and the requests that MainWork_APC615 serves.
    ''' </summary>
    Module Common
        Public COM As Global.APC615.ComLink            '打开的通信口
        Public Com_Hold As Boolean       '通信口正在使用
        Public Com_Err As Boolean        '通信口不能使用
        Public ComData_Err As Boolean    '上一次通信失败
        Public Com_Refresh As Boolean
        Public ReadWriteFlag As Boolean  'True: 读取配置后刷新页面; False: 写入前保存页面
        Public Language As _Language

        Public Enum _Language
            Chinese
            ChineseTraditional
            English
        End Enum

        ''' <summary>
        ''' Requests set by the pages and served by the steps of MainWork_APC615.
        ''' </summary>
        Public Structure _ComCmd
            Public RConfig, WConfig, RModeConfig, ReadUcode, RLCDDisPlay As Boolean
            Public WriteClearFlash, WriteChars, WriteLangString As Boolean
            Public ReadEventLog, ClrEventLog, ReadJZData As Boolean
            Public RData, RemoteControl As Integer
            ''' <summary>Slave address in the high 16 bits, first register in the low 16.</summary>
            Public WriteJZData As Integer
        End Structure
        Public ComCmd As _ComCmd

    End Module

End Namespace

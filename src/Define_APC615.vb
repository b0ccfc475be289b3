' Holds the program's shared state as module-level fields, so every form and routine in the
' project reads and writes the same values without passing them between each other. It keeps a
' WithEvents form, a progress bar, two APC615Controller fields and eight APC615RWConfig slots,
' buffers for live register and bit data, unit, language and curve enums, label-string structures,
' font-library addresses and flags, and event-table constants. Nothing here enforces an order of
' calls, and arrays declared without bounds stay Nothing until some code sizes them.
Imports System
Imports APC
Module Define_APC615 


    ''' <summary>
    ''' The form is created when the module is first touched; WithEvents lets methods with a Handles
    ''' fr clause receive its events, and assigning a new form to fr moves those handlers to it.
    ''' </summary>
    Public WithEvents fr As New Form

    Public ProgressBar As ToolStripProgressBar

    Public ContrConfig As APC615Controller 'apc615机组配置参数
    Public BigConfig_1100 As APC615RWConfig
    Public BigConfig_1200 As APC615RWConfig
    Public BigConfig_1600 As APC615RWConfig
    Public BigConfig_2000 As APC615RWConfig
    Public BigConfig_2500 As APC615RWConfig
    Public BigConfig_3000 As APC615RWConfig
    Public BigConfig_4300 As APC615RWConfig
    Public BigConfig_4800 As APC615RWConfig

    Public ContrMonitor As APC615Controller 'apc615机组监控参数


    Public Tmr_Rxd_Flag As Boolean
    Public CancelFlag As Boolean = False


    ''' <summary>
    ''' The bound is the upper index, so this holds 246 words, indices 0 to 245.
    ''' </summary>
    Public RealTimeData(245) As UInt16  '机组实时参数数据
    ''' <summary>
    ''' 48 words give 48 × 16 = 768 bit positions.
    ''' </summary>
    Public BitData(47) As UInt16  '所有的bit位数据


    Public NodeTag As NodeTagInfo   '窗体的节点信息
    ''' <summary>
    ''' As a structure, NodeTag is copied on assignment, so changing a copy leaves NodeTag itself
    ''' unchanged.
    ''' </summary>
    Public Structure NodeTagInfo
        Public frmName As String
        Public frmInfo As String
        Public configName As String
    End Structure

    Public YzCode As Byte
    Public CRCL, CRCH As Byte

    ''' <summary>
    ''' Declared without bounds, so it is Nothing until ReDim gives it a size.
    ''' </summary>
    Public InData() As UInt16 'modbus中，写一个UINT16

    Public WorkNum As Byte

    Public Curve_Type As Byte
    Public Curve_Caption As String
    Public Curve_CommBox As ComboBox
    '定义一个曲线点的结构
    Public Structure Curve
        ''' <summary>
        ''' Points starts as Nothing in DisCurve and must be sized before points are stored.
        ''' </summary>
        Public Points() As Point
    End Structure
    Public DisCurve As Curve

    'pressure
    Public Enum Pressure_Unit As Byte
        ''' <summary>
        ''' With no explicit values these count from 0: kPa 0, bar 1, psi 2, MPa 3; PressureUnit
        ''' starts at kPa.
        ''' </summary>
        kPa
        bar
        psi
        MPa
    End Enum
    Public PressureUnit As Pressure_Unit = Pressure_Unit.kPa
    Public FlowUnit As Integer
    Public ConfigFlowUnit As Integer

    'LanguageType
    Public Enum LanguageType As Byte
        简体中文
        英文
        繁体中文
        其它
    End Enum

    'CurveType
    Public Enum CurveType As Integer
        温度曲线 = 0
        油压曲线 = 1
        液位曲线 = 2
        流量曲线_常规 = 3
        MPa曲线 = 4
        水压曲线 = 5
        流量曲线_出水压力 = 6
    End Enum

    'string of each config page 
    Public Config_string As _Config_string
    ''' <summary>
    ''' Same fields as _Monitor_string, but the two are distinct types, so one cannot be assigned to
    ''' the other directly.
    ''' </summary>
    Public Structure _Config_string
        Public 传感器1字符串 As String
        Public 传感器2字符串 As String
        Public 传感器3字符串 As String
        Public 传感器4字符串 As String
        Public 传感器5字符串 As String
        Public 传感器6字符串 As String
        Public 开关量输入口1显示字符串 As String
        Public 开关量输入口2显示字符串 As String
        Public 开关量输入口3显示字符串 As String
        Public 开关量输入口4显示字符串 As String
        Public 开关量输入口5显示字符串 As String
        Public 维护1标签 As String
        Public 维护2标签 As String
        Public 维护3标签 As String
        Public 维护4标签 As String
        Public 维护5标签 As String
    End Structure

    'string of each monitor page 
    Public Monitor_string As _Monitor_string
    Public Structure _Monitor_string
        Public 传感器1字符串 As String
        Public 传感器2字符串 As String
        Public 传感器3字符串 As String
        Public 传感器4字符串 As String
        Public 传感器5字符串 As String
        Public 传感器6字符串 As String
        Public 开关量输入口1显示字符串 As String
        Public 开关量输入口2显示字符串 As String
        Public 开关量输入口3显示字符串 As String
        Public 开关量输入口4显示字符串 As String
        Public 开关量输入口5显示字符串 As String
        Public 维护1标签 As String
        Public 维护2标签 As String
        Public 维护3标签 As String
        Public 维护4标签 As String
        Public 维护5标签 As String
    End Structure

    'zimo string 
    Public Structure ZK
        ''' <summary>
        ''' Shared members exist once for the whole program, whether or not any ZK value is created.
        ''' </summary>
        Public Shared MenuString As String
        Public Shared StrWord As String
        Public Shared StrWordUcode As String
        Public Shared OtherStrWordUcode As String
        Public Shared OtherStrWord As String
        Public Shared OtherStrAscUcode As String
        Public Shared OtherStrAsc As String
        Public Shared LabelStrWord As String
        Public Shared LabelStrWordUcode As String


        Public Const Chinese_Addr As ULong = &H803C800
        Public Const Other_Addr As ULong = &H803E800

        Public Const MainotherString_Addr As ULong = &H8038000


        Public Const ChineseUcode_Addr As ULong = &H4E20 '中文字库的ucode

        Public Shared ZK_Num_HZ As Integer ''汉字个数
        Public Shared ZK_Num_OHZ As Integer ''其它汉字个数
        Public Shared ZK_Num_OASC As Integer ''其它ascii个数
        Public Shared ZK_Num_Label As Integer ''Label个数

        Public Shared WStrWordUcodeFlag As Boolean 'strword
        Public Shared WriteChinese As Boolean
        Public Shared WriteOther As Boolean
        Public Shared WritingLang As Boolean
        Public Shared WritingZK As Boolean
        Public Shared WriteChineseFail As Boolean

        ''' <summary>
        ''' Unlike the other Boolean flags, which start False, this one starts True.
        ''' </summary>
        Public Shared WriteZiKuFlag As Boolean = True

        Public Shared LanguagePath As String
        Public Shared LanguageNameStr As String
        Public Shared ByteNum As String = ""

        ''' <summary>
        ''' A Visual Basic structure must have at least one instance member; this is the only one in
        ''' ZK.
        ''' </summary>
        Public Reserve As Integer
    End Structure


#Region "事件表"
    ''''''EventListView
    Public Const EventAddr As UInt32 = &H2710
    ''' <summary>
    ''' EventAddr is &amp;H2710, which is 10000 in decimal.
    ''' </summary>
    Public Const EventCount As UInt16 = 398
    Public Structure _EventRecord
        Public EventType As String
        Public EventItem As String
        Public EventDate As String
        Public EventTime As String
    End Structure
    ''' <summary>
    ''' Without bounds this stays Nothing until sized; date and time are kept as text, not as
    ''' DateTime.
    ''' </summary>
    Public EventRecord() As _EventRecord
#End Region

    Public JZSJData() As UInt16 '记录仪数据
    Public JZDataBuf() As UInt16

    Public KeyName As String
    Public RemoteContorlFlag As Byte = 1 '0 为 允许远方控制， 1为不允许远方控制
    Public ReadGOVModconfig As Boolean = False
    Public Click_OnLineUpdate As Boolean = False
    Public FirstConnect As Boolean
    Public ReadModdataCount As Integer

    Public IFWriteContrPassword As Boolean
    Public ContrPassword As UInt16 = 318 ''控制密码
    Public ModPassword As UInt16

    Public Enum ComType As Byte
        USB
        Com
        TCP_IP
    End Enum

    Public Structure ContrInfo
        Const APC715 As String = "APC715"
        Const APC716 As String = "APC716"
        Const APC615 As String = "APC615"
        ''' <summary>
        ''' The only instance member, which Visual Basic requires for the structure to compile.
        ''' </summary>
        Private Cname As String

    End Structure


End Module

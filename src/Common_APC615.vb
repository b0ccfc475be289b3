Imports APC.Common

''' <summary>
''' Helpers shared by the pages, and the exchanges with the controller over the open link.
''' </summary>
Module Common_APC615
    Public AlarmType As _AlarmType
    Public Enum _AlarmType
        NormalAlarm
        FastAlarm
        MidAlarm
        SlowAlarm
        OtherAlarm
    End Enum

    Public ModAddr As Byte = My.Settings.ModAddr '从站地址
    Public WriteZKFlag As Boolean
    Public WithEvents Tmr_Rxd As New Timer

    Private Sub Tmr_Rxd_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tmr_Rxd.Tick
        Tmr_Rxd_Flag = True
    End Sub

    ''' <summary>
    ''' Opens the link that My.Settings names: a serial port for USB and Com, a TCP connection
    ''' carrying the same RTU frames for TCP_IP. Com_Err tells whether it failed.
    ''' </summary>
    Public Sub OpenLink()
        If COM IsNot Nothing Then COM.Close()
        Try
            COM = New ComLink(CType(My.Settings.LinkType, ComType), My.Settings.PortName, My.Settings.BaudRate, _
                              My.Settings.Host, My.Settings.TcpPort)
            Com_Err = False
        Catch ex As Exception
            COM = Nothing
            Com_Err = True
        End Try
    End Sub

    ''' <summary>
    ''' Fills a combo box with the list of the current language.
    ''' </summary>
    Public Sub AddComboItem(ByVal Combo As ComboBox, ByVal C() As String, ByVal TW() As String, ByVal E() As String)
        Combo.Items.Clear()
        Combo.Items.AddRange(LangText(C, TW, E))
    End Sub

    ''' <summary>
    ''' The one of three texts or tables that belongs to the current language.
    ''' </summary>
    Public Function LangText(Of T)(ByVal C As T, ByVal TW As T, ByVal E As T) As T
        If Language = _Language.Chinese Then Return C
        If Language = _Language.ChineseTraditional Then Return TW
        Return E
    End Function

    Public Function BitDataN(ByVal Word As UInt16, ByVal Bit As Integer) As Boolean
        Return ((Word >> Bit) And 1) = 1
    End Function

    ''' <summary>
    ''' A register read as a signed 16-bit number, so 65535 gives -1.
    ''' </summary>
    Public Function Cint16(ByVal Value As UInt16) As Integer
        Return If(Value > 32767, CInt(Value) - 65536, CInt(Value))
    End Function

    Public Sub DigitalDisplayN(ByVal Pic As PictureBox, ByVal Word As UInt16, ByVal Bit As Integer)
        Pic.Image = If(BitDataN(Word, Bit), My.Resources.开关_合, My.Resources.开关_断)
    End Sub

    Public Sub LedDisplayN1(ByVal Pic As PictureBox, ByVal Word As UInt16, ByVal Bit As Integer)
        Pic.Image = If(BitDataN(Word, Bit), My.Resources.LED亮, My.Resources.LED暗)
    End Sub

    ''' <summary>
    ''' Entries InputAlarmIndex to InputAlarmIndex + 4 of the shutdown (Kind 1), warning (4) and
    ''' indication (5) tables are raised by digital inputs 1 to 5. Where that input is set as
    ''' user-defined (0), its label stands in place of the table text.
    ''' </summary>
    Public Function UserConfiguredStr(ByVal Kind As Byte, ByVal Index As Integer, ByVal Text As String) As String
        Dim N As Integer = Index - ParaSet_APC615.InputAlarmIndex
        If N < 0 Or N > 4 Then Return Text
        If BigConfig_2500.ConfigList(Config_2500.开关量输入口1设置 + N * 15).ModValue <> 0 Then Return Text
        Dim UserLabel As String = string_Conversion_B(BigConfig_2500, Config_2500.开关量输入口1显示字符串1 + N * 15)
        Return If(UserLabel = "", Text, UserLabel)
    End Function

    ''' <summary>
    ''' One Modbus RTU exchange. Function 3 reads Value registers from StartAddr into InData(0 to
    ''' Value - 1), 5 writes a coil (0 or &amp;HFF00) and 6 one register. A wrong CRC, or a short
    ''' or late reply, is a failure: ComData_Err is set and the result is False.
    ''' </summary>
    Public Function ReadWriteData(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt16, _
            ByVal Value As UInt16, ByVal Reserve As Byte) As Boolean
        Dim SendData(7) As Byte
        Dim RecData() As Byte
        Dim i, Got As Integer
        ReadWriteData = False
        On Error GoTo L1
        APC.Common.Com_Hold = True
        If APC.Common.Com_Err Then GoTo L1

        SendData(0) = Addr
        SendData(1) = FunNum
        SendData(2) = StartAddr >> 8
        SendData(3) = StartAddr And &HFF
        SendData(4) = Value >> 8
        SendData(5) = Value And &HFF
        CRCH = &HFF
        CRCL = &HFF
        For i = 0 To 5
            Calc_CRC(SendData(i))
        Next i
        SendData(6) = CRCL
        SendData(7) = CRCH
        ' Function 3 answers address, function, byte count, two bytes a register and the CRC. The
        ' one-byte count cannot hold more than 127 registers, so the length comes from Value.
        ' Functions 5 and 6 echo the frame.
        If FunNum = 3 Then
            ReDim RecData(4 + 2 * Value)
        Else
            ReDim RecData(7)
        End If

        APC.Common.COM.WriteTimeout = 2000
        APC.Common.COM.ReadTimeout = 2000
        APC.Common.COM.DiscardOutBuffer()
        APC.Common.COM.DiscardInBuffer()
        APC.Common.COM.Write(SendData, 0, SendData.Length)

        Tmr_Rxd_Flag = False
        Tmr_Rxd.Interval = 1000
        Tmr_Rxd.Enabled = True
        While Not Tmr_Rxd_Flag
            If APC.Common.COM.BytesToRead >= RecData.Length Then Exit While
            Application.DoEvents()
        End While
        Tmr_Rxd.Enabled = False
        If APC.Common.COM.BytesToRead < RecData.Length Then GoTo L1
        Do While Got < RecData.Length
            Got += APC.Common.COM.Read(RecData, Got, RecData.Length - Got)
        Loop

        CRCH = &HFF
        CRCL = &HFF
        For i = 0 To RecData.Length - 3
            Calc_CRC(RecData(i))
        Next i
        If RecData(1) <> FunNum Or CRCL <> RecData(RecData.Length - 2) Or CRCH <> RecData(RecData.Length - 1) Then GoTo L1
        If FunNum = 3 Then
            ReDim InData(Value - 1)
            For i = 0 To Value - 1
                InData(i) = RecData(3 + 2 * i) * 256 + RecData(4 + 2 * i)
            Next i
        End If
        ReadWriteData = True
L1:
        Tmr_Rxd.Enabled = False
        APC.Common.ComData_Err = Not ReadWriteData
        APC.Common.Com_Hold = False
    End Function

    ''' <summary>
    ''' Adds one byte to the Modbus CRC-16 held in CRCL and CRCH; start both at &amp;HFF.
    ''' </summary>
    Public Sub Calc_CRC(ByVal Data As Byte)
        Dim CRC As Integer = ((CInt(CRCH) << 8) Or CRCL) Xor Data
        For i As Integer = 0 To 7
            If (CRC And 1) = 1 Then
                CRC = (CRC >> 1) Xor &HA001
            Else
                CRC = CRC >> 1
            End If
        Next
        CRCL = CRC And &HFF
        CRCH = CRC >> 8
    End Sub

    ''' <summary>
    ''' Reads RealTimeData(JianKong.历史记录条数) records, at most EventCount, from EventAddr into
    ''' EventRecord. Each record is 5 registers: type (1 shutdown, 2 cool-down shutdown, 3 fault
    ''' idle, 4 warning, 5 indication), item (its index in that type's text table),
    ''' year * 256 + month, day * 256 + hour, minute * 256 + second.
    ''' </summary>
    Public Function ReadEventlogF() As Boolean
        Dim Count As Integer = Math.Min(CInt(RealTimeData(JianKong.历史记录条数)), CInt(EventCount))
        Dim N, Kind, Item As Integer
        Dim Table() As String
        ReDim EventRecord(Count - 1)
        ' 20 records, 100 registers, a read.
        For I As Integer = 0 To Count - 1 Step 20
            N = Math.Min(20, Count - I)
            If ReadWriteData(ModAddr, 3, EventAddr + I * 5, N * 5, 0) = False Then Return False
            For J As Integer = 0 To N - 1
                Kind = InData(J * 5)
                Item = InData(J * 5 + 1)
                Select Case Kind
                    Case 1 : Table = LangText(ShutDown_C, ShutDown_TW, ShutDown_E)
                    Case 2 : Table = LangText(CoolShutdown_C, CoolShutdown_TW, CoolShutdown_E)
                    Case 3 : Table = LangText(FaultIdle_C, FaultIdle_TW, FaultIdle_E)
                    Case 4 : Table = LangText(Warn_C, Warn_TW, Warn_E)
                    Case Else : Table = LangText(Indicate_C, Indicate_TW, Indicate_E)
                End Select
                EventRecord(I + J).EventType = LangText(EventType_C, EventType_TW, EventType_E)(Math.Min(Kind, 5))
                EventRecord(I + J).EventItem = If(Item < Table.Length, Table(Item), CStr(Item))
                EventRecord(I + J).EventDate = "20" & Format(InData(J * 5 + 2) >> 8, "00") & "-" & Format(InData(J * 5 + 2) And 255, "00") & "-" & Format(InData(J * 5 + 3) >> 8, "00")
                EventRecord(I + J).EventTime = Format(InData(J * 5 + 3) And 255, "00") & ":" & Format(InData(J * 5 + 4) >> 8, "00") & ":" & Format(InData(J * 5 + 4) And 255, "00")
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' Empties the controller's event log by writing 0 to its history-count register.
    ''' </summary>
    Public Function ClearEvent() As Boolean
        Return ReadWriteData(ModAddr, 6, JianKongAddr + JianKong.历史记录条数, 0, 0)
    End Function
End Module

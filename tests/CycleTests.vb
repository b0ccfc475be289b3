Imports APC.Common

''' <summary>The steps of MainWork_APC615 against the controller stand-in.</summary>
Public Class CycleTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance per test, so the controller is started before each test here and
    ''' stopped again in Dispose.
    ''' </summary>
    Public Sub New()
        Controller.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Controller.StopStub()
    End Sub

    <Fact>
    Public Sub PollFillsBitDataAndRealTimeData()
        ' Step 2 polls the controller: readings land in RealTimeData under their JianKong index,
        ' status bits in BitData, and AlarmType and WorkNum are set in the same step.
        RunStep(2)
        Assert.False(ComData_Err)
        Assert.Equal(1500US, RealTimeData(JianKong.发动机转速))
        Assert.Equal(243US, RealTimeData(JianKong.电池电压))
        Assert.Equal(3, CInt(RealTimeData(JianKong.历史记录条数)))
        ' Bits 1 and 3 of BitData(36) are set and bit 2 is clear, so BitDataN must pick single
        ' bits without mixing in their neighbours.
        Assert.True(BitDataN(BitData(36), 1) AndAlso BitDataN(BitData(36), 3))
        Assert.False(BitDataN(BitData(36), 2))
        Assert.Equal(AlarmType.NormalAlarm, AlarmType)
        Assert.Equal(2, CInt(WorkNum))
    End Sub

    <Fact>
    Public Sub ReadConfigurationBringsTheBlocks()
        ' Step 6 acts only while RConfig is set, and it clears the flag when done, as the last
        ' assert checks.
        ComCmd.RConfig = True
        ' WithDialogs returns the boxes shown during the call; a successful read shows exactly one
        ' info box.
        Dim Shown = WithDialogs(Sub() RunStep(6))
        Assert.Equal({Info(info_Text.读取配置完成)}, Shown)
        Assert.Equal(1234US, BigConfig_1600.ConfigList(3).ModValue)
        ' After a read, ModValue and IndataValue both hold the controller's value, so the edit
        ' copy starts equal to the device copy.
        Assert.Equal(1500US, BigConfig_1200.ConfigList(Config_1200.额定转速).ModValue)
        Assert.Equal(1500US, BigConfig_1200.ConfigList(Config_1200.额定转速).IndataValue)
        Assert.Equal(26US, BigConfig_3000.ConfigList(Config_3000.开关量输出口1设置).ModValue)
        Assert.Equal("Door open", Config_string.开关量输入口1显示字符串)
        Assert.False(ComCmd.RConfig)
    End Sub

    <Fact>
    Public Sub ReadConfigurationRunsWhileThePumpPageTicks()
        ' The pump page's timer runs between steps 3 to 5 while the read is pending, and the read
        ' must still complete in step 6.
        Using F As New Frm_Pump
            F.Show()
            ComCmd.RConfig = True
            For N As Integer = 3 To 5
                CallPrivate(F, "Timer1_Tick")
                RunStep(N)
            Next
            CallPrivate(F, "Timer1_Tick")
            Dim Shown = WithDialogs(Sub() RunStep(6))
            Assert.Equal({Info(info_Text.读取配置完成)}, Shown)
            Assert.False(ComCmd.RConfig)
            ' RModeConfig is checked only after a tick that follows the finished read.
            CallPrivate(F, "Timer1_Tick")
            Assert.True(ComCmd.RModeConfig)
            F.Close()
        End Using
    End Sub

    <Fact>
    Public Sub WriteConfigurationSendsOnlyTheChangedValue()
        ' Reading first makes ModValue and IndataValue agree, so the entry changed below is the
        ' only one that differs.
        ComCmd.RConfig = True
        WithDialogs(Sub() RunStep(6))
        ' Writes made during the read are counted here and skipped, so only the writes of step 7
        ' are compared.
        Dim Before = Writes().Count
        ' Entry 38 of the 1200 block goes to register 1238; it is the only write expected, and the
        ' function-3 read-back confirms that 1500 was stored.
        BigConfig_1200.ConfigList(38).IndataValue = 1500
        ' Each write test sets ModPassword to 1234 first, the value PasswordIsChecked accepts.
        ModPassword = 1234
        ComCmd.WConfig = True
        Dim Shown = WithDialogs(Sub() RunStep(7))
        Assert.Equal({Info(info_Text.模块配置写入完成)}, Shown)
        Assert.Equal({"fn6 reg 1238 = 1500"}, WritesAfter("fn6 reg 1238 = 1500").Skip(Before))
        Assert.True(ReadWriteData(ModAddr, 3, 1238, 1, 0))
        Assert.Equal(1500US, InData(0))
    End Sub

    <Fact>
    Public Sub RemoteOutputCoilSwitchesOutput1()
        ' With the flag at 0, the first request sends OFF on coil 20 and leaves the flag at 1; the
        ' second sends ON and clears RemoteControl, so successive requests alternate the output.
        RemoteContorlFlag = 0
        ComCmd.RemoteControl = 21
        RunStep(4)
        Assert.True(WaitFor(Function(x) x = "fn5 coil 20 = OFF"))
        ' A poll after each write lets bit 2 of BitData(38) reflect the output's new state.
        RunStep(2)
        Assert.False(BitDataN(BitData(38), 2))
        Assert.Equal(1, CInt(RemoteContorlFlag))
        ComCmd.RemoteControl = 21
        RunStep(4)
        Assert.True(WaitFor(Function(x) x = "fn5 coil 20 = ON"))
        Assert.Equal(0, ComCmd.RemoteControl)
        RunStep(2)
        Assert.True(BitDataN(BitData(38), 2))
    End Sub

    <Fact>
    Public Sub EventLogReadListsTheRecords()
        ' The poll fetches the record count first, 3 here, which matches the three records step 8
        ' returns.
        RunStep(2)
        ' Button1 is disabled beforehand, so the final assert shows that step 8 enables it again.
        APC615Frm_Event.Button1.Enabled = False
        ComCmd.ReadEventLog = True
        Dim Shown = WithDialogs(Sub() RunStep(8))
        Assert.Equal({Info(info_Text.读历史记录成功)}, Shown)
        Assert.Equal(3, EventRecord.Length)
        Assert.Equal({"停机", "停机报警 1", "2026-12-14", "08:30:12"}, RecordText(0))
        Assert.Equal({"警告", "警告报警 4", "2026-12-14", "09:05:00"}, RecordText(1))
        Assert.Equal({"指示", "指示 2", "2026-12-15", "07:00:00"}, RecordText(2))
        ' The list view gets one row per record, with the event item in sub-item 2.
        Dim Items = APC615Frm_Event.ListView1.Items
        Assert.Equal(3, Items.Count)
        Assert.Equal("警告报警 4", Items(1).SubItems(2).Text)
        Assert.True(APC615Frm_Event.Button1.Enabled)
    End Sub

    Private Function RecordText(ByVal I As Integer) As String()
        Return {EventRecord(I).EventType, EventRecord(I).EventItem, EventRecord(I).EventDate, EventRecord(I).EventTime}
    End Function

    <Fact>
    Public Sub EventLogClearEmptiesIt()
        ModPassword = 1234
        ComCmd.ClrEventLog = True
        Dim Shown = WithDialogs(Sub() RunStep(9))
        Assert.Equal({Info(info_Text.清除历史记录成功)}, Shown)
        ' Clearing writes 0 to register 224; after the next poll, ReadEventlogF still succeeds but
        ' finds no records.
        Assert.Contains("fn6 reg 224 = 0", WritesAfter("fn6 reg 224 = 0"))
        RunStep(2)
        Assert.True(ReadEventlogF())
        Assert.Empty(EventRecord)
    End Sub

    <Fact>
    Public Sub FactoryDataRead()
        ComCmd.ReadJZData = True
        RunStep(10)
        ' The 25 values are 1000 to 1017 followed by seven fixed entries, matching the 25 slots
        ' that JZDataBuf uses below.
        Dim Expected = Enumerable.Range(1000, 18).Concat({1000, 1000, 615, 0, 27, 12, 31}).Select(Function(v) CUShort(v))
        Assert.Equal(Expected, JZSJData)
    End Sub

    <Fact>
    Public Sub FactoryDataWriteSendsOnlyTheChangedEntry()
        ' Every slot except index 5 holds &HFFFF; only index 5 is sent, to register 9005, and no
        ' box is shown.
        ReDim JZDataBuf(24)
        For I As Integer = 0 To 24
            JZDataBuf(I) = &HFFFF
        Next
        JZDataBuf(5) = 2222
        ModPassword = 1234
        ComCmd.WriteJZData = (1 << 16) Or CompanyJZAddr
        Dim Shown = WithDialogs(Sub() RunStep(11))
        Assert.Empty(Shown)
        Assert.Equal({"fn6 reg 9005 = 2222"}, WritesAfter("fn6 reg 9005 = 2222"))
        Assert.Equal(0, ComCmd.WriteJZData)
        ' Reading 9004 and 9005 back gives 1004, the untouched value FactoryDataRead expects at
        ' index 4, followed by the new 2222.
        Assert.True(ReadWriteData(ModAddr, 3, 9004, 2, 0))
        Assert.Equal({1004US, 2222US}, InData)
    End Sub

    <Fact>
    Public Sub UnicodeTableWrittenIsReadBack()
        ' With WStrWordUcodeFlag the main table is sent too, its count by function 6 at 20000.
        ZK.StrWord = "AB" : ZK.StrWordUcode = "00410042" : ZK.WStrWordUcodeFlag = True
        ZK.OtherStrWord = "中文" : ZK.OtherStrWordUcode = "4E2D6587"
        ZK.LabelStrWord = "油" : ZK.LabelStrWordUcode = "6CB9"
        ' WriteUcode sends the tables, raises ReadUcode for a read-back and clears
        ' WStrWordUcodeFlag, all without showing a box.
        Assert.Empty(WithDialogs(Sub() WriteUcode()))
        Assert.True(ComCmd.ReadUcode)
        Assert.False(ZK.WStrWordUcodeFlag)
        ' The strings are blanked so that step 15 can only refill them from the controller.
        ZK.StrWord = "" : ZK.OtherStrWord = "" : ZK.LabelStrWord = "" : ZK.OtherStrWordUcode = ""
        RunStep(15)
        Assert.False(ComCmd.ReadUcode)
        ' The counts follow the tables: two characters in "AB", two in "中文", 0 for ZK_Num_OASC and
        ' one label character.
        Assert.Equal({2, 2, 0, 1}, {ZK.ZK_Num_HZ, ZK.ZK_Num_OHZ, ZK.ZK_Num_OASC, ZK.ZK_Num_Label})
        Assert.Equal("AB", ZK.StrWord)
        Assert.Equal("中文", ZK.OtherStrWord)
        Assert.Equal("4E2D6587", ZK.OtherStrWordUcode)
        Assert.Equal("油", ZK.LabelStrWord)
    End Sub

    <Fact>
    Public Sub LanguageStringsAndGlyphsAreWritten()
        ' The controller's own table holds 256 characters (from U+4E00); the file brings a new one.
        ZK.StrWord = String.Concat(Enumerable.Range(&H4E00, 256).Select(Function(c) ChrW(c)))
        ' The file's character is not among these 256, so after the write it ends up in
        ' OtherStrWord.
        ZK.ZK_Num_HZ = 256
        Dim Path As String = IO.Path.GetTempFileName()
        Try
            IO.File.WriteAllText(Path, "Run 运" & vbLf, Text.Encoding.UTF8)
            ' WriteLanguage sets the three flags that steps 12, 13 and 14 then act on and clear.
            APC615Frm_Translate.WriteLanguage(Path)
            Assert.True(ComCmd.WriteClearFlash And ComCmd.WriteChars And ComCmd.WriteLangString)
            Dim Shown = WithDialogs(Sub()
                                        RunStep(12)
                                        RunStep(13)
                                        RunStep(14)
                                    End Sub)
            Assert.Contains(Info(info_Text.模块配置写入完成), Shown)
            Assert.False(ZK.WritingLang)
            Assert.False(ComCmd.WriteLangString Or ComCmd.WriteChars Or ComCmd.WriteClearFlash)
            Assert.Equal("运", ZK.OtherStrWord)
            Dim W = WritesAfter("fn10 addr &H8038000 bytes 22")
            Assert.Contains("fn9 flash &H803E000 cmd 1", W)
            ' The 24-byte write matches the size of one glyph as GetZiku produces it, 48 hex
            ' digits.
            Assert.Contains("fn10 addr &H803E000 bytes 24", W)
            Assert.Contains("fn9 flash &H803E000 cmd 2", W)
            Assert.Contains("fn10 reg 20001 = 1", W)
            Assert.Contains("fn9 flash &H8038000 cmd 1", W)
            Assert.Contains("fn10 addr &H8038000 bytes 22", W)
            Assert.True(APC615Frm_Translate.Button2.Enabled)
        Finally
            ' The temporary file is removed even when an assert fails.
            IO.File.Delete(Path)
        End Try
    End Sub
End Class

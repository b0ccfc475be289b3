' Runs communication with one controller as a step sequencer. Each call of MainWork_APC615 adds
' one to the module-level WorkNum and runs only the matching step, so a full cycle takes many
' calls. Most steps do nothing until a ComCmd request flag set elsewhere is raised, and they clear
' it when done, which lets a step wait over several calls for earlier steps to finish. A failed
' transfer sets WorkNum to 0, so the next call runs the initial step again. ReadModulePassword
' guards the write and clear steps, and CreateConfigBlocks builds the BigConfig_* blocks that
' steps 2, 3, 6 and 7 use.
Imports APC615.Common_APC615
Imports APC615.Define_APC615
Imports APC615.ParaSet_APC615
Imports APC.Common

Module MainFun_APC615
    ''' <summary>
    ''' A single dialog instance is reused for every password prompt; ReadModulePassword empties its
    ''' text box before each showing.
    ''' </summary>
    Dim APC615InPW As New InPW
    ''' <summary>
    ''' Step 8 re-enables this form's Button1 after every event-log read, whether it succeeded or
    ''' failed.
    ''' </summary>
    Public APC615Frm_Event As New Frm_Event
    ''' <summary>
    ''' After a reset the calls run step 1, then 15 (step 1 sets WorkNum to 14), then 16, which
    ''' falls to Case Else and sets WorkNum to 1. From then on the cycle runs steps 2 to 15, and
    ''' step 1 runs again only after some step sets WorkNum to 0.
    ''' </summary>
    Public Sub MainWork_APC615()
        WorkNum += 1
        ' A pending unit-memory write overrides the normal order: WorkNum is forced to 11 after
        ' the increment on every call until step 11 clears WriteJZData. That is why every exit
        ' path of step 11 zeroes it.
        If ComCmd.WriteJZData > 0 Then WorkNum = 11
        Select Case WorkNum
            Case 1 '初始工作
                ComCmd.RConfig = False '读取模块配置
                ComCmd.WConfig = False '写入模块配置 
                ComCmd.WriteClearFlash = False '擦除FLASH字库
                ComCmd.WriteChars = False '写字库
                ComCmd.RLCDDisPlay = True
                ' RModeConfig and ReadUcode are raised so that steps 3 and 15 run in the first
                ' cycle; steps 6 and 7 hold back until both have been cleared.
                ComCmd.RModeConfig = True
                ComCmd.ReadUcode = True
                ComCmd.WriteJZData = 0
                ComCmd.RemoteControl = 0 '无遥控命令
                ComCmd.RData = 0
                AlarmType = AlarmType.OtherAlarm
                If Com_Err = False Then Com_Refresh = True
                ' Setting 14 makes the next call run step 15, so the Unicode table is read before
                ' any other step.
                WorkNum = 14
            Case 2 '读取机器数据
                ' Reads 48 values from address 0 into BitData; code 3 is the read used for every
                ' register read in this module.
                If ReadWriteData(ModAddr, 3, 0, 48, 0) = False Then
                    WorkNum = 0
                    Exit Sub
                Else
                    InData.CopyTo(BitData, 0)
                End If
                If ReadWriteData(ModAddr, 3, Mod_Enum_615.JianKongAddr, JianKong.总数, 0) = False Then
                    WorkNum = 0
                    Exit Sub
                Else
                    InData.CopyTo(RealTimeData, 0) '读取实时数据
                End If
                ' The first of bits 1 to 4 of BitData(0) that is set picks the alarm type, in that
                ' priority order; if none is set it falls back to OtherAlarm.
                If BitDataN(BitData(0), 1) = True Then
                    AlarmType = AlarmType.NormalAlarm
                ElseIf BitDataN(BitData(0), 2) = True Then
                    AlarmType = AlarmType.FastAlarm
                ElseIf BitDataN(BitData(0), 3) = True Then
                    AlarmType = AlarmType.MidAlarm
                ElseIf BitDataN(BitData(0), 4) = True Then
                    AlarmType = AlarmType.SlowAlarm
                Else
                    AlarmType = AlarmType.OtherAlarm
                End If
                ' While ReadGOVModconfig is set, the 4300 block is also refreshed on every pass of
                ' this step, and a failure restarts the sequence.
                If ReadGOVModconfig = True Then
                    If BigConfig_4300.ReadModValue = False Then
                        WorkNum = 0
                        Exit Sub
                    Else
                    End If
                End If
            Case 3 '读取模块的出厂配置
                If ComCmd.RModeConfig = False Then Exit Sub
                ' The five blocks are read only when a request finds ReadModdataCount above 5,
                ' which also resets the counter to 0; a request that finds it at 5 or below only
                ' increments it. Either way the request is cleared at the end of the step, so
                ' starting from 0 six requests are spent counting and the seventh reads.
                If ReadModdataCount <= 5 Then
                    ReadModdataCount += 1
                Else
                    ReadModdataCount = 0
                    If BigConfig_1200.ReadModValue = False Then
                        WorkNum = 0
                        Exit Sub
                    End If
                    If BigConfig_2000.ReadModValue = False Then
                        WorkNum = 0
                        Exit Sub
                    End If
                    If BigConfig_2500.ReadModValue = False Then
                        WorkNum = 0
                        Exit Sub
                    End If
                    If BigConfig_3000.ReadModValue = False Then
                        WorkNum = 0
                        Exit Sub
                    End If
                    If BigConfig_4800.ReadModValue = False Then
                        WorkNum = 0
                        Exit Sub
                    End If
                End If
                ComCmd.RModeConfig = False
            Case 4 '遥控命令(等待定义)
                ' RemoteControl holds a 1-based point number, with 0 meaning no command; the
                ' address sent is one less.
                If ComCmd.RemoteControl = 0 Then Exit Sub
                ' RemoteContorlFlag is set to 1 after the first command and nothing here sets it
                ' back, so only the first command after start-up sends 0; every later one sends
                ' &HFF00.
                If RemoteContorlFlag = 0 Then
                    If ReadWriteData(ModAddr, 5, CType(ComCmd.RemoteControl - 1, UInt16), 0, 0) = False Then '遥控WORD口允许 
                        WorkNum = 0
                        Exit Sub
                    End If
                Else
                    If ReadWriteData(ModAddr, 5, CType(ComCmd.RemoteControl - 1, UInt16), &HFF00, 0) = False Then '遥控WORD口禁止
                        WorkNum = 0
                        Exit Sub
                    End If
                End If
                RemoteContorlFlag = 1
                ComCmd.RemoteControl = 0
            Case 5
            Case 6 '读取模块配置
                ' The config read waits until the factory-config and Unicode requests have been
                ' consumed and Com_Hold is clear; until then RConfig stays set and the step is
                ' retried on the next cycle.
                If ComCmd.RConfig = False Then Exit Sub
                If ComCmd.RModeConfig = True Then Exit Sub
                If ComCmd.ReadUcode = True Then Exit Sub
                If Com_Hold = True Then Exit Sub
                ProgressBar.Visible = True
                ProgressBar.Value = 10
                ' Blocks are read in the order 1600, 1100, 1200, 2000, 2500, 3000, 4300, 4800.
                ' Each failure hides the bar, drops the request, reports it and restarts the
                ' sequence through WorkNum 0.
                If BigConfig_1600.ReadConfig = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.读取数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ' The password entry just read from the controller is replaced with its initial
                ' value, on success here as well as on failure above.
                RestoreInitPassword()
                ProgressBar.Value = 15
                If BigConfig_1100.ReadConfig = False Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.读取数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ProgressBar.Value = 20
                If BigConfig_1200.ReadConfig = False Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.读取数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ProgressBar.Value = 30
                If BigConfig_2000.ReadConfig = False Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.读取数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ProgressBar.Value = 50
                If BigConfig_2500.ReadConfig = False Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.读取数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ProgressBar.Value = 70
                If BigConfig_3000.ReadConfig = False Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.读取数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ProgressBar.Value = 80
                If BigConfig_4300.ReadConfig = False Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.读取数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ProgressBar.Value = 90
                If BigConfig_4800.ReadConfig = False Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.读取数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ProgressBar.Value = 100
                ProgressBar.Visible = False
                ProgressBar.Value = 0
                ComCmd.RConfig = False
                ' Builds the config strings only after all eight blocks have been read.
                ' ReadWriteFlag becomes True here, while step 7 and ReadModulePassword set it to
                ' False.
                Get_Config_string()
                ReadWriteFlag = True
                fr.Enabled = False
                fr.Enabled = True
                MsgBox(Info(info_Text.读取配置完成), MsgBoxStyle.Information, Info(info_Text.提示))
            Case 7 '写入模块的配置值
                If ComCmd.WConfig = False Then Exit Sub
                If ComCmd.ReadUcode = True Then Exit Sub
                ' Result 0 drops the write request and reports failure, 2 (dialog cancelled) drops
                ' it silently, and 1 falls through. While the controller's value still matches
                ' ModPassword, later passes of this step do not prompt again.
                Select Case ReadModulePassword()
                    Case 0
                        ComCmd.WConfig = False
                        MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                        Exit Sub
                    Case 1
                    Case 2
                        ComCmd.WConfig = False
                        ProgressBar.Visible = False
                        Exit Sub
                End Select
                ' This check comes after the password check, so while a factory-config read is
                ' pending the step exits with WConfig still set and repeats, password check
                ' included, on later cycles.
                If ComCmd.RModeConfig = True Then Exit Sub
                ReadWriteFlag = False
                fr.Enabled = False
                fr.Enabled = True
                CancelFlag = False
                If Com_Hold = True Then Exit Sub
                ' WriteZKFlag is consumed once and turned into ZK.WriteZiKuFlag, which the
                ' font-write step clears.
                If WriteZKFlag = True Then
                    ZK.WriteZiKuFlag = True
                    WriteZKFlag = False
                End If
                Set_Config_string_Position()
                ' When font data is pending (ByteNum not empty and WriteZiKuFlag set), the erase
                ' and font-write requests are raised and the step exits with WConfig still set.
                ' Steps 12 and 13 then erase and write, step 13 clears WriteZiKuFlag, and the next
                ' pass here takes the first branch and goes on with the config write. Otherwise
                ' any leftover ByteNum is discarded.
                If Len(ZK.ByteNum) = 0 Or ZK.WriteZiKuFlag = False Then
                    ZK.ByteNum = ""
                ElseIf Len(ZK.ByteNum) <> 0 And ZK.WriteZiKuFlag = True Then
                    ComCmd.WriteClearFlash = True
                    ComCmd.WriteChars = True
                End If
                If ComCmd.WriteChars = True Then Exit Sub
                ProgressBar.Visible = True
                ProgressBar.Value = 5
                ' ReadModValue must succeed for all eight blocks before any WriteConfig call is
                ' made; any failure stops the step with nothing written.
                If BigConfig_1600.ReadModValue = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ProgressBar.Value = 10
                If BigConfig_1100.ReadModValue = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ProgressBar.Value = 15
                If BigConfig_1200.ReadModValue = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ProgressBar.Value = 20
                If BigConfig_2000.ReadModValue = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ProgressBar.Value = 25
                If BigConfig_2500.ReadModValue = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ProgressBar.Value = 30
                If BigConfig_3000.ReadModValue = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ProgressBar.Value = 35
                If BigConfig_4300.ReadModValue = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ProgressBar.Value = 40
                If BigConfig_4800.ReadModValue = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                ' The argument pairs chain across the eight calls: each first argument is the
                ' previous pair summed (50+5=55, 55+5=60, 60+5=65, 65+10=75, 75+5=80, 80+10=90,
                ' 90+5=95), ending at 95+5=100. They continue the values from 5 to 40 set directly
                ' on ProgressBar above.
                If BigConfig_1600.WriteConfig(50, 5) = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                If BigConfig_1100.WriteConfig(55, 5) = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))

                    Exit Sub
                End If
                If BigConfig_1200.WriteConfig(60, 5) = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                If BigConfig_2000.WriteConfig(65, 10) = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                If BigConfig_2500.WriteConfig(75, 5) = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                If BigConfig_3000.WriteConfig(80, 10) = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                If BigConfig_4300.WriteConfig(90, 5) = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                If BigConfig_4800.WriteConfig(95, 5) = False Then
                    WorkNum = 0
                    RestoreInitPassword()
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    Exit Sub
                End If
                MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(info_Text.提示))
                ComCmd.WConfig = False
                ' A successful write raises RModeConfig, which step 3 consumes and which holds
                ' back steps 6 and 7 until then.
                ComCmd.RModeConfig = True
                ProgressBar.Visible = False
            Case 8 '读历史数据
                ' The request is cleared before the read, so a failed read is not retried
                ' automatically.
                If ComCmd.ReadEventLog = False Then Exit Sub
                ComCmd.ReadEventLog = False
                If ReadEventlogF() = True Then
                    MsgBox(Info(info_Text.读历史记录成功), MsgBoxStyle.Information, Info(info_Text.提示))
                    APC615Frm_Event.Button1.Enabled = True
                Else
                    MsgBox(Info(info_Text.读历史记录失败), MsgBoxStyle.Information, Info(info_Text.提示))
                    APC615Frm_Event.Button1.Enabled = True
                End If
            Case 9 '清历史数据
                If ComCmd.ClrEventLog = False Then Exit Sub
                Select Case ReadModulePassword()
                    Case 0
                        ComCmd.ClrEventLog = False
                        MsgBox(Info(info_Text.清除历史记录失败), MsgBoxStyle.Information, Info(info_Text.提示))
                        Exit Sub
                    Case 1
                    Case 2
                        ComCmd.ClrEventLog = False
                        ProgressBar.Visible = False
                        Exit Sub
                End Select
                ' A failed clear leaves WorkNum as it is, unlike the failed transfers in other
                ' steps.
                If ClearEvent() = False Then
                    MsgBox(Info(info_Text.清除历史记录失败), MsgBoxStyle.Information, Info(info_Text.提示))
                Else
                    MsgBox(Info(info_Text.清除历史记录成功), MsgBoxStyle.Information, Info(info_Text.提示))
                End If
                ComCmd.ClrEventLog = False
            Case 10 '读机组记忆数据
                ' ReadJZData is not cleared here, so the 25 values are read again on every cycle
                ' while it stays set. On failure JZSJData keeps its previous contents.
                If ComCmd.ReadJZData = False Then Exit Sub
                If ReadWriteData(ModAddr, 3, Mod_Enum_615.CompanyJZAddr, 25, 0) = False Then
                    WorkNum = 0
                    Exit Sub
                Else
                    ' ReDim without Preserve creates a new array with indexes 0 to 24 on each
                    ' successful read.
                    ReDim JZSJData(24)
                    For I As Integer = 0 To 24
                        JZSJData(I) = InData(I)
                    Next
                End If
            Case 11 '写机组记忆数据
                If ComCmd.WriteJZData = 0 Then Exit Sub
                Select Case ReadModulePassword()
                    Case 0
                        ComCmd.WriteJZData = 0
                        MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.提示))
                        Exit Sub
                    Case 1
                    Case 2
                        ComCmd.WriteJZData = 0
                        ProgressBar.Visible = False
                        Exit Sub
                End Select
                For I As Integer = 0 To JZDataBuf.Length - 1
                    If JZDataBuf(I) <> &HFFFF Then
                        If ReadWriteData(CType(ComCmd.WriteJZData >> 16, Byte), 6, CType((ComCmd.WriteJZData And &HFFFF) + I, UInt16), JZDataBuf(I), 0) = False Then
                            WorkNum = 0
                            ComCmd.WriteJZData = 0
                            Exit Sub
                        End If
                    End If
                Next
                ' Setting 9 makes the next call run step 10, so when ReadJZData is set the written
                ' values are read back at once.
                WorkNum = 9
                ComCmd.WriteJZData = 0
                Exit Sub
            Case 12 '擦除字库
                ' The erase runs before the font write because step 13 waits until this step
                ' clears WriteClearFlash.
                If ComCmd.WriteClearFlash = False Then Exit Sub
                ProgressBar.Value = 0
                ProgressBar.Visible = True
                ClrFlashZK()
                ComCmd.WriteClearFlash = False
            Case 13 '写字库
                If ComCmd.WriteChars = False Then Exit Sub
                If ComCmd.WriteClearFlash = True Then Exit Sub
                WriteFlashZK()
                ' On failure WorkNum 0 sends the next call to step 1, which clears WriteChars and
                ' WConfig, so both the font write and any pending config write are dropped.
                If ZK.WriteChineseFail = True Then
                    ZK.WriteChineseFail = False
                    ZK.WriteZiKuFlag = False
                    WorkNum = 0
                    Exit Sub
                End If
                ' WriteUcode follows only a successful font write. Clearing WriteZiKuFlag
                ' afterwards lets a waiting step 7 carry on with the config write.
                WriteUcode()
                ComCmd.WriteChars = False
                ZK.WriteZiKuFlag = False
            Case 14 '写Flash动态字符串
                ' Language strings are written only after any pending erase and font write have
                ' finished.
                If ComCmd.WriteClearFlash = True Then Exit Sub
                If ComCmd.WriteChars = True Then Exit Sub
                If ComCmd.WriteLangString = False Then Exit Sub
                WriteFlashString()
                ComCmd.WriteLangString = False
            Case 15 '读模块的UNICODE码设置
                If ComCmd.ReadUcode = False Then Exit Sub
                ' The request is cleared before reading. A failed read restarts the sequence, and
                ' step 1 raises the request again.
                ComCmd.ReadUcode = False
                If ReadWriteData(ModAddr, 3, ZK.ChineseUcode_Addr, 4, 0) = False Then
                    WorkNum = 0
                    Exit Sub
                End If
                ' A first count above 1000 is treated as no usable table: WStrWordUcodeFlag is set
                ' and the ZK strings keep their old contents.
                If InData(0) > 1000 Then
                    ZK.WStrWordUcodeFlag = True
                    Exit Sub
                End If
                Dim StrM As String
                ZK.ZK_Num_HZ = InData(0)
                ZK.ZK_Num_OHZ = InData(1)
                ZK.ZK_Num_OASC = InData(2)
                ZK.ZK_Num_Label = InData(3)
                ' The second read fetches all four segments in one block whose length is the sum
                ' of the four counts. The loops below take them in order (HZ, OHZ, OASC, Label),
                ' using the earlier counts as offsets.
                If ReadWriteData(ModAddr, 3, ZK.ChineseUcode_Addr + 4, CType(ZK.ZK_Num_HZ + ZK.ZK_Num_OHZ + ZK.ZK_Num_OASC + ZK.ZK_Num_Label, UInt16), 0) = False Then
                    WorkNum = 0
                    Exit Sub
                End If
                ZK.StrWord = ""
                ZK.StrWordUcode = ""
                ZK.OtherStrWord = ""
                ZK.OtherStrWordUcode = ""
                ZK.OtherStrAsc = ""
                ZK.OtherStrAscUcode = ""
                ZK.LabelStrWord = ""
                ZK.LabelStrWordUcode = ""
                For I As Integer = 0 To ZK.ZK_Num_HZ - 1
                    ' Adding &H10000 makes Hex return five digits, and Mid drops the leading 1,
                    ' which gives a zero-padded four-digit code. For example, 41 hex becomes 10041
                    ' and then 0041, which goes into the Ucode string, while ChrW of the same
                    ' value adds A to the character string.
                    StrM = Mid(Hex(InData(I) + &H10000), 2, 4)
                    ZK.StrWordUcode = ZK.StrWordUcode & StrM
                    ZK.StrWord = ZK.StrWord & ChrW(CInt("&h" & StrM))
                Next
                For I As Integer = 0 To ZK.ZK_Num_OHZ - 1
                    StrM = Mid(Hex(InData(I + ZK.ZK_Num_HZ) + &H10000), 2, 4)
                    ZK.OtherStrWordUcode = ZK.OtherStrWordUcode & StrM
                    ZK.OtherStrWord = ZK.OtherStrWord & ChrW(CInt("&h" & StrM))
                Next
                For I As Integer = 0 To ZK.ZK_Num_OASC - 1
                    StrM = Mid(Hex(InData(I + ZK.ZK_Num_HZ + ZK.ZK_Num_OHZ) + &H10000), 2, 4)
                    ZK.OtherStrAscUcode = ZK.OtherStrAscUcode & StrM
                    ZK.OtherStrAsc = ZK.OtherStrAsc & ChrW(CInt("&h" & StrM))
                Next
                For I As Integer = 0 To ZK.ZK_Num_Label - 1
                    StrM = Mid(Hex(InData(I + ZK.ZK_Num_HZ + ZK.ZK_Num_OHZ + ZK.ZK_Num_OASC) + &H10000), 2, 4)
                    ZK.LabelStrWordUcode = ZK.LabelStrWordUcode & StrM
                    ZK.LabelStrWord = ZK.LabelStrWord & ChrW(CInt("&h" & StrM))
                Next
                ComCmd.ReadUcode = False
            Case Else
                ' Reached after step 15 (WorkNum 16) or from any other value outside 1 to 15.
                ' Setting 1 means the next call runs step 2, not step 1.
                WorkNum = 1
        End Select
    End Sub
    ''' <summary>
    ''' Resets the password entry (口令设置) of BigConfig_1600 to its InitValue and clears IFWriteContrPassword. It is
    ''' called after every BigConfig_1600 read in step 6 and on every failure in step 7.
    ''' </summary>
    Public Sub RestoreInitPassword()
        IFWriteContrPassword = False
        ' Only IndataValue is overwritten and InitValue is left as it is, so repeated calls give
        ' the same result.
        BigConfig_1600.ConfigList(Config_1600.口令设置).IndataValue = BigConfig_1600.ConfigList(Config_1600.口令设置).InitValue
    End Sub

    ''' <summary>
    ''' Creates the eight configuration blocks in ContrConfig and names them BigConfig_*.
    ''' </summary>
    Public Sub CreateConfigBlocks()
        ' A new controller replaces any earlier one, so calling this again discards the previous
        ' blocks and their values.
        ContrConfig = New APC615Controller
        ' The blocks are added in ascending address order, and the indexes below must follow that
        ' order. So 1600 is index 2, even though step 6 reads it first.
        ContrConfig.RWConfigList.Add(New APC615RWConfig(Addr_Config_1100, Config_1100.总数))
        ContrConfig.RWConfigList.Add(New APC615RWConfig(Addr_Config_1200, Config_1200.总数))
        ContrConfig.RWConfigList.Add(New APC615RWConfig(Addr_Config_1600, Config_1600.总数))
        ContrConfig.RWConfigList.Add(New APC615RWConfig(Addr_Config_2000, Config_2000.总数))
        ContrConfig.RWConfigList.Add(New APC615RWConfig(Addr_Config_2500, Config_2500.总数))
        ContrConfig.RWConfigList.Add(New APC615RWConfig(Addr_Config_3000, Config_3000.总数))
        ContrConfig.RWConfigList.Add(New APC615RWConfig(Addr_Config_4300, Config_4300.总数))
        ContrConfig.RWConfigList.Add(New APC615RWConfig(Addr_Config_4800, Config_4800.总数))
        BigConfig_1100 = ContrConfig.RWConfigList(0)
        BigConfig_1200 = ContrConfig.RWConfigList(1)
        BigConfig_1600 = ContrConfig.RWConfigList(2)
        BigConfig_2000 = ContrConfig.RWConfigList(3)
        BigConfig_2500 = ContrConfig.RWConfigList(4)
        BigConfig_3000 = ContrConfig.RWConfigList(5)
        BigConfig_4300 = ContrConfig.RWConfigList(6)
        BigConfig_4800 = ContrConfig.RWConfigList(7)
    End Sub

    ''' <summary>
    ''' Reads the controller's password and asks for it in APC615InPW. 0: the read failed or the
    ''' password is wrong, 1: right (kept in ModPassword, so later calls do not ask again),
    ''' 2: cancelled.
    ''' </summary>
    Public Function ReadModulePassword() As Byte
        ' The password is read from the controller on every call, so a password changed on the
        ' controller no longer matches the cached ModPassword.
        If ReadWriteData(ModAddr, 3, Addr_Config_1600 + Config_1600.口令设置, 1, 0) = False Then Return 0
        If ModPassword = InData(0) Then Return 1
        ' Mono re-enables the shown page when the dialog closes; with ReadWriteFlag False the page
        ' keeps its edits instead of reloading the values it had before.
        ReadWriteFlag = False
        ' Clearing the box stops a previous entry from appearing when the dialog opens again.
        APC615InPW.TextBox1.Text = ""
        If APC615InPW.ShowDialog() <> DialogResult.OK Then Return 2
        ' Val reads the leading number of the text, so empty or non-numeric input gives 0. The
        ' comparison is numeric, so 0123 matches a stored 123.
        If Val(APC615InPW.TextBox1.Text) <> InData(0) Then Return 0
        ' Caching the accepted value lets later calls return 1 without the dialog while the
        ' controller's password is unchanged.
        ModPassword = InData(0)
        Return 1
    End Function
End Module

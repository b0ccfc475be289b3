''' <summary>
''' Converts label text to and from the device's 16-bit configuration registers, and uploads to the
''' device over APC.Common.COM the font and text tables those codes point into. A label takes ten
''' registers (20 bytes). A single-byte character is stored as it is. A wide character takes two
''' bytes: a lead of 250 or more plus a trailing byte, whose combined value indexes ZK.StrWord,
''' ZK.OtherStrWord and ZK.LabelStrWord, read in that order. Get_Config_string and
''' Get_Monitor_string decode registers with string_Conversion_B; Set_Config_string_Position first
''' lets WriteZiKu add unseen characters to the tables, then encodes with string_Conversion_A.
''' ClrFlashZK, WriteFlashZK, WriteUcode and WriteFlashString send glyphs, Unicode lists and
''' ZK.MenuString through ReadWriteZiKu, share ZK.ByteNum as a hex-text buffer, and set WorkNum to 0
''' and stop at the first failed ReadWriteZiKu call.
''' </summary>
Module RWWords_APC615
    ''' <summary>
    ''' The form whose Button2 WriteFlashString enables again when an upload stops or a language
    ''' write finishes.
    ''' </summary>
    Public APC615Frm_Translate As New APC615.Frm_Translate
    ''' <summary>
    ''' Each label occupies ten registers starting at the index held in the matching Config_2000,
    ''' Config_2500 or Config_4800 field; the decoded text depends on what the ZK tables hold at the
    ''' time of the call.
    ''' </summary>
    Sub Get_Config_string()

        Config_string.传感器1字符串 = string_Conversion_B(BigConfig_2000, Config_2000.传感器1字符串1) '传感器标签1
        Config_string.传感器2字符串 = string_Conversion_B(BigConfig_2000, Config_2000.传感器2字符串1) '传感器标签2
        Config_string.传感器3字符串 = string_Conversion_B(BigConfig_2000, Config_2000.传感器3字符串1) '传感器标签3
        Config_string.传感器4字符串 = string_Conversion_B(BigConfig_2000, Config_2000.传感器4字符串1) '传感器标签4
        Config_string.传感器5字符串 = string_Conversion_B(BigConfig_2000, Config_2000.传感器5字符串1) '传感器标签5
        Config_string.传感器6字符串 = string_Conversion_B(BigConfig_2000, Config_2000.传感器6字符串1) '传感器标签6
        Config_string.开关量输入口1显示字符串 = string_Conversion_B(BigConfig_2500, Config_2500.开关量输入口1显示字符串1) '开关量输入口1名称
        Config_string.开关量输入口2显示字符串 = string_Conversion_B(BigConfig_2500, Config_2500.开关量输入口2显示字符串1) '开关量输入口2名称
        Config_string.开关量输入口3显示字符串 = string_Conversion_B(BigConfig_2500, Config_2500.开关量输入口3显示字符串1) '开关量输入口3名称
        Config_string.开关量输入口4显示字符串 = string_Conversion_B(BigConfig_2500, Config_2500.开关量输入口4显示字符串1) '开关量输入口4名称
        Config_string.开关量输入口5显示字符串 = string_Conversion_B(BigConfig_2500, Config_2500.开关量输入口5显示字符串1) '开关量输入口5名称
        Config_string.维护1标签 = string_Conversion_B(BigConfig_4800, Config_4800.维护1字符串1) '维护1标签
        Config_string.维护2标签 = string_Conversion_B(BigConfig_4800, Config_4800.维护2字符串1) '维护2标签
        Config_string.维护3标签 = string_Conversion_B(BigConfig_4800, Config_4800.维护3字符串1) '维护3标签
        Config_string.维护4标签 = string_Conversion_B(BigConfig_4800, Config_4800.维护4字符串1) '维护4标签
        Config_string.维护5标签 = string_Conversion_B(BigConfig_4800, Config_4800.维护5字符串1) '维护5标签
    End Sub

    ''' <summary>
    ''' Same decoding as Get_Config_string, but the results go into Monitor_string, so the two
    ''' copies can be edited apart afterwards.
    ''' </summary>
    Sub Get_Monitor_string()

        Monitor_string.传感器1字符串 = string_Conversion_B(BigConfig_2000, Config_2000.传感器1字符串1) '传感器标签1
        Monitor_string.传感器2字符串 = string_Conversion_B(BigConfig_2000, Config_2000.传感器2字符串1) '传感器标签2
        Monitor_string.传感器3字符串 = string_Conversion_B(BigConfig_2000, Config_2000.传感器3字符串1) '传感器标签3
        Monitor_string.传感器4字符串 = string_Conversion_B(BigConfig_2000, Config_2000.传感器4字符串1) '传感器标签4
        Monitor_string.传感器5字符串 = string_Conversion_B(BigConfig_2000, Config_2000.传感器5字符串1) '传感器标签5
        Monitor_string.传感器6字符串 = string_Conversion_B(BigConfig_2000, Config_2000.传感器6字符串1) '传感器标签6
        Monitor_string.开关量输入口1显示字符串 = string_Conversion_B(BigConfig_2500, Config_2500.开关量输入口1显示字符串1) '开关量输入口1名称
        Monitor_string.开关量输入口2显示字符串 = string_Conversion_B(BigConfig_2500, Config_2500.开关量输入口2显示字符串1) '开关量输入口2名称
        Monitor_string.开关量输入口3显示字符串 = string_Conversion_B(BigConfig_2500, Config_2500.开关量输入口3显示字符串1) '开关量输入口3名称
        Monitor_string.开关量输入口4显示字符串 = string_Conversion_B(BigConfig_2500, Config_2500.开关量输入口4显示字符串1) '开关量输入口4名称
        Monitor_string.开关量输入口5显示字符串 = string_Conversion_B(BigConfig_2500, Config_2500.开关量输入口5显示字符串1) '开关量输入口5名称
        Monitor_string.维护1标签 = string_Conversion_B(BigConfig_4800, Config_4800.维护1字符串1) '维护1标签
        Monitor_string.维护2标签 = string_Conversion_B(BigConfig_4800, Config_4800.维护2字符串1) '维护2标签
        Monitor_string.维护3标签 = string_Conversion_B(BigConfig_4800, Config_4800.维护3字符串1) '维护3标签
        Monitor_string.维护4标签 = string_Conversion_B(BigConfig_4800, Config_4800.维护4字符串1) '维护4标签
        Monitor_string.维护5标签 = string_Conversion_B(BigConfig_4800, Config_4800.维护5字符串1) '维护5标签
    End Sub

    Function string_Conversion_B(ByVal RWcon As APC615.APC615RWConfig, ByVal N As Short) As String
        Dim n1 As Byte = 0
        Dim UDat As UInt16 = 0
        Dim UDat2 As UInt16 = 0
        Dim outStr As String
        Dim InData As UInt16 = 0
        outStr = ""
        n1 = 0
        Do
            ' The register's low byte is the first character byte, and the swap puts it in the
            ' high byte of UDat. Example: ModValue &H05FA gives UDat &HFA05 = 64005.
            InData = RWcon.ConfigList(N + n1).ModValue
            UDat = (InData And 255) * 256 + (InData >> 8)
            ' UDat2 is non-zero only while a lead byte from the previous register's second half
            ' waits for its trailing byte, which is this register's first byte.
            If UDat2 = 0 Then
                ' 64000 is &HFA00, so this holds when the first byte is a lead of 250 or more and
                ' the wide character sits whole in this register.
                If UDat >= 64000 Then
                    ' Continuing the example: (&HFA - 250) * 256 + 5 = 5, which selects the sixth
                    ' character of ZK.StrWord when that table is longer than five.
                    InData = ((UDat >> 8) - 250) * 256 + (UDat And 255) '获取高字节与低字节
                    ' Positions run through ZK.StrWord, then ZK.OtherStrWord, then
                    ' ZK.LabelStrWord, the same order string_Conversion_A and WriteFlashZK use; a
                    ' position past all three becomes two spaces.
                    If InData >= Len(ZK.StrWord) + Len(ZK.OtherStrWord) + Len(ZK.LabelStrWord) Then '说明汉字库缺少汉字
                        outStr = outStr & "  "
                    ElseIf InData >= Len(ZK.StrWord) + Len(ZK.OtherStrWord) Then '属于补充数据
                        InData = InData - Len(ZK.StrWord) - Len(ZK.OtherStrWord)
                        outStr = outStr & Mid$(ZK.LabelStrWord, InData + 1, 1)
                    ElseIf InData >= Len(ZK.StrWord) Then '属于其他字库
                        InData = InData - Len(ZK.StrWord)
                        outStr = outStr & Mid$(ZK.OtherStrWord, InData + 1, 1)
                    Else '说明是属于汉字库
                        outStr = outStr & Mid$(ZK.StrWord, InData + 1, 1)
                    End If
                Else
                    ' A plain first byte becomes one character; the second byte is checked on its
                    ' own because it may open a wide character split across two registers.
                    outStr = outStr & Chr(UDat >> 8)
                    If (UDat And 255) >= 250 Then
                        UDat2 = UDat And 255
                    Else
                        outStr = outStr & Chr(UDat And 255)
                        UDat2 = 0
                    End If
                End If
            Else
                ' The pending lead gives the page and this register's first byte the index within
                ' it; a position past the end of ZK.LabelStrWord adds nothing, because Mid$
                ' returns an empty string there.
                InData = (UDat2 - 250) * 256 + (UDat >> 8)
                If InData >= Len(ZK.StrWord) + Len(ZK.OtherStrWord) Then
                    InData = InData - Len(ZK.StrWord) - Len(ZK.OtherStrWord)
                    outStr = outStr & Mid$(ZK.LabelStrWord, InData + 1, 1)
                ElseIf InData >= Len(ZK.StrWord) Then
                    InData = InData - Len(ZK.StrWord)
                    outStr = outStr & Mid$(ZK.OtherStrWord, InData + 1, 1)
                Else
                    outStr = outStr & Mid$(ZK.StrWord, InData + 1, 1)
                End If
                If (UDat And 255) >= 250 Then
                    UDat2 = UDat And 255
                Else
                    outStr = outStr & Chr(UDat And 255)
                    UDat2 = 0
                End If
            End If
            ' Exactly ten registers are read whatever they hold; a lead still in UDat2 after the
            ' tenth is dropped.
            n1 = n1 + 1
        Loop Until n1 > 9

        ' Trim$ removes the 0x20 padding that string_Conversion_A writes after the text, and any
        ' spaces standing in for unknown characters at either end.
        string_Conversion_B = Trim$(outStr)
    End Function

    ''' <summary>
    ''' For every label WriteZiKu runs in label mode before string_Conversion_A, because the encoder
    ''' looks each wide character up in the ZK tables and one not yet added would get no code of its
    ''' own. Label mode adds characters to ZK.LabelStrWord and leaves ZK.MenuString untouched.
    ''' </summary>
    Sub Set_Config_string_Position()
        ZK.ByteNum = ""
        WriteZiKu(Config_string.传感器1字符串, True)
        string_Conversion_A(Config_string.传感器1字符串, BigConfig_2000, Config_2000.传感器1字符串1)
        WriteZiKu(Config_string.传感器2字符串, True)
        string_Conversion_A(Config_string.传感器2字符串, BigConfig_2000, Config_2000.传感器2字符串1)
        WriteZiKu(Config_string.传感器3字符串, True)
        string_Conversion_A(Config_string.传感器3字符串, BigConfig_2000, Config_2000.传感器3字符串1)
        WriteZiKu(Config_string.传感器4字符串, True)
        string_Conversion_A(Config_string.传感器4字符串, BigConfig_2000, Config_2000.传感器4字符串1)
        WriteZiKu(Config_string.传感器5字符串, True)
        string_Conversion_A(Config_string.传感器5字符串, BigConfig_2000, Config_2000.传感器5字符串1)
        WriteZiKu(Config_string.传感器6字符串, True)
        string_Conversion_A(Config_string.传感器6字符串, BigConfig_2000, Config_2000.传感器6字符串1)
        WriteZiKu(Config_string.开关量输入口1显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口1显示字符串, BigConfig_2500, Config_2500.开关量输入口1显示字符串1)
        WriteZiKu(Config_string.开关量输入口2显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口2显示字符串, BigConfig_2500, Config_2500.开关量输入口2显示字符串1)
        WriteZiKu(Config_string.开关量输入口3显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口3显示字符串, BigConfig_2500, Config_2500.开关量输入口3显示字符串1)
        WriteZiKu(Config_string.开关量输入口4显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口4显示字符串, BigConfig_2500, Config_2500.开关量输入口4显示字符串1)
        WriteZiKu(Config_string.开关量输入口5显示字符串, True)
        string_Conversion_A(Config_string.开关量输入口5显示字符串, BigConfig_2500, Config_2500.开关量输入口5显示字符串1)
        WriteZiKu(Config_string.维护1标签, True)
        string_Conversion_A(Config_string.维护1标签, BigConfig_4800, Config_4800.维护1字符串1)
        WriteZiKu(Config_string.维护2标签, True)
        string_Conversion_A(Config_string.维护2标签, BigConfig_4800, Config_4800.维护2字符串1)
        WriteZiKu(Config_string.维护3标签, True)
        string_Conversion_A(Config_string.维护3标签, BigConfig_4800, Config_4800.维护3字符串1)
        WriteZiKu(Config_string.维护4标签, True)
        string_Conversion_A(Config_string.维护4标签, BigConfig_4800, Config_4800.维护4字符串1)
        WriteZiKu(Config_string.维护5标签, True)
        string_Conversion_A(Config_string.维护5标签, BigConfig_4800, Config_4800.维护5字符串1)
    End Sub

    ''' <summary>
    ''' Walks 22 byte slots of Text, padding with spaces past its end. It adds any wide character
    ''' not yet in ZK.StrWord or ZK.OtherStrWord to one of the extra tables and, outside label mode,
    ''' appends each slot's code to ZK.MenuString as hex.
    ''' </summary>
    Sub WriteZiKu(ByVal Text As String, Optional ByVal LabelStr As Boolean = False)
        Dim sj As Integer = 1
        Dim i As Integer = 1
        Dim Ch As String
        For i = 1 To 22
            If Len(Text) < sj Then
                Ch = " "
            Else
                Ch = Mid(Text, sj, 1)
                sj = sj + 1
            End If

            ' Only non-ASCII characters reach the inner test; of those, only ones with AscW of 247
            ' or more whose ANSI code is not 128 count as wide.
            If Asc(Ch) < 0 Or AscW(Ch) >= 128 Then

                If Asc(Ch) = 128 Or AscW(Ch) < 247 Then
                Else
                    ' A wide character needs two slots: incrementing i uses up the second one, and
                    ' in slot 22, where no second slot remains, the character becomes a space.
                    If i = 22 Then Ch = " "
                    i = i + 1
                    ' New characters go to ZK.OtherStrWord for menu text or ZK.LabelStrWord for
                    ' labels, each with a four-digit Unicode entry and a count update; codes index
                    ' the tables by position, so appending keeps earlier codes pointing at the
                    ' same characters.
                    If InStr(ZK.StrWord, Ch, vbTextCompare) = 0 And InStr(ZK.OtherStrWord, Ch, vbTextCompare) = 0 Then '该字库既不是汉字库也不是其他字库
                        If Not LabelStr Then
                            ZK.OtherStrWord = ZK.OtherStrWord + Ch
                            ' Adding 65536 before Hex$ and taking four digits from position 2
                            ' zero-pads the code: AscW 255 gives 65791 = &H100FF, which becomes
                            ' 00FF.
                            ZK.OtherStrWordUcode = ZK.OtherStrWordUcode + Mid$(Hex$(AscW(Ch) + 65536), 2, 4)
                            ZK.ByteNum = ZK.ByteNum & Ch
                            ZK.ZK_Num_OHZ = ZK.ZK_Num_OHZ + 1
                        Else
                            If InStr(ZK.LabelStrWord, Ch, vbTextCompare) = 0 Then
                                ZK.LabelStrWord = ZK.LabelStrWord + Ch
                                ZK.LabelStrWordUcode = ZK.LabelStrWordUcode + Mid$(Hex$(AscW(Ch) + 65536), 2, 4)
                                ZK.ByteNum = ZK.ByteNum & Ch
                                ZK.ZK_Num_Label = ZK.ZK_Num_Label + 1
                            End If
                        End If
                    End If
                    ' Set for every wide character, new or already known, so ClrFlashZK and
                    ' WriteFlashZK take their glyph branch.
                    ZK.WriteChinese = True

                End If
            End If
            If Not LabelStr Then
                ' A wide code is 64000 plus the zero-based table position, written as four hex
                ' digits with the lead first: position 3 in ZK.StrWord gives 64002 = FA02. A
                ' character in neither table falls to the ANSI branch, for example 41 for 'A'.
                If InStr(ZK.StrWord, Ch, vbTextCompare) > 0 Then
                    ZK.MenuString = ZK.MenuString & Hex$(InStr(ZK.StrWord, Ch, vbTextCompare) + 64000 - 1)
                ElseIf InStr(ZK.OtherStrWord, Ch, vbTextCompare) > 0 Then
                    ZK.MenuString = ZK.MenuString & Hex$(InStr(ZK.OtherStrWord, Ch, vbTextCompare) + 64000 + Len(ZK.StrWord) - 1)
                Else
                    ZK.MenuString = ZK.MenuString & Hex$(Asc(Ch))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reverse of string_Conversion_B. A plain character takes one byte. A wide character takes a
    ''' lead of 250 plus its index divided by 256, and a trailing byte holding the remainder. Bytes
    ''' are packed two to a register with the first in the low half. Text past 20 bytes is cut off
    ''' and shorter text is padded with spaces.
    ''' </summary>
    Sub string_Conversion_A(ByVal inString As String, ByVal RWcon As APC615RWConfig, ByVal N As UInt16)
        Dim valNum As Short
        Dim padNum As Short
        ' 511 cannot be a byte value, so it marks LoByte, HiByte and TrailByte as empty.
        Const NoByte As UInt16 = 511
        Dim inNum As Short
        Dim ValNo As UInt16
        Dim LoByte As UInt16 = NoByte
        Dim HiByte As UInt16 = NoByte
        Dim TrailByte As UInt16 = NoByte
        If Len(inString) > 0 Then
            For valNum = 1 To Len(inString)
                Dim inData As String
                inData = Mid$(inString, valNum, 1)
                If (AscW(inData) >= 250) Or (Asc(inData) < 0) Then
                    '代表此时取的是汉字库的数据
                    '说明是属于补充汉字库
                    inNum = inNum + 1                                               '这边取得是汉字位数
                    ' The lookup order matches the decoder: a ZK.StrWord position as is, a
                    ' ZK.OtherStrWord position offset by Len(ZK.StrWord), and a ZK.LabelStrWord
                    ' position offset by both lengths. The comparison with Len(ZK.StrWord) detects
                    ' that the ZK.OtherStrWord search returned 0.
                    HiByte = InStr(ZK.StrWord, inData, vbTextCompare)               '先判断目前的字是否存在汉字库中
                    If HiByte = 0 Then
                        HiByte = InStr(ZK.OtherStrWord, inData, vbTextCompare) + Len(ZK.StrWord)
                        If HiByte = Len(ZK.StrWord) Then
                            HiByte = InStr(ZK.LabelStrWord, inData, vbTextCompare) + Len(ZK.StrWord) + Len(ZK.OtherStrWord)
                        End If
                    End If
                    ' A position of 0 writes two spaces in place of a wide code.
                    If HiByte = 0 Then
                        HiByte = 32
                        TrailByte = 32
                    Else
                        ' Example: position 300 gives index 299, trailing byte 299 Mod 256 = 43
                        ' and lead 250 + 299 \ 256 = 251; string_Conversion_B rebuilds (251 - 250)
                        ' * 256 + 43 = 299.
                        HiByte = HiByte - 1
                        TrailByte = HiByte Mod 256
                        HiByte = 250 + HiByte \ 256
                    End If
                Else
                    '单字节
                    HiByte = Asc(inData)
                    TrailByte = NoByte
                End If
                ' The first byte of a pair goes into LoByte, the low half. For a wide character, the
                ' lead moves into LoByte and its trailing byte waits in HiByte.
                If LoByte = NoByte Then
                    LoByte = HiByte
                    HiByte = TrailByte
                    TrailByte = NoByte
                End If
                If Not (HiByte = NoByte) Then
                    ' The tenth register is the last one. A lead byte in its high half would lose
                    ' its trailing byte (still held in TrailByte), so a space replaces it.
                    If ValNo = 9 Then
                        If HiByte >= 250 And TrailByte <> NoByte Then HiByte = 32
                    End If
                    ' Example: with 'A' waiting in LoByte, 'b' makes HiByte &H62 and the register
                    ' gets &H6241.
                    RWcon.ConfigList(N + ValNo).IndataValue = (HiByte << 8) + LoByte
                    ' Leaving here also skips the padding, since all ten registers are already
                    ' written.
                    If ValNo >= 9 Then Exit Sub  '当写至最第40组后的时候，到此为止结束写数据
                    LoByte = TrailByte
                    HiByte = NoByte
                    TrailByte = NoByte
                    ValNo = ValNo + 1  '这边只有不满足了前面的if,才加
                End If
            Next
            ' Pads the unused part of the 20-byte field with 0x20. A byte still held in LoByte
            ' becomes the low half of the next register, which each even byte position completes.
            If LoByte = NoByte Then LoByte = &H20
            HiByte = &H20
            TrailByte = &H20
            ' After the loop valNum is one past Len(inString), so valNum + inNum is the byte count
            ' plus one. Example: 'A' starts at 2, writing &H2041 to register 0 and spaces to
            ' registers 1 to 9; 'Ab' starts at 3, so the first write comes at 4.
            For padNum = valNum + inNum To 20
                If padNum Mod 2 = 0 Then
                    RWcon.ConfigList(N + ValNo).IndataValue = (HiByte << 8) + LoByte
                    ValNo = ValNo + 1
                    LoByte = &H20
                End If
            Next
        Else
            ' An empty string gives ten registers of two spaces each.
            For valNum = 0 To 9
                RWcon.ConfigList(N + valNum).IndataValue = &H2020 '增加空格
            Next valNum

        End If

    End Sub

    '*********************************************************************
    '次函数用于传感器标定点，传感器标签的读写操作
    '*********************************************************************
    Function ReadWriteZiKu(ByVal Addr As Byte, ByVal FunNum As Byte, ByVal StartAddr As UInt64, _
            ByVal DataLeng As UInt16, Optional ByVal ByteNum As String = "0") As Boolean
        ' Sends frames of address, function, four-byte big-endian address, length and CRC (low
        ' byte, then high) on APC.Common.COM and waits for a reply of fixed length, splitting data
        ' into chunks of ReadMaxLength characters. Function 9 sends a 10-byte request with a
        ' length field; function 10 sends the hex text in ByteNum as bytes. The result is True
        ' only when every chunk went out without a runtime error or APC.Common.Com_Err, and
        ' APC.Common.ComData_Err is set to the opposite.
        Dim SendData(0) As Byte
        Dim i As UInt16 = 0
        Dim OneLength, InLength As UInt16
        Dim Num As Byte = 3                                 '为了重发设置的
        Dim TotalNum As Byte = 3                            '为了重发设置的
        ' 656 / 12.5 = 52.48, stored in a UInt16 as 52: each pass handles at most 52 hex
        ' characters, which is 26 bytes.
        Dim ReadMaxLength As UInt16 = 656 / 12.5
        InLength = 0
        Dim k As UInt16
        Dim Ldata As UInt16
        k = DataLeng

        ' Any runtime error, such as a port failure or a character pair in ByteNum that is not
        ' hex, jumps to L1 with the result still False.
        On Error GoTo L1


        ' Com_Hold stays True for the whole exchange and is released at L1, which every path
        ' through the function reaches.
        APC.Common.Com_Hold = True


        Do

            OneLength = ReadMaxLength
            If DataLeng > ReadMaxLength Then
                Ldata = ReadMaxLength
            Else
                Ldata = DataLeng
            End If
            ReadWriteZiKu = False
            If APC.Common.Com_Err Then GoTo L1

            ' For function 9 the address stays StartAddr on every pass; the calls in this module
            ' pass a length of 0, 1 or 2.
            If FunNum = &H9 Then
                ReDim SendData(9)                               '这边一般是读取到一个
                SendData(0) = Addr
                SendData(1) = FunNum
                SendData(2) = StartAddr >> 24
                SendData(3) = (StartAddr >> 16) And &HFF
                SendData(4) = (StartAddr >> 8) And &HFF
                SendData(5) = StartAddr And &HFF
                SendData(6) = (Ldata >> 8)
                SendData(7) = Ldata And &HFF
                ' Calc_CRC updates the shared CRCH and CRCL, so both are reset to &HFF before each
                ' frame.
                CRCH = &HFF
                CRCL = &HFF

                For i = 0 To 7
                    Calc_CRC(SendData(i))
                Next i
                SendData(8) = CRCL
                SendData(9) = CRCH
            ElseIf FunNum = &HA Then

                ' Ldata counts hex characters, two per byte. Example: Ldata 52 gives a 35-byte
                ' frame, with the header at 0 to 6, data at 7 to 32 and CRC at 33 and 34; the CRC
                ' covers bytes 0 to 32.
                ReDim SendData(7 + Ldata / 2 + 1)
                SendData(0) = Addr
                SendData(1) = FunNum
                ' InLength counts characters already sent, so half of it is the byte offset added
                ' to StartAddr for this chunk.
                SendData(2) = (StartAddr + InLength / 2) >> 24
                SendData(3) = ((StartAddr + InLength / 2) >> 16) And &HFF
                SendData(4) = ((StartAddr + InLength / 2) >> 8) And &HFF
                SendData(5) = (StartAddr + InLength / 2) And &HFF
                SendData(6) = Ldata / 2
                ' WriteFlashZK sets ZK.WritingZK around its glyph upload, so that transfer moves
                ' the progress bar here.
                If ZK.WritingZK Then
                    If ZK.WritingLang Then
                        Define_APC615.ProgressBar.Value = 30
                    Else
                        Define_APC615.ProgressBar.Value = 45
                    End If
                End If
                If Ldata = 0 Then
                    SendData(7) = "&h" & ByteNum.Substring(2 * InLength, 2)
                Else
                    If Ldata / 2 >= 1 Then
                        For i = 0 To Ldata / 2 - 1
                            ' Each data byte comes from two characters of ByteNum taken from
                            ' offset InLength and converted from the &h text form.
                            SendData(7 + i) = "&h" & ByteNum.Substring(2 * i + InLength, 2)
                        Next i
                    End If
                End If
                CRCH = &HFF                                 'for CRC
                CRCL = &HFF
                For i = 0 To 6 + Ldata / 2
                    Calc_CRC(SendData(i))
                Next i
                SendData(7 + Ldata / 2) = CRCL
                SendData(8 + Ldata / 2) = CRCH

            End If


            APC.Common.COM.WriteTimeout = 2000
            APC.Common.COM.ReadTimeout = 2000

            APC.Common.COM.DiscardOutBuffer()        '缓冲区数据的一致性
            APC.Common.COM.DiscardInBuffer()

            APC.Common.COM.Write(SendData, 0, SendData.Length)

            ' SendData is reused as the reply buffer: 10 bytes expected for function 9, 9 for
            ' function 10.
            ReDim SendData(9)                               '这边一般是读取到一个
            If FunNum = &HA Then

                ReDim SendData(8)
            End If

            Tmr_Rxd_Flag = False
            Tmr_Rxd.Interval = 1000
            Tmr_Rxd.Enabled = True

            ' Loops until exactly the expected number of bytes is waiting or Tmr_Rxd_Flag becomes
            ' True; DoEvents lets the form and its timer run meanwhile.
            While Not Tmr_Rxd_Flag

                If APC.Common.COM.BytesToRead = SendData.Length Then Exit While

                Application.DoEvents()
            End While
            Tmr_Rxd.Enabled = False

            ' Only function 9 reads the reply out; DiscardInBuffer then drops whatever is left,
            ' including a function 10 reply.
            If FunNum = &H9 Then
                APC.Common.COM.Read(SendData, 0, SendData.Length)

            End If

            APC.Common.COM.DiscardInBuffer()

            ' Example: 120 characters go out as 52, 52 and 16, at StartAddr, StartAddr + 26 and
            ' StartAddr + 52.
            If DataLeng <= ReadMaxLength Then
                Exit Do
            Else
                InLength = InLength + ReadMaxLength                '已经写了的数量
                DataLeng = DataLeng - ReadMaxLength                '还需要写的数据
            End If
        Loop
        ReadWriteZiKu = True

L1:
        If ReadWriteZiKu = False Then
            APC.Common.ComData_Err = True
        Else
            APC.Common.ComData_Err = False
        End If

        APC.Common.Com_Hold = False
    End Function

    Public Sub ClrFlashZK()

        Dim ZK_Num As Byte          '查看字库的长度
        ' Sends function 9 requests (length 0, then 1) for each 2048-byte page the glyph tables
        ' cover from address 134471680, then for ZK.Other_Addr. With only ZK.WriteOther set, only
        ' ZK.Other_Addr is handled.
        If ZK.WriteChinese Then
            ' Each glyph takes 24 bytes, and WriteFlashZK leaves out the first 256 ZK.StrWord
            ' characters. Example: a total of 300 across the three counts gives 44 * 24 / 2048 =
            ' 0.52, stored in the Byte as 1, so pages 0 and 1 are handled.
            ZK_Num = (ZK.ZK_Num_OHZ + ZK.ZK_Num_Label + ZK.ZK_Num_HZ - 256) * 24 / 2048    '查看是否超过了2048个字节
            For Page As Integer = 0 To ZK_Num
                If Not ReadWriteZiKu(0, 9, 134471680 + 2048 * Page, 0) Then WorkNum = 0 : Exit Sub   'up extra cache data to eeprom
                If Not ReadWriteZiKu(0, 9, 134471680 + 2048 * Page, 1) Then WorkNum = 0 : Exit Sub
            Next
            Define_APC615.ProgressBar.Value = 5
            If Not ReadWriteZiKu(0, 9, ZK.Other_Addr, 0) Then WorkNum = 0 : Exit Sub   'up extra cache data to eeprom
            If Not ReadWriteZiKu(0, 9, ZK.Other_Addr, 1) Then WorkNum = 0 : Exit Sub
            If ZK.WritingLang Then
                Define_APC615.ProgressBar.Value = 10
            Else
                Define_APC615.ProgressBar.Value = 15
            End If
        ElseIf ZK.WriteOther Then
            If Not ReadWriteZiKu(0, 9, ZK.Other_Addr, 0) Then WorkNum = 0 : Exit Sub   'up extra cache data to eeprom
            If Not ReadWriteZiKu(0, 9, ZK.Other_Addr, 1) Then WorkNum = 0 : Exit Sub
        End If
    End Sub

    Public Sub WriteFlashZK()
        Dim n1 As UInt16
        ' Builds ZK.ByteNum at 48 hex characters per glyph, in the table order the codes use. It
        ' writes the buffer with function 10 to 134471680, the address ClrFlashZK starts from,
        ' then sends a function 9 request with length 2.
        If ZK.WriteChinese Then

            ZK.ByteNum = ""
            ' Starting at &H101 skips the first 256 ZK.StrWord characters, so the upload begins
            ' with position 257.
            For n1 = &H101 To Len(ZK.StrWord)
                ZK.ByteNum = ZK.ByteNum & GetZiku(AscW(Mid$(ZK.StrWord, n1, 1)))
            Next
            For n1 = 1 To Len(ZK.OtherStrWord)
                ZK.ByteNum = ZK.ByteNum & GetZiku(AscW(Mid$(ZK.OtherStrWord, n1, 1)))
            Next
            For n1 = 1 To Len(ZK.LabelStrWord)
                ZK.ByteNum = ZK.ByteNum & GetZiku(AscW(Mid$(ZK.LabelStrWord, n1, 1)))
            Next
            If ZK.WritingLang Then
                Define_APC615.ProgressBar.Value = 15
            Else
                Define_APC615.ProgressBar.Value = 30
            End If
            ' ZK.WritingZK lets ReadWriteZiKu move the progress bar during this upload and is
            ' cleared on both outcomes.
            ZK.WritingZK = True
            If Not ReadWriteZiKu(0, 10, 134471680, Len(ZK.ByteNum), ZK.ByteNum) Then
                MsgBox(Info(ParaSet_APC615.info_Text.写入数据失败))
                ZK.WriteChineseFail = True : ZK.WritingZK = False : WorkNum = 0 : Exit Sub '传输汉字库数据
            End If
            ZK.WritingZK = False
            If Not ReadWriteZiKu(0, 9, 134471680, 2) Then WorkNum = 0 : Exit Sub
            If ZK.WritingLang Then
                Define_APC615.ProgressBar.Value = 42
            Else
                Define_APC615.ProgressBar.Value = 70
            End If
        ElseIf ZK.WriteOther Then
            ' Sends whatever ZK.ByteNum already holds; this branch does not build it.
            If Not ReadWriteZiKu(0, 10, ZK.Other_Addr, Len(ZK.ByteNum), ZK.ByteNum) Then
                MsgBox(Info(ParaSet_APC615.info_Text.写入数据失败))
                WorkNum = 0
                Exit Sub
            End If
            If Not ReadWriteZiKu(0, 9, ZK.Other_Addr, 2) Then WorkNum = 0 : Exit Sub
        End If
        ZK.ByteNum = ""
    End Sub

    Public Sub WriteUcode()

        ' The header is three four-digit hex counts, 6 bytes in all: the lengths of
        ' ZK.OtherStrWord, ZK.OtherStrAsc and ZK.LabelStrWord, written at ZK.ChineseUcode_Addr +
        ' 2.
        ZK.ByteNum = Mid$(Hex$(Len(ZK.OtherStrWord) + 65536), 2, 4) + _
                Mid$(Hex$(Len(ZK.OtherStrAsc) + 65536), 2, 4) + _
                Mid$(Hex$(Len(ZK.LabelStrWord) + 65536), 2, 4)
        Dim ZiKuIndex As UInt16
        ' ZiKuIndex is 2 on both branches; the flag only adds the ReadWriteData call with function
        ' 6.
        If ZK.WStrWordUcodeFlag Then
            ZiKuIndex = 2
            ReadWriteData(0, 6, ZK.ChineseUcode_Addr, Len(ZK.StrWord), 0)
        Else
            ZiKuIndex = 2
        End If
        If ZK.WritingLang Then
            Define_APC615.ProgressBar.Value = 44
        Else
            Define_APC615.ProgressBar.Value = 80
        End If
        If Not ReadWriteZiKu(0, 10, ZK.ChineseUcode_Addr + ZiKuIndex, Len(ZK.ByteNum), ZK.ByteNum) Then
            MsgBox(Info(ParaSet_APC615.info_Text.写入数据失败))
            WorkNum = 0
            Exit Sub
        End If
        If ZK.WritingLang Then
            Define_APC615.ProgressBar.Value = 46
        Else
            Define_APC615.ProgressBar.Value = 85
        End If
        ' Unicode entries take 2 bytes each and start at offset 8, just after the header at 2 to
        ' 7. With the flag the whole list is rewritten; without it the ZK.StrWord entries are
        ' skipped, so 500 of them put the rest at 500 * 2 + 8 = 1008.
        If ZK.WStrWordUcodeFlag Then
            ZK.ByteNum = ZK.StrWordUcode + ZK.OtherStrWordUcode + ZK.LabelStrWordUcode
            ZiKuIndex = 8
        Else
            ZK.ByteNum = ZK.OtherStrWordUcode + ZK.LabelStrWordUcode
            ZiKuIndex = Len(ZK.StrWord) * 2 + 8
        End If
        ' Nothing is sent when there are no entries to write.
        If Len(ZK.ByteNum) > 0 Then
            If Not ReadWriteZiKu(0, 10, ZK.ChineseUcode_Addr + ZiKuIndex, Len(ZK.ByteNum), ZK.ByteNum) Then
                MsgBox(Info(ParaSet_APC615.info_Text.写入数据失败))
                WorkNum = 0
                Exit Sub
            End If
        End If
        If ZK.WritingLang Then
            Define_APC615.ProgressBar.Value = 50
        Else
            Define_APC615.ProgressBar.Value = 90
        End If
        ' Cleared so later calls write only the entries after ZK.StrWord's.
        ZK.WStrWordUcodeFlag = False
        APC.Common.ComCmd.ReadUcode = True
    End Sub

    ''' <summary>
    ''' Writes ZK.MenuString to the device from ZK.MainotherString_Addr in 2048-byte pages. First it
    ''' sends a function 9 pair (length 0, then 1) for every page the text touches, then the text
    ''' itself with function 10, a full page being 4096 hex characters. Any failure sets WorkNum to
    ''' 0, enables APC615Frm_Translate.Button2 again and stops.
    ''' </summary>
    Public Sub WriteFlashString()
        Dim i, n1 As Integer
        ZK.ByteNum = ZK.MenuString
        ' n1 counts full 2048-byte pages, at two hex characters per byte. Example: 10000
        ' characters are 5000 bytes, so n1 = 2, leaving 1808 characters for a partial page at
        ' ZK.MainotherString_Addr + 4096.
        n1 = Len(ZK.ByteNum) \ 2 \ 2048
        ' VB evaluates / before Mod, so this tests whether the byte count is a whole number of
        ' pages; if not, page n1 is also handled for the remainder.
        If Len(ZK.ByteNum) / 2 Mod 2048 = 0 Then
            For i = 0 To n1 - 1
                If Not ReadWriteZiKu(0, 9, ZK.MainotherString_Addr + i * 2048, 0) Then
                    WorkNum = 0
                    APC615Frm_Translate.Button2.Enabled = True
                    Exit Sub
                End If
                If Not ReadWriteZiKu(0, 9, ZK.MainotherString_Addr + i * 2048, 1) Then
                    WorkNum = 0
                    APC615Frm_Translate.Button2.Enabled = True
                    Exit Sub      '将第一类的字库数据写入FALSH
                End If
                ' Page requests move the bar from 50 to 55 and the data writes from 57 to 97.
                Define_APC615.ProgressBar.Value = 50 + CInt((5 * i) / n1)
            Next
        Else
            For i = 0 To n1 - 1
                If Not ReadWriteZiKu(0, 9, ZK.MainotherString_Addr + i * 2048, 0) Then
                    WorkNum = 0
                    APC615Frm_Translate.Button2.Enabled = True
                    Exit Sub
                End If
                If Not ReadWriteZiKu(0, 9, ZK.MainotherString_Addr + i * 2048, 1) Then
                    WorkNum = 0
                    APC615Frm_Translate.Button2.Enabled = True
                    Exit Sub      '将第一类的字库数据写入FALSH
                End If
                Define_APC615.ProgressBar.Value = 50 + CInt((5 * i) / n1)
            Next
            If Not ReadWriteZiKu(0, 9, ZK.MainotherString_Addr + n1 * 2048, 0) Then
                WorkNum = 0
                APC615Frm_Translate.Button2.Enabled = True
                Exit Sub
            End If
            If Not ReadWriteZiKu(0, 9, ZK.MainotherString_Addr + n1 * 2048, 1) Then
                WorkNum = 0
                APC615Frm_Translate.Button2.Enabled = True
                Exit Sub      '将第一类的字库数据写入FALSH
            End If
        End If
        If Len(ZK.ByteNum) / 2 Mod 2048 = 0 Then
            For i = 0 To n1 - 1
                If Not ReadWriteZiKu(0, 10, CUInt(ZK.MainotherString_Addr + i * 2048), &H1000, ZK.ByteNum.Substring(i * 4096, 4096)) Then      '将第一类的字库数据写入FALSH
                    MsgBox(Info(ParaSet_APC615.info_Text.写入数据失败))
                    APC615Frm_Translate.Button2.Enabled = True
                    WorkNum = 0
                    Exit Sub      '将第一类的字库数据写入FALSH
                End If
                Define_APC615.ProgressBar.Value = 57 + CInt((40 * i) / n1)
            Next
        Else
            For i = 0 To n1 - 1
                If Not ReadWriteZiKu(0, 10, CUInt(ZK.MainotherString_Addr + i * 2048), &H1000, ZK.ByteNum.Substring(i * 4096, 4096)) Then      '将第一类的字库数据写入FALSH
                    MsgBox(Info(ParaSet_APC615.info_Text.写入数据失败))
                    APC615Frm_Translate.Button2.Enabled = True
                    WorkNum = 0
                    Exit Sub      '将第一类的字库数据写入FALSH
                End If
                Define_APC615.ProgressBar.Value = 57 + CInt((40 * i) / n1)
            Next
            ' The partial page gets Len Mod 4096 characters, the same count as the Substring left
            ' after n1 full pages.
            If Not ReadWriteZiKu(0, 10, ZK.MainotherString_Addr + n1 * 2048, Len(ZK.ByteNum) Mod 4096, ZK.ByteNum.Substring(n1 * 4096, Len(ZK.ByteNum) - n1 * 4096)) Then      '将第一类的字库数据写入FALSH
                MsgBox(Info(ParaSet_APC615.info_Text.写入数据失败))
                APC615Frm_Translate.Button2.Enabled = True
                WorkNum = 0
                Exit Sub      '将第一类的字库数据写入FALSH
            End If
        End If

        ' When a language write is under way, this is its last step: the bar reaches 100, the
        ' completion message shows and ZK.WritingLang is cleared.
        If ZK.WritingLang Then
            Define_APC615.ProgressBar.Value = 100
            MsgBox(Info(ParaSet_APC615.info_Text.模块配置写入完成))
            ZK.WritingLang = False
            APC615Frm_Translate.Button2.Enabled = True
        End If
        ZK.ByteNum = ""

    End Sub

    ''' <summary>
    ''' Returns the 24-byte glyph for a UTF-16 code as 48 hex digits, read from hzk12f.dat in the
    ''' startup folder and rearranged bit by bit. Codes below &amp;H3000, codes past the end of the
    ''' file and a missing file give all zeros, the last also showing a message. The file is read
    ''' whole on every call.
    ''' </summary>
    Function GetZiku(ByVal StrUcode As UInt16) As String
        Dim buffer() As Byte
        Dim path As String
        Dim HighByte, LowByte As Byte
        Dim Znum As Integer = 0
        Dim k As UInt32
        Dim dot(0 To 23) As Byte
        Dim i As Byte
        Dim j As Long
        Dim sb As New System.Text.StringBuilder
        Dim tmp1(0 To 47) As String
        Dim tmp2(0 To 47) As String

        HighByte = (StrUcode And 65280) / 256          '((得到ucode的高字节)
        LowByte = StrUcode And 255                 '（得到ucode的低字节)
        If StrUcode < &H3000 Then
            GetZiku = "000000000000000000000000000000000000000000000000"
            Exit Function
        End If
        ' Glyphs are stored from code &H3000 on, 24 bytes each: code &H3001 starts at byte 24.
        k = (StrUcode - &H3000) * 24
        path = System.Windows.Forms.Application.StartupPath & "\hzk12f.dat"
        If IO.File.Exists(path) Then
            Dim sf As New IO.FileStream(path, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            j = sf.Length
            ReDim buffer(0 To j - 1)

            sf.Read(buffer, 0, buffer.Length)
            sf.Close()
            If k >= buffer.Length Then
                GetZiku = "000000000000000000000000000000000000000000000000"
                Exit Function
            End If
        Else
            MsgBox(Info(ParaSet_APC615.info_Text.缺少字库文件_请与厂家联系))
            GetZiku = "000000000000000000000000000000000000000000000000"
            Exit Function
        End If
        Dim sdot(0 To 23) As Byte
        Znum = 0
        For Znum = 0 To 23
            dot(Znum) = buffer(k + Znum)
        Next

        ' The source is read as twelve two-byte rows, row r at dot(2r) and dot(2r+1), with eight
        ' columns in the first byte and four in the top of the second. Output byte c (0 to 11)
        ' takes column c from rows 5 down to 0 into bits 7 to 2; the multiply by 4 leaves bits 1
        ' and 0 empty.
        For i = 0 To 7
            sdot(i) = 0
            For j = 0 To 5
                sdot(i) = sdot(i) * 2 + (dot((5 - j) * 2) And (2 ^ (7 - i))) / (2 ^ (7 - i))
            Next j
            sdot(i) = sdot(i) * 4
        Next i
        For i = 8 To 11
            sdot(i) = 0
            For j = 0 To 5
                sdot(i) = sdot(i) * 2 + (dot((5 - j) * 2 + 1) And (2 ^ (15 - i))) / (2 ^ (15 - i))
            Next j
            sdot(i) = sdot(i) * 4
        Next i
        ' Output bytes 12 to 23 take column c - 12 from rows 11 down to 6 into bits 5 to 0, with
        ' no shift.
        For i = 12 To 19
            sdot(i) = 0
            For j = 0 To 5
                sdot(i) = sdot(i) * 2 + (dot((3 - j) * 2 + 16) And (2 ^ (19 - i))) / (2 ^ (19 - i))
            Next j
        Next i
        For i = 20 To 23
            sdot(i) = 0
            For j = 0 To 5
                sdot(i) = sdot(i) * 2 + (dot((3 - j) * 2 + 17) And (2 ^ (27 - i))) / (2 ^ (27 - i))
            Next j
        Next i
        ' Hex gives a single digit below 16, so a leading 0 keeps two digits per byte and 48 in
        ' all.
        For i = 0 To 23
            If Len(Hex(sdot(i))) = 1 Then
                sb.Append("0" & Hex(sdot(i)))
            ElseIf Len(Hex(sdot(i))) = 2 Then
                sb.Append(Hex(sdot(i)))
            End If
        Next
        Return sb.ToString
    End Function
End Module

' Stand-in for the APC615 controller, for trying and testing the program without the device.
' It listens on 127.0.0.1 at a TCP port and answers Modbus RTU frames carried raw over TCP
' (functions 3, 5, 6, 9 and 10), from a register map loaded from a text file.
' Usage: ControllerStub.exe <port> [mapfile]   (mapfile defaults to example.txt beside the exe)
Module Program

    Const EventCountReg As Integer = 224      ' JianKongAddr 48 + 历史记录条数 176
    Const EventStartReg As Integer = 10000    ' &H2710, five registers per record
    Const EventMax As Integer = 398
    Const FlashBase As Long = &H8000000L
    Const FlashPage As Integer = 2048

    Dim Regs(65535) As Integer
    Dim Coils As New Dictionary(Of Integer, Boolean)
    Dim Flash As New Dictionary(Of Long, Byte)

    Function Main(ByVal args() As String) As Integer
        Dim Out As New StreamWriter(Console.OpenStandardOutput())
        Out.AutoFlush = True
        Console.SetOut(Out)

        Dim Port As Integer = 5020
        If args.Length > 0 Then Port = CInt(args(0))
        Dim MapFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "example.txt")
        If args.Length > 1 Then MapFile = args(1)

        Try
            LoadMap(MapFile)
        Catch ex As Exception
            Console.Error.WriteLine("cannot load " & MapFile & ": " & ex.Message)
            Return 1
        End Try

        Dim Listener As New TcpListener(IPAddress.Loopback, Port)
        Listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & Port)

        Do
            Dim Client As TcpClient = Listener.AcceptTcpClient()
            Try
                Serve(Client)
            Catch ex As Exception
                Console.Error.WriteLine("connection ended: " & ex.Message)
            End Try
            Try
                Client.Close()
            Catch
            End Try
        Loop
    End Function

    ' ---- register map file ----

    Sub LoadMap(ByVal FileName As String)
        Dim LineNo As Integer = 0
        For Each RawLine As String In File.ReadAllLines(FileName)
            LineNo += 1
            Dim L As String = RawLine
            Dim P As Integer = L.IndexOf("#"c)
            If P >= 0 Then L = L.Substring(0, P)
            L = L.Trim()
            If L = "" Then Continue For
            Dim F() As String = L.Split(New Char() {" "c, Chr(9)}, StringSplitOptions.RemoveEmptyEntries)
            Try
                If F(0).ToLower() = "event" Then
                    AddEvent(Num(F(1)), Num(F(2)), Num(F(3)), Num(F(4)), Num(F(5)), Num(F(6)), Num(F(7)), Num(F(8)))
                Else
                    ' "register v1 v2 ..." sets consecutive registers.
                    For I As Integer = 1 To F.Length - 1
                        Regs(Num(F(0)) + I - 1) = Num(F(I)) And &HFFFF
                    Next
                End If
            Catch ex As Exception
                Console.Error.WriteLine(FileName & " line " & LineNo & " skipped: " & RawLine)
            End Try
        Next
    End Sub

    Function Num(ByVal S As String) As Integer
        If S.StartsWith("&H", StringComparison.OrdinalIgnoreCase) Then Return Convert.ToInt32(S.Substring(2), 16)
        Return Integer.Parse(S)
    End Function

    Sub AddEvent(ByVal EvType As Integer, ByVal Item As Integer, ByVal Yy As Integer, ByVal Mm As Integer, ByVal Dd As Integer, ByVal Hh As Integer, ByVal Mi As Integer, ByVal Ss As Integer)
        Dim N As Integer = Regs(EventCountReg)
        If N >= EventMax Then Exit Sub
        Dim R As Integer = EventStartReg + N * 5
        Regs(R) = EvType
        Regs(R + 1) = Item
        Regs(R + 2) = ((Yy And &HFF) << 8) Or (Mm And &HFF)
        Regs(R + 3) = ((Dd And &HFF) << 8) Or (Hh And &HFF)
        Regs(R + 4) = ((Mi And &HFF) << 8) Or (Ss And &HFF)
        Regs(EventCountReg) = N + 1
    End Sub

    ' ---- connection and framing ----

    Sub Serve(ByVal Client As TcpClient)
        Dim S As NetworkStream = Client.GetStream()
        Dim Buf As New List(Of Byte)
        Dim Chunk(4095) As Byte
        Do
            Dim N As Integer = S.Read(Chunk, 0, Chunk.Length)
            If N <= 0 Then Exit Do
            For I As Integer = 0 To N - 1
                Buf.Add(Chunk(I))
            Next
            Do
                If Buf.Count < 2 Then Exit Do
                Dim FLen As Integer
                Select Case Buf(1)
                    Case 3, 5, 6
                        FLen = 8
                    Case 9
                        FLen = 10
                    Case 10
                        If Buf.Count < 7 Then Exit Do
                        FLen = 9 + Buf(6)
                    ' An unknown function code clears the buffer and gets no reply, unlike a
                    ' standard Modbus slave, which answers with an illegal-function exception.
                    Case Else
                        Buf.Clear()     ' unknown function: no answer
                        Exit Do
                End Select
                If Buf.Count < FLen Then Exit Do
                Dim Frame() As Byte = Buf.GetRange(0, FLen).ToArray()
                Dim C As Integer = Crc16(Frame, FLen - 2)
                If Frame(FLen - 2) <> (C And &HFF) OrElse Frame(FLen - 1) <> (C >> 8) Then
                    Buf.Clear()         ' bad CRC: no answer, drop what was buffered
                    Exit Do
                End If
                Buf.RemoveRange(0, FLen)
                ' Byte 0, the slave address, is never checked: every well-formed frame is
                ' answered, echoing that address, while a Modbus slave answers only its own
                ' address and never replies to broadcast address 0.
                Dim Reply() As Byte = Handle(Frame)
                If Reply IsNot Nothing Then S.Write(Reply, 0, Reply.Length)
            Loop
        Loop
    End Sub

    Function Crc16(ByVal B() As Byte, ByVal Count As Integer) As Integer
        Dim Crc As Integer = &HFFFF
        For I As Integer = 0 To Count - 1
            Crc = Crc Xor B(I)
            For K As Integer = 1 To 8
                If (Crc And 1) <> 0 Then
                    Crc = (Crc >> 1) Xor &HA001
                Else
                    Crc = Crc >> 1
                End If
            Next
        Next
        Return Crc
    End Function

    ' Appends the CRC (low byte first) to the first Count bytes of B.
    Function WithCrc(ByVal B() As Byte, ByVal Count As Integer) As Byte()
        Dim R(Count + 1) As Byte
        Array.Copy(B, R, Count)
        Dim C As Integer = Crc16(R, Count)
        R(Count) = CByte(C And &HFF)
        R(Count + 1) = CByte(C >> 8)
        Return R
    End Function

    ' ---- functions ----

    Function Handle(ByVal F() As Byte) As Byte()
        Select Case F(1)
            Case 3
                Dim Start As Integer = (CInt(F(2)) << 8) Or F(3)
                ' Any count is served, with zeros past register 65535, where a Modbus slave
                ' refuses a count above 125 or an out-of-range address with an exception; R(2)
                ' keeps only the low 8 bits of the byte count.
                Dim Count As Integer = (CInt(F(4)) << 8) Or F(5)
                Dim R(3 + Count * 2 - 1) As Byte
                R(0) = F(0)
                R(1) = 3
                R(2) = CByte((Count * 2) And &HFF)
                For I As Integer = 0 To Count - 1
                    Dim V As Integer = 0
                    If Start + I <= 65535 Then V = Regs(Start + I)
                    R(3 + I * 2) = CByte(V >> 8)
                    R(4 + I * 2) = CByte(V And &HFF)
                Next
                Return WithCrc(R, R.Length)

            Case 5
                Dim Coil As Integer = (CInt(F(2)) << 8) Or F(3)
                Dim Value As Integer = (CInt(F(4)) << 8) Or F(5)
                ' Any value but &HFF00 turns the coil off; a Modbus slave accepts only &HFF00 and
                ' &H0000 and answers other values with an illegal-data-value exception.
                Dim IsOn As Boolean = (Value = &HFF00)
                Coils(Coil) = IsOn
                If Coil >= 20 AndAlso Coil <= 29 Then
                    ' remote output 1..10 shows in register 38 bits 2..11
                    Dim Mask As Integer = 1 << (Coil - 20 + 2)
                    If IsOn Then
                        Regs(38) = Regs(38) Or Mask
                    Else
                        Regs(38) = Regs(38) And (Not Mask) And &HFFFF
                    End If
                End If
                Console.WriteLine("fn5 coil " & Coil & " = " & IIf(IsOn, "ON", "OFF"))
                Return F

            Case 6
                Dim Reg As Integer = (CInt(F(2)) << 8) Or F(3)
                Dim Value As Integer = (CInt(F(4)) << 8) Or F(5)
                Regs(Reg) = Value
                If Reg = EventCountReg AndAlso Value = 0 Then
                    For I As Integer = EventStartReg To EventStartReg + EventMax * 5 - 1
                        Regs(I) = 0
                    Next
                End If
                Console.WriteLine("fn6 reg " & Reg & " = " & Value)
                Return F

            Case 9
                Dim Addr As Long = ByteAddr(F)
                Dim Cmd As Integer = (CInt(F(6)) << 8) Or F(7)
                If Cmd = 1 Then
                    For I As Long = Addr To Addr + FlashPage - 1
                        Flash(I) = &HFF
                    Next
                End If
                Console.WriteLine("fn9 flash &H" & Hex(Addr) & " cmd " & Cmd)
                Return F

            Case 10
                Dim Addr As Long = ByteAddr(F)
                Dim N As Integer = F(6)
                If Addr >= FlashBase Then
                    For I As Integer = 0 To N - 1
                        Flash(Addr + I) = F(7 + I)
                    Next
                    Console.WriteLine("fn10 addr &H" & Hex(Addr) & " bytes " & N)
                Else
                    Dim Touched As New List(Of Integer)
                    For I As Integer = 0 To N - 1
                        Dim D As Long = Addr + I - 20000
                        Dim Reg As Long = 20000 + CLng(Math.Floor(D / 2.0))
                        If Reg < 0 OrElse Reg > 65535 Then Continue For
                        If (D And 1) = 0 Then
                            Regs(Reg) = (Regs(Reg) And &HFF) Or (CInt(F(7 + I)) << 8)
                        Else
                            Regs(Reg) = (Regs(Reg) And &HFF00) Or F(7 + I)
                        End If
                        If Not Touched.Contains(Reg) Then Touched.Add(Reg)
                    Next
                    For Each Reg As Integer In Touched
                        Console.WriteLine("fn10 reg " & Reg & " = " & Regs(Reg))
                    Next
                End If
                Dim R(6) As Byte
                Array.Copy(F, R, 7)
                Return WithCrc(R, 7)
        End Select
        Return Nothing
    End Function

    Function ByteAddr(ByVal F() As Byte) As Long
        Return (CLng(F(2)) << 24) Or (CLng(F(3)) << 16) Or (CLng(F(4)) << 8) Or F(5)
    End Function

End Module

Imports System.Net
Imports System.Net.Sockets
Imports APC.Common

''' <summary>Label encoding, failed exchanges, the password and the glyph layout.</summary>
Public Class RuleTests
    Implements IDisposable

    Public Sub New()
        ' Reset runs before each test and StopStub after; PasswordIsChecked starts the controller
        ' itself, while the socket tests connect to their own listener.
        Controller.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Controller.StopStub()
    End Sub

    <Theory>
    <InlineData("Pump 1")>
    <InlineData("Oil 油位 2")>
    <InlineData("油A")>
    Public Sub LabelSurvivesConversionAAndB(ByVal Label As String)
        ' string_Conversion_A encodes the label into IndataValue of entries 34 to 43; copying
        ' those values to ModValue acts as a write and read-back before string_Conversion_B
        ' decodes them.
        WriteZiKu(Label, True)
        string_Conversion_A(Label, BigConfig_2000, 34)
        For I As Integer = 34 To 43
            BigConfig_2000.ConfigList(I).ModValue = BigConfig_2000.ConfigList(I).IndataValue
        Next
        Assert.Equal(Label, string_Conversion_B(BigConfig_2000, 34))
        ' Only characters with code 250 or above go to LabelStrWord, each once, so "Pump 1" leaves
        ' it empty and "油A" gives "油".
        Assert.Equal(String.Concat(Label.Where(Function(c) AscW(c) >= 250).Distinct()), ZK.LabelStrWord)
    End Sub

    ''' <summary>A listener on a free port that answers each frame with Reply(frame), or nothing.</summary>
    Private Shared Function FakeController(ByVal Reply As Func(Of Byte(), Byte())) As Integer
        ' Port 0 lets the system pick a free port, which is returned; one client is served, each
        ' 8-byte frame gets Reply's bytes, and the listener stops when the client closes or a read
        ' throws.
        Dim L As New TcpListener(IPAddress.Loopback, 0)
        L.Start()
        Dim T As New Threading.Thread(Sub()
                                          Try
                                              Using C As TcpClient = L.AcceptTcpClient()
                                                  Dim S = C.GetStream()
                                                  Dim Frame(7) As Byte
                                                  Do While S.Read(Frame, 0, 8) > 0
                                                      Dim R = Reply(Frame)
                                                      If R IsNot Nothing Then S.Write(R, 0, R.Length)
                                                  Loop
                                              End Using
                                          Catch
                                          End Try
                                          L.Stop()
                                      End Sub)
        ' The thread is a background thread, so a listener still waiting cannot keep the test
        ' process alive.
        T.IsBackground = True
        T.Start()
        Return CType(L.LocalEndpoint, IPEndPoint).Port
    End Function

    Private Shared Sub AssertExchangeFails()
        Dim W = Diagnostics.Stopwatch.StartNew()
        ' A one-register read at 141 must fail, set ComData_Err and release Com_Hold within 5
        ' seconds, so both a bad reply and a missing reply end in bounded time.
        Assert.False(ReadWriteData(1, 3, 141, 1, 0))
        Assert.True(ComData_Err)
        Assert.False(Com_Hold)
        Assert.InRange(W.ElapsedMilliseconds, 0L, 5000L)
    End Sub

    <Fact>
    Public Sub ReplyWithWrongCrcFails()
        ' A well-formed reading of 1500 whose CRC bytes are swapped.
        Dim Good = New Byte() {1, 3, 2, &H5, &HDC}
        ' The CRC is accumulated from &HFF &HFF over the five bytes; the assert ensures that
        ' swapping the two CRC bytes really changes the frame.
        CRCH = &HFF : CRCL = &HFF
        For Each B In Good : Calc_CRC(B) : Next
        Assert.NotEqual(CRCL, CRCH)
        Dim Bad = Good.Concat({CRCH, CRCL}).ToArray()
        Connect(FakeController(Function(F) Bad))
        AssertExchangeFails()
    End Sub

    <Fact>
    Public Sub SilentControllerFails()
        Connect(FakeController(Function(F) Nothing))
        AssertExchangeFails()
    End Sub

    <Theory>
    <InlineData("1111", 0)>
    <InlineData(Nothing, 2)>
    <InlineData("1234", 1)>
    Public Sub PasswordIsChecked(ByVal Typed As String, ByVal Expected As Integer)
        Controller.Start()
        ' R starts at 99, so a call that never assigns it cannot pass as a valid result.
        Dim R As Byte = 99
        ' Typed is the dialog's input: a wrong password gives 0, no input gives 2, and 1234 gives
        ' 1 and stores ModPassword, which otherwise stays 0.
        WithDialogs(Sub() R = ReadModulePassword(), Typed)
        Assert.Equal(Expected, CInt(R))
        Assert.Equal(If(Expected = 1, 1234US, 0US), ModPassword)
    End Sub

    <Fact>
    Public Sub GlyphLayoutFollowsItsDocumentation()
        Dim Glyph(23) As Byte
        ' A fixed seed keeps the glyph the same on every run.
        Call New Random(615).NextBytes(Glyph)
        ' Expected per GetZiku's comment: source row r is bytes 2r, 2r+1, leftmost pixel in bit 7;
        ' output byte c holds column c of rows 0-5 (row r in bit r+2), byte 12+c rows 6-11 (bit r-6).
        Dim Pixel = Function(R As Integer, C As Integer) If(C < 8, (Glyph(2 * R) >> (7 - C)) And 1, (Glyph(2 * R + 1) >> (15 - C)) And 1)
        Dim Expected As New Text.StringBuilder
        For Half As Integer = 0 To 1
            For C As Integer = 0 To 11
                Dim B As Integer = 0
                For R As Integer = Half * 6 To Half * 6 + 5
                    B = B Or (Pixel(R, C) << If(Half = 0, R + 2, R - 6))
                Next
                ' Each output byte becomes two hex digits, 24 bytes in all, so the expected string
                ' has 48 characters.
                Expected.Append(B.ToString("X2"))
            Next
        Next
        Dim Path As String = Application.StartupPath & "\hzk12f.dat"
        ' Any existing font file is kept in memory and written back afterwards.
        Dim Original As Byte() = If(IO.File.Exists(Path), IO.File.ReadAllBytes(Path), Nothing)
        Try
            IO.File.WriteAllBytes(Path, Glyph)
            ' With the file holding this one glyph, code &H3000 returns it, and &H2FFF returns all
            ' zeros.
            Assert.Equal(Expected.ToString(), GetZiku(&H3000))
            Assert.Equal(New String("0"c, 48), GetZiku(&H2FFF))
        Finally
            If Original Is Nothing Then IO.File.Delete(Path) Else IO.File.WriteAllBytes(Path, Original)
        End Try
    End Sub
End Class

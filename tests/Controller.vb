Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports APC.Common

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The controller stand-in, started fresh per test, and the program's link to it; plus a helper
''' that answers the modal boxes a step may show.
''' </summary>
Friend Module Controller
    Private Proc As Process
    Private ReadOnly Output As New List(Of String)

    ''' <summary>Kills the previous stand-in, starts one on a free port and opens the link to it.</summary>
    Public Sub Start()
        StopStub()
        Static Hooked As Boolean
        If Not Hooked Then AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() StopStub()
        Hooked = True
        Dim L As New TcpListener(IPAddress.Loopback, 0)
        L.Start()
        Dim Port As Integer = CType(L.LocalEndpoint, IPEndPoint).Port
        L.Stop()
        SyncLock Output
            Output.Clear()
        End SyncLock
        Dim Psi As New ProcessStartInfo("mono", "ControllerStub.exe " & Port & " example.txt")
        Psi.WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory
        Psi.UseShellExecute = False
        Psi.RedirectStandardOutput = True
        Proc = New Process With {.StartInfo = Psi}
        AddHandler Proc.OutputDataReceived, Sub(s, e)
                                                If e.Data IsNot Nothing Then SyncLock Output : Output.Add(e.Data) : End SyncLock
                                            End Sub
        Proc.Start()
        Proc.BeginOutputReadLine()
        If Not WaitFor(Function(x) x.StartsWith("listening on"), 20000) Then Throw New Exception("stand-in did not start")
        Connect(Port)
    End Sub

    ''' <summary>Opens the program's link to the Host setting at Port and resets the program's global state.</summary>
    Public Sub Connect(ByVal Port As Integer)
        If COM IsNot Nothing Then
            Try : COM.Close() : Catch : End Try
        End If
        COM = New ComLink(ComType.TCP_IP, "", 0, Global.APC615.My.MySettings.Default.Host, Port)
        Reset()
    End Sub

    ''' <summary>Fresh configuration blocks and readings, no request pending, no link error.</summary>
    Public Sub Reset()
        Com_Err = False
        ComData_Err = False
        Com_Hold = False
        ComCmd = New _ComCmd
        Language = _Language.Chinese
        CreateConfigBlocks()
        ProgressBar = New ToolStripProgressBar
        ModPassword = 0
        RemoteContorlFlag = 1
        ReadModdataCount = 0
        Array.Clear(RealTimeData, 0, RealTimeData.Length)
        Array.Clear(BitData, 0, BitData.Length)
        ZK.StrWord = "" : ZK.StrWordUcode = "" : ZK.OtherStrWord = "" : ZK.OtherStrWordUcode = ""
        ZK.OtherStrAsc = "" : ZK.OtherStrAscUcode = "" : ZK.LabelStrWord = "" : ZK.LabelStrWordUcode = ""
        ZK.ZK_Num_HZ = 0 : ZK.ZK_Num_OHZ = 0 : ZK.ZK_Num_OASC = 0 : ZK.ZK_Num_Label = 0
        ZK.WStrWordUcodeFlag = False : ZK.ByteNum = "" : ZK.MenuString = ""
        ZK.WriteChinese = False : ZK.WritingLang = False : ZK.WriteChineseFail = False : ZK.WriteZiKuFlag = True
    End Sub

    Public Sub StopStub()
        If Proc IsNot Nothing Then
            Try
                If Not Proc.HasExited Then Proc.Kill()
                Proc.WaitForExit(5000)
            Catch
            End Try
            Proc = Nothing
        End If
    End Sub

    ''' <summary>The "fnN ..." lines the stand-in printed so far (the writes it took).</summary>
    Public Function Writes() As List(Of String)
        SyncLock Output
            Return Output.Where(Function(x) x.StartsWith("fn")).ToList()
        End SyncLock
    End Function

    ''' <summary>Waits, with a timeout, for a line of the stand-in's output.</summary>
    Public Function WaitFor(ByVal Match As Func(Of String, Boolean), Optional ByVal TimeoutMs As Integer = 5000) As Boolean
        Dim W As Stopwatch = Stopwatch.StartNew()
        Do
            SyncLock Output
                If Output.Any(Match) Then Return True
            End SyncLock
            If W.ElapsedMilliseconds > TimeoutMs Then Return False
            Threading.Thread.Sleep(20)
        Loop
    End Function

    ''' <summary>Waits for the given write line, then a little more for any stray one.</summary>
    Public Function WritesAfter(ByVal Expected As String) As List(Of String)
        WaitFor(Function(x) x = Expected)
        Threading.Thread.Sleep(300)
        Return Writes()
    End Function

    ''' <summary>Runs step N of the cycle.</summary>
    Public Sub RunStep(ByVal N As Integer)
        WorkNum = CByte(N - 1)
        MainWork_APC615()
    End Sub

    ''' <summary>
    ''' Runs Work with a WinForms timer on this thread that answers what becomes modal: the
    ''' password dialog gets Password (or Cancel when Nothing) and a message box is closed, its
    ''' text recorded and returned. Gives up (and fails) after TimeoutMs.
    ''' </summary>
    Public Function WithDialogs(ByVal Work As Action, Optional ByVal Password As String = Nothing) As List(Of String)
        Dim Shown As New List(Of String)
        Dim T As New Timer With {.Interval = 50}
        AddHandler T.Tick, Sub()
                               For Each F As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If TypeOf F Is InPW Then
                                       Dim P As InPW = DirectCast(F, InPW)
                                       If Password Is Nothing Then
                                           P.Button2.PerformClick()
                                       Else
                                           P.TextBox1.Text = Password
                                           P.Button1.PerformClick()
                                       End If
                                   ElseIf F.Modal OrElse F.GetType().Name.Contains("MessageBox") Then
                                       Shown.Add(BoxText(F))
                                       F.Close()
                                   End If
                               Next
                           End Sub
        T.Start()
        Try
            Work()
        Finally
            T.Stop()
            T.Dispose()
        End Try
        Return Shown
    End Function

    ''' <summary>The message of a box: its labels' text, or (Mono draws it) its private text field.</summary>
    Private Function BoxText(ByVal F As Form) As String
        Dim Texts As New List(Of String)
        For Each C As Control In F.Controls
            If Not TypeOf C Is ButtonBase AndAlso C.Text <> "" Then Texts.Add(C.Text)
        Next
        If Texts.Count = 0 Then
            For Each Fld As FieldInfo In F.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
                If Fld.FieldType Is GetType(String) AndAlso Fld.Name.ToLower().Contains("text") Then
                    Dim V As String = CStr(Fld.GetValue(F))
                    If V <> "" Then Texts.Add(V)
                End If
            Next
        End If
        Return String.Join(" ", Texts)
    End Function

    ''' <summary>Calls a private method of a form, e.g. its Timer1_Tick.</summary>
    Public Sub CallPrivate(ByVal Obj As Object, ByVal Name As String)
        Obj.GetType().GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Obj, New Object() {Obj, EventArgs.Empty})
    End Sub
End Module

Imports System.IO.Ports
Imports System.Net.Sockets

''' <summary>
''' The open link, with the SerialPort members the exchanges call, over a SerialPort or a TCP
''' connection.
''' </summary>
Friend Class ComLink
    Private Port As SerialPort
    Private Client As TcpClient

    ''' <summary>
    ''' Exactly one of Port and Client is set: ComType.TCP_IP opens a TcpClient, and every other
    ''' kind opens the serial port as 8 data bits, no parity, one stop bit. Each member below picks
    ''' its path by testing Port Is Nothing. A failed connect or open throws out of the constructor,
    ''' and OpenLink catches that and sets Com_Err.
    ''' </summary>
    Public Sub New(ByVal Kind As ComType, ByVal PortName As String, ByVal BaudRate As Integer, ByVal Host As String, ByVal TcpPort As Integer)
        If Kind = ComType.TCP_IP Then
            Client = New TcpClient(Host, TcpPort)
            ' Turns off Nagle buffering, so each short request frame goes out at once instead of
            ' waiting to be merged with later data.
            Client.NoDelay = True
        Else
            Port = New SerialPort(PortName, BaudRate, Parity.None, 8, StopBits.One)
            Port.Open()
        End If
    End Sub

    Public Property WriteTimeout As Integer
        Get
            Return If(Port Is Nothing, Client.SendTimeout, Port.WriteTimeout)
        End Get
        Set(ByVal value As Integer)
            If Port Is Nothing Then Client.SendTimeout = value Else Port.WriteTimeout = value
        End Set
    End Property

    Public Property ReadTimeout As Integer
        Get
            Return If(Port Is Nothing, Client.ReceiveTimeout, Port.ReadTimeout)
        End Get
        Set(ByVal value As Integer)
            If Port Is Nothing Then Client.ReceiveTimeout = value Else Port.ReadTimeout = value
        End Set
    End Property

    Public ReadOnly Property BytesToRead As Integer
        Get
            ' On TCP this counts the bytes already received and waiting. ReadWriteData polls it
            ' until the whole expected reply has arrived.
            Return If(Port Is Nothing, Client.Available, Port.BytesToRead)
        End Get
    End Property

    Public Sub DiscardOutBuffer()
        ' A TCP stream has no outgoing queue that can be dropped, so on TCP this does nothing.
        If Port IsNot Nothing Then Port.DiscardOutBuffer()
    End Sub

    Public Sub DiscardInBuffer()
        If Port IsNot Nothing Then
            Port.DiscardInBuffer()
        ElseIf Client.Available > 0 Then
            ' Drains only what has already arrived, in one read, so a late reply to an earlier
            ' request is not taken as the next reply. Bytes that arrive after the check stay in
            ' the stream.
            Dim Dropped(Client.Available - 1) As Byte
            Client.GetStream.Read(Dropped, 0, Dropped.Length)
        End If
    End Sub

    Public Sub Write(ByVal Buffer() As Byte, ByVal Offset As Integer, ByVal Count As Integer)
        If Port Is Nothing Then Client.GetStream.Write(Buffer, Offset, Count) Else Port.Write(Buffer, Offset, Count)
    End Sub

    Public Function Read(ByVal Buffer() As Byte, ByVal Offset As Integer, ByVal Count As Integer) As Integer
        ' Either stream may return fewer bytes than Count, which is why ReadWriteData keeps
        ' reading until its buffer is full.
        Return If(Port Is Nothing, Client.GetStream.Read(Buffer, Offset, Count), Port.Read(Buffer, Offset, Count))
    End Function

    Public Sub Close()
        If Port Is Nothing Then Client.Close() Else Port.Close()
    End Sub
End Class

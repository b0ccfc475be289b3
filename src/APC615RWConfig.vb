Imports APC.Common

''' <summary>
''' One block of the controller's configuration registers, e.g. New(Addr_Config_1100,
''' Config_1100.总数). ModValue is what the controller holds, IndataValue what the pages edit and
''' InitValue what the last ReadConfig found.
''' </summary>
Public Class APC615RWConfig
    Public Class ConfigValue
        Public ModValue As UInt16
        Public IndataValue As UInt16
        Public InitValue As UInt16
    End Class

    Public ConfigList() As ConfigValue
    Private StartAddr As UInt16

    Public Sub New(ByVal Address As UInt16, ByVal Count As Integer)
        StartAddr = Address
        ReDim ConfigList(Count - 1)
        For i As Integer = 0 To Count - 1
            ConfigList(i) = New ConfigValue
        Next
    End Sub

    ''' <summary>
    ''' Reads the block into ModValue.
    ''' </summary>
    Public Function ReadModValue() As Boolean
        If ReadWriteData(ModAddr, 3, StartAddr, ConfigList.Length, 0) = False Then Return False
        For i As Integer = 0 To ConfigList.Length - 1
            ConfigList(i).ModValue = InData(i)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Reads the block into ModValue, IndataValue and InitValue.
    ''' </summary>
    Public Function ReadConfig() As Boolean
        If ReadModValue() = False Then Return False
        For Each Item As ConfigValue In ConfigList
            Item.IndataValue = Item.ModValue
            Item.InitValue = Item.ModValue
        Next
        Return True
    End Function

    ''' <summary>
    ''' Writes each IndataValue that differs from ModValue, moving ProgressBar from Start to
    ''' Start + Span.
    ''' </summary>
    Public Function WriteConfig(ByVal Start As Integer, ByVal Span As Integer) As Boolean
        For i As Integer = 0 To ConfigList.Length - 1
            If ConfigList(i).IndataValue <> ConfigList(i).ModValue Then
                If ReadWriteData(ModAddr, 6, StartAddr + i, ConfigList(i).IndataValue, 0) = False Then Return False
                ConfigList(i).ModValue = ConfigList(i).IndataValue
            End If
            ProgressBar.Value = Start + Span * (i + 1) \ ConfigList.Length
        Next
        Return True
    End Function
End Class

''' <summary>
''' The configuration blocks of one controller.
''' </summary>
Public Class APC615Controller
    Public RWConfigList As New List(Of APC615RWConfig)
End Class

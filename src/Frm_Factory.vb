Imports APC.Common

''' <summary>
''' The factory data (CompanyJZ, 25 registers at CompanyJZAddr). While open, step 10 of
''' MainWork_APC615 reads them into JZSJData; Write asks step 11 to write the changed ones.
''' </summary>
Public Class Frm_Factory
    Inherits Form

    Friend Box(24) As NumericUpDown
    Friend WithEvents Button1 As New Button
    Friend WithEvents Timer1 As New Timer
    ''' <summary>True until data read after opening or after a write has filled the boxes.</summary>
    Private NeedFill As Boolean
    ''' <summary>The JZSJData array seen when filling was last requested; a new read replaces it.</summary>
    Private LastData() As UInt16

    Public Sub New()
        StartPosition = FormStartPosition.CenterScreen
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        ClientSize = New Size(780, 290)
        For i As Integer = 0 To 24
            Dim X As Integer = 12 + (i \ 9) * 255
            Dim Y As Integer = 12 + (i Mod 9) * 27
            Dim Cap As New Label
            Cap.SetBounds(X, Y + 3, 160, 18)
            Cap.Text = [Enum].GetName(GetType(CompanyJZ), i)
            Box(i) = New NumericUpDown
            Box(i).SetBounds(X + 162, Y, 80, 21)
            Box(i).Minimum = 0
            Box(i).Maximum = 65535
            If i >= CompanyJZ.授权期限动作 Then Box(i).Enabled = False
            Controls.Add(Cap)
            Controls.Add(Box(i))
        Next
        Button1.SetBounds(693, 255, 75, 25)
        Controls.Add(Button1)
        Timer1.Interval = 500
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Text = LangText("出厂数据", "出廠數據", "Factory Data")
        Button1.Text = LangText("写入", "寫入", "Write")
        RequestFill()
        ComCmd.ReadJZData = True
        Timer1.Enabled = True
        MyBase.OnLoad(e)
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        Timer1.Enabled = False
        ComCmd.ReadJZData = False
        MyBase.OnFormClosed(e)
    End Sub

    Private Sub RequestFill()
        NeedFill = True
        LastData = JZSJData
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' Reads made before a pending write completes do not count.
        If ComCmd.WriteJZData <> 0 Then LastData = JZSJData
        If Not NeedFill OrElse JZSJData Is Nothing OrElse JZSJData Is LastData Then Exit Sub
        FillBoxes()
    End Sub

    ''' <summary>
    ''' Shows JZSJData in the boxes.
    ''' </summary>
    Public Sub FillBoxes()
        NeedFill = False
        LastData = JZSJData
        For i As Integer = 0 To 24
            Box(i).Value = JZSJData(i)
        Next
    End Sub

    ''' <summary>
    ''' Fills JZDataBuf: the box value where it differs from JZSJData, else &amp;HFFFF (left
    ''' unchanged); the 授权期限 entries 21 to 24 are always &amp;HFFFF.
    ''' </summary>
    Public Sub BuildWrite()
        ReDim JZDataBuf(24)
        For i As Integer = 0 To 24
            JZDataBuf(i) = &HFFFF
            If i < CompanyJZ.授权期限动作 AndAlso JZSJData IsNot Nothing Then
                If CUShort(Box(i).Value) <> JZSJData(i) Then JZDataBuf(i) = CUShort(Box(i).Value)
            End If
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        BuildWrite()
        RequestFill()
        ComCmd.WriteJZData = (CInt(ModAddr) << 16) Or CompanyJZAddr
    End Sub
End Class

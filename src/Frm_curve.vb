Imports APC.Common

''' <summary>
''' The eight curve points of the fuel-level sensor (sensor 2): resistance X and level Y, from
''' BigConfig_2000. OK stores them back into IndataValue; Cancel leaves them.
''' </summary>
Public Class Frm_curve
    Inherits Form

    ''' <summary>
    ''' Arrays declared with upper bound 7 hold eight boxes, indices 0 to 7, one column per curve
    ''' point.
    ''' </summary>
    Friend XBox(7) As NumericUpDown
    Friend YBox(7) As NumericUpDown
    Friend WithEvents Panel1 As New Panel
    Friend WithEvents Button1 As New Button
    Friend WithEvents Button2 As New Button
    Private LabelX As New Label
    Private LabelY As New Label

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(640, 380)
        LabelX.SetBounds(12, 34, 100, 20)
        LabelY.SetBounds(12, 62, 100, 20)
        Controls.Add(LabelX)
        Controls.Add(LabelY)
        ' Each column is 64 pixels wide from x = 115, so point 8 sits at 115 + 7 × 64 = 563; row
        ' 32 holds resistance X and row 60 level Y.
        For i As Integer = 0 To 7
            Dim Num As New Label
            Num.SetBounds(115 + i * 64, 12, 60, 18)
            Num.Text = CStr(i + 1)
            Num.TextAlign = ContentAlignment.MiddleCenter
            Controls.Add(Num)
            XBox(i) = NewBox(115 + i * 64, 32)
            YBox(i) = NewBox(115 + i * 64, 60)
        Next
        Panel1.SetBounds(12, 92, 616, 244)
        Panel1.BorderStyle = BorderStyle.FixedSingle
        Panel1.BackColor = Color.White
        Button1.SetBounds(472, 345, 75, 25)
        ' With DialogResult OK the dialog closes after Button1_Click has run StorePoints, so the
        ' points are saved only on OK.
        Button1.DialogResult = DialogResult.OK
        Button2.SetBounds(553, 345, 75, 25)
        Button2.DialogResult = DialogResult.Cancel
        Controls.AddRange(New Control() {Panel1, Button1, Button2})
        AcceptButton = Button1
        CancelButton = Button2
    End Sub

    Private Function NewBox(ByVal X As Integer, ByVal Y As Integer) As NumericUpDown
        Dim Box As New NumericUpDown
        Box.SetBounds(X, Y, 60, 21)
        Box.Minimum = 0
        ' The range 0 to 65535 matches CUShort in StorePoints, so every value a box can hold
        ' converts without overflow.
        Box.Maximum = 65535
        AddHandler Box.ValueChanged, AddressOf Box_ValueChanged
        Controls.Add(Box)
        Return Box
    End Function

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        LabelX.Text = LangText("电阻(Ω)", "電阻(Ω)", "Resistance (Ω)")
        LabelY.Text = LangText("液位(%)", "液位(%)", "Level (%)")
        Button1.Text = LangText("确定", "確定", "OK")
        Button2.Text = LangText("取消", "取消", "Cancel")
        Text = Curve_Caption & " - " & If(Curve_CommBox Is Nothing, "", Curve_CommBox.Text)
        ' Boxes are filled before MyBase.OnLoad raises Load, so any Load handler sees the stored
        ' points.
        LoadPoints()
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' Fills the boxes from BigConfig_2000 IndataValue.
    ''' </summary>
    Public Sub LoadPoints()
        For i As Integer = 0 To 7
            ' Both point sets are read from consecutive config entries starting at the first
            ' point's entry, X and Y each offset by i.
            XBox(i).Value = BigConfig_2000.ConfigList(Config_2000.传感器2第1个点X电阻 + i).IndataValue
            YBox(i).Value = BigConfig_2000.ConfigList(Config_2000.传感器2第1个点Y值 + i).IndataValue
        Next
        Panel1.Invalidate()
    End Sub

    ''' <summary>
    ''' Stores the boxes into BigConfig_2000 IndataValue.
    ''' </summary>
    Public Sub StorePoints()
        For i As Integer = 0 To 7
            BigConfig_2000.ConfigList(Config_2000.传感器2第1个点X电阻 + i).IndataValue = CUShort(XBox(i).Value)
            BigConfig_2000.ConfigList(Config_2000.传感器2第1个点Y值 + i).IndataValue = CUShort(YBox(i).Value)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        StorePoints()
    End Sub

    Private Sub Box_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Panel1.Invalidate()
    End Sub

    ''' <summary>
    ''' Scales the eight points into the panel and draws them.
    ''' </summary>
    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Panel1.Paint
        Const M As Integer = 10
        Dim W As Integer = Panel1.ClientSize.Width - 2 * M
        Dim H As Integer = Panel1.ClientSize.Height - 2 * M
        ' Both maxima start at 1, so all-zero boxes cause no division by zero and simply collapse
        ' to the bottom-left corner.
        Dim MaxX As Decimal = 1
        Dim MaxY As Decimal = 1
        For i As Integer = 0 To 7
            MaxX = Math.Max(MaxX, XBox(i).Value)
            MaxY = Math.Max(MaxY, YBox(i).Value)
        Next
        ' DisCurve.Points is resized to eight on every paint and fully overwritten, so it follows
        ' the current box values.
        ReDim DisCurve.Points(7)
        For i As Integer = 0 To 7
            ' X scales to the right and Y is flipped so higher levels go up; with MaxY 100, a
            ' level of 50 lands at M + H/2 and 100 at the top margin M.
            DisCurve.Points(i) = New Point(M + CInt(XBox(i).Value * W / MaxX), M + H - CInt(YBox(i).Value * H / MaxY))
        Next
        e.Graphics.DrawRectangle(Pens.Gray, M, M, W, H)
        ' Points are joined in box order, not sorted by resistance, so boxes entered out of order
        ' draw a line that turns back on itself.
        e.Graphics.DrawLines(Pens.Blue, DisCurve.Points)
    End Sub
End Class

Namespace UserControl
    ''' <summary>
    ''' One setting row: caption, number box, small track bar, range text and an optional view text.
    ''' CValue is the stored integer; the number box shows CValue / CNTScale with CNumPoint decimals.
    ''' Every property setter re-applies the display, so the properties can be set in any order.
    ''' </summary>
    Public Class EditConfig_
        Inherits System.Windows.Forms.UserControl

        ''' <summary>
        ''' ApplyDisplay treats CView and CVEditShow alike; both show LblView, and only CNum hides
        ''' it.
        ''' </summary>
        Public Enum CVType
            CNum        '只显示数值
            CView       '数值和显示文本
            CVEditShow  '数值和显示文本
        End Enum

        ''' <summary>
        ''' Raised only from SetValue, after clamping, and only when the stored value changed.
        ''' Code-driven refreshes never raise it, because Updating blocks the control handlers.
        ''' </summary>
        Public Event CValueChange(ByVal sender As Object, ByVal e As System.EventArgs)

        Private ReadOnly LblName As New Label
        Private WithEvents Num As New NumericUpDown
        Private WithEvents Track As New TrackBar
        Private ReadOnly LblRange As New Label
        Private ReadOnly LblView As New Label

        ''' <summary>
        ''' Stored in device units: the number shown in the box times _Scale.
        ''' </summary>
        Private _Value As Long
        Private _Scale As Integer = 1
        Private _Point As Double
        ''' <summary>
        ''' Bounds of the number box in displayed units. They may be given in either order, because
        ''' every use takes the min and max of the pair.
        ''' </summary>
        Private _NumMin As Double
        Private _NumMax As Double = 65535
        Private _NumInc As Double = 1
        ''' <summary>
        ''' Bounds of the track bar in stored units, not displayed units: Track.Value is set from
        ''' _Value directly and Scroll passes it back unscaled.
        ''' </summary>
        Private _TrackMin As Double
        Private _TrackMax As Double = 65535
        Private _Range As String = ""
        Private _Unit As String = ""
        Private _Style As CVType = CVType.CNum
        Private _NumMove As Integer
        Private _RangeMove As Integer
        ''' <summary>
        ''' Set while ApplyDisplay writes to Num and Track, so their change events do not feed back
        ''' into SetValue.
        ''' </summary>
        Private Updating As Boolean   '代码刷新显示时不处理控件事件

        Public Sub New()
            LblName.AutoSize = False
            LblName.TextAlign = ContentAlignment.MiddleLeft
            LblName.Size = New Size(150, 22)
            Num.Size = New Size(80, 21)
            Track.AutoSize = False
            Track.TickStyle = TickStyle.None
            Track.Size = New Size(150, 22)
            LblRange.AutoSize = False
            LblRange.TextAlign = ContentAlignment.MiddleLeft
            LblRange.Size = New Size(110, 22)
            LblView.AutoSize = True
            Me.Controls.AddRange(New Control() {Num, LblName, LblRange, Track, LblView}) '数值框在标签之上
            Me.Size = New Size(712, 29)
            ' Places the controls, then fills them from the default fields, so a fresh control
            ' already shows a valid range and value.
            ApplyLayout()
            ApplyDisplay()
        End Sub

#Region "属性"
        Public Property CName() As String
            Get
                Return LblName.Text
            End Get
            Set(ByVal value As String)
                LblName.Text = value
            End Set
        End Property

        ''' <summary>Stored value (device units). Clamped to CNumMin*CNTScale .. CNumMax*CNTScale.</summary>
        Public Property CValue() As Long
            Get
                Return _Value
            End Get
            Set(ByVal value As Long)
                SetValue(value)
            End Set
        End Property

        Public Property CNTScale() As Integer
            Get
                Return _Scale
            End Get
            Set(ByVal value As Integer)
                ' 0 becomes 1 so ApplyDisplay never divides by zero. SetValue then re-clamps
                ' against the new scale and can raise CValueChange, so setting the scale before
                ' the value is safest.
                _Scale = If(value = 0, 1, value)
                SetValue(_Value)
            End Set
        End Property

        Public Property CNumPoint() As Double
            Get
                Return _Point
            End Get
            Set(ByVal value As Double)
                ' Kept in 0 to 10; CInt of this value becomes the box's DecimalPlaces.
                _Point = Math.Max(0, Math.Min(10, value))
                ApplyDisplay()
            End Set
        End Property

        Public Property CNumMin() As Double
            Get
                Return _NumMin
            End Get
            Set(ByVal value As Double)
                _NumMin = value
                ' Changing a bound re-clamps the stored value at once, so narrowing the range can
                ' change CValue and raise CValueChange.
                SetValue(_Value)
            End Set
        End Property

        Public Property CNumMax() As Double
            Get
                Return _NumMax
            End Get
            Set(ByVal value As Double)
                _NumMax = value
                SetValue(_Value)
            End Set
        End Property

        Public Property CNumIncrement() As Double
            Get
                Return _NumInc
            End Get
            Set(ByVal value As Double)
                _NumInc = value
                ApplyDisplay()
            End Set
        End Property

        Public Property CTrackMin() As Double
            Get
                Return _TrackMin
            End Get
            Set(ByVal value As Double)
                _TrackMin = value
                ApplyDisplay()
            End Set
        End Property

        Public Property CTrackMax() As Double
            Get
                Return _TrackMax
            End Get
            Set(ByVal value As Double)
                _TrackMax = value
                ApplyDisplay()
            End Set
        End Property

        Public Property CRange() As String
            Get
                Return _Range
            End Get
            Set(ByVal value As String)
                ' Nothing is stored as "", so EndsWith in ApplyDisplay always has a string to work
                ' on.
                _Range = If(value, "")
                ApplyDisplay()
            End Set
        End Property

        Public Property CUnit() As String
            Get
                Return _Unit
            End Get
            Set(ByVal value As String)
                _Unit = If(value, "")
                ApplyDisplay()
            End Set
        End Property

        Public Property CView() As String
            Get
                Return LblView.Text
            End Get
            Set(ByVal value As String)
                LblView.Text = value
            End Set
        End Property

        Public Property CViewStyle() As CVType
            Get
                Return _Style
            End Get
            Set(ByVal value As CVType)
                _Style = value
                ApplyDisplay()
            End Set
        End Property

        ''' <summary>x offset of the number box.</summary>
        Public Property CNumRightMove() As Integer
            Get
                Return _NumMove
            End Get
            Set(ByVal value As Integer)
                _NumMove = value
                ApplyLayout()
            End Set
        End Property

        ''' <summary>x offset of the range text.</summary>
        Public Property CRangeRightMove() As Integer
            Get
                Return _RangeMove
            End Get
            Set(ByVal value As Integer)
                _RangeMove = value
                ApplyLayout()
            End Set
        End Property
#End Region

        ''' <summary>Clamp, store, refresh, and raise CValueChange when the value changed.</summary>
        Private Sub SetValue(ByVal value As Long)
            ' Bounds scaled into stored units. With CNumMin 0, CNumMax 2.5 and CNTScale 10, lo is
            ' 0 and hi is 25, so 30 becomes 25. With fractional bounds such as a min of 0.15 (lo
            ' 1.5), Ceiling and Floor keep the integer inside, so 1 becomes 2.
            Dim lo As Double = Math.Min(_NumMin, _NumMax) * _Scale
            Dim hi As Double = Math.Max(_NumMin, _NumMax) * _Scale
            If value < lo Then value = CLng(Math.Ceiling(lo))
            If value > hi Then value = CLng(Math.Floor(hi))
            Dim changed As Boolean = (value <> _Value)
            _Value = value
            ' The display is refreshed even when the value did not change, because a setter may
            ' have changed the scale or bounds.
            ApplyDisplay()
            If changed Then RaiseEvent CValueChange(Me, EventArgs.Empty)
        End Sub

        Private Sub ApplyDisplay()
            Updating = True
            Try
                Dim lo As Decimal = CDec(Math.Min(_NumMin, _NumMax))
                Dim hi As Decimal = CDec(Math.Max(_NumMin, _NumMax))
                Num.DecimalPlaces = CInt(_Point)
                ' NumericUpDown pulls Minimum and Maximum together when one crosses the other.
                ' Dropping Minimum to its lowest value first lets Maximum take any hi, and then
                ' Minimum rises to lo, which is never above hi.
                Num.Minimum = Decimal.MinValue
                Num.Maximum = hi
                Num.Minimum = lo
                ' An increment of zero or less is skipped and the box keeps its previous step.
                If _NumInc > 0 Then Num.Increment = CDec(_NumInc)
                ' The stored value is shown divided by the scale: with _Value 253 and scale 10 the
                ' box shows 25.3. The clamp keeps the assignment inside the box's range, since
                ' NumericUpDown rejects values outside it.
                Num.Value = Math.Max(lo, Math.Min(hi, CDec(_Value) / _Scale))

                Dim tlo As Integer = CInt(Math.Min(_TrackMin, _TrackMax))
                Dim thi As Integer = CInt(Math.Max(_TrackMin, _TrackMax))
                Track.SetRange(tlo, thi)
                ' The track bar receives the raw stored value, clamped to its own range because
                ' TrackBar rejects values outside it.
                Track.Value = CInt(Math.Max(tlo, Math.Min(thi, _Value)))

                ' The unit is appended only when the range text does not already end with it:
                ' range "0-100" with unit "kPa" shows "0-100kPa", and "0-100kPa" is left as is.
                If _Unit <> "" AndAlso Not _Range.EndsWith(_Unit) Then
                    LblRange.Text = _Range & _Unit
                Else
                    LblRange.Text = _Range
                End If
                LblView.Visible = (_Style <> CVType.CNum)
            Finally
                Updating = False
            End Try
        End Sub

        Private Sub ApplyLayout()
            LblName.Location = New Point(3, 3)
            ' Each control is placed from the right edge of the one before, so moving the number
            ' box also moves the range text, the track bar and the view text.
            Num.Location = New Point(LblName.Right + 5 + _NumMove, 4)
            LblRange.Location = New Point(Num.Right + 5 + _RangeMove, 3)
            Track.Location = New Point(LblRange.Right + 5, 3)
            LblView.Location = New Point(Track.Right + 5, 8)
        End Sub

        Private Sub Num_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Num.ValueChanged
            If Updating Then Return
            ' The box shows displayed units, so its value is scaled back and rounded: 25.3 with
            ' scale 10 gives 253. SetValue then clamps the result and raises the event if it
            ' changed.
            SetValue(CLng(Math.Round(Num.Value * _Scale)))
        End Sub

        Private Sub Track_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles Track.Scroll
            If Updating Then Return
            ' Track.Value is already in stored units, so it goes to SetValue unscaled.
            SetValue(Track.Value)
        End Sub
    End Class
End Namespace

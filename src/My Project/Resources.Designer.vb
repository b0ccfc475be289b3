Namespace My.Resources
    ''' <summary>
    ''' The pictures of the switch, emergency-stop and LED lamps and of the curve button, embedded from Resources\*.png
    ''' (blank placeholders). Each is loaded once.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private Pictures As New Dictionary(Of String, Bitmap)

        Private Function Picture(ByVal Name As String) As Bitmap
            If Not Pictures.ContainsKey(Name) Then
                Pictures(Name) = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(Name & ".png"))
            End If
            Return Pictures(Name)
        End Function

        Friend ReadOnly Property 急停_合() As Bitmap
            Get
                Return Picture("急停_合")
            End Get
        End Property

        Friend ReadOnly Property 急停_断() As Bitmap
            Get
                Return Picture("急停_断")
            End Get
        End Property

        Friend ReadOnly Property 开关_合() As Bitmap
            Get
                Return Picture("开关_合")
            End Get
        End Property

        Friend ReadOnly Property 开关_断() As Bitmap
            Get
                Return Picture("开关_断")
            End Get
        End Property

        Friend ReadOnly Property LED亮() As Bitmap
            Get
                Return Picture("LED亮")
            End Get
        End Property

        Friend ReadOnly Property LED暗() As Bitmap
            Get
                Return Picture("LED暗")
            End Get
        End Property

        Friend ReadOnly Property 曲线() As Bitmap
            Get
                Return Picture("曲线")
            End Get
        End Property
    End Module
End Namespace

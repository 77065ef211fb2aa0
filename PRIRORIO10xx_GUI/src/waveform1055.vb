''' <summary>
''' Draws one PWM output over one or two periods: low, a rising edge, high, a falling edge, low.
''' Both edges can be dragged, and dashed outlines show how far PWM, VSB and ADT modulation may move
''' each edge. Times are in the units of WaveformPeriod (us), on a 5 ns grid.
''' </summary>
Public Class waveform1055

    Private ReadOnly LeftRightMargins As Integer = 5 'blank pixels between waveform extremes and the left/right control edges
    Private ReadOnly TopBottomMargins As Integer = 5 'blank pixels between waveform extremes and the top/bottom control edges
    Private _WaveformColor As Color = Color.Blue
    ' The designer sets the falling edge (3.75) before the period (5), so these defaults must
    ' already hold a 5 period, or the clamp in the falling edge setter would cut 3.75 down.
    Private _WaveformPeriod As Double = 5.0
    Private _ShowTwoPeriods As Boolean = True
    Private _WaveformRisingEdgeTime As Double = 1.25
    Private _WaveformFallingEdgeTime As Double = 3.75
    Private _EnableRisingEdgePWMModulation As Boolean = False
    Private _EnableFallingEdgePWMModulation As Boolean = False
    Private _RisingEdgePWMModulationPolarity As ModulationPolarity = ModulationPolarity.POSITIVE
    Private _FallingEdgePWMModulationPolarity As ModulationPolarity = ModulationPolarity.POSITIVE
    Private _PWMModulationLimit As Double = 0.0
    Private _EnableRisingEdgeVSBModulation As Boolean = False
    Private _EnableFallingEdgeVSBModulation As Boolean = False
    Private _RisingEdgeVSBModulationPolarity As ModulationPolarity = ModulationPolarity.POSITIVE
    Private _FallingEdgeVSBModulationPolarity As ModulationPolarity = ModulationPolarity.POSITIVE
    Private _VSBModulation As Double = 0.0
    Private _EnableRisingEdgeADTModulation As Boolean = False
    Private _EnableFallingEdgeADTModulation As Boolean = False
    Private _RisingEdgeADTModulationPolarity As ModulationPolarity = ModulationPolarity.POSITIVE
    Private _FallingEdgeADTModulationPolarity As ModulationPolarity = ModulationPolarity.POSITIVE
    Private _ADTModulation As Double() = New Double(1) {} '(0) rising edge, (1) falling edge
    Private _EffectiveRisingEdgePositiveModulation As Double = 0.0
    Private _EffectiveRisingEdgeNegativeModulation As Double = 0.0
    Private _EffectiveFallingEdgePositiveModulation As Double = 0.0
    Private _EffectiveFallingEdgeNegativeModulation As Double = 0.0

    Private _WaveformGridlinesImage As Bitmap 'bitmap of the whole control holding only the gridlines
    Private _DragEnabled As Boolean = False
    Private _Inverted As Boolean = False

    Public Enum ModulationPolarity
        POSITIVE
        NEGATIVE
    End Enum

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DoubleBuffered = True
        AddHandler risingEdgeClickAndDrag.MouseDown, AddressOf initializeDrag
        AddHandler risingEdgeClickAndDrag.MouseUp, AddressOf stopDrag
        AddHandler risingEdgeClickAndDrag.MouseMove, AddressOf updateWaveformFromDrag
        AddHandler fallingEdgeClickAndDrag.MouseDown, AddressOf initializeDrag
        AddHandler fallingEdgeClickAndDrag.MouseUp, AddressOf stopDrag
        AddHandler fallingEdgeClickAndDrag.MouseMove, AddressOf updateWaveformFromDrag

        _WaveformGridlinesImage = drawWaveformGridlines()
        updateWaveform()
    End Sub

    Public Property WaveformColor() As Color
        Get
            Return _WaveformColor
        End Get
        Set(ByVal value As Color)
            _WaveformColor = value
            updateWaveform()
        End Set
    End Property

    ''' <summary>
    ''' The edge times are kept. An edge past the new period end is pulled back to it.
    ''' </summary>
    Public Property WaveformPeriod() As Double
        Get
            Return _WaveformPeriod
        End Get
        Set(ByVal value As Double)
            If value < 0 Then
                _WaveformPeriod = 0
            Else
                _WaveformPeriod = value
            End If
            If _WaveformFallingEdgeTime > _WaveformPeriod Then _WaveformFallingEdgeTime = _WaveformPeriod
            If _WaveformRisingEdgeTime > _WaveformFallingEdgeTime Then _WaveformRisingEdgeTime = _WaveformFallingEdgeTime
            updateWaveform()
        End Set
    End Property

    Public Property ShowTwoPeriods() As Boolean
        Get
            Return _ShowTwoPeriods
        End Get
        Set(ByVal value As Boolean)
            _ShowTwoPeriods = value
            _WaveformGridlinesImage = drawWaveformGridlines()
            updateWaveform()
        End Set
    End Property

    ''' <summary>
    ''' Snapped to 5 ns and kept between MinimumRisingEdgeTime (0) and MaximumRisingEdgeTime (the
    ''' falling edge), so the step buttons can nudge it without limits of their own.
    ''' </summary>
    Public Property WaveformRisingEdgeTime() As Double
        Get
            Return _WaveformRisingEdgeTime
        End Get
        Set(ByVal value As Double)
            _WaveformRisingEdgeTime = Math.Min(Math.Max(Math.Round(value / 0.005) * 0.005, MinimumRisingEdgeTime), MaximumRisingEdgeTime) 'Enforce granularity of 5 ns
            updateWaveform()
        End Set
    End Property

    ''' <summary>
    ''' Snapped to 5 ns and kept between the rising edge and the end of the period.
    ''' </summary>
    Public Property WaveformFallingEdgeTime() As Double
        Get
            Return _WaveformFallingEdgeTime
        End Get
        Set(ByVal value As Double)
            _WaveformFallingEdgeTime = Math.Min(Math.Max(Math.Round(value / 0.005) * 0.005, MinimumFallingEdgeTime), MaximumFallingEdgeTime) 'Enforce granularity of 5 ns
            updateWaveform()
        End Set
    End Property

    Public ReadOnly Property WaveformRisingEdgePosition() As Double
        Get
            Return TimeToPosition(_WaveformRisingEdgeTime)
        End Get
    End Property

    Public ReadOnly Property WaveformFallingEdgePosition() As Double
        Get
            Return TimeToPosition(_WaveformFallingEdgeTime)
        End Get
    End Property

    ' PWM (input) modulation
    Public Property EnableRisingEdgePWMModulation() As Boolean
        Get
            Return _EnableRisingEdgePWMModulation
        End Get
        Set(ByVal value As Boolean)
            _EnableRisingEdgePWMModulation = value
            updateWaveform()
        End Set
    End Property

    Public Property EnableFallingEdgePWMModulation() As Boolean
        Get
            Return _EnableFallingEdgePWMModulation
        End Get
        Set(ByVal value As Boolean)
            _EnableFallingEdgePWMModulation = value
            updateWaveform()
        End Set
    End Property

    Public Property RisingEdgePWMModulationPolarity() As ModulationPolarity
        Get
            Return _RisingEdgePWMModulationPolarity
        End Get
        Set(ByVal value As ModulationPolarity)
            _RisingEdgePWMModulationPolarity = value
            updateWaveform()
        End Set
    End Property

    Public Property FallingEdgePWMModulationPolarity() As ModulationPolarity
        Get
            Return _FallingEdgePWMModulationPolarity
        End Get
        Set(ByVal value As ModulationPolarity)
            _FallingEdgePWMModulationPolarity = value
            updateWaveform()
        End Set
    End Property

    Public Property PWMModulationLimit() As Double
        Get
            Return _PWMModulationLimit
        End Get
        Set(ByVal value As Double)
            _PWMModulationLimit = value
            updateWaveform()
        End Set
    End Property

    ' VSB (volt-second balance) modulation
    Public Property EnableRisingEdgeVSBModulation() As Boolean
        Get
            Return _EnableRisingEdgeVSBModulation
        End Get
        Set(ByVal value As Boolean)
            _EnableRisingEdgeVSBModulation = value
            updateWaveform()
        End Set
    End Property

    Public Property EnableFallingEdgeVSBModulation() As Boolean
        Get
            Return _EnableFallingEdgeVSBModulation
        End Get
        Set(ByVal value As Boolean)
            _EnableFallingEdgeVSBModulation = value
            updateWaveform()
        End Set
    End Property

    Public Property RisingEdgeVSBModulationPolarity() As ModulationPolarity
        Get
            Return _RisingEdgeVSBModulationPolarity
        End Get
        Set(ByVal value As ModulationPolarity)
            _RisingEdgeVSBModulationPolarity = value
            updateWaveform()
        End Set
    End Property

    Public Property FallingEdgeVSBModulationPolarity() As ModulationPolarity
        Get
            Return _FallingEdgeVSBModulationPolarity
        End Get
        Set(ByVal value As ModulationPolarity)
            _FallingEdgeVSBModulationPolarity = value
            updateWaveform()
        End Set
    End Property

    Public Property VSBModulation() As Double
        Get
            Return _VSBModulation
        End Get
        Set(ByVal value As Double)
            _VSBModulation = value
            updateWaveform()
        End Set
    End Property

    ' ADT (adaptive dead time) modulation
    Public Property EnableRisingEdgeADTModulation() As Boolean
        Get
            Return _EnableRisingEdgeADTModulation
        End Get
        Set(ByVal value As Boolean)
            _EnableRisingEdgeADTModulation = value
            updateWaveform()
        End Set
    End Property

    Public Property EnableFallingEdgeADTModulation() As Boolean
        Get
            Return _EnableFallingEdgeADTModulation
        End Get
        Set(ByVal value As Boolean)
            _EnableFallingEdgeADTModulation = value
            updateWaveform()
        End Set
    End Property

    Public Property RisingEdgeADTModulationPolarity() As ModulationPolarity
        Get
            Return _RisingEdgeADTModulationPolarity
        End Get
        Set(ByVal value As ModulationPolarity)
            _RisingEdgeADTModulationPolarity = value
            updateWaveform()
        End Set
    End Property

    Public Property FallingEdgeADTModulationPolarity() As ModulationPolarity
        Get
            Return _FallingEdgeADTModulationPolarity
        End Get
        Set(ByVal value As ModulationPolarity)
            _FallingEdgeADTModulationPolarity = value
            updateWaveform()
        End Set
    End Property

    ''' <summary>
    ''' Two elements: (0) is the rising edge's ADT amount and (1) the falling edge's. The array is
    ''' kept as passed.
    ''' </summary>
    Public Property ADTModulation() As Double()
        Get
            Return _ADTModulation
        End Get
        Set(ByVal value As Double())
            _ADTModulation = value
            updateWaveform()
        End Set
    End Property

    Public ReadOnly Property EffectiveRisingEdgePositiveModulation() As Double
        Get
            Return _EffectiveRisingEdgePositiveModulation
        End Get
    End Property

    Public ReadOnly Property EffectiveRisingEdgeNegativeModulation() As Double
        Get
            Return _EffectiveRisingEdgeNegativeModulation
        End Get
    End Property

    Public ReadOnly Property EffectiveFallingEdgePositiveModulation() As Double
        Get
            Return _EffectiveFallingEdgePositiveModulation
        End Get
    End Property

    Public ReadOnly Property EffectiveFallingEdgeNegativeModulation() As Double
        Get
            Return _EffectiveFallingEdgeNegativeModulation
        End Get
    End Property

    ''' <summary>
    ''' The pulse stays inside one period: the rising edge may not pass the falling edge, and the
    ''' falling edge may not pass the rising edge or the period end.
    ''' </summary>
    Public ReadOnly Property MaximumRisingEdgeTime() As Double
        Get
            Return _WaveformFallingEdgeTime
        End Get
    End Property

    Public ReadOnly Property MinimumRisingEdgeTime() As Double
        Get
            Return 0.0
        End Get
    End Property

    Public ReadOnly Property MaximumFallingEdgeTime() As Double
        Get
            Return _WaveformPeriod
        End Get
    End Property

    Public ReadOnly Property MinimumFallingEdgeTime() As Double
        Get
            Return _WaveformRisingEdgeTime
        End Get
    End Property

    ''' <summary>
    ''' For each edge the enabled PWM, VSB and ADT amounts are summed by polarity: POSITIVE ones
    ''' move the edge later, NEGATIVE ones earlier. Each sum is then cut so the modulated edge stays
    ''' within that edge's minimum and maximum. For example, rising 1.25 with PWM 0.5 positive and
    ''' VSB 0.2 negative gives +0.5 and -0.2.
    ''' </summary>
    Private Sub updateEffectiveModulations()
        Dim RisingModulation As Double() = sumModulations(New Boolean() {_EnableRisingEdgePWMModulation, _EnableRisingEdgeVSBModulation, _EnableRisingEdgeADTModulation}, _
                                                          New ModulationPolarity() {_RisingEdgePWMModulationPolarity, _RisingEdgeVSBModulationPolarity, _RisingEdgeADTModulationPolarity}, 0)
        Dim FallingModulation As Double() = sumModulations(New Boolean() {_EnableFallingEdgePWMModulation, _EnableFallingEdgeVSBModulation, _EnableFallingEdgeADTModulation}, _
                                                           New ModulationPolarity() {_FallingEdgePWMModulationPolarity, _FallingEdgeVSBModulationPolarity, _FallingEdgeADTModulationPolarity}, 1)
        _EffectiveRisingEdgePositiveModulation = Math.Max(0, Math.Min(RisingModulation(0), MaximumRisingEdgeTime - _WaveformRisingEdgeTime))
        _EffectiveRisingEdgeNegativeModulation = Math.Max(0, Math.Min(RisingModulation(1), _WaveformRisingEdgeTime - MinimumRisingEdgeTime))
        _EffectiveFallingEdgePositiveModulation = Math.Max(0, Math.Min(FallingModulation(0), MaximumFallingEdgeTime - _WaveformFallingEdgeTime))
        _EffectiveFallingEdgeNegativeModulation = Math.Max(0, Math.Min(FallingModulation(1), _WaveformFallingEdgeTime - MinimumFallingEdgeTime))
    End Sub

    ''' <summary>
    ''' Returns {positive sum, negative sum} of the enabled amounts, in the order PWM, VSB, ADT.
    ''' </summary>
    Private Function sumModulations(ByVal enabled As Boolean(), ByVal polarity As ModulationPolarity(), ByVal ADTIndex As Integer) As Double()
        Dim amounts As Double() = New Double() {_PWMModulationLimit, _VSBModulation, _ADTModulation(ADTIndex)}
        Dim sums As Double() = New Double(1) {}
        For i As Integer = 0 To 2
            If enabled(i) Then
                If polarity(i) = ModulationPolarity.POSITIVE Then
                    sums(0) += amounts(i)
                Else
                    sums(1) += amounts(i)
                End If
            End If
        Next
        Return sums
    End Function

    Private Sub initializeDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        _DragEnabled = True
    End Sub

    Public Event waveformUpdatedFromDrag(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' The handle captures the mouse on MouseDown, so e stays relative to the handle even outside
    ''' it; adding the handle's Left gives this control's x. The time is snapped to 5 ns and kept
    ''' within the edge's limits by the edge time setters.
    ''' </summary>
    Private Sub updateWaveformFromDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If _DragEnabled Then
            Dim MouseTime As Double = PositionToTime(sender.Left + e.X)
            Select Case sender.Name
                Case risingEdgeClickAndDrag.Name
                    WaveformRisingEdgeTime = MouseTime
                Case fallingEdgeClickAndDrag.Name
                    WaveformFallingEdgeTime = MouseTime
            End Select
            ' Raised on every mouse move while dragging, whether or not the value changed.
            RaiseEvent waveformUpdatedFromDrag(Me, e)
        End If
    End Sub

    Private Sub stopDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        _DragEnabled = False
    End Sub

    Private Sub ResizeHandler() Handles Me.Resize
        _WaveformGridlinesImage = drawWaveformGridlines()
        updateWaveform()
    End Sub

    Private Function drawWaveformGridlines() As Bitmap 'draw gridlines every half period, from top to bottom border
        Using _32bppRGBAformat As New Bitmap(Me.Width, Me.Height, Imaging.PixelFormat.Format32bppPArgb)
            Using g As Graphics = Graphics.FromImage(_32bppRGBAformat)
                Using Pen As New Pen(Color.DarkGray, 1.5F)
                    Pen.DashStyle = Drawing2D.DashStyle.Dash
                    Dim NumGridlines As Integer = CInt(IIf(_ShowTwoPeriods = True, 2, 1) * 2)
                    For i As Integer = 0 To NumGridlines
                        Dim GridlineX As Integer = CInt(LeftRightMargins + (Me.Width - 2 * LeftRightMargins) / NumGridlines * i)
                        g.DrawLine(Pen, New Point(GridlineX, 0), New Point(GridlineX, Me.Height))
                    Next
                    Return New Bitmap(_32bppRGBAformat)
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Draws the square wave and the dashed modulation outlines on a copy of the gridlines. After
    ''' InvertWaveform the trace idles high and pulses low.
    ''' </summary>
    Private Function drawWaveform(ByVal initialImage As Image) As Bitmap
        Using _32bppRGBAformat As New Bitmap(initialImage)
            Using g As Graphics = Graphics.FromImage(_32bppRGBAformat)
                Using waveformPen As New Pen(_WaveformColor, 2), modulationPen As New Pen(Color.FromArgb(60, 60, 60), 2)
                    g.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                    modulationPen.DashStyle = Drawing2D.DashStyle.Dash
                    Dim IdlePosition As Single = CSng(IIf(_Inverted, TopBottomMargins, Me.Height - TopBottomMargins))
                    Dim PulsePosition As Single = CSng(IIf(_Inverted, Me.Height - TopBottomMargins, TopBottomMargins))
                    Dim NumPeriods As Integer = CInt(IIf(_ShowTwoPeriods, 2, 1))
                    Dim WaveformPoints As New List(Of PointF)
                    WaveformPoints.Add(New PointF(LeftRightMargins, IdlePosition))
                    For i As Integer = 0 To NumPeriods - 1
                        Dim RisingEdge As Single = CSng(TimeToPosition(_WaveformRisingEdgeTime + i * _WaveformPeriod))
                        Dim FallingEdge As Single = CSng(TimeToPosition(_WaveformFallingEdgeTime + i * _WaveformPeriod))
                        WaveformPoints.AddRange(New PointF() {New PointF(RisingEdge, IdlePosition), New PointF(RisingEdge, PulsePosition), New PointF(FallingEdge, PulsePosition), New PointF(FallingEdge, IdlePosition)})
                        ' A zero amount draws nothing; each outline spans from the edge to its limit.
                        If _EffectiveRisingEdgePositiveModulation <> 0 Then g.DrawLines(modulationPen, GenerateModulatedPoints(_WaveformRisingEdgeTime + i * _WaveformPeriod, IdlePosition, PulsePosition, _EffectiveRisingEdgePositiveModulation))
                        If _EffectiveRisingEdgeNegativeModulation <> 0 Then g.DrawLines(modulationPen, GenerateModulatedPoints(_WaveformRisingEdgeTime + i * _WaveformPeriod, IdlePosition, PulsePosition, -_EffectiveRisingEdgeNegativeModulation))
                        If _EffectiveFallingEdgePositiveModulation <> 0 Then g.DrawLines(modulationPen, GenerateModulatedPoints(_WaveformFallingEdgeTime + i * _WaveformPeriod, PulsePosition, IdlePosition, _EffectiveFallingEdgePositiveModulation))
                        If _EffectiveFallingEdgeNegativeModulation <> 0 Then g.DrawLines(modulationPen, GenerateModulatedPoints(_WaveformFallingEdgeTime + i * _WaveformPeriod, PulsePosition, IdlePosition, -_EffectiveFallingEdgeNegativeModulation))
                    Next
                    WaveformPoints.Add(New PointF(Me.Width - LeftRightMargins, IdlePosition))
                    g.DrawLines(waveformPen, WaveformPoints.ToArray)
                End Using
                Return New Bitmap(_32bppRGBAformat)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' An open four-point path: along the level before the edge to the modulated edge, across to
    ''' the level after it, then back to the nominal edge. A negative amount lands earlier in time.
    ''' </summary>
    Private Function GenerateModulatedPoints(ByVal waveformEdge As Double, ByVal levelBefore As Single, ByVal levelAfter As Single, ByVal modulation As Double) As PointF()
        Dim waveformEdgeLocation As Single = CSng(TimeToPosition(waveformEdge))
        Dim modulationLimitLocation As Single = CSng(TimeToPosition(waveformEdge + modulation))
        Return New PointF() {New PointF(waveformEdgeLocation, levelBefore), New PointF(modulationLimitLocation, levelBefore), New PointF(modulationLimitLocation, levelAfter), New PointF(waveformEdgeLocation, levelAfter)}
    End Function

    ''' <summary>
    ''' Every setter ends here, so the effective modulations are always current. The handles sit on
    ''' their edges, the rising one at a quarter of the height and the falling one at three quarters.
    ''' </summary>
    Private Sub updateWaveform()
        updateEffectiveModulations()
        Me.BackgroundImage = drawWaveform(_WaveformGridlinesImage)
        risingEdgeClickAndDrag.Location = New Point(CInt(TimeToPosition(_WaveformRisingEdgeTime) - risingEdgeClickAndDrag.Width / 2), CInt(Me.Height * 0.25 - risingEdgeClickAndDrag.Height / 2))
        fallingEdgeClickAndDrag.Location = New Point(CInt(TimeToPosition(_WaveformFallingEdgeTime) - fallingEdgeClickAndDrag.Width / 2), CInt(Me.Height * 0.75 - fallingEdgeClickAndDrag.Height / 2))
    End Sub

    ''' <summary>
    ''' Linear map from time to pixels with 5 px left/right margins over one or two periods. Width
    ''' 600, period 5, two periods: time 2.5 maps to 152.5.
    ''' </summary>
    Public Function TimeToPosition(ByVal Time As Double) As Double
        If _ShowTwoPeriods = True Then
            Return Time / _WaveformPeriod * (Me.Width - 2 * LeftRightMargins) / 2 + LeftRightMargins
        Else
            Return Time / _WaveformPeriod * (Me.Width - 2 * LeftRightMargins) + LeftRightMargins
        End If
    End Function

    Public Function PositionToTime(ByVal Position As Double) As Double
        If _ShowTwoPeriods = True Then
            Return 2 * _WaveformPeriod * (Position - LeftRightMargins) / (Me.Width - 2 * LeftRightMargins)
        Else
            Return _WaveformPeriod * (Position - LeftRightMargins) / (Me.Width - 2 * LeftRightMargins)
        End If
    End Function

    Public Sub InvertWaveform()
        _Inverted = Not _Inverted
        updateWaveform()
    End Sub

    ''' <summary>
    ''' The period count is switched through the property and restored afterwards.
    ''' </summary>
    Public Function GetWaveformImage(ByVal ShowTwoPeriods As Boolean) As Image 'image either has one or two periods shown
        Dim OriginalShowTwoPeriods As Boolean = _ShowTwoPeriods
        Me.ShowTwoPeriods = ShowTwoPeriods
        Dim returnValue = New Bitmap(Me.BackgroundImage)
        Me.ShowTwoPeriods = OriginalShowTwoPeriods
        Return returnValue
    End Function

    ''' <summary>
    ''' Returns the cached gridlines bitmap itself, not a copy.
    ''' </summary>
    Public Function GetGridlinesImage() As Image
        Return _WaveformGridlinesImage
    End Function

    ''' <summary>
    ''' A disabled waveform still shows, but its handles are hidden so it cannot be dragged.
    ''' </summary>
    Private Sub EnableChanged_Handler(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        risingEdgeClickAndDrag.Visible = Me.Enabled
        fallingEdgeClickAndDrag.Visible = Me.Enabled
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000 'WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
End Class

Imports System.Drawing.Drawing2D
Imports System.ComponentModel

''' <summary>
''' Draws a 50% duty square wave over one or two periods. Its rising edge sits SyncDelayIndex
''' sixteenths into the period, and a handle can be dragged to set it. Times are in the units of
''' WaveformPeriod.
''' </summary>
Public Class SyncWaveform1055

    Public Sub New()

        InitializeComponent()

        Me.DoubleBuffered = True
        Me.Size = New Drawing.Size(500, 60)
        Me.BackColor = Color.White

        ' MouseDown captures the mouse to the handle, so MouseMove and MouseUp keep reaching it
        ' after the cursor leaves the handle's bounds.
        AddHandler Me.risingEdgeClickAndDrag.MouseDown, AddressOf initializeDrag
        AddHandler Me.risingEdgeClickAndDrag.MouseUp, AddressOf stopDrag
        AddHandler Me.risingEdgeClickAndDrag.MouseMove, AddressOf updateWaveformFromDrag

        ' updateWaveform copies this image, so it has to exist before the first draw.
        _WaveformGridlinesImage = drawWaveformGridlines()

        updateWaveform()

    End Sub

    ' ########## Display Parameters ##########

    Private ReadOnly LeftRightMargins As Integer = 5
    Private ReadOnly TopBottomMargins As Integer = 5

    ' waveform color
    Private _WaveformColor As Color = Color.Blue
    Public Property WaveformColor As Color
        Get
            Return _WaveformColor
        End Get
        Set(value As Color)
            _WaveformColor = value
            updateWaveform()
        End Set
    End Property

    ' waveform period
    Private _WaveformPeriod As Double = 5
    ''' <summary>
    ''' The property grid re-reads every property after a change, because the edge times are derived
    ''' from the period.
    ''' </summary>
    <RefreshProperties(RefreshProperties.All)> _
    Public Property WaveformPeriod As Double
        Get
            Return _WaveformPeriod
        End Get
        Set(value As Double)

            ' don't allow negative period to be set
            ' calculate rising edge time from period and index
            Dim newIndex As Integer = SyncDelayIndex
            If value < 0 Then _WaveformPeriod = 0 Else _WaveformPeriod = value

            ' assign new value to waveform time of rising edge
            _WaveformRisingEdgeTime = newIndex / 16 * _WaveformPeriod

            ' The falling edge is half a period from the rising edge, kept within 0 to one period.
            ' With period 5, rising 1.25 gives falling 3.75, and rising 3.75 gives 1.25.
            If _WaveformRisingEdgeTime - 0.5 * _WaveformPeriod < 0 Then
                _WaveformFallingEdgeTime = _WaveformRisingEdgeTime + 0.5 * _WaveformPeriod
            Else
                _WaveformFallingEdgeTime = _WaveformRisingEdgeTime - 0.5 * _WaveformPeriod
            End If

            ' draw the new waveform
            updateWaveform()

        End Set
    End Property

    Dim _ShowTwoPeriods As Boolean = True
    Property ShowTwoPeriods() As Boolean
        Get
            Return _ShowTwoPeriods
        End Get
        Set(value As Boolean)
            _ShowTwoPeriods = value
            _WaveformGridlinesImage = drawWaveformGridlines()
            updateWaveform()
        End Set
    End Property

    ' read-only property returns rising edge time in terms of period (e.g., 5 SPF) 
    Public ReadOnly Property WaveformRisingEdgeTime As Double
        Get
            Return _WaveformRisingEdgeTime
        End Get
    End Property

    ' read-only property returns rising edge position
    Public ReadOnly Property WaveformRisingEdgePosition As Double
        Get
            Return TimeToPosition(_WaveformRisingEdgeTime)
        End Get
    End Property

    ' read-only property returns falling edge time in terms of period (e.g., 5 SPF) 
    Public ReadOnly Property WaveformFallingEdgeTime As Double
        Get
            Return _WaveformFallingEdgeTime
        End Get
    End Property

    ' read-only property returns falling edge position
    Public ReadOnly Property WaveformFallingEdgePosition As Double
        Get
            Return TimeToPosition(_WaveformFallingEdgeTime)
        End Get
    End Property

    ' waveform rising edge time (in user-specified units)
    Private _WaveformRisingEdgeTime As Double = 5
    ''' <summary>
    ''' Initialisers run in declaration order, so this uses the period and rising time already set:
    ''' 5 - 0.5 * 5 = 2.5.
    ''' </summary>
    Private _WaveformFallingEdgeTime As Double = _WaveformRisingEdgeTime - 0.5 * _WaveformPeriod
    Private _WaveformGridlinesImage As Bitmap
    Private _OriginalCursorClip As Rectangle

    ' waveform rising edge time returned as in terms of 1/16 of SPF
    Public Property SyncDelayIndex As Integer
        Get
            ' The Double result is converted to Integer by rounding to nearest, ties to even. With
            ' period 5 and rising 1.25: 1.25 / 5 * 16 = 4.
            Return _WaveformRisingEdgeTime / _WaveformPeriod * 16
        End Get
        Set(value As Integer)

            ' Kept within 1 to 16 sixteenths; index 16 places the rising edge a full period in.
            ' With period 5, 0 gives 0.3125 and 20 gives 5.
            If value <= 16 And value >= 1 Then
                _WaveformRisingEdgeTime = value / 16 * _WaveformPeriod
            ElseIf value < 1 Then                               ' no point in letting it move to 0
                _WaveformRisingEdgeTime = 1 / 16 * _WaveformPeriod
            ElseIf value > 16 Then                              ' no point in letting it go too far
                _WaveformRisingEdgeTime = _WaveformPeriod
            End If

            ' At index 8 the rising edge is exactly half a period in, so the falling edge becomes
            ' 0.
            If _WaveformRisingEdgeTime - 0.5 * _WaveformPeriod < 0 Then
                _WaveformFallingEdgeTime = _WaveformRisingEdgeTime + 0.5 * _WaveformPeriod
            Else
                _WaveformFallingEdgeTime = _WaveformRisingEdgeTime - 0.5 * _WaveformPeriod
            End If

            ' draw the new waveform
            updateWaveform()

        End Set
    End Property

    Public Enum ModulationPolarity
        POSITIVE
        NEGATIVE
    End Enum

    ' ########## Behaviour Parameters ##########
    Private _DragEnabled As Boolean = False
    Private _Initialize As Boolean = True

    ' ########## Custom event handlers(single control) ##########

    ' executes when control is enabled or disabled
    Private Sub EnableChanged_Handler(sender As Object, e As EventArgs) Handles Me.EnabledChanged
        ' Hiding the handle while disabled stops dragging; alpha 50 of 255 shades the control.
        Me.risingEdgeClickAndDrag.Visible = Me.Enabled
        If Me.Enabled Then
            Me.BackColor = Color.White
        Else
            Me.BackColor = Color.FromArgb(50, Color.Black)
        End If

    End Sub

    Private Sub initializeDrag(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        _OriginalCursorClip = Cursor.Clip
        _DragEnabled = True
    End Sub

    ' ########## Custom event handlers (for internal connections to parent form) ##########

    ' creates a custom event to be raised when the waveform is updated from a drag
    Public Event SyncWaveformUpdatedFromDrag(sender As Object, e As EventArgs)

    ''' <summary>
    ''' Snaps the rising edge to the nearest sixteenth, with Math.Round rounding ties to even. Width
    ''' 500, two periods, mouse x 100: 2 * 5 * 95 / 490 = 1.94, which is 6.2 sixteenths, rounded to
    ''' 6, giving 1.875. The event carries the handle as sender.
    ''' </summary>
    Private Sub updateWaveformFromDrag(sender As Object, e As System.Windows.Forms.MouseEventArgs)

        ' only execute if drag is enabled (i.e., on mouse down event)
        If _DragEnabled Then

            ' calculate position limits by calculating positions corresponding to the time limits (shorter function calls)
            Dim temp As Double = IIf(_ShowTwoPeriods, 2.0, 1.0)
            ' Confines the cursor to a one-pixel-high strip at mid height, from one sixteenth to
            ' the end of the first period. Width 500, two periods: left x 20, width 231, so the
            ' last reachable x is 250.
            Cursor.Clip = New Rectangle(Me.PointToScreen(New Point( _
                                        TimeToPosition(_WaveformPeriod / 16), _
                                        Me.Height * 0.5)), _
                                        New Size( _
                                                (Me.Width - 2 * LeftRightMargins) / temp - TimeToPosition(_WaveformPeriod / 16) + LeftRightMargins + 1, 1))

            ' update rising edge time as rounded quotient of 1/16th of SPF, kept within 1 to 16
            ' sixteenths as the SyncDelayIndex setter keeps it (Mono ignores Cursor.Clip)
            _WaveformRisingEdgeTime = Math.Min(Math.Max(Math.Round(PositionToTime(Me.PointToClient(Control.MousePosition).X) / (_WaveformPeriod / 16)), 1), 16) * _WaveformPeriod / 16

            If _WaveformRisingEdgeTime - 0.5 * _WaveformPeriod < 0 Then
                _WaveformFallingEdgeTime = _WaveformRisingEdgeTime + 0.5 * _WaveformPeriod
            Else
                _WaveformFallingEdgeTime = _WaveformRisingEdgeTime - 0.5 * _WaveformPeriod
            End If

            ' update waveform
            updateWaveform()

            ' raise event that indicates SyncWaveform has been changed from a drag event
            RaiseEvent SyncWaveformUpdatedFromDrag(sender, e)

        End If
    End Sub

    Private Sub stopDrag(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Cursor.Clip = _OriginalCursorClip
        _DragEnabled = False
    End Sub

    ' executes when the waveform successfully resizes
    Private Sub ResizeHandler() Handles Me.Resize
        ' The gridlines depend on the size, so they are rebuilt before the waveform is drawn over
        ' them.
        _WaveformGridlinesImage = drawWaveformGridlines()
        updateWaveform()
    End Sub

    ' ########## Custom methods  ##########

    ' draws Waveform gridlines (to an image)
    Private Function drawWaveformGridlines() As Bitmap
        ' Width and Height must be above zero to create the bitmap. A copy is returned because b
        ' is disposed on leaving the Using blocks.
        Using b As New Bitmap(Me.Width, Me.Height)
            Using g As Graphics = Graphics.FromImage(b)

                Using dashPen As New Pen(Color.DarkGray, 1)

                    ' set smoothing mode to anitaliasing
                    g.SmoothingMode = SmoothingMode.AntiAlias
                    dashPen.DashStyle = DashStyle.Dash

                    ' draw the vertical slices (PWM period)
                    Dim slices As Integer = IIf(_ShowTwoPeriods, 2, 1) * 2
                    ' Lines fall every half period, both margins included: width 500 with two
                    ' periods gives x = 5, 127.5, 250, 372.5, 495.
                    For i As Integer = 0 To slices
                        g.DrawLine(dashPen, _
                        New PointF(LeftRightMargins + (Me.Width - 2 * LeftRightMargins) / slices * i, 0), _
                        New PointF(LeftRightMargins + (Me.Width - 2 * LeftRightMargins) / slices * i, Me.Height))
                    Next

                    ' set image to output
                    Return New Bitmap(b)

                End Using
            End Using
        End Using
    End Function

    ' draws Waveform square wave to an image (to draw over the gridlines)
    Private Function drawWaveform(initialImage As Image) As Bitmap
        ' Draws on a copy so the shared gridlines image stays unchanged for later redraws.
        Using b As New Bitmap(initialImage)
            Using g As Graphics = Graphics.FromImage(b)
                Using Waveform As New Pen(_WaveformColor, 2)

                    Dim WaveformTop As Integer = TopBottomMargins
                    Dim WaveformBottom As Integer = Me.Height - TopBottomMargins

                    ' set smoothing mode to anitaliasing
                    g.SmoothingMode = SmoothingMode.AntiAlias

                    ' calculate positions of rising and falling edges
                    Dim leftEdge As Double = TimeToPosition(_WaveformRisingEdgeTime)
                    Dim rightEdge As Double = TimeToPosition(_WaveformFallingEdgeTime)
                    Dim secondLeftEdge As Double = TimeToPosition(_WaveformRisingEdgeTime + _WaveformPeriod)
                    Dim secondRightEdge As Double = TimeToPosition(_WaveformFallingEdgeTime + _WaveformPeriod)

                    ' if rising edge is left of falling edge, then the pulse is N periods long...
                    If _WaveformRisingEdgeTime > _WaveformFallingEdgeTime Then

                        ' Rising after falling: the trace starts high at the left margin, drops at
                        ' the falling edge and rises again at the rising edge.
                        Dim WF0 As New PointF(LeftRightMargins, WaveformTop)
                        Dim WF1 As New PointF(rightEdge, WaveformTop)
                        Dim WF2 As New PointF(rightEdge, WaveformBottom)
                        Dim WF3 As New PointF(leftEdge, WaveformBottom)
                        Dim WF4 As New PointF(leftEdge, WaveformTop)
                        Dim WF5 As New PointF(secondRightEdge, WaveformTop)
                        Dim WF6 As New PointF(secondRightEdge, WaveformBottom)
                        Dim WF7 As New PointF(secondLeftEdge, WaveformBottom)
                        Dim WF8 As New PointF(secondLeftEdge, WaveformTop)
                        Dim WF9 As New PointF(Me.Width - 2 * LeftRightMargins + LeftRightMargins, WaveformTop)

                        If _ShowTwoPeriods Then
                            g.DrawLines(Waveform, New PointF() {WF0, WF1, WF2, WF3, WF4, WF5, WF6, WF7, WF8, WF9})
                        Else
                            g.DrawLines(Waveform, New PointF() {WF0, WF1, WF2, WF3, WF4, WF9})
                        End If

                        ' ...but if falling edge is left of rising edge, then the pulse is (N+1) periods long...
                    Else

                        ' Rising before falling: the trace starts low and the pulse lies between
                        ' the two edges.
                        Dim WF0 As New PointF(LeftRightMargins, WaveformBottom)
                        Dim WF1 As New PointF(leftEdge, WaveformBottom)
                        Dim WF2 As New PointF(leftEdge, WaveformTop)
                        Dim WF3 As New PointF(rightEdge, WaveformTop)
                        Dim WF4 As New PointF(rightEdge, WaveformBottom)
                        Dim WF5 As New PointF(secondLeftEdge, WaveformBottom)
                        Dim WF6 As New PointF(secondLeftEdge, WaveformTop)
                        Dim WF7 As New PointF(secondRightEdge, WaveformTop)
                        Dim WF8 As New PointF(secondRightEdge, WaveformBottom)
                        Dim WF9 As New PointF(Me.Width - 2 * LeftRightMargins + LeftRightMargins, WaveformBottom)

                        If _ShowTwoPeriods Then
                            g.DrawLines(Waveform, New PointF() {WF0, WF1, WF2, WF3, WF4, WF5, WF6, WF7, WF8, WF9})
                        Else
                            g.DrawLines(Waveform, New PointF() {WF0, WF1, WF2, WF3, WF4, WF9})
                        End If
                    End If

                    ' set image to output
                    Return New Bitmap(b)

                End Using
            End Using
        End Using
    End Function

    ' waveform image updating routine (grouped actions for drawing and updating waveform)
    Private Sub updateWaveform()

        ' update image
        Me.BackgroundImage = drawWaveform(_WaveformGridlinesImage)

        ' move rising edge clickanddrag to its new (central) location
        risingEdgeClickAndDrag.Location = New Point( _
            TimeToPosition(_WaveformRisingEdgeTime) - risingEdgeClickAndDrag.Width / 2, _
            Me.Height * 0.5 - risingEdgeClickAndDrag.Height / 2)

    End Sub

    ' time-to-position conversion function (converts user-specified units to pixels)
    Private Function TimeToPosition(time As Double) As Double
        If _ShowTwoPeriods Then
            ' Pixels per period is half the inner width when two periods show. Width 500, period
            ' 5, time 2.5: 2.5 / 5 * 490 / 2 + 5 = 127.5.
            Return (time / _WaveformPeriod * (Me.Width - 2 * LeftRightMargins)) / 2 + LeftRightMargins
        Else
            Return (time / _WaveformPeriod * (Me.Width - 2 * LeftRightMargins)) + LeftRightMargins
        End If
    End Function

    ' pixel-to-time conversion function (converts pixels to user-specified units)
    Private Function PositionToTime(position As Double) As Double
        If _ShowTwoPeriods Then
            Return 2 * _WaveformPeriod * (position - LeftRightMargins) / (Me.Width - 2 * LeftRightMargins)
        Else
            Return _WaveformPeriod * (position - LeftRightMargins) / (Me.Width - 2 * LeftRightMargins)
        End If
    End Function

    ' sets WS_EX_COMPOSITED flag, which flattens stacked controls by using double buffering
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class

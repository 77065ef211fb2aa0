''' <summary>
''' Draws a repeating two-pulse switching waveform as the control's background and lets the user
''' drag its activated and deactivated edges with two handle controls. Each property setter clamps
''' and rounds its input to a time grid, recomputes the dependent edge times from the nominal times
''' plus _SnubberDelay and _SnubberOnTime, and then calls updateWaveform. updateWaveform layers the
''' cached gridlines bitmap, the waveform polyline and dashed modulation boxes into BackgroundImage,
''' then moves the handles. The gridlines bitmap must be rebuilt before updateWaveform whenever size
''' or ShowTwoPeriods changes. Dragging runs MouseDown, then MouseMove, then MouseUp, and raises
''' waveformUpdatedFromDrag on each move.
''' </summary>
Public Class SnubberORWaveform1055

    Private ReadOnly LeftRightMargins As Integer = 5 'Specifies how much blank space (how many pixels) there is between waveform extremes and control extremes (edges), for left and right sides
    Private ReadOnly TopBottomMargins As Integer = 5 'Specifies how much blank space (how many pixels) there is between waveform extremes and control extremes (edges), for top and bottom sides
    ''' <summary>
    ''' Pen colour for the waveform polyline only; the modulation boxes and gridlines use fixed
    ''' colours.
    ''' </summary>
    Private _WaveformColor As Color = Color.Blue
    ''' <summary>
    ''' Length of one period in the same time units as every edge time; TimeToPosition divides by it
    ''' to scale times onto the control's width.
    ''' </summary>
    Private _WaveformPeriod As Double = 5.0
    Private _ShowTwoPeriods As Boolean = True
    ''' <summary>
    ''' User-set start of the first pulse before the snubber delay is added;
    ''' _WaveformFirstActivatedEdgeTime is derived from it as nominal plus _SnubberDelay.
    ''' </summary>
    Private _NominalWaveformFirstActivatedEdgeTime As Double = 0.5
    ''' <summary>
    ''' Actual first activated edge as drawn and reported, kept equal to
    ''' _NominalWaveformFirstActivatedEdgeTime + _SnubberDelay by the setters and the drag code.
    ''' </summary>
    Private _WaveformFirstActivatedEdgeTime As Double = 0.5
    ''' <summary>
    ''' Nominal start of the second pulse; the actual second activated edge is this value plus
    ''' _SnubberDelay.
    ''' </summary>
    Private _NominalWaveformSecondActivatedEdgeTime As Double = 3.0
    Private _WaveformSecondActivatedEdgeTime As Double = 3.0
    Private _WaveformActivatedEdgeType As EdgeType = EdgeType.RISING
    ''' <summary>
    ''' Subtracted, together with _SnubberDelay, from the first deactivated edge time to derive the
    ''' deactivated edge's negative modulation, which is floored at 0.
    ''' </summary>
    Private _MinimumWaveformDeactivatedEdgeTime As Double = 0.5
    ''' <summary>
    ''' Upper limit for the deactivated edge; its setter derives _MaximumSnubberOnTime from it and
    ''' the nominal first activated edge.
    ''' </summary>
    Private _MaximumWaveformDeactivatedEdgeTime As Double = 1.5
    ''' <summary>
    ''' Widths, in time units, of the dashed modulation boxes drawn after (positive) or before
    ''' (negative) each edge; a value of 0 draws no box.
    ''' </summary>
    Private _EffectiveFirstActivatedEdgePositiveModulation As Double = 0.0
    Private _EffectiveFirstActivatedEdgeNegativeModulation As Double = 0.0
    Private _EffectiveFirstDeactivatedEdgePositiveModulation As Double = 0.0
    Private _EffectiveFirstDeactivatedEdgeNegativeModulation As Double = 0.0
    ''' <summary>
    ''' Offset added to both nominal activated edges; the setter keeps it on a 0.005 grid within [0,
    ''' _MaximumSnubberDelay], except for negative input, which wraps by one period.
    ''' </summary>
    Private _SnubberDelay As Double = 0.0
    Private _MaximumSnubberDelay As Double = 0.315
    ''' <summary>
    ''' Pulse width: each deactivated edge is derived as its activated edge plus this value.
    ''' </summary>
    Private _SnubberOnTime As Double = 0.25
    ''' <summary>
    ''' Starting cap for the on time; the constructor replaces it through the
    ''' MaximumWaveformDeactivatedEdgeTime setter.
    ''' </summary>
    Private _MaximumSnubberOnTime As Double = 5.1000000000000005
    ''' <summary>
    ''' Field initializers run in declaration order, so this uses the defaults above: 0.5 + 0.0 +
    ''' 0.25 = 0.75.
    ''' </summary>
    Private _WaveformFirstDeactivatedEdgeTime As Double = _WaveformFirstActivatedEdgeTime + _SnubberDelay + _SnubberOnTime
    ''' <summary>
    ''' With the defaults this is 3.0 + 0.0 + 0.25 = 3.25.
    ''' </summary>
    Private _WaveformSecondDeactivatedEdgeTime As Double = _WaveformSecondActivatedEdgeTime + _SnubberDelay + _SnubberOnTime
    Private _WaveformDeactivatedEdgeType As EdgeType = EdgeType.FALLING

    Private _WaveformGridlinesImage As Bitmap 'This will save a bitmap covering the entire size of the control, and includes the gridlines
    ''' <summary>
    ''' Cursor clip area saved when a drag starts, so that stopDrag can restore it after the drag
    ''' code narrows the clip.
    ''' </summary>
    Private _OriginalCursorClip As Rectangle
    ''' <summary>
    ''' Set on MouseDown and cleared on MouseUp; MouseMove events arrive even with no button held,
    ''' so this flag keeps plain hovering from moving edges.
    ''' </summary>
    Private _DragEnabled As Boolean = False
    Private _Initialize As Boolean = True
    Private _Inverted As Boolean = False

    ''' <summary>
    ''' Picks which level an edge leaves from: a RISING activated edge goes from the bottom line to
    ''' the top, and FALLING goes the other way.
    ''' </summary>
    Public Enum EdgeType
        RISING
        FALLING
    End Enum

    ''' <summary>
    ''' Side of an edge that a modulation box extends to: POSITIVE toward later times (right),
    ''' NEGATIVE toward earlier times (left).
    ''' </summary>
    Public Enum ModulationPolarity
        POSITIVE
        NEGATIVE
    End Enum

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        DoubleBuffered = True
        ' Default size; the gridlines and every pixel position are scaled from Width and Height,
        ' so the layout follows any later resize.
        Size = New System.Drawing.Size(500, 60)
        BackColor = Color.White
        ' Both handles share the same three handlers; updateWaveformFromDrag tells them apart by
        ' comparing the sender's Name.
        AddHandler ActivatedEdgeClickAndDrag.MouseDown, AddressOf initializeDrag
        AddHandler ActivatedEdgeClickAndDrag.MouseUp, AddressOf stopDrag
        AddHandler ActivatedEdgeClickAndDrag.MouseMove, AddressOf updateWaveformFromDrag
        AddHandler DeactivatedEdgeClickAndDrag.MouseDown, AddressOf initializeDrag
        AddHandler DeactivatedEdgeClickAndDrag.MouseUp, AddressOf stopDrag
        AddHandler DeactivatedEdgeClickAndDrag.MouseMove, AddressOf updateWaveformFromDrag

        ' Must come before the first updateWaveform, because drawWaveform copies this bitmap as
        ' its base.
        _WaveformGridlinesImage = drawWaveformGridlines()
        ' Assigning through the property rather than the field derives _MaximumSnubberOnTime from
        ' the defaults: 1.5 - 0.5 = 1.0, which is above 0, so the cap becomes min(1.0,
        ' 5.1000000000000005) rounded to 0.02, that is 1.0. The assignment also redraws once.
        MaximumWaveformDeactivatedEdgeTime = _MaximumWaveformDeactivatedEdgeTime
        updateWaveform()
    End Sub

    Public Property WaveformColor() As Color
        Get
            Return _WaveformColor
        End Get
        Set(ByVal value As Color)
            _WaveformColor = value
            ' Only the pen colour changes, so the cached gridlines are reused.
            updateWaveform()
        End Set
    End Property

    ''' <summary>
    ''' Tells the designer to re-read every property after a set, because this setter can also
    ''' change the first activated and deactivated edge times.
    ''' </summary>
    <System.ComponentModel.RefreshProperties(ComponentModel.RefreshProperties.All)> _
    Public Property WaveformPeriod() As Double
        Get
            Return _WaveformPeriod
        End Get
        Set(ByVal value As Double)
            ' Read before the period changes, because TimeToPosition scales by _WaveformPeriod;
            ' these are pixel x positions under the old period.
            Dim OriginalFirstActivatedEdgePosition As Double = WaveformFirstActivatedEdgePosition
            Dim OriginalFirstDeactivatedEdgePosition As Double = WaveformFirstDeactivatedEdgePosition
            ' Negative periods are clamped to 0; positive values are stored without rounding.
            If value < 0 Then
                _WaveformPeriod = 0
            Else
                _WaveformPeriod = value
            End If
            ' When the period shrinks below the nominal first edge, that edge is reassigned to the
            ' time that its old pixel position maps to under the new period, so it keeps its place
            ' on screen. Example with width 500, two periods and delay 0: the edge at 0.5 under
            ' period 5 sits at x 29.5, and with period 0.4 x 29.5 maps back to 2*0.4*24.5/490 =
            ' 0.04.
            If _WaveformPeriod < _NominalWaveformFirstActivatedEdgeTime Then
                _NominalWaveformFirstActivatedEdgeTime = PositionToTime(OriginalFirstActivatedEdgePosition)
            End If
            ' The same pixel-preserving remap for the first deactivated edge, applied only when
            ' the period now ends before it.
            If _WaveformPeriod < _WaveformFirstDeactivatedEdgeTime Then
                _WaveformFirstDeactivatedEdgeTime = PositionToTime(OriginalFirstDeactivatedEdgePosition)
            End If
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

    Public Property SnubberDelay() As Double
        'Not to be confused with the delta between the waveform edges
        Get
            Return _SnubberDelay
        End Get
        Set(ByVal value As Double)
            ' A negative delay wraps by one period: -0.1 with period 5 becomes 4.9. This path is
            ' neither clamped to the maximum nor rounded.
            If value < 0 Then
                _SnubberDelay = value + _WaveformPeriod
            ElseIf value > _MaximumSnubberDelay Then
                _SnubberDelay = _MaximumSnubberDelay 'Enforce maximum delay
            Else
                ' Math.Round defaults to round-half-to-even. Example: 0.0127 / 0.005 = 2.54, which
                ' rounds to 3, giving 0.015.
                _SnubberDelay = Math.Round(value / 0.005) * 0.005 'Enforce granularity of 5 ns
            End If

            ' Both activated edges move by the same delay, so the gap between the two pulses stays
            ' the nominal gap.
            _WaveformFirstActivatedEdgeTime = _NominalWaveformFirstActivatedEdgeTime + _SnubberDelay
            _WaveformSecondActivatedEdgeTime = _NominalWaveformSecondActivatedEdgeTime + _SnubberDelay
            ' If the first pulse would end after the period, its end is pinned to the period and
            ' the on time shrinks to fit. Example: period 5, nominal 0.5, delay 0.3 and on time
            ' 4.5 give 0.8 + 4.5 = 5.3 > 5, so the deactivated edge becomes 5 and the on time
            ' becomes 4.2.
            If _WaveformFirstActivatedEdgeTime + _SnubberOnTime > _WaveformPeriod Then 'Limit if necessary, but preserve edge delta
                _WaveformFirstDeactivatedEdgeTime = _WaveformPeriod
                _SnubberOnTime = _WaveformPeriod - _WaveformFirstActivatedEdgeTime
                _SnubberOnTime = Math.Round(_SnubberOnTime / 0.02) * 0.02 'Enforce granularity of 20ns
            Else
                _WaveformFirstDeactivatedEdgeTime = _WaveformFirstActivatedEdgeTime + _SnubberOnTime
            End If
            ' The second deactivated edge is not limited to the period; it just follows the second
            ' activated edge by the on time, which may already have been shortened above.
            _WaveformSecondDeactivatedEdgeTime = _WaveformSecondActivatedEdgeTime + _SnubberOnTime
            ' The deactivated edge's negative modulation is deactivated time minus the minimum
            ' deactivated time minus the delay, floored at 0. With the defaults: 0.75 - 0.5 - 0 =
            ' 0.25. IIf evaluates both branches, which is harmless here because both are plain
            ' arithmetic.
            _EffectiveFirstDeactivatedEdgeNegativeModulation = CDbl(IIf(_WaveformFirstDeactivatedEdgeTime - _MinimumWaveformDeactivatedEdgeTime - _SnubberDelay > 0, _WaveformFirstDeactivatedEdgeTime - _MinimumWaveformDeactivatedEdgeTime - _SnubberDelay, 0))

            updateWaveform()
        End Set
    End Property

    Public Property MaximumSnubberDelay() As Double
        Get
            Return _MaximumSnubberDelay
        End Get
        Set(ByVal value As Double)
            ' Only the stored cap changes; the current _SnubberDelay is left as is, and the cap
            ' applies to later sets and drags.
            If value < 0 Then
                _MaximumSnubberDelay = 0 'Enforce minimum maximum delay time
            Else
                _MaximumSnubberDelay = Math.Round(value / 0.005) * 0.005 'Enforce granularity of 5 ns
            End If
            updateWaveform()
        End Set

    End Property

    Public Property SnubberOnTime() As Double
        Get
            Return _SnubberOnTime
        End Get
        Set(ByVal value As Double)
            ' A negative on time wraps by one period, unrounded and unclamped, as in the
            ' SnubberDelay setter.
            If value < 0 Then
                _SnubberOnTime = value + _WaveformPeriod
            ElseIf value > _MaximumSnubberOnTime Then
                _SnubberOnTime = _MaximumSnubberOnTime 'Enforce maximum on time
            Else
                ' Example: 0.255 / 0.02 = 12.75, which rounds to 13, giving 0.26.
                _SnubberOnTime = Math.Round(value / 0.02) * 0.02 'Enforce granularity of 20 ns
            End If

            ' Unlike the SnubberDelay setter, this adds the on time to both activated edges with
            ' no limit at the period end.
            _WaveformFirstDeactivatedEdgeTime = _WaveformFirstActivatedEdgeTime + _SnubberOnTime
            _WaveformSecondDeactivatedEdgeTime = _WaveformSecondActivatedEdgeTime + _SnubberOnTime
            ' Recomputed because the first deactivated edge moved; see the SnubberDelay setter for
            ' the formula.
            _EffectiveFirstDeactivatedEdgeNegativeModulation = CDbl(IIf(_WaveformFirstDeactivatedEdgeTime - _MinimumWaveformDeactivatedEdgeTime - _SnubberDelay > 0, _WaveformFirstDeactivatedEdgeTime - _MinimumWaveformDeactivatedEdgeTime - _SnubberDelay, 0))
            updateWaveform()
        End Set

    End Property

    Public Property MaximumWaveformDeactivatedEdgeTime() As Double
        'Note that there is no equivalent control for the activated edge of the waveform, since that is constrained to be at the start of the first period
        Get
            Return _MaximumWaveformDeactivatedEdgeTime
        End Get
        Set(ByVal value As Double)
            ' Clamped at 0, then snapped to the 0.005 grid.
            If value < 0 Then
                _MaximumWaveformDeactivatedEdgeTime = 0 'Enforce minimum maximum delay time
            Else
                _MaximumWaveformDeactivatedEdgeTime = Math.Round(value / 0.005) * 0.005 'Enforce granularity of 5 ns
            End If

            'Update _MaximumSnubberOnTime, if possible
            If _MaximumWaveformDeactivatedEdgeTime - _NominalWaveformFirstActivatedEdgeTime > 0 Then 'In first period (i.e. falls between _NominalWaveformFirstActivatedEdgeTime and _WaveformPeriod)
                ' Example with the defaults: 1.5 - 0.5 = 1.0, under the 5.1000000000000005 cap, so
                ' the result is 1.0. The result is always rounded to the 0.02 grid.
                _MaximumSnubberOnTime = Math.Round(Math.Min(_MaximumWaveformDeactivatedEdgeTime - _NominalWaveformFirstActivatedEdgeTime, 5.1000000000000005) / 0.02) * 0.02 'Enforce granularity of 20 ns
            Else
                ' When the limit lies at or before the nominal activated edge, it is read as lying
                ' in the next period, so one period is added. Example: limit 0.2, nominal 0.5 and
                ' period 5 give 0.2 + 5 - 0.5 = 4.7.
                _MaximumSnubberOnTime = Math.Round(Math.Min(_MaximumWaveformDeactivatedEdgeTime + _WaveformPeriod - _NominalWaveformFirstActivatedEdgeTime, 5.1000000000000005) / 0.02) * 0.02 'Enforce granularity of 20 ns
            End If
            updateWaveform()
        End Set

    End Property

    ''' <summary>
    ''' Read-only; only the MaximumWaveformDeactivatedEdgeTime setter changes it, and both the
    ''' SnubberOnTime setter and the drag code clamp against it.
    ''' </summary>
    Public ReadOnly Property MaximumSnubberOnTime() As Double
        Get
            Return _MaximumSnubberOnTime
        End Get
    End Property

    Public Property NominalWaveformFirstActivatedEdgeTime() As Double
        'Not to be confused with the delta between the waveform edges
        Get
            Return _NominalWaveformFirstActivatedEdgeTime
        End Get
        Set(ByVal value As Double)
            ' Clamped at 0, then snapped to the 0.005 grid.
            If value < 0 Then
                _NominalWaveformFirstActivatedEdgeTime = 0 'Enforce minimum of 0
            Else
                _NominalWaveformFirstActivatedEdgeTime = Math.Round(value / 0.005) * 0.005 'Enforce granularity of 5 ns
            End If
            ' The actual edge is rebuilt from the new nominal value plus the current delay.
            _WaveformFirstActivatedEdgeTime = _NominalWaveformFirstActivatedEdgeTime + _SnubberDelay
            ' Here an on time that runs past the period wraps the deactivated edge to the start of
            ' the period instead of pinning it. Example: period 5, edge 4.5 and on time 0.75 give
            ' 5.25 - 5 = 0.25. drawWaveform then finds the activated edge after the deactivated
            ' edge and draws only gridlines.
            If _WaveformFirstActivatedEdgeTime + _SnubberOnTime > _WaveformPeriod Then 'Does the snubber on time extend past the end of the waveform period?
                _WaveformFirstDeactivatedEdgeTime = _WaveformFirstActivatedEdgeTime + _SnubberOnTime - _WaveformPeriod
            Else
                _WaveformFirstDeactivatedEdgeTime = _WaveformFirstActivatedEdgeTime + _SnubberOnTime
            End If
            ' Same floor-at-0 negative modulation formula as in the SnubberDelay setter.
            _EffectiveFirstDeactivatedEdgeNegativeModulation = CDbl(IIf(_WaveformFirstDeactivatedEdgeTime - _MinimumWaveformDeactivatedEdgeTime - _SnubberDelay > 0, _WaveformFirstDeactivatedEdgeTime - _MinimumWaveformDeactivatedEdgeTime - _SnubberDelay, 0))
            updateWaveform()
        End Set
    End Property

    ''' <summary>
    ''' The nominal time plus _SnubberDelay; it changes only through the setters or a drag.
    ''' </summary>
    Public ReadOnly Property WaveformFirstActivatedEdgeTime() As Double
        Get
            Return _WaveformFirstActivatedEdgeTime
        End Get
    End Property

    ''' <summary>
    ''' A pixel x on the control, not a time; it changes with Width, WaveformPeriod and
    ''' ShowTwoPeriods even when the edge time does not.
    ''' </summary>
    Public ReadOnly Property WaveformFirstActivatedEdgePosition() As Double
        Get
            Return TimeToPosition(_WaveformFirstActivatedEdgeTime)
        End Get
    End Property

    Public ReadOnly Property WaveformFirstDeactivatedEdgeTime() As Double
        Get
            Return _WaveformFirstDeactivatedEdgeTime
        End Get
    End Property

    ''' <summary>
    ''' Pixel x of the first deactivated edge under the current scale; the WaveformPeriod setter
    ''' reads it before changing the period.
    ''' </summary>
    Public ReadOnly Property WaveformFirstDeactivatedEdgePosition() As Double
        Get
            Return TimeToPosition(_WaveformFirstDeactivatedEdgeTime)
        End Get
    End Property

    Public Property NominalWaveformSecondActivatedEdgeTime() As Double
        'Only used for the positive modulation of the second activated edge and the negative modulation of the second deactivated edge
        'Not to be confused with the delta between the waveform edges
        Get
            Return _NominalWaveformSecondActivatedEdgeTime
        End Get
        Set(ByVal value As Double)
            ' Clamped at 0, then snapped to the 0.005 grid, like the first nominal edge.
            If value < 0 Then
                _NominalWaveformSecondActivatedEdgeTime = 0 'Enforce minimum of 0
            Else
                _NominalWaveformSecondActivatedEdgeTime = Math.Round(value / 0.005) * 0.005 'Enforce granularity of 5 ns
            End If
            _WaveformSecondActivatedEdgeTime = _NominalWaveformSecondActivatedEdgeTime + _SnubberDelay
            ' The same wrap-into-the-period rule as for the first pulse. The deactivated negative
            ' modulation is not recomputed here, because that formula only uses the first pulse.
            If _WaveformSecondActivatedEdgeTime + _SnubberOnTime > _WaveformPeriod Then 'Does the snubber on time extend past the end of the waveform period?
                _WaveformSecondDeactivatedEdgeTime = _WaveformSecondActivatedEdgeTime + _SnubberOnTime - _WaveformPeriod
            Else
                _WaveformSecondDeactivatedEdgeTime = _WaveformSecondActivatedEdgeTime + _SnubberOnTime
            End If
            updateWaveform()
        End Set
    End Property

    Public ReadOnly Property WaveformSecondActivatedEdgeTime() As Double
        Get
            Return _WaveformSecondActivatedEdgeTime
        End Get
    End Property

    ''' <summary>
    ''' Pixel x of the second activated edge, scaled like the first-edge position properties.
    ''' </summary>
    Public ReadOnly Property WaveformSecondActivatedEdgePosition() As Double
        Get
            Return TimeToPosition(_WaveformSecondActivatedEdgeTime)
        End Get
    End Property

    Public ReadOnly Property WaveformSecondDeactivatedEdgeTime() As Double
        Get
            Return _WaveformSecondDeactivatedEdgeTime
        End Get
    End Property

    ''' <summary>
    ''' Pixel x of the second deactivated edge under the current scale.
    ''' </summary>
    Public ReadOnly Property WaveformSecondDeactivatedEdgePosition() As Double
        Get
            Return TimeToPosition(_WaveformSecondDeactivatedEdgeTime)
        End Get
    End Property

    Public Property MinimumWaveformDeactivatedEdgeTime() As Double
        'The minimum width of the deactivated edge of the waveform.  This relates to the minimum modulation allowed for the deactivated edge
        Get
            Return _MinimumWaveformDeactivatedEdgeTime
        End Get
        Set(ByVal value As Double)
            ' Clamped at 0, then snapped to the 0.005 grid.
            If value < 0 Then
                _MinimumWaveformDeactivatedEdgeTime = 0 'Enforce positive minimum
            Else
                _MinimumWaveformDeactivatedEdgeTime = Math.Round(value / 0.005) * 0.005 'Enforce granularity of 5 ns
            End If
            ' Raising this minimum lowers the derived negative modulation of the deactivated edge,
            ' down to 0.
            _EffectiveFirstDeactivatedEdgeNegativeModulation = CDbl(IIf(_WaveformFirstDeactivatedEdgeTime - _MinimumWaveformDeactivatedEdgeTime - _SnubberDelay > 0, _WaveformFirstDeactivatedEdgeTime - _MinimumWaveformDeactivatedEdgeTime - _SnubberDelay, 0))
            updateWaveform()
        End Set
    End Property

    Public Property WaveformActivatedEdgeType() As EdgeType
        Get
            Return _WaveformActivatedEdgeType
        End Get
        Set(ByVal value As EdgeType)
            ' Only flips the levels the polyline, boxes and handle heights use; no times change.
            _WaveformActivatedEdgeType = value
            updateWaveform()
        End Set
    End Property

    Public Property WaveformDeactivatedEdgeType() As EdgeType
        Get
            Return _WaveformDeactivatedEdgeType
        End Get
        Set(ByVal value As EdgeType)
            ' Only changes drawing and handle height; no times change.
            _WaveformDeactivatedEdgeType = value
            updateWaveform()
        End Set
    End Property

    Public Property EffectiveActivatedEdgePositiveModulation() As Double
        Get
            Return _EffectiveFirstActivatedEdgePositiveModulation
        End Get
        Set(ByVal value As Double)
            ' Stored exactly as given, with no clamping or grid rounding; it is drawn on both
            ' pulses' activated edges and shown in Label1.
            _EffectiveFirstActivatedEdgePositiveModulation = value
            updateWaveform()
        End Set
    End Property

    Public Property EffectiveActivatedEdgeNegativeModulation() As Double
        Get
            Return _EffectiveFirstActivatedEdgeNegativeModulation
        End Get
        Set(ByVal value As Double)
            ' Stored as given; a value of 0 hides the box to the left of each activated edge.
            _EffectiveFirstActivatedEdgeNegativeModulation = value
            updateWaveform()
        End Set
    End Property

    Public Property EffectiveDeactivatedEdgePositiveModulation() As Double
        Get
            Return _EffectiveFirstDeactivatedEdgePositiveModulation
        End Get
        Set(ByVal value As Double)
            ' Stored as given; it widens the box to the right of each deactivated edge and the
            ' upper bound in Label2.
            _EffectiveFirstDeactivatedEdgePositiveModulation = value
            updateWaveform()
        End Set
    End Property



    Public Property EffectiveDeactivatedEdgeNegativeModulation() As Double
        Get
            Return _EffectiveFirstDeactivatedEdgeNegativeModulation
        End Get
        Set(ByVal value As Double)
            ' Stored as given, but the delay, on-time, nominal-first-edge and minimum-deactivated
            ' setters, and any drag, overwrite it with the derived value.
            _EffectiveFirstDeactivatedEdgeNegativeModulation = value
            updateWaveform()
        End Set
    End Property


    Private Sub initializeDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Saved before the MouseMove code narrows the clip to a one-pixel-high strip, so that
        ' stopDrag can restore it.
        _OriginalCursorClip = Cursor.Clip
        _DragEnabled = True
    End Sub

    ''' <summary>
    ''' Raised after each processed mouse move during a drag, with this control as sender and the
    ''' mouse arguments passed as plain EventArgs.
    ''' </summary>
    Public Event waveformUpdatedFromDrag(ByVal sender As Object, ByVal e As EventArgs)

    Private Sub updateWaveformFromDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If _DragEnabled Then
            ' Pixel width of one period is the drawable width divided by this; it limits the clip
            ' to the first period.
            Dim NumPeriods As Double = CDbl(IIf(_ShowTwoPeriods = True, 2.0, 1.0))
            ' sender is typed Object, so .Name is resolved at run time; it selects which edge the
            ' drag adjusts.
            Select Case sender.Name
                Case ActivatedEdgeClickAndDrag.Name
                    ' Confines the pointer to a one-pixel-high strip at a quarter of the height,
                    ' starting one pixel left of the nominal activated edge, so horizontal motion
                    ' maps directly to delay. The width is the smaller of TimeToPosition of the
                    ' maximum delay and one period's width plus 1.
                    Cursor.Clip = New Rectangle(Me.PointToScreen(New Point(TimeToPosition(_NominalWaveformFirstActivatedEdgeTime) - 1, Me.Height * 0.25)), New Size(Math.Min(TimeToPosition(_MaximumSnubberDelay), (Me.Width - 2 * LeftRightMargins) / NumPeriods + 1), 1))
                    ' The delay is the pointer's time minus the nominal edge. Example with width
                    ' 500, two periods and period 5: x 35 gives 2*5*30/490 = 0.612, and 0.612 -
                    ' 0.5 = 0.112.
                    Dim SnubberDelay As Double = PositionToTime(Me.PointToClient(MousePosition).X) - _NominalWaveformFirstActivatedEdgeTime
                    ' Unlike the SnubberDelay setter, a negative delay here clamps to 0 instead of
                    ' wrapping by a period.
                    If SnubberDelay < 0 Then
                        _SnubberDelay = 0
                    ElseIf SnubberDelay > _MaximumSnubberDelay Then
                        _SnubberDelay = _MaximumSnubberDelay
                    Else
                        _SnubberDelay = SnubberDelay
                    End If
                    ' Shows the value before grid rounding.
                    Label3.Text = "_SnubberDelay: " + _SnubberDelay.ToString
                    _SnubberDelay = Math.Round(_SnubberDelay / 0.005) * 0.005 'Enforce granularity of 5 ns
                    ' From here on the steps mirror the SnubberDelay setter: shift both activated
                    ' edges, pin the first pulse inside the period, then derive the second
                    ' deactivated edge and the negative modulation.
                    _WaveformFirstActivatedEdgeTime = _NominalWaveformFirstActivatedEdgeTime + _SnubberDelay
                    _WaveformSecondActivatedEdgeTime = _NominalWaveformSecondActivatedEdgeTime + _SnubberDelay
                    If _WaveformFirstActivatedEdgeTime + _SnubberOnTime > _WaveformPeriod Then 'Limit if necessary, but preserve edge delta
                        _WaveformFirstDeactivatedEdgeTime = _WaveformPeriod
                        _SnubberOnTime = _WaveformPeriod - _WaveformFirstActivatedEdgeTime
                        _SnubberOnTime = Math.Round(_SnubberOnTime / 0.02) * 0.02 'Enforce granularity of 20 ns
                    Else
                        _WaveformFirstDeactivatedEdgeTime = _WaveformFirstActivatedEdgeTime + _SnubberOnTime
                    End If
                    _WaveformSecondDeactivatedEdgeTime = _WaveformSecondActivatedEdgeTime + _SnubberOnTime
                    _EffectiveFirstDeactivatedEdgeNegativeModulation = CDbl(IIf(_WaveformFirstDeactivatedEdgeTime - _MinimumWaveformDeactivatedEdgeTime - _SnubberDelay > 0, _WaveformFirstDeactivatedEdgeTime - _MinimumWaveformDeactivatedEdgeTime - _SnubberDelay, 0))

                    updateWaveform()

                Case DeactivatedEdgeClickAndDrag.Name
                    ' Normally the strip starts at the activated edge's x. If the deactivated edge
                    ' has wrapped before the activated edge, the strip starts one period to the
                    ' left.
                    If _WaveformFirstDeactivatedEdgeTime >= _WaveformFirstActivatedEdgeTime Then
                        ' The strip width is the smaller of the maximum on time in pixels, shifted
                        ' by the margin, and the distance from the activated edge to the end of
                        ' the first period, plus a few pixels of slack.
                        Cursor.Clip = New Rectangle(Me.PointToScreen(New Point(TimeToPosition(_WaveformFirstActivatedEdgeTime) - 1, Me.Height * 0.75)), New Size(Math.Min(TimeToPosition(_MaximumSnubberOnTime) - LeftRightMargins + 3, (Me.Width - 2 * LeftRightMargins) / NumPeriods - TimeToPosition(_WaveformFirstActivatedEdgeTime) + LeftRightMargins + 2), 1))
                    Else
                        Cursor.Clip = New Rectangle(Me.PointToScreen(New Point(TimeToPosition(_WaveformFirstActivatedEdgeTime - _WaveformPeriod) - 1, Me.Height * 0.75)), New Size(Math.Min(TimeToPosition(_MaximumSnubberOnTime) - LeftRightMargins + 3, (Me.Width - 2 * LeftRightMargins) / NumPeriods - TimeToPosition(_WaveformFirstActivatedEdgeTime) + LeftRightMargins + 2), 1))
                    End If
                    ' Example with width 500, two periods and period 5: x 38 gives 10*33/490 =
                    ' 0.6735, which snaps to 0.68; minus the 0.5 edge gives 0.18, rounded to 3
                    ' decimals.
                    Dim SnubberOnTime As Double = Math.Round(Math.Round(PositionToTime(Me.PointToClient(MousePosition).X) / 0.02) * 0.02 - _WaveformFirstActivatedEdgeTime, 3) 'Enforce granularity of 20 ns prior to subtraction and rounding to remove floating point math errors
                    ' Only the first matching branch applies, so the line that follows enforces
                    ' every upper bound together.
                    If SnubberOnTime < 0 Then
                        _SnubberOnTime = 0
                    ElseIf SnubberOnTime > 5.1000000000000005 Then
                        _SnubberOnTime = 5.1000000000000005
                    ElseIf SnubberOnTime > _MaximumSnubberOnTime Then
                        _SnubberOnTime = _MaximumSnubberOnTime
                    ElseIf SnubberOnTime > _WaveformPeriod - _WaveformFirstActivatedEdgeTime Then
                        _SnubberOnTime = _WaveformPeriod - _WaveformFirstActivatedEdgeTime
                    Else
                        _SnubberOnTime = SnubberOnTime
                    End If
                    ' Whichever check ran, the current maximum and then the time left in the period
                    ' still hold (Mono ignores Cursor.Clip, so the pointer can be anywhere).
                    _SnubberOnTime = Math.Min(Math.Min(_SnubberOnTime, _MaximumSnubberOnTime), _WaveformPeriod - _WaveformFirstActivatedEdgeTime)
                    ' Snapped again because period minus edge time can fall off the 0.02 grid.
                    _SnubberOnTime = Math.Round(_SnubberOnTime / 0.02) * 0.02 'Enforce granularity of 20 ns
                    ' Both deactivated edges follow their activated edges, with no period wrap, as
                    ' in the SnubberOnTime setter.
                    _WaveformFirstDeactivatedEdgeTime = _WaveformFirstActivatedEdgeTime + _SnubberOnTime
                    _WaveformSecondDeactivatedEdgeTime = _WaveformSecondActivatedEdgeTime + _SnubberOnTime
                    ' Recomputed after the on-time change; the formula is the same one the setters
                    ' use.
                    _EffectiveFirstDeactivatedEdgeNegativeModulation = CDbl(IIf(_WaveformFirstDeactivatedEdgeTime - _MinimumWaveformDeactivatedEdgeTime - _SnubberDelay > 0, _WaveformFirstDeactivatedEdgeTime - _MinimumWaveformDeactivatedEdgeTime - _SnubberDelay, 0))

                    updateWaveform()

                    ' Shows the final rounded on time, unlike the delay label, which shows the
                    ' value before rounding.
                    Label3.Text = "_SnubberOnTime: " + _SnubberOnTime.ToString
            End Select
            ' Raised on every move while dragging, even when the rounded value did not change.
            RaiseEvent waveformUpdatedFromDrag(Me, e)
        End If
    End Sub

    Private Sub stopDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Restores whatever clip was recorded at the last MouseDown.
        Cursor.Clip = _OriginalCursorClip
        _DragEnabled = False 'This event will occur whether or not a drag is in progress (this covers the case where the mouse drags off the edge via updateWaveformFromDrag)
    End Sub

    Private Sub ResizeHandler() Handles Me.Resize
        ' The gridlines are drawn to the control's exact size, so they must be rebuilt before
        ' updateWaveform copies them.
        _WaveformGridlinesImage = drawWaveformGridlines()
        updateWaveform()
    End Sub

    Private Function drawWaveformGridlines() As Bitmap 'draw gridlines from top to bottom border, for 2 or 4 periods
        ' Always the control's current size, because drawWaveform copies this bitmap and the
        ' waveform is drawn in the same pixel coordinates.
        Using _32bppRGBAformat As New Bitmap(Me.Width, Me.Height, Imaging.PixelFormat.Format32bppPArgb)
            Using g As Graphics = Graphics.FromImage(_32bppRGBAformat)
                Using Pen As New Pen(Color.DarkGray, 1.5F)
                    g.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                    g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                    Pen.DashStyle = Drawing2D.DashStyle.Dash
                    ' Lines are spaced at half periods: 4 intervals for two periods and 2 for one.
                    Dim NumGridlines As Integer = CInt(IIf(_ShowTwoPeriods = True, 2, 1) * 2)
                    ' Inclusive loop, so NumGridlines + 1 lines are drawn, with both the left and
                    ' right margins marked. With width 500 and 4 intervals: x = 5, 127.5 (CInt
                    ' rounds half to even, giving 128), 250, 372.5 (giving 372) and 495.
                    For i As Integer = 0 To NumGridlines
                        Dim GridlineTopLocation As New Point(CInt(LeftRightMargins + (Me.Width - 2 * LeftRightMargins) / NumGridlines * i), 0)
                        Dim GridlineBottomLocation As New Point(CInt(LeftRightMargins + (Me.Width - 2 * LeftRightMargins) / NumGridlines * i), Me.Height)
                        g.DrawLine(Pen, GridlineTopLocation, GridlineBottomLocation)
                    Next

                    ' Returns a copy because the Using block disposes the bitmap it drew on.
                    Return New Bitmap(_32bppRGBAformat)
                End Using
            End Using
        End Using
    End Function

    Private Function drawWaveform(ByVal initialImage As Image) As Bitmap
        ' Draws on a copy so that the cached gridlines bitmap stays unchanged for the next redraw.
        Using _32bppRGBAformat As New Bitmap(initialImage)
            Using g As Graphics = Graphics.FromImage(_32bppRGBAformat)
                Using waveformPen As New Pen(_WaveformColor, 2)
                    g.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                    g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                    ' The waveform's high and low levels sit TopBottomMargins pixels inside the
                    ' top and bottom edges.
                    Dim TopPosition As Integer = TopBottomMargins
                    Dim BottomPosition As Integer = Me.Height - TopBottomMargins
                    Dim firstActivatedEdge As Double = TimeToPosition(_WaveformFirstActivatedEdgeTime)
                    Dim firstDeactivatedEdge As Double = TimeToPosition(_WaveformFirstDeactivatedEdgeTime)
                    Dim secondActivatedEdge As Double = TimeToPosition(_WaveformSecondActivatedEdgeTime)
                    Dim secondDeactivatedEdge As Double = TimeToPosition(_WaveformSecondDeactivatedEdgeTime)
                    ' Edges of the next period are the first period's edges shifted by one period;
                    ' they are drawn only in two-period mode.
                    Dim thirdActivatedEdge As Double = TimeToPosition(_WaveformFirstActivatedEdgeTime + _WaveformPeriod)
                    Dim thirdDeactivatedEdge As Double = TimeToPosition(_WaveformFirstDeactivatedEdgeTime + _WaveformPeriod)
                    Dim fourthActivatedEdge As Double = TimeToPosition(_WaveformSecondActivatedEdgeTime + _WaveformPeriod)
                    Dim fourthDeactivatedEdge As Double = TimeToPosition(_WaveformSecondDeactivatedEdgeTime + _WaveformPeriod)
                    'Don't draw waveforms in which the activated edge would be after the deactivated edge.  I know this is too restrictive, but ... well ... it's easy
                    If _WaveformFirstActivatedEdgeTime > _WaveformFirstDeactivatedEdgeTime Then
                        ' Returns the gridlines only, so no waveform is shown while the first
                        ' pulse has wrapped.
                        Return New Bitmap(_32bppRGBAformat)
                    End If
                    ' The trace starts at the left margin on the level opposite the activated
                    ' edge's destination: the bottom for RISING and the top for FALLING.
                    Dim FirstPointStart As New PointF(LeftRightMargins, CSng(IIf(_WaveformActivatedEdgeType = EdgeType.RISING, BottomPosition, TopPosition)))
                    Dim FirstPointEnd As New PointF(CSng(firstActivatedEdge), CSng(IIf(_WaveformActivatedEdgeType = EdgeType.RISING, BottomPosition, TopPosition)))
                    Dim SecondPoint As New PointF(CSng(firstActivatedEdge), CSng(IIf(_WaveformActivatedEdgeType = EdgeType.RISING, TopPosition, BottomPosition)))
                    ' Levels at the deactivated edge depend on the deactivated type: FALLING goes
                    ' from the top down to the bottom.
                    Dim ThirdPoint As New PointF(CSng(firstDeactivatedEdge), CSng(IIf(_WaveformDeactivatedEdgeType = EdgeType.FALLING, TopPosition, BottomPosition)))
                    Dim FourthPoint As New PointF(CSng(firstDeactivatedEdge), CSng(IIf(_WaveformDeactivatedEdgeType = EdgeType.FALLING, BottomPosition, TopPosition)))
                    Dim FifthPoint As New PointF(CSng(secondActivatedEdge), CSng(IIf(_WaveformActivatedEdgeType = EdgeType.RISING, BottomPosition, TopPosition)))
                    Dim SixthPoint As New PointF(CSng(secondActivatedEdge), CSng(IIf(_WaveformActivatedEdgeType = EdgeType.RISING, TopPosition, BottomPosition)))
                    Dim SeventhPoint As New PointF(CSng(secondDeactivatedEdge), CSng(IIf(_WaveformDeactivatedEdgeType = EdgeType.FALLING, TopPosition, BottomPosition)))
                    Dim EighthPoint As New PointF(CSng(secondDeactivatedEdge), CSng(IIf(_WaveformDeactivatedEdgeType = EdgeType.FALLING, BottomPosition, TopPosition)))
                    Dim NinthPoint As New PointF(CSng(thirdActivatedEdge), CSng(IIf(_WaveformActivatedEdgeType = EdgeType.RISING, BottomPosition, TopPosition)))
                    Dim TenthPoint As New PointF(CSng(thirdActivatedEdge), CSng(IIf(_WaveformActivatedEdgeType = EdgeType.RISING, TopPosition, BottomPosition)))
                    Dim EleventhPoint As New PointF(CSng(thirdDeactivatedEdge), CSng(IIf(_WaveformDeactivatedEdgeType = EdgeType.FALLING, TopPosition, BottomPosition)))
                    Dim TwelvethPoint As New PointF(CSng(thirdDeactivatedEdge), CSng(IIf(_WaveformDeactivatedEdgeType = EdgeType.FALLING, BottomPosition, TopPosition)))
                    Dim ThirteenthPointStart As New PointF(CSng(fourthActivatedEdge), CSng(IIf(_WaveformActivatedEdgeType = EdgeType.RISING, BottomPosition, TopPosition)))
                    Dim ThirteenthPointEnd As New PointF(CSng(fourthActivatedEdge), CSng(IIf(_WaveformActivatedEdgeType = EdgeType.RISING, TopPosition, BottomPosition)))
                    Dim FourteenthPoint As New PointF(CSng(fourthDeactivatedEdge), CSng(IIf(_WaveformDeactivatedEdgeType = EdgeType.FALLING, TopPosition, BottomPosition)))
                    Dim FifteenthPoint As New PointF(CSng(fourthDeactivatedEdge), CSng(IIf(_WaveformDeactivatedEdgeType = EdgeType.FALLING, BottomPosition, TopPosition)))
                    ' Width - 2*margin + margin is Width - margin, the right margin, where the
                    ' trace ends on the idle level after the last deactivated edge.
                    Dim SixteenthPoint As New PointF(CSng(Me.Width - 2 * LeftRightMargins + LeftRightMargins), CSng(IIf(_WaveformDeactivatedEdgeType = EdgeType.FALLING, BottomPosition, TopPosition)))
                    If _ShowTwoPeriods = True Then
                        ' Points come in pairs at each edge's x, which makes vertical edges joined
                        ' by horizontal runs.
                        g.DrawLines(waveformPen, New PointF() {FirstPointStart, FirstPointEnd, SecondPoint, ThirdPoint, FourthPoint, FifthPoint, SixthPoint, SeventhPoint, EighthPoint, NinthPoint, TenthPoint, EleventhPoint, TwelvethPoint, ThirteenthPointStart, ThirteenthPointEnd, FourteenthPoint, FifteenthPoint, SixteenthPoint})
                    Else
                        ' One-period mode skips the second period's points and runs straight from
                        ' the second pulse's end to the right margin.
                        g.DrawLines(waveformPen, New PointF() {FirstPointStart, FirstPointEnd, SecondPoint, ThirdPoint, FourthPoint, FifthPoint, SixthPoint, SeventhPoint, EighthPoint, SixteenthPoint})
                    End If
                End Using
                ' A copy is returned because the Using block disposes the bitmap it drew on.
                Return New Bitmap(_32bppRGBAformat)
            End Using
        End Using
    End Function

    Private Function drawWaveformEffectiveModulations(ByVal initialImage As Image) As Bitmap
        ' The Using takes ownership of the passed image: it is drawn on directly and disposed at
        ' the end, so callers must not use it afterwards.
        Using _32bppRGBAformat As Image = initialImage
            Using g As Graphics = Graphics.FromImage(_32bppRGBAformat)
                Using Pen As New Pen(Color.FromArgb(60, 60, 60), 2)
                    g.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                    g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

                    Pen.DashStyle = Drawing2D.DashStyle.Dash

                    ' Each edge gets a box at its own time and at the times one and two periods
                    ' later. Those two periods later start at or past the right margin in
                    ' two-period mode, so only negative boxes reaching back left can show.
                    Dim First_Activated_Edge_Positive_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformFirstActivatedEdgeTime, CBool(IIf(WaveformActivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstActivatedEdgePositiveModulation, ModulationPolarity.POSITIVE)
                    Dim Second_Activated_Edge_Positive_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformFirstActivatedEdgeTime + _WaveformPeriod, CBool(IIf(WaveformActivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstActivatedEdgePositiveModulation, ModulationPolarity.POSITIVE)
                    Dim Third_Activated_Edge_Positive_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformFirstActivatedEdgeTime + _WaveformPeriod * 2, CBool(IIf(WaveformActivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstActivatedEdgePositiveModulation, ModulationPolarity.POSITIVE)

                    Dim First_Activated_Edge_Negative_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformFirstActivatedEdgeTime, CBool(IIf(WaveformActivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstActivatedEdgeNegativeModulation, ModulationPolarity.NEGATIVE)
                    Dim Second_Activated_Edge_Negative_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformFirstActivatedEdgeTime + _WaveformPeriod, CBool(IIf(WaveformActivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstActivatedEdgeNegativeModulation, ModulationPolarity.NEGATIVE)
                    Dim Third_Activated_Edge_Negative_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformFirstActivatedEdgeTime + _WaveformPeriod * 2, CBool(IIf(WaveformActivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstActivatedEdgeNegativeModulation, ModulationPolarity.NEGATIVE)

                    Dim First_Deactivated_Edge_Positive_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformFirstDeactivatedEdgeTime, CBool(IIf(WaveformDeactivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstDeactivatedEdgePositiveModulation, ModulationPolarity.POSITIVE)
                    Dim Second_Deactivated_Edge_Positive_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformFirstDeactivatedEdgeTime + _WaveformPeriod, CBool(IIf(WaveformDeactivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstDeactivatedEdgePositiveModulation, ModulationPolarity.POSITIVE)
                    Dim Third_Deactivated_Edge_Positive_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformFirstDeactivatedEdgeTime + _WaveformPeriod * 2, CBool(IIf(WaveformDeactivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstDeactivatedEdgePositiveModulation, ModulationPolarity.POSITIVE)

                    Dim First_Deactivated_Edge_Negative_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformFirstDeactivatedEdgeTime, CBool(IIf(WaveformDeactivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstDeactivatedEdgeNegativeModulation, ModulationPolarity.NEGATIVE)
                    Dim Second_Deactivated_Edge_Negative_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformFirstDeactivatedEdgeTime + _WaveformPeriod, CBool(IIf(WaveformDeactivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstDeactivatedEdgeNegativeModulation, ModulationPolarity.NEGATIVE)
                    Dim Third_Deactivated_Edge_Negative_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformFirstDeactivatedEdgeTime + _WaveformPeriod * 2, CBool(IIf(WaveformDeactivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstDeactivatedEdgeNegativeModulation, ModulationPolarity.NEGATIVE)

                    Dim SecondPulse_First_Activated_Edge_Positive_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformSecondActivatedEdgeTime, CBool(IIf(WaveformActivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstActivatedEdgePositiveModulation, ModulationPolarity.POSITIVE)
                    Dim SecondPulse_Second_Activated_Edge_Positive_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformSecondActivatedEdgeTime + _WaveformPeriod, CBool(IIf(WaveformActivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstActivatedEdgePositiveModulation, ModulationPolarity.POSITIVE)
                    Dim SecondPulse_Third_Activated_Edge_Positive_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformSecondActivatedEdgeTime + _WaveformPeriod * 2, CBool(IIf(WaveformActivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstActivatedEdgePositiveModulation, ModulationPolarity.POSITIVE)

                    Dim SecondPulse_First_Activated_Edge_Negative_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformSecondActivatedEdgeTime, CBool(IIf(WaveformActivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstActivatedEdgeNegativeModulation, ModulationPolarity.NEGATIVE)
                    Dim SecondPulse_Second_Activated_Edge_Negative_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformSecondActivatedEdgeTime + _WaveformPeriod, CBool(IIf(WaveformActivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstActivatedEdgeNegativeModulation, ModulationPolarity.NEGATIVE)
                    Dim SecondPulse_Third_Activated_Edge_Negative_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformSecondActivatedEdgeTime + _WaveformPeriod * 2, CBool(IIf(WaveformActivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstActivatedEdgeNegativeModulation, ModulationPolarity.NEGATIVE)

                    Dim SecondPulse_First_Deactivated_Edge_Positive_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformSecondDeactivatedEdgeTime, CBool(IIf(WaveformDeactivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstDeactivatedEdgePositiveModulation, ModulationPolarity.POSITIVE)
                    Dim SecondPulse_Second_Deactivated_Edge_Positive_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformSecondDeactivatedEdgeTime + _WaveformPeriod, CBool(IIf(WaveformDeactivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstDeactivatedEdgePositiveModulation, ModulationPolarity.POSITIVE)
                    Dim SecondPulse_Third_Deactivated_Edge_Positive_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformSecondDeactivatedEdgeTime + _WaveformPeriod * 2, CBool(IIf(WaveformDeactivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstDeactivatedEdgePositiveModulation, ModulationPolarity.POSITIVE)

                    Dim SecondPulse_First_Deactivated_Edge_Negative_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformSecondDeactivatedEdgeTime, CBool(IIf(WaveformDeactivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstDeactivatedEdgeNegativeModulation, ModulationPolarity.NEGATIVE)
                    Dim SecondPulse_Second_Deactivated_Edge_Negative_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformSecondDeactivatedEdgeTime + _WaveformPeriod, CBool(IIf(WaveformDeactivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstDeactivatedEdgeNegativeModulation, ModulationPolarity.NEGATIVE)
                    Dim SecondPulse_Third_Deactivated_Edge_Negative_Modulation_Point_Set As PointF() = GenerateModulatedPoints(_WaveformSecondDeactivatedEdgeTime + _WaveformPeriod * 2, CBool(IIf(WaveformDeactivatedEdgeType = EdgeType.RISING, True, False)), _EffectiveFirstDeactivatedEdgeNegativeModulation, ModulationPolarity.NEGATIVE)

                    ' Every point set is built above whatever the mode; only the sets for
                    ' modulations other than 0 are drawn.
                    If _ShowTwoPeriods = True Then
                        If _EffectiveFirstActivatedEdgePositiveModulation <> 0 Then
                            g.DrawLines(Pen, First_Activated_Edge_Positive_Modulation_Point_Set)
                            g.DrawLines(Pen, Second_Activated_Edge_Positive_Modulation_Point_Set)
                            g.DrawLines(Pen, Third_Activated_Edge_Positive_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_First_Activated_Edge_Positive_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_Second_Activated_Edge_Positive_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_Third_Activated_Edge_Positive_Modulation_Point_Set)
                        End If

                        If _EffectiveFirstActivatedEdgeNegativeModulation <> 0 Then
                            g.DrawLines(Pen, First_Activated_Edge_Negative_Modulation_Point_Set)
                            g.DrawLines(Pen, Second_Activated_Edge_Negative_Modulation_Point_Set)
                            g.DrawLines(Pen, Third_Activated_Edge_Negative_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_First_Activated_Edge_Negative_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_Second_Activated_Edge_Negative_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_Third_Activated_Edge_Negative_Modulation_Point_Set)
                        End If

                        If _EffectiveFirstDeactivatedEdgePositiveModulation <> 0 Then
                            g.DrawLines(Pen, First_Deactivated_Edge_Positive_Modulation_Point_Set)
                            g.DrawLines(Pen, Second_Deactivated_Edge_Positive_Modulation_Point_Set)
                            g.DrawLines(Pen, Third_Deactivated_Edge_Positive_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_First_Deactivated_Edge_Positive_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_Second_Deactivated_Edge_Positive_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_Third_Deactivated_Edge_Positive_Modulation_Point_Set)
                        End If

                        If _EffectiveFirstDeactivatedEdgeNegativeModulation <> 0 Then
                            g.DrawLines(Pen, First_Deactivated_Edge_Negative_Modulation_Point_Set)
                            g.DrawLines(Pen, Second_Deactivated_Edge_Negative_Modulation_Point_Set)
                            g.DrawLines(Pen, Third_Deactivated_Edge_Negative_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_First_Deactivated_Edge_Negative_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_Second_Deactivated_Edge_Negative_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_Third_Deactivated_Edge_Negative_Modulation_Point_Set)
                        End If
                    Else
                        ' One-period mode draws only the boxes at each pulse's own edges.
                        If _EffectiveFirstActivatedEdgePositiveModulation <> 0 Then
                            g.DrawLines(Pen, First_Activated_Edge_Positive_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_First_Activated_Edge_Positive_Modulation_Point_Set)
                        End If

                        If _EffectiveFirstActivatedEdgeNegativeModulation <> 0 Then
                            g.DrawLines(Pen, First_Activated_Edge_Negative_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_First_Activated_Edge_Negative_Modulation_Point_Set)
                        End If
                        If _EffectiveFirstDeactivatedEdgePositiveModulation <> 0 Then
                            g.DrawLines(Pen, First_Deactivated_Edge_Positive_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_First_Deactivated_Edge_Positive_Modulation_Point_Set)
                        End If
                        If _EffectiveFirstDeactivatedEdgeNegativeModulation <> 0 Then
                            g.DrawLines(Pen, First_Deactivated_Edge_Negative_Modulation_Point_Set)
                            g.DrawLines(Pen, SecondPulse_First_Deactivated_Edge_Negative_Modulation_Point_Set)
                        End If
                    End If
                    ' Shows each first-pulse edge as [edge - negative : edge + positive] rounded
                    ' to 3 decimals. With the constructor defaults both modulations are 0, giving
                    ' "[0.5:0.5]" for the activated edge and "[0.75:0.75]" for the deactivated
                    ' edge.
                    Label1.Text = "[" & Math.Round(_WaveformFirstActivatedEdgeTime - _EffectiveFirstActivatedEdgeNegativeModulation, 3).ToString & ":" & Math.Round(_WaveformFirstActivatedEdgeTime + _EffectiveFirstActivatedEdgePositiveModulation, 3).ToString & "]"
                    Label2.Text = "[" & Math.Round(_WaveformFirstDeactivatedEdgeTime - _EffectiveFirstDeactivatedEdgeNegativeModulation, 3).ToString & ":" & Math.Round(_WaveformFirstDeactivatedEdgeTime + _EffectiveFirstDeactivatedEdgePositiveModulation, 3).ToString & "]"

                    ' A copy is returned because the Using block disposes the image.
                    Return New Bitmap(_32bppRGBAformat)
                End Using
            End Using
        End Using
    End Function

    Private Sub updateWaveform()
        ' Order matters: the waveform is drawn on a copy of the gridlines, and the modulation step
        ' then draws on and disposes that intermediate bitmap.
        Dim waveformOnly As Bitmap = drawWaveform(_WaveformGridlinesImage)
        Me.BackgroundImage = drawWaveformEffectiveModulations(waveformOnly)
        ' Centres the handle on the first activated edge's x, at a quarter of the height for
        ' RISING and three quarters otherwise, which is where the drag clip strip sits.
        ActivatedEdgeClickAndDrag.Location = New Point(CInt(TimeToPosition(_WaveformFirstActivatedEdgeTime) - ActivatedEdgeClickAndDrag.Width / 2), CInt(IIf(_WaveformActivatedEdgeType = EdgeType.RISING, Me.Height * 0.25 - ActivatedEdgeClickAndDrag.Height / 2, Me.Height * 0.75 - ActivatedEdgeClickAndDrag.Height / 2)))
        ' Same placement for the deactivated handle, keyed on the deactivated edge type.
        DeactivatedEdgeClickAndDrag.Location = New Point(CInt(TimeToPosition(_WaveformFirstDeactivatedEdgeTime) - DeactivatedEdgeClickAndDrag.Width / 2), CInt(IIf(_WaveformDeactivatedEdgeType = EdgeType.RISING, Me.Height * 0.25 - DeactivatedEdgeClickAndDrag.Height / 2, Me.Height * 0.75 - DeactivatedEdgeClickAndDrag.Height / 2)))
    End Sub

    Public Function TimeToPosition(ByVal time As Double) As Double 'Conversion between time and the pixel coordinates on the control.  If you change one of the margins, only true if LeftRightMargins and TopBottomMargins are the same.  
        If _ShowTwoPeriods = True Then
            ' Example with width 500 and period 5: time 0.5 maps to 0.5/5*490/2 + 5 = 29.5 in
            ' two-period mode, and to 54 in one-period mode.
            Return time / _WaveformPeriod * (Me.Width - 2 * LeftRightMargins) / 2 + LeftRightMargins
        Else
            Return time / _WaveformPeriod * (Me.Width - 2 * LeftRightMargins) + LeftRightMargins
        End If
    End Function

    Public Function PositionToTime(ByVal position As Double) As Double 'Conversion between the pixel coordinates on the control and time  If you change one of the margins, only true if LeftRightMargins and TopBottomMargins are the same.  
        If _ShowTwoPeriods = True Then
            ' Exact inverse of TimeToPosition: x 29.5 under width 500, period 5 and two periods
            ' gives 2*5*24.5/490 = 0.5.
            Return 2 * _WaveformPeriod * (position - LeftRightMargins) / (Me.Width - 2 * LeftRightMargins)
        Else
            Return _WaveformPeriod * (position - LeftRightMargins) / (Me.Width - 2 * LeftRightMargins)
        End If
    End Function

    ''' <summary>
    ''' Returns four points for an open box from the edge to edge ± modulationLimit. It runs along
    ''' one level to the limit, across to the other level, and back to the edge, so the edge itself
    ''' is left to the waveform trace.
    ''' </summary>
    Private Function GenerateModulatedPoints(ByVal waveformEdge As Double, ByVal rise As Boolean, ByVal modulationLimit As Double, ByVal polarity As ModulationPolarity) As PointF()
        Dim TopPosition As Integer = TopBottomMargins
        Dim BottomPosition As Integer = Me.Height - TopBottomMargins
        Dim waveformEdgeLocation As Double = TimeToPosition(waveformEdge)
        Dim modulationLimitLocation As Double
        If polarity = ModulationPolarity.POSITIVE Then
            ' Positive boxes reach later in time, to the right of the edge.
            modulationLimitLocation = TimeToPosition(waveformEdge + modulationLimit)
            If rise Then
                Return New PointF() {New PointF(waveformEdgeLocation, BottomPosition), New PointF(modulationLimitLocation, BottomPosition), New PointF(modulationLimitLocation, TopPosition), New PointF(waveformEdgeLocation, TopPosition)}
            Else
                Return New PointF() {New PointF(waveformEdgeLocation, TopPosition), New PointF(modulationLimitLocation, TopPosition), New PointF(modulationLimitLocation, BottomPosition), New PointF(waveformEdgeLocation, BottomPosition)}
            End If
        Else
            ' Negative boxes reach earlier in time, to the left of the edge.
            modulationLimitLocation = TimeToPosition(waveformEdge - modulationLimit)
            If rise Then
                Return New PointF() {New PointF(waveformEdgeLocation, TopPosition), New PointF(modulationLimitLocation, TopPosition), New PointF(modulationLimitLocation, BottomPosition), New PointF(waveformEdgeLocation, BottomPosition)}
            Else
                Return New PointF() {New PointF(waveformEdgeLocation, BottomPosition), New PointF(modulationLimitLocation, BottomPosition), New PointF(modulationLimitLocation, TopPosition), New PointF(waveformEdgeLocation, TopPosition)}
            End If
        End If
    End Function

    Private Sub EnableChanged_Handler(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        'In order to keep the waveform matched to the state of the control, all (both) visibility sources of the waveform for this Snubber See-Saw Controls need to be toggled with the associated control's state.  All visibility sources of the waveform is the waveform itself (as a background image), theActivatedEdgeClickAndDrag and DeactivatedEdgeClickAndDrag objects
        If Me.Enabled = False Then
            ' Hidden handles get no mouse events, so no drag can start while the control is
            ' disabled.
            ActivatedEdgeClickAndDrag.Visible = False
            DeactivatedEdgeClickAndDrag.Visible = False

        Else
            ActivatedEdgeClickAndDrag.Visible = True
            DeactivatedEdgeClickAndDrag.Visible = True

        End If
    End Sub

    Public Function GetWaveformImage(ByVal ShowTwoPeriod As Boolean) As Image 'image either has one or two periods shown
        Dim OriginalShowTwoPeriods As Boolean = _ShowTwoPeriods
        ' Setting through the property rebuilds the gridlines and redraws, so BackgroundImage
        ' reflects the requested mode before it is copied.
        ShowTwoPeriods = ShowTwoPeriod
        ' Copied so that the returned image is unaffected by the redraw when the mode is restored.
        Dim returnValue = New Bitmap(Me.BackgroundImage)
        ' Restoring through the property redraws again, so the control looks as it did before the
        ' call.
        ShowTwoPeriods = OriginalShowTwoPeriods
        Return returnValue
    End Function

    Public Function GetGridlinesImage() As Image 'image either has one or two periods shown
        ' Returns the cached bitmap itself rather than a copy, so drawing on it changes the base
        ' of every later redraw until the next rebuild.
        Return _WaveformGridlinesImage
    End Function

    Public Sub DrawOverlay(ByVal OverlayImage As Image)
        ' The Using disposes the current background only after a new copy has been assigned, so
        ' the control never refers to a disposed image.
        Using origImage As Image = Me.BackgroundImage
            Using g As Graphics = Graphics.FromImage(origImage)
                g.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                ' The overlay is drawn at the origin and lasts only until the next updateWaveform
                ' replaces BackgroundImage.
                g.DrawImage(OverlayImage, New Point(0, 0))
                Me.BackgroundImage = New Bitmap(origImage)
            End Using
        End Using
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' WS_EX_COMPOSITED has Windows paint this window and its child controls bottom-to-top
            ' with double buffering, which reduces flicker while the handles move over the
            ' background.
            cp.ExStyle = cp.ExStyle Or &H2000000 'WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
End Class

' Draws a vertical bar gauge whose filled height shows MeasurementValue, with slanted marker lines
' at the high and low limits, and shows the result as the control's BackgroundImage. Every
' property setter stores its value and then calls drawIndicatorBar, which rebuilds the picture in
' two steps. drawIndicatorLevel fills the level onto a fresh copy of the blank resource bitmap and
' keeps the result in _indicatorBarImageInProgress. drawLimitMarkers then draws the limit lines
' onto a copy of that image, so the two steps must run in this order. All vertical positions come
' from calculateY, which maps values between MinValue and MaxValue onto the control's height.
Imports System.Drawing.Drawing2D

Public Class indicatorBar

    'Private variables
    Private _highLimitValue As Single = 75
    Private _lowLimitValue As Single = 25
    Private _maxValue As Single = 100
    Private _minValue As Single = 0
    Private _measurementValue As Single = 45

    ''' <summary>
    ''' Pristine base image; each redraw starts from a copy of it, so earlier levels never build up.
    ''' </summary>
    Private _blankIndicatorBar As Bitmap
    ''' <summary>
    ''' Bar with the level fill but no markers; only drawIndicatorLevel writes it and
    ''' drawLimitMarkers reads it.
    ''' </summary>
    Private _indicatorBarImageInProgress As Bitmap

    ''' <summary>
    ''' X position where the front face meets the slanted side face.
    ''' </summary>
    Private _horizontalOffset As Single = 50
    ''' <summary>
    ''' Vertical rise of the slanted edges; calculateY also leaves this much height unused at the
    ''' top.
    ''' </summary>
    Private _diagonalOffset As Single = 14.5
    Private _limitMarkerWidth As Single = 3

    Sub New()
        InitializeComponent()
        ' Size is set before the first draw because calculateY and the path points read Height and
        ' Width.
        Me.Size = New Size(66, 159)
        _blankIndicatorBar = My.Resources.indicator_flags_bar1
        drawIndicatorBar()
    End Sub

#Region " Properties "

    Public Property HighLimitValue() As Single
        Get
            Return _highLimitValue
        End Get

        Set(ByVal value As Single)
            _highLimitValue = value
            drawIndicatorBar()
        End Set
    End Property

    Public Property LowLimitValue() As Single
        Get
            Return _lowLimitValue
        End Get
        Set(ByVal value As Single)
            _lowLimitValue = value
            _lowLimitValue = value
            drawIndicatorBar()

        End Set
    End Property

    <ComponentModel.RefreshProperties(ComponentModel.RefreshProperties.Repaint)> _
    Public Property MaxValue() As Single
        Get
            Return _maxValue
        End Get
        Set(ByVal value As Single)
            ' A maximum of zero or less becomes 1; if the minimum then lies above it, MinValue
            ' resets to 0 through its own setter, which also redraws.
            _maxValue = IIf(value <= 0, 1, value)
            If _maxValue < _minValue Then _
                MinValue = 0
            drawIndicatorBar()
        End Set
    End Property

    <ComponentModel.RefreshProperties(ComponentModel.RefreshProperties.Repaint)> _
    Public Property MinValue() As Single
        Get
            Return _minValue
        End Get
        Set(ByVal value As Single)
            ' A minimum at or above the maximum is clamped to one below it.
            If _maxValue <= value Then
                _minValue = _maxValue - 1
            ElseIf value > _measurementValue Then
                _minValue = value
            Else
                _minValue = value
            End If
            drawIndicatorBar()
        End Set
    End Property

    Public Property MeasurementValue() As Single
        Get
            Return _measurementValue
        End Get
        Set(ByVal value As Single)
            ' An unchanged value returns early without redrawing; other values are clamped to the
            ' current range, e.g. 120 with a maximum of 100 stores 100.
            If value = _measurementValue Then Exit Property
            If value > _maxValue Then
                _measurementValue = _maxValue
            ElseIf value < _minValue Then
                _measurementValue = _minValue
            Else
                _measurementValue = value
            End If
            drawIndicatorBar()
        End Set
    End Property

#End Region


    ''' <summary>
    ''' The level must be drawn first, because the markers are copied onto the image it produces.
    ''' </summary>
    Private Sub drawIndicatorBar()
        drawIndicatorLevel()
        drawLimitMarkers()
        Me.Refresh()
    End Sub

    Private Sub drawLimitMarkers()
        Dim bmp As New Bitmap(_indicatorBarImageInProgress)
        Dim g As Graphics = Graphics.FromImage(bmp)

        Dim pen As New Pen(Color.FromArgb(255, 80, 80, 80), _limitMarkerWidth)

        g.SmoothingMode = SmoothingMode.AntiAlias

        Dim highY = calculateY(_highLimitValue)
        Dim lowY = calculateY(_lowLimitValue)

        ' A limit equal to the minimum would sit at the bottom edge and is not drawn.
        If _highLimitValue <> _minValue Then
            g.DrawLine(pen, New PointF(0, highY), New PointF(_horizontalOffset, highY))
            g.DrawLine(pen, New PointF(_horizontalOffset - 1, highY), New PointF(Me.Width, highY - _diagonalOffset))
        End If

        If _lowLimitValue <> _minValue Then
            ' The low marker is raised by the pen width so that it sits just above its value's
            ' line.
            g.DrawLine(pen, New PointF(0, lowY - _limitMarkerWidth), New PointF(_horizontalOffset, lowY - _limitMarkerWidth))
            g.DrawLine(pen, New PointF(_horizontalOffset - 1, lowY - _limitMarkerWidth), New PointF(Me.Width, lowY - _limitMarkerWidth - _diagonalOffset))
        End If

        g.Dispose()
        pen.Dispose()
        ' The replaced background is disposed only after the new copy is assigned, so the control
        ' always has an image to paint.
        Dim oldBackground As Image = Me.BackgroundImage
        Me.BackgroundImage = New Bitmap(bmp)
        If oldBackground IsNot Nothing Then oldBackground.Dispose()
        bmp.Dispose()
    End Sub

    Private Function calculateY(ByVal value As Single)
        ' With Height 159, min 0 and max 100, a value of 45 gives 159 - 144.5*0.45 = 93.975; the
        ' minimum maps to 159 (bottom) and the maximum to 14.5.
        Return Me.Height - (Me.Height - _diagonalOffset) * (value - _minValue) / (_maxValue - _minValue)
    End Function

    Private Sub drawIndicatorLevel()
        Dim bmp As New Bitmap(_blankIndicatorBar)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim brush As Brush = New SolidBrush(Color.DarkBlue)
        Dim path As New Drawing2D.GraphicsPath

        path.StartFigure()
        ' First figure: front face, from the bottom left up to the level, with a slanted top
        ' meeting the left edge at the level's Y.
        path.AddLines(New PointF() {
                  New PointF(0, Me.Height),
                  New PointF(_horizontalOffset, Me.Height),
                  New PointF(_horizontalOffset, calculateY(_measurementValue) - _diagonalOffset),
                  New PointF(17, calculateY(_measurementValue) - _diagonalOffset),
                  New PointF(0, calculateY(_measurementValue))})
        path.CloseAllFigures()

        path.StartFigure()
        ' Second figure: side face, a parallelogram that rises by the diagonal offset toward the
        ' right edge.
        path.AddLines(New PointF() {
                  New PointF(_horizontalOffset, Me.Height),
                  New PointF(Me.Width, Me.Height - _diagonalOffset),
                  New PointF(Me.Width, calculateY(_measurementValue) - _diagonalOffset),
                  New PointF(_horizontalOffset, calculateY(_measurementValue) - _diagonalOffset)})
        path.CloseAllFigures()

        g.SmoothingMode = SmoothingMode.AntiAlias
        g.FillPath(brush, path)
        path.Dispose()
        g.Dispose()
        brush.Dispose()

        ' The previous image is disposed before it is replaced, to release its bitmap memory on
        ' every redraw.
        If _indicatorBarImageInProgress IsNot Nothing Then _indicatorBarImageInProgress.Dispose()
        _indicatorBarImageInProgress = New Bitmap(bmp)
        bmp.Dispose()

    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' OR keeps every base style and adds one extra extended-style bit.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class

' Draws a horizontal gauge made of a black outline, a gradient bar whose length is the value's
' share of the min–max span, the name at top left, and the rounded value with its unit at top
' right. Every property setter stores its field and then calls drawIndicatorBar. That method
' renders the whole picture into a new bitmap and installs a copy as BackgroundImage. The value,
' min and max setters keep min ≤ value ≤ max among themselves. The four threshold limits are
' stored as given and only decide the bar's color.
Imports System.Drawing.Drawing2D
Public Class BlackboxIndicatorBar

    ''' <summary>
    ''' Each status has a color pair used as a gradient: color 1 at the left margin and color 2 at
    ''' the right margin.
    ''' </summary>
    Private ReadOnly NominalColor1 As Color = Color.FromArgb(27, 77, 101)
    Private ReadOnly NominalColor2 As Color = Color.FromArgb(41, 137, 177)
    Private ReadOnly WarningColor1 As Color = Color.FromArgb(183, 108, 34)
    Private ReadOnly WarningColor2 As Color = Color.FromArgb(190, 115, 41)
    Private ReadOnly FaultColor1 As Color = Color.FromArgb(139, 27, 27)
    Private ReadOnly FaultColor2 As Color = Color.FromArgb(153, 41, 41)

    ''' <summary>
    ''' These are pixel distances from the control's edges to the bar track. The 20-pixel top margin
    ''' puts the track below the text line, which is drawn at y = 2.5.
    ''' </summary>
    Private _leftIndicatorBarMargin As Double = 5
    Private _rightIndicatorBarMargin As Double = 5
    Private _topIndicatorBarMargin As Double = 20
    Private _bottomIndicatorBarMargin As Double = 1
    Private _indicatorFont As Font = New Font("Microsoft YaHei", 8, FontStyle.Regular)
    Private _indicatorName As String = "Indicator Name"
    Private _indicatorUnit As String = "V"
    Private _indicatorValue As Double = 50
    Private _indicatorMinValue As Double = 0
    Private _indicatorMaxValue As Double = 100
    ''' <summary>
    ''' With these defaults, a value is fault below 25, warning from 25 up to but not including
    ''' 37.5, nominal from 37.5 to 62.5, warning above 62.5 up to 75, and fault above 75.
    ''' </summary>
    Private _indicatorHighFaultValue As Double = 75
    Private _indicatorHighWarnValue As Double = 62.5
    Private _indicatorLowWarnValue As Double = 37.5
    Private _indicatorLowFaultValue As Double = 25

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DoubleBuffered = True
        ' Renders the default picture at the size left by InitializeComponent.
        drawIndicatorBar()

    End Sub

    Public Property leftIndicatorBarMargin As Double
        Get
            Return _leftIndicatorBarMargin
        End Get
        Set(value As Double)
            _leftIndicatorBarMargin = value
            drawIndicatorBar()
        End Set
    End Property

    Public Property rightIndicatorBarMargin As Double
        Get
            Return _rightIndicatorBarMargin
        End Get
        Set(value As Double)
            _rightIndicatorBarMargin = value
            drawIndicatorBar()
        End Set
    End Property

    Public Property topIndicatorBarMargin As Double
        Get
            Return _topIndicatorBarMargin
        End Get
        Set(value As Double)
            _topIndicatorBarMargin = value
            drawIndicatorBar()
        End Set
    End Property

    Public Property bottomIndicatorBarMargin As Double
        Get
            Return _bottomIndicatorBarMargin
        End Get
        Set(value As Double)
            _bottomIndicatorBarMargin = value
            drawIndicatorBar()
        End Set
    End Property

    Public Property indicatorFont As Font
        Get
            Return _indicatorFont
        End Get
        Set(value As Font)
            _indicatorFont = value
            drawIndicatorBar()
        End Set
    End Property

    Public Property indicatorName As String
        Get
            Return _indicatorName
        End Get
        Set(value As String)
            _indicatorName = value
            drawIndicatorBar()
        End Set
    End Property

    Public Property indicatorUnit As String
        Get
            Return _indicatorUnit
        End Get
        Set(value As String)
            _indicatorUnit = value
            drawIndicatorBar()
        End Set
    End Property

    Public Property indicatorValue As Double
        Get
            Return _indicatorValue
        End Get
        Set(value As Double)
            ' Out-of-range values are clamped rather than rejected. With limits 0–100, setting 130
            ' stores 100 and setting -5 stores 0.
            If value > _indicatorMaxValue Then
                _indicatorValue = _indicatorMaxValue
            ElseIf value < _indicatorMinValue Then
                _indicatorValue = _indicatorMinValue
            Else
                _indicatorValue = value
            End If

            drawIndicatorBar()
        End Set
    End Property

    Public Property indicatorMinValue As Double
        Get
            Return _indicatorMinValue
        End Get
        Set(value As Double)
            ' The minimum is stored first, then max and value are pushed up through their
            ' properties, so each adjustment also redraws. With max 100 and value 50, setting min
            ' 120 raises max to 120 and then raises value to 120.
            _indicatorMinValue = value

            If _indicatorMinValue > _indicatorMaxValue Then
                indicatorMaxValue = _indicatorMinValue
            End If

            If _indicatorMinValue > _indicatorValue Then
                indicatorValue = _indicatorMinValue
            End If

            drawIndicatorBar()
        End Set
    End Property

    Public Property indicatorMaxValue As Double
        Get
            Return _indicatorMaxValue
        End Get
        Set(value As Double)
            ' Unlike the minimum setter, this one writes the value and minimum fields directly.
            ' With min 0 and value 50, setting max 30 pulls value to 30, and setting max -10 pulls
            ' both value and min down to -10.
            _indicatorMaxValue = value

            If _indicatorMaxValue < _indicatorValue Then
                _indicatorValue = _indicatorMaxValue
            End If

            If _indicatorMaxValue < _indicatorMinValue Then
                _indicatorMinValue = _indicatorMaxValue
            End If

            drawIndicatorBar()
        End Set
    End Property

    ''' <summary>
    ''' The threshold setters accept any number and do not check order against each other or against
    ''' the range. They are used only to pick the color pair in drawIndicatorBar.
    ''' </summary>
    Public Property indicatorHighFaultValue As Double
        Get
            Return _indicatorHighFaultValue
        End Get
        Set(value As Double)
            _indicatorHighFaultValue = value
            drawIndicatorBar()
        End Set
    End Property

    Public Property indicatorHighWarnValue As Double
        Get
            Return _indicatorHighWarnValue
        End Get
        Set(value As Double)
            _indicatorHighWarnValue = value
            drawIndicatorBar()
        End Set
    End Property

    Public Property indicatorLowWarnValue As Double
        Get
            Return _indicatorLowWarnValue
        End Get
        Set(value As Double)
            _indicatorLowWarnValue = value
            drawIndicatorBar()
        End Set
    End Property

    Public Property indicatorLowFaultValue As Double
        Get
            Return _indicatorLowFaultValue
        End Get
        Set(value As Double)
            _indicatorLowFaultValue = value
            drawIndicatorBar()
        End Set
    End Property

    Private Sub drawIndicatorBar()
        Dim outputPicture As New Bitmap(Width, Height)
        Dim CurrentGraphics As Graphics = Graphics.FromImage(outputPicture)
        Dim inidicatorValueWidth As Double
        Dim indicatorBarGradientColorStart As Color
        Dim indicatorBarGradientColorEnd As Color

        CurrentGraphics.SmoothingMode = SmoothingMode.HighQuality
        CurrentGraphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
        CurrentGraphics.CompositingQuality = CompositingQuality.HighQuality

        ' Bar length is the value's fraction of the min–max span times the track width. For
        ' example, value 50, range 0–100, Width 200 and margins 5 and 5 give 0.5 × 190 = 95, so
        ' the bar runs from x = 5 to x = 100.
        inidicatorValueWidth = ((indicatorValue - indicatorMinValue) / (indicatorMaxValue - indicatorMinValue)) * (Width - _leftIndicatorBarMargin - _rightIndicatorBarMargin)

        'array of points to create rectancle with margin
        Dim rectanglePoints As PointF() = New PointF() {New PointF(_leftIndicatorBarMargin, _topIndicatorBarMargin), New PointF(Width - _rightIndicatorBarMargin, _topIndicatorBarMargin), New PointF(Width - _rightIndicatorBarMargin, Height - _bottomIndicatorBarMargin), New PointF(_leftIndicatorBarMargin, Height - _bottomIndicatorBarMargin), New PointF(_leftIndicatorBarMargin, _topIndicatorBarMargin)}

        'array of points to create vertical bar with margin. Bar is supposed to show actual value of indicator.
        Dim barPoints As PointF() = New PointF() {New PointF(_leftIndicatorBarMargin, _topIndicatorBarMargin), New PointF((_leftIndicatorBarMargin + inidicatorValueWidth), _topIndicatorBarMargin), New PointF((_leftIndicatorBarMargin + inidicatorValueWidth), Height - _bottomIndicatorBarMargin), New PointF(_leftIndicatorBarMargin, Height - _bottomIndicatorBarMargin), New PointF(_leftIndicatorBarMargin, _topIndicatorBarMargin)}

        'calculations for gradient brush length
        Dim barVerticalEdge As Double = (_topIndicatorBarMargin + Height - _bottomIndicatorBarMargin) / 2

        'select regulator status based on value. Selects gradient colors according to status.
        If ((_indicatorValue > _indicatorHighFaultValue) And _indicatorHighFaultValue <> 0) Or _indicatorValue < _indicatorLowFaultValue Then
            ' A value is a fault when it is above the high fault limit, where a limit of 0 turns
            ' that side off, or below the low fault limit, which has no such switch. With the
            ' defaults, 80 and 20 are faults, while exactly 75 falls through to the warning test.
            indicatorBarGradientColorStart = FaultColor1
            indicatorBarGradientColorEnd = FaultColor2
        ElseIf (((_indicatorValue <= _indicatorHighFaultValue) And (_indicatorValue > _indicatorHighWarnValue)) And _indicatorHighWarnValue <> 0) Or ((_indicatorValue >= _indicatorLowFaultValue) And (_indicatorValue < _indicatorLowWarnValue)) Then
            ' Warning when above high warn up to and including high fault, or from low fault
            ' inclusive up to below low warn. A high warn limit of 0 turns the upper side off. With the
            ' defaults, 70 is warning and 80 is fault.
            indicatorBarGradientColorStart = WarningColor1
            indicatorBarGradientColorEnd = WarningColor2
        Else
            ' Nominal covers everything else. The upper warning test also needs value ≤ high fault
            ' limit, so with a high fault limit of 0, positive values never show the upper
            ' warning.
            indicatorBarGradientColorStart = NominalColor1
            indicatorBarGradientColorEnd = NominalColor2
        End If

        ' The gradient spans the whole track at mid-height, not just the bar, so the end color
        ' only shows as the bar nears the maximum. barVerticalEdge is the track's vertical
        ' midpoint, for example (20 + 40 − 1) / 2 = 29.5 for Height 40.
        Dim barColorFillBrush As New LinearGradientBrush(New PointF(_leftIndicatorBarMargin, barVerticalEdge), New PointF(Width - _rightIndicatorBarMargin, barVerticalEdge), indicatorBarGradientColorStart, indicatorBarGradientColorEnd)

        'paint
        CurrentGraphics.DrawLines(Pens.Black, rectanglePoints)

        Dim barPath As New GraphicsPath
        barPath.AddLines(barPoints)
        barPath.CloseFigure()
        CurrentGraphics.FillPath(barColorFillBrush, barPath)

        'Define a string format for the centered numbers and configure it.
        Dim stringFormat As New StringFormat()
        stringFormat.Alignment = StringAlignment.Center
        stringFormat.LineAlignment = StringAlignment.Center

        CurrentGraphics.DrawString(_indicatorName, _indicatorFont, Brushes.Black, _leftIndicatorBarMargin, 2.5)
        ' The value is rounded to three decimals and measured in the same font so it can be
        ' right-aligned. Its left edge goes at Width − right margin − measured width. For example,
        ' 12.34567 shows as "12.346 V".
        Dim measured As Drawing.SizeF = CurrentGraphics.MeasureString(Math.Round(_indicatorValue, 3).ToString + " " + _indicatorUnit, _indicatorFont)
        CurrentGraphics.DrawString(Math.Round(_indicatorValue, 3).ToString + " " + _indicatorUnit, _indicatorFont, Brushes.Black, Me.Width - _rightIndicatorBarMargin - measured.Width, 2.5)

        Dim previousBackground As Image = BackgroundImage
        ' A copy becomes the background before the previous image is disposed, so BackgroundImage
        ' never refers to a disposed bitmap. The working bitmap is released only after it has been
        ' copied.
        BackgroundImage = New Bitmap(outputPicture)
        If previousBackground IsNot Nothing Then previousBackground.Dispose()
        outputPicture.Dispose()
        CurrentGraphics.Dispose()
        barColorFillBrush.Dispose()
        barPath.Dispose()
        stringFormat.Dispose()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' ORs one extra extended window style bit onto the base params, keeping the other
            ' bits.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class

' Wraps the child IndicatorBar1 with text: the value and units sit above the bar's right end, and
' the measurement name is centered below it. Value, range and limit properties forward to the bar.
' The units, name, value, min and max setters also redraw the text into the control's
' BackgroundImage. The control then keeps the size it had after designer initialization.
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.ComponentModel

Public Class indicatedBarAnnotated

    Private _measurementUnits As String = "V"
    Private _measurementName As String = "Measurement"
    Private _annotationFont As Font = New Font("Microsoft YaHei", 9, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    ''' <summary>
    ''' Captured in the constructor after InitializeComponent. keepOriginalSize restores it once the
    ''' control is created.
    ''' </summary>
    Private _originalSize As Size

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        drawAnnotations()

        _originalSize = Me.Size

    End Sub

    Public Property MeasurementUnits() As String
        Get
            Return _measurementUnits
        End Get
        Set(ByVal value As String)
            _measurementUnits = value
            drawAnnotations()
        End Set
    End Property

    Public Property MeasurementName() As String
        Get
            Return _measurementName
        End Get
        Set(ByVal value As String)
            _measurementName = value
            drawAnnotations()
        End Set
    End Property


    ''' <summary>
    ''' The limit setters only forward to the bar and do not redraw the annotations.
    ''' </summary>
    Public Property HighLimitValue() As Single
        Get
            Return IndicatorBar1.HighLimitValue
        End Get
        Set(ByVal value As Single)
            IndicatorBar1.HighLimitValue = value

        End Set
    End Property
    Public Property LowLimitValue() As Single
        Get
            Return IndicatorBar1.LowLimitValue
        End Get
        Set(ByVal value As Single)
            IndicatorBar1.LowLimitValue = value

        End Set
    End Property

    ''' <summary>
    ''' RefreshProperties.Repaint makes the designer's property grid refresh after this value
    ''' changes.
    ''' </summary>
    <RefreshPropertiesAttribute(RefreshProperties.Repaint)> _
    Public Property MaxValue() As Single
        Get
            Return IndicatorBar1.MaxValue
        End Get
        Set(ByVal value As Single)
            IndicatorBar1.MaxValue = value
            drawAnnotations()
        End Set
    End Property
    <RefreshPropertiesAttribute(RefreshProperties.Repaint)> _
    Public Property MinValue() As Single
        Get
            Return IndicatorBar1.MinValue
        End Get
        Set(ByVal value As Single)
            IndicatorBar1.MinValue = value
            drawAnnotations()
        End Set
    End Property
    Public Property MeasurementValue() As Single
        Get
            Return IndicatorBar1.MeasurementValue
        End Get
        Set(ByVal value As Single)
            IndicatorBar1.MeasurementValue = value
            drawAnnotations()
        End Set
    End Property

    Private Sub drawAnnotations()
        ' The bitmap is sized to the control at call time, because the text is placed relative to
        ' IndicatorBar1's position. For example, value 5 with units "V" gives "5V".
        Dim annotationBitmap As Bitmap = New Bitmap(Me.Width, Me.Height)
        Dim annotationGraphics As Graphics = Graphics.FromImage(annotationBitmap)
        Dim measurementString As String = IndicatorBar1.MeasurementValue.ToString + _measurementUnits
        Dim stringSize As SizeF = annotationGraphics.MeasureString(measurementString, _annotationFont)

        annotationGraphics.TextRenderingHint = TextRenderingHint.AntiAliasGridFit

        Dim upperRightStringFormat As StringFormat = New StringFormat
        ' Far on both axes anchors the text's bottom-right corner at the drawing point. With the
        ' bar at (10,20) and 100 wide, the value ends at x=110 just above y=20.
        upperRightStringFormat.LineAlignment = StringAlignment.Far
        upperRightStringFormat.Alignment = StringAlignment.Far

        Dim centerTopStringFormat As StringFormat = New StringFormat
        centerTopStringFormat.LineAlignment = StringAlignment.Near
        centerTopStringFormat.Alignment = StringAlignment.Center


        annotationGraphics.DrawString(measurementString, _annotationFont, Brushes.DarkBlue, New PointF(IndicatorBar1.Location.X + IndicatorBar1.Width, IndicatorBar1.Location.Y), upperRightStringFormat)
        annotationGraphics.DrawString(_measurementName, _annotationFont, Brushes.Black, New Rectangle(New Point(0, IndicatorBar1.Location.Y + IndicatorBar1.Height), New Point(Me.Width, Me.Height - IndicatorBar1.Location.Y + IndicatorBar1.Height)), centerTopStringFormat)

        Dim previousBackground As Image = Me.BackgroundImage
        ' A copy becomes the background so the local bitmap can be disposed below. The old
        ' background is disposed only after it has been replaced.
        Me.BackgroundImage = New Bitmap(annotationBitmap)
        If previousBackground IsNot Nothing Then previousBackground.Dispose()

        annotationGraphics.Dispose()
        annotationBitmap.Dispose()

    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    Private Sub keepOriginalSize() Handles Me.Resize
        ' Before creation, designer and layout resizing still apply. Afterwards every resize is
        ' reverted to _originalSize.
        If Me.Created Then
            Me.Size = _originalSize
        End If
    End Sub

End Class

' Draws a value with its unit as text into a bitmap, which becomes the control's background image.
' Setting any label property stores the value and redraws the label straight away. An embedded
' indicator arrow animates from construction, and its animation switch is exposed through
' enableAnimation.
Imports System.Drawing.Drawing2D

Public Class currentMeasurement

    ' Repository for property values 
    Private _labelFont As Font = New Font("Microsoft Tai Le", 8, FontStyle.Regular)
    Private _labelColor As Color = SystemColors.HotTrack
    Private _currentValue As Double = 0.0F
    Private _currentUnit As String = "A"

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DoubleBuffered = True

        CurrentIndicatorArrow1.EnableAnimation = True

        ' This size must be set before drawLabel, because the label bitmap takes its dimensions
        ' from Width and Height.
        Me.Size = New Size(60, 40)

        drawLabel()
    End Sub

    Private Sub drawLabel()
        Dim bm As Bitmap = New Bitmap(Me.Width, Me.Height)
        Dim g As Graphics = Graphics.FromImage(bm)
        Dim stringFormat As New StringFormat
        stringFormat.Alignment = StringAlignment.Near
        stringFormat.LineAlignment = StringAlignment.Center

        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit

        Dim labelBrush As New SolidBrush(_labelColor)
        ' The text is the value joined directly to the unit, so 1.5 and "A" give "1.5A". The
        ' number uses current-culture formatting. Y = 20 centres the text vertically in the
        ' default height of 40.
        g.DrawString(_currentValue & _currentUnit, _labelFont, labelBrush, New PointF(10, 20), stringFormat)

        Dim oldImage As Image = Me.BackgroundImage
        ' The background gets a copy, so it stays valid after bm is disposed below. The previous
        ' background is disposed only after it has been replaced.
        Me.BackgroundImage = New Bitmap(bm)
        If oldImage IsNot Nothing Then oldImage.Dispose()

        labelBrush.Dispose()
        stringFormat.Dispose()
        bm.Dispose()
        g.Dispose()
    End Sub

    Public Property labelFont() As Font
        Get
            Return _labelFont
        End Get
        Set(value As Font)
            _labelFont = value
            drawLabel()
        End Set
    End Property

    Public Property labelColor() As Color
        Get
            Return _labelColor
        End Get
        Set(value As Color)
            _labelColor = value
            drawLabel()
        End Set
    End Property

    Public Property currentValue() As Double
        Get
            Return _currentValue
        End Get
        Set(value As Double)
            _currentValue = value
            drawLabel()
        End Set
    End Property

    Public Property currentUnit() As String
        Get
            Return _currentUnit
        End Get
        Set(value As String)
            _currentUnit = value
            drawLabel()
        End Set
    End Property

    Public Property enableAnimation() As Boolean
        Get
            Return CurrentIndicatorArrow1.EnableAnimation
        End Get
        Set(value As Boolean)
            ' Only the child arrow's timer changes here, so the label does not need redrawing.
            CurrentIndicatorArrow1.EnableAnimation = value
        End Set
    End Property
End Class

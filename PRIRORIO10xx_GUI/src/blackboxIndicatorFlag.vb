' Shows a small status flag, a gradient-filled 24 × 6 rectangle followed by its name, in either
' green or red. drawBackgroundImages pre-renders both variants and caches them. setBackgroundImage
' only picks which cached image to show, so toggling flagFault does no drawing. Name, font,
' empty-state and size changes rebuild both images first. setBackgroundImage must follow
' drawBackgroundImages, because the rebuild disposes images the control may still be showing.
Imports System.Drawing.Drawing2D
Public Class blackboxIndicatorFlag

    Private _flagName As String = "Flag"
    Private _greenFlagGradientStartColor As Color = Color.FromArgb(255, 0, 60, 0)
    Private _greenFlagGradientEndColor As Color = Color.FromArgb(255, 1, 126, 1)
    Private _redFlagGradientStartColor As Color = Color.FromArgb(255, 51, 0, 0)
    Private _redFlagGradientEndColor As Color = Color.FromArgb(255, 153, 51, 0)
    Private _flagNameFont As Font = New Font("Microsoft YaHei", 8, FontStyle.Regular)
    Private _flagNameColor As Color = Color.FromArgb(255, 60, 60, 60)
    Private _flagFault As Boolean = False
    ''' <summary>
    ''' An empty flag shows no image at all, and this takes precedence over _flagFault.
    ''' </summary>
    Private _flagEmpty As Boolean = False
    ''' <summary>
    ''' The rectangle starts 3 px from the left, and the name starts another 3 px past its right
    ''' edge, at x = 30.
    ''' </summary>
    Private _flagWidth As Integer = 24
    Private _flagHeight As Integer = 6
    Private _flagLeftMargin As Integer = 3
    Private _greenFlagBackgroundImage As Image
    Private _redFlagBackgroundImage As Image

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DoubleBuffered = True
        drawBackgroundImages()
        setBackgroundImage()
    End Sub

    Public Property flagName As String
        Get
            Return _flagName
        End Get
        Set(value As String)
            _flagName = value
            drawBackgroundImages()
            setBackgroundImage()
        End Set
    End Property

    Public Property flagNameFont As Font
        Get
            Return _flagNameFont
        End Get
        Set(value As Font)
            _flagNameFont = value
            drawBackgroundImages()
            setBackgroundImage()
        End Set
    End Property

    Public Property flagFault As Boolean
        Get
            Return _flagFault
        End Get
        Set(value As Boolean)
            _flagFault = value
            ' Switches between the two cached images without re-rendering.
            setBackgroundImage()
        End Set
    End Property

    Public Property flagEmpty As Boolean
        Get
            Return _flagEmpty
        End Get
        Set(value As Boolean)
            _flagEmpty = value
            drawBackgroundImages()
            setBackgroundImage()
        End Set
    End Property

    ''' <summary>
    ''' Renders one variant at the current control size with the given gradient and returns a copy,
    ''' which the caller then owns.
    ''' </summary>
    Private Function drawIndicatorFlag(flagGradientStarColor As Color, flagGradientEndColor As Color) As Bitmap

        Dim outputPicture As New Bitmap(Width, Height)
        Dim currentGraphics As Graphics = Graphics.FromImage(outputPicture)

        currentGraphics.SmoothingMode = SmoothingMode.AntiAlias
        currentGraphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
        currentGraphics.CompositingQuality = CompositingQuality.HighQuality

        ' The Double result is rounded into the Integer. For example, Height 20 gives (20 − 6) / 2
        ' = 7, so the flag spans y = 7 to 13.
        Dim flagTopMargin As Integer = (Height - _flagHeight) / 2

        Dim flagPoints As PointF() = New PointF() {New PointF(_flagLeftMargin, flagTopMargin), New PointF(_flagLeftMargin + _flagWidth, flagTopMargin), New PointF(_flagLeftMargin + _flagWidth, Height - flagTopMargin), New PointF(_flagLeftMargin, Height - flagTopMargin)}

        Dim backgroundRectanglePath As New GraphicsPath
        backgroundRectanglePath.AddLines(flagPoints)
        backgroundRectanglePath.CloseFigure()

        ' Always equals Height / 2. It is used for the horizontal gradient line and to center the
        ' name vertically.
        Dim backgroundVerticalEdge As Double = (flagTopMargin + Height - flagTopMargin) / 2

        Dim flagBackgroundBrush As New LinearGradientBrush(New PointF(_flagLeftMargin, backgroundVerticalEdge), New PointF(_flagLeftMargin + _flagWidth, backgroundVerticalEdge), flagGradientStarColor, flagGradientEndColor)

        currentGraphics.FillPath(flagBackgroundBrush, backgroundRectanglePath)

        Dim runTextStringFormat As New StringFormat()
        runTextStringFormat.Alignment = StringAlignment.Near
        runTextStringFormat.LineAlignment = StringAlignment.Center
        Dim runTextSizeF As SizeF
        runTextSizeF = currentGraphics.MeasureString(_flagName, _flagNameFont)

        Dim flagNameBrush As New SolidBrush(_flagNameColor)
        ' The name is placed right of the flag and raised by half its measured height, so its
        ' middle lines up with the flag's middle.
        currentGraphics.DrawString(_flagName, _flagNameFont, flagNameBrush, New PointF(_flagLeftMargin + _flagWidth + _flagLeftMargin, backgroundVerticalEdge - runTextSizeF.Height / 2))

        Dim flagImage As New Bitmap(outputPicture)

        outputPicture.Dispose()
        currentGraphics.Dispose()
        flagNameBrush.Dispose()
        runTextStringFormat.Dispose()
        flagBackgroundBrush.Dispose()
        backgroundRectanglePath.Dispose()

        Return flagImage
    End Function

    Private Sub drawBackgroundImages()
        ' New images are built before the old ones are disposed. BackgroundImage keeps pointing at
        ' an old image until setBackgroundImage runs.
        Dim previousGreenImage As Image = _greenFlagBackgroundImage
        Dim previousRedImage As Image = _redFlagBackgroundImage
        _greenFlagBackgroundImage = drawIndicatorFlag(_greenFlagGradientStartColor, _greenFlagGradientEndColor)
        _redFlagBackgroundImage = drawIndicatorFlag(_redFlagGradientStartColor, _redFlagGradientEndColor)
        If previousGreenImage IsNot Nothing Then previousGreenImage.Dispose()
        If previousRedImage IsNot Nothing Then previousRedImage.Dispose()
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        ' Skips zero-sized layouts, since the Bitmap constructor rejects them.
        If Width > 0 AndAlso Height > 0 Then
            drawBackgroundImages()
            setBackgroundImage()
        End If
    End Sub

    Private Sub setBackgroundImage()
        If _flagEmpty Then
            BackgroundImage = Nothing
        Else
            If _flagFault Then
                BackgroundImage = _redFlagBackgroundImage
            Else
                BackgroundImage = _greenFlagBackgroundImage
            End If
        End If
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class

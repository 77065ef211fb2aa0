' Shows a 4 × 20 solid strip that switches to a second color while the mouse is over it.
' drawBackgroundImagesOnResize pre-renders both colors as full-size bitmaps, on each resize and
' whenever a color changes. The mouse handlers only swap which cached bitmap is the
' BackgroundImage.
Imports System.Drawing.Drawing2D
Public Class verticalDTMarker

    Private _inactiveColor As Color = Color.FromArgb(255, 60, 60, 60)
    ''' <summary>
    ''' activeColor reads and writes this hover color.
    ''' </summary>
    Private _hoverColor As Color = SystemColors.HotTrack
    Private _inactiveBackgroundImage As Bitmap
    Private _hoverBackgroundImage As Bitmap

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        '4 by 20 pixels
        Size = New Size(4, 20)

        ' Add any initialization after the InitializeComponent() call.
        DoubleBuffered = True
        ' Both images exist before the inactive one is assigned below, so the control starts in
        ' the inactive state.
        Me.drawBackgroundImagesOnResize()

        'initialize background image to inactive background image
        BackgroundImage = _inactiveBackgroundImage
    End Sub

    Public Property inactiveColor As Color
        Get
            Return _inactiveColor
        End Get
        Set(value As Color)
            ' Changing a color rebuilds both images, and the rebuild keeps whichever state is
            ' currently shown.
            _inactiveColor = value
            drawBackgroundImagesOnResize()
        End Set
    End Property

    Public Property activeColor As Color
        Get
            Return _hoverColor
        End Get
        Set(value As Color)
            _hoverColor = value
            drawBackgroundImagesOnResize()
        End Set
    End Property

    Public Sub updateBackgroundImageOnEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        BackgroundImage = _hoverBackgroundImage
    End Sub

    Public Sub updateBackgroundImageOnLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        BackgroundImage = _inactiveBackgroundImage
    End Sub

    ''' <summary>
    ''' Images are drawn at the current size, so both are rebuilt on every resize. A zero Width or
    ''' Height keeps the old images, since the Bitmap constructor rejects it.
    ''' </summary>
    Private Sub drawBackgroundImagesOnResize() Handles Me.Resize
        If Width <= 0 OrElse Height <= 0 Then Return
        Dim oldInactiveImage As Bitmap = _inactiveBackgroundImage
        Dim oldHoverImage As Bitmap = _hoverBackgroundImage
        _inactiveBackgroundImage = drawBackgroundImage(_inactiveColor)
        _hoverBackgroundImage = drawBackgroundImage(_hoverColor)
        ' Reference comparison finds which old image is on screen, and the matching new one
        ' replaces it, so the hover or inactive state survives a rebuild. A background set
        ' elsewhere is left alone, and the old images are disposed only after the swap.
        If oldHoverImage IsNot Nothing AndAlso BackgroundImage Is oldHoverImage Then
            BackgroundImage = _hoverBackgroundImage
        ElseIf oldInactiveImage IsNot Nothing AndAlso BackgroundImage Is oldInactiveImage Then
            BackgroundImage = _inactiveBackgroundImage
        End If
        If oldInactiveImage IsNot Nothing Then oldInactiveImage.Dispose()
        If oldHoverImage IsNot Nothing Then oldHoverImage.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the whole control-sized rectangle with one color and returns a copy. The working
    ''' bitmap is disposed here, and the caller owns the copy.
    ''' </summary>
    Private Function drawBackgroundImage(ByVal fillColor As Color)
        'preparation
        Dim imageBouldersbackground As New Bitmap(Width, Height, Imaging.PixelFormat.Format32bppArgb)
        Dim gp_0 As Graphics = Graphics.FromImage(imageBouldersbackground)
        Dim RoundedArea As New GraphicsPath
        Dim filledRectanglePoints As PointF() = New PointF() {New PointF(0, 0), New PointF(Width, 0), New PointF(Width, Height), New PointF(0, Height)}

        ' Draw imagebouldersbackground
        gp_0.SmoothingMode = SmoothingMode.AntiAlias

        'given bounds,draw rectangle shapes and fill color onto bitmap
        RoundedArea.StartFigure()
        RoundedArea.AddLines(filledRectanglePoints)
        RoundedArea.CloseFigure()
        Using fillBrush As New SolidBrush(fillColor)
            gp_0.FillPath(fillBrush, RoundedArea)
        End Using
        gp_0.Dispose()
        RoundedArea.Dispose()

        'return bitmap as output
        Dim outputImage As New Bitmap(imageBouldersbackground)
        imageBouldersbackground.Dispose()
        Return outputImage
    End Function

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class

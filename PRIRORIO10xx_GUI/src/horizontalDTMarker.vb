' Draws a thin marker, 20 by 4 pixels by default, as a solid rectangle that changes color while
' the mouse is over it. One bitmap is rendered ahead of time for each color, and the mouse enter
' and leave handlers only swap BackgroundImage between them. Resizing, or setting either color,
' renders both again.
Imports System.Drawing.Drawing2D
Public Class horizontalDTMarker

    Private _inactiveColor As Color = Color.FromArgb(255, 60, 60, 60)
    Private _hoverColor As Color = SystemColors.HotTrack
    Private _inactiveBackgroundImage As Bitmap
    Private _hoverBackgroundImage As Bitmap

    Public Sub New()
        InitializeComponent()

        ' Setting Size raises Resize, which renders the bitmaps; the explicit call below covers a
        ' size that already matched.
        Me.Size = New System.Drawing.Size(20, 4)
        Me.DoubleBuffered = True

        drawBackgroundImagesOnResize()

        Me.BackgroundImage = _inactiveBackgroundImage

    End Sub

    Public Property inactiveColor() As Color
        Get
            Return _inactiveColor
        End Get
        Set(ByVal value As Color)
            _inactiveColor = value
            drawBackgroundImagesOnResize()
            Me.BackgroundImage = _inactiveBackgroundImage
        End Set
    End Property

    Public Property activeColor() As Color
        Get
            Return _hoverColor
        End Get
        Set(ByVal value As Color)
            ' Unlike inactiveColor, the new hover bitmap is not shown until the next MouseEnter.
            _hoverColor = value
            drawBackgroundImagesOnResize()
        End Set
    End Property

    Sub updateBackgroundImageOnEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Me.BackgroundImage = _hoverBackgroundImage
    End Sub

    Sub updateBackgroundImageOnLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Me.BackgroundImage = _inactiveBackgroundImage
    End Sub

    ''' <summary>
    ''' Renders both bitmaps at the current size but leaves BackgroundImage as is, so the shown
    ''' image updates on the next mouse enter or leave.
    ''' </summary>
    Private Sub drawBackgroundImagesOnResize() Handles Me.Resize
        _inactiveBackgroundImage = drawBackgroundImage(_inactiveColor)
        _hoverBackgroundImage = drawBackgroundImage(_hoverColor)
    End Sub

    Private Function drawBackgroundImage(ByVal fillColor As Color)
        ' Bitmap throws if Width or Height is zero. At 20 by 4 the points run (0,0), (20,0),
        ' (20,4), (0,4), so the fill covers the whole bitmap.
        Dim backgroundImageBitmap As Bitmap = New Bitmap(Me.Width, Me.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim backgroundImageGraphics As Graphics = Graphics.FromImage(backgroundImageBitmap)
        Dim outlinePath As GraphicsPath = New GraphicsPath
        Dim fillBrush As New SolidBrush(fillColor)
        Dim points() As PointF = {New PointF(0, 0), New PointF(Me.Width, 0), New PointF(Me.Width, Me.Height), New PointF(0, Me.Height)}
        backgroundImageGraphics.SmoothingMode = SmoothingMode.AntiAlias
        outlinePath.StartFigure()
        outlinePath.AddLines(points)
        outlinePath.CloseFigure()

        backgroundImageGraphics.FillPath(fillBrush, outlinePath)
        fillBrush.Dispose()
        outlinePath.Dispose()
        backgroundImageGraphics.Dispose()
        Return backgroundImageBitmap
    End Function

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is WS_EX_COMPOSITED, which has Windows paint the control and its children
            ' double-buffered to reduce flicker.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class

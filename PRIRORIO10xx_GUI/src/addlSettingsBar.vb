' Draws a caption onto a translucent dark bitmap, optionally rotated, and uses it as the control's
' background. It builds two bitmaps up front, one with white text and one in the system hot-track
' color. Mouse enter and leave only swap between these prebuilt images. Any change to font, text,
' angle or size rebuilds both, so the hover swap itself never draws.
Imports System.ComponentModel

Public Class addlSettingsBar
    ''' <summary>
    ''' Alpha 200 of 255 lets the parent show faintly through the near-black fill.
    ''' </summary>
    Dim grayColor As Color = Color.FromArgb(200, 20, 20, 20)

#Region "PROPERTIES"
    Private noHoverBackgroundImage As Bitmap
    Private hoverBackgroundimage As Bitmap

    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(value As Font)
            MyBase.Font = value
            generateBackgroundImages()
        End Set
    End Property

    Private _drawText As String = "Additional Settings"
    Public Property drawText() As String
        Get
            Return _drawText
        End Get
        Set(value As String)
            _drawText = value
            generateBackgroundImages()
        End Set
    End Property

    ''' <summary>
    ''' The default of -90 turns the caption a quarter turn counterclockwise, so it reads bottom to
    ''' top in a tall bar; exactly 0 takes the unrotated drawing branch instead.
    ''' </summary>
    Private _RotationAngle As Double = -90
    <Browsable(True)> Public Property Angle As Double
        Get
            Return _RotationAngle
        End Get
        Set(value As Double)
            _RotationAngle = value
            generateBackgroundImages()
        End Set
    End Property
#End Region

    Public Sub New()

        InitializeComponent()

        DoubleBuffered = True
        generateBackgroundImages()
    End Sub

    Private Sub generateBackgroundImages()
        ' The old bitmaps are kept until the new ones are built and assigned, so the control never
        ' shows an image that has already been disposed.
        Dim oldNoHover = noHoverBackgroundImage
        Dim oldHover = hoverBackgroundimage
        noHoverBackgroundImage = generateBackgroundImage(Color.White)
        hoverBackgroundimage = generateBackgroundImage(SystemColors.HotTrack)

        MyBase.BackgroundImage = noHoverBackgroundImage
        If oldNoHover IsNot Nothing Then oldNoHover.Dispose()
        If oldHover IsNot Nothing Then oldHover.Dispose()
    End Sub

    Private Function generateBackgroundImage(fontColor As Color) As Bitmap

        ' The bitmap is sized to the control at this moment, which is why the Resize handler must
        ' rebuild both images.
        Dim bibMAP As New Bitmap(Width, Height)
        Dim bibG = Graphics.FromImage(bibMAP)

        Dim backgroundColor As New SolidBrush(grayColor)

        Dim sf = New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        bibG.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        bibG.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
        bibG.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

        ' Starting one pixel outside the top-left corner makes the fill cover the edge pixels
        ' completely.
        bibG.FillRectangle(backgroundColor, -1, -1, Width + 1, Height + 1)

        Dim textBrush As New SolidBrush(fontColor)

        If _RotationAngle <> 0 Then
            ' The origin moves to the center and the rotation happens there, so the text spins
            ' about the middle of the control. The centered StringFormat then centers the text on
            ' (0,0); for a 30x200 bar that point is (15,100).
            bibG.TranslateTransform(Width / 2, Height / 2)
            bibG.RotateTransform(_RotationAngle)
            bibG.DrawString(_drawText, Font, textBrush, New Point(0, 0), sf)
        Else
            bibG.DrawString(_drawText, Font, textBrush, New Point(Width / 2, Height / 2), sf)
        End If


        ' This copy outlives the Graphics and source bitmap disposed below, so the caller receives
        ' the only remaining image and owns it.
        Dim bb = New Bitmap(bibMAP)

        backgroundColor.Dispose()
        textBrush.Dispose()
        sf.Dispose()
        bibG.Dispose()
        bibMAP.Dispose()

        Return bb
    End Function

    Private Sub whenEntered() Handles MyBase.MouseEnter
        MyBase.BackgroundImage = hoverBackgroundimage
    End Sub
    Private Sub whenLeave() Handles MyBase.MouseLeave
        MyBase.BackgroundImage = noHoverBackgroundImage
    End Sub

    Private Sub whenResized() Handles MyBase.Resize
        generateBackgroundImages()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Composited painting double-buffers the window together with its children, which
            ' smooths the background swaps on hover.
            cp.ExStyle = cp.ExStyle Or &H2000000   'Turn on WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
End Class

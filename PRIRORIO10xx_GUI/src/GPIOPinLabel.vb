' Shows a pin name centered on a solid background as a clickable label, 70 × 30 by default.
' drawPinName renders the picture into BackgroundImage whenever the name, a color or the size
' changes. A hover child sized to the whole control receives the clicks, and hoverclick re-raises
' them as this control's own Click.
Imports System.Drawing.Drawing2D
Public Class GPIOPinLabel

    Private _PinName As String = "GPIO1"
    Private _NameColor As Color = Color.CornflowerBlue
    Private _NameFont As Font = New Font("Microsoft YaHei", 12, FontStyle.Bold)
    Private _BackgroundColor As Color = Color.LightGray

    Private _Hover As New BELNEVIO.hover

    Public Sub New()

        InitializeComponent()
        DoubleBuffered = True

        Size = New Size(70, 30)
        ' The hover child covers the full control, so clicks land on it and are forwarded by
        ' hoverclick.
        _Hover.Size = New Size(Me.Width, Me.Height)

        'make it clickable
        AddHandler _Hover.Click, AddressOf hoverclick
        Me.Controls.Add(_Hover)

        drawPinName()
    End Sub

    Private Sub drawPinName()
        Dim GPIOPinPicure As New Bitmap(Width, Height)
        Dim CurrentGraphics As Graphics = Graphics.FromImage(GPIOPinPicure)

        CurrentGraphics.SmoothingMode = SmoothingMode.AntiAlias
        CurrentGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
        CurrentGraphics.Clear(_BackgroundColor)

        'Define a string format for the centered numbers and configure it.
        Dim stringFormat As New StringFormat()
        stringFormat.Alignment = StringAlignment.Center
        stringFormat.LineAlignment = StringAlignment.Center

        ' The center/center string format centers the text on this point, for example (35, 15) at
        ' the default size.
        Dim centerPoint As PointF = New PointF(Width / 2, Height / 2)

        Using nameBrush As New SolidBrush(_NameColor)
            CurrentGraphics.DrawString(_PinName, _NameFont, nameBrush, centerPoint, stringFormat)
        End Using

        ' The copy is installed before the old background is disposed, so BackgroundImage never
        ' points at a disposed bitmap.
        Dim oldImage As Image = BackgroundImage
        BackgroundImage = New Bitmap(GPIOPinPicure)
        If oldImage IsNot Nothing Then oldImage.Dispose()

        stringFormat.Dispose()
        GPIOPinPicure.Dispose()
        CurrentGraphics.Dispose()
    End Sub

    Public Property PinName As String
        Get
            Return _PinName
        End Get
        Set(ByVal value As String)
            _PinName = value
            drawPinName()
        End Set
    End Property

    Public Property NameColor As Drawing.Color
        Get
            Return _NameColor
        End Get
        Set(ByVal value As Drawing.Color)
            _NameColor = value
            drawPinName()
        End Set
    End Property


    Public Property BackgroundColor As Drawing.Color
        Get
            Return _BackgroundColor
        End Get
        Set(ByVal value As Drawing.Color)
            _BackgroundColor = value
            drawPinName()
        End Set
    End Property


    Private Sub hoverclick(sender As Object, e As EventArgs)
        OnClick(e)
    End Sub

    ''' <summary>
    ''' The picture is a bitmap at the old dimensions, so the hover child is resized to match and
    ''' the name is redrawn.
    ''' </summary>
    Private Sub GPIOPIN_resize(sender As Object, e As EventArgs) Handles Me.Resize
        _Hover.Size = New Size(Me.Width, Me.Height)
        Me.Controls.Add(_Hover)
        drawPinName()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class

''' <summary>
''' A control that draws an inductor symbol from the "inductor" resource into a bitmap and uses that
''' bitmap as its BackgroundImage, with an optional "value unit" label. Every setter of Rotate,
''' Inductance, Unit, LabelColor and noLabel calls drawLabel, which rebuilds the whole bitmap from
''' the current fields. Rotation 0 draws the symbol as stored, and rotation 1 turns it 90 degrees.
''' With enableHover, a hover child control covering the control is added, and its clicks are
''' forwarded as clicks on this control.
''' </summary>
Public Class inductor : Inherits UserControl
    Private inductanceVal As Single = 10
    Private unitPrefix As String = "mH"
    ''' <summary>
    ''' This first bitmap is sized before the constructor sets the control size, and the
    ''' constructor's drawLabel call replaces and disposes it.
    ''' </summary>
    Private inductanceLabel As New Bitmap(Me.Width, Me.Height)
    Private rotation As Integer = 0
    Private _noLabel As Boolean = False
    Private _labelColor As Color = SystemColors.HotTrack
    Private hover As Boolean = False
    Private hoverable As hover = New hover

    Public Sub New()
        MyBase.New()
        Me.DoubleBuffered = True
        ' The size is set before drawLabel so that the bitmap is 33 by 25. Later resizes do not
        ' rebuild the bitmap.
        Me.Size = New Size(33, 25)
        Me.BackColor = Color.Transparent
        Me.BackgroundImageLayout = ImageLayout.None
        drawLabel()
    End Sub

    Private Sub drawLabel()
        ' The old bitmap is kept so that it can be disposed only after the new one has become the
        ' BackgroundImage.
        Dim oldLabel As Bitmap = inductanceLabel
        inductanceLabel = New Bitmap(Me.Width, Me.Height)
        Dim g As Graphics = Graphics.FromImage(inductanceLabel)
        Dim labelFont As New Font("Microsoft Tai Le", 8, FontStyle.Regular)
        Dim value As String
        Dim labelLoc As Point
        Dim stringBrush As Brush = New SolidBrush(_labelColor)
        If _noLabel = False Then
            ' For example, 10 and "mH" give "10 mH".
            value = inductanceVal & " " & unitPrefix
            Dim images As Bitmap
            ' A rotation other than 0 or 1 draws no symbol and leaves labelLoc at (0,0).
            Select Case rotation
                Case 0
                    Using res As Bitmap = My.Resources.ResourceManager.GetObject("inductor")
                        g.DrawImage(res, 0, 0)
                    End Using
                    ' At a height of 25 this is 6.25, which converts to the integer 6 for the
                    ' Point.
                    labelLoc = New Point(-1, Me.Size.Height * 0.25)
                Case 1
                    images = My.Resources.ResourceManager.GetObject("inductor")
                    ' RotateFlip changes this bitmap in place, so it is disposed after drawing.
                    images.RotateFlip(RotateFlipType.Rotate90FlipNone)
                    ' At a width of 33 the symbol is shifted right by 6.6 pixels.
                    g.DrawImage(images, CSng(Me.Width * 0.2), 0)
                    images.Dispose()
                    ' At a height of 25, 25 × 0.55 = 13.75, which rounds to 14, placing the text
                    ' lower for the vertical symbol.
                    labelLoc = New Point(0, Me.Size.Height * 0.55)
            End Select

            ' Text is drawn without anti-aliasing, so no blended edge pixels are mixed with the
            ' transparent background.
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
            g.DrawString(value, labelFont, stringBrush, labelLoc)
        Else
            Select Case rotation
                Case 0
                    Using res As Bitmap = My.Resources.ResourceManager.GetObject("inductor")
                        g.DrawImage(res, 0, 0)
                    End Using
                    labelLoc = New Point(-1, Me.Size.Height * 0.25)
                Case 1
                    Dim image As Bitmap = My.Resources.ResourceManager.GetObject("inductor")
                    image.RotateFlip(RotateFlipType.Rotate90FlipNone)
                    g.DrawImage(image, CSng(Me.Width * 0.2), 0)
                    image.Dispose()
                    labelLoc = New Point(0, Me.Size.Height * 0.55)
            End Select
        End If

        ' The new bitmap is assigned before the old one is disposed, so the control never refers
        ' to a disposed image.
        Me.BackgroundImage = inductanceLabel
        oldLabel.Dispose()
        g.Dispose()
        labelFont.Dispose()
        stringBrush.Dispose()

    End Sub

    Private Sub hoverclick(ByVal sender As Object, ByVal e As EventArgs)
        ' Raises this control's own Click, so a click that lands on the hover overlay reaches the
        ' control's Click handlers.
        Me.OnClick(e)
    End Sub

    Private Sub addHover()
        Select Case hover
            Case True
                ' The overlay takes the control's current size, so it covers the whole control.
                hoverable.Size = Me.Size
                Me.Controls.Add(hoverable)
                ' Hover may be switched on again: the handler is added once only.
                RemoveHandler hoverable.Click, AddressOf hoverclick
                AddHandler hoverable.Click, AddressOf hoverclick
            Case False
                ' Removing the overlay leaves its Click handler attached, and it is reused if
                ' hover is turned on again.
                Me.Controls.Remove(hoverable)
        End Select
    End Sub

    <System.ComponentModel.Browsable(True)> _
    Public Property Rotate As Integer
        Get
            Return rotation
        End Get
        Set(ByVal value As Integer)
            rotation = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property Inductance As Single
        Get
            Return inductanceVal
        End Get
        Set(ByVal value As Single)
            inductanceVal = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property Unit As String
        Get
            Return unitPrefix
        End Get
        Set(ByVal value As String)
            unitPrefix = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property LabelColor As Color
        Get
            Return _labelColor
        End Get
        Set(ByVal value As Color)
            _labelColor = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property noLabel As Boolean
        Get
            Return _noLabel
        End Get
        Set(ByVal value As Boolean)
            _noLabel = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property enableHover As Boolean
        Get
            Return hover
        End Get
        Set(ByVal value As Boolean)
            hover = value
            addHover()
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000 'WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'inductor
        '
        Me.DoubleBuffered = True
        Me.Name = "inductor"
        Me.ResumeLayout(False)

    End Sub
End Class

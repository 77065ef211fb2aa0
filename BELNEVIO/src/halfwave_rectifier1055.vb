' A variant of the rectifier picture control whose labels are centred on a fixed column at x 61,
' with a trimmed mode that replaces all three labels by one trimmed resistance in its own colour.
' Each setter stores its value, calls drawLabel and invalidates. drawLabel draws onto a bitmap
' from a fresh resource lookup, assigns it, then disposes the old background unless it is the
' unlabelled picture kept in _HalfwaveRectifierPicture. Image-only mode shows that kept picture
' directly.
Imports System.ComponentModel

Public Class halfwave_rectifier1055

    Private _N1 As Integer = 0
    Private _N2 As Integer = 0
    ''' <summary>
    ''' All values start at zero, so untouched labels read 0, 0 and 0Ω.
    ''' </summary>
    Private _Resistance As Single = 0
    Private _HalfwaveRectifierPicture As System.Drawing.Bitmap = New Bitmap(Me.Width, Me.Height)
    ''' <summary>
    ''' False by default, so the labelled branch runs.
    ''' </summary>
    Private _NoLabel As Boolean = False
    Private _LabelFont As Font = New Font("Microsoft Tai Le", 8, FontStyle.Regular)
    Private _LabelColor As Color = SystemColors.HotTrack
    ''' <summary>
    ''' When True, only _TrimmedResistance is drawn, in _TrimmedColor; the other values are kept but
    ''' hidden.
    ''' </summary>
    Private _Trimmed As Boolean = False
    Private _TrimmedResistance As Single = 0
    Private _TrimmedColor As Color = Color.Maroon


    Public Sub New()
        InitializeComponent()
        ' Set the default background color of the control
        Me.BackColor = Color.Transparent
        Me.DoubleBuffered = True

        ' load the image into memory
        _HalfwaveRectifierPicture = My.Resources.ResourceManager.GetObject("halfwaverectifier_new")

        drawLabel()
        PreventFlicker()

    End Sub

    Private Sub drawLabel()

        ' by default drawn with no labels -> image = background image
        If _NoLabel = False Then

            ' Fetched on every call, so drawing never touches the kept unlabelled picture.
            Dim ImageCopy As Bitmap = My.Resources.ResourceManager.GetObject("halfwaverectifier_new")
            Dim G As Graphics = Graphics.FromImage(ImageCopy)
            Dim TextBrush As Brush

            ' create a string format & define it so that all text labels are centered
            ' alignment center for both x,y axes with format object
            Dim textformat As New StringFormat()
            ' Centring on both axes makes each point the middle of its label, so text of any width
            ' stays centred on x 61.
            textformat.Alignment = StringAlignment.Center
            textformat.LineAlignment = StringAlignment.Center

            'determine positions based on factors of the overall control size
            Dim N1Position As Point = New Point(61, Me.Height * 0.15)
            Dim N2Position As Point = New Point(61, Me.Height * 0.5)
            Dim ResistancePosition As Point = New Point(61, Me.Height * 0.95)

            ' setting text render mode
            G.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit

            ' In trimmed mode only the resistance slot is used, so TrimmedResistance 3.3 shows
            ' "3.3Ω" where the resistance label would be.
            If Not _Trimmed Then
                TextBrush = New SolidBrush(_LabelColor)

                ' drawing the labels
                G.DrawString(_N1, _LabelFont, TextBrush, N1Position, textformat)
                G.DrawString(_N2, _LabelFont, TextBrush, N2Position, textformat)
                G.DrawString(_Resistance & "Ω", _LabelFont, TextBrush, ResistancePosition, textformat)
            Else
                ' drawing only the trimmed resistance
                TextBrush = New SolidBrush(_TrimmedColor)
                G.DrawString(_TrimmedResistance & "Ω", _LabelFont, TextBrush, ResistancePosition, textformat)
            End If

            Dim OldImage As Image = Me.BackgroundImage
            Me.BackgroundImage = ImageCopy
            ' The identity check spares the kept unlabelled picture, and the null check covers the
            ' first call from the constructor.
            If OldImage IsNot Nothing AndAlso OldImage IsNot _HalfwaveRectifierPicture Then OldImage.Dispose()

            ' dispose of objects created above
            TextBrush.Dispose()
            G.Dispose()

            ' if no labels then draw only the background image
        Else

            ' No new bitmap is made here; the kept picture is shown as is.
            Me.BackgroundImage = _HalfwaveRectifierPicture

        End If

    End Sub

    Private Sub PreventFlicker()

        ' these lines prevent control/form flickering
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.UpdateStyles()

    End Sub

    <Browsable(True)> _
    Public Property PrimarySide() As Integer
        Get
            Return _N1
        End Get

        Set(ByVal value As Integer)

            _N1 = value
            drawLabel()
            Me.Invalidate()

        End Set
    End Property

    <Browsable(True)> _
    Public Property SecondarySide() As Integer
        Get
            Return _N2
        End Get

        Set(ByVal value As Integer)

            _N2 = value
            drawLabel()
            Me.Invalidate()

        End Set
    End Property

    <Browsable(True)> _
    Public Property Resistance() As Single
        Get
            Return _Resistance
        End Get

        Set(ByVal value As Single)

            _Resistance = value
            drawLabel()
            Me.Invalidate()

        End Set
    End Property

    <Browsable(True)> _
    Public Property LabelFont() As Font
        Get
            Return _LabelFont
        End Get

        Set(ByVal value As Font)

            _LabelFont = value
            drawLabel()
            Me.Invalidate()

        End Set
    End Property

    <Browsable(True)> _
    Public Property LabelColor() As Color
        Get
            Return _LabelColor
        End Get

        Set(ByVal value As Color)
            _LabelColor = value
            drawLabel()
            Me.Invalidate()

        End Set
    End Property

    <Browsable(True)> _
    Public Property Trimmed As Boolean
        Get
            Return _Trimmed
        End Get
        Set(value As Boolean)
            ' Switching mode redraws at once, choosing which labels appear.
            _Trimmed = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True)> _
    Public Property TrimmedResistance As Single
        Get
            Return _TrimmedResistance
        End Get
        Set(value As Single)
            ' Redraws even when not trimmed, though the value only shows in trimmed mode.
            _TrimmedResistance = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True)> _
    Public Property TrimColor As Color
        Get
            Return _TrimmedColor
        End Get
        Set(value As Color)
            _TrimmedColor = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property


    ' adjusts the window style of the control (composited painting)
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            ' Adjust the creation parameters
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' Or-ing keeps the base class's extended styles.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property


End Class

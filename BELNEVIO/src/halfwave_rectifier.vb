' A control that shows a halfwave rectifier picture from the resources, optionally with the
' primary count, secondary count and resistance written over it. Every property setter stores its
' value, calls drawLabel to rebuild the background image and then invalidates so the control
' repaints. In labelled mode drawLabel draws onto the bitmap returned by a fresh resource lookup
' and keeps it in labelledPicture, so the next redraw can dispose it. With imageOnly set, the
' unlabelled picture loaded in the constructor is shown instead.
Imports System.ComponentModel

Public Class halfwave_rectifier

    ''' <summary>
    ''' The three values start at zero, so the labels read 0, 0 and 0Ω until set.
    ''' </summary>
    Private N1 As Integer = 0
    Private N2 As Integer = 0
    Private Resistor As Single = 0
    Private halfwaveRectifierPicture As System.Drawing.Bitmap = New Bitmap(Me.Width, Me.Height)
    ''' <summary>
    ''' Backs imageOnly; False, so labels are drawn by default.
    ''' </summary>
    Private noLabel As Boolean = False
    ''' <summary>
    ''' The labelled bitmap currently shown, kept only so it can be disposed when replaced or when
    ''' switching to image only.
    ''' </summary>
    Private labelledPicture As Bitmap = Nothing
    Private _labelFont As Font = New Font("Microsoft Tai Le", 8, FontStyle.Regular)
    Private _labelColor As Color = SystemColors.HotTrack

    Public Sub New()

        ' initialise the control
        InitializeComponent()
        ' Set the default background color of the control
        Me.BackColor = Color.Transparent
        Me.DoubleBuffered = True

        ' Loaded before drawLabel, because the image-only branch shows this field.
        halfwaveRectifierPicture = CType(My.Resources.ResourceManager.GetObject("halfwaverectifier"), Bitmap)

        ' load the image into memory, draw/set the label
        drawLabel()

        ' prevent flickering
        PreventFlicker()

    End Sub

    ''' <summary>
    ''' Called from the constructor and from every setter, so each property change rebuilds the
    ''' whole picture.
    ''' </summary>
    Private Sub drawLabel()

        ' by default drawn with no labels -> image = background image
        If noLabel = False Then
            ' A blank bitmap of the control's size is shown first and disposed once the labelled
            ' picture replaces it.
            Me.BackgroundImage = New Bitmap(Me.Width, Me.Height)
            ' This local shadows the field, so labels never land on the unlabelled picture that
            ' image-only mode shows.
            Dim halfwaveRectifierPicture As Bitmap = CType(My.Resources.ResourceManager.GetObject("halfwaverectifier"), Bitmap)
            Dim G As Graphics = Graphics.FromImage(halfwaveRectifierPicture)

            ' defining the brush used for drawing
            Dim TextBrush As Brush
            TextBrush = New SolidBrush(_labelColor)

            'determine positions based on factors of the overall control size
            Dim N1Position As Point = New Point(Me.Width * 0.2, Me.Height * 0.1)
            Dim N2Position As Point = New Point(Me.Width * 0.35, Me.Height * 0.1)
            Dim ResistancePosition As Point = New Point(Me.Width * 0.7, Me.Height * 0.6)

            ' setting text render mode
            G.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit

            ' drawing the labels
            G.DrawString(N1, _labelFont, TextBrush, N1Position)
            G.DrawString(N2, _labelFont, TextBrush, N2Position)
            ' The Single is joined to the unit, so 4.7 becomes "4.7Ω".
            G.DrawString(Resistor & "Ω", _labelFont, TextBrush, ResistancePosition)

            ' The new image is assigned before anything is disposed, so the control never holds a
            ' disposed background.
            Dim placeholder As Image = Me.BackgroundImage
            Me.BackgroundImage = halfwaveRectifierPicture
            placeholder.Dispose()
            ' The previous labelled bitmap is no longer on screen here, so disposing it is the
            ' only cleanup it gets.
            If labelledPicture IsNot Nothing Then labelledPicture.Dispose()
            labelledPicture = halfwaveRectifierPicture

            ' dispose of objects created above
            TextBrush.Dispose()
            G.Dispose()

            ' if no labels then draw only the background image
        Else

            Me.BackgroundImage = halfwaveRectifierPicture
            ' Cleared after disposing so the next labelled draw does not dispose it again; the
            ' field picture itself is kept for reuse.
            If labelledPicture IsNot Nothing Then labelledPicture.Dispose()
            labelledPicture = Nothing

        End If

    End Sub

    ''' <summary>
    ''' UpdateStyles applies the styles at once; AllPaintingInWmPaint with UserPaint skips the
    ''' separate background erase.
    ''' </summary>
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
            Return N1
        End Get

        Set(ByVal value As Integer)
            ' Setting several properties in a row rebuilds the bitmap once per setter.
            N1 = value
            drawLabel()
            Me.Invalidate()

        End Set
    End Property

    <Browsable(True)> _
    Public Property SecondarySide() As Integer
        Get
            Return N2
        End Get

        Set(ByVal value As Integer)
            N2 = value
            drawLabel()
            Me.Invalidate()


        End Set
    End Property

    <Browsable(True)> _
    Public Property Resistance() As Single
        Get
            Return Resistor
        End Get

        Set(ByVal value As Single)
            Resistor = value
            drawLabel()
            Me.Invalidate()


        End Set
    End Property

    <Browsable(True)> _
    Public Property imageOnly() As Boolean
        Get
            Return noLabel
        End Get

        Set(ByVal value As Boolean)
            ' Switching to True disposes the labelled bitmap; switching back draws a new one.
            noLabel = value
            drawLabel()
            Me.Invalidate()


        End Set
    End Property


    <Browsable(True)> _
    Public Property LabelFont() As Font
        Get
            Return _labelFont
        End Get

        Set(ByVal value As Font)
            _labelFont = value
            drawLabel()
            Me.Invalidate()

        End Set
    End Property

    <Browsable(True)> _
    Public Property LabelColor() As Color
        Get
            Return _labelColor
        End Get

        Set(ByVal value As Color)
            _labelColor = value
            drawLabel()
            Me.Invalidate()

        End Set
    End Property


    ' adjusts the window style of the control (composited painting)
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            ' Adjust the creation parameters
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' Or-ing keeps every extended style the base class already set.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property


End Class

' Draws a rounded button into two cached bitmaps, one in the normal color and one in the hover
' color, and shows one of them as the background image. Any change to size, font, text, fore color
' or either button color redraws both bitmaps. Mouse enter and leave only swap which cached bitmap
' is the background, so hovering never redraws anything.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Public Class button1055
    Inherits UserControl

    ''' <summary>
    ''' Setting ForeColor and Font here already redraws the images through their setter and the
    ''' FontChanged handler, and the explicit call afterward draws them once more.
    ''' </summary>
    Sub New()
        Me.DoubleBuffered = True

        'Set Defaults
        Me.BackColor = Color.Transparent
        ForeColor = Color.White
        Font = New Font("Microsoft Tai Le", 9)
        drawButtonImages()

    End Sub

    'Member
    Private edge As Integer = 10                                'the radius of the corners

    '---------------
    'OriginalButtonColor
    '---------------

    Private _originalButtonColor As Color = SystemColors.HotTrack                       'Default original Buttoncolor HotTrack
    ''' <summary>
    ''' The setter redraws at once, so a new color shows without waiting for a resize.
    ''' </summary>
    Property OriginalButtonColor As Color
        Get
            Return _originalButtonColor
        End Get
        Set(value As Color)
            _originalButtonColor = value
            drawButtonImages()
        End Set
    End Property
    '---------------
    'HoverButtonColor 
    '---------------

    Private _hoverButtonColor As Color = Color.Gray                            'Defaut Hover-Color : Gray
    Property HoverButtonColor As Color
        Get
            Return _hoverButtonColor
        End Get
        Set(value As Color)
            _hoverButtonColor = value
            drawButtonImages()
        End Set
    End Property

    '----------------------
    'Text
    '----------------------
    <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            MyBase.Text = value
            drawButtonImages()

        End Set
    End Property

    '-----------------------
    'Forecolor 
    '-----------------------

    Public Overrides Property ForeColor As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(value As Color)
            MyBase.ForeColor = value
            Call drawButtonImages()
        End Set
    End Property
    '-----------------------
    'DrawButtonImages 
    '-----------------------
    Dim originalButtonImage As Bitmap
    Dim hoverButtonImage As Bitmap

    ''' <summary>
    ''' Both images are rebuilt and the normal one is made the background before the old pair is
    ''' disposed, so the control never holds a disposed image.
    ''' </summary>
    Private Sub drawButtonImages() Handles Me.Resize, Me.SizeChanged, Me.FontChanged
        Dim oldOriginalImage As Bitmap = originalButtonImage
        Dim oldHoverImage As Bitmap = hoverButtonImage
        originalButtonImage = drawButtonImage(_originalButtonColor)
        hoverButtonImage = drawButtonImage(_hoverButtonColor)

        ' The normal image is installed even if the pointer is over the control, so a redraw while
        ' hovering shows the normal color until the next mouse enter.
        Me.BackgroundImage = originalButtonImage
        oldOriginalImage?.Dispose()
        oldHoverImage?.Dispose()
    End Sub

    Private Function drawButtonImage(buttonColor As Color) As Bitmap

        'Create new bitmap image  
        Dim buttonImage As New Bitmap(Me.Width, Me.Height)

        'load the bitmap into the graphics
        Using g As Graphics = Graphics.FromImage(buttonImage)

            'Set the buttoncolor
            Using b As New SolidBrush(buttonColor)

                'adds lines and curves to the figure
                Using gPath As New GraphicsPath


                    'Draw Button with AntiAlias
                    g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    g.TextRenderingHint = TextRenderingHint.ClearTypeGridFit

                    ' Buttonborders and -corners by adding circle-arcs
                    gPath.StartFigure()
                    ' Each arc fills a square of the given size, so the corner radius is half of
                    ' it. For a 100 by 30 control the upper right square is (88,0,12,12) and the
                    ' lower left square is (0,19,11,11). The path joins the end of each arc to the
                    ' next with a straight edge.
                    gPath.AddArc(GetLeftUpper(edge), 180, 90)
                    gPath.AddArc(GetRightUpper(edge + 2), -90, 90)
                    gPath.AddArc(GetRightLower(edge + 2), 0, 90)
                    gPath.AddArc(GetLeftLower(edge + 1), 90, 90)
                    gPath.CloseFigure()

                    'Fill and Draw the GraphicPath
                    g.FillPath(b, gPath)


                    'Draw String in the middle of control
                    Using sF As New StringFormat
                        sF.Alignment = StringAlignment.Center
                        sF.LineAlignment = StringAlignment.Center
                        Using textBrush As New SolidBrush(ForeColor)
                            ' The text goes in DisplayRectangle with both alignments centered, so
                            ' it sits in the middle of the rounded shape.
                            g.DrawString(MyBase.Text, Font, textBrush, DisplayRectangle, sF)
                        End Using
                    End Using

                End Using
            End Using

        End Using

        ' The result is returned as a new bitmap copied from the drawing surface, and the surface
        ' itself is disposed.
        Dim resultImage As New Bitmap(buttonImage)
        buttonImage.Dispose()
        Return resultImage


    End Function

    '-----------------------
    'Drawing methods
    '-----------------------

    'Definition of corners of a rectangel
    Private Function GetLeftUpper(e As Integer) As Rectangle
        Dim r As Rectangle
        r = New Rectangle(0, 0, e, e)
        Return r
    End Function
    Private Function GetRightUpper(e As Integer) As Rectangle
        Dim r As Rectangle
        r = New Rectangle(Me.Width - e, 0, e, e)
        Return r
    End Function
    Private Function GetRightLower(e As Integer) As Rectangle
        Dim r As Rectangle
        r = New Rectangle(Me.Width - e, Me.Height - e, e, e)
        Return r
    End Function
    Private Function GetLeftLower(e As Integer) As Rectangle
        Dim r As Rectangle
        r = New Rectangle(0, Me.Height - e, e, e)
        Return r
    End Function


    '-------------------------------
    'mouse enter and leave
    '-------------------------------

    Private Sub MouseEnter_EventHandler() Handles Me.MouseEnter
        ' This swaps in the cached hover bitmap without redrawing it.
        Me.BackgroundImage = hoverButtonImage
    End Sub
    Private Sub MouseLeave_EventHandler() Handles Me.MouseLeave

        Me.BackgroundImage = originalButtonImage
    End Sub


    '--------------------
    'Avoid Flicker of Text 
    '--------------------
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' The extra style bit is ORed in, so the styles the base class already sets are kept.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class

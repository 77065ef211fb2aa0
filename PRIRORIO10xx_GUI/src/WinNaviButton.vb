' Paints a filled rounded rectangle with centred text into two bitmaps, one in OriginalButtonColor
' and one in HoverButtonColor, and shows them as the background image, switching between them on
' mouse enter and leave. The colour, Text and ForeColor setters and the resize and font events all
' rebuild both bitmaps through drawButtonImages. The bitmaps therefore follow the current size,
' text and colours.
Imports System.ComponentModel
Public Class WinNaviButton

    Public Sub New()
        MyBase.New()

        DoubleBuffered = True
        BackColor = Color.Transparent
        ForeColor = Color.White
        Font = New Font("Microsoft Tai Le", 9)
        Size = New Size(140, 35)

        Call drawButtonImages()
    End Sub


    ''' <summary>
    ''' Sets the size in pixels of each corner arc's bounding square; the right corners use edge + 2
    ''' and the lower left edge + 1, so at the default 140x35 the upper right arc sits in (128, 0,
    ''' 12, 12).
    ''' </summary>
    Dim edge As Integer = 10
    Dim _originalButtonColor As Color = Color.Maroon
    Public Property OriginalButtonColor() As Color
        Get
            Return _originalButtonColor
        End Get
        Set(ByVal Value As Color)
            _originalButtonColor = Value
            Call drawButtonImages()
        End Set
    End Property

    Dim _hoverButtonColor As Color = Color.Gray
    Public Property HoverButtonColor() As Color
        Get
            Return _hoverButtonColor
        End Get
        Set(ByVal Value As Color)
            _hoverButtonColor = Value
            Call drawButtonImages()
        End Set
    End Property

    <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
            Call drawButtonImages()
        End Set
    End Property

    Public Overrides Property ForeColor() As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal value As Color)
            MyBase.ForeColor = value
            Call drawButtonImages()
        End Set
    End Property

    Dim originalButtonImage As Bitmap
    Dim hoverButtonImage As Bitmap

    ''' <summary>
    ''' Resize and SizeChanged are both handled, so one size change rebuilds the bitmaps twice.
    ''' </summary>
    Private Sub drawButtonImages() Handles MyBase.Resize, MyBase.SizeChanged, MyBase.FontChanged
        ' The old bitmaps are kept and disposed only after the new one is assigned, so the control
        ' is never left showing a disposed image.
        Dim oldOriginalImage As Bitmap = originalButtonImage
        Dim oldHoverImage As Bitmap = hoverButtonImage
        originalButtonImage = drawButtonImage(_originalButtonColor)
        hoverButtonImage = drawButtonImage(_hoverButtonColor)

        Me.BackgroundImage = originalButtonImage
        If oldOriginalImage IsNot Nothing Then oldOriginalImage.Dispose()
        If oldHoverImage IsNot Nothing Then oldHoverImage.Dispose()
    End Sub


    Private Function drawButtonImage(ByVal buttonColor As Color) As Bitmap
        ' A zero Width or Height makes the Bitmap constructor throw ArgumentException.
        Dim retVal As New Bitmap(Me.Width, Me.Height)

        Using g As Graphics = Graphics.FromImage(retVal)
            Using b As New SolidBrush(buttonColor)
                Using path As New Drawing2D.GraphicsPath()

                    g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit

                    ' Each AddArc sweeps 90 degrees clockwise, starting at 180, -90, 0 and 90.
                    ' GraphicsPath joins consecutive arcs with straight edges, which gives the
                    ' rounded outline.
                    path.StartFigure()

                    'Upper Left Corner
                    path.AddArc(GetLeftUpper(edge), 180, 90)

                    'Upper Right Corner
                    path.AddArc(GetRightUpper(edge + 2), -90, 90)

                    'Lower Right Corner
                    path.AddArc(GetRightLower(edge + 2), 0, 90)

                    'Lower Left Corner
                    path.AddArc(GetLeftLower(edge + 1), 90, 90)

                    ' Closing the figure adds the left edge from the lower-left arc back to the
                    ' upper-left arc's start.
                    path.CloseFigure()

                    'Path ausfüllen
                    g.FillPath(b, path)

                    Using sf As New StringFormat
                        sf.Alignment = StringAlignment.Center
                        sf.LineAlignment = StringAlignment.Center

                        Using textBrush As New SolidBrush(Me.ForeColor)
                            ' Text is centred both ways inside DisplayRectangle, on top of the
                            ' filled shape.
                            g.DrawString(MyBase.Text, Me.Font, textBrush, Me.DisplayRectangle, sf)
                        End Using
                    End Using

                End Using
            End Using
        End Using

        ' Only the copy leaves this function; drawButtonImages owns it and disposes it on the next
        ' rebuild.
        Dim copyVal As New Bitmap(retVal)
        retVal.Dispose()
        Return copyVal
    End Function

    Private Function GetLeftUpper(ByVal e As Integer) As Rectangle
        Dim rect As New Rectangle(0, 0, e, e)
        Return rect
    End Function

    Private Function GetRightUpper(ByVal e As Integer) As Rectangle
        Dim rect As New Rectangle(Me.Width - e, 0, e, e)
        Return rect
    End Function

    Private Function GetRightLower(ByVal e As Integer) As Rectangle
        Dim rect As Rectangle = New Rectangle(Me.Width - e, Me.Height - e, e, e)
        Return rect
    End Function

    Private Function GetLeftLower(ByVal e As Integer) As Rectangle
        Dim rect As New Rectangle(0, (Me.Height - e), e, e)
        Return rect
    End Function

    ''' <summary>
    ''' A rebuild while the pointer is over the button puts back the original image until the
    ''' pointer enters again.
    ''' </summary>
    Private Sub MouseEnter_EventHandler() Handles MyBase.MouseEnter
        Me.BackgroundImage = hoverButtonImage
    End Sub

    Private Sub MouseLeave_EventHandler() Handles MyBase.MouseLeave
        Me.BackgroundImage = originalButtonImage
    End Sub
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim NewCP As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED (0x02000000), so Windows paints this window and its children
            ' bottom to top with double buffering.
            NewCP.ExStyle = NewCP.ExStyle Or &H2000000
            Return NewCP
        End Get
    End Property

End Class

Imports System.IO
Imports System.Drawing.Drawing2D

''' <summary>
''' Control whose BackgroundImage is a bitmap of a rounded rectangle filled with Color, with
''' OverlayImage drawn on top at (OffsetX, OffsetY). The bitmap is rebuilt whenever the size or a
''' property changes.
''' </summary>
Public Class rounded_panel

#Region "Member variables"
    ''' <summary>
    ''' Width and height of each corner arc's bounding box, so the corner radius is half of it. For
    ''' example, 20 gives corners of 10-pixel radius.
    ''' </summary>
    Dim Edge As Integer = 20
    Dim _overlayImage As New Bitmap(Me.Width, Me.Height) 'Image to put on top in PaintBackground
    Dim _offsetX As Double 'spacing in X direction for _overlayimage
    Dim _offsetY As Double 'spacing in Y direction for _overlayimage
    Dim panelColor As Color = Color.LightGray
#End Region

    Sub New()
        Me.BackColor = Color.White ' Set the color of the background (usually white)

        ' Avoid flickering while redrawing it
        MyBase.DoubleBuffered = True
        drawRoundedRectangle()
    End Sub

    ''' <summary>
    ''' Builds a fresh bitmap, so any overlay drawn earlier is dropped. overlayBackground must run
    ''' after this to show the overlay again.
    ''' </summary>
    Private Sub drawRoundedRectangle()
        If Me.Width <= 0 OrElse Me.Height <= 0 Then Return
        Dim outputimage As New Bitmap(Me.Width, Me.Height) 'image to output in the end
        Dim GR As Graphics = Graphics.FromImage(outputimage) 'graphics object from that outputimage
        GR.SmoothingMode = SmoothingMode.AntiAlias 'set the smoothness of the rendering
        Dim brush As Brush = New SolidBrush(panelColor)
        'Define shape path 
        Dim GP As New GraphicsPath
        GP.StartFigure() ' start the path (decoupled figures will not be closed)
        'Define the Arcs and Lines
        'Left upper/ Right upper/ Right lower/ Left lower edges
        GP.AddArc(GetLeftUpper(Edge), 180, 90)
        ' Segments go clockwise from the upper-left corner and the path joins each one to the
        ' previous one, so reordering them would cross the outline.
        GP.AddLine(Edge, 0, Me.Width - Edge, 0)
        GP.AddArc(GetRightUpper(Edge), 270, 90)
        GP.AddLine(Me.Width, Edge, Me.Width, Me.Height - Edge)
        GP.AddArc(GetRightLower(Edge), 0, 90)
        GP.AddLine(Me.Width - Edge, Me.Height, Edge, Me.Height)
        GP.AddArc(GetLeftLower(Edge), 90, 90)
        GP.AddLine(0, Me.Height - Edge, 0, Edge)
        GP.CloseFigure() ' connect last point with start
        'Update this control
        GR.FillPath(brush, GP)
        Dim oldImage As Image = Me.BackgroundImage
        Me.BackgroundImage = outputimage 'set background property to graphic (refresh all)
        If oldImage IsNot Nothing Then oldImage.Dispose()
        GR.Dispose()
        brush.Dispose()
        GP.Dispose()
    End Sub

#Region "Background"
    ''' <summary>
    ''' Draws onto the current BackgroundImage in place, so it must follow drawRoundedRectangle.
    ''' Running it twice without a redraw stacks the overlay twice.
    ''' </summary>
    Private Sub overlayBackground()
        Dim outputimage As Image = Me.BackgroundImage ' Get Main Image
        Dim GR As Graphics = Graphics.FromImage(outputimage) 'graphics object from the outputimage
        GR.SmoothingMode = SmoothingMode.AntiAlias 'set the smoothness of the rendering

        ' The Double offsets are converted to Single for PointF.
        GR.DrawImage(_overlayImage, New PointF(_offsetX, _offsetY))
        Me.BackgroundImage = outputimage ' Set graphic as background image (refresh all)
        GR.Dispose()
    End Sub
#End Region

#Region "Get the single parts of the rectangle"
    ''' <summary>
    ''' Each helper returns the e-by-e box of one corner arc, flush with that corner of the control.
    ''' </summary>
    Private Function GetLeftUpper(ByVal e As Integer) As Rectangle
        Dim Rec As New Rectangle(0, 0, e, e)
        Return Rec
    End Function

    Private Function GetRightUpper(ByVal e As Integer) As Rectangle
        Dim Rec As New Rectangle(Me.Width - e, 0, e, e)
        Return Rec
    End Function

    Private Function GetRightLower(ByVal e As Integer) As Rectangle
        Dim Rec As New Rectangle(Me.Width - e, Me.Height - e, e, e)
        Return Rec
    End Function

    Private Function GetLeftLower(ByVal e As Integer) As Rectangle
        Dim Rec As New Rectangle(0, Me.Height - e, e, e)
        Return Rec
    End Function
#End Region

    ''' <summary>
    ''' The shape is rebuilt at the new size first, then the overlay is drawn over it.
    ''' </summary>
    Private Sub panelResize() Handles MyBase.Resize
        drawRoundedRectangle()
        overlayBackground()
    End Sub

#Region "Properties"
    <System.ComponentModel.Browsable(True)>
    Public Property EdgeSize() As Integer
        Get
            Return Edge
        End Get
        Set(ByVal value As Integer)
            Edge = value
            drawRoundedRectangle()
            overlayBackground()
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.Browsable(True)>
    Public Property Color() As Color
        Get
            Return panelColor
        End Get
        Set(ByVal value As Color)
            panelColor = value
            drawRoundedRectangle()
            overlayBackground()
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    Public Property OverlayImage() As Image
        Get
            Return _overlayImage
        End Get
        Set(ByVal value As Image)
            ' Nothing becomes a blank bitmap the size of the panel, so overlayBackground always
            ' has an image to draw.
            If value Is Nothing Then
                _overlayImage = New Bitmap(Me.Width, Me.Height)
            Else
                _overlayImage = value
            End If
            drawRoundedRectangle()
            overlayBackground()
        End Set
    End Property
    Public Property OffsetX() As Double
        Get
            Return _offsetX
        End Get
        Set(ByVal value As Double)
            _offsetX = value
            ' The shape is redrawn first so the overlay does not also remain at its old position.
            drawRoundedRectangle()
            overlayBackground()
        End Set
    End Property

    Public Property OffsetY() As Double
        Get
            Return _offsetY
        End Get
        Set(ByVal value As Double)
            _offsetY = value
            drawRoundedRectangle()
            overlayBackground()
        End Set
    End Property

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Flicker-Free Clipping When Resizing
            Dim parms As CreateParams = MyBase.CreateParams
            ' The bit is ORed in so the extended styles set by the base class are kept.
            parms.ExStyle = parms.ExStyle Or &H2000000
            Return parms
        End Get
    End Property
#End Region

End Class

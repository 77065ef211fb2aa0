' A transparent overlay control that tints its area with a translucent rounded rectangle while the
' mouse is over it and shows a blank bitmap otherwise. drawRoundedRectangle draws the tint bitmap,
' which is rebuilt whenever component changes or the control resizes. persistent locks the current
' look: while it is set, mouse events and enable or disable are ignored, and only
' setPersistentHover or a resize changes the image.
Imports Microsoft.VisualBasic

Public Class hover
    Inherits UserControl

    ''' <summary>
    ''' clear stays a blank bitmap, while blue is replaced in the constructor by the tinted drawing;
    ''' the background is swapped between the two rather than repainted.
    ''' </summary>
    Dim blue As New Bitmap(Me.Width, Me.Height)
    Dim clear As New Bitmap(Me.Width, Me.Height)

    ''' <summary>
    ''' Edge is the side of the square each corner arc is drawn in, so the corners have a radius of
    ''' half of it.
    ''' </summary>
    Private Edge As Integer = 10

    Private persistent As Boolean = False

    Sub New()
        blue = drawRoundedRectangle()

        Me.BackColor = Color.Transparent
        Me.Text = " "

        Me.BackgroundImage = clear
        Me.BackgroundImageLayout = ImageLayout.Stretch
        Me.DoubleBuffered = True
    End Sub
    'sets the rounded rectangle back to normal (no cuts on the corners)
    'this boolean mostly changes the fillpath into lines between points
    Private _component As Boolean = False
    Public Property component() As Boolean
        Get
            Return _component
        End Get
        Set(ByVal value As Boolean)
            _component = value
            ' Only blue is redrawn here; the new shape shows the next time blue is set as the
            ' background.
            blue = drawRoundedRectangle()
        End Set
    End Property

    Private Sub blue_box(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter
        If (persistent = False) Then
            Me.BackgroundImage = blue
        End If
    End Sub
    Private Sub clear_box(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseLeave
        If (persistent = False) Then
            Me.BackgroundImage = clear
        End If
    End Sub
    ''' <summary>
    ''' enable and disable give the same result as mouse enter and leave, for callers that need to
    ''' show or hide the tint by hand.
    ''' </summary>
    Public Sub enable()
        If (persistent = False) Then
            Me.BackgroundImage = blue
        End If
    End Sub
    Public Sub disable()
        If (persistent = False) Then
            Me.BackgroundImage = clear
        End If
    End Sub
    Public Sub setPersistentHover(ByVal persistentHoverEnable As Boolean)
        If persistentHoverEnable = True Then
            persistent = True
            Me.BackgroundImage = blue
        Else
            persistent = False
            Me.BackgroundImage = clear
        End If
    End Sub

    Private Function drawRoundedRectangle() As Bitmap
        Dim bmp As New Bitmap(Me.Width, Me.Height)
        Dim g As Graphics
        g = Graphics.FromImage(bmp)
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim gp As New Drawing2D.GraphicsPath()
        If _component = False Then
            'This draws the actual rounded rect
            gp.StartFigure()
            ' GraphicsPath joins each arc to the following line with a connecting segment, so the
            ' figure is one closed outline running clockwise from the upper-left corner; with Edge
            ' 10 on an 81 by 54 control, the top edge runs from x 10 to 71.
            gp.AddArc(GetLeftUpper(Edge), 180, 90)
            gp.AddLine(Edge, 0, Me.Width - Edge, 0)
            gp.AddArc(GetRightUpper(Edge), 270, 90)
            gp.AddLine(Me.Width, Edge, Me.Width, Me.Height - Edge)
            gp.AddArc(GetRightLower(Edge), 0, 90)
            gp.AddLine(Me.Width - Edge, Me.Height, Edge, Me.Height)
            gp.AddArc(GetLeftLower(Edge), 90, 90)
            gp.AddLine(0, Me.Height - Edge, 0, Edge)
            gp.CloseFigure()
        Else
            'This is a cutout of the shape
            gp.AddLines(New PointF() {New PointF(-1, -1), New PointF(Me.Width + 1, -1), New PointF(Me.Width + 1, Me.Height + 1), New PointF(-1, Me.Height + 1)})
            gp.CloseFigure()
        End If

        ' An alpha of 50 out of 255 keeps the tint translucent so that whatever lies underneath
        ' stays visible.
        Using br As New SolidBrush(Color.FromArgb(50, SystemColors.HotTrack))
            g.FillPath(br, gp)
        End Using
        g.Dispose()
        gp.Dispose()
        Return bmp
    End Function

    Private Function GetLeftUpper(ByVal p As Integer) As Rectangle
        Dim r As New Rectangle(0, 0, p, p)
        Return r
    End Function

    Private Function GetRightUpper(ByVal p As Integer) As Rectangle
        Dim r As New Rectangle(Me.Width - p, 0, p, p)
        Return r
    End Function

    Private Function GetRightLower(ByVal p As Integer) As Rectangle
        Dim r As New Rectangle(Me.Width - p, Me.Height - p, p, p)
        Return r
    End Function

    Private Function GetLeftLower(ByVal p As Integer) As Rectangle
        Dim r As New Rectangle(0, Me.Height - p, p, p)
        Return r
    End Function

    Private Sub resized() Handles Me.Resize
        ' The old bitmap is disposed only after BackgroundImage stops pointing at it, and the
        ' background is swapped only when blue was the one showing, so a blank overlay stays
        ' blank.
        Dim old As Bitmap = blue
        blue = drawRoundedRectangle()
        If Me.BackgroundImage Is old Then Me.BackgroundImage = blue
        If old IsNot Nothing Then old.Dispose()
    End Sub
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'hover
        '
        Me.DoubleBuffered = True
        Me.Name = "hover"
        Me.ResumeLayout(False)

    End Sub
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000    'removes the blink from the buttons
            Return cp
        End Get
    End Property
End Class

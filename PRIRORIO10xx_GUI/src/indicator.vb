Imports System.Drawing.Drawing2D
''' <summary>
''' Named status lamp: a rounded lamp followed by its name. on and green light the lamp green, off
''' shows it dark and gray shows it gray. The first flag that tripped gets a red frame and a red
''' name.
''' </summary>
Public Class indicator
    Inherits UserControl

    ''' <summary>
    ''' The on and green states draw the same green lamp; off and any other value fall through to
    ''' the dark lamp.
    ''' </summary>
    Public Enum indicatorState
        off
        [on]
        gray
        green
    End Enum

    Private _State As indicatorState = indicatorState.off
    Private _IndicatorName As String = ""
    Private _FirstFlag As Boolean = False
    ''' <summary>
    ''' With the default height of 18 the lamp is 13 px high, so this default of 20 is cut to 13 and
    ''' the lamp gets fully round ends.
    ''' </summary>
    Private _Edge As Integer = 20
    Private _lampWidth As Integer = 30
    ''' <summary>
    ''' This margin also sets the gap before the name: the text starts at 3 + 30 + 2 * 3 = 39 px.
    ''' </summary>
    Private _lampLeftMargin As Integer = 3
    Private _firstFlagColor As Color = Color.FromArgb(204, 0, 0)

    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        DoubleBuffered = True
        Me.BackColor = Color.Transparent
        Me.Font = New Font("Microsoft YaHei", 10, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New Padding(0)
        Me.Size = New Size(150, 18)
        ' The first bitmap uses the font and size set above, so the control shows a lamp before
        ' any property is set.
        drawIndicator()
    End Sub

    Public Property State As indicatorState
        Get
            Return _State
        End Get
        Set(value As indicatorState)
            ' Each setter redraws straight away, because the lamp is shown only as the background
            ' image that drawIndicator builds.
            _State = value
            drawIndicator()
        End Set
    End Property

    Public Property IndicatorName As String
        Get
            Return _IndicatorName
        End Get
        Set(value As String)
            _IndicatorName = value
            drawIndicator()
        End Set
    End Property

    Public Property FirstFlag As Boolean
        Get
            Return _FirstFlag
        End Get
        Set(value As Boolean)
            _FirstFlag = value
            drawIndicator()
        End Set
    End Property

    ''' <summary>
    ''' Size of the corner arcs of the lamp. Values above the lamp height give round ends.
    ''' </summary>
    Public Property Edge As Integer
        Get
            Return _Edge
        End Get
        Set(value As Integer)
            _Edge = value
            drawIndicator()
        End Set
    End Property

    ''' <summary>
    ''' The bitmap is sized to the control and the name uses Font, so either change makes the old
    ''' image stale.
    ''' </summary>
    Private Sub Redraw_Handler(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize, Me.FontChanged
        drawIndicator()
    End Sub

    Private Sub drawIndicator()
        ' A Bitmap cannot be created with a zero or negative size, so a collapsed control keeps
        ' its last image.
        If Width <= 0 Or Height <= 0 Then Exit Sub
        Dim lampColors As Color()
        Select Case _State
            Case indicatorState.on, indicatorState.green
                lampColors = New Color() {Color.FromArgb(255, 1, 126, 1), Color.FromArgb(255, 100, 220, 100)}
            Case indicatorState.gray
                lampColors = New Color() {Color.FromArgb(255, 150, 150, 150), Color.FromArgb(255, 210, 210, 210)}
            Case Else
                lampColors = New Color() {Color.FromArgb(255, 40, 40, 40), Color.FromArgb(255, 90, 90, 90)}
        End Select

        ' Pixels left undrawn stay transparent, so the transparent BackColor shows through around
        ' the lamp and the text.
        Using outputPicture As New Bitmap(Width, Height)
            Using g As Graphics = Graphics.FromImage(outputPicture)
                g.SmoothingMode = SmoothingMode.AntiAlias
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit

                ' The lamp fills the height less a 2 px border, and its corner arcs are Edge wide
                ' but never more than the lamp is high.
                Dim lampRect As New Rectangle(_lampLeftMargin, 2, _lampWidth, Height - 5)
                ' Max(1, ...) keeps the arc valid when Height is 5 or less, which makes the lamp
                ' height zero or negative.
                Dim arc As Integer = Math.Max(1, Math.Min(_Edge, lampRect.Height))
                Using lampPath As New GraphicsPath
                    ' The left arc runs from 90 to 270 degrees and the right one from 270 through
                    ' 90; joining them gives the straight top and bottom edges.
                    lampPath.AddArc(lampRect.X, lampRect.Y, arc, arc, 90, 180)
                    lampPath.AddArc(lampRect.Right - arc, lampRect.Y, arc, arc, 270, 180)
                    lampPath.CloseFigure()
                    ' The lighter color is at the top and the darker at the bottom. The end points
                    ' sit 1 px outside the lamp, so its edge rows fall inside the gradient.
                    Using lampBrush As New LinearGradientBrush(New Point(lampRect.X, lampRect.Y - 1), New Point(lampRect.X, lampRect.Bottom + 1), lampColors(1), lampColors(0))
                        g.FillPath(lampBrush, lampPath)
                    End Using
                    If _FirstFlag Then
                        ' The frame is drawn after the fill, so it covers the outer edge of the
                        ' lamp.
                        Using framePen As New Pen(_firstFlagColor, 2)
                            g.DrawPath(framePen, lampPath)
                        End Using
                    End If
                End Using

                ' IIf returns Object, so the chosen color must be cast back to Color.
                Using stringFormat As New StringFormat, nameBrush As New SolidBrush(CType(IIf(_FirstFlag, _firstFlagColor, Color.FromArgb(255, 60, 60, 60)), Color))
                    stringFormat.LineAlignment = StringAlignment.Center
                    ' With LineAlignment Center, Height / 2 is the vertical middle of the text.
                    g.DrawString(_IndicatorName, Font, nameBrush, New PointF(lampRect.Right + _lampLeftMargin * 2, Height / 2.0F), stringFormat)
                End Using
            End Using
            ' The copy is needed because outputPicture is disposed when this block ends.
            BackgroundImage = New Bitmap(outputPicture)
        End Using
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000 'WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
End Class

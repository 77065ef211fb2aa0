''' <summary>
''' One PWM output row: the title in its colour, two switching periods of the output with its
''' rising and falling edge, and the edge times in the boxes TimeRise and TimeFall. The user moves
''' an edge by typing its time or by dragging it in the drawing; both raise sendEditor with the
''' time box as sender. Values set from code raise nothing.
''' Times are in the unit of Period (us on the PWM page, Period = 1000 / frequency in kHz). XR and
''' XF are the edge positions in px from the start of the drawing, whose AdjustedWidth px span two
''' periods. ModulationRise/Fall and VSBRise/Fall mark an edge that modulation or the volt-second
''' balance moves later (1) or earlier (-1); 0 shows no mark.
''' </summary>
Public Class waveform_settings
    Inherits UserControl

    Private Const drawLeft As Integer = 50
    Private Const drawWidth As Integer = 480
    Private Const yHigh As Integer = 12
    Private Const yLow As Integer = 46

    Private WithEvents TimeRise As New NumericUpDown With {.Name = "TimeRise"}
    Private WithEvents TimeFall As New NumericUpDown With {.Name = "TimeFall"}
    Private titleLabel As New Label
    Private _period As Single = 10
    Private _modRise, _modFall, _vsbRise, _vsbFall As Integer
    Private _initialize As Boolean = False
    ' the time box of the edge being dragged, and the period (0 or 1) it was grabbed in
    Private dragged As NumericUpDown
    Private draggedPeriod As Integer

    Public Event sendEditor(ByVal sender As Object, ByVal e As EventArgs)

    Public Sub New()
        Me.BackColor = Color.White
        Me.DoubleBuffered = True
        Me.Size = New Size(670, 60)
        Me.Margin = New Padding(2, 3, 2, 3)
        titleLabel.AutoSize = True
        titleLabel.Font = New Font("Microsoft Tai Le", 9, FontStyle.Bold)
        titleLabel.Location = New Point(2, 22)
        Controls.Add(titleLabel)
        Dim names() As String = {"TR", "TF"}
        Dim boxes() As NumericUpDown = {TimeRise, TimeFall}
        For i As Integer = 0 To 1
            Controls.Add(New Label With {.Text = names(i), .AutoSize = True, .Location = New Point(540, 9 + 26 * i)})
            Controls.Add(New Label With {.Text = "us", .AutoSize = True, .Location = New Point(638, 9 + 26 * i)})
            boxes(i).DecimalPlaces = 3
            boxes(i).Increment = 0.005D
            boxes(i).Maximum = CDec(_period)
            boxes(i).Bounds = New Rectangle(562, 6 + 26 * i, 74, 20)
            Controls.Add(boxes(i))
        Next
        Color = Color.DodgerBlue
    End Sub

    <System.ComponentModel.Browsable(True)> _
    Public Property Title As String
        Get
            Return titleLabel.Text
        End Get
        Set(ByVal value As String)
            titleLabel.Text = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property Color As Color
        Get
            Return titleLabel.ForeColor
        End Get
        Set(ByVal value As Color)
            titleLabel.ForeColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>One switching period, in the unit of the times; the edge times stay within it.</summary>
    Public Property Period As Single
        Get
            Return _period
        End Get
        Set(ByVal value As Single)
            _period = value
            _initialize = True
            TimeRise.Maximum = CDec(value)
            TimeFall.Maximum = CDec(value)
            _initialize = False
            Invalidate()
        End Set
    End Property

    Public Property TR As Single
        Get
            Return CSng(TimeRise.Value)
        End Get
        Set(ByVal value As Single)
            setTime(TimeRise, value)
        End Set
    End Property

    Public Property TF As Single
        Get
            Return CSng(TimeFall.Value)
        End Get
        Set(ByVal value As Single)
            setTime(TimeFall, value)
        End Set
    End Property

    Public ReadOnly Property XR As Single
        Get
            Return timeToX(TR)
        End Get
    End Property

    Public ReadOnly Property XF As Single
        Get
            Return timeToX(TF)
        End Get
    End Property

    ' two periods in px
    Public ReadOnly Property AdjustedWidth As Single
        Get
            Return drawWidth
        End Get
    End Property

    Public Property ModulationRise As Integer
        Get
            Return _modRise
        End Get
        Set(ByVal value As Integer)
            _modRise = value
            Invalidate()
        End Set
    End Property

    Public Property ModulationFall As Integer
        Get
            Return _modFall
        End Get
        Set(ByVal value As Integer)
            _modFall = value
            Invalidate()
        End Set
    End Property

    Public Property VSBRise As Integer
        Get
            Return _vsbRise
        End Get
        Set(ByVal value As Integer)
            _vsbRise = value
            Invalidate()
        End Set
    End Property

    Public Property VSBFall As Integer
        Get
            Return _vsbFall
        End Get
        Set(ByVal value As Integer)
            _vsbFall = value
            Invalidate()
        End Set
    End Property

    ' a time from code: kept within the period and not reported as an edit
    Private Sub setTime(ByVal box As NumericUpDown, ByVal value As Single)
        _initialize = True
        box.Value = Math.Min(Math.Max(CDec(value), box.Minimum), box.Maximum)
        _initialize = False
        Invalidate()
    End Sub

    Private Function timeToX(ByVal time As Single) As Single
        Return time / _period * drawWidth / 2
    End Function

    Private Sub timeEdited(ByVal sender As Object, ByVal e As EventArgs) Handles TimeRise.ValueChanged, TimeFall.ValueChanged
        Invalidate()
        If Not _initialize Then RaiseEvent sendEditor(sender, e)
    End Sub

    ' output level at time t of the drawing: high from the rising to the falling edge of a period
    Private Function isHigh(ByVal t As Single) As Boolean
        Dim tm As Single = t - _period * Math.Floor(t / _period)
        If TR <= TF Then Return tm >= TR AndAlso tm < TF
        Return tm >= TR OrElse tm < TF
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Using grid As New Pen(Color.LightGray)
            grid.DashStyle = Drawing2D.DashStyle.Dot
            For k As Integer = 0 To 2
                g.DrawLine(grid, drawLeft + k * drawWidth \ 2, 4, drawLeft + k * drawWidth \ 2, 56)
            Next
        End Using
        ' the edges of both periods, in time order, with the level after each
        Dim times As New List(Of Single)
        For Each t As Single In {TR, TF, _period + TR, _period + TF}
            If t > 0 AndAlso t < 2 * _period AndAlso Not times.Contains(t) Then times.Add(t)
        Next
        times.Sort()
        Dim pts As New List(Of PointF)
        Dim y As Single = If(isHigh(0), yHigh, yLow)
        pts.Add(New PointF(drawLeft, y))
        For Each t As Single In times
            Dim x As Single = drawLeft + timeToX(t)
            pts.Add(New PointF(x, y))
            y = If(isHigh(t), yHigh, yLow)
            pts.Add(New PointF(x, y))
        Next
        pts.Add(New PointF(drawLeft + drawWidth, y))
        Using p As New Pen(If(Enabled, Color, Color.Gray), 2)
            g.DrawLines(p, pts.ToArray())
        End Using
        For k As Integer = 0 To 1
            drawMark(g, drawLeft + timeToX(k * _period + TR), _modRise, yHigh - 6, Color)
            drawMark(g, drawLeft + timeToX(k * _period + TF), _modFall, yHigh - 6, Color)
            drawMark(g, drawLeft + timeToX(k * _period + TR), _vsbRise, yLow + 6, Color.DarkOrange)
            drawMark(g, drawLeft + timeToX(k * _period + TF), _vsbFall, yLow + 6, Color.DarkOrange)
        Next
    End Sub

    ' an arrow from the edge in the direction the edge is moved
    Private Sub drawMark(ByVal g As Graphics, ByVal x As Single, ByVal direction As Integer, ByVal y As Single, ByVal c As Color)
        If direction = 0 Then Return
        Dim tip As Single = x + 14 * Math.Sign(direction)
        Using p As New Pen(c, 2), b As New SolidBrush(c)
            g.DrawLine(p, x, y, tip, y)
            g.FillPolygon(b, {New PointF(tip + 3 * Math.Sign(direction), y), New PointF(tip - 3 * Math.Sign(direction), y - 4), New PointF(tip - 3 * Math.Sign(direction), y + 4)})
        End Using
    End Sub

    ' the time box whose edge lies under x, and the period it is in
    Private Function edgeAt(ByVal x As Integer, ByRef k As Integer) As NumericUpDown
        For k = 0 To 1
            If Math.Abs(drawLeft + timeToX(k * _period + TR) - x) <= 4 Then Return TimeRise
            If Math.Abs(drawLeft + timeToX(k * _period + TF) - x) <= 4 Then Return TimeFall
        Next
        Return Nothing
    End Function

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        dragged = edgeAt(e.X, draggedPeriod)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If dragged Is Nothing Then
            Dim k As Integer
            Cursor = If(edgeAt(e.X, k) Is Nothing, Cursors.Default, Cursors.SizeWE)
            Return
        End If
        ' the edge follows the mouse within its period, in steps of the box increment
        Dim t As Decimal = CDec((e.X - drawLeft) * 2 * _period / drawWidth - draggedPeriod * _period)
        t = Math.Round(t / dragged.Increment) * dragged.Increment
        dragged.Value = Math.Min(Math.Max(t, dragged.Minimum), dragged.Maximum)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        dragged = Nothing
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class

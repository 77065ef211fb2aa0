' Draws a resistor symbol with its value label as a Windows Forms control. Each setter stores its
' value, rebuilds BackgroundImage through drawLabel and then calls Invalidate, so the picture is
' composed once per change rather than on every paint. The label shows either the normal or the
' trimmed resistance with the shared unit, placed according to the rotation. When hover is
' enabled, a hover child covers the control, and its Click, MouseEnter and MouseLeave are relayed
' as this control's own events.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Partial Public Class resistor
    Inherits UserControl
    Private _Resistance As Single = 10
    ''' <summary>
    ''' Together with _Resistance this gives the default label "10 kΩ".
    ''' </summary>
    Private _UnitPrefix As String = "kΩ"
    ''' <summary>
    ''' Loaded once per instance and shared by every redraw. drawLabel rotates copies of it and
    ''' assigns it directly only in image-only rotation 0, so replacing the background must not
    ''' dispose it.
    ''' </summary>
    Private _ResistorImage As Bitmap = My.Resources.ResourceManager.GetObject("resistor_new")
    ''' <summary>
    ''' Only 0 (image as stored) and 1 (turned 90° clockwise) have drawing code; any other value
    ''' draws no resistor and leaves the label at (0,0).
    ''' </summary>
    Private _Rotation As Integer = 0
    Private _NoLabel As Boolean = False
    Private _Hover As Boolean = False
    ''' <summary>
    ''' Created once and kept for the control's lifetime, so turning enableHover on and off re-adds
    ''' the same child.
    ''' </summary>
    Private _Hoverable As New hover
    Private _LabelFont As Font = New System.Drawing.Font("Microsoft Tai Le", 8, System.Drawing.FontStyle.Regular)
    Private _LabelColor As Color = SystemColors.HotTrack
    Private _Trimmed As Boolean = False
    ''' <summary>
    ''' While _Trimmed is true this value is shown instead of _Resistance, in _TrimmedColor;
    ''' _Resistance itself is left unchanged.
    ''' </summary>
    Private _TrimmedResistance As Single = 0
    Private _TrimmedColor As Color = Color.Maroon
    Sub New()
        Me.DoubleBuffered = True
        ' The size must be set before drawLabel, because the label canvas is allocated from Width
        ' and Height.
        Me.Size = New System.Drawing.Size(33, 30)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        drawLabel()
    End Sub
    <Browsable(True)>
    Public Property Rotate() As Integer
        Get
            Return _Rotation
        End Get
        Set(ByVal value As Integer)
            _Rotation = value
            drawLabel()
            Invalidate()
        End Set
    End Property

    <Browsable(True)>
    Public Property Resistance() As Single
        Get
            Return _Resistance
        End Get
        Set(ByVal value As Single)
            _Resistance = value
            drawLabel()
            Invalidate()
        End Set
    End Property

    <Browsable(True)>
    Public Property Unit() As String
        Get
            Return _UnitPrefix
        End Get
        Set(ByVal value As String)
            _UnitPrefix = value
            drawLabel()
            Invalidate()
        End Set
    End Property

    <Browsable(True)>
    Public Property ImageOnly() As Boolean
        Get
            Return _NoLabel
        End Get
        Set(ByVal value As Boolean)
            _NoLabel = value
            drawLabel()
            Invalidate()
        End Set
    End Property

    <Browsable(True)>
    Public Property enableHover() As Boolean
        Get
            Return _Hover
        End Get
        Set(ByVal value As Boolean)
            _Hover = value
            addHover()
            Invalidate()

        End Set
    End Property

    ''' <summary>
    ''' Not marked Browsable, and passed straight through to the hover child, so this control keeps
    ''' no copy of the value.
    ''' </summary>
    Public Property Component() As Boolean
        Get
            Return _Hoverable.component
        End Get
        Set(ByVal value As Boolean)
            _Hoverable.component = value
        End Set
    End Property

    <Browsable(True)>
    Public Property LabelFont() As Font
        Get
            Return _LabelFont
        End Get
        Set(ByVal value As Font)
            _LabelFont = value
            drawLabel()
            Invalidate()
        End Set
    End Property

    <Browsable(True)>
    Public Property LabelColor() As Color
        Get
            Return _LabelColor
        End Get
        Set(ByVal value As Color)
            _LabelColor = value
            drawLabel()
            Invalidate()
        End Set
    End Property

    <Browsable(True)>
    Public Property Trimmed() As Boolean
        Get
            Return _Trimmed
        End Get
        Set(ByVal value As Boolean)
            _Trimmed = value
            drawLabel()
            Invalidate()
        End Set
    End Property

    <Browsable(True)>
    Public Property TrimmedResistance() As Single
        Get
            Return _TrimmedResistance
        End Get
        Set(ByVal value As Single)
            _TrimmedResistance = value
            drawLabel()
            Invalidate()
        End Set
    End Property

    <Browsable(True)>
    Public Property TrimmedColor() As Color
        Get
            Return _TrimmedColor
        End Get
        Set(ByVal value As Color)
            _TrimmedColor = value
            drawLabel()
            Invalidate()
        End Set
    End Property


    Private Sub drawLabel()
        If _NoLabel = False Then
            ' A fresh canvas the size of the control is used for every redraw; the resistor is
            ' drawn first and the label over it.
            Using canvas As New Bitmap(Width, Height)
                Using g As Graphics = Graphics.FromImage(canvas)
                    Dim labelText As String
                    Dim labelBrush As Brush
                    g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
                    g.CompositingQuality = CompositingQuality.HighQuality
                    g.InterpolationMode = InterpolationMode.HighQualityBicubic
                    g.SmoothingMode = SmoothingMode.HighQuality
                    Dim labelLocation As PointF
                    Dim format As New StringFormat()
                    Select Case _Rotation
                        Case 0
                            g.DrawImage(_ResistorImage, 0, 0)
                            ' With the default 33x30 size the text starts at (6.6, 15),
                            ' left-aligned and vertically centred on that point.
                            labelLocation = New PointF(Size.Width * 0.2, Size.Height * 0.5)
                            format.Alignment = StringAlignment.Near
                            format.LineAlignment = StringAlignment.Center
                        Case 1
                            ' The bitmap is copied before rotating so the shared _ResistorImage
                            ' keeps its original orientation for later redraws.
                            Dim rotated As New Bitmap(_ResistorImage)
                            rotated.RotateFlip(RotateFlipType.Rotate90FlipNone)
                            g.DrawImage(rotated, 0, 5)
                            rotated.Dispose()
                            ' With a width of 33 the label is centred at x 16.5 and hangs down
                            ' from y 15, beneath the rotated resistor drawn from y 5.
                            labelLocation = New PointF(Convert.ToSingle(Width * 0.5), Convert.ToSingle(15))
                            format.Alignment = StringAlignment.Center
                            format.LineAlignment = StringAlignment.Near
                    End Select
                    If _Trimmed = False Then
                        ' The Single is formatted with the current culture, e.g. 4.7 and "kΩ" give
                        ' "4.7 kΩ", or "4,7 kΩ" where a comma is the decimal separator.
                        labelText = _Resistance & " " & _UnitPrefix
                        labelBrush = New SolidBrush(_LabelColor)
                        g.DrawString(labelText, _LabelFont, labelBrush, labelLocation, format)
                    Else
                        labelText = _TrimmedResistance & " " & _UnitPrefix
                        labelBrush = New SolidBrush(_TrimmedColor)
                        g.DrawString(labelText, _LabelFont, labelBrush, labelLocation, format)
                    End If
                    Dim previous As Image = BackgroundImage
                    ' A copy is needed because the canvas is disposed when its Using block ends.
                    BackgroundImage = New Bitmap(canvas)
                    ' The old background is released, but the shared resistor bitmap is kept,
                    ' since image-only rotation 0 may have installed it.
                    If previous IsNot Nothing AndAlso previous IsNot _ResistorImage Then previous.Dispose()
                    labelBrush.Dispose()
                End Using
            End Using
        Else
            Select Case _Rotation
                Case 0
                    ' The shared bitmap is used as it is, with no label and no copy.
                    BackgroundImage = _ResistorImage
                Case 1
                    Dim temp As New Bitmap(_ResistorImage)
                    temp.RotateFlip(RotateFlipType.Rotate90FlipNone)
                    BackgroundImage = temp
            End Select
        End If
    End Sub
    Private Sub addHover()
        Select Case _Hover
            Case True
                ' The size is copied only when hover is switched on; later resizes of this control
                ' are not passed to the child.
                _Hoverable.Size = Size
                Controls.Add(_Hoverable)
                ' Hover may be switched on again: each handler is added once only.
                RemoveHandler _Hoverable.Click, AddressOf hoverclick
                RemoveHandler _Hoverable.MouseEnter, AddressOf hoverMouseEnter
                RemoveHandler _Hoverable.MouseLeave, AddressOf hoverMouseLeave
                AddHandler _Hoverable.Click, AddressOf hoverclick
                AddHandler _Hoverable.MouseEnter, AddressOf hoverMouseEnter
                AddHandler _Hoverable.MouseLeave, AddressOf hoverMouseLeave
            Case Else
                ' The handlers stay attached after removal; re-enabling removes them before adding
                ' them again, so they are never doubled.
                Controls.Remove(_Hoverable)
        End Select
    End Sub

    ''' <summary>
    ''' Raising this control's own Click, MouseEnter and MouseLeave means code listening on the
    ''' resistor still hears them while the child covers it.
    ''' </summary>
    Private Sub hoverclick(ByVal sender As Object, ByVal e As EventArgs)
        OnClick(e)
    End Sub
    Private Sub hoverMouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        OnMouseEnter(e)
    End Sub
    Private Sub hoverMouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        OnMouseLeave(e)
    End Sub
    ''' <summary>
    ''' The visible effect depends entirely on the hover child's enable and disable methods.
    ''' </summary>
    Public Sub EnableBlueHover()
        _Hoverable.enable()
    End Sub
    Public Sub DisableBlueHover()
        _Hoverable.disable()
    End Sub
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            'Adding WS_EX_COMPOSITED To Window Styles
            Dim Param As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' The OR keeps every extended style the base class already set.
            Param.ExStyle = Param.ExStyle Or &H2000000
            Return Param
        End Get
    End Property

End Class

' A transparent user control that shows an LC filter stage as a background bitmap with its
' component values written onto it. Every public property setter stores its field, then calls
' drawLabel to rebuild the whole bitmap and Invalidate to repaint. drawLabel reads all the value,
' unit, layout and label fields, so a field must be set before drawLabel runs. A separate hover
' child is laid over the control when enableHover is on, and its mouse events are passed back out
' as this control's own events.
Imports System.ComponentModel

Public Class LC_stage
    Inherits System.Windows.Forms.UserControl
    Private inductanceValue As Single = 0
    Private capacitanceValue As Single = 0
    Private inductorUnit As String = "µH"
    Private capacitorUnit As String = "µF"
    Private ESR_L As Single = 0
    Private ESR_C As Single = 0
    Private ESR_Unit As String = "mΩ"
    Private noLabel As Boolean = False
    Private interleave As Boolean = False
    Private resonantTopology As Boolean = False
    Private hover As Boolean = False
    ''' <summary>
    ''' Overlay child that is added to or removed from Controls by addHover; EnableBlueHover,
    ''' DisableBlueHover and Component act on it even while it is not added.
    ''' </summary>
    Private hoverable As New hover

    Public Sub New()
        InitializeComponent()
        Me.BackColor = Color.Transparent
        Me.DoubleBuffered = True
        ' Runs after the field initializers, including _labelFont and _labelColor further down, so
        ' the first label draw already has a font and colour.
        drawLabel()
    End Sub

    ''' <summary>
    ''' Loads a fresh base image, draws the labels onto it unless imageOnly is set, then swaps it in
    ''' as BackgroundImage.
    ''' </summary>
    Private Sub drawLabel()
        Dim resized As Bitmap

        'I have made a more general LC stage image. Labels are offset slightly from default positions
        'This allows for resonant topology to be covered in the same image
        If (interleave Or resonantTopology = True) Then    ' First see if it is interleave or resonant topology
            resized = My.Resources.ResourceManager.GetObject("ResonantAndInterleavedLCStage")   'Then get the appropriate resource
        Else
            resized = My.Resources.ResourceManager.GetObject("lc_stage_new")
        End If
        ' With imageOnly true, the loaded image is used bare and none of the drawing objects are
        ' created.
        If (noLabel = False) Then
            Dim textGraphic As Graphics = Graphics.FromImage(resized)
            Dim formatString As New StringFormat
            formatString.Alignment = StringAlignment.Center
            ' Far line alignment puts the text's bottom edge on the point, so values sit above it.
            ' With Center alignment the text is centred on the point's x.
            formatString.LineAlignment = StringAlignment.Far

            Dim brush As Brush = New SolidBrush(_labelColor)
            ' Create point for upper-left corner of drawing.
            Dim pointF1 As New PointF(20, 15)
            Dim pointF2 As New PointF(20, 15)
            Dim pointF3 As New PointF(17.5F, 63.755F)
            Dim pointF4 As New PointF(17.5F, 63.755F)
            ' A resonant stage with interleaved also true still takes this branch's alternative,
            ' since only resonantTopology decides which labels are drawn.
            If (resonantTopology = False) Then
                textGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
                ' DrawString(String, Font, brush, point, format)
                textGraphic.DrawString(inductanceValue & inductorUnit, _labelFont, brush, pointF1, formatString)
                textGraphic.DrawString(capacitanceValue & capacitorUnit, _labelFont, brush, pointF3, formatString)
                ' Switching to Near makes the ESR text start at the same point and hang below it,
                ' so each ESR lands under its value. For example, ESR_L 20 gives "20mΩ" just below
                ' the inductance.
                formatString.LineAlignment = StringAlignment.Near
                textGraphic.DrawString(ESR_L & ESR_Unit, _labelFont, brush, pointF2, formatString)
                textGraphic.DrawString(ESR_C & ESR_Unit, _labelFont, brush, pointF4, formatString)
            Else
                If (resonantTopology = True) Then '  If resonant topology,  only label capacitors because inductors can be integrated into trans
                    ' Only the capacitor value and its ESR are drawn in this branch, so
                    ' Inductance, InductanceUnit and ESR_Inductance have no visible effect while
                    ' resonant is true.
                    textGraphic.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
                    ' DrawString(String, Font, brush, point, format)
                    textGraphic.DrawString(capacitanceValue & capacitorUnit, _labelFont, brush, pointF3, formatString)
                    formatString.LineAlignment = StringAlignment.Near
                    textGraphic.DrawString(ESR_C & ESR_Unit, _labelFont, brush, pointF4, formatString)  ' Label the ESR of C
                End If
            End If
            ' These three objects are created on each redraw, and every property change calls
            ' drawLabel, so they are released here each time.
            brush.Dispose()
            formatString.Dispose()
            textGraphic.Dispose()
        End If

        ' The new image is assigned before the old one is disposed, so the control never holds a
        ' reference to a disposed bitmap.
        Dim oldImage As Image = Me.BackgroundImage
        Me.BackgroundImage = resized
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Called only from the enableHover setter. It sizes the overlay to the control's current size
    ''' at that moment, so a later resize of this control does not resize the overlay.
    ''' </summary>
    Private Sub addHover()
        Select Case hover
            Case True

                ' If the hover mode is activated, add the blue outline
                hoverable.Size = Me.Size
                Me.Controls.Add(hoverable)

                ' Hover may be switched on again: each handler is added once only.
                RemoveHandler hoverable.Click, AddressOf hoverclick
                RemoveHandler hoverable.MouseEnter, AddressOf hoverMouseEnter
                RemoveHandler hoverable.MouseLeave, AddressOf hoverMouseLeave
                AddHandler hoverable.Click, AddressOf hoverclick
                AddHandler hoverable.MouseEnter, AddressOf hoverMouseEnter
                AddHandler hoverable.MouseLeave, AddressOf hoverMouseLeave
            Case False
                Me.Controls.Remove(hoverable)
        End Select
    End Sub

    Private Sub hoverclick(ByVal sender As Object, ByVal e As EventArgs)
        ' Re-raises the overlay's click as this control's Click, so code subscribed to LC_stage
        ' still receives clicks the overlay intercepts.
        Me.OnClick(e)
    End Sub

    Private Sub hoverMouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        Me.OnMouseEnter(e)
    End Sub
    Private Sub hoverMouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        Me.OnMouseLeave(e)
    End Sub

    Public Sub EnableBlueHover()
        ' Works whether or not the overlay is currently in Controls, because it only calls into
        ' the hover object.
        hoverable.enable() ' Show the border
    End Sub

    Public Sub DisableBlueHover()
        hoverable.disable() ' Hide the border
    End Sub

    <Browsable(True)> _
    Public Property Inductance() As Single
        Get
            Return inductanceValue
        End Get
        Set(ByVal value As Single)
            inductanceValue = value
            ' Each value or unit setter redraws the full bitmap. Setting several properties in a
            ' row redraws once per property.
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True)> _
    Public Property Capacitance() As Single
        Get
            Return capacitanceValue
        End Get
        Set(ByVal value As Single)
            capacitanceValue = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True)> _
    Public Property InductanceUnit() As String
        Get
            Return inductorUnit
        End Get
        Set(ByVal Value As String)
            inductorUnit = Value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True)> _
    Public Property CapacitanceUnit() As String
        Get
            Return capacitorUnit
        End Get
        Set(ByVal Value As String)
            capacitorUnit = Value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True)> _
    Public Property ESR_Inductance() As Single
        Get
            Return ESR_L
        End Get
        Set(ByVal Value As Single)
            ESR_L = Value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property


    <Browsable(True)> _
    Public Property ESR_Capacitance() As Single
        Get
            Return ESR_C
        End Get
        Set(ByVal Value As Single)
            ESR_C = Value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True)> _
    Public Property ESRUnit() As String
        Get
            Return ESR_Unit
        End Get
        Set(ByVal Value As String)
            ESR_Unit = Value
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
            ' True hides all labels and shows only the base image.
            noLabel = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True)> _
    Public Property interleved() As Boolean
        Get
            Return interleave
        End Get
        Set(ByVal Value As Boolean)
            ' Together with resonant, this only chooses the base image. The label layout stays the
            ' same as the non-resonant one.
            interleave = Value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True)> _
    Public Property resonant() As Boolean
        Get
            Return resonantTopology
        End Get
        Set(ByVal Value As Boolean)
            ' Changes both the base image and which labels drawLabel writes.
            resonantTopology = Value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True)> _
    Public Property enableHover() As Boolean
        Get
            Return hover
        End Get
        Set(ByVal value As Boolean)
            hover = value   ' Enable the blue border
            ' No drawLabel here, because the overlay is a child control and the background bitmap
            ' is unaffected.
            addHover()      ' Programitcally add a click able component
            Me.Invalidate() ' Redraw it
        End Set
    End Property

    <Browsable(True)> _
    Public Property Component() As Boolean
        Get
            Return hoverable.component
        End Get
        Set(ByVal value As Boolean)
            ' Passed straight through to the overlay with no redraw or invalidate.
            hoverable.component = value
        End Set
    End Property

    Private _labelFont As New Font("Microsoft Tai Le", 8, FontStyle.Regular)
    <Browsable(True)> _
    Public Property LabelFont() As Font
        Get
            Return _labelFont
        End Get
        Set(ByVal value As Font)
            ' The font is read on every redraw, so a font given here must stay undisposed while
            ' this control uses it.
            _labelFont = value
            drawLabel()
            Me.Invalidate() ' Redraw it
        End Set
    End Property

    Private _labelColor As Color = SystemColors.HotTrack
    <Browsable(True)> _
    Public Property LabelColor() As Color
        Get
            Return _labelColor
        End Get
        Set(ByVal value As Color)
            _labelColor = value
            drawLabel()
            Me.Invalidate() ' Redraw it
        End Set
    End Property

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim handleparam As CreateParams = MyBase.CreateParams
            ' ORs one extra extended window style bit onto the style the base class supplies,
            ' leaving the other bits unchanged.
            handleparam.ExStyle = handleparam.ExStyle Or 33554432
            Return handleparam
        End Get
    End Property
End Class

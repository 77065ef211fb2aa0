' Shows an RLC circuit picture as the control's background and draws the resistance, inductance
' and capacitance values with their units on it. Users edit these values in a modal popup. Each
' value, unit or colour setter stores its value, rebuilds the bitmap through drawLabel, and
' invalidates the control. A child hover control covers the control and forwards its clicks to
' OnClick, which copies the current values into the popup and shows it. When the popup reports an
' edit, the sender's name picks which value to read back, and RLCvalueEdited is raised for the
' owner.
Imports System.ComponentModel

Public Class RLC_resonant
    Private capacitanceVal As Single = 0
    Private capacitanceUnit As String = "uF"
    Private resistanceVal As Single = 0
    Private resistanceUnit As String = "mΩ"
    ''' <summary>
    ''' Holds two inductance values: index 0 is edited as "RLC_L" and index 1 as "RLC_Lm". drawLabel
    ''' and the popup code read both indices, so the array must keep two elements.
    ''' </summary>
    Private inductanceVal(1) As Single
    Private inductanceUnit As String = "uH"

    Private _labelColor As Color = SystemColors.HotTrack
    ''' <summary>
    ''' WithEvents lets updateValues handle valueEdited, and the same popup instance is reused for
    ''' every click.
    ''' </summary>
    Public WithEvents popup As RLC_resonant_popup = New RLC_resonant_popup
    Private hover As New hover

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.BackColor = Color.Transparent
        drawLabel()

        ' The hover is sized only here, to the control's size at construction, and it takes the
        ' clicks over the area it covers.
        Me.hover.Size = Me.Size
        Me.Controls.Add(hover)
        AddHandler hover.Click, AddressOf hoverClick

    End Sub

    Private Sub hoverClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Re-raises the child's click as this control's Click, which openPopup handles.
        Me.OnClick(e)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs) 'Set default values for popup
        ' Fills the popup before it is first shown, so it starts with the designer-set values.
        updatePopupValues()
        MyBase.OnLoad(e)
    End Sub

    Private Sub updatePopupValues()
        popup.Value(0) = Resistance
        popup.Value(1) = Capacitance
        popup.Value(2) = Inductance(0)
        popup.Value(3) = Inductance(1)
    End Sub

    Private Sub openPopup() Handles Me.Click
        'Pre-configure popup values
        updatePopupValues()
        popup.ShowDialog()

    End Sub

    Private Sub updateValues(ByVal sender As Object, ByVal e As EventArgs) Handles popup.valueEdited
        ' Looks up the sender's Name late-bound. A name that matches no case changes nothing, but
        ' RLCvalueEdited is still raised.
        Select Case sender.Name
            Case "RLC_R"
                Resistance = CSng(popup.Value(0))
            Case "RLC_C"
                Capacitance = CSng(popup.Value(1))
            Case "RLC_L"
                ' Builds a new array and passes it through the setter so the label is redrawn. For
                ' example, an edited 4.7 with Inductance(1) = 2 gives {4.7, 2}.
                Inductance = {CSng(popup.Value(2)), Inductance(1)}
            Case "RLC_Lm"
                Inductance = {Inductance(0), CSng(popup.Value(3))}
        End Select
        RaiseEvent RLCvalueEdited(sender, e)
    End Sub

    Private Sub drawLabel()
        ' Text is drawn onto this resource bitmap, which then becomes the BackgroundImage.
        Dim tempImage As Bitmap = My.Resources.ResourceManager.GetObject("rlc")
        Dim tempGraphics As Graphics = Graphics.FromImage(tempImage)

        Dim tempFont As New Font("Microsoft Tai Le", 8, FontStyle.Regular)
        Dim tempBrush As Brush = New SolidBrush(_labelColor)

        Dim RPoint As New Point(1, 17)
        Dim LPoint As New Point(59, 17)
        Dim CapacitorPoint As New Point(35, 45)
        Dim LmPoint As New Point(65, 74)
        Dim sf As New StringFormat

        tempGraphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit

        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Far
        ' Each label is the value followed by its unit with no space, so 0 and "mΩ" give "0mΩ".
        ' The positions are fixed pixel points on the image.
        tempGraphics.DrawString(resistanceVal & ResistorUnit, tempFont, tempBrush, RPoint)
        tempGraphics.DrawString(inductanceVal(0) & InductorUnit, tempFont, tempBrush, LPoint)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Near
        tempGraphics.DrawString(capacitanceVal & capacitanceUnit, tempFont, tempBrush, CapacitorPoint)
        tempGraphics.DrawString(inductanceVal(1) & InductorUnit, tempFont, tempBrush, LmPoint)

        ' The new bitmap stays in use as the background, so only the previous background, the
        ' font, brush and graphics are disposed.
        Dim oldImage As Image = Me.BackgroundImage
        Me.BackgroundImage = tempImage
        If oldImage IsNot Nothing Then oldImage.Dispose()

        tempFont.Dispose()
        tempBrush.Dispose()
        tempGraphics.Dispose()

    End Sub
    ''' <summary>
    ''' Raised after each popup edit, passing on the popup's sender and arguments.
    ''' </summary>
    Public Event RLCvalueEdited(ByVal sender As Object, ByVal e As System.EventArgs)
    <Browsable(True)> _
    Public Property Capacitance() As Single
        Get
            Return capacitanceVal
        End Get
        Set(ByVal value As Single)
            ' Like the other value, unit and colour setters, storing the value rebuilds the whole
            ' background bitmap and then repaints.
            capacitanceVal = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property
    <Browsable(True)> _
    Public Property CapacitorUnit() As String
        Get
            Return capacitanceUnit
        End Get
        Set(ByVal value As String)
            capacitanceUnit = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property
    <Browsable(True)> _
    Public Property Resistance() As Single
        Get
            Return resistanceVal
        End Get
        Set(ByVal value As Single)
            resistanceVal = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property
    <Browsable(True)> _
    Public Property ResistorUnit() As String
        Get
            Return resistanceUnit
        End Get
        Set(ByVal value As String)
            resistanceUnit = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property
    <Browsable(True)> _
    Public Property Inductance() As Single()
        Get
            Return inductanceVal
        End Get
        Set(ByVal value As Single())
            ' Stores the caller's array as given, and drawLabel needs it to have at least two
            ' elements. Changing elements of the array returned by the getter does not trigger a
            ' redraw.
            inductanceVal = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property
    <Browsable(True)> _
    Public Property InductorUnit() As String
        Get
            Return inductanceUnit
        End Get
        Set(ByVal value As String)
            inductanceUnit = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property
    <Browsable(True)> _
    Public Property LabelColor() As Color
        Get
            Return _labelColor
        End Get
        Set(ByVal color As Color)
            _labelColor = color
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True)> _
    Public Property HoverEnabled() As Boolean
        Get
            Return Me.hover.Enabled
        End Get
        Set(ByVal value As Boolean)
            ' Also enables or disables the whole control, while the getter reports only the
            ' hover's state.
            Me.hover.Enabled = value
            Me.Enabled = value
        End Set
    End Property

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds an extended window style bit to the base parameters, which takes effect when
            ' the window handle is created.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class

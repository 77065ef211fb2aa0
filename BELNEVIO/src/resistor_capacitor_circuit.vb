' Shows a small circuit of two resistors and four capacitors and lets the user edit its values in
' a dialog. In parallel mode drawLabel writes each value with its unit onto a fresh bitmap beneath
' the parts picture; in series mode the background is a fixed resource picture with no labels. A
' click on the control, including one relayed from the hover child, copies the current values into
' the popup and shows it. Each valueEdited from the popup writes one value back by sender name,
' redraws through the property setters and raises values_changed.
Imports System.ComponentModel

Partial Public Class resistor_capacitor_circuit
    Inherits UserControl
    ''' <summary>
    ''' Indices 0 to 3 are shared by drawLabel and the popup slots, so reordering them moves both
    ''' the labels and the edited values.
    ''' </summary>
    Dim capacitanceValue() As Single = {0, 0, 0, 0}
    Dim capacitorUnit As String = "µF"
    Dim resistanceValue() As Single = {0, 0}
    Dim resistorUnit As String = "kΩ"
    ''' <summary>
    ''' When False, drawLabel shows the series picture and narrows the hover child to a 40-pixel
    ''' strip in the middle.
    ''' </summary>
    Dim parallel As Boolean = True 'Determines if capacitors are in series or parallel substation
    ''' <summary>
    ''' Declared WithEvents so that updateValues can subscribe to valueEdited with a Handles clause.
    ''' </summary>
    Public WithEvents popup As New resistor_capacitor_popup
    Dim hover As New hover
    Private _labelFont As Font = New System.Drawing.Font("Microsoft Tai Le", 8, System.Drawing.FontStyle.Regular)
    Private _labelColor As Color = SystemColors.HotTrack

    Sub New()
        MyBase.New()
        InitializeComponent()
        Me.DoubleBuffered = True
        ' drawLabel also sizes the hover child, but the next two lines reset it to cover the whole
        ' control.
        drawLabel()

        hover.Size = New Size(Width, Height)
        hover.Location = New Point(0, 0)
        Controls.Add(hover)
        ' Only Click is relayed from the hover child; it reaches openPopup through MyBase.Click.
        AddHandler hover.Click, AddressOf hoverClick
    End Sub

    Private Sub hoverClick(sender As Object, e As EventArgs)
        OnClick(e)
    End Sub

    Public Property HoverEnabled() As Boolean
        Get
            Return hover.Enabled
        End Get
        Set(ByVal value As Boolean)
            hover.Enabled = value
            ' Setting this also enables or disables the whole control, while the getter reports
            ' only the hover child's state.
            Enabled = value
        End Set
    End Property

    <Browsable(True)>
    Public Property Resistance() As Single()
        Get
            ' The stored array itself is returned, so writing to its elements changes the values
            ' without a redraw; assign a new array to repaint.
            Return resistanceValue
        End Get
        Set(value As Single())
            resistanceValue = value
            drawLabel()
            Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property Capacitance() As Single()
        Get
            Return capacitanceValue
        End Get
        Set(value As Single())
            ' In parallel mode drawLabel reads indices 0 to 3, so a shorter array throws an
            ' IndexOutOfRangeException there.
            capacitanceValue = value
            drawLabel()
            Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property ResistanceUnit() As String
        Get
            Return resistorUnit
        End Get
        Set(value As String)
            resistorUnit = value
            drawLabel()
            Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property CapacitanceUnit() As String
        Get
            Return capacitorUnit
        End Get
        Set(value As String)
            capacitorUnit = value
            drawLabel()
            Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property CapacitorsInParallel() As Boolean
        Get
            Return parallel
        End Get
        Set(value As Boolean)
            parallel = value
            drawLabel()
            Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property LabelFont() As Font
        Get
            Return _labelFont
        End Get
        Set(ByVal value As Font)
            _labelFont = value
            drawLabel()
            Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property LabelColor() As Color
        Get
            Return _labelColor
        End Get
        Set(ByVal value As Color)
            _labelColor = value
            drawLabel()
            Invalidate()
        End Set
    End Property
    Private Sub drawLabel()
        Dim canvas As New Bitmap(Width, Height)
        If parallel = False Then
            canvas.Dispose()
            ' The empty canvas is replaced by the series picture, so no value labels appear in
            ' this mode.
            canvas = My.Resources.ResourceManager.GetObject("series_resistance_new")
            hover.Size = New Size(40, Height)
            ' The child is centred horizontally, e.g. a width of 150 gives x = 75 - 20 = 55.
            hover.Location = New Point(Width / 2 - hover.Size.Width / 2, 0)
        Else 'Draw circuit in parallel substation
            Dim g As Graphics = Graphics.FromImage(canvas)
            Dim labelBrush As Brush = New SolidBrush(_labelColor)
            ' Positions scale with the width but use fixed rows, e.g. at a width of 200 the
            ' resistor labels start at x 160 on rows 42.5 and 107.5.
            Dim resistorLabel1 As PointF = New PointF(0.8 * Width, 42.5)
            Dim resistorLabel2 As PointF = New PointF(0.8 * Width, 107.5)
            Dim capLabel1 As PointF = New PointF(0.2 * Width, 42.5)
            Dim capLabel2 As PointF = New PointF(0.2 * Width, 107.5)
            Dim capLine1 As PointF = New PointF(0.8 * Width, 42.5)
            Dim capLine2 As PointF = New PointF(0.8 * Width, 107.5)
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
            Dim textAlign As New StringFormat()
            textAlign.Alignment = StringAlignment.Near
            textAlign.LineAlignment = StringAlignment.Near
            ' The value and unit are joined with no space, e.g. "4.7kΩ", and the text hangs below
            ' and to the right of its point.
            g.DrawString(resistanceValue(0) & resistorUnit, _labelFont, labelBrush, resistorLabel1, textAlign)
            g.DrawString(resistanceValue(1) & resistorUnit, _labelFont, labelBrush, resistorLabel2, textAlign)
            textAlign.Alignment = StringAlignment.Near
            ' Far line alignment puts these capacitor labels above the same points the resistor
            ' labels hang below, so the two do not overlap.
            textAlign.LineAlignment = StringAlignment.Far
            g.DrawString(capacitanceValue(1) & capacitorUnit, _labelFont, labelBrush, capLine1, textAlign)
            g.DrawString(capacitanceValue(2) & capacitorUnit, _labelFont, labelBrush, capLine2, textAlign)
            ' These labels end at 0.2 × Width and are centred vertically on their rows, placing
            ' them on the left-hand side of the circuit.
            textAlign.Alignment = StringAlignment.Far
            textAlign.LineAlignment = StringAlignment.Center
            g.DrawString(capacitanceValue(0) & capacitorUnit, _labelFont, labelBrush, capLabel1, textAlign)
            g.DrawString(capacitanceValue(3) & capacitorUnit, _labelFont, labelBrush, capLabel2, textAlign)
            ' The parts picture is drawn after the text, so any of its opaque pixels cover labels
            ' beneath them.
            Using partsImage As Image = CType(My.Resources.ResourceManager.GetObject("cap_and_res_parallel_new"), Image)
                g.DrawImage(partsImage, 0, 0)
            End Using
            labelBrush.Dispose()
            g.Dispose()
            hover.Size = New Size(Width, Height)
            hover.Location = New Point(0, 0)
        End If
        Dim oldImage As Image = BackgroundImage
        BackgroundImage = canvas
        ' Each redraw releases the previous background, because every call assigns a new image.
        If oldImage IsNot Nothing Then oldImage.Dispose()
        BackgroundImageLayout = ImageLayout.None
    End Sub
    ''' <summary>
    ''' The popup slots 0 to 5 map to C0, C1, R0, C2, R1, C3; updateValues reads them back in the
    ''' same order.
    ''' </summary>
    Private Sub initializePopupValues()
        popup.setCapacitorsInParallel(CapacitorsInParallel, True)
        popup.Value(0, True) = Capacitance(0)
        popup.Value(1, True) = Capacitance(1)
        popup.Value(2, True) = Resistance(0)
        popup.Value(3, True) = Capacitance(2)
        popup.Value(4, True) = Resistance(1)
        popup.Value(5, True) = Capacitance(3)
    End Sub
    ''' <summary>
    ''' ShowDialog is modal, so this call returns only after the popup closes.
    ''' </summary>
    Private Sub openPopup() Handles MyBase.Click
        initializePopupValues()
        popup.ShowDialog()
    End Sub
    Public Delegate Sub values_changedEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Event values_changed As values_changedEventHandler
    ''' <summary>
    ''' sender.Name is resolved late-bound. Each case builds a new array and assigns it through the
    ''' property setter so the picture is redrawn, and values_changed is raised for every edit,
    ''' including unmatched names.
    ''' </summary>
    Private Sub updateValues(ByVal sender As Object, ByVal e As EventArgs) Handles popup.valueEdited
        Select Case sender.Name
            Case "C5"
                Capacitance = {popup.Value(0), Capacitance(1), Capacitance(2), Capacitance(3)}
            Case "C3"
                Capacitance = {Capacitance(0), popup.Value(1), Capacitance(2), Capacitance(3)}
            Case "R3"
                Resistance = {popup.Value(2), Resistance(1)}
            Case "C4"
                Capacitance = {Capacitance(0), Capacitance(1), popup.Value(3), Capacitance(3)}
            Case "R4"
                Resistance = {Resistance(0), popup.Value(4)}
            Case "C6"
                Capacitance = {Capacitance(0), Capacitance(1), Capacitance(2), popup.Value(5)}
            Case "EnableCapacitorsInParallel"
                CapacitorsInParallel = popup.CapacitorsInParallel
        End Select
        RaiseEvent values_changed(sender, e)
    End Sub
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            'Adding WS_EX_COMPOSITED To Window Styles
            Dim Param As System.Windows.Forms.CreateParams = MyBase.CreateParams
            Param.ExStyle = Param.ExStyle Or &H2000000
            Return Param
        End Get
    End Property

End Class

' Implements a designer-visible user control that uses a resource picture for the selected
' topology as its background. It draws the input voltage text and an optional warning icon over
' that picture, and offers four combo boxes that assign a PWM input to each switch. A child hover
' control passes its clicks to the control's own Click, which opens a modal popup filled with the
' current settings; popup changes come back through updateTopology into the properties. Property
' setters move the combo boxes, recheck the warning and rebuild the background, and both popup and
' combo changes are re-raised as topologyPrimaryChanged.
Imports System.ComponentModel

Public Class topology_primary1055

#Region "Variables and enums"
    Public Enum topologyType
        FULL_BRIDGE
        HALF_BRIDGE
        TWO_SWITCH_FORWARD
        ACTIVE_CLAMP_FORWARD
    End Enum
    Public Enum secondaryTop
        DIODES
        SWITCHES
    End Enum
    Public Enum PWMInputTypes
        A
        B
        C
        D
    End Enum
    Private type As topologyType
    Private typePicture As Bitmap = New Bitmap(Me.Width, Me.Height)
    Private secondType As secondaryTop
    ''' <summary>
    ''' While True, cmbx_SW_Handler ignores selection changes, so setting the combo boxes from code
    ''' neither rewrites _PWMInputs nor raises topologyPrimaryChanged.
    ''' </summary>
    Private _initialize As Boolean = False

    ''' <summary>
    ''' One entry per switch combo box, SW0 to SW3 in order; enum values A to D equal combo indexes
    ''' 0 to 3, so the constructor's selections 0 to 3 match this default.
    ''' </summary>
    Private _PWMInputs() As PWMInputTypes = {PWMInputTypes.A, PWMInputTypes.B, PWMInputTypes.C, PWMInputTypes.D}
    Private voltage As Single = 0
    Public WithEvents popup As topology_primary_popup1055 = New topology_primary_popup1055

    Private hover As hover = New hover
    ''' <summary>
    ''' Combo positions in control coordinates. SW0 and SW2 move per topology, while SW1 and SW3
    ''' keep their designer positions and are shown only for the full bridge. The HBTW pair serves
    ''' both half bridge and two-switch forward.
    ''' </summary>
    Private _SW0FBLocation As Point = New Point(1, 31)
    Private _SW0HBTWFLocation As Point = New Point(65, 31)
    Private _SW0ACFLocation As Point = New Point(18, 78)
    Private _SW2FBLocation As Point = New Point(1, 99)
    Private _SW2HBTWFLocation As Point = New Point(65, 99)
    Private _SW2ACFLocation As Point = New Point(43, 112)
    Private _labelFont As Font = New Font("Microsoft Tai Le", 8, FontStyle.Regular)
    Private _labelColor As Color = SystemColors.HotTrack
    Private _Warning As Boolean = False

#End Region


    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.BackColor = Color.Transparent
        Me.DoubleBuffered = True
        typePicture = My.Resources.ResourceManager.GetObject("full_bridge")
        drawLabel()

        hoverSize()
        ' The hover child lies over the control, so its clicks are passed to OnClick to reach
        ' OpenPopup through the control's own Click event.
        Me.Controls.Add(hover)
        AddHandler hover.Click, AddressOf hoverClick

        Me.cmbx_SW0.SelectedIndex = 0
        Me.cmbx_SW1.SelectedIndex = 1
        Me.cmbx_SW2.SelectedIndex = 2
        Me.cmbx_SW3.SelectedIndex = 3

    End Sub

    Private Sub hoverClick(ByVal sender As Object, ByVal e As EventArgs)
        Me.OnClick(e)
    End Sub

    Private Sub hoverSize()
        hover.Size = New Size(125, 190)
    End Sub


    Protected Overloads Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
    End Sub

    Private Sub OpenPopup() Handles MyBase.Click
        ' The popup opens only while the hover overlay is visible, so HoverVisible decides whether
        ' editing is possible. Values are pushed in first so the dialog starts from this control's
        ' state.
        If hover.Visible Then
            initValuesPopup()
            popup.ShowDialog()
        End If
    End Sub

    Private Sub initValuesPopup()
        popup.setComboBoxValue(0, Topology, True)
        popup.setComboBoxValue(1, SecondaryType, True)
        popup.SetInputVoltage(InputVoltage, True)
    End Sub

    Public Sub revertTopology(ByVal topology As topologyType)
        ' Updates this control first, then the popup, so the two agree the next time the dialog
        ' opens.
        Me.Topology = topology
        popup.revertTopology(topology)
    End Sub


    Private Sub updateTopology(ByVal sender As Object, ByVal e As System.EventArgs) Handles popup.topologyChanged
        ' The sender's Name, read late-bound, tells which popup control changed. An unknown name
        ' updates nothing, but the event is still raised, and the original sender is passed on so
        ' listeners can tell the same.
        Select Case sender.Name
            Case "PrimaryTopology"
                Topology = popup.getComboBoxValue(0)
            Case "SecondaryTopology"
                SecondaryType = popup.getComboBoxValue(1)
            Case "InputVoltage"
                InputVoltage = popup.GetInputVoltage
        End Select

        RaiseEvent topologyPrimaryChanged(sender, e)
    End Sub

    Public Event topologyPrimaryChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Private Sub drawLabel()
        ' Works on a copy of the topology picture so the resource image itself is never drawn on;
        ' the warning icon is drawn first so the voltage text lands on top of it.
        Using temp As Bitmap = New Bitmap(typePicture)
            Using tempgraph As Graphics = Graphics.FromImage(temp)
                Using b As New SolidBrush(_labelColor)
                    If _Warning Then
                        If type = topologyType.ACTIVE_CLAMP_FORWARD Then
                            tempgraph.DrawImage(My.Resources.frm_setup_main_warning, New PointF(80, 83))
                        Else
                            tempgraph.DrawImage(My.Resources.frm_setup_main_warning, New PointF(32, 58))
                        End If
                    End If

                    ' The text anchor scales with size: for a 125 by 190 control it is CInt(18.75)
                    ' = 19 and CInt(9.5) = 10, since CInt rounds halves to even.
                    Dim drawLoc As New Point(CInt(Width * 0.15), CInt(Height * 0.05))
                    tempgraph.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
                    tempgraph.DrawString(CStr(voltage) + " V", _labelFont, b, drawLoc)
                    Dim oldImage As Image = BackgroundImage
                    ' temp is disposed when its Using block ends, so the background gets its own
                    ' copy; the old image is disposed only after the new one is in place.
                    BackgroundImage = New Bitmap(temp)
                    If oldImage IsNot Nothing Then oldImage.Dispose()
                    ' None draws the picture unscaled at the top-left corner, so the fixed pixel
                    ' offsets for the icon and combo boxes refer to the picture's own pixels.
                    BackgroundImageLayout = ImageLayout.None
                End Using
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Only swaps typePicture and moves the combos. The new picture reaches the background when
    ''' drawLabel next runs, as the Topology setter does through CheckWarnings and the InputVoltage
    ''' setter does directly.
    ''' </summary>
    Private Sub setPicturesAndCmbxLocations()
        Select Case type
            Case topologyType.ACTIVE_CLAMP_FORWARD
                typePicture = My.Resources.ResourceManager.GetObject("active_clamp")
                cmbx_SW0.Location = _SW0ACFLocation
                cmbx_SW1.Visible = False
                cmbx_SW2.Location = _SW2ACFLocation
                cmbx_SW3.Visible = False

            Case topologyType.FULL_BRIDGE
                typePicture = My.Resources.ResourceManager.GetObject("full_bridge")
                cmbx_SW0.Location = _SW0FBLocation
                cmbx_SW1.Visible = True
                cmbx_SW2.Location = _SW2FBLocation
                cmbx_SW3.Visible = True

            Case topologyType.HALF_BRIDGE
                typePicture = My.Resources.ResourceManager.GetObject("half_bridge")
                cmbx_SW0.Location = _SW0HBTWFLocation
                cmbx_SW1.Visible = False
                cmbx_SW2.Location = _SW2HBTWFLocation
                cmbx_SW3.Visible = False

            Case topologyType.TWO_SWITCH_FORWARD
                typePicture = My.Resources.ResourceManager.GetObject("two_switch")
                cmbx_SW0.Location = _SW0HBTWFLocation
                cmbx_SW1.Visible = False
                cmbx_SW2.Location = _SW2HBTWFLocation
                cmbx_SW3.Visible = False

        End Select

        hoverSize()
    End Sub

    Public Sub setPWMInputs(ByVal value As PWMInputTypes(), Optional ByVal initialize As Boolean = False)
        ' The flag stays set across the PWMInputs setter, so the SelectedIndex changes it causes
        ' raise no topologyPrimaryChanged; it is cleared again afterwards.
        If initialize Then
            _initialize = True
            PWMInputs = value
            _initialize = False
        Else
            PWMInputs = value
        End If
        CheckWarnings()
    End Sub

    Private Sub cmbx_SW_Handler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbx_SW0.SelectedIndexChanged, cmbx_SW1.SelectedIndexChanged, cmbx_SW2.SelectedIndexChanged, cmbx_SW3.SelectedIndexChanged
        If _initialize = False Then
            Select Case sender.Name()
                Case cmbx_SW0.Name()
                    ' Builds a new array with one slot replaced instead of writing into the
                    ' current one, so an array a caller got from PWMInputs stays unchanged.
                    ' Example: picking index 2 in cmbx_SW1 when the inputs are A,B,C,D gives
                    ' A,C,C,D.
                    _PWMInputs = {CType(cmbx_SW0.SelectedIndex, PWMInputTypes), _PWMInputs(1), _PWMInputs(2), _PWMInputs(3)}
                Case cmbx_SW1.Name()
                    _PWMInputs = {_PWMInputs(0), CType(cmbx_SW1.SelectedIndex, PWMInputTypes), _PWMInputs(2), _PWMInputs(3)}
                Case cmbx_SW2.Name()
                    _PWMInputs = {_PWMInputs(0), _PWMInputs(1), CType(cmbx_SW2.SelectedIndex, PWMInputTypes), _PWMInputs(3)}
                Case cmbx_SW3.Name()
                    _PWMInputs = {_PWMInputs(0), _PWMInputs(1), _PWMInputs(2), CType(cmbx_SW3.SelectedIndex, PWMInputTypes)}
            End Select

            CheckWarnings()

            RaiseEvent topologyPrimaryChanged(sender, e)
        End If
    End Sub

#Region "Properties"
    <Browsable(True)> _
    Property Topology() As topologyType
        Get
            Return type
        End Get
        Set(ByVal value As topologyType)
            type = value

            ' Moves the combos and swaps the picture; CheckWarnings then sets the flag for the new
            ' topology and redraws the background.
            setPicturesAndCmbxLocations()
            CheckWarnings()
        End Set
    End Property

    <Browsable(True)> _
    Property SecondaryType() As secondaryTop
        Get
            Return secondType
        End Get
        Set(ByVal value As secondaryTop)
            secondType = value
        End Set
    End Property

    <Browsable(True)> _
    Property PWMInputs() As PWMInputTypes()
        Get
            Return _PWMInputs
        End Get
        Set(ByVal value As PWMInputTypes())
            ' Expects at least four entries, one per combo, and stores the caller's array as
            ' given. Unless _initialize is set, each SelectedIndex that actually changes runs
            ' cmbx_SW_Handler, which replaces _PWMInputs with a rebuilt copy and raises
            ' topologyPrimaryChanged.
            _PWMInputs = value

            cmbx_SW0.SelectedIndex = _PWMInputs(0)
            cmbx_SW1.SelectedIndex = _PWMInputs(1)
            cmbx_SW2.SelectedIndex = _PWMInputs(2)
            cmbx_SW3.SelectedIndex = _PWMInputs(3)
            CheckWarnings()
        End Set
    End Property

    <Browsable(True)> _
    Property InputVoltage() As Single
        Get
            Return voltage
        End Get
        Set(ByVal value As Single)
            voltage = value
            ' The voltage text is part of the background bitmap, so a new value means rebuilding
            ' the picture before Invalidate repaints.
            setPicturesAndCmbxLocations()
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True)> _
    Property LabelFont As Font
        Get
            Return _labelFont
        End Get
        Set(value As Font)
            _labelFont = value
            ' The font and color are used only when drawLabel renders, so each of these setters
            ' redraws.
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True)> _
    Property LabelColor As Color
        Get
            Return _labelColor
        End Get
        Set(value As Color)
            _labelColor = value
            drawLabel()
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True)> _
    Property HoverVisible As Boolean
        Get
            Return hover.Visible
        End Get
        Set(value As Boolean)
            hover.Visible = value
        End Set
    End Property

    ReadOnly Property Warning() As Boolean
        Get
            Return _Warning
        End Get
    End Property

    Private Sub CheckWarnings()

        ' For the full bridge, the warning clears only when SW0 differs from SW1 and SW2 and SW3
        ' differs from SW1 and SW2. SW0 against SW3 and SW1 against SW2 are not compared, so
        ' 0,1,2,0 gives no warning while 0,1,0,3 does. For other topologies this test always sets
        ' the warning and the next one clears it when SW0 and SW2 differ, so only that pair
        ' counts.
        If cmbx_SW0.SelectedIndex <> cmbx_SW2.SelectedIndex And cmbx_SW0.SelectedIndex <> cmbx_SW1.SelectedIndex And cmbx_SW3.SelectedIndex <> cmbx_SW1.SelectedIndex And cmbx_SW3.SelectedIndex <> cmbx_SW2.SelectedIndex And type = topologyType.FULL_BRIDGE Then
            If _Warning Then
                _Warning = False
            End If
        Else
            If Not _Warning Then
                _Warning = True
            End If
        End If

        If cmbx_SW0.SelectedIndex <> cmbx_SW2.SelectedIndex And type <> topologyType.FULL_BRIDGE Then
            If _Warning Then
                _Warning = False
            End If
        End If

        ' Redraws so the icon appears or disappears with the flag.
        drawLabel()
    End Sub

#End Region

    Private Sub cmbxMouseEnterHandler(ByVal sender As Object, ByVal e As EventArgs) Handles cmbx_SW0.MouseEnter, cmbx_SW1.MouseEnter, cmbx_SW2.MouseEnter, cmbx_SW3.MouseEnter
        hover.enable()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Composited painting draws the control and its children in one double-buffered pass,
            ' which cuts flicker with the transparent background and the overlay.
            cp.ExStyle = cp.ExStyle Or &H2000000 '// WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

End Class

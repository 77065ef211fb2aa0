''' <summary>
''' A transparent, double-buffered user control that shows one of several stored bitmaps as its
''' background and lets the user pick an input for each of two SR positions through two combo boxes.
''' Topology and SecondaryType choose the picture and where cmbx_SR0 sits. SRInputs and the combo
''' handler keep the _SRInputs array and the combo indexes in step. Setting SecondaryType or
''' SRInputs runs setPicturesAndLocations and then CheckWarnings, but setting Topology runs only
''' setPicturesAndLocations. SRInputsChanged reports combo edits made while _initialize is False.
''' </summary>
Public Class topology_secondary1055

    ''' <summary>
    ''' The numeric values are used directly as combo box indexes, so each combo's item list must
    ''' put SR1 first and SR2 second; picking index 1 yields SR2.
    ''' </summary>
    Public Enum SRInputTypes
        SR1 = 0
        SR2 = 1
    End Enum

    Private type As BELNEVIO.topology_primary1055.topologyType

    ''' <summary>
    ''' Holds the last background chosen; when the type and secondType pair matches no case in
    ''' setPicturesAndLocations, the previous picture stays.
    ''' </summary>
    Private typePicture As New Bitmap(Me.Width, Me.Height)
    Private secondType As BELNEVIO.topology_primary1055.secondaryTop
    ''' <summary>
    ''' True only while setSRInputs applies values with initialize set, so the combo handler ignores
    ''' the index changes that assignment causes.
    ''' </summary>
    Private _initialize As Boolean = False

    Private _SRInputs As SRInputTypes() = New SRInputTypes() _
        {SRInputTypes.SR1, _
         SRInputTypes.SR2}

    ''' <summary>
    ''' The first position is used with the center-tap pictures of the bridge topologies and the
    ''' second with the no-center-tap pictures; cmbx_SR1 keeps its designer position.
    ''' </summary>
    Private SR2CenterTapLocation As New Point(30, 1)
    Private SR2NoCenterTapLocation As New Point(37, 45)


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.BackColor = Color.Transparent
        Me.DoubleBuffered = True

        ' _initialize is False here, so any SelectedIndexChanged these assignments cause goes
        ' through the full handler, as a user edit would.
        cmbx_SR0.SelectedIndex = _SRInputs(0)
        cmbx_SR1.SelectedIndex = _SRInputs(1)

        setPicturesAndLocations()

    End Sub

    <System.ComponentModel.Browsable(True)> _
   Public Property Topology() As BELNEVIO.topology_primary1055.topologyType
        Get
            Return type
        End Get
        Set(ByVal value As BELNEVIO.topology_primary1055.topologyType)
            type = value
            setPicturesAndLocations()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
     Public Property SecondaryType() As BELNEVIO.topology_primary1055.secondaryTop
        Get
            Return secondType
        End Get
        Set(ByVal value As BELNEVIO.topology_primary1055.secondaryTop)
            secondType = value
            setPicturesAndLocations()
            CheckWarnings()
        End Set
    End Property

    Public Property SRInputs() As SRInputTypes()
        Get
            Return _SRInputs
        End Get
        Set(ByVal value As SRInputTypes())
            ' The array must hold at least two elements; both are pushed into the combos, whose
            ' handler may run again unless _initialize is set.
            _SRInputs = value

            cmbx_SR0.SelectedIndex = _SRInputs(0)
            cmbx_SR1.SelectedIndex = _SRInputs(1)

            setPicturesAndLocations()
            CheckWarnings()
        End Set
    End Property

    ReadOnly Property Warning() As Boolean
        Get
            Return pictbx_PWMWarning.Visible
        End Get
    End Property

    Private Sub CheckWarnings()
        ' The warning shows only when both combos hold the same index and the secondary is not
        ' DIODES; for example SR2 and SR2 with SWITCHES shows it, while SR1 and SR2 hides it.
        If Not (cmbx_SR0.SelectedIndex = cmbx_SR1.SelectedIndex) Or secondType = BELNEVIO.topology_primary1055.secondaryTop.DIODES Then
            pictbx_PWMWarning.Visible = False
        Else
            pictbx_PWMWarning.Visible = True
            ' Bridge topologies use the center-tap pictures, so the warning goes at (60, 39); any
            ' other topology puts it at (70, 72).
            If (type = BELNEVIO.topology_primary1055.topologyType.FULL_BRIDGE _
                Or type = BELNEVIO.topology_primary1055.topologyType.HALF_BRIDGE) Then
                pictbx_PWMWarning.Location = New Point(60, 39)
            Else
                pictbx_PWMWarning.Location = New Point(70, 72)
            End If
        End If
    End Sub

    Private Sub setPicturesAndLocations()
        ' Bridge topologies share the center-tap pictures and the forward topologies the
        ' no-center-tap ones. DIODES hides both combos, and SWITCHES shows them and moves cmbx_SR0
        ' to the matching position.
        Select Case type
            Case topology_primary1055.topologyType.FULL_BRIDGE
                Select Case secondType
                    Case topology_primary1055.secondaryTop.SWITCHES
                        typePicture = CType(My.Resources.ResourceManager.GetObject("switches_center_tap_new"), Bitmap)
                        cmbx_SR1.Visible = True
                        cmbx_SR0.Visible = True
                        cmbx_SR0.Location = SR2CenterTapLocation
                    Case topology_primary1055.secondaryTop.DIODES
                        typePicture = CType(My.Resources.ResourceManager.GetObject("diodes_center_tap_new"), Bitmap)
                        cmbx_SR1.Visible = False
                        cmbx_SR0.Visible = False
                End Select

            Case topology_primary1055.topologyType.HALF_BRIDGE
                Select Case secondType
                    Case topology_primary1055.secondaryTop.SWITCHES
                        typePicture = CType(My.Resources.ResourceManager.GetObject("switches_center_tap_new"), Bitmap)
                        cmbx_SR1.Visible = True
                        cmbx_SR0.Visible = True
                        cmbx_SR0.Location = SR2CenterTapLocation
                    Case topology_primary1055.secondaryTop.DIODES
                        typePicture = CType(My.Resources.ResourceManager.GetObject("diodes_center_tap_new"), Bitmap)
                        cmbx_SR1.Visible = False
                        cmbx_SR0.Visible = False
                End Select

            Case topology_primary1055.topologyType.TWO_SWITCH_FORWARD
                Select Case secondType
                    Case topology_primary1055.secondaryTop.SWITCHES
                        typePicture = CType(My.Resources.ResourceManager.GetObject("switches_no_center_tap_new"), Bitmap)
                        cmbx_SR1.Visible = True
                        cmbx_SR0.Visible = True
                        cmbx_SR0.Location = SR2NoCenterTapLocation
                    Case topology_primary1055.secondaryTop.DIODES
                        typePicture = CType(My.Resources.ResourceManager.GetObject("diodes_no_center_tap_new"), Bitmap)
                        cmbx_SR1.Visible = False
                        cmbx_SR0.Visible = False
                End Select

            Case topology_primary1055.topologyType.ACTIVE_CLAMP_FORWARD
                Select Case secondType
                    Case topology_primary1055.secondaryTop.SWITCHES
                        typePicture = CType(My.Resources.ResourceManager.GetObject("switches_no_center_tap_new"), Bitmap)
                        cmbx_SR1.Visible = True
                        cmbx_SR0.Visible = True
                        cmbx_SR0.Location = SR2NoCenterTapLocation
                    Case topology_primary1055.secondaryTop.DIODES
                        typePicture = CType(My.Resources.ResourceManager.GetObject("diodes_no_center_tap_new"), Bitmap)
                        cmbx_SR1.Visible = False
                        cmbx_SR0.Visible = False
                End Select
        End Select
        ' ImageLayout.None draws the bitmap unscaled from the top-left corner, so the fixed pixel
        ' positions above are in the bitmap's own coordinates.
        Me.BackgroundImage = typePicture
        Me.BackgroundImageLayout = ImageLayout.None
    End Sub

    ''' <summary>
    ''' With initialize True, the flag silences the combo handler while the values are applied, so
    ''' no SRInputsChanged is raised; either way CheckWarnings runs afterwards.
    ''' </summary>
    Public Sub setSRInputs(ByVal value() As SRInputTypes, Optional ByVal initialize As Boolean = False)
        If initialize Then
            _initialize = True
            SRInputs = value
            _initialize = False
        Else
            SRInputs = value
        End If
        CheckWarnings()
    End Sub

    Public Event SRInputsChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Replaces one element with the changed combo's index and assigns the new array through
    ''' SRInputs, so the picture and warning refresh before SRInputsChanged is raised with the
    ''' original sender. For example, cmbx_SR1 moving to index 0 gives {_SRInputs(0), SR1}.
    ''' </summary>
    Private Sub cmbx_SR_Handler(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbx_SR0.SelectedIndexChanged, cmbx_SR1.SelectedIndexChanged
        If Not _initialize Then
            ' sender.Name is resolved late-bound, and matching it against each combo's name tells
            ' which one fired.
            Select Case sender.Name
                Case cmbx_SR0.Name
                    SRInputs = New SRInputTypes() {CType(cmbx_SR0.SelectedIndex, SRInputTypes), _SRInputs(1)}
                Case cmbx_SR1.Name
                    SRInputs = New SRInputTypes() {_SRInputs(0), CType(cmbx_SR1.SelectedIndex, SRInputTypes)}
            End Select
            CheckWarnings()
            RaiseEvent SRInputsChanged(sender, e)
        End If
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim ret As CreateParams = MyBase.CreateParams
            ' &H2000000 is the Win32 WS_EX_COMPOSITED extended style, which paints the control and
            ' its children bottom-to-top with double buffering and reduces flicker over the
            ' transparent background.
            ret.ExStyle = ret.ExStyle Or &H2000000
            Return ret
        End Get
    End Property

End Class

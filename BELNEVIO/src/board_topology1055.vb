Imports System.ComponentModel
''' <summary>
''' Wrapper around the four power-stage controls. The primary topology is the source: after any
''' change, updateTopology copies its topology and secondary type to the secondary control and sets
''' the transformer type from it.
''' </summary>
Public Class board_topology1055
    'This control is a wrapper of all the board topology controls
    'the bulk of the code for the changes occuring in the TOPOLOGY is here

    'local variables to be set later
    Dim type As topology_primary1055.topologyType
    Dim secondType As topology_primary1055.secondaryTop
    Dim firstLoad As Boolean = True

#Region "local variables for fonts and such"
    ''' <summary>
    ''' These defaults match the designer settings of the children, so the getters report what the
    ''' labels show until LabelFont or LabelColor is set.
    ''' </summary>
    Dim _labelFont As Font = New Font("Microsoft Tai Le", 8, FontStyle.Regular)
    Dim _labelColor As Color = SystemColors.HotTrack
#End Region

#Region "Designer Variables"
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DoubleBuffered = True

        'the wrapper has to provide the interface to the rest of the components on the form

        AddHandler Topology_primary1.topologyPrimaryChanged, AddressOf Me.fixTopology
        ' Handlers are attached only after InitializeComponent, once the children exist. All four
        ' edit events funnel into fixTopology, so one path resyncs the board and forwards
        ' topologyUpdated.
        AddHandler Transformer_clickable1.transformerValueEdited, AddressOf Me.fixTopology
        AddHandler Topology_secondary1.SRInputsChanged, AddressOf Me.fixTopology
        AddHandler LC_stage_clickable1.LCValueEdited, AddressOf Me.fixTopology

        PreventFlicker()                                                        'preven the components from flickering during an update 
    End Sub
    Private Sub PreventFlicker()
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.UpdateStyles()
    End Sub

    'update the display topology based on the input parameters
    Private Sub updateTopology()
        'update the connection pins on the primary topology
        type = Topology_primary1.Topology
        ' The secondary side always mirrors the primary. Further down, the transformer gets
        ' NO_CENTER_TAP only for active-clamp and two-switch forward, and CENTER_TAP for every
        ' other topology.
        Topology_secondary1.Topology = Topology_primary1.Topology

        'update the connection pins on the secondary topolgoy
        secondType = Topology_primary1.SecondaryType
        Topology_secondary1.SecondaryType = Topology_primary1.SecondaryType


        'update if the second stage is active
        EnableSecondStage = LC_stage_clickable1.EnableSecondStage

        'determine the state of the transformer
        If type = topology_primary1055.topologyType.ACTIVE_CLAMP_FORWARD Or type = topology_primary1055.topologyType.TWO_SWITCH_FORWARD Then
            'no center tap
            Transformer_clickable1.typeOfTransformer = transformer.transformerType.NO_CENTER_TAP
        Else
            'center tap
            Transformer_clickable1.typeOfTransformer = transformer.transformerType.CENTER_TAP
        End If

    End Sub

#End Region

#Region "Properties"
    'all types of proepreties to be given back to the rest of the GUI

#Region "Topology Propertiies"
    <Browsable(True)>
    Public Property Topology() As topology_primary1055.topologyType
        Get
            Return Topology_primary1.Topology
        End Get
        Set(ByVal value As topology_primary1055.topologyType)

            ' The primary must be set first, because updateTopology reads the new value back from
            ' it rather than from value.
            Topology_primary1.Topology = value              ' set the topology on the primary side
            updateTopology()                                'make other changes that go with the change in topology
            Me.Invalidate()

            'create a popup
            Dim popup As New gui_eventargs
            popup.index = "topology_primary_popup"

        End Set
    End Property

    <Browsable(True)>
    Public Property SecondaryType() As topology_primary1055.secondaryTop
        Get
            Return Topology_primary1.SecondaryType
        End Get
        Set(ByVal value As topology_primary1055.secondaryTop)
            ' Same order as Topology: the primary first, then updateTopology copies it to the
            ' secondary side.
            Topology_primary1.SecondaryType = value     'set the secondary side type
            updateTopology()                            'update everything else
            Me.Invalidate()

        End Set
    End Property

    <Browsable(True)>
    Public Property SRInputs() As topology_secondary1055.SRInputTypes()
        Get
            Return Topology_secondary1.SRInputs
        End Get
        Set(ByVal value As topology_secondary1055.SRInputTypes())
            Topology_secondary1.setSRInputs(value, True)
            updateTopology()
            Me.Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property PWMInputs() As topology_primary1055.PWMInputTypes()
        Get
            Return Topology_primary1.PWMInputs
        End Get
        Set(ByVal value As topology_primary1055.PWMInputTypes())

            Topology_primary1.setPWMInputs(value, True)       'set the PWM Inputs on the primary side
            updateTopology()                            'update everything
            Me.Invalidate()

        End Set
    End Property

    <Browsable(True)>
    Public Property InputVoltage() As Single
        Get
            Return Topology_primary1.InputVoltage
        End Get
        Set(ByVal value As Single)
            ' No updateTopology call here, since the input voltage takes no part in the resync.
            Topology_primary1.InputVoltage = value      'set the input voltage on the primary side
            Me.Invalidate()
        End Set
    End Property
#End Region

#Region "Transformer Properties"

    <Browsable(True)>
    Public Property PrimarySide() As Integer
        Get
            Return Transformer_clickable1.PrimarySide
        End Get
        Set(ByVal value As Integer)
            ' Turns go straight to the transformer. updateTopology never reads the transformer, so
            ' no resync follows.
            Transformer_clickable1.PrimarySide = value
            Me.Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property SecondarySide() As Integer
        Get
            Return Transformer_clickable1.SecondarySide
        End Get
        Set(ByVal value As Integer)
            Transformer_clickable1.SecondarySide = value
            Me.Invalidate()
        End Set
    End Property
#End Region

#Region "LC Stage Properties"
    ''' <summary>
    ''' The designer starts each LC array with two elements, indices 0 and 1.
    ''' </summary>
    <Browsable(True)>
    Public Property LC_Inductance() As Single()
        Get
            Return LC_stage_clickable1.Inductance
        End Get
        Set(ByVal value As Single())
            LC_stage_clickable1.Inductance = value
            Me.Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property LC_Capacitance() As Single()
        Get
            Return LC_stage_clickable1.Capacitance
        End Get
        Set(ByVal value As Single())
            LC_stage_clickable1.Capacitance = value
            Me.Invalidate()
        End Set
    End Property

    <Browsable(True)>
    Public Property ESR_Inductance() As Single()
        Get
            Return LC_stage_clickable1.ESR_Inductance
        End Get
        Set(ByVal value As Single())
            LC_stage_clickable1.ESR_Inductance = value
            Me.Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property ESR_Capacitance() As Single()
        Get
            Return LC_stage_clickable1.ESR_Capacitance
        End Get
        Set(ByVal value As Single())
            LC_stage_clickable1.ESR_Capacitance = value
            Me.Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property EnableSecondStage() As Boolean
        Get
            Return LC_stage_clickable1.EnableSecondStage
        End Get
        Set(ByVal value As Boolean)
            ' updateTopology assigns this property from the LC stage's own value, so a resync
            ' writes the same value back and only invalidates.
            LC_stage_clickable1.EnableSecondStage = value
            Me.Invalidate()
        End Set
    End Property
#End Region

#Region "control enable properties"
    Public Property EnablePrimaryTopology() As Boolean
        Get
            Return Topology_primary1.Enabled
        End Get
        Set(ByVal value As Boolean)
            Topology_primary1.Enabled = value
        End Set
    End Property

    Public Property EnableTransformer() As Boolean
        Get
            Return Transformer_clickable1.Enabled
        End Get
        Set(ByVal value As Boolean)
            Transformer_clickable1.Enabled = value
        End Set
    End Property

    Public Property EnableSecondaryTopology() As Boolean
        Get
            Return Topology_secondary1.Enabled
        End Get
        Set(ByVal value As Boolean)
            Topology_secondary1.Enabled = value
        End Set
    End Property

    Public Property EnableLCStages() As Boolean
        Get
            Return LC_stage_clickable1.Enabled
        End Get
        Set(ByVal value As Boolean)
            LC_stage_clickable1.Enabled = value
        End Set
    End Property

#End Region

#Region "label colors and font"
    <Browsable(True)>
    Public Property LabelFont() As Font
        Get
            Return _labelFont
        End Get
        Set(ByVal value As Font)
            'set the fonts of all the componets on the board as well
            _labelFont = value

            ' Only these three children take a label font and colour; the secondary topology is
            ' not given one.
            LC_stage_clickable1.LabelFont = _labelFont
            Transformer_clickable1.LabelFont = _labelFont
            Topology_primary1.LabelFont = _labelFont
            Me.Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property LabelColor() As Color
        Get
            Return _labelColor
        End Get
        Set(ByVal value As Color)
            'set the color of all the labels on all the componets on the board as well
            _labelColor = value
            LC_stage_clickable1.LabelColor = _labelColor
            Transformer_clickable1.LabelColor = _labelColor
            Topology_primary1.LabelColor = _labelColor
            Me.Invalidate()

        End Set
    End Property
#End Region
#End Region

#Region "Events"
    ''' <summary>
    ''' Raised only by fixTopology, after a child signals an edit and the board is resynced. This
    ''' control's own setters do not raise it directly.
    ''' </summary>
    Event topologyUpdated(ByVal sender As Object, ByVal e As System.EventArgs)
#End Region

#Region "Event Handlers and other functions"

    'this function is used to revert the changes made in the topology
    Public Sub revertTopology(toplogy As topology_primary1055.topologyType)
        ' Going through the Topology property resyncs the secondary side and transformer before
        ' the primary control's own revert runs.
        Me.Topology = toplogy
        updateTopology()
        Topology_primary1.revertTopology(toplogy)
    End Sub

    ''' <summary>
    ''' Resync before raising, so listeners read consistent child values. The sender is the child
    ''' that changed, passed on as it is.
    ''' </summary>
    Private Sub fixTopology(ByVal sender As Object, ByVal e As System.EventArgs)
        updateTopology()
        RaiseEvent topologyUpdated(sender, e)
    End Sub

    Public Sub setFirstLoad()
        firstLoad = False
    End Sub
    ''' <summary>
    ''' Affects only the primary topology labels and leaves _labelColor as it is.
    ''' </summary>
    Public Sub setScreenshotColor()
        'this function changes the text color to white so screenshots are visible
        Topology_primary1.LabelColor = Color.White
    End Sub
    Public Sub resetScreenshotColor()
        ' Restores HotTrack, not the current LabelColor value.
        Topology_primary1.LabelColor = SystemColors.HotTrack
    End Sub
#End Region

#Region "Avoid Flicker"
    'give double buffering to prevent flicker
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim parms As CreateParams = MyBase.CreateParams
            ' Same WS_EX_COMPOSITED bit as the button. Together with the styles set in
            ' PreventFlicker, it buffers painting of the whole board.
            parms.ExStyle = parms.ExStyle Or &H2000000
            Return parms
        End Get
    End Property
#End Region

End Class

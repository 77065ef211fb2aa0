' Builds a converter schematic from child clickable controls (primary and secondary topology,
' transformers, LC stage, resistor divider, resonant RLC, inductor, resistors, button) and keeps
' which of them are shown, and in what mode, consistent with the primary topology. Most public
' properties hand their value to the child that owns it and repaint. Setting Topology and every
' child edit both go through updateTopology, which copies the primary's settings to the secondary
' and then runs updateImages. Child edits reach fixTopology through handlers wired in the
' constructor, and once setFirstLoad has been called they are passed on to the host as
' topologyUpdated. The hover flag is held here and pushed down to the children by
' UpdateHoverEnabled.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TrackBar
Imports BELNEVIO.topology_primary
Imports BELNEVIO.LC_stage_clickable
Public Class board_topology
    ''' <summary>
    ''' Creates a topology
    ''' </summary>
    Private firstLoad As Boolean = True
    ''' <summary>
    ''' Raised only from fixTopology, with the child control that changed as sender, so handlers can
    ''' tell which part was edited from sender.Name.
    ''' </summary>
    Public Event topologyUpdated(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Backing field for HoverEnabled; the children receive it only when that setter runs, so this
    ''' initial True is not pushed to them at construction.
    ''' </summary>
    Private _hoverEnabled As Boolean = True

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        Me.DoubleBuffered = True 'To prevent flickering

        ' Add any initialization after the InitializeComponent() call.
        'Set up all components
        Me.Inductor_clickable1.Visible = False
        Inductor_clickable1.Unit = "µH"
        Me.Transformer1.Visible = False
        ' Keeps the second transformer drawn above overlapping controls; updateImages repeats this
        ' on every refresh.
        Me.Transformer1.BringToFront()
        Me.RlC_resonant1.Visible = False
        Me.SecondaryResonantResistance.Visible = False
        SecondaryResonantResistance.Unit = "mΩ"
        Me.Resistor1.Visible = False
        Me.Green_button1.Visible = False

        ' Every child edit event goes to fixTopology, which refreshes the layout and, after
        ' loading, forwards the change.
        AddHandler Topology_primary1.topologyPrimaryChanged, AddressOf fixTopology
        AddHandler Inductor_clickable1.clickableInductanceChanged, AddressOf fixTopology
        AddHandler RlC_resonant1.RLCvalueEdited, AddressOf fixTopology
        AddHandler Transformer_clickable1.transformerValueEdited, AddressOf fixTopology
        AddHandler SecondaryResonantResistance.clickableResistanceChanged, AddressOf fixTopology
        AddHandler Resistor_divider_clickable1.resistance_changed, AddressOf fixTopology
        AddHandler LC_stage_clickable1.LCValueEdited, AddressOf fixTopology

        ' Works together with DoubleBuffered and the CreateParams override to reduce repaint
        ' flicker.
        Me.PreventFlicker()


    End Sub
    ''' <summary>
    ''' The style flags only take effect on an existing window once UpdateStyles is called.
    ''' </summary>
    Private Sub PreventFlicker()
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.UpdateStyles()
    End Sub
    ''' <summary>
    ''' Copies the topology and secondary type from the primary drawing onto the secondary so both
    ''' halves always agree, then recomputes which parts are shown.
    ''' </summary>
    Private Sub updateTopology()

        Me.Topology_secondary1.Topology = Me.Topology_primary1.Topology
        Me.Topology_secondary1.SecondaryType = Me.Topology_primary1.SecondaryType
        Me.updateImages()

    End Sub

    ''' <summary>
    ''' Chooses parts by the primary topology alone. Example: HALF_BRIDGE_RESONANT gives a
    ''' center-tap transformer, hides the phase-shift inductor, the second transformer and the
    ''' divider, shows the resonant RLC, secondary resistance, Resistor1 and Green_button1, puts the
    ''' LC stage in resonant mode and hides LineShape3.
    ''' </summary>
    Private Sub updateImages()
        Me.Transformer1.BringToFront()
        'Chech if either button isn't a full bridge or a half bridge, if it is, switch from CENTER_TAP to NO_CENTER_TAP
        If Me.Topology_primary1.Topology = topology_primary.topologyType.ACTIVE_CLAMP_FORWARD Or Me.Topology_primary1.Topology = topology_primary.topologyType.INTERLEAVED_TWO_SWITCH_FORWARD Or Me.Topology_primary1.Topology = topology_primary.topologyType.TWO_SWITCH_FORWARD Then
            ' The three forward topologies use a transformer without a center tap; every other
            ' topology gets a center tap.
            Me.Transformer_clickable1.typeOfTransformer = transformer.transformerType.NO_CENTER_TAP
        Else
            Me.Transformer_clickable1.typeOfTransformer = transformer.transformerType.CENTER_TAP
        End If

        'Check if topology is phase shifted full bridge
        If Me.Topology_primary1.Topology = topology_primary.topologyType.PHASE_SHIFTED_FULL_BRIDGE Then
            ' The series inductor is shown only for the phase shifted full bridge.
            Me.Inductor_clickable1.Visible = True
        Else
            Me.Inductor_clickable1.Visible = False
        End If

        'transfomer
        If Me.Topology_primary1.Topology = topology_primary.topologyType.INTERLEAVED_TWO_SWITCH_FORWARD Then
            ' Only the interleaved forward shows the second transformer and switches the LC stage
            ' to its interleaved drawing.
            Me.Transformer1.Visible = True
            Me.LC_stage_clickable1.interleved = True
        Else
            Me.Transformer1.Visible = False
            Me.LC_stage_clickable1.interleved = False

        End If
        'resonant values
        If Me.Topology_primary1.Topology = topology_primary.topologyType.FULL_BRIDGE_RESONANT Or Me.Topology_primary1.Topology = topology_primary.topologyType.HALF_BRIDGE_RESONANT Then
            ' Both resonant bridges swap the resistor divider for the resonant parts and use
            ' LineShape6 in place of LineShape3.
            Me.RlC_resonant1.Visible = True
            Me.SecondaryResonantResistance.Visible = True
            Me.Resistor1.Visible = True
            Me.Resistor_divider_clickable1.Visible = False
            Me.LC_stage_clickable1.resonant = True
            Me.Green_button1.Visible = True
            LineShape3.Visible = False
            LineShape6.Visible = True
        Else
            Me.RlC_resonant1.Visible = False
            Me.SecondaryResonantResistance.Visible = False
            Me.Resistor1.Visible = False
            Me.Resistor_divider_clickable1.Visible = True
            Me.LC_stage_clickable1.resonant = False
            Me.Green_button1.Visible = False
            ' Among the non-resonant topologies, the interleaved forward also hides LineShape3;
            ' all others show both line shapes.
            If Topology_primary1.Topology = topology_primary.topologyType.INTERLEAVED_TWO_SWITCH_FORWARD Then
                LineShape3.Visible = False
                LineShape6.Visible = True
            Else
                LineShape3.Visible = True
                LineShape6.Visible = True
            End If
        End If
    End Sub
    <System.ComponentModel.Browsable(True)> _
    Public Property Topology() As topology_primary.topologyType
        Get
            'Primary and secondary always have the same topology
            Return Me.Topology_primary1.Topology

        End Get
        Set(ByVal value As topology_primary.topologyType)
            ' Only the primary stores the topology; updateTopology then brings the secondary and
            ' the visible parts into line, so the getter can read the primary alone.
            Me.Topology_primary1.Topology = value
            Me.updateTopology()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property SecondaryType() As topology_primary.secondaryTop
        Get
            Return Me.Topology_primary1.SecondaryType

        End Get
        Set(ByVal value As topology_primary.secondaryTop)
            ' Written to both drawings directly and only repainted; updateImages is not needed
            ' because visibility depends only on Topology.
            Me.Topology_primary1.SecondaryType = value
            Me.Topology_secondary1.SecondaryType = value
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property MainPWM() As topology_primary.pwm
        Get
            Return Me.Topology_primary1.MainPWM
        End Get
        Set(ByVal value As topology_primary.pwm)
            Me.Topology_primary1.MainPWM = value
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property InputVoltage() As Single
        Get
            Return Me.Topology_primary1.InputVoltage
        End Get
        Set(ByVal value As Single)
            ' This and the following forwarding properties keep no state here: each stores the
            ' value on its child control and invalidates the board to repaint.
            Me.Topology_primary1.InputVoltage = value
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property PrimarySide() As Integer
        Get
            Return Me.Transformer_clickable1.PrimarySide
        End Get
        Set(ByVal value As Integer)
            Me.Transformer_clickable1.PrimarySide = value
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property SecondarySide() As Integer
        Get
            Return Me.Transformer_clickable1.SecondarySide
        End Get
        Set(ByVal value As Integer)
            Me.Transformer_clickable1.SecondarySide = value
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Inductance of the LC filter
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property LC_Inductance() As Single()
        Get
            Return Me.LC_stage_clickable1.Inductance
        End Get
        Set(ByVal value As Single())
            Me.LC_stage_clickable1.Inductance = value
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Capacitance of the LC filter
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property LC_Capacitance() As Single()
        Get
            Return Me.LC_stage_clickable1.Capacitance
        End Get
        Set(ByVal value As Single())
            Me.LC_stage_clickable1.Capacitance = value
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' ESR of the inductors of the LC filter
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property ESR_Inductance() As Single()
        Get
            Return Me.LC_stage_clickable1.ESR_Inductance
        End Get
        Set(ByVal value As Single())
            Me.LC_stage_clickable1.ESR_Inductance = value
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' ESR of the capacitors of the LC filter
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property ESR_Capacitance() As Single()
        Get
            Return Me.LC_stage_clickable1.ESR_Capacitance
        End Get
        Set(ByVal value As Single())
            Me.LC_stage_clickable1.ESR_Capacitance = value
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Enables the second stage of the LC filter
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property EnableSecondStage() As Boolean
        Get
            Return Me.LC_stage_clickable1.EnableSecondStage
        End Get
        Set(ByVal value As Boolean)
            Me.LC_stage_clickable1.EnableSecondStage = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Resistance of the resistor divider
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property Resistance() As Single()
        Get
            Return Me.Resistor_divider_clickable1.Resistance
        End Get
        Set(ByVal value As Single())
            Me.Resistor_divider_clickable1.Resistance = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Inductance of the resonant Inductors
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property RLC_Inductance() As Single()
        Get
            ' Builds a new two-element array from indices 0 and 1, so callers always get exactly
            ' two values.
            Return New Single() {Me.RlC_resonant1.Inductance(0), Me.RlC_resonant1.Inductance(1)}
        End Get
        Set(ByVal value As Single())
            ' Only value(0) and value(1) are used: extra elements are ignored, an array shorter
            ' than two throws IndexOutOfRangeException and Nothing throws NullReferenceException.
            Me.RlC_resonant1.Inductance = New Single() {value(0), value(1)}
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Capacitance of the resonant Capacitor
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property RLC_Capacitance() As Integer
        Get
            Return Me.RlC_resonant1.Capacitance
        End Get
        Set(ByVal value As Integer)
            Me.RlC_resonant1.Capacitance = value
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Resistance of the resonant resistor
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property RLC_Resistance() As Integer
        Get
            Return Me.RlC_resonant1.Resistance
        End Get
        Set(ByVal value As Integer)
            Me.RlC_resonant1.Resistance = value
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Resistance of the LLC secondary resonant resistance
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property Resonant_Resistance() As Integer
        Get
            Return Me.SecondaryResonantResistance.Resistance
        End Get
        Set(ByVal value As Integer)
            Me.SecondaryResonantResistance.Resistance = value
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' PhaseShift inductance
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property PhaseShift_Inductance() As Integer
        Get
            Return Me.Inductor_clickable1.Inductance
        End Get
        Set(ByVal value As Integer)
            Me.Inductor_clickable1.Inductance = value
            Me.Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' Change hover effect of components
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property HoverEnabled() As Boolean
        Get
            Return Me._hoverEnabled
        End Get
        Set(ByVal value As Boolean)
            ' Stores the flag first because UpdateHoverEnabled reads it from the field.
            Me._hoverEnabled = value
            UpdateHoverEnabled()
        End Set
    End Property
    ''' <summary>
    ''' Revers the changes in the topology
    ''' </summary>
    Public Sub revertTopology(ByVal toplogy As topology_primary.topologyType)
        ' The Topology setter already updates the board and secondary; the primary child's own
        ' revert runs last, after the board has been brought in line.
        Me.Topology = toplogy
        Me.updateTopology()
        Me.Topology_primary1.revertTopology(toplogy)

    End Sub
    ''' <summary>
    ''' Updates the Hover enable on all the children objects
    ''' </summary>
    Private Sub UpdateHoverEnabled()
        ' Each child gets the same flag plus a label color: HotTrack when hover is on, WindowFrame
        ' when off. IIf evaluates both colors and returns Object, which is why each result is cast
        ' back to Color.
        Me.Resistor_divider_clickable1.HoverEnabled = Me._hoverEnabled
        Me.Resistor_divider_clickable1.LabelColor = CType(IIf(Me._hoverEnabled = True, SystemColors.HotTrack, SystemColors.WindowFrame), Color)
        Me.LC_stage_clickable1.HoverEnabled = Me._hoverEnabled
        Me.LC_stage_clickable1.LabelColor = CType(IIf(Me._hoverEnabled = True, SystemColors.HotTrack, SystemColors.WindowFrame), Color)

        Me.Transformer_clickable1.HoverEnabled = Me._hoverEnabled
        Me.Transformer_clickable1.LabelColor = CType(IIf(Me._hoverEnabled = True, SystemColors.HotTrack, SystemColors.WindowFrame), System.Drawing.Color)
        Me.RlC_resonant1.HoverEnabled = Me._hoverEnabled
        Me.RlC_resonant1.LabelColor = CType(IIf(Me._hoverEnabled = True, SystemColors.HotTrack, SystemColors.WindowFrame), System.Drawing.Color)
        Me.Topology_primary1.HoverEnabled = Me._hoverEnabled
        Me.Topology_primary1.LabelColor = CType(IIf(Me._hoverEnabled = True, SystemColors.HotTrack, SystemColors.WindowFrame), System.Drawing.Color)
        Me.SecondaryResonantResistance.HoverEnabled = Me._hoverEnabled
        Me.SecondaryResonantResistance.LabelColor = CType(IIf(Me._hoverEnabled = True, SystemColors.HotTrack, SystemColors.WindowFrame), Color)
        Me.Inductor_clickable1.HoverEnabled = Me._hoverEnabled
        Me.Inductor_clickable1.LabelColor = CType(IIf(Me._hoverEnabled = True, SystemColors.HotTrack, SystemColors.WindowFrame), Color)

    End Sub

    ''' <summary>
    ''' Refreshes the layout on every child change, including during first load; only the event
    ''' forwarding waits for setFirstLoad.
    ''' </summary>
    Private Sub fixTopology(ByVal sender As Object, ByVal e As EventArgs)
        ' This function is called when a component changes.
        ' Component widths change according to label size, the boundary regions also change
        ' This means that sometimes the topology will be out of the boundary region which is incorrect
        ' This function just fixes topology
        'need to fix name if it is resistor divider since all the clickable components share the same name
        Me.updateTopology()
        If Not Me.firstLoad Then
            ' sender is typed Object, so Name is resolved at run time, and the match is on the
            ' Name text rather than on object identity. The new Name stays on the sender and is
            ' what topologyUpdated handlers see on this and later events.
            If sender.Name = Me.Resistor_divider_clickable1.Name Then
                sender.Name = "R6R7ResistorDivider"
            ElseIf sender.Name = Me.Inductor_clickable1.Name Then
                sender.Name = "PhaseShiftInductance"
            End If
            ' Raise the topologyUpdated event
            RaiseEvent topologyUpdated(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Set board as loaded. This should be called after the form is loaded.
    ''' </summary>
    Public Sub setFirstLoad()
        ' Once this is called, every later child edit raises topologyUpdated.
        Me.firstLoad = False
    End Sub

    'Prevents the screen from flickering
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Read when the window handle is created; the extra extended-style bit is ORed onto
            ' the base parameters, leaving the inherited styles unchanged.
            Dim handleParam As CreateParams = MyBase.CreateParams
            handleParam.ExStyle = handleParam.ExStyle Or &H2000000
            Return handleParam
        End Get
    End Property

End Class

''' <summary>
''' Shows the secondary rectifier picture for the Topology and SecondaryType of a topology_primary:
''' centre-tapped for the bridges, without centre tap for the forward converters, and the
''' interleaved picture for the interleaved two-switch forward.
''' </summary>
Public Class topology_secondary
    Inherits UserControl

    ''' <summary>
    ''' Both fields start at the zero value of their enums until the properties are set.
    ''' </summary>
    Private type As topology_primary.topologyType
    Private secondType As topology_primary.secondaryTop

    Public Sub New()
        Me.BackColor = Color.Transparent
        Me.BackgroundImageLayout = ImageLayout.None
        Me.DoubleBuffered = True
        ' Called here so that a picture shows before either property is set.
        setPicture()
    End Sub

    <System.ComponentModel.Browsable(True)> _
    Public Property Topology() As topology_primary.topologyType
        Get
            Return type
        End Get
        Set(ByVal value As topology_primary.topologyType)
            type = value
            ' Each setter reloads the picture at once, so setting both properties loads it twice.
            setPicture()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property SecondaryType() As topology_primary.secondaryTop
        Get
            Return secondType
        End Get
        Set(ByVal value As topology_primary.secondaryTop)
            secondType = value
            setPicture()
        End Set
    End Property

    Private Sub setPicture()
        ' Only SWITCHES picks the switch pictures, and every other secondary value shows diodes.
        Dim switches As Boolean = (secondType = topology_primary.secondaryTop.SWITCHES)
        Dim name As String
        Select Case type
            Case topology_primary.topologyType.TWO_SWITCH_FORWARD, topology_primary.topologyType.ACTIVE_CLAMP_FORWARD
                name = If(switches, "switches_no_center_tap_new", "diodes_no_center_tap_new")
            Case topology_primary.topologyType.INTERLEAVED_TWO_SWITCH_FORWARD
                name = If(switches, "InterleavedSwitches_1046", "InterleavedDiodes_1046")
            ' Every topology not listed above, the bridges included, gets the centre-tapped
            ' picture.
            Case Else
                name = If(switches, "switches_center_tap_new", "diodes_center_tap_new")
        End Select
        ' ResourceManager.GetObject returns Nothing for an unknown name, which leaves the control
        ' without a background image.
        Me.BackgroundImage = CType(My.Resources.ResourceManager.GetObject(name), Bitmap)
    End Sub
End Class

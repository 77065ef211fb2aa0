Imports BELNEVIO

''' <summary>The boards recompose when a child changes and raise topologyUpdated.</summary>
Public Class BoardJobs
    ''' <summary>
    ''' Choosing TWO_SWITCH_FORWARD in the primary's popup must raise topologyUpdated once and reach
    ''' the secondary, while the transformer reads NO_CENTER_TAP. Setting L1 to "3" in the LC
    ''' stage's popup must then add one more event and show up in the board's LC_Inductance(0) as
    ''' 3.0.
    ''' </summary>
    <Fact> Sub BoardTopologyFollowsThePrimaryAndItsChildren()
        Dim b As New board_topology
        Using UI.Host(b)
            b.setFirstLoad()
            Dim names As String = ""
            ' Each event appends the sender's Name, so the string records both how many events
            ' fired and which field raised them; a second event from a single edit would show up
            ' as a repeated name.
            AddHandler b.topologyUpdated, Sub(s, e) names &= s.Name & ";"
            Dim prim = Part(Of topology_primary)(b, "Topology_primary1")
            ClickAndEdit(prim, prim.popup, Sub(p) Part(Of ComboBox)(p, "PrimaryTopology").SelectedIndex = topology_primary.topologyType.TWO_SWITCH_FORWARD)
            Assert.Equal("PrimaryTopology;", names)
            Assert.Equal(topology_primary.topologyType.TWO_SWITCH_FORWARD, Part(Of topology_secondary)(b, "Topology_secondary1").Topology)
            Assert.Equal(transformer.transformerType.NO_CENTER_TAP, Part(Of transformer_clickable)(b, "Transformer_clickable1").typeOfTransformer)
            Dim lc = Part(Of LC_stage_clickable)(b, "LC_stage_clickable1")
            ClickAndEdit(lc, lc.popup, Sub(p) Part(Of component_label)(p, "L1").Value = "3")
            Assert.Equal("PrimaryTopology;L1;", names) : Assert.Equal(3.0F, b.LC_Inductance(0))
        End Using
    End Sub

    ''' <summary>
    ''' HoverEnabled is switched on again after setFirstLoad. Before each click the board topology
    ''' is set: PHASE_SHIFTED_FULL_BRIDGE for the inductor and FULL_BRIDGE_RESONANT for the
    ''' resistor.
    ''' </summary>
    <Fact> Sub BoardTopologyOpensThePopupOnceAClick()
        Dim b As New board_topology
        Using UI.Host(b)
            b.setFirstLoad()
            b.HoverEnabled = True ' as the Setup window has it: hover switched on once more
            For Each c As Object In {All(Of inductor_clickable)(b)(0), All(Of resistor_clickable)(b)(0)}
                b.Topology = If(TypeOf c Is inductor_clickable, topology_primary.topologyType.PHASE_SHIFTED_FULL_BRIDGE, topology_primary.topologyType.FULL_BRIDGE_RESONANT)
                Dim popup As Form = c.popup, opens As Integer = 0
                ' Each time the popup becomes visible the count goes up and a Close is queued with
                ' BeginInvoke instead of being called inside VisibleChanged, so the handler
                ' returns before the form closes. A click that opened the popup twice would leave
                ' opens at 2.
                AddHandler popup.VisibleChanged, Sub(s, e)
                                                     If popup.Visible Then opens += 1 : popup.BeginInvoke(New MethodInvoker(AddressOf popup.Close))
                                                 End Sub
                ClickOn(c)
                Assert.Equal(1, opens)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The same chain runs on the 1055 board. With SWITCHES as the secondary type, each SR combo
    ''' set to index 0 raises one event under its own name. Index 0 reads back as SR1 for both
    ''' inputs, and the secondary then reports Warning.
    ''' </summary>
    <Fact> Sub BoardTopology1055FollowsThePrimaryAndTheSRInputs()
        Dim b As New board_topology1055
        Using UI.Host(b)
            b.setFirstLoad()
            Dim names As String = ""
            AddHandler b.topologyUpdated, Sub(s, e) names &= s.Name & ";"
            Dim prim = Part(Of topology_primary1055)(b, "Topology_primary1")
            ClickAndEdit(prim, prim.popup, Sub(p) Part(Of ComboBox)(p, "PrimaryTopology").SelectedIndex = topology_primary1055.topologyType.TWO_SWITCH_FORWARD)
            Dim secondary = Part(Of topology_secondary1055)(b, "Topology_secondary1")
            Assert.Equal(topology_primary1055.topologyType.TWO_SWITCH_FORWARD, secondary.Topology)
            Assert.Equal(transformer.transformerType.NO_CENTER_TAP, Part(Of transformer_clickable)(b, "Transformer_clickable1").typeOfTransformer)
            b.SecondaryType = topology_primary1055.secondaryTop.SWITCHES
            Part(Of ComboBox)(b, "cmbx_SR0").SelectedIndex = 0
            Part(Of ComboBox)(b, "cmbx_SR1").SelectedIndex = 0
            Assert.Equal("PrimaryTopology;cmbx_SR0;cmbx_SR1;", names)
            Assert.Equal({topology_secondary1055.SRInputTypes.SR1, topology_secondary1055.SRInputTypes.SR1}, b.SRInputs)
            Assert.True(secondary.Warning)
        End Using
    End Sub
End Class

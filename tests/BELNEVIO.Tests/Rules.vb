Imports System.Reflection
Imports BELNEVIO

''' <summary>The rules the jobs rest on.</summary>
Public Class Rules
    <Fact> Sub OnlyACompleteNumberIsReported()
        Dim c As New resistor_clickable With {.Resistance = 10}
        Using UI.Host(c)
            Dim seen As New List(Of Single), refused As New List(Of Boolean)
            ' seen records Resistance at each event, so it shows the value the control held when
            ' it reported, not just that a report came.
            AddHandler c.clickableResistanceChanged, Sub(s, e) seen.Add(c.Resistance)
            ClickAndEdit(c, c.popup, Sub(p)
                                         Dim f = Part(Of component_label)(p, "Component_label1")
                                         ' The empty text and a lone minus are not numbers and
                                         ' raise no event; only "-3" is reported, hence seen is
                                         ' {-3}.
                                         For Each t In {"", "-", "-3"}
                                             f.Value = t
                                         Next
                                         Dim box = All(Of TextBox)(f)(0)
                                         For Each k In "a.-5"
                                             Dim e As New KeyPressEventArgs(k)
                                             ' OnKeyPress is protected, so it is reached by
                                             ' reflection; the box's key filter gives its verdict
                                             ' by setting e.Handled, where True means the key is
                                             ' refused.
                                             GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {e})
                                             refused.Add(e.Handled)
                                         Next
                                     End Sub)
            Assert.Equal({-3.0F}, seen)
            ' a letter, and a second minus at the end, are refused; a decimal point and a digit are taken
            Assert.Equal({True, False, True, False}, refused)
        End Using
    End Sub

    <Fact> Sub ARevertedTopologyIsNotReported()
        Dim c As New topology_primary, c1055 As New topology_primary1055
        Using UI.Host(c, c1055)
            Dim n As Integer
            AddHandler c.topologyPrimaryChanged, Sub(s, e) n += 1
            AddHandler c1055.topologyPrimaryChanged, Sub(s, e) n += 1
            ' revertTopology sets each control's choice from code without raising
            ' topologyPrimaryChanged, so n stays 0 across both controls.
            c.revertTopology(topology_primary.topologyType.ACTIVE_CLAMP_FORWARD)
            c1055.revertTopology(topology_primary1055.topologyType.HALF_BRIDGE)
            Assert.Equal(0, n)
            ' The two popups expose the choice differently: Value(0) on one, getComboBoxValue(0)
            ' on the other.
            Assert.Equal(topology_primary.topologyType.ACTIVE_CLAMP_FORWARD, CType(c.popup.Value(0), topology_primary.topologyType))
            Assert.Equal(topology_primary1055.topologyType.HALF_BRIDGE, CType(c1055.popup.getComboBoxValue(0), topology_primary1055.topologyType))
        End Using
    End Sub

    <Fact> Sub BoardEditsBeforeFirstLoadOnlyRecompose()
        Dim b As New board_topology
        Using UI.Host(b)
            Dim n As Integer
            AddHandler b.topologyUpdated, Sub(s, e) n += 1
            Dim prim = Part(Of topology_primary)(b, "Topology_primary1")
            ' Picking the resonant half bridge in the primary's popup swaps which parts the board
            ' shows, with the RLC block shown and the divider hidden, yet topologyUpdated is not
            ' raised.
            ClickAndEdit(prim, prim.popup, Sub(p) Part(Of ComboBox)(p, "PrimaryTopology").SelectedIndex = topology_primary.topologyType.HALF_BRIDGE_RESONANT)
            Assert.Equal(0, n)
            Assert.True(Part(Of RLC_resonant)(b, "RlC_resonant1").Visible)
            Assert.False(Part(Of resistor_divider_clickable)(b, "Resistor_divider_clickable1").Visible)
        End Using
    End Sub

    <Fact> Sub EdgeTimesStayWithinThePeriodAndCodeIsSilent()
        Dim w As New waveform_settings With {.Period = 10, .TF = 5}
        Using UI.Host(w)
            Dim n As Integer
            AddHandler w.sendEditor, Sub(s, e) n += 1
            ' 12 is past the period of 10, so TR is held at 10.
            w.TR = 12
            Assert.Equal(10.0F, w.TR)
            ' Shrinking the period to 4 pulls TR from 10 and TF from 5 down to 4; a whole period
            ' is 240 px wide, so XF is 240.
            w.Period = 4
            Assert.Equal(4.0F, w.TR) : Assert.Equal(4.0F, w.TF) : Assert.Equal(240.0F, w.XF)
            ' Setting the properties from code raises no sendEditor at all.
            Assert.Equal(0, n)
        End Using
    End Sub

    <Fact> Sub SRInputsStartAsDeclared()
        Dim s As New topology_secondary1055
        ' Needs no hosting: SRInputs already holds SR1 then SR2 right after construction.
        Assert.Equal({topology_secondary1055.SRInputTypes.SR1, topology_secondary1055.SRInputTypes.SR2}, s.SRInputs)
    End Sub

    <Fact> Sub BoxListsTakeEachItemOnce()
        Dim b As New Box With {.Dropdowns = 1, .Labels = 1}
        ' frm_PGOOD fills its lists on every Activated
        b.set_dropVals(0, {"a", "b"})
        ' A second fill must replace the first rather than append to it: three items, not five.
        b.set_dropVals(0, {"a", "b", "c"})
        Assert.Equal({"a", "b", "c"}, All(Of ComboBox)(b)(0).Items.Cast(Of String))
    End Sub

    <Fact> Sub OpampPopupPictureFollowsEachFlip()
        Dim c As New opamp_input_clickable With {.setPopupDropdowns = {"1A"}, .isFlipped = True}
        Using UI.Host(c)
            Dim shownImages As New List(Of Image)
            For Each flipped In {True, False}
                c.isFlipped = flipped
                ' Each pass opens the popup with the new flip and keeps the one PictureBox's
                ' image; NotSame compares references, so the two flips must show different Image
                ' objects.
                ClickAndEdit(c, c.popup, Sub(p) shownImages.Add(All(Of PictureBox)(p).Single().BackgroundImage))
            Next
            Assert.NotSame(shownImages(0), shownImages(1))
        End Using
    End Sub
End Class

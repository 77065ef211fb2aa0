Imports BELNEVIO

''' <summary>
''' Each clickable component opens its popup with its current values, takes an edit there and
''' reports it through its event, with the new value in its property.
''' </summary>
Public Class ClickableJobs
    ''' <summary>
    ''' Every popup field checked in these tests is a component_label looked up by name in the
    ''' popup.
    ''' </summary>
    Private Shared Function Field(ByVal p As Control, ByVal name As String) As component_label
        Return Part(Of component_label)(p, name)
    End Function

    ''' <summary>
    ''' The popup must show the current value "10" when it opens. Setting the field to "22" must
    ''' raise the event, whose sender then reads 22.0 from Resistance.
    ''' </summary>
    <Fact> Sub ResistorReportsTheTypedResistance()
        Dim c As New resistor_clickable With {.Resistance = 10}
        Using UI.Host(c)
            Dim seen As Single, opened As String = Nothing
            AddHandler c.clickableResistanceChanged, Sub(s, e) seen = DirectCast(s, resistor_clickable).Resistance
            ClickAndEdit(c, c.popup, Sub(p)
                                         opened = Field(p, "Component_label1").Value
                                         Field(p, "Component_label1").Value = "22"
                                     End Sub)
            Assert.Equal("10", opened) : Assert.Equal(22.0F, seen)
        End Using
    End Sub

    <Fact> Sub InductorReportsTheTypedInductance()
        Dim c As New inductor_clickable With {.Inductance = 10}
        Using UI.Host(c)
            Dim seen As New List(Of Single), opened As String = Nothing
            ' The handler records every value raised, so the one-item expected list also proves
            ' the edit raised the event exactly once, with 4.7 already stored when it fired.
            AddHandler c.clickableInductanceChanged, Sub(s, e) seen.Add(c.Inductance)
            ClickAndEdit(c, c.popup, Sub(p)
                                         opened = Field(p, "Component_label1").Value
                                         Field(p, "Component_label1").Value = "4.7"
                                     End Sub)
            Assert.Equal("10", opened) : Assert.Equal({4.7F}, seen)
        End Using
    End Sub

    ''' <summary>
    ''' With the second stage on, the popup shows L1 from Inductance(0) = 1 and C2 from
    ''' Capacitance(1) = 4. Editing C1 to 7 changes only Capacitance(0), giving {7, 4}, and the
    ''' event's sender carries the field's name.
    ''' </summary>
    <Fact> Sub LCStageReportsTheEditedField()
        Dim c As New LC_stage_clickable With {.Inductance = {1, 2}, .Capacitance = {3, 4}, .EnableSecondStage = True}
        Using UI.Host(c)
            Dim names As String = "", opened As String = Nothing
            AddHandler c.LCValueEdited, Sub(s, e) names &= s.Name & ";"
            ClickAndEdit(c, c.popup, Sub(p)
                                         opened = Field(p, "L1").Value & "," & Field(p, "C2").Value
                                         Field(p, "C1").Value = "7"
                                     End Sub)
            Assert.Equal("1,4", opened) : Assert.Equal("C1;", names) : Assert.Equal({7.0F, 4.0F}, c.Capacitance)
        End Using
    End Sub

    ''' <summary>
    ''' RLC_R shows Resistance 5 and RLC_Lm shows Inductance(1) = 8. Editing RLC_L sets
    ''' Inductance(0) to 9, giving {9, 8}, and raises one event named after that field.
    ''' </summary>
    <Fact> Sub RLCReportsTheEditedField()
        Dim c As New RLC_resonant With {.Resistance = 5, .Capacitance = 6, .Inductance = {7, 8}}
        Using UI.Host(c)
            Dim names As String = "", opened As String = Nothing
            AddHandler c.RLCvalueEdited, Sub(s, e) names &= s.Name & ";"
            ClickAndEdit(c, c.popup, Sub(p)
                                         opened = Field(p, "RLC_R").Value & "," & Field(p, "RLC_Lm").Value
                                         Field(p, "RLC_L").Value = "9"
                                     End Sub)
            Assert.Equal("5,8", opened) : Assert.Equal("RLC_L;", names) : Assert.Equal({9.0F, 8.0F}, c.Inductance)
        End Using
    End Sub

    ''' <summary>
    ''' Here the field name arrives in the gui_eventargs index, not through the sender. Only the
    ''' bottom value changes, so {10, 20} becomes {10, 30}.
    ''' </summary>
    <Fact> Sub DividerReportsWhichResistorChanged()
        Dim c As New resistor_divider_clickable With {.Resistance = {10, 20}}
        Using UI.Host(c)
            Dim names As String = "", opened As String = Nothing
            AddHandler c.resistance_changed, Sub(s, e) names &= DirectCast(e, gui_eventargs).index & ";"
            ClickAndEdit(c, c.popup, Sub(p)
                                         opened = Field(p, "TopResistance").Value & "," & Field(p, "BottomResistance").Value
                                         Field(p, "BottomResistance").Value = "30"
                                     End Sub)
            Assert.Equal("10,20", opened) : Assert.Equal("BottomResistance;", names) : Assert.Equal({10.0F, 30.0F}, c.Resistance)
        End Using
    End Sub

    ''' <summary>
    ''' N1 and N2 open with PrimarySide 6 and SecondarySide 1. Setting N2 to "3" raises one event
    ''' named N2 and stores 3 as the secondary turns.
    ''' </summary>
    <Fact> Sub TransformerReportsTheTurns()
        Dim c As New transformer_clickable With {.PrimarySide = 6, .SecondarySide = 1}
        Using UI.Host(c)
            Dim names As String = "", opened As String = Nothing
            AddHandler c.transformerValueEdited, Sub(s, e) names &= s.Name & ";"
            ClickAndEdit(c, c.popup, Sub(p)
                                         opened = Field(p, "N1").Value & "," & Field(p, "N2").Value
                                         Field(p, "N2").Value = "3"
                                     End Sub)
            Assert.Equal("6,1", opened) : Assert.Equal("N2;", names) : Assert.Equal(3, c.SecondarySide)
        End Using
    End Sub

    ''' <summary>
    ''' A new topology_primary opens at topology index 0 with the voltage 12 that was set. Index 2
    ''' reads back as HALF_BRIDGE, and each of the two edits raises its own event, in the order the
    ''' edits were made.
    ''' </summary>
    <Fact> Sub TopologyPrimaryReportsTopologyAndVoltage()
        Dim c As New topology_primary With {.InputVoltage = 12}
        Using UI.Host(c)
            Dim names As String = "", opened As String = Nothing
            AddHandler c.topologyPrimaryChanged, Sub(s, e) names &= s.Name & ";"
            ClickAndEdit(c, c.popup, Sub(p)
                                         opened = Part(Of ComboBox)(p, "PrimaryTopology").SelectedIndex & "," & Field(p, "InputVoltage").Value
                                         Part(Of ComboBox)(p, "PrimaryTopology").SelectedIndex = 2
                                         Field(p, "InputVoltage").Value = "48"
                                     End Sub)
            Assert.Equal("0,12", opened) : Assert.Equal("PrimaryTopology;InputVoltage;", names)
            Assert.Equal(topology_primary.topologyType.HALF_BRIDGE, c.Topology) : Assert.Equal(48.0F, c.InputVoltage)
        End Using
    End Sub

    ''' <summary>
    ''' The secondary combo shows the item text "Diodes" for DIODES, and index 1 reads back as
    ''' SWITCHES.
    ''' </summary>
    <Fact> Sub TopologyPrimary1055ReportsTheSecondary()
        Dim c As New topology_primary1055 With {.SecondaryType = topology_primary1055.secondaryTop.DIODES}
        Using UI.Host(c)
            Dim names As String = "", opened As String = Nothing
            AddHandler c.topologyPrimaryChanged, Sub(s, e) names &= s.Name & ";"
            ClickAndEdit(c, c.popup, Sub(p)
                                         opened = Part(Of ComboBox)(p, "SecondaryTopology").SelectedItem
                                         Part(Of ComboBox)(p, "SecondaryTopology").SelectedIndex = 1
                                     End Sub)
            Assert.Equal("Diodes", opened) : Assert.Equal("SecondaryTopology;", names)
            Assert.Equal(topology_primary1055.secondaryTop.SWITCHES, c.SecondaryType)
        End Using
    End Sub

    ''' <summary>
    ''' The popup opens with turns 1 and 100 and R 5. Only the edited CS1_R raises an event, so an
    ''' event from an untouched field would add its name, and Resistance becomes 8.
    ''' </summary>
    <Fact> Sub HalfwaveReportsOnlyTheEdit()
        Dim c As New halfwave_rectifier_clickable With {.PrimarySide = 1, .SecondarySide = 100, .Resistance = 5}
        Using UI.Host(c)
            Dim names As String = "", opened As String = Nothing
            AddHandler c.values_changed, Sub(s, e) names &= s.Name & ";"
            ClickAndEdit(c, c.popup, Sub(p)
                                         opened = Field(p, "CS1_N1").Value & "," & Field(p, "CS1_N2").Value & "," & Field(p, "CS1_R").Value
                                         Field(p, "CS1_R").Value = "8"
                                     End Sub)
            Assert.Equal("1,100,5", opened) : Assert.Equal("CS1_R;", names) : Assert.Equal(8.0F, c.Resistance)
        End Using
    End Sub

    ''' <summary>
    ''' This popup is checked only for its turns fields. Setting CS1_N2 to "50" makes SecondarySide
    ''' 50 and raises a single event for that field.
    ''' </summary>
    <Fact> Sub Halfwave1055ReportsOnlyTheEdit()
        Dim c As New halfwave_rectifier_clickable1055 With {.PrimarySide = 1, .SecondarySide = 100, .Resistance = 5}
        Using UI.Host(c)
            Dim names As String = "", opened As String = Nothing
            AddHandler c.values_changed, Sub(s, e) names &= s.Name & ";"
            ClickAndEdit(c, c.popup, Sub(p)
                                         opened = Field(p, "CS1_N1").Value & "," & Field(p, "CS1_N2").Value
                                         Field(p, "CS1_N2").Value = "50"
                                     End Sub)
            Assert.Equal("1,100", opened) : Assert.Equal("CS1_N2;", names) : Assert.Equal(50, c.SecondarySide)
        End Using
    End Sub

    ''' <summary>
    ''' LoadResistance is set but not read back here. The popup shows LoadCurrent 2 and
    ''' LightLoadResistance 4, and editing LoadCurrent to 5 raises one event and stores 5.0.
    ''' </summary>
    <Fact> Sub LoadCurrentReportsTheCurrent()
        Dim c As New load_current With {.LoadCurrent = 2, .LoadResistance = 3, .LightLoadResistance = 4}
        Using UI.Host(c)
            Dim names As String = "", opened As String = Nothing
            AddHandler c.load_current_changed, Sub(s, e) names &= s.Name & ";"
            ClickAndEdit(c, c.popup, Sub(p)
                                         opened = Field(p, "LoadCurrent").Value & "," & Field(p, "LightLoadResistance").Value
                                         Field(p, "LoadCurrent").Value = "5"
                                     End Sub)
            Assert.Equal("2,4", opened) : Assert.Equal("LoadCurrent;", names) : Assert.Equal(5.0F, c.LoadCurrent)
        End Using
    End Sub

    ''' <summary>
    ''' This control names its popup member Popup. The value field and the side combo start at 2 and
    ''' index 0. The two edits raise events in the order they are made, leaving 5.0 and a SenseType
    ''' of 1.
    ''' </summary>
    <Fact> Sub SenseResistorReportsValueAndSide()
        Dim c As New sense_resistor With {.SenseResistance = 2}
        Using UI.Host(c)
            Dim names As String = "", opened As String = Nothing
            AddHandler c.sense_resistor_edited, Sub(s, e) names &= s.Name & ";"
            ClickAndEdit(c, c.Popup, Sub(p)
                                         opened = Field(p, "SenseResistanceValue").Value & "," & Part(Of ComboBox)(p, "SenseType").SelectedIndex
                                         Field(p, "SenseResistanceValue").Value = "5"
                                         Part(Of ComboBox)(p, "SenseType").SelectedIndex = 1
                                     End Sub)
            Assert.Equal("2,0", opened) : Assert.Equal("SenseResistanceValue;SenseType;", names)
            Assert.Equal(5.0F, c.SenseResistance) : Assert.Equal(1, CInt(c.SenseType))
        End Using
    End Sub

    <Fact> Sub RCCircuitOpensWithItsValues()
        Dim c As New resistor_capacitor_circuit With {.Capacitance = {1, 2, 3, 4}, .Resistance = {5, 6}}
        Using UI.Host(c)
            Dim names As String = "", opened As String = Nothing
            AddHandler c.values_changed, Sub(s, e) names &= s.Name & ";"
            ClickAndEdit(c, c.popup, Sub(p)
                                         ' The fields map to the arrays out of name order. C5, C3,
                                         ' C4 and C6 show Capacitance(0) to Capacitance(3), and R3
                                         ' and R4 show Resistance(0) and Resistance(1), so the
                                         ' joined string reads 1,2,5,3,6,4.
                                         opened = String.Join(",", {"C5", "C3", "R3", "C4", "R4", "C6"}.Select(Function(n) Field(p, n).Value))
                                         Field(p, "R4").Value = "9"
                                     End Sub)
            ' Editing R4 to 9 changes only Resistance(1), giving {5, 9}, and raises one event
            ' named R4.
            Assert.Equal("1,2,5,3,6,4", opened) : Assert.Equal("R4;", names) : Assert.Equal({5.0F, 9.0F}, c.Resistance)
        End Using
    End Sub

    ''' <summary>
    ''' The box has no dropdowns of its own and three text lines, while the popup gets two dropdown
    ''' lists and their titles. Picking "e", index 2 of the second list, must raise boxChange2 and
    ''' then values_changed but not boxChange1. It stores 2 in popup.index(1) and shows "e" in one
    ''' of the box's labels.
    ''' </summary>
    <Fact> Sub BoxClickableShowsAndReportsThePick()
        Dim c As New box_clickable
        c.Dropdowns = 0 : c.Labels = 3
        c.setPopupDropdowns = {"a,b", "c,d,e"} : c.setPopupTexts = {"Timing", "Action"} : c.setTexts = {"FLAGIN", "Timing", "Action"}
        Using UI.Host(c)
            Dim ev As String = ""
            AddHandler c.boxChange1, Sub() ev &= "1"
            AddHandler c.boxChange2, Sub() ev &= "2"
            AddHandler c.values_changed, Sub() ev &= "v"
            ' the middle of the box is its second text line
            ClickAndEdit(c, c.popup, Sub(p) All(Of ComboBox)(p)(1).SelectedIndex = 2)
            Assert.Equal("2v", ev) : Assert.Equal(2, c.popup.index(1))
            Assert.Contains("e", All(Of Label)(c).Select(Function(l) l.Text))
        End Using
    End Sub

    ''' <summary>
    ''' The popup offers "1A" and "2A". Picking index 1 raises valsChanged once, and get_Val on the
    ''' popup returns the item text "2A", not the index.
    ''' </summary>
    <Fact> Sub OpampInputClickableReportsThePick()
        Dim c As New opamp_input_clickable With {.setPopupDropdowns = {"1A", "2A"}}
        Using UI.Host(c)
            Dim n As Integer
            AddHandler c.valsChanged, Sub() n += 1
            ClickAndEdit(c, c.popup, Sub(p) All(Of ComboBox)(p)(0).SelectedIndex = 1)
            Assert.Equal(1, n) : Assert.Equal("2A", c.popup.get_Val())
        End Using
    End Sub
End Class

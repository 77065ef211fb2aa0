Imports BELNEVIO
Public Class Scratch
    Function Lbl(p As Control, n As String) As component_label
        Return Part(Of component_label)(p, n)
    End Function
    <Fact> Sub Inductor()
        Dim c As New inductor_clickable With {.Inductance = 10}
        Dim host = UI.Host(c)
        Dim n As Integer, seen As Single
        AddHandler c.clickableInductanceChanged, Sub(s, e)
                                                       n += 1 : seen = c.Inductance
                                                   End Sub
        Dim opened As String = Nothing
        ClickAndEdit(c, c.popup, Sub(p)
                                     opened = Lbl(p, "Component_label1").Value
                                     Lbl(p, "Component_label1").Value = "22"
                                 End Sub)
        Assert.Equal("10", opened) : Assert.Equal(1, n) : Assert.Equal(22.0F, seen)
    End Sub
    <Fact> Sub LCStage()
        Dim c As New LC_stage_clickable With {.Inductance = {1, 2}, .Capacitance = {3, 4}}
        Dim host = UI.Host(c)
        Dim n As Integer, names As String = ""
        AddHandler c.LCValueEdited, Sub(s, e)
                                        n += 1 : names &= s.Name & ";"
                                    End Sub
        Dim opened As String = Nothing
        ClickAndEdit(c, c.popup, Sub(p)
                                     opened = Lbl(p, "L1").Value & "," & Lbl(p, "C2").Value
                                     Lbl(p, "C1").Value = "7"
                                 End Sub)
        Assert.Equal("1,4", opened) : Assert.Equal("C1;", names) : Assert.Equal(7.0F, c.Capacitance(0))
    End Sub
    <Fact> Sub RLC()
        Dim c As New RLC_resonant With {.Resistance = 5, .Capacitance = 6, .Inductance = {7, 8}}
        Dim host = UI.Host(c)
        Dim names As String = ""
        AddHandler c.RLCvalueEdited, Sub(s, e) names &= s.Name & ";"
        Dim opened As String = Nothing
        ClickAndEdit(c, c.popup, Sub(p)
                                     opened = Lbl(p, "RLC_R").Value & "," & Lbl(p, "RLC_Lm").Value
                                     Lbl(p, "RLC_L").Value = "9"
                                 End Sub)
        Assert.Equal("5,8", opened) : Assert.Equal("RLC_L;", names) : Assert.Equal(9.0F, c.Inductance(0))
    End Sub
    <Fact> Sub Divider()
        Dim c As New resistor_divider_clickable With {.Resistance = {10, 20}}
        Dim host = UI.Host(c)
        Dim names As String = ""
        AddHandler c.resistance_changed, Sub(s, e) names &= DirectCast(e, gui_eventargs).index & ";"
        Dim opened As String = Nothing
        ClickAndEdit(c, c.popup, Sub(p)
                                     opened = Lbl(p, "TopResistance").Value & "," & Lbl(p, "BottomResistance").Value
                                     Lbl(p, "BottomResistance").Value = "30"
                                 End Sub)
        Assert.Equal("10,20", opened) : Assert.Equal("BottomResistance;", names) : Assert.Equal(30.0F, c.Resistance(1))
    End Sub
    <Fact> Sub Transformer()
        Dim c As New transformer_clickable With {.PrimarySide = 6, .SecondarySide = 1}
        Dim host = UI.Host(c)
        Dim names As String = ""
        AddHandler c.transformerValueEdited, Sub(s, e) names &= s.Name & ";"
        Dim opened As String = Nothing
        ClickAndEdit(c, c.popup, Sub(p)
                                     opened = Lbl(p, "N1").Value & "," & Lbl(p, "N2").Value
                                     Lbl(p, "N2").Value = "3"
                                 End Sub)
        Assert.Equal("6,1", opened) : Assert.Equal("N2;", names) : Assert.Equal(3, c.SecondarySide)
    End Sub
    <Fact> Sub Halfwave()
        Dim c As New halfwave_rectifier_clickable With {.PrimarySide = 1, .SecondarySide = 100, .Resistance = 5}
        Dim host = UI.Host(c)
        Dim names As String = ""
        AddHandler c.values_changed, Sub(s, e) names &= s.Name & ";"
        Dim opened As String = Nothing
        ClickAndEdit(c, c.popup, Sub(p)
                                     opened = Lbl(p, "CS1_N1").Value & "," & Lbl(p, "CS1_N2").Value & "," & Lbl(p, "CS1_R").Value
                                     Lbl(p, "CS1_R").Value = "8"
                                 End Sub)
        Assert.Equal("1,100,5", opened) : Assert.Equal("CS1_R;", names) : Assert.Equal(8.0F, c.Resistance)
    End Sub
    <Fact> Sub Halfwave1055()
        Dim c As New halfwave_rectifier_clickable1055 With {.PrimarySide = 1, .SecondarySide = 100, .Resistance = 5}
        Dim host = UI.Host(c)
        Dim names As String = ""
        AddHandler c.values_changed, Sub(s, e) names &= s.Name & ";"
        Dim opened As String = Nothing
        ClickAndEdit(c, c.popup, Sub(p)
                                     opened = Lbl(p, "CS1_N1").Value & "," & Lbl(p, "CS1_N2").Value & "," & Lbl(p, "CS1_R").Value
                                     Lbl(p, "CS1_N2").Value = "50"
                                 End Sub)
        Assert.Equal("1,100,5", opened) : Assert.Equal("CS1_N2;", names) : Assert.Equal(50, c.SecondarySide)
    End Sub
    <Fact> Sub LoadCurrent()
        Dim c As New load_current With {.LoadCurrent = 2, .LoadResistance = 3, .LightLoadResistance = 4}
        Dim host = UI.Host(c)
        Dim names As String = ""
        AddHandler c.load_current_changed, Sub(s, e) names &= s.Name & ";"
        Dim opened As String = Nothing
        ClickAndEdit(c, c.popup, Sub(p)
                                     opened = Lbl(p, "LoadCurrent").Value & "," & Lbl(p, "LightLoadResistance").Value
                                     Lbl(p, "LoadCurrent").Value = "5"
                                 End Sub)
        Assert.Equal("2,4", opened) : Assert.Equal("LoadCurrent;", names) : Assert.Equal(5.0F, c.LoadCurrent)
    End Sub
    <Fact> Sub Sense()
        Dim c As New sense_resistor With {.SenseResistance = 2}
        Dim host = UI.Host(c)
        Dim names As String = ""
        AddHandler c.sense_resistor_edited, Sub(s, e) names &= s.Name & ";"
        Dim opened As String = Nothing
        ClickAndEdit(c, c.Popup, Sub(p)
                                     opened = Lbl(p, "SenseResistanceValue").Value & "," & Part(Of ComboBox)(p, "SenseType").SelectedIndex
                                     Lbl(p, "SenseResistanceValue").Value = "5"
                                     Part(Of ComboBox)(p, "SenseType").SelectedIndex = 1
                                 End Sub)
        Assert.Equal("2,0", opened) : Assert.Equal("SenseResistanceValue;SenseType;", names) : Assert.Equal(5.0F, c.SenseResistance)
        Assert.Equal(1, CInt(c.SenseType))
    End Sub
    <Fact> Sub RC()
        Dim c As New resistor_capacitor_circuit With {.Capacitance = {1, 2, 3, 4}, .Resistance = {5, 6}}
        Dim host = UI.Host(c)
        Dim names As String = ""
        AddHandler c.values_changed, Sub(s, e) names &= s.Name & ";"
        Dim opened As String = Nothing
        ClickAndEdit(c, c.popup, Sub(p)
                                     opened = Lbl(p, "C5").Value & "," & Lbl(p, "C3").Value & "," & Lbl(p, "R3").Value & "," & Lbl(p, "C6").Value
                                     Lbl(p, "R4").Value = "9"
                                 End Sub)
        Assert.Equal("1,2,5,4", opened) : Assert.Equal("R4;", names) : Assert.Equal(9.0F, c.Resistance(1))
    End Sub
    <Fact> Sub TopPrimary()
        Dim c As New topology_primary
        Dim host = UI.Host(c)
        Dim names As String = ""
        AddHandler c.topologyPrimaryChanged, Sub(s, e) names &= s.Name & ";"
        Dim opened As String = Nothing
        ClickAndEdit(c, c.popup, Sub(p)
                                     opened = Part(Of ComboBox)(p, "PrimaryTopology").SelectedIndex & "," & Lbl(p, "InputVoltage").Value
                                     Part(Of ComboBox)(p, "PrimaryTopology").SelectedIndex = 2
                                     Lbl(p, "InputVoltage").Value = "48"
                                 End Sub)
        Assert.Equal("0,0", opened)
        Assert.Equal("PrimaryTopology;InputVoltage;", names) : Assert.Equal(2, CInt(c.Topology)) : Assert.Equal(48.0F, c.InputVoltage)
    End Sub
    <Fact> Sub TopPrimary1055()
        Dim c As New topology_primary1055
        Dim host = UI.Host(c)
        Dim names As String = ""
        AddHandler c.topologyPrimaryChanged, Sub(s, e) names &= s.Name & ";"
        Dim opened As String = Nothing
        ClickAndEdit(c, c.popup, Sub(p)
                                     opened = Part(Of ComboBox)(p, "SecondaryTopology").SelectedIndex & ""
                                     Part(Of ComboBox)(p, "SecondaryTopology").SelectedIndex = 1 - CInt(c.SecondaryType)
                                 End Sub)
        Assert.Equal(CInt(1 - c.SecondaryType) & "", opened)
        Assert.Equal("SecondaryTopology;", names)
    End Sub
End Class

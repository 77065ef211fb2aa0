Imports BELNEVIO

''' <summary>The dropdown, checkbox and switch controls report the user's choice.</summary>
Public Class ChoiceJobs
    ''' <summary>
    ''' A dropdown's items come as one comma-separated string, here four items, the first with a
    ''' leading space. Picking index 3 must raise dropdownEdit exactly once and leave 3 in index(0).
    ''' </summary>
    <Fact> Sub BoxReportsTheDropdownPick()
        Dim b As New Box
        b.Dropdowns = 1 : b.Labels = 1 : b.setDropdowns = {" 0, 40, 80, 120"} : b.setTexts = {"Debounce (ns)"}
        Using UI.Host(b)
            Dim n As Integer
            AddHandler b.dropdownEdit, Sub() n += 1
            All(Of ComboBox)(b)(0).SelectedIndex = 3
            Assert.Equal(1, n) : Assert.Equal(3, b.index(0))
        End Using
    End Sub

    ''' <summary>
    ''' Picking item 1 in the second combo must raise comboChanged once, put the combo's position 1
    ''' in s and put its pick in index(1).
    ''' </summary>
    <Fact> Sub MultipleComboboxesReportWhichCombo()
        Dim m As New MultipleComboboxes With {.setAmount = 2, .setDropdowns = {"a,b", "c,d"}}
        Using UI.Host(m)
            Dim n As Integer
            AddHandler m.comboChanged, Sub(s, e) n += 1
            All(Of ComboBox)(m)(1).SelectedIndex = 1
            Assert.Equal(1, n) : Assert.Equal(1, m.s) : Assert.Equal(1, m.index(1))
        End Using
    End Sub

    ''' <summary>
    ''' Clicking the third of three boxes raises checkStateChanged once and sets s to that box's
    ''' position, 2. getState(2) then reads 1 for the box that is now checked.
    ''' </summary>
    <Fact> Sub MultipleCheckboxesReportWhichBox()
        Dim m As New multipleCheckboxes With {.setNumber = 3}
        Using UI.Host(m)
            Dim n As Integer
            AddHandler m.checkStateChanged, Sub(s, e) n += 1
            ClickOn(All(Of CheckBox)(m)(2))
            Assert.Equal(1, n) : Assert.Equal(2, m.s) : Assert.Equal(1, m.getState(2))
        End Using
    End Sub

    ''' <summary>
    ''' Picking item 1 in the third trim combo raises trimEdited once, and value is read at position
    ''' s. The last two lines check that value can be written back, here with -1, and read back
    ''' unchanged.
    ''' </summary>
    <Fact> Sub TrimCircuitReportsThePick()
        Dim t As New trim_circuit With {.NumberOfTrims = 3, .setDropdowns = {"1,2,3", "4,5", "6,7"}}
        Using UI.Host(t)
            Dim n As Integer
            AddHandler t.trimEdited, Sub(s, e) n += 1
            All(Of ComboBox)(t)(2).SelectedIndex = 1
            Assert.Equal(1, n) : Assert.Equal(1, t.value(t.s))
            t.value(t.s) = -1
            Assert.Equal(-1, t.value(t.s))
        End Using
    End Sub

    ''' <summary>
    ''' Only the first of the four dropdown strings has real items. Picking "20 uA" at index 1 gives
    ''' s = 0, and get_value(0) returns the string "1" rather than the item text.
    ''' </summary>
    <Fact> Sub TrimCircuitNoAmpReportsThePick()
        Dim t As New trim_circuit_noAmp With {.setDropdowns = {"10 uA,20 uA", " ", " ", " "}}
        Using UI.Host(t)
            Dim n As Integer
            AddHandler t.trimEdited, Sub(s, e) n += 1
            All(Of ComboBox)(t)(0).SelectedIndex = 1
            Assert.Equal(1, n) : Assert.Equal(0, t.s) : Assert.Equal("1", t.get_value(0))
        End Using
    End Sub

    <Fact> Sub OpampInputReportsTheCurrent()
        Dim a As New opamp_input With {.setDropdowns = {"1A", "2A", "3A"}}
        Using UI.Host(a)
            Dim n As Integer
            AddHandler a.ocpEdited, Sub() n += 1
            All(Of ComboBox)(a)(0).SelectedIndex = 2
            Assert.Equal(1, n) : Assert.Equal(2, a.index)
        End Using
    End Sub

    ''' <summary>
    ''' Unlike trim_circuit_noAmp above, get_curr(1) returns the picked item text, "d", and s holds
    ''' the position 1 of the combo that changed.
    ''' </summary>
    <Fact> Sub Opamp3InputsReportWhichInput()
        Dim t As New opamp_3inputs With {.setDropdowns = {"a,b", "c,d", "e,f"}}
        Using UI.Host(t)
            Dim n As Integer
            AddHandler t.valEdited, Sub(s, e) n += 1
            All(Of ComboBox)(t)(1).SelectedIndex = 1
            Assert.Equal(1, n) : Assert.Equal(1, t.s) : Assert.Equal("d", t.get_curr(1))
        End Using
    End Sub

    ''' <summary>
    ''' The gain is picked in a coloredComboBox inside the control. The test checks that gainEdited
    ''' is raised with the control itself as sender, not the inner combo.
    ''' </summary>
    <Fact> Sub OpampGainReportsTheGain()
        Dim g As New opamp_gain With {.setGainValues = {"x1", "x2"}}
        Using UI.Host(g)
            Dim sender As Object = Nothing
            AddHandler g.gainEdited, Sub(s, e) sender = s
            All(Of coloredComboBox)(g)(0).SelectedIndex = 1
            Assert.Same(g, sender) : Assert.Equal(1, g.index)
        End Using
    End Sub

    ''' <summary>A click steps each switch to its next state and reaches the host's Click.</summary>
    <Fact> Sub SwitchesStepOnClick()
        Dim s1 As New [switch], s2 As New white_switch, s3 As New switch_3pin, s4 As New switch_5pin, s5 As New switch_3pin_updated
        Dim s6 As New switch_3pin_1055, s7 As New switch_4pin, s8 As New switch_4pin_updated, s9 As New switch_4pin_1055, s10 As New switch_5pin_updated
        ' Each switch exposes its state under a different member, so the map holds one reader for
        ' each control; s4.args and s7.get_args are converted with CInt.
        Dim states As New Dictionary(Of Control, Func(Of Integer)) From {
            {s1, Function() s1.Get_State}, {s2, Function() s2.Get_State}, {s3, Function() s3.Get_State}, {s4, Function() CInt(s4.args)},
            {s5, Function() s5.SwitchState}, {s6, Function() s6.SwitchState}, {s7, Function() CInt(s7.get_args)},
            {s8, Function() s8.SwitchState}, {s9, Function() s9.SwitchState}, {s10, Function() s10.SwitchState}}
        Using UI.Host(states.Keys.ToArray())
            Dim seen As String = ""
            For Each sw In states
                Dim clicks As Integer = 0
                AddHandler sw.Key.Click, Sub(s, e) clicks += 1
                seen &= sw.Value.Invoke()
                For i = 1 To 4
                    ClickOn(sw.Key)
                    seen &= sw.Value.Invoke()
                Next
                seen &= "/" & clicks & " "
            Next
            ' Each group is the state before any click, then the state after each of four clicks,
            ' then the number of Click events the host saw. [switch], white_switch and switch_3pin
            ' start at 1 and alternate, and the updated and 1055 three-pin switches start at 0 and
            ' alternate. switch_4pin and switch_4pin_updated cycle 0,1,2; switch_4pin_1055 cycles
            ' 0,2,1; switch_5pin goes 0,2,3,1,0; and switch_5pin_updated cycles 0 to 3.
            Assert.Equal("10101/4 10101/4 10101/4 02310/4 01010/4 01010/4 01201/4 01201/4 02102/4 01230/4 ", seen)
        End Using
    End Sub

    ''' <summary>
    ''' Clicking switch 6 must raise OrGateClicked once and flip that switch's state between 0 and
    ''' 1, whatever state it started in.
    ''' </summary>
    <Fact> Sub OrGateReportsTheSwitchClicked()
        Dim g As New OrGate_Switches
        Using UI.Host(g)
            Dim n As Integer
            AddHandler g.OrGateClicked, Sub() n += 1
            Dim before As Integer = g.Get_SW(6).Get_State
            ClickOn(g.Get_SW(6))
            Assert.Equal(1, n) : Assert.Equal(1 - before, g.Get_SW(6).Get_State)
            ' 13 inputs with 0 to 2 closed: a wire for input 2, none for 3.
            g.amountOfInputs = 13
            g.closedInputs = {0, 2}
            ' The check reads BackgroundImage after amountOfInputs and closedInputs are set. Only
            ' the alpha of two sample pixels is tested, so a change of wire colour would still
            ' pass.
            Dim wires As Bitmap = g.BackgroundImage
            Assert.Equal({True, False}, {wires.GetPixel(95, 66).A > 0, wires.GetPixel(95, 91).A > 0})
        End Using
    End Sub
End Class

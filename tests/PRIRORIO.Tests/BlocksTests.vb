Imports PRIRORIO10xx_GUI

Public Class BlocksTests

    ' Ticking an edge or picking a polarity on any row, AUX included, reaches the host with
    ' that row as sender (AUX changes were not passed on).
    <Fact>
    Public Sub PWM_block_passes_on_each_row_change_with_the_row_as_sender()
        ' AUXEnabled is set before hosting, so the AUX row is laid out with the others.
        Dim blk As New WaveformPWMModulationSelectionBlock With {.AUXEnabled = True}
        Dim f = Host(blk)
        Dim senders As New List(Of Object)
        AddHandler blk.SelectionCheckedChanged, Sub(s, e) senders.Add(s)
        Dim outa = Child(Of WaveformPWMModulationSelection)(blk, "OUTA_PWMModulation")
        Dim aux = Child(Of WaveformPWMModulationSelection)(blk, "AUX_PWMModulation")
        Child(Of CheckBox)(outa, "chkbx_RisingEdge").Checked = False
        Child(Of ComboBox)(aux, "cmbx_FallingEdgePolarity").SelectedIndex = 0
        ' Each change raises one event, OUTA's then AUX's, and each is sent with its row as
        ' sender, not the block.
        Assert.Equal(New Object() {outa, aux}, senders)
        Assert.False(blk.OUTARisingEdgeModulationEnabled)
        ' Polarity index 0 maps to POSITIVE.
        Assert.Equal(waveform1055.ModulationPolarity.POSITIVE, blk.AUXFallingEdgePolarity)
        ' AUX takes the next row, right below SR2.
        Assert.Equal(Child(Of Control)(blk, "SR2_PWMModulation").Bottom, aux.Top)
        blk.OUTBFallingEdgePolarity = waveform1055.ModulationPolarity.NEGATIVE
        ' The mapping also works the other way: setting NEGATIVE selects index 1 in OUTB's
        ' falling-edge combo.
        Assert.Equal(1, Child(Of ComboBox)(Child(Of Control)(blk, "OUTB_PWMModulation"), "cmbx_FallingEdgePolarity").SelectedIndex)
        f.Close()
    End Sub

    ' The VSB block switches its rows with Enable, passes on row, gain and Auto Setup
    ' events, and keeps polarity by number across its two enums.
    <Fact>
    Public Sub VSB_block_enables_rows_and_passes_on_its_events()
        Dim blk As New WaveformVSBModulationSelectionBlock
        Dim f = Host(blk)
        Dim events As New List(Of String)
        AddHandler blk.SelectionCheckedChanged, Sub(s, e) events.Add("row " & s.Name)
        AddHandler blk.VSBEnableCheckChanged, Sub(s, e) events.Add("enable")
        AddHandler blk.VSBSettingsSelectedIndexChanged, Sub(s, e) events.Add("setting " & s.Name)
        AddHandler blk.VSBSettingsAutoSetupClicked, Sub(s, e) events.Add("auto")
        ' Setting EnableVSBModulation raises the enable event and enables the rows.
        blk.EnableVSBModulation = True
        Dim sr1 = Child(Of WaveformVSBModulationSelection)(blk, "SR1_VSBModulation")
        Assert.True(sr1.Enabled)
        Child(Of CheckBox)(sr1, "chkbx_FallingEdge").Checked = False
        ' Assigning the gain index from code still raises the settings event, with cmbx_Gain as
        ' sender.
        blk.ComboBoxVSBGainSelectedIndex = 2
        Click(Child(Of Control)(blk, "btn_AutoSetup"))
        blk.EnableVSBModulation = False
        Assert.False(sr1.Enabled)
        ' The checkbox reports Enabled False because WinForms folds a disabled parent into its
        ' children's Enabled.
        Assert.False(Child(Of CheckBox)(sr1, "chkbx_FallingEdge").Enabled)
        ' Both enable changes are reported in call order, with the row, gain and Auto Setup events
        ' between them.
        Assert.Equal({"enable", "row SR1_VSBModulation", "setting cmbx_Gain", "auto", "enable"}, events)
        blk.OUTCRisingEdgePolarity = waveform1055.ModulationPolarity.NEGATIVE
        ' The two polarity enums match by number, so NEGATIVE set in one reads back as NEGATIVE in
        ' the other.
        Assert.Equal(WaveformVSBModulationSelection.PolarityTypes.NEGATIVE, Child(Of WaveformVSBModulationSelection)(blk, "OUTC_VSBModulation").RisingEdgeModulationPolarity)
        Assert.Equal(waveform1055.ModulationPolarity.NEGATIVE, blk.OUTCRisingEdgePolarity)
        f.Close()
    End Sub

    ' The GPIO polarity switch flips both switches; the logic gate and its 16-gate picker
    ' report the choice.
    <Fact>
    Public Sub GPIO_switch_gate_and_picker_report_the_choice()
        Dim g As New GPIOBlock
        Dim pick As New GPIOOutputLogicBlockSelect
        Dim pin As New GPIOPinLabel With {.PinName = "GPIO3"}
        Dim f = Host(g, pick, pin)
        ' Host places every control at the form's origin, so the picker and pin label are moved
        ' apart.
        pick.Left = 200 : pin.Left = 700
        Dim events As New List(Of String)
        AddHandler g.SwitchChange, Sub(s, e) events.Add("switch")
        AddHandler g.SelectedBlockChange, Sub(s, e) events.Add("block")
        AddHandler g.HoverClicked, Sub(s, e) events.Add("hover")
        AddHandler pick.BlockSelection, Sub(s, e) events.Add("pick " & pick.getSelectedLogicBlock())
        AddHandler pick.CloseBlockSelection, Sub(s, e) events.Add("close")
        AddHandler pin.Click, Sub(s, e) events.Add("pin")

        ' One click on the input switch sets INVERT and also moves the output switch to STATE1.
        Click(Child(Of Control)(g, "sw_GPIO_input"))
        Assert.Equal(GPIOBlock.SwitchPolarityTypes.INVERT, g.SwitchPolarity)
        Assert.Equal(BELNEVIO.switch_3pin_updated.threePinSwitchState.STATE1, Child(Of BELNEVIO.switch_3pin_updated)(g, "sw_GPIO_output").SwitchState)
        Click(Child(Of Control)(g, "GpioOutputLogicBlock1"))
        Click(Child(Of Control)(g, "Hover"))
        Click(Child(Of Control)(pick, "gate7"))
        Click(Child(Of Control)(pick, "btn_Exit"))
        Click(pin.Controls.OfType(Of BELNEVIO.hover).Single)
        ' Each click raises only its own event, in order. The picker reports 7 after gate7 is
        ' clicked.
        Assert.Equal({"switch", "block", "hover", "pick 7", "close", "pin"}, events)
        g.selectedOutputLogicBlock = 20
        ' The 16 gates are numbered 0..15, so 20 is held at 15.
        Assert.Equal(15, g.selectedOutputLogicBlock)
        f.Close()
    End Sub

    ' The black-box bar colours its fill by the limits; a flag turns red on a fault.
    <Fact>
    Public Sub Blackbox_bar_colours_by_limits_and_flags_show_faults()
        Dim bar As New BlackboxIndicatorBar
        Dim flags As New flagBlocks With {.flagsName = {"OCP", "OVP", "z"}}
        Dim f = Host(bar, flags)
        flags.Top = 100
        ' Limits 25 / 37.5 / 62.5 / 75 of 0..100; x 8 is the start of the fill.
        For Each c In {Tuple.Create(50.0, Color.FromArgb(27, 77, 101)), Tuple.Create(70.0, Color.FromArgb(183, 108, 34)),
                       Tuple.Create(90.0, Color.FromArgb(139, 27, 27)), Tuple.Create(30.0, Color.FromArgb(183, 108, 34)),
                       Tuple.Create(10.0, Color.FromArgb(139, 27, 27)), Tuple.Create(75.0, Color.FromArgb(183, 108, 34))}
            bar.indicatorValue = c.Item1
            ' The value is the assert message, so a failure names its case.
            Assert.True(ColumnHas(bar.BackgroundImage, 8, 22, 28, c.Item2), c.Item1.ToString)
        Next
        bar.indicatorValue = 150
        ' 150 is clamped to the top of the 0..100 range.
        Assert.Equal(100.0, bar.indicatorValue)
        Dim ovp = flags.Controls.OfType(Of blackboxIndicatorFlag)()(1)
        Assert.True(ColumnHas(ovp.BackgroundImage, 26, 7, 11, Color.FromArgb(1, 126, 1)))
        flags.setFlagFault(True, 1)
        ' setFlagFault(True, 1) turns flag 1 (OVP) from green (1,126,1) to (153,51,0).
        Assert.True(ColumnHas(ovp.BackgroundImage, 26, 7, 11, Color.FromArgb(153, 51, 0)))
        ' The third flag, named "z", has no picture at all.
        Assert.Null(flags.Controls.OfType(Of blackboxIndicatorFlag)()(2).BackgroundImage)
        f.Close()
    End Sub

    ' Markers draw in their type's colour, dim when deselected and light up on hover.
    <Fact>
    Public Sub Markers_select_dim_and_highlight()
        Dim m As New horizontalBarMarker With {.interactable = True, .markerType = horizontalBarMarker.markerEnum.FAULT}
        Dim dt As New horizontalDTMarker With {.Size = New Size(20, 4)}
        Dim f = Host(m, dt)
        dt.Top = 50
        Dim px = Function() New Bitmap(m.BackgroundImage).GetPixel(60, 2)
        Assert.Equal(Color.FromArgb(255, 164, 13, 36), px())
        m.deselectMarker()
        ' Deselecting keeps the colour but drops alpha to 100; selecting restores 255.
        Assert.Equal(100, px().A)
        m.selectMarker()
        Assert.Equal(255, px().A)
        ' A hidden MAX_RANGE marker shows again once it gets a drawn type.
        m.markerType = horizontalBarMarker.markerEnum.MAX_RANGE
        m.markerType = horizontalBarMarker.markerEnum.FAULT
        Assert.True(m.Visible)
        Dim idle = dt.BackgroundImage
        Raise(dt, "OnMouseEnter", EventArgs.Empty)
        Assert.NotSame(idle, dt.BackgroundImage)
        Raise(dt, "OnMouseLeave", EventArgs.Empty)
        ' Leaving restores the same idle image object, not a redrawn copy.
        Assert.Same(idle, dt.BackgroundImage)
        f.Close()
    End Sub

    ' Clicking a bit digit flips it and reports the digit; the value follows.
    <Fact>
    Public Sub BitLabel_click_flips_a_bit()
        Dim bl As New BitLabel1055
        Dim f = Host(bl)
        Dim clicked As Object = Nothing
        AddHandler bl.UpdatedBitLabel, Sub(s, e) clicked = s
        ' 5 is 101b, so flipping bit 1 gives 111b = 7. Bit 15 then adds 8000h, giving 8007h.
        bl.Value = 5
        Click(Child(Of Label)(bl, "lbl_Bit1"))
        Assert.Equal(7, bl.Value)
        Assert.Equal("lbl_Bit1", clicked.Name)
        Click(Child(Of Label)(bl, "lbl_Bit15"))
        Assert.Equal(&H8007, bl.Value)
        bl.NumberOfBytes = 1
        ' With one byte, only bits 7..0 remain, so 8007h becomes 7.
        Assert.Equal(7, bl.Value)
        bl.BitsEnabled = False
        Click(Child(Of Label)(bl, "lbl_Bit0"))
        ' With BitsEnabled False, a click leaves the value alone.
        Assert.Equal(7, bl.Value)
        f.Close()
    End Sub

    ' The small buttons swap to their hover picture and back; a click still arrives.
    <Fact>
    Public Sub Hover_buttons_swap_pictures_and_click()
        Dim buttons As Control() = {New AutoSetupArrow With {.ArrowDirection = AutoSetupArrow.ArrowType.INCREASE}, New AutoSetupCheckmark, New frmVOUTButton,
                                    New waveform1055Button With {.ButtonType = waveform1055Button.ButtonTypes.DECREASE}, New WinNaviArrow, New addlSettingsBar}
        Dim f = Host(buttons)
        Dim clicks = 0
        For Each b In buttons
            ' The buttons are spaced 100 px apart, so none covers another on the host form.
            b.Left = Array.IndexOf(buttons, b) * 100
            AddHandler b.Click, Sub(s, e) clicks += 1
            ' A leave first puts each button in its idle picture, the baseline for the enter and
            ' leave checks.
            Raise(b, "OnMouseLeave", EventArgs.Empty)
            Dim idle = b.BackgroundImage
            Raise(b, "OnMouseEnter", EventArgs.Empty)
            Assert.NotNull(b.BackgroundImage)
            Assert.NotSame(idle, b.BackgroundImage)
            Dim hover = b.BackgroundImage
            Raise(b, "OnMouseLeave", EventArgs.Empty)
            Assert.NotSame(hover, b.BackgroundImage)
            Click(b)
        Next
        ' Every button still delivers its Click after the picture swaps.
        Assert.Equal(buttons.Length, clicks)
        f.Close()
    End Sub
End Class

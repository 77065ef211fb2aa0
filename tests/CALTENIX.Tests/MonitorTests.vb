Imports CALTENIX
Imports CALTENIX.My
Imports PRIRORIO10xx_GUI

' The Monitor window and the Flags and Readings window it opens, as a click on the structure
' navigator opens them, with the stand-in's chip and in Simulation Mode; then the first-flag and
' limit rules that window rests on.
Public Class MonitorTests
    Inherits ProgramRun

    ''' <summary>
    ''' Raises the protected Control.OnClick through reflection, so Click handlers run on labels and
    ''' custom controls that have no PerformClick, and run whether or not the form is shown.
    ''' </summary>
    Private Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Function Child(ByVal kind As String) As Form
        ' Matches an MDI child of the main form by the end of its title, the device address
        ' followed by "h: " and the window kind; returns Nothing when no such window is open,
        ' which the closing checks rely on.
        Return MyProject.Forms.frm_Main.MdiChildren.FirstOrDefault(Function(f) f.Text.EndsWith("h: " & kind))
    End Function

    Private Shared Function Lamp(ByVal b As indicatorBlock, ByVal j As Integer) As indicator
        ' Takes the j-th control of the block in Controls order and casts it, so lamp indices
        ' follow the order the block adds its indicators, and CType throws if that control is not
        ' an indicator.
        Return CType(b.Controls(j), indicator)
    End Function

    <Fact>
    Public Sub Flags_and_Readings_polls_bars_and_lamps_for_the_Monitor_device()
        ' Saves what Reg_Value holds for device 0 at every register this test writes, so the loop
        ' at the end can put them back and later tests start from the same values.
        Dim regs As Integer() = {0, 3, 4, &H10, &H17, &H2E, &H40}
        Dim keep As Integer() = regs.Select(Function(r) Reg_Value(r, 0)).ToArray()
        For Each chips In {"50", ""}
            Rescan(chips)
            ' The I2C arguments are device, register, "W" or "R", high bit, low bit and value, so
            ' 2559 goes into bits 15..4 of register 17h.
            I2C(0, &H40, "W", 5, 0, 20)
            I2C(0, &H2E, "W", 6, 0, 20)
            I2C(0, &H0, "W", 7, 0, &H81)
            I2C(0, &H3, "W", 7, 0, &H1)
            I2C(0, &H4, "W", 7, 0, &H40)
            I2C(0, &H17, "W", 15, 4, 2559)
            ' The navigator label opens the Monitor hub; the hub's buttons then open Scope and
            ' Flags and Readings as further MDI children.
            Click(MyProject.Forms.frm_Struct_Navi.lbl_monitor)
            Dim hub As frm_Monitor_Main = Child("Monitor")
            Click(hub.btn_Scope)
            Assert.Equal("0", Child("Scope").Name)
            Click(hub.btn_Indicators)
            Dim w As frm_IndFlags = Child("Flags and Readings")
            ' The window fills its lamps from a poll, not at once; Pump processes messages for up
            ' to 20 s until lamp 0 turns green, and the assertions after it fail if it never does.
            Pump(Function() Lamp(w.IndicatorBlock1, 0).State = indicator.indicatorState.green)
            Assert.Equal({12.0F, 18.0F, 70.0F, 50.0F}, {CSng(Math.Round(w.IndicatedBarAnnotated4.MeasurementValue)), w.IndicatedBarAnnotated4.MaxValue, w.IndicatedBarAnnotated11.HighLimitValue, w.IndicatedBarAnnotated11.LowLimitValue})
            Assert.Equal({True, False, True}, {Lamp(w.IndicatorBlock1, 0).State = indicator.indicatorState.green, Lamp(w.IndicatorBlock1, 1).State = indicator.indicatorState.green, Lamp(w.IndicatorBlock4, 7).State = indicator.indicatorState.green})
            ' Latched flags come from 04h-07h when LF is pressed.
            w.rdbtn_LF.Checked = True
            ' Pump waits for lamp 1 to turn green, and lamp 0 must then be gray, so the lamps now
            ' show a different flag set from the one shown before.
            Click(w.btn_LF)
            Pump(Function() Lamp(w.IndicatorBlock1, 1).State = indicator.indicatorState.green)
            Assert.Equal(indicator.indicatorState.gray, Lamp(w.IndicatorBlock1, 0).State)
            ' First flag code 4 marks CS1 Fast OCP, and no lamp elsewhere.
            I2C(0, &H10, "W", 3, 0, 4)
            ' FirstFlag is checked right after Apply with no Pump, so Apply must set the marks
            ' before it returns.
            Click(w.btn_Apply)
            Assert.True(Lamp(w.IndicatorBlock1, 5).FirstFlag)
            Assert.False(Lamp(w.IndicatorBlock2, 4).FirstFlag)
            ' Resonant mode (40h[5:0] = 63) hides the input voltage, input power and modulation bars.
            w.Exit_button1.PerformClick()
            I2C(0, &H40, "W", 5, 0, 63)
            Click(hub.btn_Indicators)
            w = Child("Flags and Readings")
            Assert.Equal({False, False, False, True}, {w.IndicatedBarAnnotated1.Visible, w.IndicatedBarAnnotated3.Visible, w.IndicatedBarAnnotated11.Visible, w.IndicatedBarAnnotated2.Visible})
            Assert.Equal(33, w.IndicatedBarAnnotated2.Left)
            w.Exit_button1.PerformClick()
            ' Scope and the hub are closed too, so the next pass opens fresh windows; Child then
            ' finds no Monitor window.
            CType(Child("Scope"), frm_Scope).Exit_button1.PerformClick()
            hub.Exit_button1.PerformClick()
            Assert.Null(Child("Monitor"))
        Next
        ' Puts back the saved register values, after both passes.
        For i As Integer = 0 To regs.Length - 1
            Reg_Value(regs(i), 0) = keep(i)
        Next
    End Sub

    ' The values a Scope channel's trace has held, oldest first.
    Private Shared Function Row(ByVal s As frm_Scope, ByVal c As Integer) As Single()
        ' Reads all 120 samples of channel c, drops NaN samples, which have not been filled, and
        ' drops repeats, so Length counts the distinct values the trace has held.
        Return Enumerable.Range(0, 120).Select(Function(k) s.trace(c, k)).Where(Function(v) Not Single.IsNaN(v)).Distinct().ToArray()
    End Function

    <Fact>
    Public Sub Scope_plots_a_reading_and_a_flag_as_the_chip_changes()
        Rescan("50")
        Click(MyProject.Forms.frm_Struct_Navi.lbl_monitor)
        Dim hub As frm_Monitor_Main = Child("Monitor")
        Click(hub.btn_Scope)
        Dim s As frm_Scope = Child("Scope"), title As String = s.Text
        ' VS1 and Flags1 bit 7, "Power Supply".
        s.cmb_Ch1.SelectedIndex = 7
        s.cmb_Ch2.SelectedIndex = 12
        ' Channel 1 starts from flag register 00h = 0, so the trace must later show the change to
        ' 80h.
        I2C(0, &H15, "W", 15, 4, 1024)
        I2C(0, &H0, "W", 7, 0, 0)
        s.btn_Start.PerformClick()
        ' Waits for the first sample of channel 0 before the chip's values change.
        Pump(Function() Row(s, 0).Length = 1)
        I2C(0, &H15, "W", 15, 4, 2559)
        I2C(0, &H0, "W", 7, 0, &H80)
        ' Waits until the newest sample, index 119, of the flag channel reads 1.
        Pump(Function() s.trace(1, 119) = 1)
        Assert.Equal({2, 2}, {Row(s, 0).Length, Row(s, 1).Length})
        ' Channel 0's newest sample must equal VS1_Val(0), the reading the program itself
        ' converted.
        Assert.Equal({VS1_Val(0), 1.0F}, {s.trace(0, 119), s.trace(1, 119)})
        s.cmb_Ch1.SelectedIndex = 0
        ' Picking entry 0 leaves channel 0 with no sample but NaN.
        Assert.Empty(Row(s, 0))
        s.Exit_button1.PerformClick()
        Assert.Null(Child("Scope"))
        ' Closing the Scope also removes its title from the window navigator.
        Assert.False(Navi(title))
        hub.Exit_button1.PerformClick()
    End Sub

    <Fact>
    Public Sub First_flag_code_marks_one_lamp_in_one_block()
        Rescan("50")
        ' Each row holds a first-flag code, then the expected FF_idx for blocks 0..3, where -1
        ' means no lamp in that block; for example, code 3 marks lamp 6 of block 3 and nothing
        ' else.
        For Each c As Integer() In {({0, -1, -1, -1, -1}), ({3, -1, -1, -1, 6}), ({9, -1, -1, 7, -1}), ({13, -1, 0, -1, -1})}
            I2C(0, &H10, "W", 3, 0, c(0))
            Get_Val("First Flag", 0)
            Assert.Equal(c.Skip(1).ToArray(), Enumerable.Range(0, 4).Select(Function(b) CInt(FF_idx(b, 0))).ToArray())
        Next
    End Sub

    <Fact>
    Public Sub Cal_Limits_turns_the_limit_registers_into_bar_limits()
        Rescan("50")
        I2C(0, &H33, "W", 7, 3, 31)
        I2C(0, &H32, "W", 7, 3, 31)
        I2C(0, &H34, "W", 6, 0, 127)
        I2C(0, &H22, "W", 4, 0, 16)
        I2C(0, &H26, "W", 7, 0, 127)
        I2C(0, &H2E, "W", 6, 0, 30)
        For Each range In {0, 1}
            ' Bit 5 of 27h is the CS2 range; the loop runs range 0, then range 1, and only the CS2
            ' figure changes between passes, from 31.25 to 62.5.
            I2C(0, &H27, "W", 5, 5, range)
            Cal_Limits(0)
            ' OVP limits are offset by 89 (31 gives 1.5 x 12 V); UVP stops at 81; the CS2 gain
            ' halves on the 120 mV range.
            Assert.Equal({18.0F, 18.0F, 12.15F, 8.0F, 31.25F * (range + 1), 80.0F, 50.0F},
                         {OPV_Nom(1, 0), VS1_Nom(1, 0), VS1_Nom(2, 0), IPI_Nom(1, 0), OPI_Nom(1, 0), Mod_Nom(1, 0), Mod_Nom(2, 0)})
        Next
    End Sub
End Class

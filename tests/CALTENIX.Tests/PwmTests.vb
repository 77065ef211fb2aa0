Imports CALTENIX
Imports CALTENIX.My

' The PWM & SR Settings windows as Open_Window opens them for the Setup window (fixed frequency,
' or resonant when 40h[5:0] = 63), with the stand-in's chip and in Simulation Mode; then the
' time/register conversions they rest on.
Public Class PwmTests
    Inherits ProgramRun

    Private Shared ReadOnly regs As Integer() = Enumerable.Range(&H28, 1).Concat({&H2E, &H3F, &H40}).Concat(Enumerable.Range(&H41, 29)).Concat(Enumerable.Range(&H76, 4)).Concat({&H7F}).ToArray()

    Private Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Function Child(Of T As Form)() As T
        Return MyProject.Forms.frm_Main.MdiChildren.OfType(Of T)().FirstOrDefault()
    End Function

    Private Shared Function Reg(ByVal r As Integer) As Integer
        Dim v As Integer
        I2C(0, r, "R", 7, 0, v)
        Return v
    End Function

    Private Shared Sub SetRegs(ByVal values As Integer(,))
        For i As Integer = 0 To values.GetUpperBound(0)
            I2C(0, values(i, 0), "W", 7, 0, values(i, 1))
        Next
    End Sub

    <Fact>
    Public Sub Fixed_PWM_window_shows_edits_and_applies_the_device_settings()
        For Each chips In {"50", ""}
            Rescan(chips)
            Dim keep As Integer() = regs.Select(AddressOf Reg).ToArray()
            For Each r In regs.Skip(4)
                I2C(0, r, "W", 7, 0, 0)
            Next
            ' 111.6 kHz and AUX 111.6 kHz with pulse skipping, full bridge with ModH 5; OUTA rises at
            ' 1 us (negative modulation, positive VSB) and falls at 4 us; AUX falls at 2 us; SR2
            ' disabled; SR delay 35 ns.
            SetRegs({{&H40, 20}, {&H3F, &H94}, {&H2E, &H85}, {&H41, &HC}, {&H42, &H8C}, {&H43, &H32}, {&H5B, &H19}, {&H5D, &H40}, {&H76, &H80}, {&H79, 7}})
            Open_Window("PWM SR", 0)
            Dim w As frm_PWM = Child(Of frm_PWM)()
            Dim g = w.Pwm_general1
            Assert.Equal({20, 20, 5, 7}, Enumerable.Range(0, 4).Select(Function(i) CInt(g.get_dropdown(i))).ToArray())
            Assert.Equal({True, True, True, False}, Enumerable.Range(0, 4).Select(Function(i) g.Check(i)).ToArray())
            Assert.Equal({1.0F, 4.0F, 2.0F}, {w.Waveform_block1.get_TR(0), w.Waveform_block1.get_TF(0), w.Waveform_settings1.TF})
            Assert.Equal({-1, 1}, {w.Waveform_block1.ModRise(0), w.Waveform_block1.VSBRise(0)})
            Assert.Equal({True, True, False}, {w.Modulation_Block1.TRneg(0), w.VsB_Block1.VSRpos(0), w.Waveform_block1.getWave(5).Enabled})
            Assert.Equal(SystemColors.HotTrack, w.Apply.OriginalButtonColor)

            ' The user's edits: an edge, the SR delay, the frequency (edges keep their place in the
            ' period), modulation of OUTC's fall and the AUX rise, a VSB box, Regulate with AUX and
            ' the Set Edges copy, which keeps OUTA's negative modulation.
            CType(w.Waveform_block1.getWave(1).Controls("TimeFall"), NumericUpDown).Value = 2.5D
            g.set_initial(3, 12)
            g.set_initial(0, 32)
            w.Modulation_Block1.TFpos(2) = True
            w.Modulation_settings1.set_TRneg(True)
            w.VsB_Block1.VSFneg(0) = True
            g.Check(3) = True
            w.Button1.PerformClick()
            CType(w.Waveform_copy1.Controls(0).Controls("CopyButton"), Button).PerformClick()
            Assert.Equal(4.0F * SF_Conversion(20, 0) / SF_Conversion(32, 0), OUTA_T(1, 0), 3)
            Assert.Equal(Color.Maroon, w.Apply.OriginalButtonColor)
            Click(w.Apply)
            Assert.Equal(SystemColors.HotTrack, w.Apply.OriginalButtonColor)
            If chips <> "" Then
                ' With no chip answering, the edit stays pending.
                g.set_initial(3, 13)
                Device_Address(0, 2) = &H51
                Click(w.Apply)
                Device_Address(0, 2) = &H50
                Assert.Equal(Color.Maroon, w.Apply.OriginalButtonColor)
                g.set_initial(3, 12)
                Click(w.Apply)
            End If
            ' 195.3 kHz, SR delay 60 ns, OUTA fall 2.286 us = 457 x 5 ns (1C9h), OUTB fall 1.429
            ' us = 286 (11Eh), OUTA rise 0.571 us = 114 (72h) still modulated negative, OUTC fall
            ' modulated positive, AUX rise negative, Regulate with AUX, OUTA fall VSB negative, Go PWM.
            Assert.Equal({32, 12, &H1C, &H90, &H11, &HE0, 7, &H2C, 8, &HC, 2, &HB0, 6}, {Reg(&H40), Reg(&H79), Reg(&H43), Reg(&H44), Reg(&H47), Reg(&H48), Reg(&H41), Reg(&H42), Reg(&H4C), Reg(&H5A), Reg(&H5C) And 2, Reg(&H76), Reg(&H7F)})

            ' The recommended preset, with nothing pending asks nothing; then Reset back to the device.
            Dim box As Timer = Answer("No")
            g.RadioCheck(1) = True
            Assert.True(box.Enabled)
            box.Stop()
            Assert.Equal({17, 16}, {CInt(g.get_dropdown(0)), CInt(g.get_dropdown(1))})
            Assert.Equal({4.8F, 1}, {w.Waveform_block1.get_TF(0), w.Waveform_block1.ModFall(1)})
            Assert.False(w.Waveform_settings1.Enabled)
            Assert.Equal(Color.Maroon, w.Apply.OriginalButtonColor)
            Click(w.Reset)
            Assert.Equal({32, 12}, {CInt(g.get_dropdown(0)), CInt(g.get_dropdown(3))})
            Assert.Equal(SystemColors.HotTrack, w.Apply.OriginalButtonColor)
            w.Exit_button1.PerformClick()
            Assert.Null(Child(Of frm_PWM)())
            For i As Integer = 0 To regs.Length - 1
                I2C(0, regs(i), "W", 7, 0, keep(i))
            Next
        Next
    End Sub

    <Fact>
    Public Sub Resonant_PWM_window_shows_edits_and_applies_the_device_settings()
        For Each chips In {"50", ""}
            Rescan(chips)
            Dim keep As Integer() = regs.Select(AddressOf Reg).ToArray()
            For Each r In regs.Skip(4)
                I2C(0, r, "W", 7, 0, 0)
            Next
            ' Resonant mode; 100 kHz maximum, 50 kHz minimum; OUTA delays 50 ns and 100 ns; AUX
            ' disabled; burst mode on with threshold 5.
            SetRegs({{&H40, 63}, {&H3F, 20}, {&H46, 125}, {&H42, 250}, {&H41, 10}, {&H43, 20}, {&H5D, &H80}, {&H4A, &H45}})
            Get_Val("Res_Mode", 0)
            Open_Window(IIf(Res_Mode(0), "PWM SR Res", "PWM SR"), 0)
            Dim w As frm_PWM_Res = Child(Of frm_PWM_Res)()
            Assert.Equal({124, 249, 4}, {w.cmb_MXFreq.SelectedIndex, w.cmb_MNFreq.SelectedIndex, w.cmb_BM.SelectedIndex})
            Assert.Equal({"DR = 50 ns", "DF = 100 ns", "DR = 160 ns"}, {w.lbl_R1.Text, w.lbl_1F.Text, w.lbl_R5.Text})
            Assert.Equal({True, True, False}, {w.ckbx_DAux.Checked, w.ckbx_BM.Checked, w.ckbx_DA.Checked})

            w.cmb_MXFreq.SelectedIndex = 99
            w.ckbx_DA.Checked = True
            w.ckbx_BMSS.Checked = True
            w.btn_Apply.PerformClick()
            Assert.Equal({100, &H82, &HC5, 6}, {Reg(&H46), Reg(&H5D), Reg(&H4A), Reg(&H7F)})
            If chips <> "" Then
                ' With no chip answering, the edit stays pending, so the preset asks first.
                w.ckbx_BMSS.Checked = False
                Device_Address(0, 2) = &H51
                w.btn_Apply.PerformClick()
                Device_Address(0, 2) = &H50
                Dim box As Timer = Answer("Yes")
                w.rdbtn_ADI.Checked = True
                Assert.False(box.Enabled)
            End If

            ' The recommended preset loads the AUX times at its frequency; Reset reads the device.
            w.rdbtn_ADI.Checked = True
            Assert.Equal({16, 0}, {w.cmb_AuxFreq.SelectedIndex, CInt(w.ckbx_DA.CheckState)})
            Assert.Equal("TF = 4.715 us", w.lbl_7F.Text)
            w.cmb_DeltaT1.SelectedIndex = 13
            w.cmb_DeltaT2.SelectedIndex = 12
            Assert.Equal("4.715 us", w.lbl_deltaT.Text)
            w.btn_Reset.PerformClick()
            Assert.True(w.ckbx_DA.Checked)

            ' Closing with an edit pending, answered "Yes": applied, closed and off the navigator.
            w.ckbx_DA.Checked = False
            Dim title As String = w.Text
            Answer("Yes")
            w.btn_Close.PerformClick()
            Assert.Null(Child(Of frm_PWM_Res)())
            Assert.False(Navi(title))
            Assert.Equal(&H80, Reg(&H5D))

            ' At 2.5 MHz a 635 ns fall delay of OUTA ends past the period: a warning, and reset to 0.
            SetRegs({{&H42, 5}, {&H43, 127}})
            Dim warning As Timer = Answer("OK")
            Open_Window("PWM SR Res", 0)
            w = Child(Of frm_PWM_Res)()
            Assert.Equal({"False", "DF = 0 ns"}, {CStr(warning.Enabled), w.lbl_1F.Text})
            w.btn_Close.PerformClick()
            For i As Integer = 0 To regs.Length - 1
                I2C(0, regs(i), "W", 7, 0, keep(i))
            Next
        Next
    End Sub

    ' A fixed-mode edge time goes out as 12 bits of 5 ns, high byte and the top nibble of the next
    ' register, leaving that register's ModE/ModS bits; it reads back to the same time.
    <Fact>
    Public Sub Edge_time_splits_over_two_registers_and_reads_back()
        Rescan("")
        Dim keep As Integer() = {Reg(&H41), Reg(&H42)}
        I2C(0, &H42, "W", 7, 0, &HC)
        OUTA_T(0, 0) = 1.32F
        Set_Val("OUTA_R", 0)
        Assert.Equal({16, &H8C}, {Reg(&H41), Reg(&H42)})
        OUTA_T(0, 0) = 0
        Get_Val("OUTA_R", 0)
        Assert.Equal(1.32F, OUTA_T(0, 0))
        I2C(0, &H41, "W", 7, 0, keep(0))
        I2C(0, &H42, "W", 7, 0, keep(1))
    End Sub

    ' The resonant delays: type 1 is a signed byte, type 2 counts back, and the SR cases add 160 ns.
    <Fact>
    Public Sub Resonant_delay_conversions_round_trip_with_sign_and_SR_offset()
        Assert.Equal({-30.0F, 50.0F, -50.0F, 160.0F, 110.0F}, {Res_Reg_2_Time_Conversion(250, 1), Res_Reg_2_Time_Conversion(10, 1), Res_Reg_2_Time_Conversion(10, 2), Res_Reg_2_Time_ConversionSR(0, 0), Res_Reg_2_Time_ConversionSR(10, 2)})
        Assert.Equal({250.0F, 10.0F, 10.0F, 0.0F, 10.0F}, {Time_2_Res_Reg_Conversion(-30, 1), Time_2_Res_Reg_Conversion(50, 1), Time_2_Res_Reg_Conversion(-50, 2), Time_2_Res_Reg_ConversionSR(160, 0), Time_2_Res_Reg_ConversionSR(110, 2)})
    End Sub

    ' The frequency lists are indexed by register, so all 55 codes must stay apart at 0.1 kHz; the
    ' modulation step doubles at each frequency band.
    <Fact>
    Public Sub Frequency_codes_are_distinct_and_modulation_steps_follow_the_band()
        Assert.Equal(55, Enumerable.Range(0, 55).Select(Function(k) Math.Round(SF_Conversion(k, 0), 1)).Distinct().Count())
        Assert.Equal({48.8, 97.7, 195.3, 625.0}, {0, 16, 32, 54}.Select(Function(k) Math.Round(AF_Conversion(k), 1)).ToArray())
        Assert.Equal({0.8F, 0.4F, 0.2F, 0.1F}, {96.0F, 97.0F, 195.0F, 390.0F}.Select(Function(f) Mod_Conversion(5, f)).ToArray())
    End Sub
End Class

Imports CALTENIX
Imports CALTENIX.My

' The Setup window's jobs, each opened from the Setup window of the stand-in's chip and of
' Simulation Mode: the window shows what the chip holds, and a change reaches the chip's register.
' Then the rules those windows rest on.
Public Class SetupTests
    Inherits ProgramRun
    ''' <summary>
    ''' Each test runs once with chip "50" answering and once with "", which Rescan puts in
    ''' AARDVARK_CHIPS before it scans.
    ''' </summary>
    Private Shared ReadOnly Modes As String() = {"50", ""}

    ''' <summary>
    ''' Reads bits hi..lo of a register on device 0 and asserts that I2C reported success, so a
    ''' failed read fails the test instead of yielding 0.
    ''' </summary>
    Private Shared Function Field(ByVal regadd As Integer, ByVal hi As Integer, ByVal lo As Integer) As Integer
        Dim x As Integer
        Assert.True(I2C(0, regadd, "R", hi, lo, x))
        Return x
    End Function

    ' As a click on a BELNEVIO button or switch does.
    Private Shared Sub Click(ByVal c As Control)
        ' Reflection reaches the protected OnClick, because these controls have no PerformClick.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Shared Function Win(Of T As Form)(ByVal kind As String) As T
        ' The title is built the way device windows name themselves; for address &H50 it ends in
        ' "-50h: Setup". First throws when no window has that title, so a window that failed to
        ' open fails the test here.
        Dim title As String = ".." & Device_Address(0, 3) & "-" & Hex(Device_Address(0, 2)) & "h: " & kind
        Return MyProject.Forms.frm_Main.MdiChildren.OfType(Of T)().First(Function(f) f.Text = title)
    End Function

    ' Closes the device windows left open (Name = device index), unlocks the trims and opens a new
    ' Setup window.
    Private Shared Function Setup() As frm_Setup_Main
        ' Device windows of index 0 are taken off the navigator with Del_Win and then closed, so
        ' each test reads the registers into newly opened windows.
        For Each f As Form In MyProject.Forms.frm_Main.MdiChildren.Where(Function(c) c.Name = "0")
            MyProject.Forms.frm_Win_Navi.Del_Win(f.Text)
            f.Close()
        Next
        ' The Unlock button is pressed only while Unlock(0) is False.
        If Not Unlock(0) Then MyProject.Forms.frm_Link.btn_Unlock.PerformClick()
        Open_Window("Setup", Global_ID)
        Return Win(Of frm_Setup_Main)("Setup")
    End Function

    ' The settings window that the Setup window's button opens.
    Private Shared Function Open(Of T As Form)(ByVal button As String, ByVal kind As String) As T
        ' Controls(button) finds the Setup panel's button by its Name.
        Click(Setup().rndpnl_Settings.Controls(button))
        Return Win(Of T)(kind)
    End Function

    <Fact>
    Public Sub Board_overview_shows_the_board_and_an_edit_recalculates_the_nominals()
        For Each chips In Modes
            Rescan(chips)
            ' The board drawing must show the Board table's input voltage, primary side and both
            ' resistances.
            Dim brd = Setup().brd_Topology
            Assert.Equal({Board(0, 0), Board(1, 0), Board(5, 0), Board(6, 0)}, {brd.InputVoltage, brd.PrimarySide, brd.Resistance(0), brd.Resistance(1)})
            ' Primary turns 4 -> 8 as the transformer's popup enters them.
            Dim tr As BELNEVIO.transformer_clickable = brd.Controls("Transformer_clickable1")
            tr.popup.set_Value(0, 8)
            Assert.Equal(8.0F, Board(1, 0))
            ' The edit recalculates the input-voltage nominal from the divider Board(33) and
            ' Board(34), the new 8 turns and Board(2).
            Assert.Equal(CSng((Board(33, 0) + Board(34, 0)) / Board(34, 0) * 8 / Board(2, 0)), IPV_Nom(0, 0))
            ' Puts the 4 turns back, so the next pass and later tests see the same board.
            tr.popup.set_Value(0, 4)
        Next
    End Sub

    <Fact>
    Public Sub PWM_button_opens_the_window_of_the_chips_mode()
        For Each chips In Modes
            Rescan(chips)
            ' 40h[5:0] = 63 selects resonant mode, so the PWM button must open the resonant
            ' window.
            I2C(0, &H40, "W", 5, 0, 63)
            ' Resonant edges all 0, which the resonant window takes as valid settings.
            For r As Integer = &H41 To &H58
                I2C(0, r, "W", 7, 0, 0)
            Next
            Assert.IsType(Of frm_PWM_Res)(Open(Of Form)("btn_PWMSettings", "PWM & SR Settings (Res)"))
            ' Code &H14 (20) is a fixed frequency, so the same button now opens the fixed-mode
            ' window.
            I2C(0, &H40, "W", 5, 0, &H14)
            Assert.IsType(Of frm_PWM)(Open(Of Form)("btn_PWMSettings", "PWM & SR Settings"))
        Next
    End Sub

    <Fact>
    Public Sub Voltage_Settings_show_and_write_the_limits_and_auto_trim_VS1_VS2()
        For Each chips In Modes
            Rescan(chips)
            ' 33h[7:3] = 12 must appear as index 12 of the VS3 OVP list.
            I2C(0, &H33, "W", 7, 3, 12)
            ' OVS 0 and zero readings: both trims are on target at trim 0.
            I2C(0, &H31, "W", 7, 0, 0)
            I2C(0, &H15, "W", 15, 4, 0)
            I2C(0, &H16, "W", 15, 4, 0)
            ' The trim controls center on 128, so 39h = 5 shows as 133; 38h = 133 must show as
            ' 122.
            I2C(0, &H39, "W", 7, 0, 5)
            I2C(0, &H38, "W", 7, 0, 133)
            Dim w = Open(Of frm_Voltage_Settings)("btn_VoltageSettings", "Voltage Settings")
            Assert.Equal({12, 128 + 5, 128 - 6}, {w.cmbx_VS3OVPLimit.SelectedIndex, w.trmckt_VS2.value(0), w.trmckt_VS1.value(0)})
            ' Choosing an entry writes 37h[5:0] at once, with no Apply, and moves the matching
            ' popup to the same index.
            w.cmbx_VS1FastOVPLimit.SelectedIndex = 40
            Assert.Equal({40, 40}, {Field(&H37, 5, 0), w.cmp_VS1FastOVPLimit.popup.index})
            ' And the other way: each VS1 limit popup moves its combo.
            w.Opamp_Popup3.popup.set_drop(3)
            w.cmp_VS1AccurateOVPLimit.popup.set_drop(4)
            w.cmp_VS1FastOVPLimit.popup.set_drop(5)
            Assert.Equal({3, 4, 5}, {w.cmbx_VS1UVPLimit.SelectedIndex, w.cmbx_VS1AccurateOVPLimit.SelectedIndex, w.cmbx_VS1FastOVPLimit.SelectedIndex})
            ' The first click opens the auto-trim panel and the second starts it; Pump waits for
            ' the completion text, and the register checks catch a trim that did not finish.
            Click(w.btn_OpenAutoTrimVS1AndVS2)
            Click(w.btn_AutoTrimVS1AndVS2)
            Pump(Function() w.lbl_AutoTrimVS1andVS2Progress.Text = "Auto Trim complete!")
            Assert.Equal({0, 0}, {Field(&H39, 7, 0), Field(&H38, 7, 0)})
        Next
    End Sub

    <Fact>
    Public Sub CS1_Settings_show_and_write_and_auto_trim_to_the_entered_current()
        For Each chips In Modes
            Rescan(chips)
            ' 22h[4:0] = 7 gives OCP index 7, and 21h = 9 shows as 128 + 9 on the trim control.
            I2C(0, &H22, "W", 4, 0, 7)
            I2C(0, &H21, "W", 7, 0, 9)
            I2C(0, &H13, "W", 15, 4, 2000)
            I2C(0, &H28, "W", 6, 3, 9)
            Dim w = Open(Of frm_CS1)("btn_CS1Settings", "CS1 Settings")
            Assert.Equal({7, 128 + 9, 1, 1}, {w.cmp_OCPLimit.index, w.trimckt_CS1.value(0), w.sw_VSBEnable.Get_State, w.sw_VSB2Enable.Get_State})
            w.bx_CS1FastBlanking.set_drop(0, 5)
            ' The blanking drop writes 22h[7:5] and leaves the OCP code 7 in 22h[4:0].
            Assert.Equal({5, 7}, {Field(&H22, 7, 5), Field(&H22, 4, 0)})
            ' The current read at trim 0 is entered, so the search ends at once.
            Get_Val("CS1", 0)
            ' The "R" format under the invariant culture gives text that parses back to the same
            ' Single.
            w.txtbx_InputCurrent.Text = IPI_Val(0).ToString("R", Globalization.CultureInfo.InvariantCulture)
            Click(w.btn_OpenAutoTrimCS1)
            Click(w.btn_AutoTrimCS1)
            Pump(Function() w.lbl_AutoTrimCS1Progress.Text = "Auto Trim complete!")
            Assert.Equal(0, Field(&H21, 7, 0))
        Next
    End Sub

    <Fact>
    Public Sub CS2_Settings_auto_trim_in_two_steps_and_the_range_rebuilds_the_amperes()
        For Each chips In Modes
            Rescan(chips)
            ' 27h[5] = 0 selects the 60 mV CS2 range.
            I2C(0, &H27, "W", 5, 5, 0)
            ' The 60 mV nominal code: the offset search ends at once.
            I2C(0, &H18, "W", 15, 4, 208)
            I2C(0, &H24, "W", 6, 0, 9)
            I2C(0, &H26, "W", 7, 0, 100)
            Dim w = Open(Of frm_CS2)("btn_CS2Settings", "CS2 Settings")
            Assert.Equal({0, 100, 64 + 9}, {w.bx_CS2Range.index(0), w.cmp_CS2AccurateOCPLimit.index, w.trmckt_CS2.value(0)})
            Click(w.btn_OpenAutoTrimCS2)
            ' Step 1, at zero current, runs first; the second group appears only once it has
            ' finished.
            Click(w.btn_AutoTrimApplyZeroCurrentDone)
            Pump(Function() w.grpbx_Step2.Visible)
            ' 208 x 60 mV / 4096 over the board's 1 mOhm shunt.
            w.txtbx_LoadCurrent.Text = "3.046875"
            Click(w.btn_AutoTrimCS2)
            Pump(Function() w.lbl_AutoTrimCS2Progress.Text = "Auto Trim complete!")
            ' Trimming ends with the offset trim 24h[6:0] at 0 and the gain trim 25h at 102.
            Assert.Equal({0, 102}, {Field(&H24, 6, 0), Field(&H25, 7, 0)})
            Dim ccm As String = w.bx_ConstantCurrentMode.setTexts(2)
            ' Switching the range writes 27h[5] at once and rebuilds the constant-current texts,
            ' which must now match CS2CCM_Conversion(100, 0) for range 1.
            w.bx_CS2Range.set_drop(0, 1)
            Assert.Equal(1, Field(&H27, 5, 5))
            Assert.NotEqual(ccm, w.bx_ConstantCurrentMode.setTexts(2))
            Assert.Equal(CS2CCM_Conversion(100, 0), w.bx_ConstantCurrentMode.setTexts(2))
        Next
    End Sub

    <Fact>
    Public Sub OrFET_Settings_show_and_write()
        For Each chips In Modes
            Rescan(chips)
            I2C(0, &H30, "W", 4, 2, 3)
            I2C(0, &H2D, "W", 1, 1, 0)
            Dim w = Open(Of frm_OrFET)("btn_OrFETSettings", "OrFET Settings")
            Assert.Equal({3, 0}, {w.cmp_ReverseVoltageThreshold.index, w.sw_GatePolarity.Get_State})
            ' The polarity switch turns 2Dh[1] from 0 to 1, and the threshold 1 lands in 30h[6:5]
            ' while 30h[4:2] keeps 3.
            Click(w.sw_GatePolarity)
            w.cmp_OrFETEnableThreshold.set_initCurr(1)
            Assert.Equal({1, 1, 3}, {Field(&H2D, 1, 1), Field(&H30, 6, 5), Field(&H30, 4, 2)})
        Next
    End Sub

    <Fact>
    Public Sub Share_Bus_Settings_show_and_write()
        For Each chips In Modes
            Rescan(chips)
            I2C(0, &H29, "W", 2, 0, 5)
            I2C(0, &HD, "W", 7, 7, 1)
            Dim w = Open(Of frm_Share)("btn_ShareSettings", "Share Bus Settings")
            Assert.Equal({5, 1}, {w.bx_ShareGain.index(0), w.bx_ShareFlagTimingAction.popup.index(0)})
            w.bx_ShareMSD.set_drop(0, 9)
            w.bx_ShareFlagTimingAction.popup.set_drop(1, 6)
            ' The last two fields check that writing 2Ah and 0Dh[6:4] left 0Dh[7] at 1 and
            ' 29h[2:0] at 5.
            Assert.Equal({9, 6, 1, 5}, {Field(&H2A, 3, 0), Field(&HD, 6, 4), Field(&HD, 7, 7), Field(&H29, 2, 0)})
        Next
    End Sub

    <Fact>
    Public Sub Flag_Settings_show_and_write()
        For Each chips In Modes
            Rescan(chips)
            ' 0Fh = &H81 gives states 1, 0 and 1 for boxes 0, 1 and 7; setting box 2 makes &H85,
            ' that is &H81 Or &H04.
            I2C(0, &HF, "W", 7, 0, &H81)
            I2C(0, &HE, "W", 7, 0, 2)
            Dim w = Open(Of frm_Flags)("btn_FlagSettings", "Flag Settings")
            Assert.Equal({2, 1, 0, 1}, {w.bx_PSRE.index(0), w.multichbx_DisableF.getState(0), w.multichbx_DisableF.getState(1), w.multichbx_DisableF.getState(7)})
            w.multichbx_DisableF.setState(2, 1)
            w.multichbx_VDDVCORE.setState(1, 1)
            ' Setting box 1 of VDD/VCORE adds &H40 to the 2 already in 0Eh, giving &H42.
            Assert.Equal({&H85, &H42}, {Field(&HF, 7, 0), Field(&HE, 7, 0)})
        Next
    End Sub

    <Fact>
    Public Sub General_Settings_show_and_write_and_open_PGOOD()
        For Each chips In Modes
            Rescan(chips)
            I2C(0, &H2C, "W", 7, 6, 3)
            I2C(0, &H2F, "W", 7, 0, 40)
            Dim w = Open(Of frm_General)("btn_GeneralSettings", "General Settings")
            ' 2Ch[7:6] = 3 arrives as the switch's args, and 2Fh = 40 as the OTP index;
            ' set_initCurr(100) then writes 100 to 2Fh.
            Assert.Equal({3, 40}, {CInt(w.sw_PSonType.args), w.cmp_OTPThreshold.index})
            w.cmp_OTPThreshold.set_initCurr(100)
            Assert.Equal(100, Field(&H2F, 7, 0))
            Click(w.btn_PGOODSettings)
            ' Win throws if the PGOOD window did not open.
            Win(Of frm_PGOOD)("PGOOD Settings")
        Next
    End Sub

    <Fact>
    Public Sub PGOOD_Settings_show_and_write()
        For Each chips In Modes
            Rescan(chips)
            I2C(0, &H2D, "W", 3, 3, 0)
            Click(Open(Of frm_General)("btn_GeneralSettings", "General Settings").btn_PGOODSettings)
            Dim p = Win(Of frm_PGOOD)("PGOOD Settings")
            Assert.False(p.chkbx_PGN.Checked)
            ' Checking the box writes 2Dh[3] at once.
            p.chkbx_PGN.Checked = True
            Assert.Equal(1, Field(&H2D, 3, 3))
        Next
    End Sub

    <Fact>
    Public Sub Adaptive_Dead_Time_shows_the_codes_and_Apply_writes_a_dragged_pointer()
        For Each chips In Modes
            Rescan(chips)
            I2C(0, &H70, "W", 7, 0, &H11)
            I2C(0, &H69, "W", 7, 0, &H33)
            I2C(0, &H7F, "W", 7, 0, 0)
            Dim w = Open(Of frm_Adaptive)("btn_AdaptiveSettings", "Adaptive Dead Time Settings")
            ' Code 3 is step 5: (8 - 5) x 2 x 5 ns with scale 1.
            Assert.Equal({5, 30, 2}, {DT(0, 1, 0), DT(0, 0, 0), w.cmb_cycles.SelectedIndex})
            ' A press on the OUTA rising column at step 3.
            Dim down = GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' The press is at x = 303, the OUTA rising column, and y = 34 + 28 × 3; the rows start
            ' at 34 and lie 28 px apart, so this is step 3.
            down.Invoke(w, {New MouseEventArgs(MouseButtons.Left, 1, 303, 34 + 28 * 3, 0)})
            w.btn_Apply.PerformClick()
            ' 69h keeps 5 in its high nibble while its low nibble changes from 3 to 3 again, and
            ' 7Fh, cleared before, reads 6 after Apply.
            Assert.Equal({5, 3, 6}, {Field(&H69, 7, 4), Field(&H69, 3, 0), Field(&H7F, 7, 0)})
            If chips <> "" Then
                ' With no chip answering, the button keeps its picture.
                Dim shown As Image = w.btn_Apply.BackgroundImage
                ' With address &H51 no chip answers; &H50 is put back before the picture is
                ' compared.
                Device_Address(0, 2) = &H51
                w.btn_Apply.PerformClick()
                Device_Address(0, 2) = &H50
                Assert.Same(shown, w.btn_Apply.BackgroundImage)
            End If
            Dim title As String = w.Text
            Click(w.btn_frm_Adaptive_exit)
            ' The exit button disposes the window and takes its title off the navigator.
            Assert.True(w.IsDisposed)
            Assert.False(Navi(title))
        Next
    End Sub

End Class

' The conversion rules the settings windows rest on: each list position is the register code.
Public Class SetupConversionTests
    Inherits ProgramRun

    <Fact>
    Public Sub Dead_time_codes_go_back_to_the_registers_they_came_from()
        ' Pointer steps 1..15 (35 ns down to -35 ns at scale 0); step 8 is 0 ns, register 0.
        For cmb As Integer = 1 To 15
            ' Every pointer step maps to a register code and back unchanged.
            Assert.Equal(cmb, Reg_2_DTCmb(DTCmb_2_Reg(cmb)))
        Next
        ' For example, step 1 goes to register 7 and step 9 to register 9.
        Assert.Equal({7, 0, 9}, {DTCmb_2_Reg(1), DTCmb_2_Reg(8), DTCmb_2_Reg(9)})
    End Sub

    <Fact>
    Public Sub Signed_trims_round_trip_through_their_register_codes()
        Rescan("")
        For Each v In {-128, -1, 0, 127}
            VS2Trim(0) = v
            Set_Val("VS2 Trim", 0)
            ' Setting 99 between the write and the read makes a Get_Val that left the variable
            ' unchanged fail.
            VS2Trim(0) = 99
            Get_Val("VS2 Trim", 0)
            Assert.Equal(v, VS2Trim(0))
        Next
        ' The values tried are the ends of signed 7-bit and then 6-bit ranges, after the 8-bit
        ' ends above.
        For Each v In {-64, -1, 63}
            CS2_O_Trim(0) = v
            Set_Val("CS2 O Trim", 0)
            Get_Val("CS2 O Trim", 0)
            Assert.Equal(v, CS2_O_Trim(0))
        Next
        For Each v In {-32, 31}
            CS2_G_Trim(0) = v
            Set_Val("CS2 G Trim", 0)
            Get_Val("CS2 G Trim", 0)
            Assert.Equal(v, CS2_G_Trim(0))
        Next
    End Sub

    <Fact>
    Public Sub Limit_lists_scale_with_the_board_and_the_CS2_range()
        Rescan("")
        ' Cal_Nom(0) computes the nominals that the limit texts below scale.
        Cal_Nom(0)
        ' 12 V nominal: VS3 OVP code 39 is 160 %, fast OVP code 0 is 80 %, UVP code 64 is 80 %.
        Assert.Equal(" 160%.. 19.2 V", VS3OVP_Conversion(39, 0))
        Assert.StartsWith(" 80%..", VS1FOVP_Conversion(0, 0))
        Assert.Equal(" 80%.. 9.6 V", VS1UVP_Conversion(64, 0))
        ' OVS code 80 is half the nominal in a culture with a decimal comma too.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' The Finally block restores the culture even when the assertion fails, so other tests
        ' keep the culture they started with.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Assert.Equal(" 50%.. 6 V", OVS_Conversion(80, 0))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        ' The 120 mV range doubles every CS2 ampere figure; CCM codes 0..5 share code 5's.
        CS2_Nom(1, 0) = 0
        ' Val reads the ampere figure after the "|" and always takes "." as the decimal point.
        Dim a60 As Single = Val(Split(CS2OCP_Conversion(255, 0), "|")(1))
        Dim ccm As String = CS2CCM_Conversion(0, 0)
        CS2_Nom(1, 0) = 1
        Assert.Equal(2 * a60, Val(Split(CS2OCP_Conversion(255, 0), "|")(1)), 2)
        Assert.NotEqual(ccm, CS2CCM_Conversion(0, 0))
        Assert.Equal(CS2CCM_Conversion(5, 0), CS2CCM_Conversion(0, 0))
        ' Reloads the CS2 range from the device, undoing the two direct settings of CS2_Nom(1, 0).
        Get_Val("CS2 Nom", 0)
    End Sub
End Class

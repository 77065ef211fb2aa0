''' <summary>
''' Edits the timing of a resonant PWM setup for one device window: the rise and fall delays of six
''' outputs plus an AUX output, the switching and AUX frequencies, per-output disable flags and
''' burst mode. All values live in md_Declarations arrays indexed by this form's Name.
''' md_Conversion.Get_Val fills those arrays from the device and Set_Val writes them back. Register
''' delays in ns become edge times in seconds through D_2_T, measured against the MNFreq period;
''' Validate_Time checks them, and they are then mapped to X positions where one period spans 200
''' units starting at 50. Control handlers and Setup_Label set Variable_Change and swap the Apply
''' image; a successful Apply or reload clears both. The frequency combo boxes must be filled before
''' any values are shown, since Win_Setup selects their items by register.
''' </summary>
Public Class frm_PWM_Res
    Private Variable_Change As Boolean       'Indicates if a variable has been changed since the last write operation
    ''' <summary>
    ''' Set by Validate_Time and read by Calculate_T_X right after it, to decide whether the delays
    ''' must be recomputed.
    ''' </summary>
    Private valid_time As Boolean
    ''' <summary>
    ''' Switching period in seconds, 1 / (MNFreq_Val * 1000). It is set only by the cmb_MNFreq
    ''' handler and read by T_2_D and the MXF label, so it stays zero until that combo first selects
    ''' an item.
    ''' </summary>
    Private period As Single

    Private Sub frm_PWM_Res_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Images(1) marks the Apply button as idle, while Images(0) is used wherever changes are
        ' pending.
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(1)
        cmb_DeltaT1.Text = cmb_DeltaT1.Items(0)
        cmb_DeltaT2.Text = cmb_DeltaT2.Items(0)

        ' The frequency lists must exist before any values are loaded, because Win_Setup selects
        ' their items by register value.
        Setup_Fixed_Cmb()

        'Selecting the device settings raises the event that loads the values
        rdbtn_Device.Checked = True
    End Sub
    ''' <summary>
    ''' In both switching-frequency lists, combo item i stands for register i + 1 (registers 1 to
    ''' 255). In the AUX list, item i stands for register i (0 to 54). This is why Win_Setup and the
    ''' handlers add or subtract 1 only for the first two lists.
    ''' </summary>
    Private Sub Setup_Fixed_Cmb()
        Dim ctr_fm As Integer

        cmb_MXFreq.Items.Clear()
        For ctr_fm = 0 To 254
            cmb_MXFreq.Items.Insert(ctr_fm, Math.Round(md_Conversion.Res_Freq_Conversion(ctr_fm + 1), 1))
        Next

        cmb_MNFreq.Items.Clear()
        For ctr_fm = 0 To 254
            cmb_MNFreq.Items.Insert(ctr_fm, Math.Round(md_Conversion.Res_Freq_Conversion(ctr_fm + 1), 1))
        Next

        cmb_AuxFreq.Items.Clear()
        For ctr_fm = 0 To 54
            cmb_AuxFreq.Items.Insert(ctr_fm, Math.Round(md_Conversion.AF_Conversion(ctr_fm), 1))
        Next

    End Sub

    ''' <summary>
    ''' The 63 burst-mode entries depend on MXFreq_Reg, so the list is rebuilt whenever either
    ''' frequency changes. With MXFreq_Reg = 10, entry 0 is BM_Freq_Conversion(161) and entry 62 is
    ''' BM_Freq_Conversion(223).
    ''' </summary>
    Private Sub Setup_BM_Cmb()
        Dim ctr_fm As Integer
        cmb_BM.Items.Clear()
        For ctr_fm = 0 To 62
            cmb_BM.Items.Insert(ctr_fm, Math.Round(md_Conversion.BM_Freq_Conversion(ctr_fm + 1 + md_Declarations.MXFreq_Reg(Name) * 16), 1))     ' * 16 because default clock is MXFreq*16
        Next
        ' Burst_Mode(1) must be between 1 and 63, or the selection throws. Clearing and
        ' reselecting here raises cmb_BM's handler, which marks the settings as changed.
        cmb_BM.SelectedIndex = md_Declarations.Burst_Mode(1, Name) - 1
    End Sub

    ''' <summary>
    ''' Checking the device button reloads the values from the device. Unchecking it loads the fixed
    ''' topology defaults, after offering to write any pending changes first. Cancel runs neither
    ''' branch, so the form keeps its current values.
    ''' </summary>
    Private Sub rdbtn_Device_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtn_Device.CheckedChanged
        If rdbtn_Device.Checked Then
            Get_Values()
        Else
            If Variable_Change = False Then
                Topology_Settings()
            Else
                'Throw up a warning to apply changes
                Select Case MessageBox.Show("The settings you have changed have not been applied to the GUI, Apply Settings now?", "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Case Windows.Forms.DialogResult.Yes
                        Apply_Changes()
                        Topology_Settings()
                    Case Windows.Forms.DialogResult.No
                        Topology_Settings()
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets Full_Bridge and a fixed set of modes, frequencies, disable flags and edge times, then
    ''' redraws. The MXFreq and MNFreq registers and the Res_PWM_D delays are left as they are, so
    ''' the redraw uses the last loaded ones. Because Win_Setup passes through Setup_Label, the
    ''' defaults show as pending changes until applied.
    ''' </summary>
    Public Sub Topology_Settings()
        md_Declarations.Full_Bridge(Name) = True
        md_Declarations.ModH(1, Name) = 4
        md_Declarations.ModL(1, Name) = 0
        md_Declarations.SwitchFreq_Reg(Name) = 17
        ' Each _Val is derived from its matching _Reg through the same conversion the combo
        ' handlers use, so the register and value pair agree.
        md_Declarations.SwitchFreq_Val(Name) = md_Conversion.SF_Conversion(17, Name)
        md_Declarations.AuxFreq_Reg(Name) = 16
        md_Declarations.AuxFreq_Val(Name) = md_Conversion.AF_Conversion(16)

        md_Declarations.PWMD(0, Name) = False
        md_Declarations.PWMD(1, Name) = False
        md_Declarations.PWMD(2, Name) = False
        md_Declarations.PWMD(3, Name) = False
        md_Declarations.PWMD(4, Name) = False
        md_Declarations.PWMD(5, Name) = False
        md_Declarations.PWMD(6, Name) = True

        md_Declarations.ModE(0, Name) = False
        md_Declarations.ModE(1, Name) = False
        md_Declarations.ModE(2, Name) = False
        md_Declarations.ModE(3, Name) = True
        md_Declarations.ModE(4, Name) = False
        md_Declarations.ModE(5, Name) = False
        md_Declarations.ModE(6, Name) = False
        md_Declarations.ModE(7, Name) = True
        md_Declarations.ModE(8, Name) = True
        md_Declarations.ModE(9, Name) = False
        md_Declarations.ModE(10, Name) = True
        md_Declarations.ModE(11, Name) = False
        md_Declarations.ModE(12, Name) = False
        md_Declarations.ModE(13, Name) = False

        md_Declarations.ModS(0, Name) = False
        md_Declarations.ModS(1, Name) = False
        md_Declarations.ModS(2, Name) = False
        md_Declarations.ModS(3, Name) = False
        md_Declarations.ModS(4, Name) = False
        md_Declarations.ModS(5, Name) = False
        md_Declarations.ModS(6, Name) = False
        md_Declarations.ModS(7, Name) = False
        md_Declarations.ModS(8, Name) = False
        md_Declarations.ModS(9, Name) = False
        md_Declarations.ModS(10, Name) = False
        md_Declarations.ModS(11, Name) = False
        md_Declarations.ModS(12, Name) = False
        md_Declarations.ModS(13, Name) = False

        md_Declarations.OUTA_T(0, Name) = 0
        md_Declarations.OUTA_T(1, Name) = 4.8

        md_Declarations.OUTB_T(0, Name) = 0
        md_Declarations.OUTB_T(1, Name) = 2.48

        md_Declarations.OUTC_T(0, Name) = 4.96
        md_Declarations.OUTC_T(1, Name) = 9.76

        md_Declarations.OUTD_T(0, Name) = 4.96
        md_Declarations.OUTD_T(1, Name) = 7.44

        md_Declarations.SR1_T(0, Name) = 2.64
        md_Declarations.SR1_T(1, Name) = 9.76

        md_Declarations.SR2_T(0, Name) = 7.6
        md_Declarations.SR2_T(1, Name) = 4.8

        ' Index 0 is the rise time shown as TR and index 1 is the fall time shown as TF, both in
        ' microseconds. Win_Setup turns these into OUTAUX_X.
        md_Declarations.OUTAUX_T(0, Name) = 0
        md_Declarations.OUTAUX_T(1, Name) = 4.715

        Win_Setup()
    End Sub
    ''' <summary>
    ''' Reads each named value from the device in a fixed order: the frequencies first, then the
    ''' rise and fall of each output, then PWMD and burst mode. On the first failed read the method
    ''' exits before Win_Setup. Values read so far stay in the arrays, but the controls are not
    ''' redrawn and Variable_Change keeps its state.
    ''' </summary>
    Private Sub Get_Values()
        If md_Conversion.Get_Val("MXFreq", Name) = False Then Exit Sub
        If md_Conversion.Get_Val("MNFreq", Name) = False Then Exit Sub
        If md_Conversion.Get_Val("AuxFreq", Name) = False Then Exit Sub

        If md_Conversion.Get_Val("ROUTA_R", Name) = False Then Exit Sub
        If md_Conversion.Get_Val("ROUTA_F", Name) = False Then Exit Sub

        If md_Conversion.Get_Val("ROUTB_R", Name) = False Then Exit Sub
        If md_Conversion.Get_Val("ROUTB_F", Name) = False Then Exit Sub

        If md_Conversion.Get_Val("ROUTC_R", Name) = False Then Exit Sub
        If md_Conversion.Get_Val("ROUTC_F", Name) = False Then Exit Sub

        If md_Conversion.Get_Val("ROUTD_R", Name) = False Then Exit Sub
        If md_Conversion.Get_Val("ROUTD_F", Name) = False Then Exit Sub

        If md_Conversion.Get_Val("RSR1_R", Name) = False Then Exit Sub
        If md_Conversion.Get_Val("RSR1_F", Name) = False Then Exit Sub

        If md_Conversion.Get_Val("RSR2_R", Name) = False Then Exit Sub
        If md_Conversion.Get_Val("RSR2_F", Name) = False Then Exit Sub

        If md_Conversion.Get_Val("OUTAUX_R", Name) = False Then Exit Sub
        If md_Conversion.Get_Val("OUTAUX_F", Name) = False Then Exit Sub

        If md_Conversion.Get_Val("PWMD", Name) = False Then Exit Sub
        If md_Conversion.Get_Val("Burst Mode", Name) = False Then Exit Sub

        Win_Setup()

        ' Cleared after Win_Setup, because redrawing labels and setting the check boxes marks the
        ' form as changed.
        Variable_Change = False
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(1)

    End Sub

    Private Sub Win_Setup()
        ' OUTAUX_X is computed from the current times before the AUX combo is set. If that
        ' selection then changes, its handler rebuilds OUTAUX_T from these positions. With
        ' AuxFreq_Val = 100, a time of 4.715 us gives X = 144.3.
        md_Declarations.OUTAUX_X(0, Name) = AuxTime_2_X(md_Declarations.OUTAUX_T(0, Name))
        md_Declarations.OUTAUX_X(1, Name) = AuxTime_2_X(md_Declarations.OUTAUX_T(1, Name))

        cmb_AuxFreq.Text = cmb_AuxFreq.Items(md_Declarations.AuxFreq_Reg(Name))
        ' Setting Text to a different item raises that combo's handler, which stores the register
        ' again, rebuilds the burst list and recomputes the edges.
        cmb_MXFreq.Text = cmb_MXFreq.Items(md_Declarations.MXFreq_Reg(Name) - 1)
        cmb_MNFreq.Text = cmb_MNFreq.Items(md_Declarations.MNFreq_Reg(Name) - 1)

        ' Needed even after those handlers, because a combo whose selection does not change raises
        ' no event.
        Calculate_T_X()

        Setup_Waves("OUTA")
        Setup_Waves("OUTB")
        Setup_Waves("OUTC")
        Setup_Waves("OUTD")
        Setup_Waves("SR1")
        Setup_Waves("SR2")
        Setup_Waves("OUTAUX")

        ' Setting Checked raises each check box handler, which stores the same value back into
        ' PWMD and marks the form as changed.
        ckbx_DA.Checked = md_Declarations.PWMD(0, Name)
        ckbx_DB.Checked = md_Declarations.PWMD(1, Name)
        ckbx_DC.Checked = md_Declarations.PWMD(2, Name)
        ckbx_DD.Checked = md_Declarations.PWMD(3, Name)
        ckbx_D1.Checked = md_Declarations.PWMD(4, Name)
        ckbx_D2.Checked = md_Declarations.PWMD(5, Name)
        ckbx_DAux.Checked = md_Declarations.PWMD(6, Name)

        ' Burst_Mode(0) and Burst_Mode(2) hold 1 for on, and any other value shows as unchecked.
        ' The BMSS box is enabled only while burst mode is checked.
        ckbx_BM.Checked = IIf(md_Declarations.Burst_Mode(0, Name) = 1, True, False)
        ckbx_BMSS.Enabled = ckbx_BM.Checked
        ckbx_BMSS.Checked = IIf(md_Declarations.Burst_Mode(2, Name) = 1, True, False)
    End Sub

    ''' <summary>
    ''' One AUX period of 1000 / AuxFreq_Val us spans 200 units starting at 50, and times past the
    ''' period are clamped to it. At AuxFreq_Val = 100 (a 10 us period), a time of 20 us becomes 10
    ''' and gives 10 * 200 * 100 / 1000 + 50 = 250.
    ''' </summary>
    Public Function AuxTime_2_X(ByVal time As Single) As Single
        If time > 1000 / md_Declarations.AuxFreq_Val(Name) Then time = 1000 / md_Declarations.AuxFreq_Val(Name)
        'Converts a single value delay time (in us) to an X co-ordinate (in scope resolution)
        Return time * 200 * md_Declarations.AuxFreq_Val(Name) / 1000 + 50
    End Function

    ''' <summary>
    ''' Writes every setting through md_Conversion.Set_Val in a fixed order: the seven outputs' rise
    ''' and fall, then the three frequencies, PWMD and burst mode, and last the Go PWM command.
    ''' </summary>
    Public Function Apply_Changes() As Boolean
        ' The first failed write stops the sequence and gives False, and the writes before it stay
        ' on the device.
        If md_Conversion.Set_Val("ROUTA_R", Name) = False Then Exit Function
        If md_Conversion.Set_Val("ROUTA_F", Name) = False Then Exit Function

        If md_Conversion.Set_Val("ROUTB_R", Name) = False Then Exit Function
        If md_Conversion.Set_Val("ROUTB_F", Name) = False Then Exit Function

        If md_Conversion.Set_Val("ROUTC_R", Name) = False Then Exit Function
        If md_Conversion.Set_Val("ROUTC_F", Name) = False Then Exit Function

        If md_Conversion.Set_Val("ROUTD_R", Name) = False Then Exit Function
        If md_Conversion.Set_Val("ROUTD_F", Name) = False Then Exit Function

        If md_Conversion.Set_Val("RSR1_R", Name) = False Then Exit Function
        If md_Conversion.Set_Val("RSR1_F", Name) = False Then Exit Function

        If md_Conversion.Set_Val("RSR2_R", Name) = False Then Exit Function
        If md_Conversion.Set_Val("RSR2_F", Name) = False Then Exit Function

        If md_Conversion.Set_Val("OUTAUX_R", Name) = False Then Exit Function
        If md_Conversion.Set_Val("OUTAUX_F", Name) = False Then Exit Function

        If md_Conversion.Set_Val("MXFreq", Name) = False Then Exit Function
        If md_Conversion.Set_Val("MNFreq", Name) = False Then Exit Function
        If md_Conversion.Set_Val("AuxFreq", Name) = False Then Exit Function

        If md_Conversion.Set_Val("PWMD", Name) = False Then Exit Function
        If md_Conversion.Set_Val("Burst Mode", Name) = False Then Exit Function

        ' The result of the Go PWM write is not checked; reaching this point gives True.
        If md_Conversion.Set_Val("Go PWM", Name) = False Then
        End If
        Return True
    End Function
    ''' <summary>
    ''' Stores the register as index + 1 along with its converted value. MXFreq_Reg feeds the
    ''' burst-mode list, so that list is rebuilt. Edge times are recomputed from MNFreq_Val, and
    ''' period is not updated here, so the MXF label still shows the period set by cmb_MNFreq.
    ''' OUTAUX is not redrawn, since its times depend only on AuxFreq_Val.
    ''' </summary>
    Private Sub cmb_MXFreq_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_MXFreq.SelectedIndexChanged
        md_Declarations.MXFreq_Reg(Name) = cmb_MXFreq.SelectedIndex + 1
        md_Declarations.MXFreq_Val(Name) = md_Conversion.Res_Freq_Conversion(cmb_MXFreq.SelectedIndex + 1)

        Setup_BM_Cmb()
        Setup_Label("MXF")

        'Delay times must be recalculated since the period has changed
        Calculate_T_X()
        'And all waveforms updated
        Setup_Waves("OUTA")
        Setup_Waves("OUTB")
        Setup_Waves("OUTC")
        Setup_Waves("OUTD")
        Setup_Waves("SR1")
        Setup_Waves("SR2")
    End Sub
    ''' <summary>
    ''' Turns the register delays of one output into rise and fall times. Outputs 0, 1 and 4 rise at
    ''' their delay and fall half a period later. Outputs 2, 3 and 5 rise half a period late and
    ''' fall a full period late. At MNFreq_Val = 100 with both delays 0, output 2 gives 5 us and 10
    ''' us. Any other wave number changes nothing.
    ''' </summary>
    Public Sub Calculate_T(ByVal wave As Integer)
        Select Case wave
            Case 0
                md_Declarations.Res_PWM_T(0, 0, Name) = D_2_T(0, md_Declarations.Res_PWM_D(0, 0, Name))
                md_Declarations.Res_PWM_T(1, 0, Name) = D_2_T(1, md_Declarations.Res_PWM_D(1, 0, Name))
            Case 1
                md_Declarations.Res_PWM_T(0, 1, Name) = D_2_T(0, md_Declarations.Res_PWM_D(0, 1, Name))
                md_Declarations.Res_PWM_T(1, 1, Name) = D_2_T(1, md_Declarations.Res_PWM_D(1, 1, Name))
            Case 2
                md_Declarations.Res_PWM_T(0, 2, Name) = D_2_T(1, md_Declarations.Res_PWM_D(0, 2, Name))
                md_Declarations.Res_PWM_T(1, 2, Name) = D_2_T(2, md_Declarations.Res_PWM_D(1, 2, Name))
            Case 3
                md_Declarations.Res_PWM_T(0, 3, Name) = D_2_T(1, md_Declarations.Res_PWM_D(0, 3, Name))
                md_Declarations.Res_PWM_T(1, 3, Name) = D_2_T(2, md_Declarations.Res_PWM_D(1, 3, Name))
            Case 4
                md_Declarations.Res_PWM_T(0, 4, Name) = D_2_T(0, md_Declarations.Res_PWM_D(0, 4, Name))
                md_Declarations.Res_PWM_T(1, 4, Name) = D_2_T(1, md_Declarations.Res_PWM_D(1, 4, Name))
            Case 5
                md_Declarations.Res_PWM_T(0, 5, Name) = D_2_T(1, md_Declarations.Res_PWM_D(0, 5, Name))
                md_Declarations.Res_PWM_T(1, 5, Name) = D_2_T(2, md_Declarations.Res_PWM_D(1, 5, Name))
        End Select
    End Sub

    Public Sub Calculate_T_X()
        'Converts the single value delay time (in seconds) to the scope resolution (in samples) 
        Dim i As Integer
        For i = 0 To 5
            Calculate_T(i)
        Next

        Validate_Time()

        ' A second pass is needed because Validate_Time resets only Res_PWM_D. The times still
        ' hold the bad values until Calculate_T runs again.
        If valid_time <> True Then
            For i = 0 To 5
                Calculate_T(i)
            Next

        End If

        For i = 0 To 5
            md_Declarations.Res_PWM_X(0, i, Name) = Res_Time_2_X(md_Declarations.Res_PWM_T(0, i, Name))
            md_Declarations.Res_PWM_X(1, i, Name) = Res_Time_2_X(md_Declarations.Res_PWM_T(1, i, Name))
        Next

    End Sub

    ''' <summary>
    ''' MNFreq_Val is in kHz, since it is multiplied by 1000 to give Hz. With MNFreq_Val = 100 (a 10
    ''' us period), type 1 with delay 160 gives 1 / 200000 + 160e-9 = 5.16e-6 s, and type 2 with
    ''' delay 0 gives 1e-5 s. Any other type returns 0.
    ''' </summary>
    Public Function D_2_T(ByVal type As Integer, ByVal delay As Integer) As Single
        'Calculates the Time Values (t) from the Delay Value (d), which is read from the register (if type = 0)
        'Type conventions:
        '	0: d read from register 
        '	1: d = delay - half cycle other polarity
        '	2: d = delay - full cycle other polarity
        'delay is in nanoseconds while the time here is in seconds
        Select Case type
            Case 0
                D_2_T = delay * 0.000000001
            Case 1
                D_2_T = 1 / (2 * md_Declarations.MNFreq_Val(Name) * 1000.0) + delay * 0.000000001
            Case 2
                D_2_T = 1 / (md_Declarations.MNFreq_Val(Name) * 1000.0) + delay * 0.000000001
        End Select
    End Function

    ''' <summary>
    ''' The inverse of D_2_T, but measured against the period field rather than MNFreq_Val, so it
    ''' relies on cmb_MNFreq having set period. With period = 1e-5 s, type 1 and time 5.16e-6 s give
    ''' (5.16e-6 - 5e-6) / 1e-9 = 160 ns. Any other type returns 0.
    ''' </summary>
    Public Function T_2_D(ByVal type As Integer, ByVal time As Single) As Single
        'Calculates the Delay Values from the time Values
        'delay is in nanoseconds while the time here is in seconds
        Select Case type
            Case 0
                T_2_D = time
            Case 1
                T_2_D = time - period / 2
            Case 2
                T_2_D = time - period
        End Select
        T_2_D = T_2_D / 0.000000001
        T_2_D = Math.Round(T_2_D, 0)
    End Function

    ''' <summary>
    ''' Uses the same scope layout as AUX: one switching period of 1 / (MNFreq_Val * 1000) s spans
    ''' 200 units from 50. At MNFreq_Val = 100, 2.48e-6 s gives 2.48e-6 * 200 * 100000 + 50 = 99.6.
    ''' No clamp is applied, so times up to 160 ns past the period, which Validate_Time accepts,
    ''' land slightly past 250.
    ''' </summary>
    Public Function Res_Time_2_X(ByVal time As Single) As Single
        'Converts a single value delay time to an X co-ordinate (in scope resolution)
        Return time * 200 * md_Declarations.MNFreq_Val(Name) * 1000.0 / 1 + 50
    End Function

    ''' <summary>
    ''' The inverse of Res_Time_2_X. The first step yields microseconds, which are snapped to the 5
    ''' ns grid and then turned into seconds. At MNFreq_Val = 100, x = 99.6 gives 49.6 * 1000 /
    ''' 20000 = 2.48 us, which is already on the grid, so the result is 2.48e-6 s.
    ''' </summary>
    Public Function X_2_Res_Time(ByVal x As Single) As Single
        'Converts X co-ordinate to a delay time
        Dim time As Single

        time = (x - 50) * 1000 / (200 * md_Declarations.MNFreq_Val(Name))

        'The resolution of the DLL is 5ns
        time = Math.Round(time / 5, 3)
        time = time * 5
        time = Math.Round(time, 3)
        time = time * 0.000001
        Return time
    End Function
    ''' <summary>
    ''' At MNFreq_Val = 100 the limit is 10000 + 160 = 10160 ns. A fall delay of 200 on output 2
    ''' gives 10200 ns and fails. The SR reset value of 160 on output 5 gives exactly 10160 ns and
    ''' passes. The warning is shown at most once per check.
    ''' </summary>
    Public Sub Validate_Time()
        'Checks for Bad Times
        Dim i As Integer
        valid_time = True
        ' Once one output fails, valid_time stays False for the rest of the loop, so every later
        ' output also has its delays reset. Outputs 0 to 3 reset to 0 and the SR outputs (4, 5)
        ' reset to 160. Times are in seconds and are compared in whole ns, so an edge may fall up
        ' to 160 ns past the period. The period comes from MNFreq_Val, as in D_2_T, because
        ' period is still zero at first load, when Win_Setup sets the maximum frequency first.
        For i = 0 To 5
            If Math.Round(md_Declarations.Res_PWM_T(0, i, Name) / 0.000000001) > Math.Round(1000000 / md_Declarations.MNFreq_Val(Name)) + 160 Then valid_time = False
            If Math.Round(md_Declarations.Res_PWM_T(1, i, Name) / 0.000000001) > Math.Round(1000000 / md_Declarations.MNFreq_Val(Name)) + 160 Then valid_time = False
            If md_Declarations.Res_PWM_T(1, i, Name) < 0 Then valid_time = False
            If md_Declarations.Res_PWM_T(0, i, Name) > md_Declarations.Res_PWM_T(1, i, Name) Then valid_time = False
            If valid_time = False Then
                If i < 4 Then
                    md_Declarations.Res_PWM_D(0, i, Name) = 0
                    md_Declarations.Res_PWM_D(1, i, Name) = 0
                Else
                    md_Declarations.Res_PWM_D(0, i, Name) = 160
                    md_Declarations.Res_PWM_D(1, i, Name) = 160
                End If
            End If
        Next

        If valid_time = False Then
            MessageBox.Show("Invalid PWM settings, loading valid PWM settings.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End If

    End Sub
    'Used to Setup pictures and labels for regular waveforms
    Public Sub Setup_Waves(ByVal wave As String)
        Select Case wave
            Case "OUTA"
                Setup_Label("AR")
                Setup_Label("AF")
            Case "OUTB"
                Setup_Label("BR")
                Setup_Label("BF")
            Case "OUTC"
                Setup_Label("CR")
                Setup_Label("CF")
            Case "OUTD"
                Setup_Label("DR")
                Setup_Label("DF")
            Case "SR1"
                Setup_Label("1R")
                Setup_Label("1F")
            Case "SR2"
                Setup_Label("2R")
                Setup_Label("2F")
            Case "OUTAUX"
                Setup_Label("AXR")
                Setup_Label("AXF")
        End Select
        ' Delta_T is redone because either edge just refreshed may be one of the two selected for
        ' the difference. Unknown names refresh no label but still update Delta_T.
        Delta_T()
    End Sub
    ''' <summary>
    ''' Every call, even one that only redraws, sets Variable_Change and shows the pending Apply
    ''' image; this is why Get_Values clears the flag after Win_Setup. The DR and DF labels show
    ''' register delays in ns, and the AUX labels show times in us.
    ''' </summary>
    Public Sub Setup_Label(ByVal label As String)
        'PWM Labels
        Select Case label
            Case "AR"
                lbl_R1.Text = "DR = " & (md_Declarations.Res_PWM_D(0, 0, Name)) & " ns"
            Case "AF"
                lbl_1F.Text = "DF = " & (md_Declarations.Res_PWM_D(1, 0, Name)) & " ns"
            Case "BR"
                lbl_R2.Text = "DR = " & (md_Declarations.Res_PWM_D(0, 1, Name)) & " ns"
            Case "BF"
                lbl_2F.Text = "DF = " & (md_Declarations.Res_PWM_D(1, 1, Name)) & " ns"
            Case "CR"
                lbl_R3.Text = "DR = " & (md_Declarations.Res_PWM_D(0, 2, Name)) & " ns"
            Case "CF"
                lbl_3F.Text = "DF = " & (md_Declarations.Res_PWM_D(1, 2, Name)) & " ns"
            Case "DR"
                lbl_R4.Text = "DR = " & (md_Declarations.Res_PWM_D(0, 3, Name)) & " ns"
            Case "DF"
                lbl_4F.Text = "DF = " & (md_Declarations.Res_PWM_D(1, 3, Name)) & " ns"
            Case "1R"
                lbl_R5.Text = "DR = " & (md_Declarations.Res_PWM_D(0, 4, Name)) & " ns"
            Case "1F"
                lbl_5F.Text = "DF = " & (md_Declarations.Res_PWM_D(1, 4, Name)) & " ns"
            Case "2R"
                lbl_R6.Text = "DR = " & (md_Declarations.Res_PWM_D(0, 5, Name)) & " ns"
            Case "2F"
                lbl_6F.Text = "DF = " & (md_Declarations.Res_PWM_D(1, 5, Name)) & " ns"
            Case "AXR"
                ' The AUX rise and fall times are clamped to one AUX period, 1000 / AuxFreq_Val
                ' us, and the clamped value is stored back. A higher AUX frequency can therefore
                ' shorten the saved times.
                If md_Declarations.OUTAUX_T(0, Name) > 1000 / md_Declarations.AuxFreq_Val(Name) Then md_Declarations.OUTAUX_T(0, Name) = 1000 / md_Declarations.AuxFreq_Val(Name)
                lbl_R7.Text = "TR = " & md_Declarations.OUTAUX_T(0, Name) & " us"
            Case "AXF"
                If md_Declarations.OUTAUX_T(1, Name) > 1000 / md_Declarations.AuxFreq_Val(Name) Then md_Declarations.OUTAUX_T(1, Name) = 1000 / md_Declarations.AuxFreq_Val(Name)
                lbl_7F.Text = "TF = " & md_Declarations.OUTAUX_T(1, Name) & " us"
            Case "ASF"
                lbl_ASF.Text = 1000 / md_Declarations.AuxFreq_Val(Name) & " us"
            Case "MXF"
                ' Both labels show the same switching period, in us, taken from period. At
                ' MNFreq_Val = 100, period is 1e-5 s and the labels read 10 us.
                lbl_Afreq.Text = 1000000 * period & " us"
                lbl_Bfreq.Text = 1000000 * period & " us"
        End Select
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    ''' <summary>
    ''' The AUX register equals the combo index, with no offset. Times are rebuilt from the stored X
    ''' positions, so the pulses keep their place on the scope and scale with the new period. For
    ''' example, X = 144.3 at AuxFreq_Val = 50 gives 94.3 * 1000 / 10000 = 9.43 us.
    ''' </summary>
    Private Sub cmb_AuxFreq_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_AuxFreq.SelectedIndexChanged
        md_Declarations.AuxFreq_Reg(Name) = cmb_AuxFreq.SelectedIndex
        md_Declarations.AuxFreq_Val(Name) = md_Conversion.AF_Conversion(cmb_AuxFreq.SelectedIndex)

        'Aux Pulse times must be recalculated, can not exceed the aux frequency
        md_Declarations.OUTAUX_T(0, Name) = X_2_AuxTime(md_Declarations.OUTAUX_X(0, Name))
        Setup_Label("AXR")
        md_Declarations.OUTAUX_T(1, Name) = X_2_AuxTime(md_Declarations.OUTAUX_X(1, Name))
        Setup_Label("AXF")
        Setup_Label("ASF")
    End Sub
    ''' <summary>
    ''' The inverse of AuxTime_2_X, returning microseconds snapped to a 0.005 us (5 ns) step. For
    ''' example, 4.7153 / 5 = 0.94306 rounds to 0.943, and times 5 gives 4.715. Positions left of 50
    ''' give negative times.
    ''' </summary>
    Public Function X_2_AuxTime(ByVal x As Single) As Single
        'Converts X co-ordinate to a delay time
        Dim time As Single

        time = (x - 50) * 1000 / (200 * md_Declarations.AuxFreq_Val(Name))

        'The resolution of the DLL is 5ns
        time = Math.Round(time / 5, 3)
        time = time * 5
        time = Math.Round(time, 3)
        Return time
    End Function
    ''' <summary>
    ''' With pending changes the user is asked first: Yes writes and closes, No closes without
    ''' writing, and Cancel keeps the form open. Each closing path calls frm_Win_Navi.Del_Win with
    ''' the window Text, and selects this form if another MDI child is active, before closing.
    ''' </summary>
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        If Variable_Change = False Then
            frm_Win_Navi.Del_Win(Text)
            If frm_Main.ActiveMdiChild.Name <> Name Then MyBase.Select()
            Me.Close()
        Else
            'Throw up a warning to apply changes
            Select Case MessageBox.Show("The settings you have changed have not been applied to the GUI, Apply Settings now?", "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    Apply_Changes()
                    frm_Win_Navi.Del_Win(Text)
                    If frm_Main.ActiveMdiChild.Name <> Name Then MyBase.Select()
                    Me.Close()
                Case Windows.Forms.DialogResult.No
                    frm_Win_Navi.Del_Win(Text)
                    If frm_Main.ActiveMdiChild.Name <> Name Then MyBase.Select()
                    Me.Close()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Each disable check box maps to one PWMD slot, 0 to 6 for DA, DB, DC, DD, D1, D2 and DAux, in
    ''' the same order Win_Setup and Topology_Settings use.
    ''' </summary>
    Private Sub ckbx_DA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_DA.CheckedChanged
        md_Declarations.PWMD(0, Name) = ckbx_DA.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_DB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_DB.CheckedChanged
        md_Declarations.PWMD(1, Name) = ckbx_DB.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_DC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_DC.CheckedChanged
        md_Declarations.PWMD(2, Name) = ckbx_DC.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_DD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_DD.CheckedChanged
        md_Declarations.PWMD(3, Name) = ckbx_DD.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_D1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_D1.CheckedChanged
        md_Declarations.PWMD(4, Name) = ckbx_D1.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_D2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_D2.CheckedChanged
        md_Declarations.PWMD(5, Name) = ckbx_D2.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
    Private Sub ckbx_DAux_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_DAux.CheckedChanged
        md_Declarations.PWMD(6, Name) = ckbx_DAux.Checked
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub


    ''' <summary>
    ''' Clamps a delay in ns to the range its type allows, in 5 ns register steps, and otherwise
    ''' returns it unchanged. Type 0 caps at 1275, type 1 limits to -640 to 635, type 2 floors at
    ''' -1275, type 3 limits to -1275 to 0, and type 4 limits to 0 to 1275. So type 1 with 700
    ''' returns 635.
    ''' </summary>
    Private Function Validate_X(ByVal type As Integer, ByVal delay As Single) As Single
        Dim bad_delay As Single = 10000

        'Checks for bad delay values
        'Type coventions:
        '	0: modulation  
        '	1: Preset PWM Delays
        '	2: Pulse Skipping
        Select Case type
            Case 0
                If (delay - 0) / 5 > 255 Then bad_delay = 255 * 5
            Case 1
                If (delay - 0) / 5 > 127 Then bad_delay = 127 * 5
                If (delay - 0) / 5 < -128 Then bad_delay = -128 * 5
            Case 2
                If (delay - 0) / 5 < -255 Then bad_delay = -255 * 5
            Case 3
                If (delay - 0) / 5 < -255 Then bad_delay = -255 * 5
                If delay - 0 > 0 Then bad_delay = 0
            Case 4
                If (delay - 0) / 5 > 255 Then bad_delay = 255 * 5
                If delay - 0 < 0 Then bad_delay = 0
        End Select
        ' 10000 marks that no limit was hit. Any type outside 0 to 4 also returns the delay as
        ' given.
        If bad_delay = 10000 Then bad_delay = delay
        Return bad_delay
    End Function
    ''' <summary>
    ''' Applies the same limits shifted by 160 ns, the value Validate_Time gives SR outputs on
    ''' reset. Type 0 gives 160 to 1435, type 1 gives -480 to 795, types 2 and 3 give -1115 to 160,
    ''' and type 4 gives 160 to 1435. Unlike Validate_X, type 2 here also caps at 160.
    ''' </summary>
    Private Function Validate_XSR(ByVal type As Integer, ByVal delay As Single) As Single
        Dim bad_delay As Single = 10000

        'Checks for bad delay values
        'Type coventions:
        '	0: modulation  
        '	1: Preset PWM Delays
        '	2: Pulse Skipping
        Select Case type
            Case 0
                If (delay - 160) / 5 > 255 Then bad_delay = 255 * 5 + 160
                If delay - 160 < 0 Then bad_delay = 160
            Case 1
                If (delay - 160) / 5 > 127 Then bad_delay = 127 * 5 + 160
                If (delay - 160) / 5 < -128 Then bad_delay = -128 * 5 + 160
            Case 2
                If (delay - 160) / 5 < -255 Then bad_delay = -255 * 5 + 160
                If (delay - 160) / 5 > 0 Then bad_delay = 160
            Case 3
                If (delay - 160) / 5 < -255 Then bad_delay = -255 * 5 + 160
                If delay - 160 > 0 Then bad_delay = 160
            Case 4
                If (delay - 160) / 5 > 255 Then bad_delay = 255 * 5 + 160
                If delay - 160 < 0 Then bad_delay = 160
        End Select
        If bad_delay = 10000 Then bad_delay = delay
        Return bad_delay
    End Function

    ''' <summary>
    ''' The pending flag and image are cleared only when every write up to burst mode succeeded. On
    ''' failure they stay, so the form still shows unapplied changes.
    ''' </summary>
    Private Sub btn_Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Apply.Click
        If Not Apply_Changes() Then Exit Sub
        Variable_Change = False
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(1)
    End Sub

    ''' <summary>
    ''' Re-reads the device directly when it is already selected, since setting Checked to True
    ''' again would raise no event. Otherwise, selecting it raises the handler that reads.
    ''' </summary>
    Private Sub btn_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Reset.Click
        If rdbtn_Device.Checked Then
            Get_Values()
        Else
            rdbtn_Device.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Besides storing the register and value, this is the only place period is set, which the MXF
    ''' label and T_2_D rely on. Changing this frequency moves every output's edges, because D_2_T
    ''' measures types 1 and 2 from its period, so all six outputs are recomputed and redrawn.
    ''' </summary>
    Private Sub cmb_MNFreq_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_MNFreq.SelectedIndexChanged
        md_Declarations.MNFreq_Reg(Name) = cmb_MNFreq.SelectedIndex + 1
        md_Declarations.MNFreq_Val(Name) = md_Conversion.Res_Freq_Conversion(cmb_MNFreq.SelectedIndex + 1)
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)

        period = 1 / (md_Declarations.MNFreq_Val(Name) * 1000.0)     'period of switching in seconds

        Setup_BM_Cmb()
        Setup_Label("MXF")

        'Delay times must be recalculated since the period has changed
        Calculate_T_X()
        'And all waveforms updated
        Setup_Waves("OUTA")
        Setup_Waves("OUTB")
        Setup_Waves("OUTC")
        Setup_Waves("OUTD")
        Setup_Waves("SR1")
        Setup_Waves("SR2")
    End Sub
    Private Sub cmb_DeltaT1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_DeltaT1.SelectedIndexChanged
        Delta_T()
    End Sub
    Private Sub cmb_DeltaT2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_DeltaT2.SelectedIndexChanged
        Delta_T()
    End Sub
    ''' <summary>
    ''' Shows the time between the two edges picked in the DeltaT combos, as an absolute value in us
    ''' rounded to 3 places. At MNFreq_Val = 100 with zero delays, entry 0 (output 0 rise, 0 s) and
    ''' entry 5 (output 2 fall, 1e-5 s) give 10 us.
    ''' </summary>
    Public Sub Delta_T()
        lbl_deltaT.Text = Math.Abs(Math.Round((CMB_2_T(cmb_DeltaT1.SelectedIndex) - CMB_2_T(cmb_DeltaT2.SelectedIndex)) * 1000000.0, 3)) & " us"
    End Sub
    Private Function CMB_2_T(ByVal cmb As Integer) As Single
        Dim time As Single
        ' Even entries are rising edges (T index 0) and odd entries are falling edges (T index 1),
        ' with entry / 2 giving the output. Entries 12 and 13 read the AUX times, held in us. With
        ' no selection (-1), the result is 0.
        Select Case cmb
            Case 0
                time = md_Declarations.Res_PWM_T(0, 0, Name)
            Case 1
                time = md_Declarations.Res_PWM_T(1, 0, Name)
            Case 2
                time = md_Declarations.Res_PWM_T(0, 1, Name)
            Case 3
                time = md_Declarations.Res_PWM_T(1, 1, Name)
            Case 4
                time = md_Declarations.Res_PWM_T(0, 2, Name)
            Case 5
                time = md_Declarations.Res_PWM_T(1, 2, Name)
            Case 6
                time = md_Declarations.Res_PWM_T(0, 3, Name)
            Case 7
                time = md_Declarations.Res_PWM_T(1, 3, Name)
            Case 8
                time = md_Declarations.Res_PWM_T(0, 4, Name)
            Case 9
                time = md_Declarations.Res_PWM_T(1, 4, Name)
            Case 10
                time = md_Declarations.Res_PWM_T(0, 5, Name)
            Case 11
                time = md_Declarations.Res_PWM_T(1, 5, Name)
            Case 12
                ' Scaled to seconds to match the other edges, so 4.715 us becomes 4.715e-6 s.
                time = md_Declarations.OUTAUX_T(0, Name) * 0.000001
            Case 13
                time = md_Declarations.OUTAUX_T(1, Name) * 0.000001

        End Select
        Return time
    End Function

    ''' <summary>
    ''' Burst_Mode(0) stores 1 or 0. ckbx_BMSS can be changed only while burst mode is on, but its
    ''' stored value is kept when burst mode is turned off.
    ''' </summary>
    Private Sub ckbx_BM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_BM.CheckedChanged
        md_Declarations.Burst_Mode(0, Name) = IIf(ckbx_BM.Checked, 1, 0)
        ckbx_BMSS.Enabled = ckbx_BM.Checked

        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub

    Private Sub cmb_BM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_BM.SelectedIndexChanged
        ' Stored as index + 1, from 1 to 63, which Setup_BM_Cmb turns back into an index when the
        ' list is rebuilt.
        md_Declarations.Burst_Mode(1, Name) = cmb_BM.SelectedIndex + 1
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub

    Private Sub ckbx_BMSS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_BMSS.CheckedChanged
        md_Declarations.Burst_Mode(2, Name) = IIf(ckbx_BMSS.Checked, 1, 0)

        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub
End Class

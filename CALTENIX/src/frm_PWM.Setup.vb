' Holds the PWM window's load, read, display, apply and close logic. It moves each setting between
' the device and the on-screen controls, keyed by this form's Name. Get_Values reads all settings,
' and Win_Setup then fills the controls, the waveform editor and the modulation and VSB blocks
' from the shared arrays. Edits in the waveform controls write back into those arrays, and any
' edit turns the Apply button maroon. Apply_Changes writes the settings back in the same order and
' latches them. Exit_Click reads the Apply button colour to decide whether to ask before closing.
Option Explicit On

Partial Public Class frm_PWM
    Inherits System.Windows.Forms.Form
    
    ''' <summary>
    ''' Only the general block is shown at load. The fixed dropdowns must be filled before
    ''' Get_Values runs, because Win_Setup selects entries in them by register value.
    ''' </summary>
    Private Sub frm_PWM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Pwm_general1.Visible = True
        Modulation_Block1.Visible = False
        VsB_Block1.Visible = False
        Waveform_copy1.Visible = False

        ' Dropdowns 4 and 5 start at their first entry. They are not refilled or set again in this
        ' file.
        Pwm_general1.set_initial(4, 0)
        Pwm_general1.set_initial(5, 0)
        first = True
        Setup_Fixed_Cmb()
        Pwm_general1.RadioCheck(0) = True
        Variable_Change = False
        ' A HotTrack Apply button means there are no unapplied changes, and Exit_Click relies on
        ' this. Get_Values sets it again, but it stays set here even if a read fails.
        Apply.OriginalButtonColor = SystemColors.HotTrack
        Get_Values()
    End Sub

    ''' <summary>
    ''' Each list's index equals the register value it stands for. Win_Setup can then pass a
    ''' register straight to set_initial, so the loop bounds must match the register ranges.
    ''' </summary>
    Private Sub Setup_Fixed_Cmb()
        Dim k As Integer
        Pwm_general1.clearItems(0)
       
        For k = 0 To 54
            ' The switching frequency list has 55 entries, for registers 0 to 54, each rounded to
            ' one decimal.
            Pwm_general1.set_dropdowns(0, CStr(Math.Round(SF_Conversion(k, Me.Name), 1)))
        Next k
        Pwm_general1.clearItems(1)
        For k = 0 To 54
            ' The AUX frequency list covers the same 55 register values through AF_Conversion.
            Pwm_general1.set_dropdowns(1, CStr(Math.Round(AF_Conversion(k), 1)))
        Next k
        Pwm_general1.clearItems(3)
        For k = 0 To 63
            ' The SR delay list has 64 steps of 5 ns. For example, k = 3 gives Str(15) & "ns",
            ' which is " 15ns" because Str puts a leading space before positive numbers.
            Pwm_general1.set_dropdowns(3, Str(k * 5) & "ns")
        Next k
    End Sub

    ''' <summary>
    ''' The modulation limit choices, one per ModH register value 0 to 127, in us at the frequency
    ''' that regulates (AUX with "Regulate with AUX", else the switching frequency) and halved in
    ''' full bridge. ModH(1) is kept while the list is refilled, since clearing it deselects.
    ''' </summary>
    Private Sub Setup_Mod_Cmb()
        Dim k As Integer
        ' The register value is saved before the list is cleared and restored after it.
        Dim reg As Integer = ModH(1, Me.Name)
        Dim freq As Single = IIf(RegAux(Me.Name), AuxFreq_Val(Me.Name), SwitchFreq_Val(Me.Name))
        Pwm_general1.clearItems(2)
        For k = 0 To 127
            ' For example, in full bridge a converted value of 2.5 is listed as 1.25. Values are
            ' rounded to three decimals, so the list can show finer steps than the frequency
            ' lists.
            Pwm_general1.set_dropdowns(2, CStr(Math.Round(Mod_Conversion(k, freq) / IIf(Full_Bridge(Me.Name), 2, 1), 3)))
        Next k
        ModH(1, Me.Name) = reg
        Pwm_general1.set_initial(2, reg)
        ' This recomputes the derived modulation values from the restored register, because the
        ' regulating frequency or bridge mode may have changed.
        Setup_Mod()
    End Sub
    ''' <summary>
    ''' Turns the ModH register (ModH(1)) into a time (ModH(0)) at the regulating frequency, halved
    ''' in full bridge. It copies that time into the high/low limits, both as times and as positions
    ''' for the main and AUX waveform scales. It then calls Setup_Mods for all seven outputs, each
    ''' of which marks the window as changed.
    ''' </summary>
    Public Sub Setup_Mod()


        Dim i As Integer

        ' i is the divisor, 2 in full bridge and 1 otherwise, so the limit matches the halved
        ' values in the dropdown list.
        i = IIf(Full_Bridge(Me.Name), 2, 1)

        If RegAux(Me.Name) Then
            ModH(0, Me.Name) = Mod_Conversion(ModH(1, Me.Name), AuxFreq_Val(Me.Name)) / i
        Else
            ModH(0, Me.Name) = Mod_Conversion(ModH(1, Me.Name), SwitchFreq_Val(Me.Name)) / i
        End If

        ' High and low get the same position, each offset by 50 on the main waveform scale.
        MH(Me.Name) = Time_2_X(ModH(0, Me.Name)) - 50
        ML(Me.Name) = Time_2_X(ModH(0, Me.Name)) - 50

        MHT(Me.Name) = ModH(0, Me.Name)
        MLT(Me.Name) = ModH(0, Me.Name)

        ' The AUX positions use the AUX scale, since the AUX waveform has its own frequency and
        ' width.
        MHX(Me.Name) = AuxTime_2_X(ModH(0, Me.Name)) - 50
        MLX(Me.Name) = AuxTime_2_X(ModH(0, Me.Name)) - 50

        MHXT(Me.Name) = ModH(0, Me.Name)
        MLXT(Me.Name) = ModH(0, Me.Name)

        Setup_Mods("OUTA")
        Setup_Mods("OUTB")
        Setup_Mods("OUTC")
        Setup_Mods("OUTD")
        Setup_Mods("SR1")
        Setup_Mods("SR2")
        Setup_Mods("OUTAUX")

    End Sub
    
    ''' <summary>
    ''' Reads each setting from the device in a fixed order. The first failed read exits before
    ''' Win_Setup, so the controls and the Apply state are left as they were.
    ''' </summary>
    Private Sub Get_Values()
        If Not Get_Val("SwitchFreq", Me.Name) Then Exit Sub
        If Not Get_Val("AuxFreq", Me.Name) Then Exit Sub
        If Not Get_Val("Full Bridge", Me.Name) Then Exit Sub
        If Not Get_Val("ModH", Me.Name) Then Exit Sub
        If Not Get_Val("ModE", Me.Name) Then Exit Sub
        If Not Get_Val("ModS", Me.Name) Then Exit Sub
        If Not Get_Val("OUTA_R", Me.Name) Then Exit Sub
        If Not Get_Val("OUTA_F", Me.Name) Then Exit Sub
        If Not Get_Val("OUTB_R", Me.Name) Then Exit Sub
        If Not Get_Val("OUTB_F", Me.Name) Then Exit Sub
        If Not Get_Val("OUTC_R", Me.Name) Then Exit Sub
        If Not Get_Val("OUTC_F", Me.Name) Then Exit Sub
        If Not Get_Val("OUTD_R", Me.Name) Then Exit Sub
        If Not Get_Val("OUTD_F", Me.Name) Then Exit Sub
        If Not Get_Val("SR1_R", Me.Name) Then Exit Sub
        If Not Get_Val("SR1_F", Me.Name) Then Exit Sub
        If Not Get_Val("SR2_R", Me.Name) Then Exit Sub
        If Not Get_Val("SR2_F", Me.Name) Then Exit Sub
        If Not Get_Val("OUTAUX_R", Me.Name) Then Exit Sub
        If Not Get_Val("OUTAUX_F", Me.Name) Then Exit Sub
        If Not Get_Val("PWMD", Me.Name) Then Exit Sub
        If Not Get_Val("Pulse Skip", Me.Name) Then Exit Sub
        If Not Get_Val("Pulse Skip0", Me.Name) Then Exit Sub
        If Not Get_Val("Reg Aux", Me.Name) Then Exit Sub
        If Not Get_Val("VS Mod", Me.Name) Then Exit Sub
        If Not Get_Val("VS Enable", Me.Name) Then Exit Sub
        If Not Get_Val("SR Delay", Me.Name) Then Exit Sub
        ' Win_Setup runs only after every read has succeeded.
        Win_Setup()

        ' Filling the controls can raise change events that mark the window as changed, so the
        ' clean state is restored afterwards.
        Variable_Change = False
        Apply.OriginalButtonColor = SystemColors.HotTrack

    End Sub

    ''' <summary>
    ''' Shows the values read (or the preset) in the controls. The edge positions are taken from
    ''' the times first, because a frequency dropdown that changes turns them back into times.
    ''' The modulation and VSB blocks report nothing while they are filled.
    ''' </summary>
    Private Sub Win_Setup()
        Dim i As Integer
        ' Arrays are reference types, so T(i) and X(i) point at the same arrays as OUTA_T, OUTA_X
        ' and the others. Writes through X(i) update the shared position arrays.
        Dim T()(,) As Single = {OUTA_T, OUTB_T, OUTC_T, OUTD_T, SR1_T, SR2_T}
        Dim X()(,) As Single = {OUTA_X, OUTB_X, OUTC_X, OUTD_X, SR1_X, SR2_X}
        Modulation_Block1.set_initialReading(True)
        VsB_Block1.set_initialReading(True)

        For i = 0 To 5
            ' Index 0 is the rise and index 1 is the fall.
            X(i)(0, Me.Name) = Time_2_X(T(i)(0, Me.Name))
            X(i)(1, Me.Name) = Time_2_X(T(i)(1, Me.Name))
        Next
        OUTAUX_X(0, Me.Name) = AuxTime_2_X(OUTAUX_T(0, Me.Name))
        OUTAUX_X(1, Me.Name) = AuxTime_2_X(OUTAUX_T(1, Me.Name))
        ' These are register values, used as list indexes in the dropdowns filled by
        ' Setup_Fixed_Cmb.
        Pwm_general1.set_initial(0, SwitchFreq_Reg(Me.Name))
        Pwm_general1.set_initial(1, AuxFreq_Reg(Me.Name))
        Pwm_general1.set_initial(3, SR_Delay(Me.Name))
        Pwm_general1.Check(0) = Full_Bridge(Me.Name)
        Pwm_general1.Check(1) = PulseSkip(Me.Name)
        Pwm_general1.Check(2) = PulseSkipZ(Me.Name)
        Pwm_general1.Check(3) = RegAux(Me.Name)

        ' Edge 2 x i is the rise and 2 x i + 1 the fall of output i. Enable alone is the positive
        ' box (mark 1) and enable with sign the negative box (mark -1), as modsChanged and
        ' VSBChanged store them.
        Waveform_block1.Period = 1000 / SwitchFreq_Val(Me.Name)
        ' Outputs 0 to 5 are OUTA, OUTB, OUTC, OUTD, SR1 and SR2. ModE, ModS, VSBE and VSBS use
        ' two entries per output, so output 2 (OUTC) uses entries 4 and 5.
        For i = 0 To 5
            Waveform_block1.getWave(i).TR = T(i)(0, Me.Name)
            Waveform_block1.getWave(i).TF = T(i)(1, Me.Name)
            ' A set PWMD bit shows the output as disabled.
            Waveform_block1.getWave(i).Enabled = Not PWMD(i, Me.Name)
            Waveform_block1.ModRise(i) = IIf(ModE(2 * i, Me.Name), IIf(ModS(2 * i, Me.Name), -1, 1), 0)
            Waveform_block1.ModFall(i) = IIf(ModE(2 * i + 1, Me.Name), IIf(ModS(2 * i + 1, Me.Name), -1, 1), 0)
            Waveform_block1.VSBRise(i) = IIf(VSBE(2 * i, Me.Name), IIf(VSBS(2 * i, Me.Name), -1, 1), 0)
            Waveform_block1.VSBFall(i) = IIf(VSBE(2 * i + 1, Me.Name), IIf(VSBS(2 * i + 1, Me.Name), -1, 1), 0)
            Modulation_Block1.TRpos(i) = ModE(2 * i, Me.Name) And Not ModS(2 * i, Me.Name)
            Modulation_Block1.TRneg(i) = ModE(2 * i, Me.Name) And ModS(2 * i, Me.Name)
            Modulation_Block1.TFpos(i) = ModE(2 * i + 1, Me.Name) And Not ModS(2 * i + 1, Me.Name)
            Modulation_Block1.TFneg(i) = ModE(2 * i + 1, Me.Name) And ModS(2 * i + 1, Me.Name)
            VsB_Block1.VSRpos(i) = VSBE(2 * i, Me.Name) And Not VSBS(2 * i, Me.Name)
            VsB_Block1.VSRneg(i) = VSBE(2 * i, Me.Name) And VSBS(2 * i, Me.Name)
            VsB_Block1.VSFpos(i) = VSBE(2 * i + 1, Me.Name) And Not VSBS(2 * i + 1, Me.Name)
            VsB_Block1.VSFneg(i) = VSBE(2 * i + 1, Me.Name) And VSBS(2 * i + 1, Me.Name)
            ' The VSB boxes for an edge are enabled only while modulation is enabled on that edge.
            If ModE(2 * i, Me.Name) Then VsB_Block1.Enable_VSBR(i) Else VsB_Block1.Disable_VSBR(i)
            If ModE(2 * i + 1, Me.Name) Then VsB_Block1.Enable_VSBF(i) Else VsB_Block1.Disable_VSBF(i)
        Next

        ' The AUX boxes report each change, so both edges are taken before any box is set.
        Dim aux() As Boolean = {ModE(12, Me.Name) And Not ModS(12, Me.Name), ModE(12, Me.Name) And ModS(12, Me.Name), _
                                ModE(13, Me.Name) And Not ModS(13, Me.Name), ModE(13, Me.Name) And ModS(13, Me.Name)}
        ' Entries 12 and 13 are the rise and fall of the AUX output, just after the six outputs'
        ' entries 0 to 11.
        Modulation_settings1.set_TRpos(aux(0))
        Modulation_settings1.set_TRneg(aux(1))
        Modulation_settings1.set_TFpos(aux(2))
        Modulation_settings1.set_TFneg(aux(3))
        ' PWMD(6) is the AUX output's disable bit.
        Waveform_settings1.Enabled = Not PWMD(6, Me.Name)
        Reg_Aux()
        ' This comes after the RegAux and frequency values are shown, because the modulation list
        ' depends on them.
        Setup_Mod_Cmb()

        ' Reporting is turned back on only after every box has been set.
        Modulation_Block1.set_initialReading(False)
        VsB_Block1.set_initialReading(False)
    End Sub

    ''' <summary>
    ''' Maps a time to a horizontal position on the main waveform, where one switching period spans
    ''' half the adjusted width. For example, with SwitchFreq_Val 500 and width 400, time 1 gives 1
    ''' × 500 / 1000 × 0.5 × 400 = 100.
    ''' </summary>
    Public Function Time_2_X(ByVal time As Single) As Single
        Time_2_X = time * SwitchFreq_Val(Me.Name) / 1000 * (1 / 2) * Waveform_block1.getAdjustedWidth
    End Function
    ''' <summary>
    ''' Works the same way as Time_2_X, using the AUX frequency and the AUX waveform's width.
    ''' </summary>
    Public Function AuxTime_2_X(ByVal time As Single) As Single
        AuxTime_2_X = time * AuxFreq_Val(Me.Name) / 1000 * (1 / 2) * Waveform_settings1.AdjustedWidth

    End Function
    ''' <summary>
    ''' This is the inverse of Time_2_X. With SwitchFreq_Val 500 and width 400, x = 100 gives 1000 /
    ''' 500 × (100 / 200) = 1.
    ''' </summary>
    Public Function X_2_Time(ByVal x As Single) As Single
        X_2_Time = 1000 / SwitchFreq_Val(Me.Name) * (x / (1 / 2 * Waveform_block1.getAdjustedWidth))
    End Function
    ''' <summary>
    ''' This is the inverse of AuxTime_2_X. A zero AUX frequency or width makes the division fail.
    ''' </summary>
    Public Function X_2_AuxTime(ByVal x As Single) As Single
        X_2_AuxTime = 1000 / AuxFreq_Val(Me.Name) * (x / (1 / 2 * Waveform_settings1.AdjustedWidth))
    End Function
    ''' <summary>
    ''' Any label update marks the window as having unapplied changes.
    ''' </summary>
    Public Sub Setup_Label(ByVal label As String)
        Select Case label
            Case "SF"
            Case "ASF"
        End Select
        Variable_Change = True
        Apply.OriginalButtonColor = Color.Maroon
    End Sub

    ''' <summary>
    ''' Called once per output by Setup_Mod. Every call marks the window as changed, whatever the
    ''' wave name.
    ''' </summary>
    Public Sub Setup_Mods(ByVal wave As String)

        Select Case wave
            Case "OUTA"
            Case "OUTB"
            Case "OUTC"
            Case "OUTD"
            Case "SR1"
            Case "SR2"
            Case "OUTAUX"
        End Select

        Variable_Change = True
        Apply.OriginalButtonColor = Color.Maroon
    End Sub
    Private Sub Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Exit_button1.Click
        ' Closes without asking when the Apply button is in its clean colour.
        If Apply.OriginalButtonColor = SystemColors.HotTrack Then
            ' The window is removed from the navigator before it closes.
            Call frm_Win_Navi.Del_Win(Me.Text)
            If frm_Main.ActiveMdiChild.Name <> Me.Name Then
                Me.Select()
            End If
            Me.Close()
        Else
            ' Yes applies and then closes, and No closes without applying. Cancel, or closing the
            ' box, matches no case and leaves the window open.
            Select Case MessageBox.Show("The settings you have changed have not been applied to the GUI. Apply Settings now?", "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Case DialogResult.Yes
                    Apply_Changes()
                    frm_Win_Navi.Del_Win(Me.Text)
                    If frm_Main.ActiveMdiChild.Name <> Me.Name Then
                        Me.Select()
                    End If
                    Me.Close()
                Case DialogResult.No
                    frm_Win_Navi.Del_Win(Me.Text)
                    If frm_Main.ActiveMdiChild.Name <> Me.Name Then
                        Me.Select()
                    End If
                    Me.Close()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Writes every setting of the window in the order Get_Values reads them, then latches them
    ''' with Go PWM. The first failed write stops the sequence and gives False.
    ''' </summary>
    Public Function Apply_Changes() As Boolean
        If Not Set_Val("SwitchFreq", Me.Name) Then Exit Function
        If Not Set_Val("AuxFreq", Me.Name) Then Exit Function
        If Not Set_Val("Full Bridge", Me.Name) Then Exit Function
        If Not Set_Val("ModH", Me.Name) Then Exit Function
        If Not Set_Val("ModE", Me.Name) Then Exit Function
        If Not Set_Val("ModS", Me.Name) Then Exit Function
        If Not Set_Val("OUTA_R", Me.Name) Then Exit Function
        If Not Set_Val("OUTA_F", Me.Name) Then Exit Function
        If Not Set_Val("OUTB_R", Me.Name) Then Exit Function
        If Not Set_Val("OUTB_F", Me.Name) Then Exit Function
        If Not Set_Val("OUTC_R", Me.Name) Then Exit Function
        If Not Set_Val("OUTC_F", Me.Name) Then Exit Function
        If Not Set_Val("OUTD_R", Me.Name) Then Exit Function
        If Not Set_Val("OUTD_F", Me.Name) Then Exit Function
        If Not Set_Val("SR1_R", Me.Name) Then Exit Function
        If Not Set_Val("SR1_F", Me.Name) Then Exit Function
        If Not Set_Val("SR2_R", Me.Name) Then Exit Function
        If Not Set_Val("SR2_F", Me.Name) Then Exit Function
        If Not Set_Val("OUTAUX_R", Me.Name) Then Exit Function
        If Not Set_Val("OUTAUX_F", Me.Name) Then Exit Function
        If Not Set_Val("PWMD", Me.Name) Then Exit Function
        If Not Set_Val("Pulse Skip", Me.Name) Then Exit Function
        If Not Set_Val("Pulse Skip0", Me.Name) Then Exit Function
        If Not Set_Val("Reg Aux", Me.Name) Then Exit Function
        If Not Set_Val("VS Mod", Me.Name) Then Exit Function
        If Not Set_Val("VS Enable", Me.Name) Then Exit Function
        If Not Set_Val("SR Delay", Me.Name) Then Exit Function
        ' The latch is written only after all the writes above have succeeded.
        Set_Val("Go PWM", Me.Name)
        Return True
    End Function

    Private Sub Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Apply.Click
        ' The clean state is restored only when every write succeeded. Otherwise the window stays
        ' marked as changed.
        If Not Apply_Changes() Then Exit Sub
        Variable_Change = False
        Apply.OriginalButtonColor = SystemColors.HotTrack
    End Sub

    ''' <summary>
    ''' e.index names the edited output, and the numbers passed to the getters follow the same 0 to
    ''' 5 order as in Win_Setup. OUTAUX is handled separately by updateWaveAux.
    ''' </summary>
    Private Sub updateWaveforms(ByVal sender As Object, ByVal e As BELNEVIO.gui_eventargs) Handles Waveform_block1.waveformEdited
        Select Case e.index
            Case "OUTA"
                ' Only the time field that raised the event is stored. Both positions are copied
                ' every time, so a drag that moves an edge is kept even when no time field
                ' changed.
                If sender.Name Is "TimeRise" Then
                    OUTA_T(0, Me.Name) = CSng(Waveform_block1.get_TR(0))
                Else
                    If sender.Name Is "TimeFall" Then
                        OUTA_T(1, Me.Name) = CSng(Waveform_block1.get_TF(0))
                    End If
                End If
                OUTA_X(0, Me.Name) = CSng(Waveform_block1.get_XR(0))
                OUTA_X(1, Me.Name) = CSng(Waveform_block1.get_XF(0))
            Case "OUTB"
                If sender.Name Is "TimeRise" Then
                    OUTB_T(0, Me.Name) = CSng(Waveform_block1.get_TR(1))
                Else
                    If sender.Name Is "TimeFall" Then
                        OUTB_T(1, Me.Name) = CSng(Waveform_block1.get_TF(1))
                    End If
                End If
                OUTB_X(0, Me.Name) = CSng(Waveform_block1.get_XR(1))
                OUTB_X(1, Me.Name) = CSng(Waveform_block1.get_XF(1))
            Case "OUTC"
                If sender.Name Is "TimeRise" Then
                    OUTC_T(0, Me.Name) = CSng(Waveform_block1.get_TR(2))
                Else
                    If sender.Name Is "TimeFall" Then
                        OUTC_T(1, Me.Name) = CSng(Waveform_block1.get_TF(2))
                    End If
                End If
                OUTC_X(0, Me.Name) = CSng(Waveform_block1.get_XR(2))
                OUTC_X(1, Me.Name) = CSng(Waveform_block1.get_XF(2))
            Case "OUTD"
                If sender.Name Is "TimeRise" Then
                    OUTD_T(0, Me.Name) = CSng(Waveform_block1.get_TR(3))
                Else
                    If sender.Name Is "TimeFall" Then
                        OUTD_T(1, Me.Name) = CSng(Waveform_block1.get_TF(3))
                    End If
                End If
                OUTD_X(0, Me.Name) = CSng(Waveform_block1.get_XR(3))
                OUTD_X(1, Me.Name) = CSng(Waveform_block1.get_XF(3))
            Case "SR1"
                If sender.Name Is "TimeRise" Then
                    SR1_T(0, Me.Name) = CSng(Waveform_block1.get_TR(4))
                Else
                    If sender.Name Is "TimeFall" Then
                        SR1_T(1, Me.Name) = CSng(Waveform_block1.get_TF(4))
                    End If
                End If
                SR1_X(0, Me.Name) = CSng(Waveform_block1.get_XR(4))
                SR1_X(1, Me.Name) = CSng(Waveform_block1.get_XF(4))
            Case "SR2"
                If sender.Name Is "TimeRise" Then
                    SR2_T(0, Me.Name) = CSng(Waveform_block1.get_TR(5))
                Else
                    If sender.Name Is "TimeFall" Then
                        SR2_T(1, Me.Name) = CSng(Waveform_block1.get_TF(5))
                    End If
                End If
                SR2_X(0, Me.Name) = CSng(Waveform_block1.get_XR(5))
                SR2_X(1, Me.Name) = CSng(Waveform_block1.get_XF(5))
        End Select
        ' Marks the window as unapplied, so Exit_Click will ask before closing.
        Apply.OriginalButtonColor = Color.Maroon
    End Sub

    ''' <summary>
    ''' Does the same for the AUX waveform: it stores the edited time field, copies both positions
    ''' and marks the window as changed.
    ''' </summary>
    Private Sub updateWaveAux(ByVal sender As Object, ByVal e As System.EventArgs) Handles Waveform_settings1.sendEditor
        If sender.Name Is "TimeRise" Then
            OUTAUX_T(0, Me.Name) = CSng(Waveform_settings1.TR)
        Else
            If sender.Name Is "TimeFall" Then
                OUTAUX_T(1, Me.Name) = CSng(Waveform_settings1.TF)
            End If
        End If
        OUTAUX_X(0, Me.Name) = CSng(Waveform_settings1.XR)
        OUTAUX_X(1, Me.Name) = CSng(Waveform_settings1.XF)
        Apply.OriginalButtonColor = Color.Maroon
    End Sub

End Class

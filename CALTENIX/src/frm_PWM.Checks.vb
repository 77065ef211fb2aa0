Partial Public Class frm_PWM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Select Case does nothing for any wave name, so every call simply marks the form as
    ''' changed and turns Apply maroon.
    ''' </summary>
    Public Sub Mod_Check(ByVal wave As String)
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
    ''' <summary>
    ''' Returns 1 when the modulation on an edge could be illegal and 0 otherwise, using the limits
    ''' MH and ML in waveform X units. An edge plus its limit must stay at or below 250 and must not
    ''' cross the other edge of the same output.
    ''' </summary>
    Public Function Mod_CheckF(ByVal XR As Single, ByVal XF As Single, _
                               ByVal ModRE As Boolean, ByVal ModFE As Boolean, _
                               ByVal ModRN As Boolean, ByVal ModFN As Boolean) As Integer
        ' True when the rise comes before the fall. Equal positions take the Else branch.
        Dim Orientation As Boolean = IIf(XR < XF, True, False)
        ' The N flags choose ML or MH for each edge. Setup_Mod gives MH and ML the same value.
        If ModRE And ModRN And (XR + ML(Me.Name) > 250) Then
            Return 1
        End If
        If ModRE And Not ModRN And (XR + MH(Me.Name) > 250) Then
            Return 1
        End If
        If ModFE And ModFN And (XF + ML(Me.Name) > 250) Then
            Return 1
        End If
        If ModFE And Not ModFN And (XF + MH(Me.Name) > 250) Then
            Return 1
        End If
        ' Rise before fall: a modulated rise must not move past the fall, and a modulated fall
        ' must not move back past the rise. For example, with XR = 100, XF = 120 and ML = 30, a
        ' rise with ModRN set gives 130 > 120, so the result is 1.
        If Orientation Then
            If ModRE And Not ModFE And Not ModRN And (XR + MH(Me.Name) > XF) Then
                Return 1
            End If
            If ModRE And Not ModFE And ModRN And (XR + ML(Me.Name) > XF) Then
                Return 1
            End If
            If Not ModRE And ModFE And Not ModFN And (XF - ML(Me.Name) < XR) Then
                Return 1
            End If
            If Not ModRE And ModFE And ModFN And (XF - MH(Me.Name) < XR) Then
                Return 1
            End If
            ' With both edges modulated, only mixed N flags are tested; the gap must hold both
            ' limits. For example, with XR = 100, XF = 150 and ML = 30, 130 > 120 gives 1. Equal N
            ' flags pass.
            If ModRE And ModFE Then
                If (ModRN And Not ModFN And (XR + ML(Me.Name) > XF - ML(Me.Name))) _
                    Or (ModFN And Not ModRN And (XR + MH(Me.Name) > XF - MH(Me.Name))) Then
                    Return 1
                End If
            End If
        Else
            ' Fall before rise: the same tests with the signs reversed, since the rise now sits to
            ' the right of the fall.
            If ModRE And Not ModFE And Not ModRN And (XR - ML(Me.Name) < XF) Then
                Return 1
            End If
            If ModRE And Not ModFE And ModRN And (XR - MH(Me.Name) < XF) Then
                Return 1
            End If
            'Falling edge is less than rising edge and we are modulating the falling edge
            If Not ModRE And ModFE And Not ModFN And (XF + MH(Me.Name) > XR) Then
                Return 1
            End If
            If Not ModRE And ModFE And ModFN And (XF + ML(Me.Name) > XR) Then
                Return 1
            End If
            ' This mirrors the both-edges test above for the reversed order.
            If ModRE And ModFE Then
                If (ModRN And Not ModFN And (XR - MH(Me.Name) < XF + MH(Me.Name))) _
                    Or (ModFN And Not ModRN And (XR - ML(Me.Name) < XF + ML(Me.Name))) Then
                    Return 1
                End If
            End If
        End If
        ' No rule matched, so the modulation is legal.
        Return 0
    End Function 'Checks to see if modulation is legal
    Private Sub PulseChecks(sender As Object, e As EventArgs) Handles Pwm_general1.CheckChanged
        ' Check indices 0 to 3 are Full Bridge, pulse skip, pulse skip zero and Regulate with AUX.
        Select Case sender.Name
            Case "Full_Bridge"
                ' Full Bridge is not marked directly, because Setup_Mod_Cmb reaches Setup_Mods,
                ' which marks the change.
                Full_Bridge(Me.Name) = Pwm_general1.Check(0)
                Setup_Mod_Cmb()
            Case "PulseSkip"
                PulseSkip(Me.Name) = Pwm_general1.Check(1)
                Variable_Change = True
                Apply.OriginalButtonColor = Color.Maroon
            Case "PulseSkipZ"
                PulseSkipZ(Me.Name) = Pwm_general1.Check(2)
                Variable_Change = True
                Apply.OriginalButtonColor = Color.Maroon
            Case "RegAux"
                RegAux(Me.Name) = Pwm_general1.Check(3)
                ' Switching the regulating frequency changes the limit list, and Reg_Aux redraws
                ' the AUX row.
                Setup_Mod_Cmb()
                Reg_Aux()
                Variable_Change = True
                Apply.OriginalButtonColor = Color.Maroon
        End Select
    End Sub 'Checks if these cases are true. when the checkchanged property is raised.

    ''' <summary>
    ''' The dropdowns of the general settings. A new switching or AUX frequency keeps each edge at
    ''' its place in the period (its X), so the edge times follow the period, and the modulation
    ''' limit is worked out again when that frequency regulates.
    ''' </summary>
    Private Sub DropdownChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Pwm_general1.indexChanged
        Dim i As Integer
        ' Arrays are references, so writing T(i) and X(i) updates OUTA_T through SR2_X themselves.
        Dim T()(,) As Single = {OUTA_T, OUTB_T, OUTC_T, OUTD_T, SR1_T, SR2_T}
        Dim X()(,) As Single = {OUTA_X, OUTB_X, OUTC_X, OUTD_X, SR1_X, SR2_X}
        Select Case sender.Name
            Case "PWM_Freq"
                SwitchFreq_Reg(Me.Name) = sender.SelectedIndex
                SwitchFreq_Val(Me.Name) = SF_Conversion(sender.SelectedIndex, Me.Name)
                ' The period is in the same time unit as TR and TF. For example, a frequency of
                ' 250 gives a period of 4.
                Waveform_block1.Period = 1000 / SwitchFreq_Val(Me.Name)
                For i = 0 To 5
                    ' X is kept and the time is recomputed, so each edge keeps its place in the
                    ' new period.
                    T(i)(0, Me.Name) = X_2_Time(X(i)(0, Me.Name))
                    T(i)(1, Me.Name) = X_2_Time(X(i)(1, Me.Name))
                    Waveform_block1.getWave(i).TR = T(i)(0, Me.Name)
                    Waveform_block1.getWave(i).TF = T(i)(1, Me.Name)
                Next
                ' The limit list depends on the switching frequency only while AUX does not
                ' regulate.
                If Not RegAux(Me.Name) Then Setup_Mod_Cmb()
                Setup_Label("SF")
            Case "Aux_Freq"
                AuxFreq_Reg(Me.Name) = sender.SelectedIndex
                AuxFreq_Val(Me.Name) = AF_Conversion(sender.SelectedIndex)
                OUTAUX_T(0, Me.Name) = X_2_AuxTime(OUTAUX_X(0, Me.Name))
                OUTAUX_T(1, Me.Name) = X_2_AuxTime(OUTAUX_X(1, Me.Name))
                Reg_Aux()
                ' This mirrors the PWM_Freq case: only the regulating frequency rebuilds the list.
                If RegAux(Me.Name) Then Setup_Mod_Cmb()
                Setup_Label("ASF")
            Case "ModH"
                ' The index is the register value. Setup_Mod turns it into a time and positions.
                ModH(1, Me.Name) = sender.SelectedIndex
                Setup_Mod()
            Case "delay"
                ' 5 ns steps, so the index is the register value.
                SR_Delay(Me.Name) = sender.SelectedIndex
                Variable_Change = True
                Apply.OriginalButtonColor = Color.Maroon
        End Select
    End Sub

    ''' <summary>
    ''' Draws the AUX row again from its times and modulation flags (edges 12 and 13) at the AUX
    ''' period, after "Regulate with AUX" or the AUX frequency changes.
    ''' </summary>
    Private Sub Reg_Aux()
        Waveform_settings1.Period = 1000 / AuxFreq_Val(Me.Name)
        Waveform_settings1.TR = OUTAUX_T(0, Me.Name)
        Waveform_settings1.TF = OUTAUX_T(1, Me.Name)
        ' Enable with sign maps to -1, enable alone to 1, and not enabled to 0.
        Waveform_settings1.ModulationRise = IIf(ModE(12, Me.Name), IIf(ModS(12, Me.Name), -1, 1), 0)
        Waveform_settings1.ModulationFall = IIf(ModE(13, Me.Name), IIf(ModS(13, Me.Name), -1, 1), 0)
    End Sub

End Class

' Converts between raw register values and engineering quantities (frequencies, dB gains, times,
' percentages, and voltage or current strings) in both directions, for the device selected by id.
' Most functions are formulas over their arguments and shared per-id arrays such as Filter_Freq,
' SwitchFreq_Val, OPV_Nom, IPI_Nom and Board. A few write shared state: Time_Period_4_DC fills
' T4DC, Reg_2_FFXY fills FF_idx and FF_XY, and SF_Conversion sets CS1_V_Range, which
' Reg_2_DTThresh and CS1OCP_Conversion read. Several conversions swap a stored SwitchFreq_Val of
' 6250 for 48.828125 during the calculation and put 6250 back at the end.
Partial Module md_Conversion
    Public Function R_2_ZF(id As Integer, Bu As Single) As Single
        ' Inverse of ZF_2_R. It solves r = exp(-2πf/Fs) for f as -ln(r)·Fs/(2π), with
        ' Filter_Freq(id) as Fs. For example, Fs 1000 and Bu 0.5 give 0.693·1000/6.283 ≈ 110.3. A
        ' Bu of 0 makes Log return -Infinity, and a negative Bu gives NaN.
        R_2_ZF = -(Math.Log(Bu) * Filter_Freq(id)) / (2 * Math.PI)
    End Function
    Public Function R_2_PF(id As Integer, Au As Single) As Single
        ' Same formula as R_2_ZF, applied to Au. PF_2_R reverses it.
        R_2_PF = -(Math.Log(Au) * Filter_Freq(id)) / (2 * Math.PI)
    End Function
    Public Function R_2_LG(id As Integer, Du As Single) As Single
        ' The square root is |1 − e^(−jωT)| = 2·sin(ωT/2), with ωT = 2π·10/Filter_Freq(id). It is
        ' scaled by LFG, and LG_2_R builds the same reference magnitude.
        Dim Du_Mag As Single = Math.Sqrt((1 - Math.Cos((10 * 2 * Math.PI) / Filter_Freq(id))) ^ 2 + (Math.Sin((10 * 2 * Math.PI) / Filter_Freq(id))) ^ 2) * LFG
        ' Du is expressed in dB relative to that reference, so Du equal to Du_Mag gives 0 dB.
        R_2_LG = 20 * Math.Log10(Du / Du_Mag)
    End Function
    Public Function R_2_HGDC(id As Integer, Au As Single, Bu As Single, Cu As Single)
        ' The ratio uses (Bu−1)/(Au−1), so an Au of 1 divides by zero.
        R_2_HGDC = 20 * Math.Log10(Cu * (Bu - 1) / (HFG * (Au - 1)))
    End Function
    Public Function R_2_HG(id As Integer, Au As Single, Bu As Single, Cu As Single) As Single
        ' HG_2_R is the inverse. It solves this expression for Cu as 10^(HG/20)·HFG·(1+Au)/(1+Bu).
        R_2_HG = 20 * Math.Log10((Cu * (Bu + 1) / (HFG * (Au + 1))))
    End Function
    Public Function PF_2_R(id As Integer, PF As Single)
        ' Maps a frequency to the coefficient exp(−2π·PF/Fs). For example, PF 110.3 with
        ' Filter_Freq 1000 returns about 0.5, which reverses the R_2_PF example.
        PF_2_R = Math.Exp(-((2 * Math.PI * PF) / Filter_Freq(id)))
    End Function
    Public Function New_Bu(id As Integer, Au_new As Single, Au_old As Single, Bu_old As Single)
        ' When Au_new equals Au_old, the numerator reduces to Bu(Au²−1) and the denominator to
        ' Au²−1, so Bu_old comes back unchanged.
        New_Bu = (Au_old - Au_new - Bu_old + (Au_new * Au_old * Bu_old)) / (Au_new * Au_old + Au_old * Bu_old - Au_new * Bu_old - 1)
    End Function
    Public Function New_Bu_Bmoved(id As Integer, Au_old As Single, Cu_old As Single, Bu_old As Single, HFGain As Single)
        ' Let X = Cu_old·(Bu_old+1) and Y = HFG·HFGain·(1−Au_old). This returns (X−Y)/(X+Y) and
        ' New_Cu_Bmoved returns (X+Y)/2. Together they keep New_Cu·(New_Bu+1) = X and make
        ' New_Cu·(1−New_Bu) = Y.
        New_Bu_Bmoved = (Cu_old * (Bu_old + 1) + HFG * HFGain * (Au_old - 1)) / (Cu_old * (Bu_old + 1) + HFG * HFGain * (1 - Au_old))
    End Function
    Public Function New_Cu_Bmoved(id As Integer, Au_old As Single, Cu_old As Single, Bu_old As Single, HFGain As Single)
        ' Must be paired with New_Bu_Bmoved on the same inputs for the identities noted there to
        ' hold.
        New_Cu_Bmoved = (Cu_old * (Bu_old + 1) + HFG * HFGain * (1 - Au_old)) / 2
    End Function
    Public Function ZF_2_R(id As Integer, ZF As Single)
        ' Exponent for the same mapping as PF_2_R. R_2_ZF reverses it.
        Dim pw As Single = -(2 * Math.PI * ZF) / Filter_Freq(id)
        ZF_2_R = Math.Exp(pw)

    End Function
    ''' <summary>
    ''' Unlike the other HG conversions, Du is accepted but not used.
    ''' </summary>
    Public Function HG_2_R(id As Integer, HG As Single, Au As Single, Bu As Single, Du As Single)
        'From Simulink 
        HG_2_R = (10 ^ (HG / 20)) * HFG * (1 + Au) / (1 + Bu)
    End Function
    Public Function LG_2_R(id As Integer, LG As Single) As Single
        ' Same reference magnitude as R_2_LG, computed in steps. The result is Du_Mag·10^(LG/20),
        ' so LG 0 returns Du_Mag itself.
        Dim wcTs As Single = (10 * 2 * Math.PI) / Filter_Freq(id)
        Dim Du_Mag_1 As Single = Math.Pow((1 - Math.Cos(wcTs)), 2)
        Dim Du_Mag_2 As Single = Math.Pow((Math.Sin(wcTs)), 2)
        Dim Du_Mag As Single = (Math.Sqrt(Du_Mag_1 + Du_Mag_2)) * LFG
        LG_2_R = Du_Mag * Math.Pow(10, LG / 20)
    End Function
    ''' <summary>
    ''' Computes the duty fraction and two phase codes for one output channel of device id and
    ''' stores them in T4DC(0..2, id).
    ''' </summary>
    Public Sub Time_Period_4_DC(wave As Integer, id As Integer)
        'Wave is channel of wave number 0-6
        'OUTA=0, OUTB=1, OUTC=2, OUTD=3, SRA=4, SRB=5, AUX=6

        Dim F_Time As Single
        Dim R_Time As Single
        Dim Period As Single
        Dim F_R_Same_Phase As Integer
        Dim S_A_Same_Phase As Integer

        ' Get_Val is called for each name before the matching array is read below.
        Get_Val("ModE", id)
        Get_Val("ModS", id)
        'ModancE is 0 if on same edge as the initial output 
        'ModancE is 1 if on opposite edge as the initial output

        If ModE(wave * 2, id) Then
            If ModS(wave * 2, id) Then
                F_R_Same_Phase = 1
            Else
                F_R_Same_Phase = -1
            End If
        Else
            F_R_Same_Phase = 0
        End If


        ' The second pair at index wave*2+1 uses the opposite sign: ModS set gives −1 and ModS
        ' clear gives 1.
        If ModE(wave * 2 + 1, id) Then
            If ModS(wave * 2 + 1, id) Then
                S_A_Same_Phase = -1
            Else
                S_A_Same_Phase = 1
            End If
        Else
            S_A_Same_Phase = 0
        End If

        ' Each channel reads its fall time from index 1 and its rise time from index 0. Channels
        ' 0–5 take Period from SwitchFreq_Val and channel 6 from AuxFreq_Val. A wave outside 0–6
        ' leaves all three values at 0, so the fraction below becomes 0/0, which is NaN in Single.
        Select Case wave
            Case 0
                Get_Val("OUTA_R", id)
                Get_Val("OUTA_F", id)
                F_Time = OUTA_T(1, id)
                R_Time = OUTA_T(0, id)
                Period = 1000 / SwitchFreq_Val(id)
            Case 1
                Get_Val("OUTB_R", id)
                Get_Val("OUTB_F", id)
                F_Time = OUTB_T(1, id)
                R_Time = OUTB_T(0, id)
                Period = 1000 / SwitchFreq_Val(id)

            Case 2
                Get_Val("OUTC_R", id)
                Get_Val("OUTC_F", id)
                F_Time = OUTC_T(1, id)
                R_Time = OUTC_T(0, id)
                Period = 1000 / SwitchFreq_Val(id)

            Case 3
                Get_Val("OUTD_R", id)
                Get_Val("OUTD_F", id)
                F_Time = OUTD_T(1, id)
                R_Time = OUTD_T(0, id)
                Period = 1000 / SwitchFreq_Val(id)

            Case 4
                Get_Val("SR1_R", id)
                Get_Val("SR1_F", id)
                F_Time = SR1_T(1, id)
                R_Time = SR1_T(0, id)
                Period = 1000 / SwitchFreq_Val(id)

            Case 5
                Get_Val("SR2_R", id)
                Get_Val("SR2_F", id)
                F_Time = SR2_T(1, id)
                R_Time = SR2_T(0, id)
                Period = 1000 / SwitchFreq_Val(id)

            Case 6
                Get_Val("OUTAUX_R", id)
                Get_Val("OUTAUX_F", id)
                F_Time = OUTAUX_T(1, id)
                R_Time = OUTAUX_T(0, id)
                Period = 1000 / AuxFreq_Val(id)

        End Select
        Dim DC_Diff As Single

        ' For calculation on Duty cycle determination and resultant DC
        If R_Time < F_Time Then
            ' When the rise comes first, the high time is the plain difference.
            DC_Diff = F_Time - R_Time
        Else
            ' Otherwise the high time wraps past the period end. For example, Period 10, R 8 and F
            ' 3 give 3 + 2 = 5, a fraction of 0.5. Equal R and F give a full Period, a fraction of
            ' 1.
            DC_Diff = (F_Time + (Period - R_Time))
        End If
        ' Added a global array to hold the DC and F_R_Same_Phase and SA_Same_Phase values
        T4DC(0, id) = CSng(DC_Diff / Period)
        T4DC(1, id) = F_R_Same_Phase
        T4DC(2, id) = S_A_Same_Phase

    End Sub
    Public Function Reg_2_DTThresh(reg As Integer, id As Integer) As String
        ' Scales reg by 16/4095 of IPI_Nom·CS1_V_Range and rounds to 3 decimals. The result
        ' depends on the CS1_V_Range last set by SF_Conversion.
        Reg_2_DTThresh = CStr(Math.Round(CDbl(IPI_Nom(0, id) * reg * 16 * CS1_V_Range / 4095), 3))
    End Function
    Public Function Reg_2_DTCmb(reg As Integer) As Integer
        ' Maps registers 1–7 to 7 down to 1, and registers 0 and 8 both to 8. Values above 8 pass
        ' through.
        If reg < 8 Then Reg_2_DTCmb = 8 - reg
        If reg > 7 Then Reg_2_DTCmb = reg
        If reg = 0 Or reg = 8 Then Reg_2_DTCmb = 8
    End Function
    Public Function DTCmb_2_Reg(DTCMB As Integer) As Integer
        ' The inverse of Reg_2_DTCmb: 7 down to 1 go back to registers 1 to 7, 8 gives 0 and
        ' values above 8 pass through.
        If DTCMB < 8 Then DTCmb_2_Reg = 8 - DTCMB
        If DTCMB > 8 Then DTCmb_2_Reg = DTCMB
        If DTCMB = 8 Then DTCmb_2_Reg = 0
    End Function
    ''' <summary>
    ''' Values below 8 give +5 per step, and values from 8 upward give −5 per step above 8. For
    ''' example, 3 → 15, 8 → 0 and 10 → −10.
    ''' </summary>
    Public Function DTReg_2_Time(DTCMB As Integer) As Integer
        If DTCMB < 8 Then
            DTReg_2_Time = DTCMB * 5
        Else
            DTReg_2_Time = (DTCMB - 8) * (-5)
        End If

    End Function
    Public Function DTCmb_2_Time(DTCMB As Integer, id As Integer) As Integer
        ' Scales the distance from 8 by ADS(id)+1. For example, 5 with ADS 1 gives 3·2·5 = 30, and
        ' values above 8 go negative.
        DTCmb_2_Time = (8 - DTCMB) * (ADS(id) + 1) * 5
    End Function
    Public Function Reg_2_LFGain(reg As Integer, id As Integer) As Single
        Dim mult As Integer
        Dim reset As Boolean
        reset = False

        ' A stored 6250 is treated as 48.828125 for this calculation and restored below. 48.828125
        ' is what SF_Conversion returns for register 0.
        If SwitchFreq_Val(id) = 6250 Then
            SwitchFreq_Val(id) = 48.828125
            reset = True
        End If
        ' A register of 0 is treated as 1, so Log10 gets a positive argument.
        If reg = 0 Then reg = 1

        ' mult steps through 1, 2, 4 and 8 as SwitchFreq_Val·1000 crosses 97700, 195300 and
        ' 390600. The same buckets appear in LFGain_2_Reg, so the two stay inverse.
        If SwitchFreq_Val(id) * 1000 < 97700 Then
            mult = 1
        ElseIf SwitchFreq_Val(id) * 1000 < 195300 Then
            mult = 2
        ElseIf SwitchFreq_Val(id) * 1000 < 390600 Then
            mult = 4
        Else
            mult = 8
        End If

        ' For example, SwitchFreq_Val 100 gives mult 2, and reg 10 gives
        ' 20·log10(1,000,000/2573.6) ≈ 51.8 dB.
        Reg_2_LFGain = 20 * Math.Log10((reg * SwitchFreq_Val(id) * 1000) / (204.8 * mult * 2 * Math.PI))
        If reset Then SwitchFreq_Val(id) = 6250
    End Function
    Public Function Reg_2_ModH(reg As Integer) As Single
        ' Fixed table: 12.5, 25, 31.25, 37.5, 43.75, 46.88, 48.44 and 50 for registers 0–7. Any
        ' other register returns 0.
        Select Case reg
            Case 0
                Reg_2_ModH = 12.5
            Case 1
                Reg_2_ModH = 50.0 / 2
            Case 2
                Reg_2_ModH = 50.0 * 5.0 / 2 / 4
            Case 3
                Reg_2_ModH = 50.0 * 6.0 / 2 / 4
            Case 4
                Reg_2_ModH = 50.0 * 7.0 / 2 / 4
            Case 5
                Reg_2_ModH = 46.88
            Case 6
                Reg_2_ModH = 48.44
            Case 7
                Reg_2_ModH = 50.0
        End Select
    End Function
    ''' <summary>
    ''' Each register from 1 to 15 sets exactly one of the four slots to a real index, leaves the
    ''' others at −1, and sets that slot's coordinate to 13 + 23·index (index 4 → 105, 7 → 174).
    ''' Register 0 resets all slots to −1/250. Other values leave both arrays unchanged.
    ''' </summary>
    Public Sub Reg_2_FFXY(reg As Integer, id As Integer)
        Select Case reg
            Case 0
                FF_idx(0, id) = -1
                FF_idx(1, id) = -1
                FF_idx(2, id) = -1
                FF_idx(3, id) = -1

                FF_XY(0, id) = 250
                FF_XY(1, id) = 250
                FF_XY(2, id) = 250
                FF_XY(3, id) = 250
            Case 1
                FF_idx(0, id) = -1
                FF_idx(1, id) = 4
                FF_idx(2, id) = -1
                FF_idx(3, id) = -1

                FF_XY(0, id) = 250
                FF_XY(1, id) = 105
                FF_XY(2, id) = 250
                FF_XY(3, id) = 250
            Case 2
                FF_idx(0, id) = -1
                FF_idx(1, id) = 5
                FF_idx(2, id) = -1
                FF_idx(3, id) = -1

                FF_XY(0, id) = 250
                FF_XY(1, id) = 128
                FF_XY(2, id) = 250
                FF_XY(3, id) = 250
            Case 3
                FF_idx(0, id) = -1
                FF_idx(1, id) = -1
                FF_idx(2, id) = -1
                FF_idx(3, id) = 6

                FF_XY(0, id) = 250
                FF_XY(1, id) = 250
                FF_XY(2, id) = 250
                FF_XY(3, id) = 151
            Case 4
                FF_idx(0, id) = 5
                FF_idx(1, id) = -1
                FF_idx(2, id) = -1
                FF_idx(3, id) = -1

                FF_XY(0, id) = 128
                FF_XY(1, id) = 250
                FF_XY(2, id) = 250
                FF_XY(3, id) = 250
            Case 5
                FF_idx(0, id) = 6
                FF_idx(1, id) = -1
                FF_idx(2, id) = -1
                FF_idx(3, id) = -1

                FF_XY(0, id) = 151
                FF_XY(1, id) = 250
                FF_XY(2, id) = 250
                FF_XY(3, id) = 250
            Case 6
                FF_idx(0, id) = 7
                FF_idx(1, id) = -1
                FF_idx(2, id) = -1
                FF_idx(3, id) = -1

                FF_XY(0, id) = 174
                FF_XY(1, id) = 250
                FF_XY(2, id) = 250
                FF_XY(3, id) = 250
            Case 7
                FF_idx(0, id) = -1
                FF_idx(1, id) = 6
                FF_idx(2, id) = -1
                FF_idx(3, id) = -1

                FF_XY(0, id) = 250
                FF_XY(1, id) = 151
                FF_XY(2, id) = 250
                FF_XY(3, id) = 250
            Case 8
                FF_idx(0, id) = -1
                FF_idx(1, id) = 7
                FF_idx(2, id) = -1
                FF_idx(3, id) = -1

                FF_XY(0, id) = 250
                FF_XY(1, id) = 174
                FF_XY(2, id) = 250
                FF_XY(3, id) = 250
            Case 9
                FF_idx(0, id) = -1
                FF_idx(1, id) = -1
                FF_idx(2, id) = 7
                FF_idx(3, id) = -1

                FF_XY(0, id) = 250
                FF_XY(1, id) = 250
                FF_XY(2, id) = 174
                FF_XY(3, id) = 250
            Case 10
                FF_idx(0, id) = -1
                FF_idx(1, id) = -1
                FF_idx(2, id) = 0
                FF_idx(3, id) = -1

                FF_XY(0, id) = 250
                FF_XY(1, id) = 250
                FF_XY(2, id) = 13
                FF_XY(3, id) = 250
            Case 11
                FF_idx(0, id) = -1
                FF_idx(1, id) = 1
                FF_idx(2, id) = -1
                FF_idx(3, id) = -1

                FF_XY(0, id) = 250
                FF_XY(1, id) = 36
                FF_XY(2, id) = 250
                FF_XY(3, id) = 250
            Case 12
                FF_idx(0, id) = -1
                FF_idx(1, id) = 2
                FF_idx(2, id) = -1
                FF_idx(3, id) = -1

                FF_XY(0, id) = 250
                FF_XY(1, id) = 59
                FF_XY(2, id) = 250
                FF_XY(3, id) = 250
            Case 13
                FF_idx(0, id) = -1
                FF_idx(1, id) = 0
                FF_idx(2, id) = -1
                FF_idx(3, id) = -1

                FF_XY(0, id) = 250
                FF_XY(1, id) = 13
                FF_XY(2, id) = 250
                FF_XY(3, id) = 250
            Case 14
                FF_idx(0, id) = -1
                FF_idx(1, id) = -1
                FF_idx(2, id) = 2
                FF_idx(3, id) = -1

                FF_XY(0, id) = 250
                FF_XY(1, id) = 250
                FF_XY(2, id) = 59
                FF_XY(3, id) = 250
            Case 15
                FF_idx(0, id) = -1
                FF_idx(1, id) = -1
                FF_idx(2, id) = -1
                FF_idx(3, id) = 5

                FF_XY(0, id) = 250
                FF_XY(1, id) = 250
                FF_XY(2, id) = 250
                FF_XY(3, id) = 128
        End Select
    End Sub
    Public Function Reg_2_ModL(reg As Integer) As Single
        ' Descending table for registers 0–3. Any other register returns 0.
        Select Case reg
            Case 0
                Reg_2_ModL = 50.0
            Case 1
                Reg_2_ModL = 48.44
            Case 2
                Reg_2_ModL = 46.88
            Case 3
                Reg_2_ModL = 43.75
        End Select
    End Function
    Public Function Reg_2_HFGain(reg As Integer, id As Integer, ZeroFreq As Single, PoleFreq As Single) As Single
        Dim SF_Reset As Boolean
        Dim mult As Integer
        Dim Tpz, z As Single

        SF_Reset = False

        ' Same temporary 6250 substitution as Reg_2_LFGain, restored at the end.
        If SwitchFreq_Val(id) = 6250 Then
            SwitchFreq_Val(id) = 48.828125
            SF_Reset = True
        End If

        If reg = 0 Then reg = 1

        If SwitchFreq_Val(id) * 1000 < 97700 Then
            mult = 1
        ElseIf SwitchFreq_Val(id) * 1000 < 195300 Then
            mult = 2
        ElseIf SwitchFreq_Val(id) * 1000 < 390600 Then
            mult = 4
        Else
            mult = 8
        End If

        ' Tpz and z are the zero and pole frequencies turned into exp(−2πf/Fs) coefficients, with
        ' Fs in Hz.
        Tpz = Math.Exp((-2 * Math.PI * (ZeroFreq)) / (SwitchFreq_Val(id) * 1000))
        z = Math.Exp((-2 * Math.PI * (PoleFreq)) / (SwitchFreq_Val(id) * 1000))

        ' (1 / 2) is 0.5 because VB's / is floating-point division, so each Pow is a square root.
        ' The dB value is reg/7.68 times the pole-term magnitude over the zero-term magnitude.
        Reg_2_HFGain = 20 * Math.Log10((1 * reg) / 7.68 * (Math.Pow((Math.Pow(Math.Cos(0.6283 - z), 2) + 0.00012020000000000001), (1 / 2))) / (Math.Pow((Math.Pow((Math.Cos(0.6283 - (Tpz))), 2) + 0.00012020000000000001), (1 / 2))))
        If SF_Reset Then SwitchFreq_Val(id) = 6250
    End Function
    Public Function HFGain_2_Reg(gain As Single, id As Integer, ZeroFreq As Single, PoleFreq As Single) As Integer
        Dim SF_Reset As Boolean
        Dim TpZ, z, p, HFGC1 As Single

        SF_Reset = False

        If SwitchFreq_Val(id) = 6250 Then
            SwitchFreq_Val(id) = 48.828125
            SF_Reset = True
        End If
        TpZ = Math.Exp((-2 * Math.PI * (ZeroFreq)) / (SwitchFreq_Val(id) * 1000))
        z = Math.Exp((-2 * Math.PI * (PoleFreq)) / (SwitchFreq_Val(id) * 1000))
        p = Math.Pow(10, (gain / 20))
        ' The zero and pole terms are swapped relative to Reg_2_HFGain, which undoes that ratio.
        HFGC1 = p * Math.Pow((Math.Pow(Math.Cos(0.6283 - TpZ), 2) + 0.00012020000000000001), (1 / 2)) / (Math.Pow((Math.Pow((Math.Cos(0.6283 - (z))), 2) + 0.00012020000000000001), (1 / 2)))

        ' 256·0.03 equals 7.68, the divisor used in Reg_2_HFGain. CInt rounds half to even, and
        ' the result is clamped to 0–255.
        HFGain_2_Reg = CInt(((HFGC1) * 256) * 0.03)

        If HFGain_2_Reg < 0 Then HFGain_2_Reg = 0
        If HFGain_2_Reg > 255 Then HFGain_2_Reg = 255
        If SF_Reset Then SwitchFreq_Val(id) = 6250
    End Function
    Public Function SoftSwitchTime(reg As Single, id As Integer) As String
        ' Registers 0–3 divide 1024, 256, 64 or 32 by SwitchFreq_Val; for example, 100 gives
        ' "10.24 ms". Any other register returns Nothing. Unlike its neighbours, this function
        ' applies no 6250 substitution.
        Select Case reg
            Case 0
                SoftSwitchTime = CStr(1024.0F / SwitchFreq_Val(id)) & " ms"
            Case 1
                SoftSwitchTime = CStr(256.0F / SwitchFreq_Val(id)) & " ms"
            Case 2
                SoftSwitchTime = CStr(64.0F / SwitchFreq_Val(id)) & " ms"
            Case 3
                SoftSwitchTime = CStr(32.0F / SwitchFreq_Val(id)) & " ms"
        End Select
    End Function
    Public Function LFGain_2_Reg(gain As Single, id As Integer) As Integer
        Dim mult As Integer
        Dim Gain_Mag As Single
        Dim LFGC2 As Single
        Dim reset As Boolean
        reset = False
        If SwitchFreq_Val(id) = 6250 Then
            SwitchFreq_Val(id) = 48.828125
            reset = True
        End If

        If SwitchFreq_Val(id) * 1000 < 97700 Then
            mult = 1
        ElseIf SwitchFreq_Val(id) * 1000 < 195300 Then
            mult = 2
        ElseIf SwitchFreq_Val(id) * 1000 < 390600 Then
            mult = 4
        Else
            mult = 8
        End If

        ' Inverse of Reg_2_LFGain: the register is 204.8·mult·2π·10^(gain/20)/(Fs·1000). With
        ' SwitchFreq_Val 100, 51.8 dB comes back as about 10.
        Gain_Mag = 10 ^ (gain / 20)
        LFGC2 = (2 * Math.PI * (Gain_Mag)) / (SwitchFreq_Val(id) * 1000)

        LFGain_2_Reg = CInt(204.8 * LFGC2 * mult)
        If LFGain_2_Reg < 0 Then LFGain_2_Reg = 0
        If LFGain_2_Reg > 255 Then LFGain_2_Reg = 255
        If reset Then SwitchFreq_Val(id) = 6250
    End Function
    Public Function Reg_2_Freq(reg As Integer, id As Integer) As Single
        Dim reset As Boolean
        reset = False

        If SwitchFreq_Val(id) = 6250 Then
            SwitchFreq_Val(id) = 48.828125
            reset = True
        End If

        If reg = 0 Then reg = 1
        ' reg/256 is treated as the coefficient exp(−2πf/Fs) and solved for f. For example,
        ' SwitchFreq_Val 100 and reg 128 give about 11032, and reg 256 would give 0. Register 0 is
        ' raised to 1 so Log stays finite.
        Reg_2_Freq = Math.Log(reg / 256) * SwitchFreq_Val(id) * 1000 / (-2 * Math.PI)

        If reset Then SwitchFreq_Val(id) = 6250
    End Function
    Public Function Freq_2_Reg(freq As Single, id As Integer) As Integer
        Dim reset As Boolean
        reset = False

        If SwitchFreq_Val(id) = 6250 Then
            SwitchFreq_Val(id) = 48.828125
            reset = True
        End If

        ' Inverse of Reg_2_Freq. Frequency 0 gives 256, which is clamped to 255.
        Freq_2_Reg = CInt(Math.Exp((-2 * Math.PI * freq) / (SwitchFreq_Val(id) * 1000)) * 256)
        If Freq_2_Reg < 0 Then Freq_2_Reg = 0
        If Freq_2_Reg > 255 Then Freq_2_Reg = 255
        If reset Then SwitchFreq_Val(id) = 6250
    End Function
    Public Function Res_Freq_Conversion(reg As Integer) As Single
        ' For example, reg 125 gives 1/0.01 = 100. A reg of 0 divides by zero in floating point,
        ' giving Infinity.
        Res_Freq_Conversion = 1.0 / (80 * reg * 0.000001)
    End Function
    Public Function BM_Freq_Conversion(reg As Integer) As Single
        ' Same shape with a factor of 5; reg 200 gives 1000.
        BM_Freq_Conversion = 1 / (5 * reg * 0.000001)
    End Function
    Public Function Res_Reg_2_Time_Conversion(reg As Integer, type As Integer) As Single
        Select Case type
            Case 0
                Res_Reg_2_Time_Conversion = reg * 5 + 0
            Case 1
                ' Type 1 reads reg as a signed 8-bit step count. For example, 250 → (256−250)·−5 =
                ' −30. Type 0 is all positive and type 2 all negative.
                Res_Reg_2_Time_Conversion = IIf(reg < 128, reg * 5, (256 - reg) * (-5)) + 0
            Case 2
                Res_Reg_2_Time_Conversion = reg * (-5) + 0
        End Select
    End Function
    Public Function Time_2_Res_Reg_Conversion(val As Integer, type As Integer) As Single
        Select Case type
            Case 0
                Time_2_Res_Reg_Conversion = (val - 0) / 5
            Case 1
                ' Inverse of the function above. A negative val in type 1 maps back into the upper
                ' half, so −30 → 256 − 6 = 250. The result is not rounded, so a val that is not a
                ' multiple of 5 gives a fraction.
                Time_2_Res_Reg_Conversion = IIf(val >= 0, (val - 0) / 5, 256 - ((val - 0) / (-5)))
            Case 2
                Time_2_Res_Reg_Conversion = (val - 0) / (-5)
        End Select
    End Function
    Public Function Res_Reg_2_Time_ConversionSR(reg As Integer, type As Integer) As Single
        Select Case type
            Case 0
                Res_Reg_2_Time_ConversionSR = reg * 5 + 160
            Case 1
                ' Same as the plain version, shifted by 160. For example, type 1 with reg 250
                ' gives −30 + 160 = 130.
                Res_Reg_2_Time_ConversionSR = IIf(reg < 128, reg * 5, (256 - reg) * (-5)) + 160
            Case 2
                Res_Reg_2_Time_ConversionSR = reg * (-5) + 160
        End Select
    End Function
    Public Function Time_2_Res_Reg_ConversionSR(val As Integer, type As Integer) As Single
        Select Case type
            Case 0
                Time_2_Res_Reg_ConversionSR = (val - 160) / 5
            Case 1
                ' Removes the 160 offset first, so 130 → 256 − (−30/−5) = 250.
                Time_2_Res_Reg_ConversionSR = IIf(val >= 160, (val - 160) / 5, 256 - ((val - 160) / (-5)))
            Case 2
                Time_2_Res_Reg_ConversionSR = (val - 160) / (-5)
        End Select
    End Function
    Public Function SF_Conversion(reg As Integer, id As Integer) As Single
        Dim nSF As Single
        Dim Fs As Single
        Dim Current As Single

        'Converting register value to multiplier value
        If reg < 16 Then
            ' The divider falls in three linear segments: step 128 from 4096 for registers 0–15,
            ' step 64 from 2048 for 16–31, and step 32 from 1024 from 32 on. So reg 0 → 48.828125,
            ' 16 → 97.65625 and 32 → 195.3125. At reg 64 the divider reaches 0 and Fs becomes
            ' Infinity.
            nSF = 4096 - 128 * reg
        ElseIf reg < 32 Then
            nSF = 2048 - 64 * (reg - 16)
        Else
            nSF = 1024 - 32 * (reg - 32)
        End If

        'Converting to Switching Frequency in kHz using Board frequency of 200 MHz 
        Fs = 200.0F * 1000 / nSF

        ' Current is Fs only when Board(27, id) equals 1. It is doubled for Full_Bridge, then
        ' multiplied by 1000.
        If Board(27, id) = 1 Then
            Current = CSng(Fs)
        Else
            Current = 0
        End If
        If Full_Bridge(id) Then Current = 2 * Current
        Current = Current * 1000

        ' Expression based on Excel Formula
        Dim IPIDAC As Single
        IPIDAC = CSng(-0.00000000008 * Current ^ 2 - 0.0003 * Current + 1487)

        ' This side effect feeds Reg_2_DTThresh and CS1OCP_Conversion. With Current 0, IPIDAC is
        ' 1487 and CS1_V_Range is exactly 1.4.
        CS1_V_Range = 2081.7999999999997 / IPIDAC

        SF_Conversion = CSng(Fs)
    End Function
    Public Function AF_Conversion(reg As Integer) As Single
        Dim nAF As Single
        Dim Fa As Single

        'Converting register value to multiplier value
        If reg < 16 Then
            ' Same register-to-divider mapping as SF_Conversion, without its side effects.
            nAF = 4096 - 128 * reg
        ElseIf reg < 32 Then
            nAF = 2048 - 64 * (reg - 16)
        Else
            nAF = 1024 - 32 * (reg - 32)
        End If

        'Converting to Switching Frequency in kHz using Board frequency of 200 MHz 
        Fa = 200.0F * 1000 / nAF

        AF_Conversion = CSng(Fa)
    End Function
    Public Function Temp_Conversion(reg_val As Integer) As Single
        ' Scales a 0–4095 reading to 0–1600 and rounds to a whole number.
        Temp_Conversion = Math.Round(((reg_val * 1.6 * 1000) / 4095), 0)
    End Function
    Public Function Temp_cmb_Conversion(ind As Integer) As String
        ' Str leaves a leading space for non-negative numbers, so 8 gives " 25mV".
        Temp_cmb_Conversion = Str(ind * 3.125) & "mV"
    End Function
    Public Function OVS_Conversion(reg_val As Integer, id As Integer) As String
        Dim Maxval As Integer
        Maxval = 160
        ' reg·1.6/256 equals reg·0.00625, so both halves of the string move together, and 160
        ' would give exactly 1.0. For example, 80 gives 50% and half of OPV_Nom. The Str/Val pass
        ' applies the 3-decimal rounding to the ratio before it multiplies OPV_Nom.
        If reg_val = Maxval Then
            OVS_Conversion = Str(Math.Round(100D, 1)) & "%.." & Str(Math.Round(OPV_Nom(0, id), 2)) & " V"
        Else
            OVS_Conversion = Str(Math.Round(reg_val * 0.625, 1)) & "%.." & Str(Math.Round(OPV_Nom(0, id) * (Val(Str(Math.Round((reg_val * 1.6) / 256, 3)))), 2)) & " V"
        End If
    End Function
    Public Function OVS_Conversion2(reg_val As Integer, id As Integer) As Single
        Dim Maxval As Integer
        Maxval = 160
        ' Numeric form of the voltage part of OVS_Conversion.
        If reg_val = Maxval Then
            OVS_Conversion2 = Math.Round(OPV_Nom(0, id), 2)
        Else
            OVS_Conversion2 = Math.Round(OPV_Nom(0, id) * (Val(Str(Math.Round((reg_val * 1.6) / 256, 3)))), 2)
        End If
    End Function
    Public Function VS3OVP_Conversion(reg_val As Integer, id As Integer) As String
        ' The fraction is (89 + reg)/128·1.6. For example, reg 7 gives 96/128·1.6 = 1.2, that is
        ' 120% and 1.2·OPV_Nom.
        VS3OVP_Conversion = Str(Math.Round(((89 + reg_val) / 128) * 1.6 * 100, 1)) & "%.." & Str(Math.Round(((89 + reg_val) / 128) * 1.6 * OPV_Nom(0, id), 1)) & " V"
    End Function
    Public Function VS1FOVP_Conversion(reg_val As Integer, id As Integer) As String
        ' The fraction runs from 0.8 at reg 0 to 1.6 at reg 64, that is 80% to 160% of OPV_Nom.
        VS1FOVP_Conversion = Str(Math.Round(((0.8 * reg_val / 64) + 0.8) * 100, 1)) & "%.." & Str(Math.Round(((0.8 * reg_val / 64) + 0.8) * OPV_Nom(0, id), 1)) & " V"
    End Function
    Public Function VS1UVP_Conversion(reg_val As Integer, id As Integer) As String
        ' The fraction is reg/128·1.6, so reg 64 gives 80%.
        VS1UVP_Conversion = Str(Math.Round((reg_val / 128) * 1.6 * 100, 2)) & "%.." & Str(Math.Round((reg_val / 128) * 1.6 * OPV_Nom(0, id), 2)) & " V"
    End Function
    Public Function CS1OCP_Conversion(reg_val As Integer, id As Integer) As String
        ' Uses the CS1_V_Range last set by SF_Conversion. Each register step adds 8/256 of
        ' IPI_Nom·CS1_V_Range.
        CS1OCP_Conversion = Str(Math.Round((IPI_Nom(0, id) * ((1 + (8 * reg_val)) / 256)) * CS1_V_Range, 2)) & " A"
    End Function
    Public Function CS2OCP_Conversion(reg_val As Integer, id As Integer) As String
        Dim mult As Integer

        ' mult is 2 when CS2_Nom(1, id) is 0 and 1 when it is 1. Any other value leaves mult at 0
        ' and the divisions below by zero.
        Select Case CS2_Nom(1, id)
            Case 0
                mult = 2
            Case 1
                mult = 1
        End Select
        ' The current is (1+reg)/256·120/(mult·Board(3, id)). The percent divides that further by
        ' Board(4, id) and multiplies by 100. For example, reg 255, mult 1 and Board(3) 1 give 120
        ' A.
        CS2OCP_Conversion = Str(Math.Round(((1 + reg_val) / 256) * 0.12 * 1000 * 100 / (mult * Board(3, id) * Board(4, id)), 2)) & "% | " & Str(Math.Round(((1 + reg_val) / 256) * 0.12 * 1000 / (mult * Board(3, id)), 2)) & " A"

    End Function
    Public Function CS2CCM_Conversion(reg_val As Integer, id As Integer) As String
        Dim mult As Integer
        Dim IA As Single

        Select Case CS2_Nom(1, id)
            Case 0
                mult = 2
            Case 1
                mult = 1
        End Select

        ' Registers 0 through 5 all collapse to 0 before the same current formula.
        reg_val = reg_val - 5
        reg_val = IIf(reg_val < 0, 0, reg_val)

        IA = ((1 + reg_val) / 256) * 0.12 * 1000 / (mult * Board(3, id))
        CS2CCM_Conversion = Str(Math.Round(IA, 2)) & "A"
    End Function
    Public Function CS2LL_Conversion(reg_val As Integer, id As Integer) As String
        Dim mult As Integer
        Dim val As Single

        Select Case CS2_Nom(1, id)
            Case 0
                mult = 2
            Case 1
                mult = 1
        End Select

        ' Each register step doubles the divisor, so the result halves.
        val = (Board(3, id) * 0.1 * OPV_Nom(0, id)) / (0.12 / mult * (2 ^ reg_val))
        CS2LL_Conversion = Str(Math.Round(val, 2))
    End Function
    Public Function LLM_Conversion(reg_val As Integer, id As Integer) As String
        Dim mult As Integer
        Dim Ia As Single

        ' The mult values here are 60 and 120, in the opposite order to the other CS2 conversions.
        Select Case CS2_Nom(1, id)
            Case 0
                mult = 60
            Case 1
                mult = 120
        End Select

        ' Ia is divided by 2^LLMS(id). The string then gives Ia/Board(3, id) in amps and
        ' Ia·100/(Board(3)·Board(4)) as a percent.
        Ia = (0.0781 * reg_val * mult) / (2 ^ LLMS(id))
        LLM_Conversion = Str(Math.Round(Ia / Board(3, id), 3)) & "A | " & Str(Math.Round((Ia * 100) / (Board(3, id) * Board(4, id)), 2)) & "%"
    End Function
End Module

' Reads one named setting, measurement or flag group from the device selected by id and stores the
' decoded result in the module's per-device arrays, where id is always the last index. Get_Val
' dispatches on the name string. Each branch calls I2C with a register address, "R", and the top
' and bottom bit of a field, then unpacks bits, rescales, maps to a signed value, or passes the
' raw field to a converter such as SF_Conversion, Reg_2_Freq or R_2_ZF. Some branches use values
' stored by other branches, so call order matters: "IPP" and "OPP" multiply earlier readings,
' "Mod" uses Full_Bridge, "Filter" uses Res_Mode, and the single HFGain reads use the stored zero
' and pole frequencies. The Boolean result is the status of the branch's last I2C call.
Partial Module md_Conversion
    ''' <summary>
    ''' Cntrl_Indi must match a Case label exactly, spaces and capitals included. id is passed
    ''' unchanged to I2C and every converter and also indexes the result arrays.
    ''' </summary>
    Public Function Get_Val(Cntrl_Indi As String, id As Integer) As Boolean
        ' OK is only assigned from I2C calls, so a branch that reads nothing returns the default
        ' False.
        Dim OK As Boolean
        ' i receives the field from every read. A later read in the same branch overwrites it, so
        ' each branch stores or uses i before its next I2C call. k is the bit loop counter and, in
        ' the CS2 branches, also holds the 60/120 scale value.
        Dim i, k As Integer
        Dim b As Single
        Dim c As Single
        ' Holds bit 0 of the four registers read by "VSB Edge", one entry per register, weighted
        ' 2^k when they are combined.
        Dim EdgeBits(3) As Integer
        Select Case Cntrl_Indi
            Case "Flags1" 'Reading of Flags
                ' The 7..0 field is the whole byte. The loop below splits it into eight 0/1
                ' entries.
                OK = I2C(id, &H0, "R", 7, 0, i)
                For k = 0 To 7
                    ' The bit order is reversed: register bit k goes to index 7-k, so index 0
                    ' holds bit 7. Example: i = &H81 gives Flags1(0) = 1, Flags1(7) = 1, and zeros
                    ' between. (i And 2^k) is either 0 or 2^k, so the quotient is 0 or 1.
                    Flags1(7 - k, id) = (i And 2 ^ k) / 2 ^ k
                Next k

            Case "Flags2"
                ' Flags2 to Flags4 and LFlags1 to LFlags4 repeat the Flags1 unpacking on registers
                ' &H1 to &H7, one register each, with the same reversed bit order.
                OK = I2C(id, &H1, "R", 7, 0, i)
                For k = 0 To 7
                    Flags2(7 - k, id) = (i And 2 ^ k) / 2 ^ k
                Next k

            Case "Flags3"
                OK = I2C(id, &H2, "R", 7, 0, i)
                For k = 0 To 7
                    Flags3(7 - k, id) = (i And 2 ^ k) / 2 ^ k
                Next k

            Case "Flags4"
                OK = I2C(id, &H3, "R", 7, 0, i)
                For k = 0 To 7
                    Flags4(7 - k, id) = (i And 2 ^ k) / 2 ^ k
                Next k

            ' The LFlags groups sit in registers &H4 to &H7, directly after the four Flags
            ' registers.
            Case "LFlags1"
                OK = I2C(id, &H4, "R", 7, 0, i)
                For k = 0 To 7
                    LFlags1(7 - k, id) = (i And 2 ^ k) / 2 ^ k
                Next k

            Case "LFlags2"
                OK = I2C(id, &H5, "R", 7, 0, i)
                For k = 0 To 7
                    LFlags2(7 - k, id) = (i And 2 ^ k) / 2 ^ k
                Next k

            Case "LFlags3"
                OK = I2C(id, &H6, "R", 7, 0, i)
                For k = 0 To 7
                    LFlags3(7 - k, id) = (i And 2 ^ k) / 2 ^ k
                Next k

            Case "LFlags4"
                OK = I2C(id, &H7, "R", 7, 0, i)
                For k = 0 To 7
                    LFlags4(7 - k, id) = (i And 2 ^ k) / 2 ^ k
                Next k

            Case "VS3"
                ' Bits 15..4 form a 12-bit code from 0 to 4095. The scale maps full code to 1.6
                ' times the nominal value: with i = 2048 the result is about 0.8 * OPV_Nom(0, id).
                OK = I2C(id, &H17, "R", 15, 4, i)
                ' The stored value is the one later multiplied by OPI_Val in the "OPP" branch.
                OPV_Val(id) = OPV_Nom(0, id) * i * 1.6 / (2 ^ 12 - 1)
            Case "VS2"
                OK = I2C(id, &H16, "R", 15, 4, i)
                ' Scaled with the same OPV_Nom(0, id) factor and 12-bit formula as the branch
                ' above.
                VS2_Val(id) = OPV_Nom(0, id) * i * 1.6 / (2 ^ 12 - 1)
            Case "VS1"
                OK = I2C(id, &H15, "R", 15, 4, i)
                ' Same 12-bit scaling again, stored in VS1_Val.
                VS1_Val(id) = OPV_Nom(0, id) * i * 1.6 / (2 ^ 12 - 1)

            Case "CS1"
                OK = I2C(id, &H13, "R", 15, 4, i)
                ' The 12-bit code is scaled by IPI_Nom and CS1_V_Range over 4095. The result feeds
                ' the "IPP" product.
                IPI_Val(id) = IPI_Nom(0, id) * i * CS1_V_Range / 4095
            Case "CS2"
                ' Bit 5 of &H27 is a one-bit range selector, so the Select below only ever sees 0
                ' or 1 and sets k to 60 or 120. "CS2 Nom" decodes the same bit.
                OK = I2C(id, &H27, "R", 5, 5, i)
                Select Case i
                    Case 0
                        k = 60
                    Case 1
                        k = 120
                End Select
                Dim OPI_Scale_CS2 As Single
                ' The scale per code step is k / (4096 * Board(3, id)). With k = 120 and a full
                ' code of 4095, OPI_Val comes to about 119.97 / Board(3, id).
                OPI_Scale_CS2 = k / (4096 * Board(3, id))
                ' This second read overwrites i, so the range bit has to be decoded into k before
                ' it.
                OK = I2C(id, &H18, "R", 15, 4, i)
                OPI_Val(id) = i * OPI_Scale_CS2
            Case "CS2 Reg"
                OK = I2C(id, &H18, "R", 15, 4, i)
                ' Keeps the raw 12-bit code from the same field that the "CS2" branch scales.
                CS2_Reg(id) = i
            Case "Mod"
                OK = I2C(id, &H1E, "R", 7, 0, i)
                ' The byte is scaled to a percentage: i = 128 gives 100 * 128 / 255, about 50.2.
                Mod_Val(id) = 100 * i / (2 ^ 8 - 1)
                DR_Avg_Val(id) = 0
                ' DR_Val(0..30, id) is a 31-entry moving window. Each call shifts entries 1..30
                ' down one place, dropping the oldest, and sums them on the way.
                For k = 0 To 29
                    DR_Val(k, id) = DR_Val(k + 1, id)
                    DR_Avg_Val(id) += DR_Val(k, id)
                Next k
                ' The newest sample enters at index 30 as a fraction from 0 to 1 (i / 255). It is
                ' added to the sum before dividing by 31, so the average covers exactly the 31
                ' window entries. A new device fills the window gradually from whatever the array
                ' held.
                DR_Val(30, id) = i / (2 ^ 8 - 1)
                DR_Avg_Val(id) += DR_Val(30, id)
                DR_Avg_Val(id) /= 31

                Dim DR As Single
                ' DR is 1 unless Full_Bridge(id) is set. Full_Bridge is written only by the "Full
                ' Bridge" branch, so that branch should run first for the doubling to apply.
                DR = IIf(Full_Bridge(id) = False, 1, 2)
                ' The averaged fraction is centred on 0.5 and weighted by T4DC(1) and T4DC(2),
                ' then offset by T4DC(0) times DR. Example: an average of 0.6 with DR = 2 gives
                ' 2*T4DC(0) + 0.1*T4DC(1) + 0.1*T4DC(2).
                DR_Avg_Val(id) = T4DC(0, id) * DR + (DR_Avg_Val(id) - 0.5) / 1 * T4DC(1, id) + (DR_Avg_Val(id) - 0.5) / 1 * T4DC(2, id)

            Case "SB"
                OK = I2C(id, &H1D, "R", 7, 0, i)
                SB_Val(id) = i

            Case "IPV"
                OK = I2C(id, &H14, "R", 15, 4, i)
                IPV_Val(id) = IPV_Nom(0, id) * i * 1.6 / (2 ^ 12 - 1)

            Case "IPP"
                ' No register access: the product uses IPI_Val and IPV_Val as left by the last
                ' "CS1" and "IPV" calls, and it returns True whatever those calls returned.
                IPP_Val(id) = IPI_Val(id) * IPV_Val(id)
                Return True
            Case "OPP"
                ' Also computed from stored values, OPV_Val from "VS3" and OPI_Val from "CS2", so
                ' those should be read first for a current result.
                OPP_Val(id) = OPV_Val(id) * OPI_Val(id)
                Return True
            Case "SwitchFreq"
                ' Bits 5..0 of &H40 hold the frequency code. Both the raw code and its converted
                ' value are kept, and "Filter" and "Res_Mode" read the same field.
                OK = I2C(id, &H40, "R", 5, 0, i)
                SwitchFreq_Reg(id) = i
                SwitchFreq_Val(id) = SF_Conversion(i, id)
            Case "AuxFreq"
                ' Bits 5..0 of &H3F hold the auxiliary code. Bits 6 and 7 of the same register are
                ' read separately by the two pulse-skip branches.
                OK = I2C(id, &H3F, "R", 5, 0, i)
                AuxFreq_Reg(id) = i
                AuxFreq_Val(id) = AF_Conversion(i)
            Case "Temperature V"
                ' The 12-bit temperature voltage code goes through Temp_Conversion, while
                ' "Temperature" below stores the byte from &H1B as read.
                OK = I2C(id, &H1A, "R", 15, 4, i)
                Temp_Val_V(id) = Temp_Conversion(i)
            Case "Temperature"
                OK = I2C(id, &H1B, "R", 7, 0, i)
                Temp_Val(id) = i

            Case "VS2 Trim"
                ' The trim byte is mapped to a signed value: 0..127 stays as is, and above 127
                ' becomes 127 - i, so 128 gives -1 and 255 gives -128.
                OK = I2C(id, &H39, "R", 7, 0, i)

                If (i > 127) Then
                    VS2Trim(id) = 127 - i
                Else
                    VS2Trim(id) = i
                End If
            Case "VS1 Trim"
                OK = I2C(id, &H38, "R", 7, 0, i)
                ' Same signed mapping as "VS2 Trim", on register &H38.
                If (i > 127) Then
                    VS1Trim(id) = 127 - i
                Else
                    VS1Trim(id) = i
                End If

            Case "VS3 Trim"
                OK = I2C(id, &H3A, "R", 7, 0, i)
                ' Same signed mapping, on register &H3A.
                If i > 127 Then
                    VS3Trim(id) = 127 - i
                Else
                    VS3Trim(id) = i
                End If

            Case "OVS"
                OK = I2C(id, &H31, "R", 7, 0, i)
                OVS(id) = i
            Case "VS3 OVP Limit"
                ' Register &H33 packs the limit in bits 7..3 and the debounce in bits 1..0. Bit 2
                ' is read by "VS3 Regul".
                OK = I2C(id, &H33, "R", 7, 3, i)
                VS3OVPLimit(id) = i
            Case "VS3 OVP Debounce"
                OK = I2C(id, &H33, "R", 1, 0, i)
                VS3OVPDebounce(id) = i
            Case "VS1 OVP Limit"
                ' &H32 uses the same layout for the VS1 limit and debounce as &H33 does for VS3.
                OK = I2C(id, &H32, "R", 7, 3, i)
                VS1OVPLimit(id) = i
            Case "VS1 OVP Debounce"
                OK = I2C(id, &H32, "R", 1, 0, i)
                VS1OVPDebounce(id) = i
            Case "VS1 FOVP Limit"
                ' In &H37 the FOVP limit is bits 5..0 and the debounce is the top two bits, read
                ' next.
                OK = I2C(id, &H37, "R", 5, 0, i)
                VS1FOVPLimit(id) = i
            Case "VS1 FOVP Debounce"
                OK = I2C(id, &H37, "R", 7, 6, i)
                VS1FOVPDebounce(id) = i

            Case "VS1 UVP Limit"
                OK = I2C(id, &H34, "R", 6, 0, i)
                ' Codes above 81 are clamped to 81 before storing, so the 7-bit field's range
                ' 82..127 never reaches VS1UVPLimit.
                i = IIf(i > 81, 81, i)
                VS1UVPLimit(id) = i

            Case "VS3OVP Flag"
                ' Each flag register holds two flag groups. Here the low group is bits 2..0,
                ' stored at index 1, and bit 3 at index 2. The upper half of &H9 belongs to
                ' "CS2AOCP Flag".
                OK = I2C(id, &H9, "R", 2, 0, i)
                VS3OVP_F(1, id) = i
                OK = I2C(id, &H9, "R", 3, 3, i)
                VS3OVP_F(2, id) = i

            Case "Reverse Voltage Flag"
                ' This group uses the upper half of &HC: bits 6..4 go to index 1 and bit 7 to
                ' index 2. The lower half is "Voltage Sense Flag".
                OK = I2C(id, &HC, "R", 6, 4, i)
                Reverse_Voltage_F(1, id) = i
                OK = I2C(id, &HC, "R", 7, 7, i)
                Reverse_Voltage_F(2, id) = i

            Case "VS1OVP Flag"
                ' Upper half of &HA. The lower half is read by "Flagin Flag".
                OK = I2C(id, &HA, "R", 6, 4, i)
                VS1OVP_F(1, id) = i
                OK = I2C(id, &HA, "R", 7, 7, i)
                VS1OVP_F(2, id) = i

            Case "VS1UVP Flag"
                ' Lower half of &HB. The upper half is read by "OTP Flag".
                OK = I2C(id, &HB, "R", 2, 0, i)
                VS1UVP_F(1, id) = i
                OK = I2C(id, &HB, "R", 3, 3, i)
                VS1UVP_F(2, id) = i

            Case "Filter"
                ' Re-reads the switching frequency so the filter conversions below work from the
                ' device's current code, not from an earlier "SwitchFreq" call.
                OK = I2C(id, &H40, "R", 5, 0, i)
                SwitchFreq_Reg(id) = i
                SwitchFreq_Val(id) = SF_Conversion(i, id)

                Dim SampFreq As Integer

                ' Res_Mode(id) comes from the "Res_Mode" branch. When it is clear, the sample
                ' factor is picked from the switching frequency times 1000. Example: SwitchFreq_F
                ' = 150 gives 150000, which is not below 97700 but is below 195300, so SampFreq =
                ' 2.
                If Res_Mode(id) = False Then
                    SwitchFreq_F(id) = SF_Conversion(SwitchFreq_Reg(id), id)
                    If SwitchFreq_F(id) * 1000 < 97700 Then
                        SampFreq = 1
                    ElseIf SwitchFreq_F(id) * 1000 < 195300 Then
                        SampFreq = 2
                    ElseIf SwitchFreq_F(id) * 1000 < 390600 Then
                        SampFreq = 4
                    Else
                        SampFreq = 8
                    End If
                Else
                    ' When Res_Mode is set, the frequency is taken from Board(38, id) instead of
                    ' the register and the factor is fixed at 8.
                    SwitchFreq_F(id) = Board(38, id)
                    SampFreq = 8
                End If
                Filter_Freq(id) = SwitchFreq_F(id) * 1000

                ' LFG and HFG are single module-level values, not indexed by id, and are assigned
                ' before the conversion calls below. Example: SampFreq = 4 gives LFG = 819.2, and
                ' HFG is always 128 / 25 = 5.12.
                LFG = SampFreq * 204.8
                HFG = 2 ^ 7 / 25

                ' The zero and pole bytes are stored as fractions i / 256 from 0 to 255/256, in
                ' three sets at index 0, 1 and 2. The gain bytes below are stored raw.
                OK = I2C(id, &H61, "R", 7, 0, i)
                Bu_ZeroFreq(0, id) = i / (2 ^ 8)

                OK = I2C(id, &H65, "R", 7, 0, i)
                Bu_ZeroFreq(1, id) = i / (2 ^ 8)

                OK = I2C(id, &H72, "R", 7, 0, i)
                Bu_ZeroFreq(2, id) = i / (2 ^ 8)

                OK = I2C(id, &H62, "R", 7, 0, i)
                Au_PoleFreq(0, id) = i / (2 ^ 8)

                OK = I2C(id, &H66, "R", 7, 0, i)
                Au_PoleFreq(1, id) = i / (2 ^ 8)

                OK = I2C(id, &H73, "R", 7, 0, i)
                Au_PoleFreq(2, id) = i / (2 ^ 8)

                OK = I2C(id, &H60, "R", 7, 0, i)
                Du_LFGain(0, id) = i

                OK = I2C(id, &H64, "R", 7, 0, i)
                Du_LFGain(1, id) = i

                OK = I2C(id, &H71, "R", 7, 0, i)
                Du_LFGain(2, id) = i

                OK = I2C(id, &H63, "R", 7, 0, i)
                Cu_HFGain(0, id) = i

                OK = I2C(id, &H67, "R", 7, 0, i)
                Cu_HFGain(1, id) = i

                OK = I2C(id, &H74, "R", 7, 0, i)
                Cu_HFGain(2, id) = i

                ' All register reads finish before any conversion, so each R_2_* call sees the
                ' full set for its index.
                ZeroFreq(0, id) = R_2_ZF(id, Bu_ZeroFreq(0, id))
                ZeroFreq(1, id) = R_2_ZF(id, Bu_ZeroFreq(1, id))
                ZeroFreq(2, id) = R_2_ZF(id, Bu_ZeroFreq(2, id))

                PoleFreq(0, id) = R_2_PF(id, Au_PoleFreq(0, id))
                PoleFreq(1, id) = R_2_PF(id, Au_PoleFreq(1, id))
                PoleFreq(2, id) = R_2_PF(id, Au_PoleFreq(2, id))

                LFGain(0, id) = R_2_LG(id, Du_LFGain(0, id))
                LFGain(1, id) = R_2_LG(id, Du_LFGain(1, id))
                LFGain(2, id) = R_2_LG(id, Du_LFGain(2, id))

                ' The high-frequency gain depends on the pole and zero fractions of the same index
                ' as well as its own raw gain byte.
                HFGain(0, id) = R_2_HG(id, Au_PoleFreq(0, id), Bu_ZeroFreq(0, id), Cu_HFGain(0, id))
                HFGain(1, id) = R_2_HG(id, Au_PoleFreq(1, id), Bu_ZeroFreq(1, id), Cu_HFGain(1, id))
                HFGain(2, id) = R_2_HG(id, Au_PoleFreq(2, id), Bu_ZeroFreq(2, id), Cu_HFGain(2, id))

            Case "ZeroFreq_CCM"
                OK = I2C(id, &H61, "R", 7, 0, i)
                ' Unlike "Filter", the single-register branches pass the raw byte straight to
                ' Reg_2_Freq, Reg_2_LFGain or Reg_2_HFGain without dividing by 256. Index 0 is
                ' used for _CCM, 1 for _DCM and 2 for _SS.
                ZeroFreq(0, id) = Reg_2_Freq(i, id)
            Case "ZeroFreq_DCM"
                OK = I2C(id, &H65, "R", 7, 0, i)
                ZeroFreq(1, id) = Reg_2_Freq(i, id)
            Case "PoleFreq_CCM"
                OK = I2C(id, &H62, "R", 7, 0, i)
                PoleFreq(0, id) = Reg_2_Freq(i, id)
            Case "PoleFreq_DCM"
                OK = I2C(id, &H66, "R", 7, 0, i)
                PoleFreq(1, id) = Reg_2_Freq(i, id)
            Case "LFGain_CCM"
                OK = I2C(id, &H60, "R", 7, 0, i)
                LFGain(0, id) = Reg_2_LFGain(i, id)
            Case "LFGain_DCM"
                OK = I2C(id, &H64, "R", 7, 0, i)
                LFGain(1, id) = Reg_2_LFGain(i, id)
            Case "HFGain_CCM"
                OK = I2C(id, &H63, "R", 7, 0, i)
                ' Uses ZeroFreq and PoleFreq as currently stored for this index, so the matching
                ' zero and pole branches should run first.
                HFGain(0, id) = Reg_2_HFGain(i, id, ZeroFreq(0, id), PoleFreq(0, id))
            Case "HFGain_DCM"
                OK = I2C(id, &H67, "R", 7, 0, i)
                HFGain(1, id) = Reg_2_HFGain(i, id, ZeroFreq(1, id), PoleFreq(1, id))
            Case "ZeroFreq_SS"
                OK = I2C(id, &H72, "R", 7, 0, i)
                ZeroFreq(2, id) = Reg_2_Freq(i, id)
            Case "PoleFreq_SS"
                OK = I2C(id, &H73, "R", 7, 0, i)
                PoleFreq(2, id) = Reg_2_Freq(i, id)
            Case "LFGain_SS"
                OK = I2C(id, &H71, "R", 7, 0, i)
                LFGain(2, id) = Reg_2_LFGain(i, id)
            Case "HFGain_SS"
                OK = I2C(id, &H74, "R", 7, 0, i)
                HFGain(2, id) = Reg_2_HFGain(i, id, ZeroFreq(2, id), PoleFreq(2, id))

            Case "Full Bridge"
                ' Bit 7 of &H2E sets Full_Bridge to 1 or 0. "ModH" reads the remaining bits 6..0
                ' of the same register.
                OK = I2C(id, &H2E, "R", 7, 7, i)
                Full_Bridge(id) = IIf(i = 1, 1, 0)
            Case "OUTA_R"
                ' The timing value spans two registers: the whole first byte gives the upper 8
                ' bits and bits 7..4 of the next give the lower 4. Example: 16 and 3 give c = 16 *
                ' 16 + 3 = 259, so the time is 5 * 259 / 1000 = 1.295.
                OK = I2C(id, &H41, "R", 7, 0, i)
                c = i * (2 ^ 4)
                OK = I2C(id, &H42, "R", 7, 4, i)
                c += i
                ' Index 0 holds the _R timing and index 1 the _F timing, here and in every OUT and
                ' SR pair below.
                OUTA_T(0, id) = 5 * c / 1000
            Case "OUTA_F"
                OK = I2C(id, &H43, "R", 7, 0, i)
                c = i * (2 ^ 4)
                OK = I2C(id, &H44, "R", 7, 4, i)
                c += i
                OUTA_T(1, id) = 5 * c / 1000
            Case "OUTB_R"
                ' Same two-register 12-bit assembly as OUTA, on registers &H45 and &H46.
                OK = I2C(id, &H45, "R", 7, 0, i)
                c = i * (2 ^ 4)
                OK = I2C(id, &H46, "R", 7, 4, i)
                c += i
                OUTB_T(0, id) = 5 * c / 1000
            Case "OUTB_F"
                OK = I2C(id, &H47, "R", 7, 0, i)
                c = i * (2 ^ 4)
                OK = I2C(id, &H48, "R", 7, 4, i)
                c += i
                OUTB_T(1, id) = 5 * c / 1000
            Case "OUTC_R"
                ' Same assembly on &H49 and &H4A.
                OK = I2C(id, &H49, "R", 7, 0, i)
                c = i * (2 ^ 4)
                OK = I2C(id, &H4A, "R", 7, 4, i)
                c += i
                OUTC_T(0, id) = 5 * c / 1000
            Case "OUTC_F"
                OK = I2C(id, &H4B, "R", 7, 0, i)
                c = i * (2 ^ 4)
                OK = I2C(id, &H4C, "R", 7, 4, i)
                c += i
                OUTC_T(1, id) = 5 * c / 1000
            Case "OUTD_R"
                ' Same assembly on &H4D and &H4E.
                OK = I2C(id, &H4D, "R", 7, 0, i)
                c = i * (2 ^ 4)
                OK = I2C(id, &H4E, "R", 7, 4, i)
                c += i
                OUTD_T(0, id) = 5 * c / 1000
            Case "OUTD_F"
                OK = I2C(id, &H4F, "R", 7, 0, i)
                c = i * (2 ^ 4)
                OK = I2C(id, &H50, "R", 7, 4, i)
                c += i
                OUTD_T(1, id) = 5 * c / 1000
            Case "SR1_R"
                ' Same assembly on &H51 and &H52. Bit 0 of &H52 is also read on its own by "SRXR".
                OK = I2C(id, &H51, "R", 7, 0, i)
                c = i * (2 ^ 4)
                OK = I2C(id, &H52, "R", 7, 4, i)
                c += i
                SR1_T(0, id) = 5 * c / 1000
            Case "SR1_F"
                OK = I2C(id, &H53, "R", 7, 0, i)
                c = i * (2 ^ 4)
                OK = I2C(id, &H54, "R", 7, 4, i)
                c += i
                SR1_T(1, id) = 5 * c / 1000
            Case "SR2_R"
                OK = I2C(id, &H55, "R", 7, 0, i)
                c = i * (2 ^ 4)
                OK = I2C(id, &H56, "R", 7, 4, i)
                c += i
                SR2_T(0, id) = 5 * c / 1000
            Case "SR2_F"
                OK = I2C(id, &H57, "R", 7, 0, i)
                c = i * (2 ^ 4)
                OK = I2C(id, &H58, "R", 7, 4, i)
                c += i
                SR2_T(1, id) = 5 * c / 1000
            Case "OUTAUX_R"
                ' Same assembly on &H59 and &H5A.
                OK = I2C(id, &H59, "R", 7, 0, i)
                c = i * (2 ^ 4)
                OK = I2C(id, &H5A, "R", 7, 4, i)
                c += i
                OUTAUX_T(0, id) = 5 * c / 1000
            Case "OUTAUX_F"
                ' Bits 7..4 of &H5C give the low nibble. Bit 1 of the same register is read by
                ' "Reg Aux".
                OK = I2C(id, &H5B, "R", 7, 0, i)
                c = i * (2 ^ 4)
                OK = I2C(id, &H5C, "R", 7, 4, i)
                c += i
                OUTAUX_T(1, id) = 5 * c / 1000

            Case "ModH"
                OK = I2C(id, &H2E, "R", 6, 0, i)
                ModH(1, id) = i
            Case "ModL"

            Case "ModE"
                Dim InE As Single

                ' Walks the 14 even registers &H42, &H44, ... &H5C, the second byte of each timing
                ' pair, reading bit 3 here and bit 2 in "ModS".
                For InE = 0 To 13
                    OK = I2C(id, &H42 + InE * 2, "R", 3, 3, i)
                    ModE(InE, id) = IIf(i = 1, 1, 0)
                Next InE
            Case "ModS"
                Dim InS As Single

                For InS = 0 To 13
                    OK = I2C(id, &H42 + InS * 2, "R", 2, 2, i)
                    ModS(InS, id) = IIf(i = 1, 1, 0)
                Next InS
            Case "PWMD"
                ' Bits 7..1 give a 7-bit field, and index k gets bit k of that field, so PWMD(0)
                ' corresponds to register bit 1.
                OK = I2C(id, &H5D, "R", 7, 1, i)
                For k = 0 To 6
                    b = (i And (2 ^ k)) / 2 ^ k
                    PWMD(k, id) = IIf(b = 1, 1, 0)
                Next
            Case "DT"
                ' Registers &H69 to &H6F each hold two 4-bit codes. The upper nibble fills even
                ' index 2k and the lower nibble fills odd index 2k+1, giving 14 entries. Example:
                ' k = 2 reads &H6B into DT(4) and DT(5).
                For k = 0 To 6
                    OK = I2C(id, &H69 + k, "R", 7, 4, i)
                    DT(k * 2, 1, id) = Reg_2_DTCmb(i)
                    ' Index 1 keeps the decoded code and index 0 the time converted from it, so
                    ' the code must be stored first.
                    DT(k * 2, 0, id) = DTCmb_2_Time(DT(k * 2, 1, id), id)
                Next k

                For k = 0 To 6
                    OK = I2C(id, &H69 + k, "R", 3, 0, i)
                    DT(k * 2 + 1, 1, id) = Reg_2_DTCmb(i)
                    DT(k * 2 + 1, 0, id) = DTCmb_2_Time(DT(k * 2 + 1, 1, id), id)
                Next k
            Case "DTUpdate"
                ' Register &H70 holds three fields: bits 7..6 for "DTAvgT", 5..3 here and 2..0 for
                ' "DTScale".
                OK = I2C(id, &H70, "R", 5, 3, i)
                DTUpdate(id) = i

            Case "DTAvgT"
                OK = I2C(id, &H70, "R", 7, 6, i)
                AvgT(id) = i

            Case "DTScale"
                OK = I2C(id, &H70, "R", 2, 0, i)
                ADS(id) = i

            Case "DTThresh"
                OK = I2C(id, &H68, "R", 7, 0, i)
                DTThresh(id) = i

            Case "Pulse Skip"
                ' Bit 7 of &H3F is stored directly as 1 or 0.
                OK = I2C(id, &H3F, "R", 7, 7, i)
                PulseSkip(id) = IIf(i = 1, 1, 0)
            Case "Pulse Skip0"
                OK = I2C(id, &H3F, "R", 6, 6, i)
                ' The flag is inverted: PulseSkipZ becomes 1 when bit 6 reads 0.
                PulseSkipZ(id) = IIf(i = 0, 1, 0)
            Case "Reg Aux"
                OK = I2C(id, &H5C, "R", 1, 1, i)
                RegAux(id) = IIf(i = 1, 1, 0)
            Case "CS1 F Bypass"
                OK = I2C(id, &H27, "R", 4, 4, i)
                CS1_F_Bypass(id) = IIf(i = 1, 1, 0)
            Case "CS1 F Blanking"
                ' Register &H22 holds the 3-bit blanking field in bits 7..5 and the OCP limit in
                ' bits 4..0, read by "CS1 OCP Limit".
                OK = I2C(id, &H22, "R", 7, 5, i)
                CS1_F_Blanking(id) = i
            Case "CS1 F Debounce"
                ' Register &H27 is shared by many branches: debounce 7..6, the range bit 5, bypass
                ' 4, constant current 3, sensing 2 and timeout 1..0.
                OK = I2C(id, &H27, "R", 7, 6, i)
                CS1_F_Debounce(id) = i
            Case "CS1 F Timeout"
                OK = I2C(id, &H27, "R", 1, 0, i)
                CS1_F_Timeout(id) = i
            Case "CS1 Trim"
                OK = I2C(id, &H21, "R", 7, 0, i)
                ' Same signed mapping as the other 8-bit trims: values above 127 become 127 - i.
                If i > 127 Then
                    CS1Trim(id) = 127 - i
                Else
                    CS1Trim(id) = i
                End If
            Case "ACSNS Trim"
                OK = I2C(id, &H5E, "R", 7, 0, i)
                ' Signed mapping again, on register &H5E.
                If i > 127 Then
                    ACSNSTrim(id) = 127 - i
                Else
                    ACSNSTrim(id) = i
                End If
            Case "CS1 OCP Limit"
                OK = I2C(id, &H22, "R", 4, 0, i)
                CS1_A_OCP(id) = i
            Case "Flagin Pol"
                OK = I2C(id, &H2D, "R", 2, 2, i)
                Flagin_Pol(id) = i
            Case "VSB Enable"
                ' Register &H28 is also split across fields: bit 6 enable, 5 blanking, 4 "VS
                ' Blank", 3 "VSB2 Enable", 2 "VS Mod" and 1..0 gain.
                OK = I2C(id, &H28, "R", 6, 6, i)
                VSB_Enable(id) = IIf(i = 1, 1, 0)
            Case "VSB Blanking"
                OK = I2C(id, &H28, "R", 5, 5, i)
                VSB_Blanking(id) = i
            Case "VSB Gain"
                OK = I2C(id, &H28, "R", 1, 0, i)
                VSB_Gain(id) = i
            Case "FF Gain"
                OK = I2C(id, &H75, "R", 1, 0, i)
                FF_Gain(id) = i
            Case "VSB Edge"
                Dim g As Integer
                ' Bit 0 of &H42, &H46, &H4A and &H4E are combined into g, with the first register
                ' as weight 1 and the last as weight 8.
                OK = I2C(id, &H42, "R", 0, 0, i)
                EdgeBits(0) = i
                OK = I2C(id, &H46, "R", 0, 0, i)
                EdgeBits(1) = i
                OK = I2C(id, &H4A, "R", 0, 0, i)
                EdgeBits(2) = i
                OK = I2C(id, &H4E, "R", 0, 0, i)
                EdgeBits(3) = i
                For k = 0 To 3
                    g += (EdgeBits(k) * (2 ^ k))
                Next k
                ' Patterns with two bits set map to 0..5: g = 3 gives 0, 5 gives 1, 9 gives 2, 6
                ' gives 3, 10 gives 4 and 12 gives 5. Any other pattern keeps the preset 4.
                VSB_Edge(id) = 4
                If g = 3 Then VSB_Edge(id) = 0
                If g = 5 Then VSB_Edge(id) = 1
                If g = 9 Then VSB_Edge(id) = 2
                If g = 6 Then VSB_Edge(id) = 3
                If g = 10 Then VSB_Edge(id) = 4
                If g = 12 Then VSB_Edge(id) = 5
            Case "VSB2 Enable"
                OK = I2C(id, &H28, "R", 3, 3, i)
                VSB2_Enable(id) = IIf(i = 1, 1, 0)
            Case "CS1AOCP Flag"
                ' Register &H8 carries two flag groups: the low half goes to CS1AOCP_F and the
                ' high half, read next, to CS1FOCP_F.
                OK = I2C(id, &H8, "R", 2, 0, i)
                CS1AOCP_F(1, id) = i
                OK = I2C(id, &H8, "R", 3, 3, i)
                CS1AOCP_F(2, id) = i
            Case "CS1FOCP Flag"
                OK = I2C(id, &H8, "R", 6, 4, i)
                CS1FOCP_F(1, id) = i
                OK = I2C(id, &H8, "R", 7, 7, i)
                CS1FOCP_F(2, id) = i
            Case "Load Line Enable"
                ' Register &H36 packs enable (bit 7), slew (6..4) and value (2..0).
                OK = I2C(id, &H36, "R", 7, 7, i)
                Load_Line_E(id) = i
            Case "Load Line Val"
                OK = I2C(id, &H36, "R", 2, 0, i)
                Load_Line_Val(id) = i
            Case "Load Line SR"
                OK = I2C(id, &H36, "R", 6, 4, i)
                Load_Line_SR(id) = i
            Case "CS2 Nom"
                OK = I2C(id, &H27, "R", 5, 5, i)
                ' Decodes the same one-bit range as "CS2": index 0 gets 60 or 120 and index 1 the
                ' raw bit.
                Select Case i
                    Case 0
                        k = 60
                    Case 1
                        k = 120
                End Select
                CS2_Nom(0, id) = k
                CS2_Nom(1, id) = i
            Case "CS2 O Trim"
                OK = I2C(id, &H24, "R", 6, 0, i)
                ' A 7-bit signed mapping: values above 63 become 63 - i, so 64 gives -1 and 127
                ' gives -64.
                If i > 63 Then
                    CS2_O_Trim(id) = 63 - i
                Else
                    CS2_O_Trim(id) = i
                End If
            Case "CS2 G Trim"
                OK = I2C(id, &H23, "R", 5, 0, i)
                ' A 6-bit signed mapping: values above 31 become 31 - i, so 32 gives -1 and 63
                ' gives -32.
                If i > 31 Then
                    CS2_G_Trim(id) = 31 - i
                Else
                    CS2_G_Trim(id) = i
                End If
            Case "CS2 DO Trim"
                OK = I2C(id, &H25, "R", 7, 0, i)
                CS2_DO_Trim(id) = i
            Case "CS2 OCP Limit"
                OK = I2C(id, &H26, "R", 7, 0, i)
                CS2_A_OCP(id) = i
            Case "CS2 A Debounce"
                ' Register &HE also supplies the VDDVCORE flags in bits 7..5 and "PSRE" in bits
                ' 1..0.
                OK = I2C(id, &HE, "R", 4, 2, i)
                CS2_A_Debounce(id) = i
            Case "CS2AOCP Flag"
                OK = I2C(id, &H9, "R", 6, 4, i)
                CS2AOCP_F(1, id) = i
                OK = I2C(id, &H9, "R", 7, 7, i)
                CS2AOCP_F(2, id) = i
            Case "LLMS"
                ' Register &H7D holds three 2-bit fields: 5..4 for "LLD", 3..2 here and 1..0 for
                ' "LLMH".
                OK = I2C(id, &H7D, "R", 3, 2, i)
                LLMS(id) = i
            Case "LLM"
                OK = I2C(id, &H3B, "R", 2, 0, i)
                LLM(id) = i
            Case "LLD"
                OK = I2C(id, &H7D, "R", 5, 4, i)
                LLD(id) = i
            Case "LLMH"
                OK = I2C(id, &H7D, "R", 1, 0, i)
                LLMH(id) = i
            Case "LLMD"
                ' The 5-bit field from bits 7..3 of &H3B is split so index k holds bit k. "LLM"
                ' reads bits 2..0 of the same register.
                OK = I2C(id, &H3B, "R", 7, 3, i)
                For k = 0 To 4
                    b = (i And (2 ^ k)) / 2 ^ k
                    LLMD(k, id) = b
                Next k
            Case "Constant Current Enable"
                OK = I2C(id, &H27, "R", 3, 3, i)
                Constant_Current_E(id) = i
            Case "Fast ORFET Enable"
                ' Register &H30 is split across the ORFET branches: bit 0 fast enable, 1 fast
                ' debounce, 4..2 fast threshold, 6..5 enable threshold and 7 enable debounce.
                OK = I2C(id, &H30, "R", 0, 0, i)
                ORFET_F_E(id) = i
            Case "Gate ORFET Enable"
                OK = I2C(id, &H5D, "R", 0, 0, i)
                ORFET_G_E(id) = i
            Case "Fast ORFET Deb"
                OK = I2C(id, &H30, "R", 1, 1, i)
                ORFET_F_Deb(id) = i
            Case "ORFET Enable Deb"
                OK = I2C(id, &H30, "R", 7, 7, i)
                ORFET_E_Deb(id) = i
            Case "ORFET F Thresh"
                OK = I2C(id, &H30, "R", 4, 2, i)
                ORFET_F_Thresh(id) = i
            Case "ORFET E Thresh"
                OK = I2C(id, &H30, "R", 6, 5, i)
                ORFET_E_Thresh(id) = i
            Case "Gate Pol"
                OK = I2C(id, &H2D, "R", 1, 1, i)
                Gate_Pol(id) = i
            Case "Share Sense"
                ' Register &H29 holds gain (2..0), sense (3) and type (4). &H2A holds MSD in its
                ' low nibble and PS in its high nibble.
                OK = I2C(id, &H29, "R", 3, 3, i)
                Share_Sense(id) = i
            Case "Share Type"
                OK = I2C(id, &H29, "R", 4, 4, i)
                Share_Type(id) = i
            Case "Share Gain"
                OK = I2C(id, &H29, "R", 2, 0, i)
                Share_Gain(id) = i
            Case "Share MSD"
                OK = I2C(id, &H2A, "R", 3, 0, i)
                Share_MSD(id) = i
            Case "Share PS"
                OK = I2C(id, &H2A, "R", 7, 4, i)
                Share_PS(id) = i
            Case "Share Flag"
                ' Register &HD carries the ACSNS group in its low half and the share group in its
                ' high half.
                OK = I2C(id, &HD, "R", 6, 4, i)
                Share_F(1, id) = i
                OK = I2C(id, &HD, "R", 7, 7, i)
                Share_F(2, id) = i
            Case "Flagin Flag"
                OK = I2C(id, &HA, "R", 2, 0, i)
                Flagin_F(1, id) = i
                OK = I2C(id, &HA, "R", 3, 3, i)
                Flagin_F(2, id) = i
            Case "OTP Flag"
                OK = I2C(id, &HB, "R", 6, 4, i)
                OTP_F(1, id) = i
                OK = I2C(id, &HB, "R", 7, 7, i)
                OTP_F(2, id) = i
            Case "Voltage Sense Flag"
                OK = I2C(id, &HC, "R", 2, 0, i)
                Voltage_Sense_F(1, id) = i
                OK = I2C(id, &HC, "R", 3, 3, i)
                Voltage_Sense_F(2, id) = i
            Case "ACSNS Flag"
                OK = I2C(id, &HD, "R", 2, 0, i)
                ACSNS_F(1, id) = i
                OK = I2C(id, &HD, "R", 3, 3, i)
                ACSNS_F(2, id) = i
            Case "VDDVCORE Flag"
                OK = I2C(id, &HE, "R", 5, 5, i)
                ' These flags are single bits 5, 6 and 7, stored at indexes 0 to 2, unlike the
                ' two-part groups that use indexes 1 and 2.
                VDDVCORE_F(0, id) = i
                OK = I2C(id, &HE, "R", 6, 6, i)
                VDDVCORE_F(1, id) = i
                OK = I2C(id, &HE, "R", 7, 7, i)
                VDDVCORE_F(2, id) = i
            Case "PSRE"
                OK = I2C(id, &HE, "R", 1, 0, i)
                PSRE(id) = i
            Case "Disable F"
                ' Each of the eight bits of &HF is stored at the same index, with no reversal,
                ' unlike the Flags groups.
                OK = I2C(id, &HF, "R", 7, 0, i)
                For k = 0 To 7
                    b = (i And (2 ^ k)) / 2 ^ k
                    Disable_F(k, id) = IIf(b = 1, 1, 0)
                Next
            Case "Flag SD"
                OK = I2C(id, &H34, "R", 7, 7, i)
                Flag_SD(id) = IIf(i = 1, 1, 0)
            Case "PSON Pol"
                ' Register &H2D is read by several branches: bit 0, 1 "Gate Pol", 2 "Flagin Pol",
                ' 3 "PGood Neglect", 5..4 and 7..6. Bits 7..6 are stored both by "PGood Deb" and
                ' by "PGOOD1 Deb".
                OK = I2C(id, &H2D, "R", 0, 0, i)
                PSON_Pol(id) = i
            Case "PSON SWS"
                ' Register &H2C holds the PSON type (7..6), switch (5) and delay (4..3). Its low
                ' bits are used by the soft-stop, "Dis LLM SS" and "Force SSF" branches.
                OK = I2C(id, &H2C, "R", 5, 5, i)
                PSON_SWS(id) = i
            Case "PSON Type"
                OK = I2C(id, &H2C, "R", 7, 6, i)
                PSON_Type(id) = i
            Case "PSON Delay"
                OK = I2C(id, &H2C, "R", 4, 3, i)
                PSON_Delay(id) = i
            Case "RTD Trim"
                OK = I2C(id, &H2B, "R", 7, 0, i)
                ' Signed mapping of the 8-bit trim, as above.
                If i > 127 Then
                    RTD_Trim(id) = 127 - i
                Else
                    RTD_Trim(id) = i
                End If
            Case "RTDO Trim"
                OK = I2C(id, &H1C, "R", 1, 0, i)
                ' Builds a 10-bit value: bits 1..0 of &H1C are the top two bits, times 256, and
                ' the whole &H20 byte is the rest.
                RTDO_Trim(id) = i * 2 ^ 8
                OK = I2C(id, &H20, "R", 7, 0, i)
                RTDO_Trim(id) += i
                ' Values above 255 become 255 minus the value. Example: 1 and 10 give 266, which
                ' is stored as -11. The largest value, 1023, gives -768.
                If RTDO_Trim(id) > 255 Then
                    RTDO_Trim(id) = 255 - RTDO_Trim(id)
                Else
                    RTDO_Trim(id) = RTDO_Trim(id)
                End If
            Case "RTDI Trim"
                ' Register &H11 is shared: trim in bits 5..0 and "RTDI" in bits 7..6.
                OK = I2C(id, &H11, "R", 5, 0, i)
                RTDI_Trim(id) = i
            Case "RTDI"
                OK = I2C(id, &H11, "R", 7, 6, i)
                RTDI(id) = i
            Case "OTP Thresh"
                OK = I2C(id, &H2F, "R", 7, 0, i)
                ' Readings above 250 are clamped to 250 before storing.
                If i > 250 Then
                    i = 250
                End If
                OTP_Thresh(id) = i
            Case "Soft Start Ramp Rate"
                ' Register &H5F holds the soft-start ramp (7..5), bit 4 stored in LLPFG, gain
                ' (1..0) and the 3-bit "VS Slew Rate" field 2..0. Those last two overlap in bits
                ' 1..0.
                OK = I2C(id, &H5F, "R", 7, 5, i)
                SSRR(id) = i
            Case "SS PC"
                OK = I2C(id, &H5F, "R", 4, 4, i)
                LLPFG(id) = i
            Case "Dis LLM SS"
                OK = I2C(id, &H2C, "R", 1, 1, i)
                CCMSS(id) = i
            Case "Soft Trans"
                ' Register &H7A holds bit 2 here, speed in 1..0 and the 3-bit HFADC field in 5..3.
                OK = I2C(id, &H7A, "R", 2, 2, i)
                AUTOLPF(id) = i
            Case "Trans Speed"
                OK = I2C(id, &H7A, "R", 1, 0, i)
                TS(id) = i
            Case "HFADC"
                OK = I2C(id, &H7A, "R", 5, 3, i)
                HFADC(id) = i
            Case "Force SSF"
                OK = I2C(id, &H2C, "R", 0, 0, i)
                FSSF(id) = i
            Case "Soft Stop Ramp Rate"
                OK = I2C(id, &H2C, "R", 2, 2, i)
                SSTRR(id) = i
            Case "Soft Start Gain"
                OK = I2C(id, &H5F, "R", 1, 0, i)
                SSFS(id) = i

            Case "SR Soft Start Enable"
                ' Bits 0 and 1 of &H54 are the SR soft-start switches. Bits 7..4 of the same
                ' register form the SR1_F timing nibble.
                OK = I2C(id, &H54, "R", 0, 0, i)
                SRSSE(id) = i
            Case "SR Soft Start Always"
                OK = I2C(id, &H54, "R", 1, 1, i)
                SRSSA(id) = i

            Case "VS Blank"
                OK = I2C(id, &H28, "R", 4, 4, i)
                VSB(id) = i

            Case "PGood Deb"
                OK = I2C(id, &H2D, "R", 7, 6, i)
                PGD(id) = i
            Case "PGood Neglect"
                OK = I2C(id, &H2D, "R", 3, 3, i)
                PGN(id) = i
            Case "CS2 Sensing"
                OK = I2C(id, &H27, "R", 2, 2, i)
                ' The sensing bit is stored in the shared Board table at row 25 rather than in its
                ' own array.
                Board(25, id) = i

            Case "First Flag"
                OK = I2C(id, &H10, "R", 3, 0, i)
                ' The 4-bit field is handed to Reg_2_FFXY with id, and no result is stored in this
                ' branch.
                Reg_2_FFXY(i, id)

            Case "VS3 Regul"
                OK = I2C(id, &H33, "R", 2, 2, i)
                VS3_Regul(id) = i
            Case "ROUTA_R"
                OK = I2C(id, &H41, "R", 7, 0, i)
                ' In these branches the whole first byte of each timing pair is converted on its
                ' own. Res_PWM_D is indexed as (edge: 0 rising, 1 falling; output 0..5 for A, B,
                ' C, D, SR1, SR2; device). The second converter argument differs per branch as
                ' written.
                Res_PWM_D(0, 0, id) = Res_Reg_2_Time_Conversion(i, 0)
            Case "ROUTA_F"
                OK = I2C(id, &H43, "R", 7, 0, i)
                Res_PWM_D(1, 0, id) = Res_Reg_2_Time_Conversion(i, 1)
            Case "ROUTB_R"
                OK = I2C(id, &H45, "R", 7, 0, i)
                Res_PWM_D(0, 1, id) = Res_Reg_2_Time_Conversion(i, 0)
            Case "ROUTB_F"
                OK = I2C(id, &H47, "R", 7, 0, i)
                Res_PWM_D(1, 1, id) = Res_Reg_2_Time_Conversion(i, 1)
            Case "ROUTC_R"
                OK = I2C(id, &H49, "R", 7, 0, i)
                Res_PWM_D(0, 2, id) = Res_Reg_2_Time_Conversion(i, 1)
            Case "ROUTC_F"
                OK = I2C(id, &H4B, "R", 7, 0, i)
                Res_PWM_D(1, 2, id) = Res_Reg_2_Time_Conversion(i, 2)
            Case "ROUTD_R"
                OK = I2C(id, &H4D, "R", 7, 0, i)
                Res_PWM_D(0, 3, id) = Res_Reg_2_Time_Conversion(i, 1)
            Case "ROUTD_F"
                OK = I2C(id, &H4F, "R", 7, 0, i)
                Res_PWM_D(1, 3, id) = Res_Reg_2_Time_Conversion(i, 2)
            Case "RSR1_R"
                OK = I2C(id, &H51, "R", 7, 0, i)
                ' The SR outputs go through Res_Reg_2_Time_ConversionSR instead of
                ' Res_Reg_2_Time_Conversion.
                Res_PWM_D(0, 4, id) = Res_Reg_2_Time_ConversionSR(i, 0)
            Case "RSR1_F"
                OK = I2C(id, &H53, "R", 7, 0, i)
                Res_PWM_D(1, 4, id) = Res_Reg_2_Time_ConversionSR(i, 2)
            Case "RSR2_R"
                OK = I2C(id, &H55, "R", 7, 0, i)
                Res_PWM_D(0, 5, id) = Res_Reg_2_Time_ConversionSR(i, 0)
            Case "RSR2_F"
                OK = I2C(id, &H57, "R", 7, 0, i)
                Res_PWM_D(1, 5, id) = Res_Reg_2_Time_ConversionSR(i, 2)
            Case "MXFreq"
                OK = I2C(id, &H46, "R", 7, 0, i)
                ' A zero code is replaced by 1 before storing and converting, so MXFreq_Reg is
                ' never 0. The register is &H46, also used by the OUTB timing pair.
                i = IIf(i = 0, 1, i)
                MXFreq_Reg(id) = i
                MXFreq_Val(id) = Res_Freq_Conversion(i)
            Case "MNFreq"
                OK = I2C(id, &H42, "R", 7, 0, i)
                ' The same zero-to-1 substitution, on &H42.
                i = IIf(i = 0, 1, i)
                MNFreq_Reg(id) = i
                MNFreq_Val(id) = Res_Freq_Conversion(i)
            Case "Burst Mode"
                ' Register &H4A is split three ways: bit 7 at index 2, bit 6 at index 0, and the
                ' 6-bit field at index 1, where 0 is stored as 1.
                OK = I2C(id, &H4A, "R", 7, 7, i)
                Burst_Mode(2, id) = i
                OK = I2C(id, &H4A, "R", 6, 6, i)
                Burst_Mode(0, id) = i
                OK = I2C(id, &H4A, "R", 5, 0, i)
                Burst_Mode(1, id) = IIf(i = 0, 1, i)
            Case "Res_Mode"
                OK = I2C(id, &H40, "R", 5, 0, i)
                ' Res_Mode is set only when the six frequency bits of &H40 are all ones (63). Any
                ' other code clears it.
                Res_Mode(id) = IIf(i = 63, 1, 0)
            Case "VS Mod"
                OK = I2C(id, &H28, "R", 2, 2, i)
                VSBM(0, id) = i
            Case "VS Enable"
                Dim EnH(7), EnL(7), EnS(7) As Integer
                OK = I2C(id, &H76, "R", 7, 0, i)
                ' Each of the three enable registers is first unpacked so that index k holds bit
                ' k.
                For k = 0 To 7
                    EnH(k) = (i And (2 ^ k)) / 2 ^ k
                Next k
                OK = I2C(id, &H77, "R", 7, 0, i)
                For k = 0 To 7
                    EnL(k) = (i And (2 ^ k)) / 2 ^ k
                Next k

                OK = I2C(id, &H78, "R", 7, 0, i)
                For k = 0 To 7
                    EnS(k) = (i And (2 ^ k)) / 2 ^ k
                Next k

                ' Every register supplies four pairs from the top down: VSBE(k) from bit 7-2k and
                ' VSBS(k) from bit 6-2k. &H76 fills indexes 0..3, &H77 4..7 and &H78 8..11.
                ' Example: k = 1 reads bits 5 and 4.
                For k = 0 To 3
                    VSBE(k, id) = IIf(EnH(7 - k * 2) = 1, 1, 0)
                    VSBS(k, id) = IIf(EnH(6 - k * 2) = 1, 1, 0)

                    VSBE(k + 4, id) = IIf(EnL(7 - k * 2) = 1, 1, 0)
                    VSBS(k + 4, id) = IIf(EnL(6 - k * 2) = 1, 1, 0)

                    VSBE(k + 8, id) = IIf(EnS(7 - k * 2) = 1, 1, 0)
                    VSBS(k + 8, id) = IIf(EnS(6 - k * 2) = 1, 1, 0)
                Next k

            Case "SR Delay"
                OK = I2C(id, &H79, "R", 5, 0, i)
                SR_Delay(id) = i
            Case "VS Slew Rate"
                OK = I2C(id, &H5F, "R", 2, 0, i)
                VSR(id) = i
            Case "PGOOD1 IP"
                OK = I2C(id, &H7B, "R", 7, 0, i)
                ' Index k holds bit k of the byte, in the opposite order from the Flags groups.
                For k = 0 To 7
                    PGOOD1_IP(k, id) = (i And 2 ^ k) / 2 ^ k
                Next k
            Case "PGOOD2 IP"
                OK = I2C(id, &H7C, "R", 7, 0, i)
                For k = 0 To 7
                    PGOOD2_IP(k, id) = (i And 2 ^ k) / 2 ^ k
                Next k
            Case "PGOOD1 Deb"
                OK = I2C(id, &H2D, "R", 7, 6, i)
                PGOOD1_Deb(id) = i
            Case "PGOOD2 Deb"
                OK = I2C(id, &H2D, "R", 5, 4, i)
                PGOOD2_Deb(id) = i
            Case "Check EEPROM"
                ' Fills only Flags4(7), which matches the "Flags4" branch, where bit 0 goes to
                ' index 7.
                OK = I2C(id, &H3, "R", 0, 0, i)
                Flags4(7, id) = i
            Case "HFADCTRIM"
                ' HFADCTrim takes bits 6..0 of &HD5 as an unsigned value, with no signed mapping.
                OK = I2C(id, &HD5, "R", 6, 0, i)
                HFADCTrim(id) = i
            Case "HFADCVal"
                OK = I2C(id, &H12, "R", 7, 0, i)
                HFADCVal(id) = i
            Case "Testmodestatus"
                OK = I2C(id, &HF0, "R", 7, 0, i)
                Testmodestatus(id) = i

            Case "FF Enable"
                ' Register &H75 holds gain (1..0), enable (2) and bit 3, which is stored in FFSS.
                OK = I2C(id, &H75, "R", 2, 2, i)
                FF_Enable(id) = i
            Case "FF SS"
                OK = I2C(id, &H75, "R", 3, 3, i)
                FFSS(id) = i
            Case "SRXR"
                OK = I2C(id, &H52, "R", 0, 0, i)
                SRXR(id) = i

            ' Unknown names fall through without touching the device, so the call returns False.
            Case Else

        End Select
        ' In branches with several reads, only the status of the last I2C call is returned. A
        ' failure in an earlier read of the same branch is not reported.
        Return OK
    End Function
End Module

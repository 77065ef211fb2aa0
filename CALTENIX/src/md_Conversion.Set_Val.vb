' Translates one named setting of device id from its stored value into register writes. Cntrl_Indi
' selects a case. That case reads the device's entry from module-level arrays and encodes it by
' sign offsetting, scaling, bit packing or a lookup. It then passes the result to I2C with a
' register number, a mode letter and the two bounds of the bit field. Many registers pack several
' settings at different bit ranges, so the same register number appears in several cases. The
' lock, unlock, EEPROM and test-mode cases instead send fixed command sequences, in a set order,
' with pauses between some steps.
Partial Module md_Conversion

    ''' <summary>
    ''' Cntrl_Indi must match a case label exactly, spaces and capitals included; id indexes every
    ''' per-device array and is passed through unchanged to each I2C call.
    ''' </summary>
    Public Function Set_Val(ByVal Cntrl_Indi As String, ByVal id As Integer) As Boolean
        Dim Temp As Integer
        Dim Temp2 As Integer
        Dim Ct As Integer
        Dim Temp_Array(3) As Integer
        ' Success starts False and is reassigned by every I2C call, so a case with several writes
        ' reports only its last one, and a name that matches no case returns False.
        Dim Success As Boolean

        Select Case Cntrl_Indi
            Case "VS2 Trim"
                ' A negative trim is stored in offset form: 127 minus the value sets bit 7 and
                ' keeps the magnitude minus one below it, e.g. -1 gives 128 and -5 gives 132,
                ' while 0 to 127 pass through unchanged. VS1, VS3, CS1, ACSNS and RTD trims use
                ' the same rule into whole-byte fields.
                If VS2Trim(id) >= 0 Then
                    Temp = VS2Trim(id)
                Else
                    Temp = 127 - VS2Trim(id)
                End If
                Success = I2C(id, 57, "W", 7, 0, Temp)
            Case "VS1 Trim"

                If VS1Trim(id) >= 0 Then
                    Temp = VS1Trim(id)
                Else
                    Temp = 127 - VS1Trim(id)
                End If
                Success = I2C(id, 56, "W", 7, 0, Temp)
            Case "VS3 Trim"
                If VS3Trim(id) >= 0 Then
                    Temp = VS3Trim(id)
                Else
                    Temp = 127 - VS3Trim(id)
                End If
                Success = I2C(id, 58, "W", 7, 0, Temp)

            Case "OVS"
                Temp = OVS(id)
                Success = I2C(id, 49, "W", 7, 0, Temp)

            ' Each OVP register holds the limit in field 7..3 and the debounce in 1..0, register
            ' 51 for VS3 and 50 for VS1; bit 2 of register 51 belongs to "VS3 Regul".
            Case "VS3 OVP Limit"
                Temp = VS3OVPLimit(id)
                Success = I2C(id, 51, "W", 7, 3, Temp)
            Case "VS3 OVP Debounce"
                Temp = VS3OVPDebounce(id)
                Success = I2C(id, 51, "W", 1, 0, Temp)

            Case "VS1 OVP Limit"
                Temp = VS1OVPLimit(id)
                Success = I2C(id, 50, "W", 7, 3, Temp)
            Case "VS1 OVP Debounce"
                Temp = VS1OVPDebounce(id)
                Success = I2C(id, 50, "W", 1, 0, Temp)

            ' Register 55 is shared: FOVP limit in bits 5..0, FOVP debounce in 7..6.
            Case "VS1 FOVP Limit"
                Temp = VS1FOVPLimit(id)
                Success = I2C(id, 55, "W", 5, 0, Temp)
            Case "VS1 FOVP Debounce"
                Temp = VS1FOVPDebounce(id)
                Success = I2C(id, 55, "W", 7, 6, Temp)

            Case "VS1 UVP Limit"
                Temp = VS1UVPLimit(id)
                Success = I2C(id, 52, "W", 6, 0, Temp)

            ' Flag settings have two parts per device: element 1 goes to a three-bit field and
            ' element 2 to the single bit just above it. Registers 8 to 13 each carry two such
            ' flags, one in bits 3..0 and one in 7..4. For example, register 9 holds VS3 OVP in
            ' the low half and CS2 AOCP in the high half.
            Case "VS3OVP Flag"
                Temp = VS3OVP_F(1, id)
                Success = I2C(id, 9, "W", 2, 0, Temp)
                Temp = VS3OVP_F(2, id)
                Success = I2C(id, 9, "W", 3, 3, Temp)

            Case "Reverse Voltage Flag"
                Temp = Reverse_Voltage_F(1, id)
                Success = I2C(id, 12, "W", 6, 4, Temp)
                Temp = Reverse_Voltage_F(2, id)
                Success = I2C(id, 12, "W", 7, 7, Temp)

            Case "VS1OVP Flag"
                Temp = VS1OVP_F(1, id)
                Success = I2C(id, 10, "W", 6, 4, Temp)
                Temp = VS1OVP_F(2, id)
                Success = I2C(id, 10, "W", 7, 7, Temp)

            Case "VS1UVP Flag"
                Temp = VS1UVP_F(1, id)
                Success = I2C(id, 11, "W", 2, 0, Temp)
                Temp = VS1UVP_F(2, id)
                Success = I2C(id, 11, "W", 3, 3, Temp)

            ' Sends all three coefficient sets at once. Index 0, 1 and 2 go to the same registers
            ' the _CCM, _DCM and _SS cases below use: 97/101/114 zero, 98/102/115 pole, 96/100/113
            ' LF gain, 99/103/116 HF gain. It takes the Bu_, Au_, Du_ and Cu_ arrays directly,
            ' scaling the first two by 256, instead of going through Freq_2_Reg and the gain
            ' conversions.
            Case "Filter"
                Temp = Bu_ZeroFreq(0, id) * 256
                Success = I2C(id, 97, "W", 7, 0, Temp)
                Temp = Bu_ZeroFreq(1, id) * 256
                Success = I2C(id, 101, "W", 7, 0, Temp)
                Temp = Bu_ZeroFreq(2, id) * 256
                Success = I2C(id, 114, "W", 7, 0, Temp)

                Temp = Au_PoleFreq(0, id) * 256
                Success = I2C(id, 98, "W", 7, 0, Temp)
                Temp = Au_PoleFreq(1, id) * 256
                Success = I2C(id, 102, "W", 7, 0, Temp)
                Temp = Au_PoleFreq(2, id) * 256
                Success = I2C(id, 115, "W", 7, 0, Temp)

                Temp = Du_LFGain(0, id)
                Success = I2C(id, 96, "W", 7, 0, Temp)
                Temp = Du_LFGain(1, id)
                Success = I2C(id, 100, "W", 7, 0, Temp)
                Temp = Du_LFGain(2, id)
                Success = I2C(id, 113, "W", 7, 0, Temp)

                Temp = Cu_HFGain(0, id)
                Success = I2C(id, 99, "W", 7, 0, Temp)
                Temp = Cu_HFGain(1, id)
                Success = I2C(id, 103, "W", 7, 0, Temp)
                Temp = Cu_HFGain(2, id)
                Success = I2C(id, 116, "W", 7, 0, Temp)

            ' The first array index selects the operating set, 0 for CCM, 1 for DCM and 2 for SS,
            ' and each set has its own register; Freq_2_Reg also receives id so the conversion can
            ' depend on the device.
            Case "ZeroFreq_CCM"
                Temp = Freq_2_Reg(ZeroFreq(0, id), id)
                Success = I2C(id, 97, "W", 7, 0, Temp)
            Case "ZeroFreq_DCM"
                Temp = Freq_2_Reg(ZeroFreq(1, id), id)
                Success = I2C(id, 101, "W", 7, 0, Temp)
            Case "PoleFreq_CCM"
                Temp = Freq_2_Reg(PoleFreq(0, id), id)
                Success = I2C(id, 98, "W", 7, 0, Temp)
            Case "PoleFreq_DCM"
                Temp = Freq_2_Reg(PoleFreq(1, id), id)
                Success = I2C(id, 102, "W", 7, 0, Temp)

            Case "LFGain_CCM"
                Temp = LFGain_2_Reg(LFGain(0, id), id)
                Success = I2C(id, 96, "W", 7, 0, Temp)
            Case "LFGain_DCM"
                Temp = LFGain_2_Reg(LFGain(1, id), id)
                Success = I2C(id, 100, "W", 7, 0, Temp)

            ' The HF gain code is computed from the zero and pole frequencies of the same set as
            ' they stand at this call, so after either frequency changes, the register keeps its
            ' old encoding until this case is sent again.
            Case "HFGain_CCM"
                Temp = HFGain_2_Reg(HFGain(0, id), id, ZeroFreq(0, id), PoleFreq(0, id))
                Success = I2C(id, 99, "W", 7, 0, Temp)
            Case "HFGain_DCM"
                Temp = HFGain_2_Reg(HFGain(1, id), id, ZeroFreq(1, id), PoleFreq(1, id))
                Success = I2C(id, 103, "W", 7, 0, Temp)


            Case "ZeroFreq_SS"
                Temp = Freq_2_Reg(ZeroFreq(2, id), id)
                Success = I2C(id, 114, "W", 7, 0, Temp)
            Case "PoleFreq_SS"
                Temp = Freq_2_Reg(PoleFreq(2, id), id)
                Success = I2C(id, 115, "W", 7, 0, Temp)

            Case "LFGain_SS"
                Temp = LFGain_2_Reg(LFGain(2, id), id)
                Success = I2C(id, 113, "W", 7, 0, Temp)

            Case "HFGain_SS"
                Temp = HFGain_2_Reg(HFGain(2, id), id, ZeroFreq(2, id), PoleFreq(2, id))
                Success = I2C(id, 116, "W", 7, 0, Temp)

            ' IIf returns an Object that is narrowed to Integer here, giving 1 for True and 0 for
            ' False; every Boolean setting below is turned into a bit the same way.
            Case "Full Bridge"
                Temp = IIf(Full_Bridge(id), 1, 0)
                Success = I2C(id, 46, "W", 7, 7, Temp)

            ' An edge time becomes a 12-bit count: the stored value times 200 (1000 / 5), rounded
            ' when assigned to Integer. Bits 11..4 (mask 4080 = &HFF0, divided by 16) fill the
            ' first register, and bits 3..0 (mask 15) go into bits 7..4 of the next. E.g. 0.25
            ' gives 50 = &H32, so 3 goes to register 65 and 2 to the top nibble of 66. Counts
            ' above 4095 lose their upper bits to the masks.
            Case "OUTA_R"
                Temp2 = OUTA_T(0, id) * 1000 / 5
                Temp = (Temp2 And 4080) / 16
                Success = I2C(id, 65, "W", 7, 0, Temp)
                Temp = Temp2 And 15
                Success = I2C(id, 66, "W", 7, 4, Temp)
            ' Every OUT, SR and OUTAUX edge case follows the OUTA_R scheme: index 0 is the rising
            ' edge and index 1 the falling edge. The pairs run through consecutive registers 65 to
            ' 92, with the high part on the odd register and the low nibble in the upper half of
            ' the even one.
            Case "OUTA_F"
                Temp2 = OUTA_T(1, id) * 1000 / 5
                Temp = (Temp2 And 4080) / 16
                Success = I2C(id, 67, "W", 7, 0, Temp)
                Temp = Temp2 And 15
                Success = I2C(id, 68, "W", 7, 4, Temp)
            Case "OUTB_R"
                Temp2 = OUTB_T(0, id) * 1000 / 5
                Temp = (Temp2 And 4080) / 16
                Success = I2C(id, 69, "W", 7, 0, Temp)
                Temp = Temp2 And 15
                Success = I2C(id, 70, "W", 7, 4, Temp)
            Case "OUTB_F"
                Temp2 = OUTB_T(1, id) * 1000 / 5
                Temp = (Temp2 And 4080) / 16
                Success = I2C(id, 71, "W", 7, 0, Temp)
                Temp = Temp2 And 15
                Success = I2C(id, 72, "W", 7, 4, Temp)
            Case "OUTC_R"
                Temp2 = OUTC_T(0, id) * 1000 / 5
                Temp = (Temp2 And 4080) / 16
                Success = I2C(id, 73, "W", 7, 0, Temp)
                Temp = Temp2 And 15
                Success = I2C(id, 74, "W", 7, 4, Temp)
            Case "OUTC_F"
                Temp2 = OUTC_T(1, id) * 1000 / 5
                Temp = (Temp2 And 4080) / 16
                Success = I2C(id, 75, "W", 7, 0, Temp)
                Temp = Temp2 And 15
                Success = I2C(id, 76, "W", 7, 4, Temp)
            Case "OUTD_R"
                Temp2 = OUTD_T(0, id) * 1000 / 5
                Temp = (Temp2 And 4080) / 16
                Success = I2C(id, 77, "W", 7, 0, Temp)
                Temp = Temp2 And 15
                Success = I2C(id, 78, "W", 7, 4, Temp)
            Case "OUTD_F"
                Temp2 = OUTD_T(1, id) * 1000 / 5
                Temp = (Temp2 And 4080) / 16
                Success = I2C(id, 79, "W", 7, 0, Temp)
                Temp = Temp2 And 15
                Success = I2C(id, 80, "W", 7, 4, Temp)

            Case "SR1_R"
                Temp2 = SR1_T(0, id) * 1000 / 5
                Temp = (Temp2 And 4080) / 16
                Success = I2C(id, 81, "W", 7, 0, Temp)
                Temp = Temp2 And 15
                Success = I2C(id, 82, "W", 7, 4, Temp)
            Case "SR1_F"
                Temp2 = SR1_T(1, id) * 1000 / 5
                Temp = (Temp2 And 4080) / 16
                Success = I2C(id, 83, "W", 7, 0, Temp)
                Temp = Temp2 And 15
                Success = I2C(id, 84, "W", 7, 4, Temp)
            Case "SR2_R"
                Temp2 = SR2_T(0, id) * 1000 / 5
                Temp = (Temp2 And 4080) / 16
                Success = I2C(id, 85, "W", 7, 0, Temp)
                Temp = Temp2 And 15
                Success = I2C(id, 86, "W", 7, 4, Temp)
            Case "SR2_F"
                Temp2 = SR2_T(1, id) * 1000 / 5
                Temp = (Temp2 And 4080) / 16
                Success = I2C(id, 87, "W", 7, 0, Temp)
                Temp = Temp2 And 15
                Success = I2C(id, 88, "W", 7, 4, Temp)
            Case "OUTAUX_R"
                Temp2 = OUTAUX_T(0, id) * 1000 / 5
                Temp = (Temp2 And 4080) / 16
                Success = I2C(id, 89, "W", 7, 0, Temp)
                Temp = Temp2 And 15
                Success = I2C(id, 90, "W", 7, 4, Temp)
            Case "OUTAUX_F"
                Temp2 = OUTAUX_T(1, id) * 1000 / 5
                Temp = (Temp2 And 4080) / 16
                Success = I2C(id, 91, "W", 7, 0, Temp)
                Temp = Temp2 And 15
                Success = I2C(id, 92, "W", 7, 4, Temp)


            ' Element 1 of ModH goes into bits 6..0 of register 46, below the Full Bridge bit 7.
            Case "ModH"
                Temp = ModH(1, id)
                Success = I2C(id, 46, "W", 6, 0, Temp)
            ' This case has no statements, so nothing is written and the function returns False.
            Case "ModL"

            ' Loops over 14 channels (Ct 0 to 13) and writes one bit into each even register 66 to
            ' 92 (66 + Ct * 2): bit 3 for ModE, bit 2 for ModS. The upper nibble of these
            ' registers holds the low part of the edge times, and bit 0 of 66, 70, 74 and 78 is
            ' used by "VSB Edge".
            Case "ModE"
                For Ct = 0 To 13
                    Temp = IIf(ModE(Ct, id), 1, 0)
                    Success = I2C(id, 66 + Ct * 2, "W", 3, 3, Temp)
                Next
            Case "ModS"
                For Ct = 0 To 13
                    Temp = IIf(ModS(Ct, id), 1, 0)
                    Success = I2C(id, 66 + Ct * 2, "W", 2, 2, Temp)
                Next
            ' Packs seven Boolean flags into a number, PWMD(Ct) as bit Ct, then writes it to field
            ' 7..1 of register 93, whose bit 0 belongs to "Gate ORFET Enable". E.g. PWMD(0) and
            ' PWMD(2) True give 1 + 4 = 5. The 2 ^ Ct term is a Double; each assignment narrows
            ' the sum back to Integer, which is exact for these sizes.
            Case "PWMD"

                Temp = 0
                For Ct = 0 To 6
                    Temp2 = IIf(PWMD(Ct, id), 1, 0)
                    Temp = Temp + Temp2 * 2 ^ Ct
                Next
                Success = I2C(id, 93, "W", 7, 1, Temp)

            ' Dead-time entries are paired per register 105 to 111. Even index 2*Ct goes to the
            ' upper nibble 7..4 and odd index 2*Ct+1 to the lower nibble 3..0, with the middle
            ' index always 1. E.g. Ct = 3 sends DT(6,1) to the top and DT(7,1) to the bottom of
            ' register 108.
            Case "DT"
                For Ct = 0 To 6
                    Temp = DTCmb_2_Reg(DT(Ct * 2, 1, id))
                    Success = I2C(id, 105 + Ct, "W", 7, 4, Temp)
                Next
                For Ct = 0 To 6
                    Temp = DTCmb_2_Reg(DT(Ct * 2 + 1, 1, id))
                    Success = I2C(id, 105 + Ct, "W", 3, 0, Temp)
                Next

            Case "DTThresh"
                Temp = DTThresh(id)
                Success = I2C(id, 104, "W", 7, 0, Temp)

            ' Register 112 is shared by three settings: AvgT in 7..6, DTUpdate in 5..3 and ADS in
            ' 2..0.
            Case "DTUpdate"
                Temp = DTUpdate(id)
                Success = I2C(id, 112, "W", 5, 3, Temp)
            Case "DTAvgT"
                Temp = AvgT(id)
                Success = I2C(id, 112, "W", 7, 6, Temp)
            Case "DTScale"
                Temp = ADS(id)
                Success = I2C(id, 112, "W", 2, 0, Temp)

            Case "Pulse Skip"
                Temp = IIf(PulseSkip(id), 1, 0)
                Success = I2C(id, 63, "W", 7, 7, Temp)
            ' The polarity is inverted here: a True PulseSkipZ writes 0 and False writes 1 into
            ' bit 6 of register 63. Bit 7 of that register holds "Pulse Skip" and bits 5..0 the
            ' aux frequency.
            Case "Pulse Skip0"
                Temp = IIf(PulseSkipZ(id), 0, 1)
                Success = I2C(id, 63, "W", 6, 6, Temp)
            Case "Reg Aux"
                Temp = IIf(RegAux(id), 1, 0)
                Success = I2C(id, 92, "W", 1, 1, Temp)

            ' Field 5..0 of register 64 is also used by "Res_Mode", which treats the value 63 as
            ' its marker.
            Case "SwitchFreq"
                Temp = SwitchFreq_Reg(id)
                Success = I2C(id, 64, "W", 5, 0, Temp)
            Case "AuxFreq"
                Temp = AuxFreq_Reg(id)
                Success = I2C(id, 63, "W", 5, 0, Temp)

            Case "CS1AOCP Flag"
                Temp = CS1AOCP_F(1, id)
                Success = I2C(id, 8, "W", 2, 0, Temp)
                Temp = CS1AOCP_F(2, id)
                Success = I2C(id, 8, "W", 3, 3, Temp)

            Case "CS1FOCP Flag"
                Temp = CS1FOCP_F(1, id)
                Success = I2C(id, 8, "W", 6, 4, Temp)
                Temp = CS1FOCP_F(2, id)
                Success = I2C(id, 8, "W", 7, 7, Temp)


            ' Register 39 packs several current-sense settings: CS1 F debounce 7..6, CS2 Nom 5,
            ' CS1 F bypass 4, constant current 3, CS2 sensing 2 and CS1 F timeout 1..0.
            Case "CS1 F Bypass"
                Temp = IIf(CS1_F_Bypass(id), 1, 0)
                Success = I2C(id, 39, "W", 4, 4, Temp)

            Case "CS1 F Blanking"
                Temp = CS1_F_Blanking(id)
                Success = I2C(id, 34, "W", 7, 5, Temp)
            Case "CS1 F Debounce"
                Temp = CS1_F_Debounce(id)
                Success = I2C(id, 39, "W", 7, 6, Temp)
            Case "CS1 F Timeout"
                Temp = CS1_F_Timeout(id)
                Success = I2C(id, 39, "W", 1, 0, Temp)
            Case "CS1 Trim"
                If CS1Trim(id) >= 0 Then
                    Temp = CS1Trim(id)
                Else
                    Temp = 127 - CS1Trim(id)
                End If
                Success = I2C(id, 33, "W", 7, 0, Temp)

            Case "ACSNS Trim"
                If ACSNSTrim(id) >= 0 Then
                    Temp = ACSNSTrim(id)
                Else
                    Temp = 127 - ACSNSTrim(id)
                End If
                Success = I2C(id, 94, "W", 7, 0, Temp)
            Case "CS1 OCP Limit"
                Temp = CS1_A_OCP(id)
                Success = I2C(id, 34, "W", 4, 0, Temp)

            Case "Flagin Pol"
                Temp = Flagin_Pol(id)
                Success = I2C(id, 45, "W", 2, 2, Temp)

            Case "VSB Enable"
                Temp = IIf(VSB_Enable(id), 1, 0)
                Success = I2C(id, 40, "W", 6, 6, Temp)
            ' Edge codes 0 to 5 map to the six ways of setting exactly two of four bits (3, 5, 9,
            ' 6, 10, 12). A value outside 0 to 5 leaves Temp2 at its initial 0, which clears all
            ' four bits.
            Case "VSB Edge"
                If VSB_Edge(id) = 0 Then Temp2 = 3
                If VSB_Edge(id) = 1 Then Temp2 = 5
                If VSB_Edge(id) = 2 Then Temp2 = 9
                If VSB_Edge(id) = 3 Then Temp2 = 6
                If VSB_Edge(id) = 4 Then Temp2 = 10
                If VSB_Edge(id) = 5 Then Temp2 = 12
                ' Each bit of the code is isolated and divided down to 0 or 1. Bit 0 goes to
                ' register 66, bit 1 to 70, bit 2 to 74 and bit 3 to 78, always into their bit 0.
                ' E.g. code 3 maps to 6 = 0110, so 70 and 74 receive 1 and 66 and 78 receive 0.
                For Ct = 0 To 3
                    Temp_Array(Ct) = (Temp2 And (2 ^ Ct)) / (2 ^ Ct)
                Next
                Temp = Temp_Array(0)
                Success = I2C(id, 66, "W", 0, 0, Temp)
                Temp = Temp_Array(1)
                Success = I2C(id, 70, "W", 0, 0, Temp)
                Temp = Temp_Array(2)
                Success = I2C(id, 74, "W", 0, 0, Temp)
                Temp = Temp_Array(3)
                Success = I2C(id, 78, "W", 0, 0, Temp)


            Case "VSB Blanking"
                Temp = VSB_Blanking(id)
                Success = I2C(id, 40, "W", 5, 5, Temp)
            Case "VSB Gain"
                Temp = VSB_Gain(id)
                Success = I2C(id, 40, "W", 1, 0, Temp)
            Case "FF Gain"
                Temp = FF_Gain(id)
                Success = I2C(id, 117, "W", 1, 0, Temp)

            Case "VSB2 Enable"
                Temp = IIf(VSB2_Enable(id), 1, 0)
                Success = I2C(id, 40, "W", 3, 3, Temp)
            ' The sequence runs in this order: 0 and then 255 three times to register 136, then
            ' 4166 followed by 1 to register 240. Next come the S-mode commands 128 and 130, each
            ' followed by a pause. Last, 1 goes to register 136, the value the lock cases below
            ' use.
            Case "PWD" 'PWD Unlock and RESET and Lock
                Temp = 0
                Success = I2C(id, 136, "W", 7, 0, Temp)
                Temp = 255 'Write "255" to unlock  PWD
                Success = I2C(id, 136, "W", 7, 0, Temp)
                Success = I2C(id, 136, "W", 7, 0, Temp)
                Success = I2C(id, 136, "W", 7, 0, Temp)
                ' Every write to register 240 in this method is preceded by 4166 in the same
                ' 16-bit field. The value that follows, 1 or 0, is the setting, as the HFADC lock
                ' and unlock cases show.
                Temp = 4166
                Success = I2C(id, 240, "W", 15, 0, Temp)
                Temp = 1
                Success = I2C(id, 240, "W", 15, 0, Temp)
                Temp = 0
                Success = I2C(id, 128, "S", 7, 0, Temp)
                Delay(500)
                Success = I2C(id, 130, "S", 7, 0, Temp)
                Delay(500)
                Temp = 1
                Success = I2C(id, 136, "W", 7, 0, Temp)
            ' These EEPROM steps match the tail of "PWD": two 255 writes to register 136 unlock,
            ' an S-mode command to 130 uploads, and 1 to 136 locks; "Update EEPROM" runs all three
            ' in one call.
            Case "Unlock EEPROM"
                Temp = 255 'Write "255 and 255" to unlock EEPROM
                Success = I2C(id, 136, "W", 7, 0, Temp)
                Temp = 255
                Success = I2C(id, 136, "W", 7, 0, Temp)
            Case "Upload EEPROM"
                Temp = 0 ' Write "0" to upload EEPROM
                ' The pause after the upload command comes before any further command is sent to
                ' the device.
                Success = I2C(id, 130, "S", 7, 0, Temp)
                Delay(500)

            Case "Lock EEPROM"
                Temp = 1 'Write "1" to lock EEPROM
                Success = I2C(id, 136, "W", 7, 0, Temp)

            Case "Update EEPROM"
                Temp = 255 'Write "255 and 255" to unlock EEPROM
                Success = I2C(id, 136, "W", 7, 0, Temp)
                Temp = 255
                Success = I2C(id, 136, "W", 7, 0, Temp)

                Temp = 0 'Write "0" to upload EEPROM
                Success = I2C(id, 130, "S", 7, 0, Temp)
                Delay(500)

                Temp = 1 'Write "1" to lock EEPROM
                Success = I2C(id, 136, "W", 7, 0, Temp)

            Case "Load Line Enable"
                Temp = Load_Line_E(id)
                Success = I2C(id, 54, "W", 7, 7, Temp)
            Case "Load Line Val"
                Temp = Load_Line_Val(id)
                Success = I2C(id, 54, "W", 2, 0, Temp)
            Case "Load Line SR"
                Temp = Load_Line_SR(id)
                Success = I2C(id, 54, "W", 6, 4, Temp)

            ' Element 1 of CS2_Nom goes into bit 5 of register 39.
            Case "CS2 Nom"
                Temp = CS2_Nom(1, id)
                Success = I2C(id, 39, "W", 5, 5, Temp)
            ' Uses the same offset encoding as the 127-based trims but for narrower fields: 63
            ' minus the value here (e.g. -3 gives 66) and 31 minus the value for the gain trim
            ' (e.g. -2 gives 33).
            Case "CS2 O Trim"
                If CS2_O_Trim(id) >= 0 Then
                    Temp = CS2_O_Trim(id)
                Else
                    Temp = 63 - CS2_O_Trim(id)
                End If
                Success = I2C(id, 36, "W", 6, 0, Temp)
            Case "CS2 G Trim"
                If CS2_G_Trim(id) >= 0 Then
                    Temp = CS2_G_Trim(id)
                Else
                    Temp = 31 - CS2_G_Trim(id)
                End If
                Success = I2C(id, 35, "W", 5, 0, Temp)
            Case "CS2 DO Trim"
                Temp = CS2_DO_Trim(id)
                Success = I2C(id, 37, "W", 7, 0, Temp)
            Case "CS2 OCP Limit"
                Temp = CS2_A_OCP(id)
                Success = I2C(id, 38, "W", 7, 0, Temp)
            Case "CS2 A Debounce"
                Temp = CS2_A_Debounce(id)
                Success = I2C(id, 14, "W", 4, 2, Temp)

            Case "CS2AOCP Flag"
                Temp = CS2AOCP_F(1, id)
                Success = I2C(id, 9, "W", 6, 4, Temp)
                Temp = CS2AOCP_F(2, id)
                Success = I2C(id, 9, "W", 7, 7, Temp)

            ' Register 125 holds LLD in 5..4, LLMS in 3..2 and LLMH in 1..0.
            Case "LLMS"
                Temp = LLMS(id)
                Success = I2C(id, 125, "W", 3, 2, Temp)
            Case "LLMH"
                Temp = LLMH(id)
                Success = I2C(id, 125, "W", 1, 0, Temp)
            Case "LLM"
                Temp = LLM(id)
                Success = I2C(id, 59, "W", 2, 0, Temp)

            Case "LLD"
                Temp = LLD(id)
                Success = I2C(id, 125, "W", 5, 4, Temp)

            ' Only an element equal to 1 sets its bit; any other value counts as 0. The five bits
            ' go to field 7..3 of register 59, above LLM in 2..0. E.g. elements 0, 2 and 3 equal
            ' to 1 give 1 + 4 + 8 = 13.
            Case "LLMD"
                Temp = 0
                For Ct = 0 To 4
                    Temp2 = IIf(LLMD(Ct, id) = 1, 1, 0)
                    Temp = Temp + Temp2 * 2 ^ Ct
                Next
                Success = I2C(id, 59, "W", 7, 3, Temp)

            Case "Constant Current Enable"
                Temp = Constant_Current_E(id)
                Success = I2C(id, 39, "W", 3, 3, Temp)

            ' Register 48 gathers the ORFET settings: enable debounce 7, E threshold 6..5, F
            ' threshold 4..2, fast debounce 1 and fast enable 0. The gate enable sits in bit 0 of
            ' register 93 instead.
            Case "Fast ORFET Enable"
                Temp = ORFET_F_E(id)
                Success = I2C(id, 48, "W", 0, 0, Temp)
            Case "Gate ORFET Enable"
                Temp = ORFET_G_E(id)
                Success = I2C(id, 93, "W", 0, 0, Temp)
            Case "Fast ORFET Deb"
                Temp = ORFET_F_Deb(id)
                Success = I2C(id, 48, "W", 1, 1, Temp)
            Case "ORFET Enable Deb"
                Temp = ORFET_E_Deb(id)
                Success = I2C(id, 48, "W", 7, 7, Temp)
            Case "ORFET F Thresh"
                Temp = ORFET_F_Thresh(id)
                Success = I2C(id, 48, "W", 4, 2, Temp)
            Case "ORFET E Thresh"
                Temp = ORFET_E_Thresh(id)
                Success = I2C(id, 48, "W", 6, 5, Temp)

            Case "Gate Pol"
                Temp = Gate_Pol(id)
                Success = I2C(id, 45, "W", 1, 1, Temp)

            ' Register 41 holds share type in bit 4, sense in 3 and gain in 2..0; register 42
            ' holds PS in 7..4 and MSD in 3..0.
            Case "Share Sense"
                Temp = Share_Sense(id)
                Success = I2C(id, 41, "W", 3, 3, Temp)
            Case "Share Type"
                Temp = Share_Type(id)
                Success = I2C(id, 41, "W", 4, 4, Temp)
            Case "Share Gain"
                Temp = Share_Gain(id)
                Success = I2C(id, 41, "W", 2, 0, Temp)
            Case "Share MSD"
                Temp = Share_MSD(id)
                Success = I2C(id, 42, "W", 3, 0, Temp)
            Case "Share PS"
                Temp = Share_PS(id)
                Success = I2C(id, 42, "W", 7, 4, Temp)
            Case "Share Flag"
                Temp = Share_F(1, id)
                Success = I2C(id, 13, "W", 6, 4, Temp)
                Temp = Share_F(2, id)
                Success = I2C(id, 13, "W", 7, 7, Temp)
            Case "Flagin Flag"
                Temp = Flagin_F(1, id)
                Success = I2C(id, 10, "W", 2, 0, Temp)
                Temp = Flagin_F(2, id)
                Success = I2C(id, 10, "W", 3, 3, Temp)
            Case "OTP Flag"
                Temp = OTP_F(1, id)
                Success = I2C(id, 11, "W", 6, 4, Temp)
                Temp = OTP_F(2, id)
                Success = I2C(id, 11, "W", 7, 7, Temp)
            Case "Voltage Sense Flag"
                Temp = Voltage_Sense_F(1, id)
                Success = I2C(id, 12, "W", 2, 0, Temp)
                Temp = Voltage_Sense_F(2, id)
                Success = I2C(id, 12, "W", 3, 3, Temp)
            Case "ACSNS Flag"
                Temp = ACSNS_F(1, id)
                Success = I2C(id, 13, "W", 2, 0, Temp)
                Temp = ACSNS_F(2, id)
                Success = I2C(id, 13, "W", 3, 3, Temp)
            ' Uses elements 0 to 2, one bit each in bits 5, 6 and 7 of register 14, whose lower
            ' bits hold CS2 A debounce (4..2) and PSRE (1..0).
            Case "VDDVCORE Flag"
                Temp = VDDVCORE_F(0, id)
                Success = I2C(id, 14, "W", 5, 5, Temp)
                Temp = VDDVCORE_F(1, id)
                Success = I2C(id, 14, "W", 6, 6, Temp)
                Temp = VDDVCORE_F(2, id)
                Success = I2C(id, 14, "W", 7, 7, Temp)
            Case "PSRE"
                Temp = PSRE(id)
                Success = I2C(id, 14, "W", 1, 0, Temp)

            ' Eight Boolean disable flags fill all of register 15, Disable_F(Ct) as bit Ct. E.g.
            ' only elements 0 and 7 True give 129.
            Case "Disable F"
                Temp = 0
                For Ct = 0 To 7
                    Temp2 = IIf(Disable_F(Ct, id), 1, 0)
                    Temp = Temp + Temp2 * 2 ^ Ct
                Next
                Success = I2C(id, 15, "W", 7, 0, Temp)

            Case "Flag SD"
                Temp = IIf(Flag_SD(id), 1, 0)
                Success = I2C(id, 52, "W", 7, 7, Temp)
            ' Register 45 carries the PSON polarity in bit 0, with gate and Flagin polarity in
            ' bits 1 and 2. Register 44 holds PSON type 7..6, SWS 5 and delay 4..3, with soft-stop
            ' and soft-start bits below.
            Case "PSON Pol"
                Temp = PSON_Pol(id)
                Success = I2C(id, 45, "W", 0, 0, Temp)
            Case "PSON SWS"
                Temp = PSON_SWS(id)
                Success = I2C(id, 44, "W", 5, 5, Temp)
            Case "PSON Type"
                Temp = PSON_Type(id)
                Success = I2C(id, 44, "W", 7, 6, Temp)
            Case "PSON Delay"
                Temp = PSON_Delay(id)
                Success = I2C(id, 44, "W", 4, 3, Temp)

            Case "RTD Trim"
                If RTD_Trim(id) >= 0 Then
                    Temp = RTD_Trim(id)
                Else
                    Temp = 127 - RTD_Trim(id)
                End If
                Success = I2C(id, 43, "W", 7, 0, Temp)

            Case "RTDI Trim"
                Temp = RTDI_Trim(id)
                Success = I2C(id, 17, "W", 5, 0, Temp)
            ' Uses a 255 offset so negative values reach bit 8: e.g. -10 gives 265 = &H109. The
            ' low byte (9) goes to register 32, and bits 11..8 divided by 256 go to bits 1..0 of
            ' register 28 (1 here).
            Case "RTDO Trim"
                If RTDO_Trim(id) >= 0 Then
                    Temp = RTDO_Trim(id)
                Else
                    Temp = 255 - RTDO_Trim(id)
                End If
                Temp2 = Temp
                Temp = Temp2 And &HFF
                Success = I2C(id, 32, "W", 7, 0, Temp)
                Temp = (Temp2 And &HF00) / 256
                Success = I2C(id, 28, "W", 1, 0, Temp)
            Case "RTDI"
                Temp = RTDI(id)
                Success = I2C(id, 17, "W", 7, 6, Temp)


            Case "OTP Thresh"
                Temp = OTP_Thresh(id)
                Success = I2C(id, 47, "W", 7, 0, Temp)

            ' Register 95 holds the soft-start ramp rate in 7..5, SS PC in 4 and the soft-start
            ' gain in 1..0. Register 122 holds HFADC in 5..3, soft transition in 2 and transition
            ' speed in 1..0.
            Case "Soft Start Ramp Rate"
                Temp = SSRR(id)
                Success = I2C(id, 95, "W", 7, 5, Temp)
            Case "SS PC"
                Temp = LLPFG(id)
                Success = I2C(id, 95, "W", 4, 4, Temp)
            Case "Dis LLM SS"
                Temp = CCMSS(id)
                Success = I2C(id, 44, "W", 1, 1, Temp)
            Case "Soft Trans"
                Temp = AUTOLPF(id)
                Success = I2C(id, 122, "W", 2, 2, Temp)
            Case "Trans Speed"
                Temp = TS(id)
                Success = I2C(id, 122, "W", 1, 0, Temp)
            Case "HFADC"
                Temp = HFADC(id)
                Success = I2C(id, 122, "W", 5, 3, Temp)
            Case "Force SSF"
                Temp = FSSF(id)
                Success = I2C(id, 44, "W", 0, 0, Temp)
            Case "Soft Stop Ramp Rate"
                Temp = SSTRR(id)
                Success = I2C(id, 44, "W", 2, 2, Temp)
            Case "Soft Start Gain"
                Temp = SSFS(id)
                Success = I2C(id, 95, "W", 1, 0, Temp)

            ' Register 84 holds the SR soft-start bits 1 and 0 below the low nibble of the SR1
            ' falling edge. "SRXR" likewise uses bit 0 of register 82, below the SR1 rising-edge
            ' nibble.
            Case "SR Soft Start Enable"
                Temp = SRSSE(id)
                Success = I2C(id, 84, "W", 0, 0, Temp)
            Case "SR Soft Start Always"
                Temp = SRSSA(id)
                Success = I2C(id, 84, "W", 1, 1, Temp)

            Case "VS Blank"
                Temp = VSB(id)
                Success = I2C(id, 40, "W", 4, 4, Temp)
            ' The same PGD value goes to both debounce fields of register 45, 7..6 and 5..4, which
            ' "PGOOD1 Deb" and "PGOOD2 Deb" set separately.
            Case "PGood Deb"
                Temp = PGD(id)
                Success = I2C(id, 45, "W", 7, 6, Temp)
                Temp = PGD(id)
                Success = I2C(id, 45, "W", 5, 4, Temp)
            Case "PGood Neglect"
                Temp = PGN(id)
                Success = I2C(id, 45, "W", 3, 3, Temp)
            ' The CS2 sensing bit is read from entry 25 of the Board table for this device.
            Case "CS2 Sensing"
                Temp = Board(25, id)
                Success = I2C(id, 39, "W", 2, 2, Temp)
            ' The Go commands write fixed values to register 127; 15 equals Go V (1), Go PWM (6)
            ' and Go F (8) combined bit for bit.
            Case "Go All"
                Temp = 15
                Success = I2C(id, 127, "W", 7, 0, Temp)
            Case "Go PWM"
                Temp = 6
                Success = I2C(id, 127, "W", 7, 0, Temp)
            Case "Go V"
                Temp = 1
                Success = I2C(id, 127, "W", 7, 0, Temp)
            Case "Go F"
                Temp = 8
                Success = I2C(id, 127, "W", 7, 0, Temp)

            Case "VS3 Regul"
                Temp = VS3_Regul(id)
                Success = I2C(id, 51, "W", 2, 2, Temp)

            ' Writes only the first register of each edge pair, the one that takes bits 11..4 in
            ' the OUT and SR cases, so the paired low-nibble registers keep their contents. The
            ' conversion's second argument differs per output, and the SR outputs use a separate
            ' conversion function.
            Case "ROUTA_R"
                Temp = Time_2_Res_Reg_Conversion(Res_PWM_D(0, 0, id), 0)
                Success = I2C(id, 65, "W", 7, 0, Temp)
            Case "ROUTA_F"
                Temp = Time_2_Res_Reg_Conversion(Res_PWM_D(1, 0, id), 1)
                Success = I2C(id, 67, "W", 7, 0, Temp)
            Case "ROUTB_R"
                Temp = Time_2_Res_Reg_Conversion(Res_PWM_D(0, 1, id), 0)
                Success = I2C(id, 69, "W", 7, 0, Temp)
            Case "ROUTB_F"
                Temp = Time_2_Res_Reg_Conversion(Res_PWM_D(1, 1, id), 1)
                Success = I2C(id, 71, "W", 7, 0, Temp)
            Case "ROUTC_R"
                Temp = Time_2_Res_Reg_Conversion(Res_PWM_D(0, 2, id), 1)
                Success = I2C(id, 73, "W", 7, 0, Temp)
            Case "ROUTC_F"
                Temp = Time_2_Res_Reg_Conversion(Res_PWM_D(1, 2, id), 2)
                Success = I2C(id, 75, "W", 7, 0, Temp)

            Case "ROUTD_R"
                Temp = Time_2_Res_Reg_Conversion(Res_PWM_D(0, 3, id), 1)
                Success = I2C(id, 77, "W", 7, 0, Temp)
            Case "ROUTD_F"

                Temp = Time_2_Res_Reg_Conversion(Res_PWM_D(1, 3, id), 2)
                Success = I2C(id, 79, "W", 7, 0, Temp)
            Case "RSR1_R"
                Temp = Time_2_Res_Reg_ConversionSR(Res_PWM_D(0, 4, id), 0)
                Success = I2C(id, 81, "W", 7, 0, Temp)
            Case "RSR1_F"

                Temp = Time_2_Res_Reg_ConversionSR(Res_PWM_D(1, 4, id), 2)
                Success = I2C(id, 83, "W", 7, 0, Temp)
            Case "RSR2_R"
                Temp = Time_2_Res_Reg_ConversionSR(Res_PWM_D(0, 5, id), 0)
                Success = I2C(id, 85, "W", 7, 0, Temp)
            Case "RSR2_F"
                Temp = Time_2_Res_Reg_ConversionSR(Res_PWM_D(1, 5, id), 2)
                Success = I2C(id, 87, "W", 7, 0, Temp)
            ' MXFreq and MNFreq replace whole registers 70 and 66, which other cases use for
            ' edge-time nibbles, mode bits and VSB edge bits. Burst Mode likewise fills register
            ' 74: element 2 in bit 7, element 0 in bit 6 and element 1 in 5..0.
            Case "MXFreq"
                Temp = MXFreq_Reg(id)
                Success = I2C(id, 70, "W", 7, 0, Temp)
            Case "MNFreq"
                Temp = MNFreq_Reg(id)
                Success = I2C(id, 66, "W", 7, 0, Temp)
            Case "Burst Mode"
                Temp = Burst_Mode(2, id)
                Success = I2C(id, 74, "W", 7, 7, Temp)

                Temp = Burst_Mode(0, id)
                Success = I2C(id, 74, "W", 6, 6, Temp)

                Temp = Burst_Mode(1, id)
                Success = I2C(id, 74, "W", 5, 0, Temp)


            ' The comparison below assumes the read leaves the field's current value in Temp. If
            ' the field is already 63, it becomes 63 or 0 according to Res_Mode. Otherwise it is
            ' set to 63 only when Res_Mode is True, and a False request leaves the
            ' switching-frequency value as it was. Clearing the mode writes 0, not the earlier
            ' SwitchFreq value.
            Case "Res_Mode"
                Success = I2C(id, 64, "R", 5, 0, Temp)
                If Temp = 63 Then
                    Temp = IIf(Res_Mode(id), 63, 0)
                    Success = I2C(id, 64, "W", 5, 0, Temp)
                Else
                    If Res_Mode(id) Then
                        Temp = 63
                        Success = I2C(id, 64, "W", 5, 0, Temp)
                    End If
                End If

            ' Writes 2 and then 1 to register 120, then 8 to register 116. Register 120 is the one
            ' "VS Enable" fills with its third group, and 116 holds the SS HF gain, so those
            ' values are replaced.
            Case "Test Mode"
                Temp = 2
                Success = I2C(id, 120, "W", 7, 0, Temp)
                Temp = 1
                Success = I2C(id, 120, "W", 7, 0, Temp) 'Enter Test Mode
                Temp = 8
                Success = I2C(id, 116, "W", 7, 0, Temp) 'Set 2 Out of 3 VS1 OVP

            Case "VS Mod"
                Temp = VSBM(0, id)
                Success = I2C(id, 40, "W", 2, 2, Temp)

            ' Twelve channels are split into three groups of four, one register each (118, 119,
            ' 120). Within a group, channel Ct puts its VSBE bit at 7 - 2*Ct and its VSBS bit just
            ' below it. E.g. VSBE(0) and VSBS(1) True give bits 7 and 4, so 144 goes to register
            ' 118.
            Case "VS Enable"
                Dim Temp_Array1(7) As Integer
                Dim Temp_Array2(7) As Integer
                Dim Temp_Array3(7) As Integer

                For Ct = 0 To 3
                    Temp_Array1(7 - Ct * 2) = IIf(VSBE(Ct, id), 1, 0)
                    Temp_Array1(6 - Ct * 2) = IIf(VSBS(Ct, id), 1, 0)
                    Temp_Array2(7 - Ct * 2) = IIf(VSBE(Ct + 4, id), 1, 0)
                    Temp_Array2(6 - Ct * 2) = IIf(VSBS(Ct + 4, id), 1, 0)
                    Temp_Array3(7 - Ct * 2) = IIf(VSBE(Ct + 8, id), 1, 0)
                    Temp_Array3(6 - Ct * 2) = IIf(VSBS(Ct + 8, id), 1, 0)
                Next

                Temp = 0
                For Ct = 0 To 7
                    Temp = Temp + Temp_Array1(Ct) * 2 ^ Ct
                Next
                Success = I2C(id, 118, "W", 7, 0, Temp)

                Temp = 0
                For Ct = 0 To 7
                    Temp = Temp + Temp_Array2(Ct) * 2 ^ Ct
                Next
                Success = I2C(id, 119, "W", 7, 0, Temp)

                Temp = 0
                For Ct = 0 To 7
                    Temp = Temp + Temp_Array3(Ct) * 2 ^ Ct
                Next
                Success = I2C(id, 120, "W", 7, 0, Temp)

            Case "Test Mode HFADC unlock"
                Temp = 4166
                Success = I2C(id, 240, "W", 15, 0, Temp)
                Temp = 1
                Success = I2C(id, 240, "W", 15, 0, Temp)
            Case "Test Mode HFADC lock"
                Temp = 4166 'unlock register 240
                Success = I2C(id, 240, "W", 15, 0, Temp)
                Temp = 0
                Success = I2C(id, 240, "W", 15, 0, Temp)

            ' Writes 4 to register 212 between opening register 240 with the key and value 1 and
            ' closing it again with the key and value 0.
            Case "Test Mode 30mv"

                Temp = 4166
                Success = I2C(id, 240, "W", 15, 0, Temp)
                Temp = 1
                Success = I2C(id, 240, "W", 15, 0, Temp)

                Temp = 4
                Success = I2C(id, 212, "W", 7, 0, Temp)

                Temp = 4166
                Success = I2C(id, 240, "W", 15, 0, Temp)
                Temp = 0
                Success = I2C(id, 240, "W", 15, 0, Temp)

            ' Register 137 follows the same pattern as register 136: two writes of 255 to unlock,
            ' and a single 1 in "Lock".
            Case "Unlock"

                Temp = 255
                Success = I2C(id, 137, "W", 7, 0, Temp)

                Success = I2C(id, 137, "W", 7, 0, Temp)
            Case "Lock"
                Temp = 1
                Success = I2C(id, 137, "W", 7, 0, Temp)

            Case "SR Delay"
                Temp = SR_Delay(id)
                Success = I2C(id, 121, "W", 5, 0, Temp)
            Case "VS Slew Rate"
                Temp = VSR(id)
                Success = I2C(id, 95, "W", 2, 0, Temp)

            ' PGOOD entries are numeric and are multiplied directly rather than passed through
            ' IIf, so each must be 0 or 1; a 2 at index 0 would land in bit 1. E.g. ones at
            ' indices 0 and 3 give 9.
            Case "PGOOD1 IP"
                Temp = 0
                For Ct = 0 To 7
                    Temp = Temp + PGOOD1_IP(Ct, id) * 2 ^ Ct
                Next
                Success = I2C(id, 123, "W", 7, 0, Temp)

            Case "PGOOD2 IP"
                Temp = 0
                For Ct = 0 To 7
                    Temp = Temp + PGOOD2_IP(Ct, id) * 2 ^ Ct
                Next
                Success = I2C(id, 124, "W", 7, 0, Temp)

            Case "PGOOD1 Deb"
                Temp = PGOOD1_Deb(id)
                Success = I2C(id, 45, "W", 7, 6, Temp)
            Case "PGOOD2 Deb"
                Temp = PGOOD2_Deb(id)
                Success = I2C(id, 45, "W", 5, 4, Temp)

            Case "HFADCTRIM"
                Temp = HFADCTrim(id)
                Success = I2C(id, 213, "W", 6, 0, Temp)

            Case "FF Enable"
                Temp = FF_Enable(id)
                Success = I2C(id, 117, "W", 2, 2, Temp)
            ' Temp is not assigned in this case, so the S-mode command to register 129 is issued
            ' with its initial 0.
            Case "Factory"
                Success = I2C(id, 129, "S", 7, 0, Temp) 'Factory Settings
            Case "SRXR"
                Temp = SRXR(id)
                Success = I2C(id, 82, "W", 0, 0, Temp)

        End Select

        Return Success

    End Function

End Module

' Turns raw register fields into display strings with units (ms, A, %, mV) or into plain numbers,
' scaling them with per-device tables picked by id. Mant_Exp packs a value into two mantissa bytes
' and an 8-bit exponent, or rebuilds the value from them. It relies on Compliment to move the
' exponent between signed and unsigned form. Unlock_Test reads one register over I2C and stores
' the result in Unlock(id).
Partial Module md_Conversion

    Function LLD_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String

        Dim temp As Single

        If reg_val = 0 Then
            temp = 0
        Else
            ' Example: reg_val 3 gives 2^8 = 256, divided by this device's SwitchFreq_Val entry.
            ' Zero is kept separate, so it yields 0 rather than 2^5 divided by the frequency.
            temp = (2 ^ (reg_val + 5)) / SwitchFreq_Val(id)
        End If

        Return (Str(Math.Round(temp, 3)) & "ms")

    End Function

    Function LLMH_Conversion(ByVal reg_val As Integer, ByVal reg_val2 As Integer, ByVal id As Integer) As String

        Dim Multiplier As Integer
        Dim temp As Single

        ' If CS2_Nom holds neither 0 nor 1, Multiplier stays 0 and every term below becomes zero.
        Select Case CS2_Nom(1, id)
            Case 0
                Multiplier = 60
            Case 1
                Multiplier = 120
        End Select

        ' Each term is divided by 2^LLMS(id), so each step of LLMS halves the result.
        temp = (0.0781 * (reg_val) * Multiplier / 2 ^ LLMS(id))

        If reg_val2 = 0 Then
            temp = temp + (3 * (Multiplier / 64) / 2 ^ LLMS(id))
        Else
            temp = temp + ((reg_val2 + 1) * 4 * (Multiplier / 64) / 2 ^ LLMS(id))
        End If

        ' The amps figure divides the total by Board(3,id). The percent figure also divides by
        ' Board(4,id) and scales by 100.
        LLMH_Conversion = Str(Math.Round(temp / Board(3, id), 3)) & "A | " & Str(Math.Round(temp * 100 / (Board(3, id) * Board(4, id)), 2)) & "%"

    End Function

    Function FORFET_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String

        ' The field is offset by one, so 0 gives -3 mV and 2 gives -9 mV.
        reg_val = reg_val + 1

        Return Str(-(reg_val * 3)) & " mV....." & Str(Math.Round(-(reg_val * 3) / Board(3, id), 2)) & "A"

    End Function

    Function AORFET_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String

        ' Unlike FORFET_Conversion, there is no offset here: 0 gives 0 mV and 4 gives -20 mV.
        Return Str(reg_val * 5 * -1) & " mV....." & Str(Math.Round((reg_val * 5 * -1) / Board(3, id), 2)) & "A"

    End Function

    Function EORFET_Conversion(ByVal reg_val As Integer, ByVal id As Integer) As String

        Dim temp As String

        ' The factor halves at each step (-2, -1, -0.5) until 3 gives zero.
        Select Case reg_val
            Case 0
                temp = Str(Math.Round(OPV_Nom(0, id) * -2 * 1.6 * 10, 0)) & "mV"
            Case 1
                temp = Str(Math.Round(OPV_Nom(0, id) * -1 * 1.6 * 10, 0)) & "mV"
            Case 2
                temp = Str(Math.Round(OPV_Nom(0, id) * -0.5 * 1.6 * 10, 0)) & "mV"
            Case 3
                temp = Str(Math.Round(OPV_Nom(0, id) * 0 * 1.6 * 10, 0)) & "mV"
        End Select

        Return temp

    End Function

    Function Mod_Conversion(ByVal reg As Integer, ByVal freq As Single) As Single

        Dim divider As Integer

        ' Example: freq 150 falls in the second band, so the divider is 40, and reg 5 returns
        ' 40*2*5/1000 = 0.4.
        If freq < 97 Then
            divider = 80
        ElseIf freq < 195 Then
            divider = 40
        ElseIf freq < 390 Then
            divider = 20
        Else
            divider = 10
        End If

        Return ((divider * 2 * reg) / 1000)

    End Function

    Sub Unlock_Test(ByVal id As Integer)

        Dim ua, ub, read As Integer

        I2C(id, &H89, "R", 7, 0, read)

        Unlock(id) = IIf(read = &H1, True, False)

    End Sub

    Sub Mant_Exp(ByVal type As String, ByRef Value As Double, ByRef MantL As Integer, ByRef MantH As Integer, ByRef Exp As Integer)

        Dim temp As Integer

        Select Case type

            Case "ME"

                If Value <> 0 Then

                    ' The exponent is chosen so the mantissa lands near 2^15. Example: Value 1
                    ' gives Exp -15, temp 32768 (MantH 128, MantL 0), and Exp is then stored as
                    ' 241.
                    Exp = Math.Round(Math.Log(Value / (2 ^ 15)) / Math.Log(2))
                    temp = Math.Round(Value * (2 ^ (-Exp)))
                    Exp = Math.Round(Compliment("R", Exp, 8))

                    MantL = (temp And &HFF)
                    MantH = Math.Round((temp And &HFF00) / 2 ^ 8)

                Else

                    Exp = 0
                    MantL = 0
                    MantH = 0

                End If

            Case "V"

                ' Joins the bytes back into a 16-bit mantissa and makes the exponent signed before
                ' scaling.
                temp = MantH * 2 ^ 8 + MantL
                Exp = Math.Round(Compliment("G", Exp, 8))
                Value = Math.Round(temp * 2 ^ Exp, 3)

        End Select

    End Sub

    Function Compliment(ByVal type As String, ByVal num As Single, ByVal bits As Integer) As Single

        Select Case type

            Case "G"

                ' Values from 2^(bits-1) upward are read as negative.
                If num >= 2 ^ (bits - 1) Then
                    Compliment = num - 2 ^ bits
                Else
                    Compliment = num
                End If

            Case Else

                ' Example: -15 with 8 bits becomes 241.
                If num < 0 Then
                    Compliment = num + 2 ^ bits
                Else
                    Compliment = num
                End If

        End Select

        ' A zero input returns zero whichever branch ran.
        If num = 0 Then
            Compliment = 0
        End If

    End Function

End Module

Partial Public Class frm_PWM
    Inherits System.Windows.Forms.Form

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
    Public Function Mod_CheckF(ByVal XR As Single, ByVal XF As Single, _
                               ByVal ModRE As Boolean, ByVal ModFE As Boolean, _
                               ByVal ModRN As Boolean, ByVal ModFN As Boolean) As Integer
        Dim Orientation As Boolean = IIf(XR < XF, True, False)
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
            If ModRE And ModFE Then
                If (ModRN And Not ModFN And (XR + ML(Me.Name) > XF - ML(Me.Name))) _
                    Or (ModFN And Not ModRN And (XR + MH(Me.Name) > XF - MH(Me.Name))) Then
                    Return 1
                End If
            End If
        Else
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
            If ModRE And ModFE Then
                If (ModRN And Not ModFN And (XR - MH(Me.Name) < XF + MH(Me.Name))) _
                    Or (ModFN And Not ModRN And (XR - ML(Me.Name) < XF + ML(Me.Name))) Then
                    Return 1
                End If
            End If
        End If
        Return 0
    End Function 'Checks to see if modulation is legal
    Private Sub PulseChecks(sender As Object, e As EventArgs) Handles Pwm_general1.CheckChanged
        Select Case sender.Name
            Case "Full_Bridge"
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
                Setup_Mod_Cmb()
                Reg_Aux()
                Variable_Change = True
                Apply.OriginalButtonColor = Color.Maroon
        End Select
    End Sub 'Checks if these cases are true. when the checkchanged property is raised.

End Class

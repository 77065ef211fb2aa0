' Turns a change in the voltage setpoint blocker into waveform and flag state for one output
' channel. For each channel, the positive and negative selections of the blocker are reduced to
' one signed value for the rising edge and one for the falling edge. Only the edge whose control
' raised the event gets its value sent to the waveform block as 1, -1 or 0. Both edges are then
' recomputed into the enable and sign flags VSBE and VSBS, keyed by this form's name. OUTA to
' OUTD, SR1 and SR2 use control index 0 to 5, with flag slot 2×index for rising and 2×index+1 for
' falling. The channel is then passed to Setup_Mods, Variable_Change is set, and the Apply
' button's original colour becomes maroon.
Partial Public Class frm_PWM
    Inherits System.Windows.Forms.Form

    'Voltage Setpoint Blocker Event handler
    Private Sub VSBChanged(ByVal sender As Object, ByVal e As BELNEVIO.gui_eventargs) Handles VsB_Block1.VSBChanged
        ' e.index carries the channel name as a string. A value matching none of the six labels
        ' skips every waveform and flag update, but the Apply colour change after End Select still
        ' runs.
        Select Case e.index
            ' OUTA uses control index 0 and flag slots 0 (rising) and 1 (falling). Every later
            ' case repeats this body with control index n and flag slots 2n and 2n+1.
            Case "OUTA"
                ' sender is typed Object, so Name is resolved by late binding. Only the edge group
                ' whose control raised the event has its waveform value refreshed; the other
                ' edge's VSBRise or VSBFall entry keeps its previous value.
                If sender.Name = "VSR_pos" Or sender.Name = "VSR_neg" Then
                    ' Positive alone gives 1 and negative alone gives -1. Both set, or neither
                    ' set, falls to the Else and gives 0. For example, VSRpos(0)=True and
                    ' VSRneg(0)=True sends 0.
                    If VsB_Block1.VSRpos(0) = True And VsB_Block1.VSRneg(0) = False Then
                        Waveform_block1.VSBRise(0) = 1
                    ElseIf VsB_Block1.VSRpos(0) = False And VsB_Block1.VSRneg(0) = True Then
                        Waveform_block1.VSBRise(0) = -1
                    Else
                        Waveform_block1.VSBRise(0) = 0
                    End If
                ElseIf sender.Name = "VSF_pos" Or sender.name = "VSF_neg" Then
                    ' This uses the same three-way encoding for the falling edge. The ElseIf tests
                    ' negative before positive, but both branches need exactly one of the two set,
                    ' so the order does not change the result.
                    If VsB_Block1.VSFpos(0) = True And VsB_Block1.VSFneg(0) = False Then
                        Waveform_block1.VSBFall(0) = 1
                    ElseIf VsB_Block1.VSFneg(0) = True And VsB_Block1.VSFpos(0) = False Then
                        Waveform_block1.VSBFall(0) = -1
                    Else
                        Waveform_block1.VSBFall(0) = 0
                    End If
                End If
                'Rising Voltage Setpoints
                If VsB_Block1.VSRpos(0) = False And VsB_Block1.VSRneg(0) = True Then
                    VSBE(0, Me.Name) = True    'Rising Enable
                    VSBS(0, Me.Name) = True    'Rising Sign
                ElseIf VsB_Block1.VSRpos(0) = True And VsB_Block1.VSRneg(0) = False Then
                    VSBE(0, Me.Name) = True    'Rising Enable
                    VSBS(0, Me.Name) = False   'Rising Sign
                Else
                    VSBE(0, Me.Name) = False   'Rising Enable
                    VSBS(0, Me.Name) = False   'Rising Sign
                End If
                ' The falling edge sets the slot one past the rising slot, with the same outcomes.
                ' Negative only gives enabled with sign True, positive only gives enabled with
                ' sign False, and any other combination clears both.
                If VsB_Block1.VSFpos(0) = False And VsB_Block1.VSFneg(0) = True Then
                    VSBE(1, Me.Name) = True    'Falling Enable
                    VSBS(1, Me.Name) = True    'Falling Sign
                ElseIf VsB_Block1.VSFpos(0) = True And VsB_Block1.VSFneg(0) = False Then
                    VSBE(1, Me.Name) = True    'Falling Enable
                    VSBS(1, Me.Name) = False   'Falling Sign
                Else
                    VSBE(1, Me.Name) = False   'Falling Enable
                    VSBS(1, Me.Name) = False   'Falling Sign
                End If

                ' This call follows the writes to flag slots 0 and 1, so anything it reads from
                ' VSBE or VSBS for OUTA already holds this event's values.
                Setup_Mods("OUTA")
                ' This is set after Setup_Mods in every matched case.
                Variable_Change = True

            ' OUTB uses control index 1 and flag slots 2 and 3.
            Case "OUTB"
                If sender.Name = "VSR_pos" Or sender.Name = "VSR_neg" Then
                    If VsB_Block1.VSRpos(1) = True And VsB_Block1.VSRneg(1) = False Then
                        Waveform_block1.VSBRise(1) = 1
                    ElseIf VsB_Block1.VSRpos(1) = False And VsB_Block1.VSRneg(1) = True Then
                        Waveform_block1.VSBRise(1) = -1
                    Else
                        Waveform_block1.VSBRise(1) = 0
                    End If
                ElseIf sender.Name = "VSF_pos" Or sender.name = "VSF_neg" Then
                    If VsB_Block1.VSFpos(1) = True And VsB_Block1.VSFneg(1) = False Then
                        Waveform_block1.VSBFall(1) = 1
                    ElseIf VsB_Block1.VSFneg(1) = True And VsB_Block1.VSFpos(1) = False Then
                        Waveform_block1.VSBFall(1) = -1
                    Else
                        Waveform_block1.VSBFall(1) = 0
                    End If
                End If
                'Rising Voltage Setpoints
                If VsB_Block1.VSRpos(1) = False And VsB_Block1.VSRneg(1) = True Then
                    VSBE(2, Me.Name) = True    'Rising Enable
                    VSBS(2, Me.Name) = True    'Rising Sign
                ElseIf VsB_Block1.VSRpos(1) = True And VsB_Block1.VSRneg(1) = False Then
                    VSBE(2, Me.Name) = True    'Rising Enable
                    VSBS(2, Me.Name) = False   'Rising Sign
                Else
                    VSBE(2, Me.Name) = False   'Rising Enable
                    VSBS(2, Me.Name) = False   'Rising Sign
                End If
                ' This is the falling edge of OUTB and writes slot 3.
                If VsB_Block1.VSFpos(1) = False And VsB_Block1.VSFneg(1) = True Then
                    VSBE(3, Me.Name) = True    'Falling Enable
                    VSBS(3, Me.Name) = True    'Falling Sign
                ElseIf VsB_Block1.VSFpos(1) = True And VsB_Block1.VSFneg(1) = False Then
                    VSBE(3, Me.Name) = True    'Falling Enable
                    VSBS(3, Me.Name) = False   'Falling Sign
                Else
                    VSBE(3, Me.Name) = False   'Falling Enable
                    VSBS(3, Me.Name) = False   'Falling Sign
                End If

                Setup_Mods("OUTB")
                Variable_Change = True

            ' OUTC uses control index 2 and flag slots 4 and 5.
            Case "OUTC"
                If sender.Name = "VSR_pos" Or sender.Name = "VSR_neg" Then
                    If VsB_Block1.VSRpos(2) = True And VsB_Block1.VSRneg(2) = False Then
                        Waveform_block1.VSBRise(2) = 1
                    ElseIf VsB_Block1.VSRpos(2) = False And VsB_Block1.VSRneg(2) = True Then
                        Waveform_block1.VSBRise(2) = -1
                    Else
                        Waveform_block1.VSBRise(2) = 0
                    End If
                ElseIf sender.Name = "VSF_pos" Or sender.name = "VSF_neg" Then
                    If VsB_Block1.VSFpos(2) = True And VsB_Block1.VSFneg(2) = False Then
                        Waveform_block1.VSBFall(2) = 1
                    ElseIf VsB_Block1.VSFneg(2) = True And VsB_Block1.VSFpos(2) = False Then
                        Waveform_block1.VSBFall(2) = -1
                    Else
                        Waveform_block1.VSBFall(2) = 0
                    End If
                End If
                'Rising Voltage Setpoints
                If VsB_Block1.VSRpos(2) = False And VsB_Block1.VSRneg(2) = True Then
                    VSBE(4, Me.Name) = True    'Rising Enable
                    VSBS(4, Me.Name) = True    'Rising Sign
                ElseIf VsB_Block1.VSRpos(2) = True And VsB_Block1.VSRneg(2) = False Then
                    VSBE(4, Me.Name) = True    'Rising Enable
                    VSBS(4, Me.Name) = False   'Rising Sign
                Else
                    VSBE(4, Me.Name) = False   'Rising Enable
                    VSBS(4, Me.Name) = False   'Rising Sign
                End If
                ' This is the falling edge of OUTC and writes slot 5.
                If VsB_Block1.VSFpos(2) = False And VsB_Block1.VSFneg(2) = True Then
                    VSBE(5, Me.Name) = True    'Falling Enable
                    VSBS(5, Me.Name) = True    'Falling Sign
                ElseIf VsB_Block1.VSFpos(2) = True And VsB_Block1.VSFneg(2) = False Then
                    VSBE(5, Me.Name) = True    'Falling Enable
                    VSBS(5, Me.Name) = False   'Falling Sign
                Else
                    VSBE(5, Me.Name) = False   'Falling Enable
                    VSBS(5, Me.Name) = False   'Falling Sign
                End If

                Setup_Mods("OUTC")
                Variable_Change = True

            ' OUTD uses control index 3 and flag slots 6 and 7.
            Case "OUTD"
                If sender.Name = "VSR_pos" Or sender.Name = "VSR_neg" Then
                    If VsB_Block1.VSRpos(3) = True And VsB_Block1.VSRneg(3) = False Then
                        Waveform_block1.VSBRise(3) = 1
                    ElseIf VsB_Block1.VSRpos(3) = False And VsB_Block1.VSRneg(3) = True Then
                        Waveform_block1.VSBRise(3) = -1
                    Else
                        Waveform_block1.VSBRise(3) = 0
                    End If
                ElseIf sender.Name = "VSF_pos" Or sender.name = "VSF_neg" Then
                    If VsB_Block1.VSFpos(3) = True And VsB_Block1.VSFneg(3) = False Then
                        Waveform_block1.VSBFall(3) = 1
                    ElseIf VsB_Block1.VSFneg(3) = True And VsB_Block1.VSFpos(3) = False Then
                        Waveform_block1.VSBFall(3) = -1
                    Else
                        Waveform_block1.VSBFall(3) = 0
                    End If
                End If
                'Rising Voltage Setpoints
                If VsB_Block1.VSRpos(3) = False And VsB_Block1.VSRneg(3) = True Then
                    VSBE(6, Me.Name) = True    'Rising Enable
                    VSBS(6, Me.Name) = True    'Rising Sign
                ElseIf VsB_Block1.VSRpos(3) = True And VsB_Block1.VSRneg(3) = False Then
                    VSBE(6, Me.Name) = True    'Rising Enable
                    VSBS(6, Me.Name) = False   'Rising Sign
                Else
                    VSBE(6, Me.Name) = False   'Rising Enable
                    VSBS(6, Me.Name) = False   'Rising Sign
                End If
                ' This is the falling edge of OUTD and writes slot 7. Setup_Mods follows it with
                ' the same ordering as the other cases.
                If VsB_Block1.VSFpos(3) = False And VsB_Block1.VSFneg(3) = True Then
                    VSBE(7, Me.Name) = True    'Falling Enable
                    VSBS(7, Me.Name) = True    'Falling Sign
                ElseIf VsB_Block1.VSFpos(3) = True And VsB_Block1.VSFneg(3) = False Then
                    VSBE(7, Me.Name) = True    'Falling Enable
                    VSBS(7, Me.Name) = False   'Falling Sign
                Else
                    VSBE(7, Me.Name) = False   'Falling Enable
                    VSBS(7, Me.Name) = False   'Falling Sign
                End If
                Setup_Mods("OUTD")

                Variable_Change = True

            ' SR1 uses control index 4 and flag slots 8 and 9. It is handled exactly like the OUT
            ' channels.
            Case "SR1"
                If sender.Name = "VSR_pos" Or sender.Name = "VSR_neg" Then
                    If VsB_Block1.VSRpos(4) = True And VsB_Block1.VSRneg(4) = False Then
                        Waveform_block1.VSBRise(4) = 1
                    ElseIf VsB_Block1.VSRpos(4) = False And VsB_Block1.VSRneg(4) = True Then
                        Waveform_block1.VSBRise(4) = -1
                    Else
                        Waveform_block1.VSBRise(4) = 0
                    End If
                ElseIf sender.Name = "VSF_pos" Or sender.name = "VSF_neg" Then
                    If VsB_Block1.VSFpos(4) = True And VsB_Block1.VSFneg(4) = False Then
                        Waveform_block1.VSBFall(4) = 1
                    ElseIf VsB_Block1.VSFneg(4) = True And VsB_Block1.VSFpos(4) = False Then
                        Waveform_block1.VSBFall(4) = -1
                    Else
                        Waveform_block1.VSBFall(4) = 0
                    End If
                End If
                'Rising Voltage Setpoints
                If VsB_Block1.VSRpos(4) = False And VsB_Block1.VSRneg(4) = True Then
                    VSBE(8, Me.Name) = True    'Rising Enable
                    VSBS(8, Me.Name) = True    'Rising Sign
                ElseIf VsB_Block1.VSRpos(4) = True And VsB_Block1.VSRneg(4) = False Then
                    VSBE(8, Me.Name) = True    'Rising Enable
                    VSBS(8, Me.Name) = False   'Rising Sign
                Else
                    VSBE(8, Me.Name) = False   'Rising Enable
                    VSBS(8, Me.Name) = False   'Rising Sign
                End If
                If VsB_Block1.VSFpos(4) = False And VsB_Block1.VSFneg(4) = True Then
                    VSBE(9, Me.Name) = True    'Falling Enable
                    VSBS(9, Me.Name) = True    'Falling Sign
                ElseIf VsB_Block1.VSFpos(4) = True And VsB_Block1.VSFneg(4) = False Then
                    VSBE(9, Me.Name) = True    'Falling Enable
                    VSBS(9, Me.Name) = False   'Falling Sign
                Else
                    VSBE(9, Me.Name) = False   'Falling Enable
                    VSBS(9, Me.Name) = False   'Falling Sign
                End If

                Setup_Mods("SR1")
                Variable_Change = True

            ' SR2 uses control index 5 and flag slots 10 and 11, the highest index and slots this
            ' handler touches.
            Case "SR2"
                If sender.Name = "VSR_pos" Or sender.Name = "VSR_neg" Then
                    If VsB_Block1.VSRpos(5) = True And VsB_Block1.VSRneg(5) = False Then
                        Waveform_block1.VSBRise(5) = 1
                    ElseIf VsB_Block1.VSRpos(5) = False And VsB_Block1.VSRneg(5) = True Then
                        Waveform_block1.VSBRise(5) = -1
                    Else
                        Waveform_block1.VSBRise(5) = 0
                    End If
                ElseIf sender.Name = "VSF_pos" Or sender.name = "VSF_neg" Then
                    If VsB_Block1.VSFpos(5) = True And VsB_Block1.VSFneg(5) = False Then
                        Waveform_block1.VSBFall(5) = 1
                    ElseIf VsB_Block1.VSFneg(5) = True And VsB_Block1.VSFpos(5) = False Then
                        Waveform_block1.VSBFall(5) = -1
                    Else
                        Waveform_block1.VSBFall(5) = 0
                    End If
                End If
                'Rising Voltage Setpoints
                If VsB_Block1.VSRpos(5) = False And VsB_Block1.VSRneg(5) = True Then
                    VSBE(10, Me.Name) = True    'Rising Enable
                    VSBS(10, Me.Name) = True    'Rising Sign
                ElseIf VsB_Block1.VSRpos(5) = True And VsB_Block1.VSRneg(5) = False Then
                    VSBE(10, Me.Name) = True    'Rising Enable
                    VSBS(10, Me.Name) = False   'Rising Sign
                Else
                    VSBE(10, Me.Name) = False   'Rising Enable
                    VSBS(10, Me.Name) = False   'Rising Sign
                End If
                ' This is the falling edge of SR2 and writes slot 11.
                If VsB_Block1.VSFpos(5) = False And VsB_Block1.VSFneg(5) = True Then
                    VSBE(11, Me.Name) = True    'Falling Enable
                    VSBS(11, Me.Name) = True    'Falling Sign
                ElseIf VsB_Block1.VSFpos(5) = True And VsB_Block1.VSFneg(5) = False Then
                    VSBE(11, Me.Name) = True    'Falling Enable
                    VSBS(11, Me.Name) = False   'Falling Sign
                Else
                    VSBE(11, Me.Name) = False   'Falling Enable
                    VSBS(11, Me.Name) = False   'Falling Sign
                End If

                ' As in the other cases, the label passed matches the Case label, and the call
                ' comes after both flag pairs are written.
                Setup_Mods("SR2")
                Variable_Change = True

        End Select
        ' This runs after the Select for every event, matched or not, so any blocker change marks
        ' the Apply button. The colour is assigned to OriginalButtonColor rather than to the
        ' button's current colour.
        Apply.OriginalButtonColor = Color.Maroon
    End Sub

End Class

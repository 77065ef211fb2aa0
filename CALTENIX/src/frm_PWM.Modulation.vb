' Turns the form's rise and fall modulation checkboxes into per-edge modulation settings for six
' outputs and one AUX output. For OUTA, OUTB, OUTC, OUTD, SR1 and SR2, modsChanged maps the name
' in e.index to a slot from 0 to 5. It sets the waveform block's rise or fall direction to 1, -1
' or 0, enables or disables the matching VsB_Block1 control, and then rewrites the ModE/ModS flags
' keyed by this form's Name. auxModChanged does the same for AUX edges 12 and 13 from
' Modulation_settings1 and ends by calling Setup_Mods. Both handlers read checkbox state back from
' the modulation controls rather than from the event, so those controls must already hold the new
' state when the event fires.
Option Explicit On

Imports BELNEVIO
Partial Public Class frm_PWM
    Inherits Form

    ''' <summary>
    ''' Two passes run over the same e.index. The first touches only the edge whose checkbox raised
    ''' the event. The second rewrites both the rise and fall ModE/ModS entries of that output, so
    ''' the shared flags follow the controls even for the edge not just clicked. An e.index outside
    ''' the six listed names changes nothing but still reaches the Apply colour line at the end.
    ''' </summary>
    Private Sub modsChanged(ByVal sender As Object, ByVal e As gui_eventargs) Handles Modulation_Block1.modChanged


        ' First pass. Each output name maps to one slot of the Modulation_Block1 arrays, of
        ' Waveform_block1.ModRise/ModFall and of VsB_Block1, in the order OUTA 0, OUTB 1, OUTC 2,
        ' OUTD 3, SR1 4, SR2 5.
        Select Case e.index
            Case "OUTA"
                ' A rise box sender updates only ModRise and the VSBR control. A fall box sender
                ' goes to the ElseIf below, and any other sender leaves the waveform and
                ' VsB_Block1 untouched in this pass.
                If sender.Name Is "TR_pos" Or sender.Name Is "TR_neg" Then
                    ' A direction is picked only when exactly one of the two boxes is ticked:
                    ' positive alone gives 1, negative alone gives -1.
                    If Modulation_Block1.TRpos(0) = True And Modulation_Block1.TRneg(0) = False Then
                        Waveform_block1.ModRise(0) = 1
                        VsB_Block1.Enable_VSBR(0)
                    ElseIf Modulation_Block1.TRneg(0) = True And Modulation_Block1.TRpos(0) = False Then
                        Waveform_block1.ModRise(0) = -1
                        VsB_Block1.Enable_VSBR(0)
                    Else
                        ' Both ticked or both clear count as no modulation: the edge gets 0 and
                        ' its VSBR control is disabled, so ticking both boxes has the same effect
                        ' as ticking neither.
                        Waveform_block1.ModRise(0) = 0
                        VsB_Block1.Disable_VSBR(0)
                    End If
                ElseIf sender.Name Is "TF_pos" Or sender.name Is "TF_neg" Then
                    If Modulation_Block1.TFpos(0) = True And Modulation_Block1.TFneg(0) = False Then
                        Waveform_block1.ModFall(0) = 1
                        VsB_Block1.Enable_VSBF(0)
                    ElseIf Modulation_Block1.TFneg(0) = True And Modulation_Block1.TFpos(0) = False Then
                        Waveform_block1.ModFall(0) = -1
                        VsB_Block1.Enable_VSBF(0)
                    Else
                        Waveform_block1.ModFall(0) = 0
                        VsB_Block1.Disable_VSBF(0)
                    End If
                End If

            ' OUTB through SR2 repeat the OUTA block with slots 1 to 5, so a change to the rule
            ' has to be made in all six copies and in the matching second-pass copies.
            Case "OUTB"
                If sender.Name Is "TR_pos" Or sender.Name Is "TR_neg" Then
                    If Modulation_Block1.TRpos(1) = True And Modulation_Block1.TRneg(1) = False Then
                        Waveform_block1.ModRise(1) = 1
                        VsB_Block1.Enable_VSBR(1)
                    ElseIf Modulation_Block1.TRneg(1) = True And Modulation_Block1.TRpos(1) = False Then
                        Waveform_block1.ModRise(1) = -1
                        VsB_Block1.Enable_VSBR(1)
                    Else
                        Waveform_block1.ModRise(1) = 0
                        VsB_Block1.Disable_VSBR(1)
                    End If
                ElseIf sender.Name Is "TF_pos" Or sender.name Is "TF_neg" Then
                    If Modulation_Block1.TFpos(1) = True And Modulation_Block1.TFneg(1) = False Then
                        Waveform_block1.ModFall(1) = 1
                        VsB_Block1.Enable_VSBF(1)
                    ElseIf Modulation_Block1.TFneg(1) = True And Modulation_Block1.TFpos(1) = False Then
                        Waveform_block1.ModFall(1) = -1
                        VsB_Block1.Enable_VSBF(1)
                    Else
                        Waveform_block1.ModFall(1) = 0
                        VsB_Block1.Disable_VSBF(1)
                    End If
                End If

            Case "OUTC"
                If sender.Name Is "TR_pos" Or sender.Name Is "TR_neg" Then
                    If Modulation_Block1.TRpos(2) = True And Modulation_Block1.TRneg(2) = False Then
                        Waveform_block1.ModRise(2) = 1
                        VsB_Block1.Enable_VSBR(2)
                    ElseIf Modulation_Block1.TRneg(2) = True And Modulation_Block1.TRpos(2) = False Then
                        Waveform_block1.ModRise(2) = -1
                        VsB_Block1.Enable_VSBR(2)
                    Else
                        Waveform_block1.ModRise(2) = 0
                        VsB_Block1.Disable_VSBR(2)
                    End If
                ElseIf sender.Name Is "TF_pos" Or sender.name Is "TF_neg" Then
                    If Modulation_Block1.TFpos(2) = True And Modulation_Block1.TFneg(2) = False Then
                        Waveform_block1.ModFall(2) = 1
                        VsB_Block1.Enable_VSBF(2)
                    ElseIf Modulation_Block1.TFneg(2) = True And Modulation_Block1.TFpos(2) = False Then
                        Waveform_block1.ModFall(2) = -1
                        VsB_Block1.Enable_VSBF(2)
                    Else
                        Waveform_block1.ModFall(2) = 0
                        VsB_Block1.Disable_VSBF(2)
                    End If
                End If

            Case "OUTD"
                If sender.Name Is "TR_pos" Or sender.Name Is "TR_neg" Then
                    If Modulation_Block1.TRpos(3) = True And Modulation_Block1.TRneg(3) = False Then
                        Waveform_block1.ModRise(3) = 1
                        VsB_Block1.Enable_VSBR(3)
                    ElseIf Modulation_Block1.TRneg(3) = True And Modulation_Block1.TRpos(3) = False Then
                        Waveform_block1.ModRise(3) = -1
                        VsB_Block1.Enable_VSBR(3)
                    Else
                        Waveform_block1.ModRise(3) = 0
                        VsB_Block1.Disable_VSBR(3)
                    End If
                ElseIf sender.Name Is "TF_pos" Or sender.name Is "TF_neg" Then
                    If Modulation_Block1.TFpos(3) = True And Modulation_Block1.TFneg(3) = False Then
                        Waveform_block1.ModFall(3) = 1
                        VsB_Block1.Enable_VSBF(3)
                    ElseIf Modulation_Block1.TFneg(3) = True And Modulation_Block1.TFpos(3) = False Then
                        Waveform_block1.ModFall(3) = -1
                        VsB_Block1.Enable_VSBF(3)
                    Else
                        Waveform_block1.ModFall(3) = 0
                        VsB_Block1.Disable_VSBF(3)
                    End If
                End If

            ' SR1 and SR2 use slots 4 and 5 of the same arrays as the four outputs before them.
            Case "SR1"
                If sender.Name Is "TR_pos" Or sender.Name Is "TR_neg" Then
                    If Modulation_Block1.TRpos(4) = True And Modulation_Block1.TRneg(4) = False Then
                        Waveform_block1.ModRise(4) = 1
                        VsB_Block1.Enable_VSBR(4)
                    ElseIf Modulation_Block1.TRneg(4) = True And Modulation_Block1.TRpos(4) = False Then
                        Waveform_block1.ModRise(4) = -1
                        VsB_Block1.Enable_VSBR(4)
                    Else
                        Waveform_block1.ModRise(4) = 0
                        VsB_Block1.Disable_VSBR(4)
                    End If
                ElseIf sender.Name Is "TF_pos" Or sender.name Is "TF_neg" Then
                    If Modulation_Block1.TFpos(4) = True And Modulation_Block1.TFneg(4) = False Then
                        Waveform_block1.ModFall(4) = 1
                        VsB_Block1.Enable_VSBF(4)
                    ElseIf Modulation_Block1.TFneg(4) = True And Modulation_Block1.TFpos(4) = False Then
                        Waveform_block1.ModFall(4) = -1
                        VsB_Block1.Enable_VSBF(4)
                    Else
                        Waveform_block1.ModFall(4) = 0
                        VsB_Block1.Disable_VSBF(4)
                    End If
                End If
            Case "SR2"
                If sender.Name Is "TR_pos" Or sender.Name Is "TR_neg" Then
                    If Modulation_Block1.TRpos(5) = True And Modulation_Block1.TRneg(5) = False Then
                        Waveform_block1.ModRise(5) = 1
                        VsB_Block1.Enable_VSBR(5)
                    ElseIf Modulation_Block1.TRneg(5) = True And Modulation_Block1.TRpos(5) = False Then
                        Waveform_block1.ModRise(5) = -1
                        VsB_Block1.Enable_VSBR(5)
                    Else
                        Waveform_block1.ModRise(5) = 0
                        VsB_Block1.Disable_VSBR(5)
                    End If
                ElseIf sender.Name Is "TF_pos" Or sender.name Is "TF_neg" Then
                    If Modulation_Block1.TFpos(5) = True And Modulation_Block1.TFneg(5) = False Then
                        Waveform_block1.ModFall(5) = 1
                        VsB_Block1.Enable_VSBF(5)
                    ElseIf Modulation_Block1.TFneg(5) = True And Modulation_Block1.TFpos(5) = False Then
                        Waveform_block1.ModFall(5) = -1
                        VsB_Block1.Enable_VSBF(5)
                    Else
                        Waveform_block1.ModFall(5) = 0
                        VsB_Block1.Disable_VSBF(5)
                    End If
                End If
        End Select

        ' Second pass. ModE and ModS are indexed by edge: rise at twice the slot and fall at twice
        ' the slot plus one, so OUTA uses 0 and 1 and SR2 uses 10 and 11. ModE says the edge is
        ' modulated, and ModS is True only for the negative direction.
        Select Case e.index
            Case "OUTA"
                ' Example for OUTA with only TRneg ticked: ModE(0) and ModS(0) both become True,
                ' which matches the ModRise(0) = -1 set in the first pass.
                If Modulation_Block1.TRpos(0) = False And Modulation_Block1.TRneg(0) = True Then
                    ModE(0, Me.Name) = True
                    ModS(0, Me.Name) = True
                ElseIf Modulation_Block1.TRpos(0) = True And Modulation_Block1.TRneg(0) = False Then
                    ModE(0, Me.Name) = True
                    ModS(0, Me.Name) = False
                Else
                    ' Both ticked or both clear resets ModE and ModS together, so this pass never
                    ' leaves ModS True for an unmodulated edge.
                    ModE(0, Me.Name) = False
                    ModS(0, Me.Name) = False
                End If
                ' The fall flags are rewritten here as well, whichever box raised the event.
                If Modulation_Block1.TFpos(0) = False And Modulation_Block1.TFneg(0) = True Then
                    ModE(1, Me.Name) = True
                    ModS(1, Me.Name) = True
                ElseIf Modulation_Block1.TFpos(0) = True And Modulation_Block1.TFneg(0) = False Then
                    ModE(1, Me.Name) = True
                    ModS(1, Me.Name) = False
                Else
                    ModE(1, Me.Name) = False
                    ModS(1, Me.Name) = False
                End If

            ' OUTB is slot 1, so its rise and fall flags sit at edges 2 and 3.
            Case "OUTB"
                If Modulation_Block1.TRpos(1) = False And Modulation_Block1.TRneg(1) = True Then
                    ModE(2, Me.Name) = True
                    ModS(2, Me.Name) = True
                ElseIf Modulation_Block1.TRpos(1) = True And Modulation_Block1.TRneg(1) = False Then
                    ModE(2, Me.Name) = True
                    ModS(2, Me.Name) = False
                Else
                    ModE(2, Me.Name) = False
                    ModS(2, Me.Name) = False
                End If
                If Modulation_Block1.TFpos(1) = False And Modulation_Block1.TFneg(1) = True Then
                    ModE(3, Me.Name) = True
                    ModS(3, Me.Name) = True
                ElseIf Modulation_Block1.TFpos(1) = True And Modulation_Block1.TFneg(1) = False Then
                    ModE(3, Me.Name) = True
                    ModS(3, Me.Name) = False
                Else
                    ModE(3, Me.Name) = False
                    ModS(3, Me.Name) = False
                End If

            Case "OUTC"
                If Modulation_Block1.TRpos(2) = False And Modulation_Block1.TRneg(2) = True Then
                    ModE(4, Me.Name) = True
                    ModS(4, Me.Name) = True
                ElseIf Modulation_Block1.TRpos(2) = True And Modulation_Block1.TRneg(2) = False Then
                    ModE(4, Me.Name) = True
                    ModS(4, Me.Name) = False
                Else
                    ModE(4, Me.Name) = False
                    ModS(4, Me.Name) = False
                End If
                If Modulation_Block1.TFpos(2) = False And Modulation_Block1.TFneg(2) = True Then
                    ModE(5, Me.Name) = True
                    ModS(5, Me.Name) = True
                ElseIf Modulation_Block1.TFpos(2) = True And Modulation_Block1.TFneg(2) = False Then
                    ModE(5, Me.Name) = True
                    ModS(5, Me.Name) = False
                Else
                    ModE(5, Me.Name) = False
                    ModS(5, Me.Name) = False
                End If

            Case "OUTD"
                If Modulation_Block1.TRpos(3) = False And Modulation_Block1.TRneg(3) = True Then
                    ModE(6, Me.Name) = True
                    ModS(6, Me.Name) = True
                ElseIf Modulation_Block1.TRpos(3) = True And Modulation_Block1.TRneg(3) = False Then
                    ModE(6, Me.Name) = True
                    ModS(6, Me.Name) = False
                Else
                    ModE(6, Me.Name) = False
                    ModS(6, Me.Name) = False
                End If
                If Modulation_Block1.TFpos(3) = False And Modulation_Block1.TFneg(3) = True Then
                    ModE(7, Me.Name) = True
                    ModS(7, Me.Name) = True
                ElseIf Modulation_Block1.TFpos(3) = True And Modulation_Block1.TFneg(3) = False Then
                    ModE(7, Me.Name) = True
                    ModS(7, Me.Name) = False
                Else
                    ModE(7, Me.Name) = False
                    ModS(7, Me.Name) = False
                End If

            Case "SR1"
                If Modulation_Block1.TRpos(4) = False And Modulation_Block1.TRneg(4) = True Then
                    ModE(8, Me.Name) = True
                    ModS(8, Me.Name) = True
                ElseIf Modulation_Block1.TRpos(4) = True And Modulation_Block1.TRneg(4) = False Then
                    ModE(8, Me.Name) = True
                    ModS(8, Me.Name) = False
                Else
                    ModE(8, Me.Name) = False
                    ModS(8, Me.Name) = False
                End If
                If Modulation_Block1.TFpos(4) = False And Modulation_Block1.TFneg(4) = True Then
                    ModE(9, Me.Name) = True
                    ModS(9, Me.Name) = True
                ElseIf Modulation_Block1.TFpos(4) = True And Modulation_Block1.TFneg(4) = False Then
                    ModE(9, Me.Name) = True
                    ModS(9, Me.Name) = False
                Else
                    ModE(9, Me.Name) = False
                    ModS(9, Me.Name) = False
                End If

            ' SR2 is slot 5 and fills edges 10 and 11; edges 12 and 13 are written only by
            ' auxModChanged.
            Case "SR2"
                If Modulation_Block1.TRpos(5) = False And Modulation_Block1.TRneg(5) = True Then
                    ModE(10, Me.Name) = True
                    ModS(10, Me.Name) = True
                ElseIf Modulation_Block1.TRpos(5) = True And Modulation_Block1.TRneg(5) = False Then
                    ModE(10, Me.Name) = True
                    ModS(10, Me.Name) = False
                Else
                    ModE(10, Me.Name) = False
                    ModS(10, Me.Name) = False
                End If
                If Modulation_Block1.TFpos(5) = False And Modulation_Block1.TFneg(5) = True Then
                    ModE(11, Me.Name) = True
                    ModS(11, Me.Name) = True
                ElseIf Modulation_Block1.TFpos(5) = True And Modulation_Block1.TFneg(5) = False Then
                    ModE(11, Me.Name) = True
                    ModS(11, Me.Name) = False
                Else
                    ModE(11, Me.Name) = False
                    ModS(11, Me.Name) = False
                End If

        End Select
        ' Runs at the end of every call, after both passes, whatever e.index held.
        Apply.OriginalButtonColor = Color.Maroon

    End Sub

    ''' <summary>
    ''' The AUX modulation boxes, edges 12 (rise) and 13 (fall), with the rule of modsChanged: one
    ''' box alone enables modulation in its direction, both or neither disable it. Only the edge
    ''' whose box changed is worked out, so Win_Setup can set the boxes one by one.
    ''' </summary>
    Private Sub auxModChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Modulation_settings1.ModulationChanged
        ' pos and neg hold the two boxes of the one edge being handled, converted with CBool from
        ' whatever the getters return.
        Dim pos, neg As Boolean
        ' Here a plain = string comparison decides the branch. Any other sender, not only TF_pos
        ' or TF_neg, lands in the fall branch and rewrites edge 13.
        If sender.Name = "TR_pos" Or sender.Name = "TR_neg" Then
            pos = CBool(Modulation_settings1.get_TRpos())
            neg = CBool(Modulation_settings1.get_TRneg())
            ' Worked cases: pos True with neg False gives ModE True and ModS False; both True
            ' gives ModE False and ModS False.
            ModE(12, Me.Name) = pos Xor neg
            ' ModS needs neg without pos, so it is False whenever ModE is False.
            ModS(12, Me.Name) = neg And Not pos
        Else
            ' The fall edge takes the same rule from the TF getters and writes slot 13.
            pos = CBool(Modulation_settings1.get_TFpos())
            neg = CBool(Modulation_settings1.get_TFneg())
            ModE(13, Me.Name) = pos Xor neg
            ModS(13, Me.Name) = neg And Not pos
        End If
        ' Both waveform directions are rebuilt from the stored flags, not only the edge just
        ' computed, so the untouched edge keeps whatever ModE/ModS already held. Example: ModE(12)
        ' True with ModS(12) True gives -1, and ModE(12) False gives 0 whatever ModS holds. IIf
        ' evaluates both inner branches, which here are plain constants.
        Waveform_settings1.ModulationRise = IIf(ModE(12, Me.Name), IIf(ModS(12, Me.Name), -1, 1), 0)
        Waveform_settings1.ModulationFall = IIf(ModE(13, Me.Name), IIf(ModS(13, Me.Name), -1, 1), 0)
        ' Runs only after the ModE/ModS flags and both waveform properties are updated, so it
        ' works from the new AUX state.
        Setup_Mods("OUTAUX")
    End Sub

End Class

Imports BELNEVIO

Partial Public Class frm_PWM
    Inherits System.Windows.Forms.Form

    Private Sub RadioButton_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pwm_general1.ButtonChanged
        ' Both radio buttons report the switch; only the one now checked acts.
        If Not sender.Checked Then Exit Sub
        ' The first option reloads values with Get_Values and never shows the unapplied-edits
        ' prompt.
        If Pwm_general1.RadioCheck(0) = True Then
            Get_Values()
        Else
            If Variable_Change = False Then
                Topology_Settings()
            Else


                ' Cancel matches neither case, so nothing is applied and no preset is loaded.
                Select Case MessageBox.Show("The settings you have changed have not been applied to the GUI, Apply Settings now?", "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Case Windows.Forms.DialogResult.Yes
                        ' The edits are applied before Topology_Settings loads the preset, so they
                        ' are not lost.
                        Apply_Changes()
                        Topology_Settings()
                    Case Windows.Forms.DialogResult.No
                        Topology_Settings()
                End Select


            End If
        End If

    End Sub

    Private Sub Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset.Click

        If (Pwm_general1.RadioCheck(0)) = True Then
            Get_Values()
        Else
            Pwm_general1.RadioCheck(0) = True
        End If


    End Sub

    ''' <summary>
    ''' The recommended settings (the same as frm_PWM_Res.Topology_Settings): full bridge at
    ''' about 100 kHz, AUX at about 98 kHz and disabled, and modulation on the falling edges of
    ''' OUTB and OUTD and the rising edges of SR1 and SR2. They stay in the arrays and the window
    ''' until Apply.
    ''' </summary>
    Private Sub Topology_Settings()
        Dim i As Integer
        Full_Bridge(Me.Name) = True
        ModH(1, Me.Name) = 4
        ModL(1, Me.Name) = 0
        SwitchFreq_Reg(Me.Name) = 17
        SwitchFreq_Val(Me.Name) = SF_Conversion(17, Me.Name)
        AuxFreq_Reg(Me.Name) = 16
        AuxFreq_Val(Me.Name) = AF_Conversion(16)

        For i = 0 To 6
            PWMD(i, Me.Name) = (i = 6)
        Next
        For i = 0 To 13
            ModE(i, Me.Name) = (i = 3 Or i = 7 Or i = 8 Or i = 10)
            ModS(i, Me.Name) = False
        Next

        OUTA_T(0, Me.Name) = 0
        OUTA_T(1, Me.Name) = 4.8
        OUTB_T(0, Me.Name) = 0
        OUTB_T(1, Me.Name) = 2.48
        OUTC_T(0, Me.Name) = 4.96
        OUTC_T(1, Me.Name) = 9.76
        OUTD_T(0, Me.Name) = 4.96
        OUTD_T(1, Me.Name) = 7.44
        SR1_T(0, Me.Name) = 2.64
        SR1_T(1, Me.Name) = 9.76
        SR2_T(0, Me.Name) = 7.6
        SR2_T(1, Me.Name) = 4.8
        OUTAUX_T(0, Me.Name) = 0
        OUTAUX_T(1, Me.Name) = 4.715

        Win_Setup()
        Variable_Change = True
        Apply.OriginalButtonColor = Color.Maroon
    End Sub

End Class

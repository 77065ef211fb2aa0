Imports BELNEVIO

Partial Public Class frm_PWM
    Inherits System.Windows.Forms.Form

    Private Sub RadioButton_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pwm_general1.ButtonChanged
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

End Class

' Event handlers for a filter settings window that has three filter modes. The three radio buttons
' set the shared FilterMode field and redraw the form. The checkboxes only redraw the plots. The
' Copy button copies the current mode's parameter set into another mode's slot. Variable_Change
' tracks edits that have not been applied, and the Apply button's image shows that state: image 0
' means pending and image 1 means applied. Apply_Changes pushes the settings with Set_Val. Closing
' the form checks Variable_Change first, so unapplied edits are either applied or thrown away on
' purpose.
Partial Public Class frm_Filter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closing removes the form's entry from frm_Win_Navi, keyed by its caption, before the form is
    ''' disposed.
    ''' </summary>
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click

        ' With nothing pending, the form closes right away and no prompt is shown.
        If Variable_Change = False Then
            frm_Win_Navi.Del_Win(Me.Text)
            If frm_Main.ActiveMdiChild.Name <> Me.Name Then
                ' If another MDI child is active, this form is selected first, so the close acts
                ' on this window.
                Me.Select()
            End If

            Me.Close()
        Else
            ' Yes applies the changes and then closes, No closes and drops the edits, and Cancel
            ' falls through with no Case, so the form stays open with the edits still pending.
            Select Case MessageBox.Show("The settings you have changed have not been applied to the GUI, Apply Settings now?", "Warning", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    Call Apply_Changes()
                    frm_Win_Navi.Del_Win(Me.Text)

                    If frm_Main.ActiveMdiChild.Name <> Me.Name Then
                        Me.Select()
                    End If

                    Me.Close()
                Case Windows.Forms.DialogResult.No
                    frm_Win_Navi.Del_Win(Me.Text)
                    If frm_Main.ActiveMdiChild.Name <> Me.Name Then
                        Me.Select()
                    End If

                    Me.Close()
            End Select

        End If

    End Sub

    Private Sub rdbtn_FilterMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtn_FilterMode.CheckedChanged

        ' The guard skips the work when FilterMode already equals this button's mode (0).
        ' Otherwise the mode is taken again from whichever button is checked, and Form_Refresh
        ' redraws for it.
        If FilterMode = 0 Then Exit Sub

        If rdbtn_FilterMode.Checked = True Then
            FilterMode = 0
        Else
            If rdbtn_FilterMode2.Checked = True Then
                FilterMode = 1
            Else
                FilterMode = 2
            End If
        End If

        Call Form_Refresh()

    End Sub

    Private Sub ckbx_DP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_DP.CheckedChanged
        ' Showing or hiding a trace only redraws the plots. It does not mark the settings as
        ' changed.
        Call Refresh_Plots()
    End Sub

    Private Sub ckbx_LCG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_LCG.CheckedChanged

        Call Refresh_Plots()

    End Sub

    Private Sub ckbx_LCP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_LCP.CheckedChanged

        Call Refresh_Plots()

    End Sub

    Private Sub ckbx_FG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_FG.CheckedChanged

        Call Refresh_Plots()

    End Sub

    Private Sub ckbx_FP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_FP.CheckedChanged

        Call Refresh_Plots()

    End Sub

    Private Sub ckbx_FLG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_FLG.CheckedChanged

        Call Refresh_Plots()

    End Sub

    Private Sub ckbx_FLP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_FLP.CheckedChanged

        Call Refresh_Plots()

    End Sub

    Private Sub ckbx_DG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_DG.CheckedChanged

        Call Refresh_Plots()

    End Sub

    Private Sub btn_Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Apply.Click
        Call Apply_Changes()
    End Sub

    ''' <summary>
    ''' Sends the settings through three Set_Val calls, in this order, all with this form's name,
    ''' then marks the form as clean.
    ''' </summary>
    Private Sub Apply_Changes()

        Dim Reply As Boolean

        ' The Boolean results are not checked, so the state is marked applied whatever Set_Val
        ' returns.
        Reply = Set_Val("SwitchFreq", Me.Name)
        Reply = Set_Val("Filter", Me.Name)
        Reply = Set_Val("Go F", Me.Name)

        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(1)
        Variable_Change = False

    End Sub

    Private Sub rdbtn_FilterMode2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtn_FilterMode2.CheckedChanged

        ' Same guard as the first mode's handler, for mode 1.
        If FilterMode = 1 Then Exit Sub

        If rdbtn_FilterMode.Checked = True Then
            FilterMode = 0
        Else
            If rdbtn_FilterMode2.Checked = True Then
                FilterMode = 1
            Else
                FilterMode = 2
            End If
        End If

        Call Form_Refresh()

    End Sub

    Private Sub rdbtn_FilterMode3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtn_FilterMode3.CheckedChanged

        ' Same guard as the first mode's handler, for mode 2.
        If FilterMode = 2 Then Exit Sub

        If rdbtn_FilterMode.Checked = True Then
            FilterMode = 0
        Else
            If rdbtn_FilterMode2.Checked = True Then
                FilterMode = 1
            Else
                FilterMode = 2
            End If
        End If

        Call Form_Refresh()

    End Sub

    ''' <summary>
    ''' Copies all eight parameter arrays from the current mode's slot into the slot picked in
    ''' cmb_Copy. The combo index is mapped so that the target is never the current mode.
    ''' </summary>
    Private Sub btn_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Copy.Click
        Dim i As Integer

        Select Case FilterMode
            Case 0
                ' In mode 0, slot = index + 1. Index 0 goes to slot 1 and index 1 goes to slot 2.
                ZeroFreq(cmb_Copy.SelectedIndex + 1, Me.Name) = ZeroFreq(FilterMode, Me.Name)
                PoleFreq(cmb_Copy.SelectedIndex + 1, Me.Name) = PoleFreq(FilterMode, Me.Name)
                LFGain(cmb_Copy.SelectedIndex + 1, Me.Name) = LFGain(FilterMode, Me.Name)
                HFGain(cmb_Copy.SelectedIndex + 1, Me.Name) = HFGain(FilterMode, Me.Name)

                Au_PoleFreq(cmb_Copy.SelectedIndex + 1, Me.Name) = Au_PoleFreq(FilterMode, Me.Name)
                Bu_ZeroFreq(cmb_Copy.SelectedIndex + 1, Me.Name) = Bu_ZeroFreq(FilterMode, Me.Name)
                Cu_HFGain(cmb_Copy.SelectedIndex + 1, Me.Name) = Cu_HFGain(FilterMode, Me.Name)
                Du_LFGain(cmb_Copy.SelectedIndex + 1, Me.Name) = Du_LFGain(FilterMode, Me.Name)
            Case 1
                ' In mode 1, index 0 goes to slot 0 and any other index goes to slot 2. For
                ' example, index 1 writes slot 2.
                i = IIf(cmb_Copy.SelectedIndex = 0, 0, 2)

                ZeroFreq(i, Me.Name) = ZeroFreq(FilterMode, Me.Name)
                PoleFreq(i, Me.Name) = PoleFreq(FilterMode, Me.Name)
                LFGain(i, Me.Name) = LFGain(FilterMode, Me.Name)
                HFGain(i, Me.Name) = HFGain(FilterMode, Me.Name)

                Au_PoleFreq(i, Me.Name) = Au_PoleFreq(FilterMode, Me.Name)
                Bu_ZeroFreq(i, Me.Name) = Bu_ZeroFreq(FilterMode, Me.Name)
                Cu_HFGain(i, Me.Name) = Cu_HFGain(FilterMode, Me.Name)
                Du_LFGain(i, Me.Name) = Du_LFGain(FilterMode, Me.Name)
            Case 2
                ' In mode 2, the index is used as it is. Index 0 goes to slot 0 and index 1 goes
                ' to slot 1.
                i = cmb_Copy.SelectedIndex

                ZeroFreq(i, Me.Name) = ZeroFreq(FilterMode, Me.Name)
                PoleFreq(i, Me.Name) = PoleFreq(FilterMode, Me.Name)
                LFGain(i, Me.Name) = LFGain(FilterMode, Me.Name)
                HFGain(i, Me.Name) = HFGain(FilterMode, Me.Name)

                Au_PoleFreq(i, Me.Name) = Au_PoleFreq(FilterMode, Me.Name)
                Bu_ZeroFreq(i, Me.Name) = Bu_ZeroFreq(FilterMode, Me.Name)
                Cu_HFGain(i, Me.Name) = Cu_HFGain(FilterMode, Me.Name)
                Du_LFGain(i, Me.Name) = Du_LFGain(FilterMode, Me.Name)
        End Select

        ' The copied values are only held locally until Apply is pressed. Setting the flag makes
        ' closing the form prompt first, and image 0 marks the Apply button as pending.
        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
    End Sub

End Class

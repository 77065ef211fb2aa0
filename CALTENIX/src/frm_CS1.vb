Imports System.Windows.Forms.AutoSizeMode
Imports CALTENIX.md_Declarations
Imports CALTENIX.md_Aardvark_ADI
Imports System.Threading
Imports CALTENIX.md_Conversion

Public Class frm_CS1

    Private AutoTrimVal As Single

    Private Sub frm_CS1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        'set the label values
        Label_Refresh(Me.Text)

        'set the Selected_ID
        Selected_ID = Me.Name

        'set the timer to active state
        Timer1.Enabled = True
        Form_Setup()
    End Sub

    'Resonant_Feedforward_Mode action
    Private Sub feed_fwd_reso_mode()
        ' In resonant mode, panels cover the ACSNS pin and the feedforward section so those
        ' controls cannot be reached.
        If Res_Mode(Me.Name) = True Then
            pnl_ACSNSPinHide.Visible = True
            pnl_FeedforwardHide.Visible = True
            pin_ACSNS.Visible = False
        Else
            pnl_ACSNSPinHide.Visible = False
            pnl_FeedforwardHide.Visible = False
            pin_ACSNS.Visible = True
        End If
    End Sub

    Private Sub frm_CS1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' With Other_Window false, the live readings keep updating while another window has focus.
        If Other_Window Then
            Timer1.Enabled = False 'parents form is not active so show children form is inactive
        End If
    End Sub

    Private Sub frm_CS1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Form_Setup()
    End Sub

    Public Sub Indicators_Refresh()

        lbl_CS1Value.Text = (Math.Round(IPI_Val(Me.Name), 2)) & " A"
        lbl_ACSNSValue.Text = (Math.Round(IPV_Val(Me.Name), 2)) & " V"

    End Sub
    'Update and show the variables value
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' If either read fails, the labels keep their last values.
        If Not Get_Val("CS1", Me.Name) Then Exit Sub
        If Not Get_Val("IPV", Me.Name) Then Exit Sub

        Indicators_Refresh()

    End Sub

    'Trim section
    Private Sub UpdateValACSNSTrim(sender As System.Object, e As System.EventArgs) Handles trimckt_ACSNS.trimEdited
        If Unlock(Me.Name) Then
            ' The control shows the register offset by 128: control value 130 stores 2, and 128
            ' stores 0.
            ACSNSTrim(Me.Name) = trimckt_ACSNS.Value(0) - 128
            If Not Set_Val("ACSNS Trim", Me.Name) Then Exit Sub   'update the  register

        Else
            ' While locked, the control is put back to the stored value so it never shows a trim
            ' that was not written.
            trimckt_ACSNS.value(0) = ACSNSTrim(Me.Name) + 128
        End If
    End Sub

    Private Sub UpdateCS1Trim(sender As System.Object, e As System.EventArgs) Handles trimckt_CS1.trimEdited
        If Unlock(Me.Name) Then
            CS1Trim(Me.Name) = trimckt_CS1.Value(0) - 128
            If Not Set_Val("CS1 Trim", Me.Name) Then Exit Sub   'update the register
        Else
            trimckt_CS1.value(0) = CS1Trim(Me.Name) + 128  'retreives the CS1 trim value
        End If
    End Sub

    Private Sub UpdateFFGain() Handles gain_FFGain.gainEdited
        FF_Gain(Me.Name) = gain_FFGain.index()
        If Not Set_Val("FF Gain", Me.Name) Then Exit Sub   'update the register
    End Sub
    Private Sub VSBGain() Handles gain_VSBGain.gainEdited
        VSB_Gain(Me.Name) = gain_VSBGain.index()
        If Not Set_Val("VSB Gain", Me.Name) Then Exit Sub   'update the register
    End Sub

    Private Sub UpdateCS1Blanking() Handles bx_CS1FastBlanking.dropdownEdit
        ' The dropdown index is stored, not the time; index 3 here means 120 ns.
        CS1_F_Blanking(Me.Name) = bx_CS1FastBlanking.index(0)
        If Not Set_Val("CS1 F Blanking", Me.Name) Then Exit Sub
    End Sub

    Private Sub UpdateCS1Debounce() Handles bx_CS1FastDebounce.dropdownEdit
        CS1_F_Debounce(Me.Name) = bx_CS1FastDebounce.index(0)
        If Not Set_Val("CS1 F Debounce", Me.Name) Then Exit Sub
    End Sub

    Private Sub UpdateCS1TimeOut() Handles bx_CS1FastTimeout.dropdownEdit
        CS1_F_Timeout(Me.Name) = bx_CS1FastTimeout.index(0)
        If Not Set_Val("CS1 F Timeout", Me.Name) Then Exit Sub
    End Sub

    Private Sub UpdateVSBEdge() Handles bx_VSBEdges.dropdownEdit
        VSB_Edge(Me.Name) = bx_VSBEdges.index(0)
        If Not Set_Val("VSB Edge", Me.Name) Then Exit Sub
    End Sub


    Private Sub FFEnable(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw_FFEnable.Click
        FF_Enable(Me.Name) = sw_FFEnable.Get_State
        If Not Set_Val("FF Enable", Me.Name) Then Exit Sub
        If Not Set_Val("Go F", Me.Name) Then Exit Sub
    End Sub

    Private Sub VSBEnable(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw_VSBEnable.Click
        VSB_Enable(Me.Name) = sw_VSBEnable.Get_State
        If Not Set_Val("VSB Enable", Me.Name) Then Exit Sub   'update the switch status
    End Sub

    Private Sub Flagin(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw_FlagInPolarity.Click
        'change the Flagin polarity
        Flagin_Pol(Me.Name) = sw_FlagInPolarity.Get_State
        If Not Set_Val("Flagin Pol", Me.Name) Then Exit Sub
    End Sub

    Private Sub FBypass(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw_CS1FastBypass.Click
        CS1_F_Bypass(Me.Name) = sw_CS1FastBypass.Get_State
        If Not Set_Val("CS1 F Bypass", Me.Name) Then Exit Sub
    End Sub

    Private Sub VSBBlanking(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw_VSBBlanking.Click
        VSB_Blanking(Me.Name) = sw_VSBBlanking.Get_State
        If Not Set_Val("VSB Blanking", Me.Name) Then Exit Sub
    End Sub

    Private Sub VSB2Enable(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw_VSB2Enable.Click
        VSB2_Enable(Me.Name) = sw_VSB2Enable.Get_State
        If Not Set_Val("VSB2 Enable", Me.Name) Then Exit Sub
    End Sub

    ''' <summary>
    ''' Timing from boxChange1 goes to entry 2 of Flagin_F, and the action from boxChange2 goes to
    ''' entry 1.
    ''' </summary>
    Private Sub F31() Handles bx_FLAGINFaultTimingAction.boxChange1
        'change status of Flag
        Flagin_F(2, Me.Name) = bx_FLAGINFaultTimingAction.popup.index(0)
        If Not Set_Val("Flagin Flag", Me.Name) Then Exit Sub
    End Sub
    Private Sub F32() Handles bx_FLAGINFaultTimingAction.boxChange2
        'change status of Flag
        Flagin_F(1, Me.Name) = bx_FLAGINFaultTimingAction.popup.index(1)
        If Not Set_Val("Flagin Flag", Me.Name) Then Exit Sub
    End Sub

    Private Sub F11() Handles bx_CS1FastOCPFaultTimingAction.boxChange1
        'change status of Flag
        CS1FOCP_F(2, Me.Name) = bx_CS1FastOCPFaultTimingAction.popup.index(0)
        If Not Set_Val("CS1FOCP Flag", Me.Name) Then Exit Sub
    End Sub

    Private Sub F12() Handles bx_CS1FastOCPFaultTimingAction.boxChange2
        'change status of Flag
        CS1FOCP_F(1, Me.Name) = bx_CS1FastOCPFaultTimingAction.popup.index(1)
        If Not Set_Val("CS1FOCP Flag", Me.Name) Then Exit Sub
    End Sub

    Private Sub F21() Handles bx_CS1AccurateOCPFaultTimingAction.boxChange1
        ' Popup index 0 is "Immediately" and sets the flag. Every other index selects a debounce
        ' one lower, e.g. index 1 ("2.6 ms Debounce") writes 0 and clears the flag. The debounce
        ' is written before the flag.
        If bx_CS1AccurateOCPFaultTimingAction.popup.index(0) = 0 Then
            CS1AOCP_F(2, Me.Name) = 1
        Else
            CS2_A_Debounce(Me.Name) = bx_CS1AccurateOCPFaultTimingAction.popup.index(0) - 1
            If Not Set_Val("CS2 A Debounce", Me.Name) Then Exit Sub
            CS1AOCP_F(2, Me.Name) = 0
        End If

        If Not Set_Val("CS1AOCP Flag", Me.Name) Then Exit Sub
    End Sub
    Private Sub F22() Handles bx_CS1AccurateOCPFaultTimingAction.boxChange2
        'change status of Flag
        CS1AOCP_F(1, Me.Name) = bx_CS1AccurateOCPFaultTimingAction.popup.index(1)
        If Not Set_Val("CS1AOCP Flag", Me.Name) Then Exit Sub
    End Sub


    Private Sub OCPLimit() Handles cmp_OCPLimit.ocpEdited
        ' Stores the list index, 0 to 31, not the current in amps.
        CS1_A_OCP(Me.Name) = cmp_OCPLimit.index
        If Not Set_Val("CS1 OCP Limit", Me.Name) Then Exit Sub   'update the  register
    End Sub
    Public Sub AutoTrim_CS1(ByVal UIPI As Single)
        'AUTOMATIC TRIMMING

        'read the registers
        If Not Get_Val("CS1 Trim", Me.Name) Then Exit Sub
        'save the trim register value
        Dim Trim_Reg As Integer = CS1Trim(Me.Name)
        'set the CS1 Trim register to zero
        CS1Trim(Me.Name) = 0

        ' If any read or write fails, the routine leaves at once. The trim keeps the last step
        ' written, the saved value is not restored and the progress message stays shown.
        If Not Set_Val("CS1 Trim", Me.Name) Then Exit Sub   'update the trim register
        Delay(50)   'wait for the input to stabalize
        If Not Get_Val("CS1", Me.Name) Then Exit Sub
        ' Each step waits 50 ms, so a full sweep of 127 steps takes over 6 s on the UI thread, and
        ' the form does not repaint meanwhile.
        If IPI_Val(Me.Name) < UIPI Then
            'trim up to reach the input value
            While (IPI_Val(Me.Name) < UIPI) And ((CS1Trim(Me.Name) < 127))
                'raise the trim register by 1
                CS1Trim(Me.Name) = CS1Trim(Me.Name) + 1

                If Not Set_Val("CS1 Trim", Me.Name) Then Exit Sub   'update
                Delay(50)   'wait for the input to stabalize
                If Not Get_Val("CS1", Me.Name) Then Exit Sub
            End While
        Else
            ' Values 128 to 255 move the reading down and 0 to 127 move it up, so the downward
            ' search restarts at 128 rather than counting on from 0.
            CS1Trim(Me.Name) = 128
            While (IPI_Val(Me.Name) > UIPI) And ((CS1Trim(Me.Name) < 255))
                'raise the trim register by 1
                CS1Trim(Me.Name) = CS1Trim(Me.Name) + 1

                If Not Set_Val("CS1 Trim", Me.Name) Then Exit Sub   'update
                Delay(50)   'wait for the input to stabalize
                If Not Get_Val("CS1", Me.Name) Then Exit Sub
            End While
        End If

        'Compare the UIPI to the IPI within 2%
        If (IPI_Val(Me.Name) < (UIPI - (UIPI * 0.02))) Or (IPI_Val(Me.Name) > (UIPI + (UIPI * 0.02))) Then
            ' Reached only when the reading is more than 2% from the target. For a 5 A target the
            ' accepted band is 4.9 to 5.1 A, and a 0 A target leaves a band of zero width.
            lbl_AutoTrimCS1Progress.Text = "Auto Trim failed. Loading default value."
            'restore the saved trim register value
            CS1Trim(Me.Name) = Trim_Reg
            If Not Set_Val("CS1 Trim", Me.Name) Then Exit Sub   'update
        Else
            lbl_AutoTrimCS1Progress.Text = "Auto Trim complete!"
        End If
        'start the timer to turn off the autotrim message (lasts for about 2 seconds)
        Timer3.Enabled = True
        Form_Setup()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Disabled first so the trim runs only once per click.
        Timer2.Enabled = False
        AutoTrim_CS1(AutoTrimVal)

    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Hides the panel about 2 s after the result and resets the text so the next run shows the
        ' progress message again.
        Timer3.Enabled = False
        pnl_AutoTrimCS1.Visible = False
        lbl_AutoTrimCS1Progress.Visible = False
        lbl_AutoTrimCS1Progress.Text = "Auto Trim in progress..."

    End Sub

    Private Sub Exit_button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_exit_frm_CS1.Click
        'remove the Window name from the navi list
        frm_Win_Navi.Del_Win(Me.Text)    'remove it from the Window navigation list

        'check if it is the active MDI child
        If frm_Main.ActiveMdiChild.Name <> Me.Name Then Me.Select()   'make it the active MDI child so that it can be closed
        Me.Close()

    End Sub

    Private Sub btn_AutoTrim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OpenAutoTrimCS1.Click
        'AUTOMATIC TRIMMING
        If Unlock(Me.Name) Then
            'locate the panel in the center of the form
            pnl_AutoTrimCS1.Location = New Point(Me.Width / 2 - pnl_AutoTrimCS1.Width / 2, Me.Height / 2 - pnl_AutoTrimCS1.Height / 2)
            pnl_AutoTrimCS1.Visible = True
        Else
            MessageBox.Show("The trim registers are locked. Please unlock the trim registers and try again.", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End If

    End Sub

    Private Sub pnl_AutoTrimCS1_Edited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pnl_AutoTrimCS1Exit.Click, btn_AutoTrimCS1.Click
        Select Case sender.Name
            Case btn_AutoTrimCS1.Name
                If Unlock(Me.Name) Then
                    lbl_AutoTrimCS1Progress.Visible = True
                    ' AutoTrimVal is read only when Timer2 ticks, 200 ms after this handler
                    ' returns, so setting it after enabling the timer is still in time. The delay
                    ' lets the progress label show before the blocking trim loop starts.
                    Timer2.Enabled = True
                    AutoTrimVal = Val(txtbx_InputCurrent.Text)
                Else
                    MessageBox.Show("The trim registers are locked. Please unlock the trim registers and try again.", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                End If

            Case btn_pnl_AutoTrimCS1Exit.Name
                pnl_AutoTrimCS1.Visible = False
                lbl_AutoTrimCS1Progress.Visible = False
                lbl_AutoTrimCS1Progress.Text = "Auto Trim in progress..."
        End Select
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            'remove the flickering effects
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    'event handlers
    Private Sub VSBGain(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gain_VSBGain.gainEdited

    End Sub

    Private Sub UpdateFFGain(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gain_FFGain.gainEdited

    End Sub

    ' The trim lists are filled once: refilling clears the selection, and a trim handler would
    ' write that.
    Dim Trim_Lists As Boolean

    ''' <summary>
    ''' Reads the CS1, ACSNS, volt-second balance, feed-forward and FLAGIN settings and shows them.
    ''' </summary>
    Public Sub Form_Setup()
        Dim id As Integer = CInt(Me.Name)
        Dim i As Integer
        Dim OCPList(31), TrimList(255) As String

        ' The designer's OCP list fits one board only; the limits follow this board's CS1 nominal
        ' and CS1_V_Range, which reading the switching frequency sets.
        Get_Val("Full Bridge", id)
        Get_Val("SwitchFreq", id)
        For i = 0 To 31
            OCPList(i) = CS1OCP_Conversion(i, id)
        Next
        If Not OCPList.SequenceEqual(cmp_OCPLimit.setDropdowns) Then cmp_OCPLimit.setDropdowns = OCPList
        If Not OCPList.SequenceEqual(cmp_FastOCPLimit.setDropdowns) Then cmp_FastOCPLimit.setDropdowns = OCPList
        If Not Trim_Lists Then
            For i = 0 To 255
                TrimList(i) = (i - 128).ToString
            Next
            trimckt_CS1.set_items(0, TrimList)
            trimckt_ACSNS.set_items(0, TrimList)
            Trim_Lists = True
        End If

        ' Trims are shown with a +128 offset, as the trim handlers read them.
        If Get_Val("CS1 Trim", id) Then trimckt_CS1.value(0) = CS1Trim(id) + 128
        If Get_Val("ACSNS Trim", id) Then trimckt_ACSNS.value(0) = ACSNSTrim(id) + 128
        If Get_Val("CS1 F Blanking", id) Then bx_CS1FastBlanking.set_drop(0, CS1_F_Blanking(id))
        If Get_Val("CS1 F Debounce", id) Then bx_CS1FastDebounce.set_drop(0, CS1_F_Debounce(id))
        If Get_Val("CS1 F Timeout", id) Then bx_CS1FastTimeout.set_drop(0, CS1_F_Timeout(id))
        If Get_Val("CS1 F Bypass", id) Then sw_CS1FastBypass.set_state(CS1_F_Bypass(id))
        If Get_Val("CS1 OCP Limit", id) Then cmp_OCPLimit.set_initCurr(CS1_A_OCP(id))
        If Get_Val("CS1FOCP Flag", id) Then
            bx_CS1FastOCPFaultTimingAction.popup.set_drop(0, CS1FOCP_F(2, id))
            bx_CS1FastOCPFaultTimingAction.popup.set_drop(1, CS1FOCP_F(1, id))
        End If
        ' Timing entry 0 is "Immediately" (flag bit set); entry n is debounce code n - 1 (see F21).
        If Get_Val("CS1AOCP Flag", id) And Get_Val("CS2 A Debounce", id) Then
            bx_CS1AccurateOCPFaultTimingAction.popup.set_drop(0, IIf(CS1AOCP_F(2, id) = 1, 0, CS2_A_Debounce(id) + 1))
            bx_CS1AccurateOCPFaultTimingAction.popup.set_drop(1, CS1AOCP_F(1, id))
        End If
        If Get_Val("Flagin Flag", id) Then
            bx_FLAGINFaultTimingAction.popup.set_drop(0, Flagin_F(2, id))
            bx_FLAGINFaultTimingAction.popup.set_drop(1, Flagin_F(1, id))
        End If
        If Get_Val("Flagin Pol", id) Then sw_FlagInPolarity.set_state(Flagin_Pol(id))
        If Get_Val("FF Enable", id) Then sw_FFEnable.Set_state(FF_Enable(id))
        If Get_Val("FF Gain", id) Then gain_FFGain.set_initGain(FF_Gain(id))
        If Get_Val("VSB Enable", id) Then sw_VSBEnable.Set_state(IIf(VSB_Enable(id), 1, 0))
        If Get_Val("VSB Gain", id) Then gain_VSBGain.set_initGain(VSB_Gain(id))
        If Get_Val("VSB Blanking", id) Then sw_VSBBlanking.set_state(VSB_Blanking(id))
        If Get_Val("VSB Edge", id) Then bx_VSBEdges.set_drop(0, VSB_Edge(id))
        If Get_Val("VSB2 Enable", id) Then sw_VSB2Enable.set_state(IIf(VSB2_Enable(id), 1, 0))
        If Get_Val("Res_Mode", id) Then feed_fwd_reso_mode()
    End Sub
End Class

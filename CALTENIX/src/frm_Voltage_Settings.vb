Public Class frm_Voltage_Settings
    Public Sub New()
        InitializeComponent()
        ' These handlers are added after InitializeComponent, because the combos do not exist
        ' before it runs.
        AddHandler cmbx_VS3OVPLimit.SelectedIndexChanged, AddressOf cmbx_VS3OVPLimit_SelectedIndexChanged
        AddHandler cmbx_VS1AccurateOVPLimit.SelectedIndexChanged, AddressOf cmbx_VS1AccurateOVPLimit_SelectedIndexChanged
        AddHandler cmbx_VS1FastOVPLimit.SelectedIndexChanged, AddressOf cmbx_cmbx_VS1FastOVPLimit_SelectedIndexChanged
        AddHandler cmbx_VS1UVPLimit.SelectedIndexChanged, AddressOf cmbx_VS1UVPLimit_SelectedIndexChanged
    End Sub

    ' This procedure is running when the form is activated
    Private Sub frm_Voltage_Settings_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Label_Refresh(Me.Text)

        Selected_ID = Me.Name
        ' Timer1 has no Interval set, so it polls at the Windows Forms default of 100 ms.
        Timer1.Enabled = True   ' Determine the selected device and start refreshing data
        Form_Setup()            ' Setup the form when activated
    End Sub

    ' This procedure is running when the form is deactivated
    Private Sub frm_Voltage_Settings_Deactivate(sender As Object, e As System.EventArgs) Handles Me.Deactivate
        ' Polling continues while the form is inactive unless Other_Window is set.
        If Other_Window Then Timer1.Enabled = False     ' Stop continuous reading of data if focus is removed
    End Sub

    ' This procedure is running when the form is loaded
    Private Sub frm_Voltage_Settings_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Form_Setup()        ' Setup the form when loaded
    End Sub


    Public Sub Indicators_Refresh()
        lbl_VS1value.Text = Math.Round(VS1_Val(Me.Name), 2) & " V"      ' Get and display VS1
        lbl_VS2Value.Text = Math.Round(VS2_Val(Me.Name), 2) & " V"      ' Get and display VS2
        ' The VS3 label is fed from OPV_Val.
        lbl_VS3Value.Text = Math.Round(OPV_Val(Me.Name), 2) & " V"      ' Get and display VS3
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' If any read fails, the refresh is skipped and the labels keep their previous values.
        If Not Get_Val("VS3", Me.Name) Then Exit Sub
        If Not Get_Val("VS2", Me.Name) Then Exit Sub
        If Not Get_Val("VS1", Me.Name) Then Exit Sub
        Indicators_Refresh()
    End Sub

    Public Sub AutoTrim_VS12()
        Dim NL As Single                                            ' Declare variable

        ' Any failed read or write leaves the routine at once. The trims keep the last written
        ' value, the label still says "in progress", and Timer3 is not started, so the panel stays
        ' open.
        If Not Get_Val("OVS", Me.Name) Then Exit Sub   ' Update OVS
        ' NL is the target voltage both VS2 and VS1 are trimmed towards.
        NL = OVS_Conversion2(OVS(Me.Name), Me.Name)
        ' Each search starts from trim 0, and the reading at zero trim decides whether to step up
        ' or down.
        VS2Trim(Me.Name) = 0                                        ' Initialize variable
        If Not Set_Val("VS2 Trim", Me.Name) Then Exit Sub           ' Set VS2 Trim
        Delay(50)                                                   ' Delay to allow change to be reflected
        If Not Get_Val("VS2", Me.Name) Then Exit Sub                ' Update VS2
        If VS2_Val(Me.Name) < NL Then                               ' If the VS2 voltage before adjustment is less than the desired voltage
            ' The loop stops at the first step whose reading reaches NL, or at the signed limit of
            ' 127. Each step waits at least 50 ms, so a full sweep of 127 steps takes over 6 s.
            While ((VS2_Val(Me.Name) < NL) And (VS2Trim(Me.Name) < 127))    ' Repeat while the VS2 voltage is less than the desired voltage and VS2 Trim isn't at maximum
                VS2Trim(Me.Name) = VS2Trim(Me.Name) + 1             ' Increase VS2 Trim
                If Not Set_Val("VS2 Trim", Me.Name) Then Exit Sub   ' Set VS2 Trim
                Delay(50)                                           ' Delay to allow change to be reflected
                If Not Get_Val("VS2", Me.Name) Then Exit Sub        ' Update VS2
            End While                                               ' Loop
        Else
            While ((VS2_Val(Me.Name) > NL) And (VS2Trim(Me.Name) > -128))   ' Repeat while the VS2 voltage is greater than the desired voltage and VS2 Trim isn't at minimum
                VS2Trim(Me.Name) = VS2Trim(Me.Name) - 1             ' Decrease VS2 Trim
                If Not Set_Val("VS2 Trim", Me.Name) Then Exit Sub   ' Set VS2 Trim
                Delay(50)                                           ' Delay to allow change to be reflected
                If Not Get_Val("VS2", Me.Name) Then Exit Sub        ' Update VS2
            End While                                               ' Loop
        End If
        ' VS1 is trimmed only after VS2 has finished, using the same target NL.
        VS1Trim(Me.Name) = 0                                        ' Initialize variable
        If Not Set_Val("VS1 Trim", Me.Name) Then Exit Sub           ' Set VS1 Trim
        Delay(50)                                                   ' Delay to allow change to be reflected
        If Not Get_Val("VS1", Me.Name) Then Exit Sub                ' Update VS1
        If VS1_Val(Me.Name) < NL Then                               ' If the VS1 voltage before adjustment is less than the desired voltage
            While ((VS1_Val(Me.Name) < NL) And (VS1Trim(Me.Name) < 127))    ' Repeat while the VS1 voltage is less than the desired voltage and VS1 Trim isn't at maximum
                VS1Trim(Me.Name) = VS1Trim(Me.Name) + 1             ' Increase VS1 Trim
                If Not Set_Val("VS1 Trim", Me.Name) Then Exit Sub   ' Set VS1 Trim
                Delay(50)                                           ' Delay to allow change to be reflected
                If Not Get_Val("VS1", Me.Name) Then Exit Sub        ' Update VS1
            End While                                               ' Loop
        Else
            While ((VS1_Val(Me.Name) > NL) And (VS1Trim(Me.Name) > -128))   ' Repeat while the VS1 voltage is greater than the desired voltage and VS1 Trim isn't at minimum
                VS1Trim(Me.Name) = VS1Trim(Me.Name) - 1             ' Decrease VS1Trim
                If Not Set_Val("VS1 Trim", Me.Name) Then Exit Sub   ' Set VS1 Trim
                Delay(50)                                           ' Delay to allow change to be reflected
                If Not Get_Val("VS1", Me.Name) Then Exit Sub        ' Update VS1
            End While                                               ' Loop
        End If
        lbl_AutoTrimVS1andVS2Progress.Text = "Auto Trim complete!"
        Timer3.Enabled = True
        Form_Setup()
    End Sub

    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        ' Timer2 is disabled first so it fires only once. The 200 ms wait lets the progress label
        ' paint before the long trim runs on the UI thread.
        Timer2.Enabled = False
        AutoTrim_VS12()                                             ' Call the VS1/VS2 auto trim procedure
    End Sub

    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        ' Two seconds after completion, the panel is hidden and the label is reset for the next
        ' run.
        Timer3.Enabled = False
        pnl_AutoTrimVS1AndVS2.Visible = False
        lbl_AutoTrimVS1andVS2Progress.Visible = False
        lbl_AutoTrimVS1andVS2Progress.Text = "Auto Trim in progress..."
    End Sub

    Private Sub Exit_button1_Click(sender As System.Object, e As System.EventArgs) Handles btn_frm_Voltage_Settings_exit.Click

        ' The window is removed from the navigation menu, keyed by Me.Text, before it closes.
        frm_Win_Navi.Del_Win(Me.Text)                               ' Delete this form from the current menu
        If Not frm_Main.ActiveMdiChild.Name = Me.Name Then Me.Select()
        Me.Close()                                                  ' Close the window
    End Sub

    Private Sub SlewRate(sender As System.Object, e As EventArgs) Handles cmbx_VS3SlewRate.SelectedIndexChanged
        ' Index 0..7 selects 200 down to 1.5625 mV/ms, halving at each step.
        VSR(Me.Name) = cmbx_VS3SlewRate.SelectedIndex
        Dim h As Boolean = Set_Val("VS Slew Rate", Me.Name)
    End Sub

    Private Sub OVS_Trim(sender As Object, e As EventArgs) Handles trmckt_VS3.trimEdited
        Dim h As Boolean
        ' s is the row that was edited: 0 is the output voltage setting and 1 is the VS3 trim.
        ' Only the trim row is gated by Unlock.
        Select Case trmckt_VS3.s

            Case 0
                OVS(Me.Name) = trmckt_VS3.value(0) ' Update OVS
                ' OVS is written before "Go V".
                h = Set_Val("OVS", Me.Name)
                h = Set_Val("Go V", Me.Name)
            Case 1
                If Unlock(Me.Name) = True Then
                    ' The trim control's index 0..255 maps to the signed trim -128..127. For
                    ' example, index 128 gives trim 0 and index 0 gives -128.
                    VS3Trim(Me.Name) = trmckt_VS3.value(1) - 128 ' Update VS3 Trim
                    h = Set_Val("VS3 Trim", Me.Name)
                Else
                    ' When the trim registers are locked, the edit is undone by putting the stored
                    ' trim back into the control.
                    trmckt_VS3.value(1) = VS3Trim(Me.Name) + 128 ' Update VS3 Trim
                End If
        End Select
    End Sub
    Private Sub VS2_Trim(sender As Object, e As EventArgs) Handles trmckt_VS2.trimEdited
        If Unlock(Me.Name) = True Then
            VS2Trim(Me.Name) = trmckt_VS2.value(0) - 128 ' Update VS2 Trim
            Dim h = Set_Val("VS2 Trim", Me.Name)
        Else
            trmckt_VS2.value(0) = VS2Trim(Me.Name) + 128 ' Update VS2 Trim
        End If
    End Sub
    Private Sub VS1_Trim(sender As Object, e As EventArgs) Handles trmckt_VS1.trimEdited
        If Unlock(Me.Name) = True Then
            VS1Trim(Me.Name) = trmckt_VS1.value(0) - 128 ' Update VS1 Trim
            Dim h = Set_Val("VS1 Trim", Me.Name)
        Else
            trmckt_VS1.value(0) = VS1Trim(Me.Name) + 128 ' Update VS1 Trim
        End If
    End Sub
    Private Sub VS3Debounce() Handles bx_VS3OVPDebounce.dropdownEdit
        VS3OVPDebounce(Me.Name) = bx_VS3OVPDebounce.index(0) ' Update VS3 Debounce
        Dim h = Set_Val("VS3 OVP Debounce", Me.Name)
    End Sub
    Private Sub VS1Debounce() Handles bx_VS1Sampling.dropdownEdit
        ' This handler is raised by the box bx_VS1Sampling.
        VS1OVPDebounce(Me.Name) = bx_VS1Sampling.index(0)    ' Update VS1 Debounce
        Dim h = Set_Val("VS1 OVP Debounce", Me.Name)
    End Sub
    Private Sub VS1AccDeb() Handles bx_VS1OVPDebounce.dropdownEdit
        ' The accurate debounce is element 2 of VS1OVP_F. It shares the "VS1OVP Flag" write with
        ' the action in element 1, written by F32.
        VS1OVP_F(2, Me.Name) = bx_VS1OVPDebounce.index(0)    ' Update accurate debounce
        Dim h = Set_Val("VS1OVP Flag", Me.Name)
    End Sub
    Private Sub VS1FastDeb() Handles bx_VS1FOVPDebounce.dropdownEdit
        VS1FOVPDebounce(Me.Name) = bx_VS1FOVPDebounce.index(0)    ' Update fast debounce
        Set_Val("VS1 FOVP Debounce", Me.Name)
    End Sub
    Private Sub F11() Handles bx_VS2VS3LoadOVPFaultTimingAction.boxChange1
        ' In these boxes, popup index 0 (timing) goes to element 2 and index 1 (action) goes to
        ' element 1. Either change writes the whole flag.
        VS3OVP_F(2, Me.Name) = bx_VS2VS3LoadOVPFaultTimingAction.popup.index(0)
        Dim h = Set_Val("VS3OVP Flag", Me.Name)
    End Sub
    Private Sub F12() Handles bx_VS2VS3LoadOVPFaultTimingAction.boxChange2
        VS3OVP_F(1, Me.Name) = bx_VS2VS3LoadOVPFaultTimingAction.popup.index(1)
        Dim h = Set_Val("VS3OVP Flag", Me.Name)
    End Sub
    Private Sub F21() Handles bx_VoltageContinuityFaultTimingAction.boxChange1
        Voltage_Sense_F(2, Me.Name) = bx_VoltageContinuityFaultTimingAction.popup.index(0)
        Dim h = Set_Val("Voltage Sense Flag", Me.Name)
    End Sub
    Private Sub F22() Handles bx_VoltageContinuityFaultTimingAction.boxChange2
        Voltage_Sense_F(1, Me.Name) = bx_VoltageContinuityFaultTimingAction.popup.index(1)
        Dim h = Set_Val("Voltage Sense Flag", Me.Name)
    End Sub
    Private Sub F41() Handles bx_VS1LocalUVPFaultTimingAction.boxChange1
        VS1UVP_F(2, Me.Name) = bx_VS1LocalUVPFaultTimingAction.popup.index(0)
        Dim h = Set_Val("VS1UVP Flag", Me.Name)
    End Sub
    Private Sub F42() Handles bx_VS1LocalUVPFaultTimingAction.boxChange2
        VS1UVP_F(1, Me.Name) = bx_VS1LocalUVPFaultTimingAction.popup.index(1)
        Dim h = Set_Val("VS1UVP Flag", Me.Name)
    End Sub
    Private Sub F32() Handles bx_VS1LocalOVPFaultTimingAction.boxChange2
        VS1OVP_F(1, Me.Name) = bx_VS1LocalOVPFaultTimingAction.popup.index(1)
        Dim h = Set_Val("VS1OVP Flag", Me.Name)
    End Sub

    Private Sub VS3AT(sender As Object, e As EventArgs) Handles multichbx_RegulateVS3.checkStateChanged
        VS3_Regul(Me.Name) = multichbx_RegulateVS3.getState(0)
        Dim h = Set_Val("VS3 Regul", Me.Name)
    End Sub
    Private Sub VS3OVPLim() Handles cmp_VS3OVPLimit.valsChanged
        VS3OVPLimit(Me.Name) = cmp_VS3OVPLimit.popup.index        ' acquire VS3 OVP
        ' Setting SelectedIndex also raises the combo's SelectedIndexChanged handler added in New.
        cmbx_VS3OVPLimit.SelectedIndex = VS3OVPLimit(Me.Name)
        Dim h = Set_Val("VS3 OVP Limit", Me.Name)
    End Sub
    Private Sub VS1UVP() Handles Opamp_Popup3.valsChanged
        VS1UVPLimit(Me.Name) = Opamp_Popup3.popup.index ' Update VS1 UVP Limit
        cmbx_VS1UVPLimit.SelectedIndex = VS1UVPLimit(Me.Name)
        Dim h = Set_Val("VS1 UVP Limit", Me.Name)
    End Sub
    Private Sub VS1OVP() Handles cmp_VS1AccurateOVPLimit.valsChanged
        VS1OVPLimit(Me.Name) = cmp_VS1AccurateOVPLimit.popup.index ' Update VS1 OVP
        cmbx_VS1AccurateOVPLimit.SelectedIndex = VS1OVPLimit(Me.Name)
        Dim h = Set_Val("VS1 OVP Limit", Me.Name)
    End Sub
    Private Sub VS1FOVP() Handles cmp_VS1FastOVPLimit.valsChanged
        VS1FOVPLimit(Me.Name) = cmp_VS1FastOVPLimit.popup.index ' Update VS1 Fast OVP
        cmbx_VS1FastOVPLimit.SelectedIndex = VS1FOVPLimit(Me.Name)
        Dim h = Set_Val("VS1 FOVP Limit", Me.Name)
    End Sub
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            ' Add WS_EX_COMPOSITED to the ExStyle.
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' 33554432 is the WS_EX_COMPOSITED bit (0x02000000). Windows then paints the form and
            ' all its children double-buffered, so the many transparent custom controls redraw
            ' without flicker.
            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property

    
    Private Sub btn_AutoTrim_Click(sender As Object, e As EventArgs) Handles btn_OpenAutoTrimVS1AndVS2.Click
        If Unlock(Me.Name) = True Then
            cmbx_AutoTrimOVS.SelectedIndex = OVS(Me.Name)
            ' If this changes the index, it raises SelectedIndexChanged, which writes "VS3 Trim"
            ' again.
            cmbx_AutoTrimVS3TrimValue.SelectedIndex = VS3Trim(Me.Name) + 128
            ' This centres the panel. For example, with a 1000 x 524 form and a 350 x 370 panel it
            ' lands at (325, 77).
            pnl_AutoTrimVS1AndVS2.Location = New System.Drawing.Point((Me.Width / 2) - (pnl_AutoTrimVS1AndVS2.Width / 2), (Me.Height / 2) - (pnl_AutoTrimVS1AndVS2.Height / 2))
            pnl_AutoTrimVS1AndVS2.Visible = True
        Else
            Dim h As Integer = MessageBox.Show("The trim registers are locked. Please unlock the trim registers and try again.", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    Private Sub pnl_AutoTrimVS1andVS2_cmbx_Edited(sender As Object, e As EventArgs) Handles btn_ApplyAutoTrimOVS.Click, btn_AutoTrimVS1AndVS2.Click, btn_pnl_AutoTrimVS1andVS2Exit.Click, cmbx_AutoTrimVS3TrimValue.SelectedIndexChanged
        Dim h As Boolean
        ' The shared handler tells the controls apart by sender.Name.
        Select Case sender.Name
            Case btn_AutoTrimVS1AndVS2.Name
                If Unlock(Me.Name) = True Then
                    lbl_AutoTrimVS1andVS2Progress.Visible = True
                    Timer2.Enabled = True
                Else
                    Dim d As Integer = MessageBox.Show("The trim registers are locked. Please unlock the trim registers and try again.", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                End If
            Case btn_ApplyAutoTrimOVS.Name
                OVS(Me.Name) = cmbx_AutoTrimOVS.SelectedIndex   ' Update OVS
                ' The main output-voltage control is kept in step with the panel's selection.
                trmckt_VS3.value(0) = OVS(Me.Name)
                h = Set_Val("OVS", Me.Name)
                h = Set_Val("Go V", Me.Name)
            Case cmbx_AutoTrimVS3TrimValue.Name
                If Unlock(Me.Name) = True Then
                    VS3Trim(Me.Name) = cmbx_AutoTrimVS3TrimValue.SelectedIndex - 128    ' Update VS3 Trim
                    ' The main VS3 trim control is kept in step with the panel's combo.
                    trmckt_VS3.value(1) = VS3Trim(Me.Name) + 128
                    h = Set_Val("VS3 Trim", Me.Name)
                Else
                    cmbx_AutoTrimVS3TrimValue.SelectedIndex = VS3Trim(Me.Name) + 128
                End If
            Case btn_pnl_AutoTrimVS1andVS2Exit.Name
                pnl_AutoTrimVS1AndVS2.Visible = False
        End Select
    End Sub

    ' The trim lists are filled once: refilling clears the selection, and a trim handler would
    ' write that.
    Dim Trim_Lists As Boolean

    ''' <summary>
    ''' Reads the voltage settings and shows them. The limit lists come from the conversions of the
    ''' board's nominal output voltage.
    ''' </summary>
    Public Sub Form_Setup()
        Dim id As Integer = CInt(Me.Name)
        Dim i As Integer
        Dim OVSList(255), OVPList(31), FOVPList(63), UVPList(81), TrimList(255) As String

        For i = 0 To 255
            OVSList(i) = OVS_Conversion(i, id)
            TrimList(i) = (i - 128).ToString
        Next
        ' The accurate VS1 OVP limit has the same 89 offset as VS3 (see Cal_Limits).
        For i = 0 To 31
            OVPList(i) = VS3OVP_Conversion(i, id)
        Next
        For i = 0 To 63
            FOVPList(i) = VS1FOVP_Conversion(i, id)
        Next
        For i = 0 To 81
            UVPList(i) = VS1UVP_Conversion(i, id)
        Next
        Fill(cmbx_VS3OVPLimit, cmp_VS3OVPLimit, OVPList)
        Fill(cmbx_VS1AccurateOVPLimit, cmp_VS1AccurateOVPLimit, OVPList)
        Fill(cmbx_VS1FastOVPLimit, cmp_VS1FastOVPLimit, FOVPList)
        Fill(cmbx_VS1UVPLimit, Opamp_Popup3, UVPList)
        If Not Trim_Lists Then
            trmckt_VS3.set_items(0, OVSList)
            trmckt_VS3.set_items(1, TrimList)
            trmckt_VS2.set_items(0, TrimList)
            trmckt_VS1.set_items(0, TrimList)
            cmbx_AutoTrimOVS.Items.AddRange(OVSList)
            cmbx_AutoTrimVS3TrimValue.Items.AddRange(TrimList)
            Trim_Lists = True
        End If

        ' Trims are shown with a +128 offset, as the trim handlers read them.
        If Get_Val("OVS", id) Then trmckt_VS3.value(0) = OVS(id)
        If Get_Val("VS3 Trim", id) Then trmckt_VS3.value(1) = VS3Trim(id) + 128
        If Get_Val("VS2 Trim", id) Then trmckt_VS2.value(0) = VS2Trim(id) + 128
        If Get_Val("VS1 Trim", id) Then trmckt_VS1.value(0) = VS1Trim(id) + 128
        If Get_Val("VS3 OVP Limit", id) Then cmbx_VS3OVPLimit.SelectedIndex = VS3OVPLimit(id)
        If Get_Val("VS1 OVP Limit", id) Then cmbx_VS1AccurateOVPLimit.SelectedIndex = VS1OVPLimit(id)
        If Get_Val("VS1 FOVP Limit", id) Then cmbx_VS1FastOVPLimit.SelectedIndex = VS1FOVPLimit(id)
        If Get_Val("VS1 UVP Limit", id) Then cmbx_VS1UVPLimit.SelectedIndex = VS1UVPLimit(id)
        If Get_Val("VS3 OVP Debounce", id) Then bx_VS3OVPDebounce.set_drop(0, VS3OVPDebounce(id))
        If Get_Val("VS1 OVP Debounce", id) Then bx_VS1Sampling.set_drop(0, VS1OVPDebounce(id))
        If Get_Val("VS1 FOVP Debounce", id) Then bx_VS1FOVPDebounce.set_drop(0, VS1FOVPDebounce(id))
        ' In the flag boxes popup entry 0 (timing) is element 2 and entry 1 (action) element 1.
        If Get_Val("VS3OVP Flag", id) Then
            bx_VS2VS3LoadOVPFaultTimingAction.popup.set_drop(0, VS3OVP_F(2, id))
            bx_VS2VS3LoadOVPFaultTimingAction.popup.set_drop(1, VS3OVP_F(1, id))
        End If
        If Get_Val("Voltage Sense Flag", id) Then
            bx_VoltageContinuityFaultTimingAction.popup.set_drop(0, Voltage_Sense_F(2, id))
            bx_VoltageContinuityFaultTimingAction.popup.set_drop(1, Voltage_Sense_F(1, id))
        End If
        If Get_Val("VS1UVP Flag", id) Then
            bx_VS1LocalUVPFaultTimingAction.popup.set_drop(0, VS1UVP_F(2, id))
            bx_VS1LocalUVPFaultTimingAction.popup.set_drop(1, VS1UVP_F(1, id))
        End If
        ' The VS1 OVP timing is the accurate debounce box (see VS1AccDeb).
        If Get_Val("VS1OVP Flag", id) Then
            bx_VS1OVPDebounce.set_drop(0, VS1OVP_F(2, id))
            bx_VS1LocalOVPFaultTimingAction.popup.set_drop(1, VS1OVP_F(1, id))
        End If
        If Get_Val("VS3 Regul", id) Then multichbx_RegulateVS3.setState(0, VS3_Regul(id))
        If Get_Val("VS Slew Rate", id) Then cmbx_VS3SlewRate.SelectedIndex = VSR(id)
        Cal_Limits(id)
    End Sub

    ' Gives a limit combo and its popup the list, when it has changed.
    Private Sub Fill(ByVal cmbx As ComboBox, ByVal cmp As BELNEVIO.opamp_input_clickable, ByVal list() As String)
        If list.SequenceEqual(cmbx.Items.Cast(Of String)) Then Exit Sub
        cmbx.Items.Clear()
        cmbx.Items.AddRange(list)
        cmp.setPopupDropdowns = list
    End Sub

    ' Each limit combo writes its limit and keeps its popup in step, as VS3OVPLim does the reverse.
    Private Sub cmbx_VS3OVPLimit_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        VS3OVPLimit(Me.Name) = cmbx_VS3OVPLimit.SelectedIndex
        cmp_VS3OVPLimit.popup.set_drop(VS3OVPLimit(Me.Name))
        Dim h = Set_Val("VS3 OVP Limit", Me.Name)
    End Sub
    Private Sub cmbx_VS1AccurateOVPLimit_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        VS1OVPLimit(Me.Name) = cmbx_VS1AccurateOVPLimit.SelectedIndex
        cmp_VS1AccurateOVPLimit.popup.set_drop(VS1OVPLimit(Me.Name))
        Dim h = Set_Val("VS1 OVP Limit", Me.Name)
    End Sub
    Private Sub cmbx_cmbx_VS1FastOVPLimit_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        VS1FOVPLimit(Me.Name) = cmbx_VS1FastOVPLimit.SelectedIndex
        cmp_VS1FastOVPLimit.popup.set_drop(VS1FOVPLimit(Me.Name))
        Dim h = Set_Val("VS1 FOVP Limit", Me.Name)
    End Sub
    Private Sub cmbx_VS1UVPLimit_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        VS1UVPLimit(Me.Name) = cmbx_VS1UVPLimit.SelectedIndex
        Opamp_Popup3.popup.set_drop(VS1UVPLimit(Me.Name))
        Dim h = Set_Val("VS1 UVP Limit", Me.Name)
    End Sub
End Class

''' <summary>
''' A settings panel for one device, keyed by the form's numeric Name: on load and on every
''' activation Form_Setup reads each setting with Get_Val and loads it into the PSON, RTD trim, OTP
''' and soft-start controls. Each control's event handler copies the new control value into the
''' matching array slot for that key, then calls Set_Val with the setting's name. While active, a
''' timer polls the temperature readings into a label. The RTD trim handler writes only when Unlock
''' allows it; otherwise it puts the stored value back. Enabling SR soft start is kept only when the
''' SR edge timings pass the same check Form_Setup uses for its warning label.
''' </summary>
Public Class frm_General
    Dim lbl_warn As Boolean

    Private Sub frm_General_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Label_Refresh(Me.Text)
        ' Selected_ID takes this form's Name, the same key every setting array is indexed by;
        ' Form_Setup converts it with CInt, so the Name must be numeric.
        Selected_ID = Me.Name
        Me.Timer1.Enabled = True
        ' Runs on every activation, so the controls are re-read from the device each time the
        ' window comes to the front.
        Form_Setup()
    End Sub

    Private Sub frm_General_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' The timer stops only when Other_Window is True; otherwise polling continues while the
        ' form is in the background.
        If Other_Window = True Then Me.Timer1.Enabled = False
    End Sub

    Private Sub frm_General_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Form_Setup()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Both readings must succeed; if either Get_Val fails, the label keeps its last text.
        If Get_Val("Temperature", Me.Name) = False Then Exit Sub
        If Get_Val("Temperature V", Me.Name) = False Then Exit Sub
        ' Millivolts are rounded to one decimal and degrees to two; Chr(176) is the degree sign.
        lbl_TempVal.Text = Math.Round(Temp_Val_V(Me.Name), 1) & "mV, " & Math.Round(Temp_Val(Me.Name), 2) & " " & Chr(176) & "C"
    End Sub

    Private Sub S_H(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw_PSOnPolarity.Click
        PSON_Pol(Me.Name) = Me.sw_PSOnPolarity.Get_State()
        Dim Set_Result As Boolean = Set_Val("PSON Pol", Me.Name)
    End Sub

    Private Sub S_S(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw_PSOnSWS.Click
        PSON_SWS(Me.Name) = Me.sw_PSOnSWS.Get_State()
        Dim Set_Result As Boolean = Set_Val("PSON SWS", Me.Name)
    End Sub

    Private Sub [Type](ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sw_PSonType.Click
        ' The switch's args code is stored, not its state index; Form_Setup converts the code back
        ' to a state when it reloads.
        PSON_Type(Me.Name) = CInt(Me.sw_PSonType.args)
        Dim Set_Result As Boolean = Set_Val("PSON Type", Me.Name)
    End Sub

    Private Sub delay() Handles bx_PSOnDelay.dropdownEdit
        PSON_Delay(Me.Name) = Me.bx_PSOnDelay.index(0)
        Dim delayresult As Boolean = Set_Val("PSON Delay", Me.Name)
    End Sub

    Private Sub Trim(sender As Object, e As EventArgs) Handles trmckt_RTD.trimEdited
        ' s names which of the four trim fields was edited.
        Select Case trmckt_RTD.s
            Case 0
                ' When Unlock refuses, the field is reset from the stored value so the screen
                ' never shows a value that was not written.
                If Unlock(Me.Name) = True Then
                    RTDI(Me.Name) = Me.trmckt_RTD.get_value(0)
                    Dim RTDIResult As Boolean = Set_Val("RTDI", Me.Name)
                Else
                    Me.trmckt_RTD.set_value(0, RTDI(Me.Name))
                End If

            Case 1
                If Unlock(Me.Name) = True Then
                    RTDI_Trim(Me.Name) = Me.trmckt_RTD.get_value(1)
                    Dim RTDITrimResult As Boolean = Set_Val("RTDI Trim", Me.Name)
                Else
                    Me.trmckt_RTD.set_value(1, RTDI_Trim(Me.Name))
                End If

            Case 2
                If Unlock(Me.Name) = True Then
                    ' The position is shifted back to a signed value, e.g. position 250 stores -6.
                    RTDO_Trim(Me.Name) = Me.trmckt_RTD.get_value(2) - 256
                    Dim RTDOTrimResult As Boolean = Set_Val("RTDO Trim", Me.Name)
                Else
                    ' Reverse shift: a stored -6 shows as position 250.
                    Me.trmckt_RTD.set_value(2, RTDO_Trim(Me.Name) + 256)
                End If
            Case 3
                If Unlock(Me.Name) = True Then
                    ' Position 100 stores -28; position 128 stores 0.
                    RTD_Trim(Me.Name) = Me.trmckt_RTD.get_value(3) - 128
                    Dim RTDTrimResult As Boolean = Set_Val("RTD Trim", Me.Name)
                Else
                    Me.trmckt_RTD.set_value(3, RTD_Trim(Me.Name) + 128)
                End If
        End Select
    End Sub

    Private Sub LeftChecks(sender As Object, e As EventArgs) Handles multichbx_SoftStart1.checkStateChanged
        Select Case multichbx_SoftStart1.s
            Case 0
                CCMSS(Me.Name) = Me.multichbx_SoftStart1.getState(0)
                Dim CCMSSresult As Boolean = Set_Val("Dis LLM SS", Me.Name)
            Case 1
                FSSF(Me.Name) = Me.multichbx_SoftStart1.getState(1)
                Dim FSSFresult As Boolean = Set_Val("Force SSF", Me.Name)
            Case 2
                SRSSA(Me.Name) = Me.multichbx_SoftStart1.getState(2)
                Dim SRSSAresult As Boolean = Set_Val("SR Soft Start Always", Me.Name)
            Case 3
                ' The flag sits in slot 7 of Disable_F; Form_Setup reads it back from that slot as
                ' 1 or 0.
                Disable_F(7, Me.Name) = Me.multichbx_SoftStart1.getState(3)
                Dim DisableResult As Boolean = Set_Val("Disable F", Me.Name)
            Case 4
                SRSSE(Me.Name) = Me.multichbx_SoftStart1.getState(4)
                ' Enabling is kept only when each SR pair has T(0) greater than T(1); otherwise
                ' the value is forced back to 0 before it is written.
                If SRSSE(Me.Name) = 1 Then
                    ''''''''''''''''''''''''''SR Soft Start Check'''''''''''''''''''''''''''''''''''''''''''''''''

                    If SR1_T(0, Me.Name) > SR1_T(1, Me.Name) And SR2_T(0, Me.Name) > SR2_T(1, Me.Name) Then
                        Me.lbl_SRSoftStartWarning.Visible = False
                    Else
                        SRSSE(Me.Name) = 0
                    End If

                    ''''''''''''''''''''''''''SR Soft Start Check END'''''''''''''''''''''''''''''''''''''''''''
                End If
                Dim SRSSEresult As Boolean = Set_Val("SR Soft Start Enable", Me.Name)

                ' Go PWM is sent after every change to this checkbox, whether it was enabled,
                ' disabled or reverted.
                Dim GoPWM As Boolean = Set_Val("Go PWM", Me.Name)

                ' Reloads the controls, so a reverted enable shows as unchecked again and the
                ' warning label matches the edge timings.
                Me.Form_Setup()
        End Select
    End Sub

    Private Sub RightChecks(sender As Object, e As EventArgs) Handles multichbx_SoftStart2.checkStateChanged
        Select Case multichbx_SoftStart2.s
            Case 0
                VSB(Me.Name) = Me.multichbx_SoftStart2.getState(0)
                Dim VSBresult As Boolean = Set_Val("VS Blank", Me.Name)
            Case 1
                LLPFG(Me.Name) = Me.multichbx_SoftStart2.getState(1)
                Dim LLPFGResult As Boolean = Set_Val("SS PC", Me.Name)
            Case 2
                AUTOLPF(Me.Name) = Me.multichbx_SoftStart2.getState(2)
                Dim AUTOLPFResult As Boolean = Set_Val("Soft Trans", Me.Name)
        End Select
    End Sub

    ''' <summary>
    ''' s identifies which of the three dropdowns changed; each index is stored as it is.
    ''' </summary>
    Private Sub Dropdowns(sender As Object, e As EventArgs) Handles multcmbx_General.comboChanged
        Select Case multcmbx_General.s
            Case 0
                TS(Me.Name) = Me.multcmbx_General.index(0)
                Dim TSResult As Boolean = Set_Val("Trans Speed", Me.Name)
            Case 1
                SSRR(Me.Name) = Me.multcmbx_General.index(1)
                Dim SSRRResult As Boolean = Set_Val("Soft Start Ramp Rate", Me.Name)
            Case 2
                SRXR(Me.Name) = Me.multcmbx_General.index(2)
                Dim SRXResult As Boolean = Set_Val("SRXR", Me.Name)
        End Select
    End Sub

    Private Sub otp_threshold() Handles cmp_OTPThreshold.ocpEdited
        OTP_Thresh(Me.Name) = Me.cmp_OTPThreshold.index()
        Dim OTP_Thresh_Result As Boolean = Set_Val("OTP Thresh", Me.Name)
    End Sub

    Private Sub F11() Handles bx_OTPFlagTimingAction.boxChange1
        ' Popup field 0 goes to OTP_F slot 2 and field 1 to slot 1; both handlers write the whole
        ' "OTP Flag" setting.
        OTP_F(2, Me.Name) = Me.bx_OTPFlagTimingAction.popup.index(0)
        Dim OTP_F_Result As Boolean = Set_Val("OTP Flag", Me.Name)
    End Sub

    Private Sub F12() Handles bx_OTPFlagTimingAction.boxChange2
        OTP_F(1, Me.Name) = Me.bx_OTPFlagTimingAction.popup.index(1)
        Dim OTP_F_Result As Boolean = Set_Val("OTP Flag", Me.Name)
    End Sub

    Private Sub Blue_button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PGOODSettings.Click
        Open_Window("PGOOD_Settings", Me.Name)
    End Sub

    Private Sub Exit_button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_frm_General_exit.Click
        frm_Win_Navi.Del_Win(Me.Text)
        ' If another MDI child is active, this form is selected first so the close acts on it.
        If frm_Main.ActiveMdiChild.Name <> Me.Name Then
            Me.Select()
        End If
        Me.Close()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is WS_EX_COMPOSITED, which paints the window and its child controls
            ' double-buffered to reduce flicker.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    ' The trim ranges are filled once: refilling clears the selection, and the trim handler would
    ' write that.
    Dim Trim_Ranges As Boolean

    ''' <summary>
    ''' Reads the PSON, temperature, OTP and soft-start settings and shows them.
    ''' </summary>
    Public Sub Form_Setup()
        Dim id As Integer = CInt(Me.Name)
        Dim i As Integer
        ' 251 entries, indexes 0 to 250, one for each OTP threshold choice.
        Dim OTPList(250) As String

        For i = 0 To 250
            OTPList(i) = Temp_cmb_Conversion(i)
        Next
        ' The list is assigned only when it differs, so repeated activations do not rebuild the
        ' dropdown.
        If Not OTPList.SequenceEqual(cmp_OTPThreshold.setDropdowns) Then cmp_OTPThreshold.setDropdowns = OTPList
        If Not Trim_Ranges Then
            ' Positions as the trim handler reads them: RTDI Trim 0..63, RTDO Trim +256, RTD Trim
            ' +128.
            trmckt_RTD.set_range(1, 0, 63)
            trmckt_RTD.set_range(2, -256, 255)
            trmckt_RTD.set_range(3, -128, 127)
            Trim_Ranges = True
        End If

        ' Each control is set only when its Get_Val succeeds; on failure the control keeps what it
        ' already shows.
        If Get_Val("PSON Pol", id) Then sw_PSOnPolarity.set_state(PSON_Pol(id))
        If Get_Val("PSON SWS", id) Then sw_PSOnSWS.Set_state(PSON_SWS(id))
        ' The stored type is the switch's args code; states 0..3 give codes 0, 2, 3, 1.
        If Get_Val("PSON Type", id) Then sw_PSonType.set_state(Array.IndexOf(New Integer() {0, 2, 3, 1}, PSON_Type(id)))
        ' The delay goes back into dropdown 0, the same index the delay handler reads.
        If Get_Val("PSON Delay", id) Then bx_PSOnDelay.set_drop(0, PSON_Delay(id))

        If Get_Val("RTDI", id) Then trmckt_RTD.set_value(0, RTDI(id))
        If Get_Val("RTDI Trim", id) Then trmckt_RTD.set_value(1, RTDI_Trim(id))
        ' Stored signed trims are shifted back to positions, the reverse of the trim handler.
        If Get_Val("RTDO Trim", id) Then trmckt_RTD.set_value(2, RTDO_Trim(id) + 256)
        If Get_Val("RTD Trim", id) Then trmckt_RTD.set_value(3, RTD_Trim(id) + 128)
        If Get_Val("OTP Thresh", id) Then cmp_OTPThreshold.set_initCurr(OTP_Thresh(id))
        If Get_Val("OTP Flag", id) Then
            bx_OTPFlagTimingAction.popup.set_drop(0, OTP_F(2, id))
            bx_OTPFlagTimingAction.popup.set_drop(1, OTP_F(1, id))
        End If

        ' The SR edges decide whether SR soft start can stay enabled (see LeftChecks).
        Get_Val("SR1_R", id)
        ' These reads run without a check on their result; the warning below uses whatever SR1_T
        ' and SR2_T hold afterwards.
        Get_Val("SR1_F", id)
        Get_Val("SR2_R", id)
        Get_Val("SR2_F", id)
        ' The warning shows when either pair fails, e.g. SR1_T 5 over 3 passes but SR2_T 2 over 4
        ' fails, so it is visible.
        lbl_SRSoftStartWarning.Visible = Not (SR1_T(0, id) > SR1_T(1, id) And SR2_T(0, id) > SR2_T(1, id))
        If Get_Val("Dis LLM SS", id) Then multichbx_SoftStart1.setState(0, CCMSS(id))
        If Get_Val("Force SSF", id) Then multichbx_SoftStart1.setState(1, FSSF(id))
        If Get_Val("SR Soft Start Always", id) Then multichbx_SoftStart1.setState(2, SRSSA(id))
        ' IIf turns the Disable_F flag into 1 or 0 for the checkbox.
        If Get_Val("Disable F", id) Then multichbx_SoftStart1.setState(3, IIf(Disable_F(7, id), 1, 0))
        If Get_Val("SR Soft Start Enable", id) Then multichbx_SoftStart1.setState(4, SRSSE(id))
        If Get_Val("VS Blank", id) Then multichbx_SoftStart2.setState(0, VSB(id))
        If Get_Val("SS PC", id) Then multichbx_SoftStart2.setState(1, LLPFG(id))
        If Get_Val("Soft Trans", id) Then multichbx_SoftStart2.setState(2, AUTOLPF(id))
        ' The three dropdown indexes are restored in the same order the Dropdowns handler reads
        ' them.
        If Get_Val("Trans Speed", id) Then multcmbx_General.set_drop(0, TS(id))
        If Get_Val("Soft Start Ramp Rate", id) Then multcmbx_General.set_drop(1, SSRR(id))
        If Get_Val("SRXR", id) Then multcmbx_General.set_drop(2, SRXR(id))
    End Sub
End Class

' Edits the CS2 current-sense settings of one device, whose numeric id is the form's Name, and
' runs a two-step auto trim. Each control handler copies its new value into a per-id array and
' writes it with Set_Val. Form_Setup runs on Load and on each activation, reading the settings
' with Get_Val and pushing them back into the controls. Timer1 polls the measured current while
' the form is active. The auto trim is driven by one-shot timers: after the zero-current
' confirmation Timer2 runs AutoTrim1 for the offset trims, then the trim button starts Timer3,
' which runs AutoTrim2 for gain against the entered load current, and Timer4 closes the panel
' afterwards.
Imports System.Math

Public Class frm_CS2

    Public Sub New()
        InitializeComponent()
        ' Range is wired here with AddHandler rather than with Handles; it writes the range and
        ' then rebuilds the range-dependent lists through Range_Lists.
        AddHandler bx_CS2Range.dropdownEdit, AddressOf Range
    End Sub

#Region "Form Subroutines"
    ''' <summary>
    ''' Target load current in amperes, taken from txtbx_LoadCurrent when the trim is started and
    ''' passed to AutoTrim2 by Timer3.
    ''' </summary>
    Dim AutoTrimVal As Single
    ''' <summary>
    ''' Runs on each activation, so the controls are reloaded every time the window comes to the
    ''' front, and polling resumes.
    ''' </summary>
    Private Sub frm_CS2_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call Label_Refresh(Me.Text)
        Selected_ID = Me.Name
        Timer1.Enabled = True
        Form_Setup()
    End Sub

    Private Sub frm_CS2_Deactivate(ByVal sender As Object, _
           ByVal e As System.EventArgs) Handles Me.Deactivate
        ' Polling stops only when Other_Window is True; otherwise Timer1 keeps ticking while
        ' another form is active.
        If Other_Window = True Then
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub frm_CS2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Form_Setup()
    End Sub
#End Region

    ''' <summary>
    ''' Hold the offset, digital offset and gain trims as read at the start of AutoTrim1.
    ''' </summary>
    Dim temp1, temp2, temp3 As Integer
    Public TrimTemp As Integer
    ''' <summary>
    ''' Offset trim search. All three trims are cleared first, so the search starts from a known
    ''' point. The offset code is then stepped one at a time, with a Delay(50) after each write,
    ''' until CS2_Reg crosses Nom. Each pass writes the code, increments it and then reads, so the
    ''' reading belongs to the code one below the current value. The final decrement therefore lands
    ''' on the last written code. Example: if writing 64 already brings CS2_Reg to Nom or below, the
    ''' loop leaves at 65 and 64 is written back.
    ''' </summary>
    Public Sub AutoTrim1()
        Const Nom60mV As Integer = 208 'Actual = 208
        Const Nom120mV As Integer = 104 'Actual = 104
        Dim Nom As Integer
        If Get_Val("CS2 Nom", Me.Name) = False Then Exit Sub
        ' 208 for range index 0 (60 mV) and 104 for index 1; this is the target for CS2_Reg.
        Nom = IIf(CS2_Nom(1, Me.Name) = 0, Nom60mV, Nom120mV)
        If Get_Val("CS2 O Trim", Me.Name) = False Then Exit Sub
        temp1 = CS2_O_Trim(Me.Name)
        If Get_Val("CS2 DO Trim", Me.Name) = False Then Exit Sub
        temp2 = CS2_DO_Trim(Me.Name)
        If Get_Val("CS2 G Trim", Me.Name) = False Then Exit Sub
        temp3 = CS2_G_Trim(Me.Name)

        'perform auto trim for CS2
        CS2_O_Trim(Me.Name) = 0
        If Set_Val("CS2 O Trim", Me.Name) = False Then Exit Sub
        CS2_DO_Trim(Me.Name) = 0
        If Set_Val("CS2 DO Trim", Me.Name) = False Then Exit Sub
        CS2_G_Trim(Me.Name) = 0
        If Set_Val("CS2 G Trim", Me.Name) = False Then Exit Sub
        Call Delay(50)

        If Get_Val("CS2 Reg", Me.Name) = False Then Exit Sub
        ' Readings above Nom search codes 64 to 127; readings below it search 0 to 63. Either loop
        ' also stops at its upper bound, leaving the last code written.
        If CS2_Reg(Me.Name) > Nom Then
            CS2_O_Trim(Me.Name) = 64
            While CS2_Reg(Me.Name) > Nom And CS2_O_Trim(Me.Name) < 128
                If Set_Val("CS2 O Trim", Me.Name) = False Then Exit Sub
                CS2_O_Trim(Me.Name) = CS2_O_Trim(Me.Name) + 1
                Call Delay(50)
                If Get_Val("CS2 Reg", Me.Name) = False Then Exit Sub
            End While
            CS2_O_Trim(Me.Name) = CS2_O_Trim(Me.Name) - 1
            If Set_Val("CS2 O Trim", Me.Name) = False Then Exit Sub
        Else
            CS2_O_Trim(Me.Name) = 0
            While CS2_Reg(Me.Name) < Nom And CS2_O_Trim(Me.Name) < 64
                If Set_Val("CS2 O Trim", Me.Name) = False Then Exit Sub
                CS2_O_Trim(Me.Name) = CS2_O_Trim(Me.Name) + 1
                Call Delay(50)
                If Get_Val("CS2 Reg", Me.Name) = False Then Exit Sub
            End While
            ' The register already holds this code from the last pass, so only the array is
            ' brought back in line with it.
            If CS2_O_Trim(Me.Name) > 0 Then CS2_O_Trim(Me.Name) = CS2_O_Trim(Me.Name) - 1
        End If

        If Get_Val("CS2 Reg", Me.Name) = False Then Exit Sub
        ' Digital offset is set to 102 only when the reading after the offset search is below 255;
        ' otherwise it stays at the 0 written above.
        If CS2_Reg(Me.Name) < 255 Then
            CS2_DO_Trim(Me.Name) = 102
            If Set_Val("CS2 DO Trim", Me.Name) = False Then Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Gain trim search against OPIUIP, the target current in amperes. Readings below the target
    ''' step the gain code up from 0, writing at most 0 to 31. Readings at or above it step up from
    ''' 31, writing at most 31 to 62. Each write is followed by a Delay(50). As in AutoTrim1, the
    ''' code is incremented after writing, so CS2_G_Trim ends one above the code last written.
    ''' </summary>
    Public Sub AutoTrim2(ByVal OPIUIP As Single)
        'This will set the gain trim so that the OPI Current matches the UI. Notify the user if the gain trim fails.

        If Get_Val("CS2", Me.Name) = False Then Exit Sub

        If OPI_Val(Me.Name) < OPIUIP Then
            CS2_G_Trim(Me.Name) = 0
            While OPI_Val(Me.Name) < OPIUIP And CS2_G_Trim(Me.Name) < 32
                If Set_Val("CS2 G Trim", Me.Name) = False Then Exit Sub
                CS2_G_Trim(Me.Name) = CS2_G_Trim(Me.Name) + 1
                Call Delay(50)
                If Get_Val("CS2", Me.Name) = False Then Exit Sub
            End While
        Else
            CS2_G_Trim(Me.Name) = 31
            While OPI_Val(Me.Name) > OPIUIP And CS2_G_Trim(Me.Name) < 63
                If Set_Val("CS2 G Trim", Me.Name) = False Then Exit Sub
                CS2_G_Trim(Me.Name) = CS2_G_Trim(Me.Name) + 1
                Call Delay(50)
                If Get_Val("CS2", Me.Name) = False Then Exit Sub
            End While
        End If

        ' Within ±2 % counts as success: for a 10 A target the reading must lie between 9.8 A and
        ' 10.2 A.
        If OPI_Val(Me.Name) < OPIUIP - OPIUIP * 0.02 Or OPI_Val(Me.Name) > OPIUIP + OPIUIP * 0.02 Then
            lbl_AutoTrimCS2Progress.Text = "Auto Trim failed. Loading default value."
        Else
            lbl_AutoTrimCS2Progress.Text = "Auto Trim complete!"
        End If

        ' Timer4 hides the panel and resets its label on its next tick, leaving the result shown
        ' until then.
        Timer4.Enabled = True

        ' Re-reads all settings, so the trim boxes show the codes the search found.
        Call Form_Setup()

    End Sub

    ''' <summary>
    ''' The dropdown handlers below share one pattern: store the selected index in the array for
    ''' this id, then write it. A failed write still leaves the new value in the array.
    ''' </summary>
    Private Sub LoadSR() Handles bx_LoadLineSlewRate.dropdownEdit

        Load_Line_SR(Me.Name) = bx_LoadLineSlewRate.index(0)

        If Set_Val("Load Line SR", Me.Name) = False Then Exit Sub

    End Sub

    Private Sub LoadVal() Handles bx_LoadLineValue.dropdownEdit
        Load_Line_Val(Me.Name) = bx_LoadLineValue.index(0)
        If Set_Val("Load Line Val", Me.Name) = False Then Exit Sub
    End Sub
    Private Sub LLDeb() Handles bx_LightLightDebounce.dropdownEdit
        LLD(Me.Name) = bx_LightLightDebounce.index(0)

        If Set_Val("LLD", Me.Name) = False Then Exit Sub
    End Sub
    ''' <summary>
    ''' Timing entry 0 sets flag element 2 and leaves the debounce untouched. Any other entry first
    ''' writes the debounce and then clears the element. In both cases the flag is written last.
    ''' </summary>
    Private Sub F11() Handles bx_CS2AccurateOCPFaultTimingAction.boxChange1
        If bx_CS2AccurateOCPFaultTimingAction.popup.index(0) = 0 Then
            CS2AOCP_F(2, Me.Name) = 1
        Else
            CS2_A_Debounce(Me.Name) = bx_CS2AccurateOCPFaultTimingAction.popup.index(0) - 1
            If Set_Val("CS2 A Debounce", Me.Name) = False Then Exit Sub
            CS2AOCP_F(2, Me.Name) = 0
        End If

        If Set_Val("CS2AOCP Flag", Me.Name) = False Then Exit Sub
    End Sub
    ''' <summary>
    ''' The second popup's index goes straight into CS2AOCP_F(1), and the whole flag is written
    ''' again.
    ''' </summary>
    Private Sub F12() Handles bx_CS2AccurateOCPFaultTimingAction.boxChange2
        CS2AOCP_F(1, Me.Name) = bx_CS2AccurateOCPFaultTimingAction.popup.index(1)
        If Set_Val("CS2AOCP Flag", Me.Name) = False Then Exit Sub
    End Sub
    Private Sub CCM(ByVal sender As System.Object, _
           ByVal e As System.EventArgs) _
           Handles sw_CCMEnable.Click
        Constant_Current_E(Me.Name) = sw_CCMEnable.Get_State()
        If Set_Val("Constant Current Enable", Me.Name) = False Then Exit Sub
    End Sub
    Private Sub LLE(ByVal sender As System.Object, _
           ByVal e As System.EventArgs) _
           Handles sw_LoadLineEnable.Click
        Load_Line_E(Me.Name) = sw_LoadLineEnable.Get_State()
        If Set_Val("Load Line Enable", Me.Name) = False Then Exit Sub
    End Sub
    ''' <summary>
    ''' Only the checkbox that changed, given by s, is copied into LLMD, but the write sends LLMD as
    ''' a whole; an s outside 0 to 4 changes nothing.
    ''' </summary>
    Private Sub DisableOut() Handles multichbx_DisableOutputs.checkStateChanged

        Select Case multichbx_DisableOutputs.s

            Case 0
                LLMD(0, Me.Name) = multichbx_DisableOutputs.getState(0)
                If Set_Val("LLMD", Me.Name) = False Then Exit Sub


            Case 1
                LLMD(1, Me.Name) = multichbx_DisableOutputs.getState(1)
                If Set_Val("LLMD", Me.Name) = False Then Exit Sub

            Case 2
                LLMD(2, Me.Name) = multichbx_DisableOutputs.getState(2)
                If Set_Val("LLMD", Me.Name) = False Then Exit Sub
            Case 3
                LLMD(3, Me.Name) = multichbx_DisableOutputs.getState(3)
                If Set_Val("LLMD", Me.Name) = False Then Exit Sub

            Case 4
                LLMD(4, Me.Name) = multichbx_DisableOutputs.getState(4)
                If Set_Val("LLMD", Me.Name) = False Then Exit Sub

        End Select

    End Sub
    ''' <summary>
    ''' Positions in the trim box are offset from the stored codes: offset by 64, gain by 32 and
    ''' digital offset by 0. Example: gain position 40 stores code 8. While the trims are locked,
    ''' the box is put back to the stored code, so the edit has no effect.
    ''' </summary>
    Private Sub Trim_O_DO_G() Handles trmckt_CS2.trimEdited
        Select Case trmckt_CS2.s
            Case 0
                If Unlock(Me.Name) = True Then
                    CS2_O_Trim(Me.Name) = trmckt_CS2.value(0) - 64
                    If Set_Val("CS2 O Trim", Me.Name) = False Then Exit Sub
                Else
                    trmckt_CS2.value(0) = CS2_O_Trim(Me.Name) + 64
                End If
            Case 1
                If Unlock(Me.Name) = True Then
                    CS2_DO_Trim(Me.Name) = trmckt_CS2.value(1)
                    If Set_Val("CS2 DO Trim", Me.Name) = False Then Exit Sub
                Else
                    trmckt_CS2.value(1) = CS2_DO_Trim(Me.Name)
                End If
            Case 2
                If Unlock(Me.Name) = True Then
                    CS2_G_Trim(Me.Name) = trmckt_CS2.value(2) - 32
                    If Set_Val("CS2 G Trim", Me.Name) = False Then Exit Sub
                Else
                    trmckt_CS2.value(2) = CS2_G_Trim(Me.Name) + 32
                End If
        End Select
    End Sub

    ''' <summary>
    ''' s names the column edited. Changing averaging (0) writes it and then rebuilds both the
    ''' threshold list (8 entries) and the hysteresis list (4 entries). Changing the threshold (1)
    ''' rebuilds only the hysteresis list, whose texts are computed from LLM.
    ''' </summary>
    Private Sub LL() Handles cmp_LightLoad.valEdited
        Select Case cmp_LightLoad.s
            Case 0
                LLMS(Me.Name) = cmp_LightLoad.index(0)

                If Set_Val("LLMS", Me.Name) = False Then Exit Sub
                Dim tempstr As String
                tempstr = ""
                ' Joined with commas and split again below, so each conversion text becomes one
                ' list entry.
                For i = 0 To 7
                    If i < 7 Then
                        tempstr = tempstr & LLM_Conversion(i, Me.Name) & ","
                    Else
                        tempstr = tempstr & LLM_Conversion(i, Me.Name)
                    End If
                Next

                ' LLM and LLMH are read back so the current selection is restored after its list
                ' is replaced.
                If Get_Val("LLM", Me.Name) = False Then Exit Sub
                cmp_LightLoad.set_currVals(1, Split(tempstr, ","))
                cmp_LightLoad.set_initCurr(1, LLM(Me.Name))

                tempstr = ""
                For i = 0 To 3
                    If i < 3 Then
                        tempstr = tempstr & LLMH_Conversion(LLM(Me.Name), i, Me.Name) & ","
                    Else
                        tempstr = tempstr & LLMH_Conversion(LLM(Me.Name), i, Me.Name)
                    End If
                Next
                If Get_Val("LLMH", Me.Name) = False Then Exit Sub
                cmp_LightLoad.set_currVals(2, Split(tempstr, ","))
                cmp_LightLoad.set_initCurr(2, LLMH(Me.Name))

            Case 1
                LLM(Me.Name) = cmp_LightLoad.index(1)
                If Set_Val("LLM", Me.Name) = False Then Exit Sub
                Dim tempstr As String
                tempstr = ""
                For i = 0 To 3
                    If i < 3 Then
                        tempstr = tempstr & LLMH_Conversion(LLM(Me.Name), i, Me.Name) & ","
                    Else
                        tempstr = tempstr & LLMH_Conversion(LLM(Me.Name), i, Me.Name)
                    End If
                Next

                If Get_Val("LLMH", Me.Name) = False Then Exit Sub
                cmp_LightLoad.set_currVals(2, Split(tempstr, ","))
                cmp_LightLoad.set_initCurr(2, LLMH(Me.Name))

            Case 2
                LLMH(Me.Name) = cmp_LightLoad.index(2)
                If Set_Val("LLMH", Me.Name) = False Then Exit Sub

        End Select

    End Sub

    ''' <summary>
    ''' The constant-current box keeps its first two texts and gets a third derived from the new OCP
    ''' code; this happens before the write is attempted.
    ''' </summary>
    Private Sub ocp() Handles cmp_CS2AccurateOCPLimit.ocpEdited
        CS2_A_OCP(Me.Name) = cmp_CS2AccurateOCPLimit.index()
        bx_ConstantCurrentMode.setTexts = New String() {bx_ConstantCurrentMode.setTexts(0), bx_ConstantCurrentMode.setTexts(1), CS2CCM_Conversion(CS2_A_OCP(Me.Name), Me.Name)}
        If Set_Val("CS2 OCP Limit", Me.Name) = False Then Exit Sub

    End Sub
    ''' <summary>
    ''' One-shot: it is disabled first so it doesn't tick again during AutoTrim1's loop, then step 2
    ''' of the panel is shown.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        AutoTrim1()
        grpbx_Step2.Visible = True
    End Sub
    Public Sub Indicators_Refresh()
        ' Rounded to two places, e.g. 3.14159 shows as "3.14 A".
        Me.lbl_CS2Value.Text = Round(OPI_Val(Me.Name), 2) & " A"
    End Sub
    ''' <summary>
    ''' Polls the measured current; a failed read skips the refresh, leaving the previous value on
    ''' screen.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Get_Val("CS2", Me.Name) = False Then Exit Sub
        Call Indicators_Refresh()
    End Sub

    Private Sub Exit_button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_frm_CS2_exit.Click
        frm_Win_Navi.Del_Win(Me.Text)
        If frm_Main.ActiveMdiChild.Name <> Me.Name Then
            Me.Select()
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' One-shot like Timer2; it runs the gain trim after the click handler has returned.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False

        AutoTrim2(AutoTrimVal)

    End Sub

    ''' <summary>
    ''' Resets the panel to its starting state for the next auto trim, the same way the panel's exit
    ''' button does.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Timer4.Enabled = False
        pnl_AutoTrimCS2.Visible = False
        lbl_AutoTrimCS2Progress.Text = "Auto Trim in progress..."
        grpbx_Step2.Visible = False
        lbl_AutoTrimCS2Progress.Visible = False
    End Sub

    ''' <summary>
    ''' The panel opens centred in the form, and only while the trims are unlocked.
    ''' </summary>
    Private Sub btn_OpenAutoTrimCS2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OpenAutoTrimCS2.Click
        If Unlock(Me.Name) = True Then
            pnl_AutoTrimCS2.Location = New Point((Me.Width / 2) - (pnl_AutoTrimCS2.Width / 2), (Me.Height / 2) - (pnl_AutoTrimCS2.Height / 2))
            pnl_AutoTrimCS2.Visible = True
        Else
            MessageBox.Show("The trim registers are locked. Please unlock the trim registers and try again.", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End If

    End Sub
    ''' <summary>
    ''' One handler serves the three panel buttons, told apart by sender name. The trims themselves
    ''' run from Timer2 and Timer3, not here.
    ''' </summary>
    Private Sub pnl_AutoTrimCS2_Edited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AutoTrimApplyZeroCurrentDone.Click, btn_AutoTrimCS2.Click, btn_pnl_AutoTrimCS2Exit.Click
        Select Case sender.Name
            Case btn_AutoTrimApplyZeroCurrentDone.Name
                Timer2.Enabled = True
            Case btn_AutoTrimCS2.Name
                If Unlock(Me.Name) = True Then
                    lbl_AutoTrimCS2Progress.Visible = True
                    Timer3.Enabled = True
                    ' Val gives 0 for text that doesn't start with a number, so an empty box makes
                    ' 0 A the target.
                    AutoTrimVal = CSng(Val(txtbx_LoadCurrent.Text))
                Else
                    MessageBox.Show("The trim registers are locked. Please unlock the trim registers and try again.", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                End If
            Case btn_pnl_AutoTrimCS2Exit.Name
                pnl_AutoTrimCS2.Visible = False
                lbl_AutoTrimCS2Progress.Text = "Auto Trim in progress..."
                grpbx_Step2.Visible = False
                lbl_AutoTrimCS2Progress.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' WS_EX_COMPOSITED paints the window and its children together, double-buffered, which reduces
    ''' flicker when many controls redraw.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' set WS_EX_COMPOSITED 
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp

        End Get
    End Property

    ' The trim and averaging lists are filled once: refilling clears the selection, and a handler
    ' would write that. The range-dependent lists are rebuilt when the range changes; List_Range is
    ' the range they were built for (-1 before the first Form_Setup).
    Dim Trim_Lists As Boolean
    Dim List_Range As Integer = -1

    ''' <summary>
    ''' Reads the CS2 range, trims, OCP, load line and light-load settings and shows them.
    ''' </summary>
    Public Sub Form_Setup()
        ' The form's Name is its device id and must be numeric for CInt.
        Dim id As Integer = CInt(Me.Name)
        Dim i As Integer
        Dim TrimO(127), TrimDO(255), TrimG(63) As String

        ' The trim item lists don't depend on the range, so they are built only on the first call.
        If Not Trim_Lists Then
            ' Positions as Trim_O_DO_G reads them: offset +64, digital offset +0, gain +32.
            For i = 0 To 255
                If i < 128 Then TrimO(i) = (i - 64).ToString
                TrimDO(i) = i.ToString
                If i < 64 Then TrimG(i) = (i - 32).ToString
            Next
            trmckt_CS2.set_items(0, TrimO)
            trmckt_CS2.set_items(1, TrimDO)
            trmckt_CS2.set_items(2, TrimG)
            ' The averaging code divides the light-load thresholds by 2 ^ code.
            cmp_LightLoad.set_currVals(0, {"0", "1", "2", "3"})
            Trim_Lists = True
        End If

        ' The range-dependent lists need these before they are built.
        Get_Val("CS2 OCP Limit", id)
        Get_Val("LLMS", id)
        Get_Val("LLM", id)
        Get_Val("LLMH", id)
        ' The range index is set in the box before Range_Lists compares it with List_Range.
        If Get_Val("CS2 Nom", id) Then bx_CS2Range.set_drop(0, CS2_Nom(1, id))
        ' Range_Lists rebuilds only when the range differs from the last build, so repeated
        ' activations don't reload the 256-entry OCP list.
        Range_Lists()

        If Get_Val("CS2 O Trim", id) Then trmckt_CS2.value(0) = CS2_O_Trim(id) + 64
        If Get_Val("CS2 DO Trim", id) Then trmckt_CS2.value(1) = CS2_DO_Trim(id)
        If Get_Val("CS2 G Trim", id) Then trmckt_CS2.value(2) = CS2_G_Trim(id) + 32
        ' Selections are set again even when Range_Lists returned early, because a value may have
        ' changed on the device.
        cmp_CS2AccurateOCPLimit.set_initCurr(CS2_A_OCP(id))
        cmp_LightLoad.set_initCurr(0, LLMS(id))
        cmp_LightLoad.set_initCurr(1, LLM(id))
        cmp_LightLoad.set_initCurr(2, LLMH(id))
        If Get_Val("LLD", id) Then bx_LightLightDebounce.set_drop(0, LLD(id))
        If Get_Val("LLMD", id) Then
            For i = 0 To 4
                multichbx_DisableOutputs.setState(i, LLMD(i, id))
            Next
        End If
        If Get_Val("Constant Current Enable", id) Then sw_CCMEnable.Set_state(Constant_Current_E(id))
        If Get_Val("Load Line Enable", id) Then sw_LoadLineEnable.Set_state(Load_Line_E(id))
        If Get_Val("Load Line Val", id) Then bx_LoadLineValue.set_drop(0, Load_Line_Val(id))
        If Get_Val("Load Line SR", id) Then bx_LoadLineSlewRate.set_drop(0, Load_Line_SR(id))
        ' Timing entry 0 is "Immediately" (flag bit set); entry n is debounce code n - 1 (see F11).
        If Get_Val("CS2AOCP Flag", id) And Get_Val("CS2 A Debounce", id) Then
            ' Both Get_Val calls run even when the first fails, since And doesn't short-circuit;
            ' the popups are set only when both succeed.
            bx_CS2AccurateOCPFaultTimingAction.popup.set_drop(0, IIf(CS2AOCP_F(2, id) = 1, 0, CS2_A_Debounce(id) + 1))
            bx_CS2AccurateOCPFaultTimingAction.popup.set_drop(1, CS2AOCP_F(1, id))
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the lists whose amperes depend on the 60/120 mV range: the accurate OCP limit, the
    ''' light-load thresholds and the constant-current text.
    ''' </summary>
    Private Sub Range_Lists()
        Dim id As Integer = CInt(Me.Name)
        Dim i As Integer
        Dim OCPList(255), LLMList(7), LLMHList(3) As String

        ' With an unchanged range, the lists and their selections are left as they are.
        If List_Range = CS2_Nom(1, id) Then Exit Sub
        List_Range = CS2_Nom(1, id)
        ' Builds 256 OCP codes, 8 light-load thresholds and 4 hysteresis entries; the hysteresis
        ' texts are computed for the current LLM.
        For i = 0 To 255
            OCPList(i) = CS2OCP_Conversion(i, id)
        Next
        For i = 0 To 7
            LLMList(i) = LLM_Conversion(i, id)
        Next
        For i = 0 To 3
            LLMHList(i) = LLMH_Conversion(LLM(id), i, id)
        Next
        cmp_CS2AccurateOCPLimit.setDropdowns = OCPList
        cmp_CS2AccurateOCPLimit.set_initCurr(CS2_A_OCP(id))
        cmp_LightLoad.set_currVals(1, LLMList)
        cmp_LightLoad.set_initCurr(1, LLM(id))
        cmp_LightLoad.set_currVals(2, LLMHList)
        cmp_LightLoad.set_initCurr(2, LLMH(id))
        bx_ConstantCurrentMode.setTexts = New String() {bx_ConstantCurrentMode.setTexts(0), bx_ConstantCurrentMode.setTexts(1), CS2CCM_Conversion(CS2_A_OCP(id), id)}
    End Sub

    ''' <summary>
    ''' The range box (added in New): 0 is 0 to 60 mV and 1 is 0 to 120 mV.
    ''' </summary>
    Private Sub Range()
        ' The box index is written as the range and read back before the rebuild, so Range_Lists
        ' works from the value after the read-back.
        CS2_Nom(1, Me.Name) = bx_CS2Range.index(0)
        If Set_Val("CS2 Nom", Me.Name) = False Then Exit Sub
        ' Reading it back also sets the range in mV in CS2_Nom(0).
        If Get_Val("CS2 Nom", Me.Name) = False Then Exit Sub
        Range_Lists()
    End Sub
End Class

' Edits the OrFET settings of one unit, whose id is this form's Name read as an integer. Each
' control handler copies its selection into a shared array slot at that id, then calls Set_Val
' with the setting's name. Form_Setup works the other way: for each setting name it calls Get_Val
' and, when that returns True, pushes the stored value into the control. Form_Setup runs on Load
' and again on every activation, so the controls pick up values changed while the form was in the
' background.
Partial Public Class frm_OrFET

    Private Sub frm_OrFET_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        Call Label_Refresh(Me.Text)
        Selected_ID = CInt(Me.Name)
        Call Form_Setup()
    End Sub

    Private Sub frm_OrFET_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call Form_Setup()
    End Sub


#Region "Dual Box"
    Private Sub F11() Handles bx_CS2ReverseVoltageFlagTimingAction.boxChange1
        ' The first popup index goes to row 2 of Reverse_Voltage_F and the second to row 1.
        ' Form_Setup maps them back with the same crossing, so both places must change together.
        Reverse_Voltage_F(2, CInt(Me.Name)) = bx_CS2ReverseVoltageFlagTimingAction.popup.index(0)
        Call Set_Val("Reverse Voltage Flag", CInt(Me.Name))
    End Sub
    Private Sub F12() Handles bx_CS2ReverseVoltageFlagTimingAction.boxChange2
        Reverse_Voltage_F(1, CInt(Me.Name)) = bx_CS2ReverseVoltageFlagTimingAction.popup.index(1)
        Call Set_Val("Reverse Voltage Flag", CInt(Me.Name))
    End Sub
#End Region

#Region "Cmp"

    Private Sub EThreshold() Handles cmp_OrFETEnableThreshold.ocpEdited
        ' Stores the position in the four-entry list that Form_Setup builds, not the displayed
        ' conversion text.
        ORFET_E_Thresh(CInt(Me.Name)) = cmp_OrFETEnableThreshold.index
        Call Set_Val("ORFET E Thresh", CInt(Me.Name))
    End Sub

    Private Sub FThreshold() Handles cmp_ReverseVoltageThreshold.ocpEdited
        ' Stores a position, 0 to 7, in the eight-entry list built from FORFET_Conversion.
        ORFET_F_Thresh(CInt(Me.Name)) = cmp_ReverseVoltageThreshold.index
        Call Set_Val("ORFET F Thresh", CInt(Me.Name))
    End Sub
#End Region

#Region "Box"
    Private Sub OED() Handles bx_OrFETEnableDebounce.dropdownEdit
        ' The list holds only "0" and "1", so the position stored is the code itself.
        ORFET_E_Deb(CInt(Me.Name)) = bx_OrFETEnableDebounce.index(0)
        Call Set_Val("ORFET Enable Deb", CInt(Me.Name))
    End Sub

    Private Sub FastOrfet() Handles bx_OrFETFastDebounce.dropdownEdit
        ORFET_F_Deb(CInt(Me.Name)) = bx_OrFETFastDebounce.index(0)
        Call Set_Val("Fast ORFET Deb", CInt(Me.Name))
    End Sub

#End Region

#Region "Sw"

    Private Sub FastOrfetEnable(sender As Object, e As System.EventArgs) Handles sw_FastOrFETEnable.Click
        ' A switch state of 1 stores 0, and any other state stores 1. Form_Setup applies the same
        ' inversion when it shows the value.
        ORFET_F_E(CInt(Me.Name)) = IIf(sw_FastOrFETEnable.Get_State = 1, 0, 1)
        Call Set_Val("Fast ORFET Enable", CInt(Me.Name))
    End Sub

    Private Sub FastOrfet2(sender As Object, e As System.EventArgs) Handles sw_OrFETGateEnable.Click
        ORFET_G_E(CInt(Me.Name)) = IIf(sw_OrFETGateEnable.Get_State = 1, 0, 1)
        Call Set_Val("Gate ORFET Enable", CInt(Me.Name))
    End Sub

    Private Sub gatePol(sender As Object, e As System.EventArgs) Handles sw_GatePolarity.Click
        ' Polarity is stored as the switch state unchanged, unlike the two enable switches.
        Gate_Pol(CInt(Me.Name)) = sw_GatePolarity.Get_State
        Call Set_Val("Gate Pol", CInt(Me.Name))
    End Sub

#End Region


    Private Sub Exit_button1_Click(sender As System.Object, e As System.EventArgs) Handles btn_frm_OrFET_exit.Click
        ' The window is removed by its title, the same Text that Label_Refresh receives on
        ' activation.
        frm_Win_Navi.Del_Win(Me.Text)
        If frm_Main.ActiveMdiChild.Name <> Me.Name Then Me.Select()
        Me.Close()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' This extended style makes Windows paint the form and its child controls
            ' bottom-to-top with double buffering, which reduces flicker when many controls
            ' redraw.
            Const WS_EX_COMPOSITED As Integer = &H2000000

            Dim _cp As CreateParams = MyBase.CreateParams

            'Turn on WS_EX_COMPOSITED
            _cp.ExStyle = _cp.ExStyle Or WS_EX_COMPOSITED
            Return _cp
        End Get
    End Property


    ''' <summary>
    ''' Reads the OrFET settings and shows them. The threshold lists depend on the board, so they
    ''' are rebuilt from the conversions, but only when they change: refilling a list clears its
    ''' selection, and its handler would write that.
    ''' </summary>
    Public Sub Form_Setup()
        Dim id As Integer = CInt(Me.Name)
        Dim i As Integer
        ' These bounds give four and eight elements, matching the loops below.
        Dim EList(3), FList(7) As String
        For i = 0 To 3
            EList(i) = EORFET_Conversion(i, id)
        Next
        For i = 0 To 7
            FList(i) = FORFET_Conversion(i, id)
        Next
        ' SequenceEqual compares element by element, so a change in any single conversion text
        ' rebuilds the whole list.
        If Not EList.SequenceEqual(cmp_OrFETEnableThreshold.setDropdowns) Then cmp_OrFETEnableThreshold.setDropdowns = EList
        If Not FList.SequenceEqual(cmp_ReverseVoltageThreshold.setDropdowns) Then cmp_ReverseVoltageThreshold.setDropdowns = FList
        ' Both debounces are one-bit fields; the list shows the code.
        bx_OrFETEnableDebounce.set_dropVals(0, {"0", "1"})
        bx_OrFETFastDebounce.set_dropVals(0, {"0", "1"})

        ' A control is updated only when Get_Val returns True; otherwise it keeps whatever it
        ' showed before.
        If Get_Val("ORFET E Thresh", id) Then cmp_OrFETEnableThreshold.set_initCurr(ORFET_E_Thresh(id))
        If Get_Val("ORFET F Thresh", id) Then cmp_ReverseVoltageThreshold.set_initCurr(ORFET_F_Thresh(id))
        If Get_Val("ORFET Enable Deb", id) Then bx_OrFETEnableDebounce.set_drop(0, ORFET_E_Deb(id))
        If Get_Val("Fast ORFET Deb", id) Then bx_OrFETFastDebounce.set_drop(0, ORFET_F_Deb(id))
        ' The enable switches show the inverse of the stored bit, as their handlers store it.
        If Get_Val("Fast ORFET Enable", id) Then sw_FastOrFETEnable.Set_state(IIf(ORFET_F_E(id) = 0, 1, 0))
        If Get_Val("Gate ORFET Enable", id) Then sw_OrFETGateEnable.Set_state(IIf(ORFET_G_E(id) = 0, 1, 0))
        If Get_Val("Gate Pol", id) Then sw_GatePolarity.set_state(Gate_Pol(id))
        If Get_Val("Reverse Voltage Flag", id) Then
            ' Popup 0 shows row 2 and popup 1 shows row 1, matching the crossing in the handlers.
            bx_CS2ReverseVoltageFlagTimingAction.popup.set_drop(0, Reverse_Voltage_F(2, id))
            bx_CS2ReverseVoltageFlagTimingAction.popup.set_drop(1, Reverse_Voltage_F(1, id))
        End If
    End Sub
End Class

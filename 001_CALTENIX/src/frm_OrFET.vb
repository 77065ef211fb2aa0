Partial Public Class frm_OrFET

    Private Sub frm_OrFET_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        Call Label_Refresh(Me.Text)
        ' Me.Name holds the device number as text, and CInt throws if it is not numeric. Every
        ' handler below uses it to pick the device slot.
        Selected_ID = CInt(Me.Name)
        Call Form_Setup()
    End Sub

    Private Sub frm_OrFET_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call Form_Setup()
    End Sub


#Region "Dual Box"
    ''' <summary>
    ''' Popup entry 0 (Timing) goes to slot 2 of Reverse_Voltage_F; entry 1 (Action) goes to slot 1
    ''' in the next handler.
    ''' </summary>
    Private Sub F11() Handles bx_CS2ReverseVoltageFlagTimingAction.boxChange1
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
        ' Stores the dropdown position, not the voltage: index 0 is -384mV, index 3 is 0mV.
        ORFET_E_Thresh(CInt(Me.Name)) = cmp_OrFETEnableThreshold.index
        Call Set_Val("ORFET E Thresh", CInt(Me.Name))
    End Sub

    Private Sub FThreshold() Handles cmp_ReverseVoltageThreshold.ocpEdited
        ORFET_F_Thresh(CInt(Me.Name)) = cmp_ReverseVoltageThreshold.index
        Call Set_Val("ORFET F Thresh", CInt(Me.Name))
    End Sub
#End Region

#Region "Box"
    Private Sub OED() Handles bx_OrFETEnableDebounce.dropdownEdit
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
        ' Stores the inverse of the switch state: state 1 gives 0, any other state gives 1. Gate
        ' polarity below stores its state unchanged.
        ORFET_F_E(CInt(Me.Name)) = IIf(sw_FastOrFETEnable.Get_State = 1, 0, 1)
        Call Set_Val("Fast ORFET Enable", CInt(Me.Name))
    End Sub

    Private Sub FastOrfet2(sender As Object, e As System.EventArgs) Handles sw_OrFETGateEnable.Click
        ORFET_G_E(CInt(Me.Name)) = IIf(sw_OrFETGateEnable.Get_State = 1, 0, 1)
        Call Set_Val("Gate ORFET Enable", CInt(Me.Name))
    End Sub

    Private Sub gatePol(sender As Object, e As System.EventArgs) Handles sw_GatePolarity.Click
        Gate_Pol(CInt(Me.Name)) = sw_GatePolarity.Get_State
        Call Set_Val("Gate Pol", CInt(Me.Name))
    End Sub

#End Region


    Private Sub Exit_button1_Click(sender As System.Object, e As System.EventArgs) Handles btn_frm_OrFET_exit.Click
        frm_Win_Navi.Del_Win(Me.Text)
        If frm_Main.ActiveMdiChild.Name <> Me.Name Then Me.Select()
        Me.Close()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Composited painting double-buffers the form with all its children, so the
            ' transparent diagram controls repaint without flicker.
            Const WS_EX_COMPOSITED As Integer = &H2000000

            Dim _cp As CreateParams = MyBase.CreateParams

            'Turn on WS_EX_COMPOSITED
            _cp.ExStyle = _cp.ExStyle Or WS_EX_COMPOSITED
            Return _cp
        End Get
    End Property


    ' SKELETON: declarations only; a later issue writes the behaviour.
    Public Sub Form_Setup()
    End Sub
End Class

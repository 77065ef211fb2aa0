''' <summary>
''' Flag Settings of one device: the ACSNS flag (0x0D), the VDD/VCORE flags and PSRE (0x0E), the
''' flag disables (0x0F) and flag shutdown (0x34[7]), in the pattern of frm_OrFET.
''' </summary>
Partial Public Class frm_Flags

    Private Sub frm_Flags_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        Call Label_Refresh(Me.Text)
        Selected_ID = CInt(Me.Name)
        Call Form_Setup()
    End Sub

    Private Sub frm_Flags_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call Form_Setup()
    End Sub

    Public Sub Form_Setup()
        Dim id As Integer = CInt(Me.Name)
        Dim k As Integer
        If Get_Val("ACSNS Flag", id) Then
            bx_ACSNSFlagTimingAction.popup.set_drop(0, ACSNS_F(2, id))
            bx_ACSNSFlagTimingAction.popup.set_drop(1, ACSNS_F(1, id))
        End If
        If Get_Val("PSRE", id) Then bx_PSRE.set_drop(0, PSRE(id))
        If Get_Val("VDDVCORE Flag", id) Then
            For k = 0 To 2
                multichbx_VDDVCORE.setState(k, VDDVCORE_F(k, id))
            Next
        End If
        ' Flag_SD and Disable_F are Boolean: True shows as a ticked box.
        If Get_Val("Flag SD", id) Then multichbx_FlagSD.setState(0, IIf(Flag_SD(id), 1, 0))
        If Get_Val("Disable F", id) Then
            For k = 0 To 7
                multichbx_DisableF.setState(k, IIf(Disable_F(k, id), 1, 0))
            Next
        End If
    End Sub

#Region "Dual Box"
    ''' <summary>
    ''' Popup entry 0 (Timing) goes to slot 2 of ACSNS_F; entry 1 (Action) goes to slot 1.
    ''' </summary>
    Private Sub F11() Handles bx_ACSNSFlagTimingAction.boxChange1
        ACSNS_F(2, CInt(Me.Name)) = bx_ACSNSFlagTimingAction.popup.index(0)
        Call Set_Val("ACSNS Flag", CInt(Me.Name))
    End Sub
    Private Sub F12() Handles bx_ACSNSFlagTimingAction.boxChange2
        ACSNS_F(1, CInt(Me.Name)) = bx_ACSNSFlagTimingAction.popup.index(1)
        Call Set_Val("ACSNS Flag", CInt(Me.Name))
    End Sub
#End Region

    Private Sub PSRE_Edit() Handles bx_PSRE.dropdownEdit
        PSRE(CInt(Me.Name)) = bx_PSRE.index(0)
        Call Set_Val("PSRE", CInt(Me.Name))
    End Sub

#Region "Checks"
    ' s is the box that changed; only that one is copied before the write.
    Private Sub VDDVCORE(sender As Object, e As System.EventArgs) Handles multichbx_VDDVCORE.checkStateChanged
        VDDVCORE_F(multichbx_VDDVCORE.s, CInt(Me.Name)) = multichbx_VDDVCORE.getState(multichbx_VDDVCORE.s)
        Call Set_Val("VDDVCORE Flag", CInt(Me.Name))
    End Sub

    Private Sub FlagSD(sender As Object, e As System.EventArgs) Handles multichbx_FlagSD.checkStateChanged
        Flag_SD(CInt(Me.Name)) = multichbx_FlagSD.getState(0)
        Call Set_Val("Flag SD", CInt(Me.Name))
    End Sub

    Private Sub DisableF(sender As Object, e As System.EventArgs) Handles multichbx_DisableF.checkStateChanged
        Disable_F(multichbx_DisableF.s, CInt(Me.Name)) = multichbx_DisableF.getState(multichbx_DisableF.s)
        Call Set_Val("Disable F", CInt(Me.Name))
    End Sub
#End Region

    Private Sub Exit_button1_Click(sender As System.Object, e As System.EventArgs) Handles btn_frm_Flags_exit.Click
        frm_Win_Navi.Del_Win(Me.Text)
        If frm_Main.ActiveMdiChild.Name <> Me.Name Then Me.Select()
        Me.Close()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' WS_EX_COMPOSITED paints the form and its children double-buffered.
            Const WS_EX_COMPOSITED As Integer = &H2000000
            Dim _cp As CreateParams = MyBase.CreateParams
            _cp.ExStyle = _cp.ExStyle Or WS_EX_COMPOSITED
            Return _cp
        End Get
    End Property
End Class

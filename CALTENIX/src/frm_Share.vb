''' <summary>
''' Share Bus Settings of one device (0x29, 0x2A and the share flag in 0x0D), in the pattern of
''' frm_OrFET: each control stores its value in the device's slot and writes it at once.
''' </summary>
Partial Public Class frm_Share

    ''' <summary>
    ''' Activation re-reads every share setting into the boxes, so the window shows the device's
    ''' current values each time it regains focus, and Selected_ID is set to this device's index.
    ''' </summary>
    Private Sub frm_Share_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        Call Label_Refresh(Me.Text)
        Selected_ID = CInt(Me.Name)
        Call Form_Setup()
    End Sub

    ''' <summary>
    ''' Load is followed by the first Activated, so on first showing Form_Setup runs twice and the
    ''' reads are repeated.
    ''' </summary>
    Private Sub frm_Share_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call Form_Setup()
    End Sub

    Public Sub Form_Setup()
        Dim id As Integer = CInt(Me.Name)
        ' Each box is set only when its read succeeds; after a failed Get_Val the box keeps
        ' whatever it showed before.
        If Get_Val("Share Sense", id) Then bx_ShareSense.set_drop(0, Share_Sense(id))
        If Get_Val("Share Type", id) Then bx_ShareType.set_drop(0, Share_Type(id))
        If Get_Val("Share Gain", id) Then bx_ShareGain.set_drop(0, Share_Gain(id))
        If Get_Val("Share MSD", id) Then bx_ShareMSD.set_drop(0, Share_MSD(id))
        If Get_Val("Share PS", id) Then bx_SharePS.set_drop(0, Share_PS(id))
        ' One read of the flag fills both popup entries.
        If Get_Val("Share Flag", id) Then
            bx_ShareFlagTimingAction.popup.set_drop(0, Share_F(2, id))
            bx_ShareFlagTimingAction.popup.set_drop(1, Share_F(1, id))
        End If
    End Sub

#Region "Dual Box"
    ''' <summary>
    ''' Popup entry 0 (Timing) goes to slot 2 of Share_F; entry 1 (Action) goes to slot 1.
    ''' </summary>
    Private Sub F11() Handles bx_ShareFlagTimingAction.boxChange1
        ' Either entry change writes the whole "Share Flag", so the other entry's slot value, as
        ' last read by Form_Setup or set by the other handler, goes out with it.
        Share_F(2, CInt(Me.Name)) = bx_ShareFlagTimingAction.popup.index(0)
        Call Set_Val("Share Flag", CInt(Me.Name))
    End Sub
    Private Sub F12() Handles bx_ShareFlagTimingAction.boxChange2
        Share_F(1, CInt(Me.Name)) = bx_ShareFlagTimingAction.popup.index(1)
        Call Set_Val("Share Flag", CInt(Me.Name))
    End Sub
#End Region

#Region "Box"
    ''' <summary>
    ''' The dropdown index goes into the slot unchanged, and Set_Val then writes that slot; the next
    ''' activation reads it back through Form_Setup.
    ''' </summary>
    Private Sub Sense() Handles bx_ShareSense.dropdownEdit
        Share_Sense(CInt(Me.Name)) = bx_ShareSense.index(0)
        Call Set_Val("Share Sense", CInt(Me.Name))
    End Sub

    Private Sub [Type]() Handles bx_ShareType.dropdownEdit
        Share_Type(CInt(Me.Name)) = bx_ShareType.index(0)
        Call Set_Val("Share Type", CInt(Me.Name))
    End Sub

    Private Sub Gain() Handles bx_ShareGain.dropdownEdit
        Share_Gain(CInt(Me.Name)) = bx_ShareGain.index(0)
        Call Set_Val("Share Gain", CInt(Me.Name))
    End Sub

    Private Sub MSD() Handles bx_ShareMSD.dropdownEdit
        Share_MSD(CInt(Me.Name)) = bx_ShareMSD.index(0)
        Call Set_Val("Share MSD", CInt(Me.Name))
    End Sub

    Private Sub PS() Handles bx_SharePS.dropdownEdit
        Share_PS(CInt(Me.Name)) = bx_SharePS.index(0)
        Call Set_Val("Share PS", CInt(Me.Name))
    End Sub
#End Region

    ''' <summary>
    ''' The window leaves the navigation menu, keyed by Me.Text, before it closes; when another MDI
    ''' child is active, this one is selected first.
    ''' </summary>
    Private Sub Exit_button1_Click(sender As System.Object, e As System.EventArgs) Handles btn_frm_Share_exit.Click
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

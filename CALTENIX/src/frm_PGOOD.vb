''' <summary>
''' Mirrors one board's power-good settings into the form's controls and writes user edits back.
''' Form_Setup runs on load and on every activation, and it pushes each setting to its control only
''' when Get_Val for that setting returns true. Values come from arrays keyed by this form's Name.
''' Each edit handler first updates the same array slot, then calls Set_Val with the matching
''' setting string, so those strings must match in both directions. Pin values are stored inverted
''' relative to switch states.
''' </summary>
Public Class frm_PGOOD

    Private Sub frm_PGOOD_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        '%This Sub starts a Setup every time the Window is activated, this is done to
        'ensure, that with every new Open-Board Information the Components on this Form get a Re-Setup.
        Label_Refresh(Me.Text)
        Selected_ID = Me.Name
        Form_Setup()

    End Sub

    Private Sub frm_PGOOD_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Form_Setup()
       
    End Sub
    Public Sub Form_Setup()

        ' The label order fixes the stored debounce index: 0 is 350 ms, 1 is 150 ms, 2 is 550 ms,
        ' 3 is 0 ms.
        bx_PGD.set_dropVals(0, {"350 ms", "150 ms", "550 ms", "0 ms"})
        bx_ACD.set_dropVals(0, {"350 ms", "150 ms", "550 ms", "0 ms"})

        '% Sets the pin_things with their right values, in case, that the board isn't opened first.
        If Get_Val("PGOOD1 IP", Me.Name) Then


            For i As Integer = 0 To PGOOD1_IP.GetUpperBound(0)

                Dim Val As Integer = PGOOD1_IP(i, Me.Name)
                ' A stored 0 sets switch state 1, and any other value sets state 0.
                Dim dummy0 As Integer = IIf(Val = 0, 1, 0)

                orgate_PGOOD1.SetSwitchState(i, dummy0)

            Next

        End If

        If Get_Val("PGOOD2 IP", Me.Name) Then


            For i As Integer = 0 To PGOOD2_IP.GetUpperBound(0)

                Dim Val As Integer = PGOOD2_IP(i, Me.Name)
                Dim dummy0 As Integer = IIf(Val = 0, 1, 0)

                ' PGOOD2 entries map to switches five positions further along the gate, so entry 0
                ' drives switch 5 and entry 2 drives switch 7.
                orgate_PGOOD2.SetSwitchState(i + 5, dummy0)

            Next

        End If

        If Get_Val("PGOOD1 Deb", Me.Name) Then

            bx_PGD.set_drop(0, PGOOD1_Deb(Me.Name))

        End If

        If Get_Val("PGOOD2 Deb", Me.Name) Then

            bx_ACD.set_drop(0, PGOOD2_Deb(Me.Name))

        End If

        If Get_Val("PGood Neglect", Me.Name) Then

            ' Setting CheckState raises CheckedChanged when the checked value differs, which runs
            ' the handler below and calls Set_Val.
            chkbx_PGN.CheckState = IIf(PGN(Me.Name) = 1, CheckState.Checked, CheckState.Unchecked)

        End If


    End Sub
    Private Sub UpdateValPGOOD1() Handles orgate_PGOOD1.OrGateClicked

        Dim val_set As Boolean = False

        For ID As Integer = 0 To 7

            ' This reverses the setup mapping: switch state 0 stores 1, and any other state stores
            ' 0.
            PGOOD1_IP(ID, Me.Name) = IIf(orgate_PGOOD1.Get_SW(ID).Get_State = 0, 1, 0)

        Next

        val_set = Set_Val("PGOOD1 IP", Me.Name)


    End Sub
    Private Sub UpdateValPGOOD2() Handles orgate_PGOOD2.OrGateClicked

        Dim val_set As Boolean = False

        For ID As Integer = 0 To 7

            ' Entries 0 through 7 read switches 5 through 12, using the same offset as setup.
            PGOOD2_IP(ID, Me.Name) = IIf(orgate_PGOOD2.Get_SW(ID + 5).Get_State = 0, 1, 0)

        Next

        val_set = Set_Val("PGOOD2 IP", Me.Name)


    End Sub
    Private Sub PGOOD1_TrimChange() Handles bx_PGD.dropdownEdit

        ' The dropdown position is stored, not milliseconds, so choosing "550 ms" stores 2.
        PGOOD1_Deb(Me.Name) = bx_PGD.index(0)
        Dim val_change As Boolean = False

        val_change = Set_Val("PGOOD1 Deb", Me.Name)

    End Sub
    Private Sub PGOOD2_TrimChange() Handles bx_ACD.dropdownEdit

        PGOOD2_Deb(Me.Name) = bx_ACD.index(0)
        Dim val_change As Boolean = False

        val_change = Set_Val("PGOOD2 Deb", Me.Name)

    End Sub

   
    Private Sub PGOOD2_Neg_CheckedChanged_1(sender As Object, e As EventArgs) Handles chkbx_PGN.CheckedChanged
        ' Checked stores 1 and unchecked stores 0, the encoding Form_Setup reads back.
        PGN(Me.Name) = IIf(chkbx_PGN.Checked, 1, 0)

        ' > Refreshes Value on Board
        Dim val_changed As Boolean = Set_Val("PGood Neglect", Me.Name)
    End Sub
    Private Sub Exit_button1_Click(sender As System.Object, e As System.EventArgs) Handles btn_frm_PGOOD_exit.Click
        '%This Sub closes the actual Form. All important Information is stored
        'inside of the arrays.

        frm_Win_Navi.Del_Win(Me.Text)

        If Not frm_Main.ActiveMdiChild.Name = Me.Name Then
            Me.Select()
        End If

        Me.Close()

    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds one extended-style bit with Or, so every style bit the base class already set
            ' is kept.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class

''' <summary>
''' Lets the user set a 0 to 127 HFADC trim on the chip, switch its HFADC test mode on or off, and
''' watch the HFADC reading and test-mode status. Activation shows the stored trim and starts
''' Timer1, which reads both values on each tick. Picking an index writes it as the trim.
''' </summary>
Public Class frm_Secret

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        frm_Win_Navi.Del_Win(Me.Text)
        If frm_Main.ActiveMdiChild.Name <> Me.Name Then Me.Select()
        Me.Close()
    End Sub

    Private Sub frm_Secret_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Label_Refresh(Me.Text)
        Selected_ID = Me.Name
        ' Setting Text selects the matching item, so a changed index also raises
        ' cmb_SelectedIndexChanged and writes the trim back.
        cmb.Text = cmb.Items(HFADCTrim(Me.Name))
        Timer1.Enabled = True
    End Sub

    Private Sub frm_Secret_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        If Other_Window = True Then Timer1.Enabled = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Set_Val("Test Mode HFADC unlock", Me.Name)
        Get_Val("HFADCTRIM", Me.Name)
        cmb.Text = cmb.Items(HFADCTrim(Me.Name))
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Set_Val("Test Mode HFADC lock", Me.Name)
    End Sub

    Private Sub frm_Secret_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmb.Items.Clear()
        ' Each item is its own index, so SelectedIndex equals the trim value.
        For i = 0 To 127
            cmb.Items.Insert(i, i)
        Next
    End Sub

    Private Sub cmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb.SelectedIndexChanged
        ' The trim is stored in HFADCTrim before Set_Val, which takes only the register name and
        ' form.
        HFADCTrim(Me.Name) = cmb.SelectedIndex

        Set_Val("HFADCTRIM", Me.Name)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Get_Val("HFADCVal", Me.Name)
        lbl.Text = HFADCVal(Me.Name)

        Get_Val("Testmodestatus", Me.Name)
        ' Only a status of 1 counts as test mode; any other value shows normal operation.
        lbl2.Text = IIf(Testmodestatus(Me.Name) = 1, "In Test Mode", "In Normal Operation")
    End Sub
End Class

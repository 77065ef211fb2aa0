Public Class frm_Spy

    Private Sub frm_Spy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        'Startup in non-paused mode
        Spy_Pause = False
        Button1.Text = "Pause"

        'Setup Gui features
        Button1.Visible = False

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Toggle update flag and button text
        Spy_Pause = IIf(Spy_Pause = True, False, True)
        Button1.Text = IIf(Button1.Text = "Pause", "Start", "Pause")
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Clear List
        lv.Items.Clear()
    End Sub

    Private Sub ckbx_Read_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbx_Read.CheckedChanged
        'Enable/Disable user control of update
        If ckbx_Read.Checked = True Then
            Button1.Visible = True
        Else
            Button1.Visible = False
        End If

        'Ensure that updates resume
        Spy_Pause = False
        Button1.Text = "Pause"

    End Sub
End Class

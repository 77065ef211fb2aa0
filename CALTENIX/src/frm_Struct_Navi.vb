''' <summary>
''' A navigation form whose three labels act as links: clicking one calls Open_Window with "Setup",
''' "Monitor" or "Registers" and the shared Global_ID, while shared hover handlers recolour them.
''' </summary>
Public Class frm_Struct_Navi

    Private Sub frm_Struct_Navi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub


    Private Sub lbl_setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_setup.Click
        Call Open_Window("Setup", Global_ID)
    End Sub

    Private Sub lbl_monitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_monitor.Click
        Call Open_Window("Monitor", Global_ID)
    End Sub

    Private Sub lbl_regaccess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_regaccess.Click
        Call Open_Window("Registers", Global_ID)
    End Sub

    Private Sub lbl_mouseEnterHandler(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_setup.MouseEnter, lbl_regaccess.MouseEnter, lbl_monitor.MouseEnter
        ' Shared by all three labels; sender is typed Object, so ForeColor is set by late binding
        ' on whichever label was entered.
        sender.ForeColor = SystemColors.HotTrack
    End Sub

    Private Sub lbl_mouseLeaveHandler(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_setup.MouseLeave, lbl_regaccess.MouseLeave, lbl_monitor.MouseLeave
        ' Leaving always sets white, whatever colour the label started with.
        sender.ForeColor = Color.White
    End Sub

    Private Sub lbl_flags_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class

''' <summary>
''' The device scan window, shown after the splash and by the link panel's Scan button. It shows
''' "Scanning ..." while md_Aardvark_ADI finds the adapters and chips, falls back to Simulation Mode
''' when there are none, loads each device's board values and trim lock state, then hands the
''' result to the link panel and closes.
''' </summary>
Public Class frm_Devices

    Private Sub frm_Devices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dev_scan = True
        frm_Link.frm_Link_Setup()
        ' The scan runs on the first tick, so the window and "Scanning ..." are painted first.
        tmr_Scan.Enabled = True
    End Sub

    Private Sub tmr_Scan_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_Scan.Tick
        Dim id As Integer
        tmr_Scan.Enabled = False

        Scan_Devices()
        If Simulation_Mode Then Sim_Reg()

        For id = 0 To Num_Dev - 1
            Load_Board_EEPROM(id)
            Unlock_Test(id)
        Next
        frm_Link.btn_Unlock.BackgroundImage = frm_Main.imlst_Unlock.Images(IIf(Unlock(0), 1, 0))

        first_dev_scan = False
        dev_scan = False
        frm_Link.frm_Link_Setup()
        Me.Close()
    End Sub
End Class

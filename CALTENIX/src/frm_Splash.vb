''' <summary>
''' Shows the assembly name and loads the register map, then lets a timer cycle through three status
''' messages before laying out the startup GUI, opening the devices form and closing itself. The
''' counter i selects each tick's message.
''' </summary>
Public Class frm_Splash
    Dim i As Integer

    Private Sub frm_Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Setup Gui
        lbl_Name.Text = My.Application.Info.AssemblyName
        tmr_Splash.Enabled = True
        ' Starting at zero makes the first tick show the product description.
        i = 0

        'Load In Latest Reg Map
        Load_Reg_Map()


    End Sub


    Private Sub tmr_Splash_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr_Splash.Tick

        'Update Splash Screen Text
        Select Case i
            Case 0
                lbl_update.Text = "Digital Controller for Isolated Power Supply Applications"
            Case 1
                lbl_update.Text = My.Application.Info.Copyright
            Case 2
                lbl_update.Text = "Version : " & Str(My.Application.Info.Version.Major) & "." & Str(My.Application.Info.Version.Minor) & "." & Str(My.Application.Info.Version.Build)
            Case 3
                ' Stopping the timer first keeps a later tick from running this hand-off twice.
                tmr_Splash.Enabled = False


                'Setup GUI
                md_GUI_Enviornment.GUI_Layout("Startup")
                frm_Devices.Show()
                Me.Close()

        End Select

        i = i + 1
    End Sub


End Class

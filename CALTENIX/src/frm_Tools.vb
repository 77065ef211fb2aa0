' Tool panel form whose buttons save and load board and register settings, write a hex file, open
' the EEPROM, checksum and other windows, and send fixed I2C writes through the Aardvark API
' imported here. The file handlers share two dialog components, SaveBoard and LoadBoard,
' reconfiguring one before each ShowDialog and then passing the chosen path with Selected_ID to
' md_Load_Save. The test buttons and window openers work on Global_ID through Set_Val, Open_Window
' and aa_i2c_write instead. No dialog result is checked, so an empty FileName serves as the sign
' that the user cancelled.
Imports TotalPhase.AardvarkApi

Public Class frm_Tools

    ''' <summary>
    ''' Each MouseEnter handler sets its button's tooltip text again on every hover; the text is
    ''' never set anywhere else in this form.
    ''' </summary>
    Private Sub btn_SaveReg_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btn_SaveReg.MouseEnter
        ToolTip1.SetToolTip(btn_SaveReg, "Save Register settings from CALTENIX to a '.46r' file")
    End Sub

    Private Sub btn_LoadReg_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btn_LoadReg.MouseEnter
        ToolTip1.SetToolTip(btn_LoadReg, "Load Register settings from a '.46r' file to CALTENIX")
    End Sub
    Private Sub btn_SaveBoard_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btn_SaveBoard.MouseEnter
        ToolTip1.SetToolTip(btn_SaveBoard, "Save Board Settings")
    End Sub
    Private Sub btn_LoadBoard_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btn_LoadBoard.MouseEnter
        ToolTip1.SetToolTip(btn_LoadBoard, "Load Board Settings")
    End Sub
    Private Sub btn_Factory_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btn_Factory.MouseEnter
        ToolTip1.SetToolTip(btn_Factory, "Load Factory Trim Values")
    End Sub
    Private Sub btn_LoadGUI_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btn_LoadGUI.MouseEnter
        ToolTip1.SetToolTip(btn_LoadGUI, "Load GUI Settings")
    End Sub
    Private Sub btn_HexGen_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btn_HexGen.MouseEnter
        ToolTip1.SetToolTip(btn_HexGen, "Generate a Hex File of the Register and Board Settings")
    End Sub
    Private Sub btn_EEPROM_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btn_EEPROM.MouseEnter
        ToolTip1.SetToolTip(btn_EEPROM, "EEPROM Access")
    End Sub
    Private Sub btn_CRC_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btn_CRC.MouseEnter
        ToolTip1.SetToolTip(btn_CRC, "Checksum")
    End Sub
    ''' <summary>
    ''' SaveBoard is also reused by the register and hex handlers, so every property they change is
    ''' set again here.
    ''' </summary>
    Private Sub btn_SaveBoard_Click(sender As System.Object, e As System.EventArgs) Handles btn_SaveBoard.Click
        Dim name As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        SaveBoard.InitialDirectory = name & "\DortaTor Inc\CALTENIX\Board Settings"
        ' Clearing FileName first means a cancelled dialog leaves it empty, which the check below
        ' uses to skip the save.
        SaveBoard.FileName = ""
        SaveBoard.Filter = "Board Setup File |*.46b"
        SaveBoard.FilterIndex = 1
        SaveBoard.OverwritePrompt = True
        SaveBoard.ShowDialog()


        Dim save_file = SaveBoard.FileName
        If save_file <> "" Then md_Load_Save.Save_Board(save_file, Selected_ID)

    End Sub

    ''' <summary>
    ''' LoadBoard is shared with the register loader, so its directory, name and filter are reset on
    ''' each click.
    ''' </summary>
    Private Sub btn_LoadBoard_Click(sender As System.Object, e As System.EventArgs) Handles btn_LoadBoard.Click

        Dim name As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        LoadBoard.InitialDirectory = name & "\DortaTor Inc\CALTENIX\Board Settings"
        LoadBoard.FileName = ""
        LoadBoard.Filter = "Board Setup File |*.46b"
        LoadBoard.ShowDialog()
        ' The label shows the picked name, or becomes empty after a cancel because SafeFileName is
        ' then empty too.
        lblbf.Text = LoadBoard.SafeFileName
        Dim load_file = LoadBoard.FileName
        If load_file <> "" Then md_Load_Save.Load_Board(load_file, Selected_ID)

    End Sub

    Private Sub btn_SaveReg_Click(sender As System.Object, e As System.EventArgs) Handles btn_SaveReg.Click
        Dim name As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        SaveBoard.InitialDirectory = name & "\DortaTor Inc\CALTENIX\Register Settings"
        SaveBoard.FileName = ""
        SaveBoard.Filter = "Register Setup File |*.46r"
        SaveBoard.FilterIndex = 1
        SaveBoard.OverwritePrompt = True
        SaveBoard.ShowDialog()

        Dim save_file = SaveBoard.FileName
        If save_file <> "" Then md_Load_Save.Save_Reg(save_file, Selected_ID)

    End Sub

    ''' <summary>
    ''' The chosen path, Selected_ID and the state of the ckbx_TV checkbox all go to Load_Reg.
    ''' </summary>
    Private Sub btn_LoadReg_Click(sender As System.Object, e As System.EventArgs) Handles btn_LoadReg.Click
        Dim name As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        LoadBoard.InitialDirectory = name & "\DortaTor Inc\CALTENIX\Register Settings"
        LoadBoard.FileName = ""
        LoadBoard.Filter = "Register Setup File |*.46r"
        LoadBoard.ShowDialog()
        lblrf.Text = LoadBoard.SafeFileName
        Dim load_file = LoadBoard.FileName
        If load_file <> "" Then md_Load_Save.Load_Reg(load_file, Selected_ID, ckbx_TV.Checked)
        ' These three Set_Val calls run whether or not a file was chosen, since they sit outside
        ' the If.
        Set_Val("Go F", Selected_ID)
        Set_Val("Go V", Selected_ID)
        Set_Val("Go PWM", Selected_ID)

    End Sub


    Private Sub frm_Tools_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The form's height is fixed when it loads, overriding whatever height the designer set.
        Me.Height = 95
    End Sub

    Private Sub btn_Update_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btn_Update.MouseEnter
        ToolTip1.SetToolTip(btn_Update, "Connect to www.vendor.example to check for updates for the GUI")
    End Sub

    Private Sub btn_Update_Click(sender As System.Object, e As System.EventArgs) Handles btn_Update.Click
        ' Process.Start with a web address opens it in the system's default browser.
        Process.Start("http://www.vendor.example/en/power-management/digital-power-management/PRIRORIO1043/products/evaluation-kits/CU_eb_PRIRORIO1043_software/resources/fca.html")

    End Sub

    Private Sub btn_RG_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btn_RG.MouseEnter
        ToolTip1.SetToolTip(btn_RG, "Open GUI Reference Guide for help")
    End Sub

    Private Sub btn_RG_Click(sender As System.Object, e As System.EventArgs) Handles btn_RG.Click
        ' Opens the reference guide PDF from the program's startup folder with whatever
        ' application is registered for PDF files.
        System.Diagnostics.Process.Start(Application.StartupPath & "\BELNEVIO Reference Guide.pdf")
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The buffer has 16 bytes, but each write below sends only its first 2 or 3 bytes, as set
        ' by the count argument.
        Dim x(0 To 15) As Byte

        'Set Microcode Current LSB
        x(0) = &HF0 : x(1) = &H46 : x(2) = &H10
        ' The first argument, Device_Address(Global_ID, 0), is passed as the adapter handle, &H50
        ' is the 7-bit slave address and the flags are 0. The three writes then go out in a fixed
        ' order.
        aa_i2c_write(Device_Address(Global_ID, 0), &H50, 0, 3, x)
        x(0) = &HF0 : x(1) = &H1 : x(2) = &H0
        aa_i2c_write(Device_Address(Global_ID, 0), &H50, 0, 3, x)
        ' Only two bytes are sent here, so the stale x(2) from the previous write is ignored.
        x(0) = &HE0 : x(1) = &H4
        aa_i2c_write(Device_Address(Global_ID, 0), &H50, 0, 2, x)

        'Set Microcode Current LSB
        x(0) = &HF0 : x(1) = &H46 : x(2) = &H10
        ' This repeats the same three-write sequence at slave address &H57. Only the last write
        ' differs, sending &H6 where the first sequence sent &H4.
        aa_i2c_write(Device_Address(Global_ID, 0), &H57, 0, 3, x)
        x(0) = &HF0 : x(1) = &H1 : x(2) = &H0
        aa_i2c_write(Device_Address(Global_ID, 0), &H57, 0, 3, x)
        x(0) = &HE0 : x(1) = &H6
        aa_i2c_write(Device_Address(Global_ID, 0), &H57, 0, 2, x)


    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' The test buttons act on Global_ID rather than the Selected_ID used by the file handlers.
        Set_Val("Test Mode 30mv", Global_ID)
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Set_Val("PWD", Global_ID)
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Open_Window("Secret", Global_ID)
    End Sub

    Private Sub btn_Factory_Click(sender As System.Object, e As System.EventArgs) Handles btn_Factory.Click
        '========================================================================
        'Loading Factory Trim Values Code
        '========================================================================

        '1a Read in Factory Trim Values
        Re_Load_Reg(Selected_ID, "Read")

        '1b Write Trim Values to Register Tree

        Set_Val("Factory", Selected_ID)

        ' The Write pass runs after Set_Val("Factory"), so it comes after the values that call
        ' sets.
        Re_Load_Reg(Selected_ID, "Write")

    End Sub

    Private Sub btn_EEPROM_Click(sender As System.Object, e As System.EventArgs) Handles btn_EEPROM.Click
        Open_Window("EEPROM", Global_ID)
    End Sub

    Private Sub btn_HexGen_Click(sender As System.Object, e As System.EventArgs) Handles btn_HexGen.Click
        ' Unlike the other saves, the hex file dialog starts under the program's startup folder
        ' instead of My Documents.
        SaveBoard.InitialDirectory = Application.StartupPath & "\Register Settings"
        SaveBoard.FileName = ""
        SaveBoard.Filter = "Hex File |*.hex"
        SaveBoard.FilterIndex = 1
        SaveBoard.OverwritePrompt = True
        SaveBoard.ShowDialog()

        Dim save_file = SaveBoard.FileName
        ' As with the other saves, a cancel leaves FileName empty and skips Save_Hex.
        If save_file <> "" Then md_Load_Save.Save_Hex(save_file, Selected_ID)
    End Sub

    Private Sub btn_CRC_Click(sender As System.Object, e As System.EventArgs) Handles btn_CRC.Click
        Open_Window("Checksum", Global_ID)
    End Sub
End Class

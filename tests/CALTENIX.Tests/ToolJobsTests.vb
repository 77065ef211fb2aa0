Imports CALTENIX
Imports CALTENIX.My

' The tool strip and link panel jobs, with the stand-in's chip and in Simulation Mode: register,
' board and hex files, factory trims, the EEPROM, Checksum and HF ADC trim windows, programming
' the EEPROM; then the file parsing and checksum rules.
Public Class ToolJobsTests
    Inherits ProgramRun
    ''' <summary>
    ''' Each looping test passes these to Rescan in turn, so every job runs twice. The empty string
    ''' is the pass in which the Checksum window shows a Simulation Mode text instead of a hex
    ''' count.
    ''' </summary>
    Private Shared ReadOnly Modes As String() = {"50", ""}

    ''' <summary>
    ''' Reads bits hi down to lo of a register on device 0 through I2C with "R". Asserting the True
    ''' result makes a failed transfer fail the test instead of returning whatever x held. The
    ''' defaults take the whole byte. Callers pass 15, 0 for the field at F0h and 6, 0 for the 7-bit
    ''' trim at D5h.
    ''' </summary>
    Private Shared Function Field(ByVal regadd As Integer, Optional ByVal hi As Integer = 7, Optional ByVal lo As Integer = 0) As Integer
        Dim x As Integer
        Assert.True(I2C(0, regadd, "R", hi, lo, x))
        Return x
    End Function

    ''' <summary>
    ''' Writes a whole byte with "W". As in Field, an I2C call that returns False fails the test at
    ''' once.
    ''' </summary>
    Private Shared Sub Poke(ByVal regadd As Integer, ByVal value As Integer)
        Assert.True(I2C(0, regadd, "W", 7, 0, value))
    End Sub

    ''' <summary>
    ''' All test files share one folder under the temp path. CreateDirectory does nothing when the
    ''' folder exists, and the fixed file names mean each run overwrites the last file.
    ''' </summary>
    Private Shared Function TempFile(ByVal name As String) As String
        Dim d As String = IO.Path.Combine(IO.Path.GetTempPath(), "caltenix-tools")
        IO.Directory.CreateDirectory(d)
        Return IO.Path.Combine(d, name)
    End Function

    ''' <summary>
    ''' Takes the newest MDI child of the given type, which is the window the preceding button click
    ''' opened. Last throws if none is open, failing the test there.
    ''' </summary>
    Private Shared Function Window(Of T As Form)() As T
        Return MyProject.Forms.frm_Main.MdiChildren.OfType(Of T)().Last()
    End Function

    ' Answers each message box the program puts up with the button named so, as a user would.
    Private Shared Function Answering(ByVal ParamArray texts As String()) As Timer
        ' A WinForms timer ticks on the UI thread, so it still fires while a modal box runs its
        ' own message loop and blocks the test. The caller must Dispose the returned timer, or it
        ' keeps pressing buttons in later tests.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Windows.Forms.Application.OpenForms
                                   ' Only modal forms are searched, so buttons on the main window
                                   ' and its MDI children are never pressed.
                                   If Not f.Modal Then Continue For
                                   For Each b In f.Controls.OfType(Of Button)()
                                       ' At most one button is pressed per tick, and the loops
                                       ' stop there because the click may close the box. A box
                                       ' opened by that click is answered on a later tick.
                                       If texts.Contains(b.Text) Then b.PerformClick() : Return
                                   Next
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Get_Val with "Check EEPROM" refreshes the flags before Flags4 bits 7..0 are read. Every
    ''' EEPROM job below expects 0 here once it finishes.
    ''' </summary>
    Private Shared Function EepromUnlocked() As Integer
        Get_Val("Check EEPROM", 0)
        Return Flags4(7, 0)
    End Function

    <Fact>
    Public Sub Register_file_saves_and_loads_the_user_registers()
        For Each chips In Modes
            Rescan(chips)
            Dim f As String = TempFile("regs.46r")
            ' Save_Reg writes one line per register as "Reg(addr h) = value h - name", so 55h at
            ' 31h gives the line asserted below.
            Poke(&H31, &H55)
            Save_Reg(f, 0)
            Assert.Contains("Reg(31h) = 55h - OVS", IO.File.ReadAllLines(f))
            ' Clearing 31h first means the next assert passes only if Load_Reg wrote the file's
            ' 55h back.
            Poke(&H31, 0)
            Load_Reg(f, 0, False)
            Assert.Equal(&H55, Field(&H31))
            ' After the load, an MDI child whose title ends in "h: Setup" is open.
            Assert.Contains(MyProject.Forms.frm_Main.MdiChildren, Function(w) w.Text.EndsWith("h: Setup"))
        Next
    End Sub

    <Fact>
    Public Sub Board_file_saves_and_loads_the_board_and_its_nominals()
        Rescan("")
        Dim f As String = TempFile("board.46b")
        ' Board(0,0) becomes the file's first line, "Input_Voltage = 36 V". Both values are zeroed
        ' before loading, so the asserts prove they came from the file.
        Board(0, 0) = 36
        Board(4, 0) = 12.5
        Save_Board(f, 0)
        Assert.Equal("Input_Voltage = 36 V", IO.File.ReadAllLines(f)(0))
        Board(0, 0) = 0
        Board(4, 0) = 0
        Load_Board(f, 0)
        ' Loading Board(4,0) also sets OPI_Nom(0,0) to the same 12.5. The values compare as
        ' Single, hence the F suffixes.
        Assert.Equal({36.0F, 12.5F, 12.5F}, {Board(0, 0), Board(4, 0), OPI_Nom(0, 0)})
        Rescan("")
    End Sub

    <Fact>
    Public Sub Board_saved_in_the_dialogs_folder_becomes_the_default()
        Rescan("")
        Dim nr As String = IO.Path.Combine(Windows.Forms.Application.StartupPath, "Restricted", "Board", "1043.nr")
        ' The .nr file's first line names the default board file. Its old text is kept so the
        ' Finally block can restore it.
        Dim before As String = IO.File.ReadAllText(nr)
        Dim vendor As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "DortaTor Inc")
        ' The folder under My Documents is deleted at the end only if this test created it.
        Dim made As Boolean = Not IO.Directory.Exists(vendor)
        ' The folder the Save board dialog starts in (the dialog is cancelled).
        Dim t As Timer = Answering("Cancel", "Yes", "OK")
        MyProject.Forms.frm_Tools.btn_SaveBoard.PerformClick()
        ' The folder is read from the dialog's InitialDirectory after the click. Windows path
        ' calls accept forward slashes, so the replaced form still works below.
        Dim dir As String = MyProject.Forms.frm_Tools.SaveBoard.InitialDirectory.Replace("\", "/")
        IO.Directory.CreateDirectory(dir)
        Try
            Board(0, 0) = 36
            Save_Board(IO.Path.Combine(dir, "T.46b"), 0)
            ' Saving into that folder rewrites the .nr first line with "\Board Settings\T.46b".
            ' Load_Default_Board then loads that file.
            Assert.Equal("\Board Settings\T.46b", IO.File.ReadAllLines(nr)(0))
            Board(0, 0) = 0
            Load_Default_Board(0)
            Assert.Equal(36.0F, Board(0, 0))
            Assert.Equal("T.46b", MyProject.Forms.frm_Tools.lblbf.Text)
        Finally
            ' The answering timer is stopped first. Then the .nr text, the saved file and any
            ' folder this test made are restored or removed, even when an assert failed.
            t.Dispose()
            IO.File.WriteAllText(nr, before)
            IO.File.Delete(IO.Path.Combine(dir, "T.46b"))
            If made Then IO.Directory.Delete(vendor, True)
        End Try
        Rescan("")
    End Sub

    <Fact>
    Public Sub Factory_trims_come_back_and_user_registers_stay()
        ' This test runs on the chip only. After Factory, trim register 21h reads 0 again, while
        ' user register 31h keeps 64h.
        Rescan("50")
        Poke(&H21, 90)
        Poke(&H31, &H64)
        MyProject.Forms.frm_Tools.btn_Factory.PerformClick()
        Assert.Equal(0, Field(&H21))
        Assert.Equal(&H64, Field(&H31))
        Rescan("")
    End Sub

    <Fact>
    Public Sub Hex_file_holds_valid_register_board_and_end_records()
        For Each chips In Modes
            Rescan(chips)
            Dim f As String = TempFile("image.hex")
            Poke(&H31, &H64)
            Save_Hex(f, 0)
            Dim lines As String() = IO.File.ReadAllLines(f)
            For Each l In lines
                ' Each line is an Intel HEX record: a colon, then hex byte pairs. (Length - 1) \ 2
                ' counts the pairs, e.g. 6 for ":01003100646A".
                Dim b As Byte() = Enumerable.Range(0, (l.Length - 1) \ 2).Select(Function(i) Convert.ToByte(l.Substring(1 + 2 * i, 2), 16)).ToArray()
                ' The first byte counts data bytes only, so it equals the total less 5: the count
                ' byte, two address bytes, the record type and the checksum.
                Assert.Equal(b.Length - 5, CInt(b(0)))
                ' All bytes of a record sum to 0 mod 256. For ":01003100646A", 01+00+31+00+64 =
                ' 96h, and 96h + 6Ah = 100h.
                Assert.Equal(0, b.Sum(Function(x) CInt(x)) And 255)
            Next
            ' 64h at 31h appears as a one-byte data record (type 00) at address 0031h.
            Assert.Contains(":01003100646A", lines)
            ' The next-to-last record holds 7Eh = 126 data bytes from address 008Dh, starting 01
            ' 02 03.
            Assert.StartsWith(":7E008D00010203", lines(lines.Length - 2))
            ' The file ends with the end-of-file record: no data, type 01, checksum FFh.
            Assert.Equal(":00000001FF", lines.Last())
        Next
    End Sub

    <Fact>
    Public Sub EEPROM_window_applies_reloads_and_clears_a_page()
        For Each chips In Modes
            Rescan(chips)
            MyProject.Forms.frm_Tools.btn_EEPROM.PerformClick()
            Dim w As frm_EEPROM = Window(Of frm_EEPROM)()
            ' Reset comes first, so the page starts empty whatever an earlier pass left.
            w.btn_Reset.PerformClick()
            w.txbx_Input.Text = "Hello"
            w.cmb_Apply.PerformClick()
            Assert.Equal(0, EepromUnlocked())
            w.cmb_Page.SelectedIndex = 1
            ' Page 1 does not show the text, and going back to page 0 reloads "Hello".
            Assert.False(w.txbx_Input.Text.StartsWith("Hello"))
            w.cmb_Page.SelectedIndex = 0
            Assert.StartsWith("Hello", w.txbx_Input.Text)
            ' lv_dec lists page bytes in decimal. 'H' is 72, and byte 5, just past "Hello", is 0.
            Assert.Equal({"72", "0"}, {w.lv_dec.Items(0).SubItems(1).Text, w.lv_dec.Items(5).SubItems(1).Text})
            ' Deleted by keys, not Clear: the page is zeros too.
            w.txbx_Input.Text = ""
            ' The page keeps all 512 rows; emptying the text zeros them rather than shortening the
            ' list.
            Assert.Equal({"0", "512"}, {w.lv_dec.Items(0).SubItems(1).Text, CStr(w.lv_dec.Items.Count)})
            w.txbx_Input.Text = "Hello"
            w.btn_Reset.PerformClick()
            Assert.Equal({"", "0", "512"}, {w.txbx_Input.Text, w.lv_dec.Items(0).SubItems(1).Text, CStr(w.lv_dec.Items.Count)})
            w.Close()
        Next
    End Sub

    <Fact>
    Public Sub Checksum_window_counts_and_lists_what_differs()
        For Each chips In Modes
            Rescan(chips)
            Dim f As String = TempFile("crc.46r")
            Poke(&H31, &H64)
            Save_Reg(f, 0)
            ' Changing the saved 64h to 65h makes the file differ from the device in exactly one
            ' register.
            IO.File.WriteAllLines(f, IO.File.ReadAllLines(f).Select(Function(l) l.Replace("Reg(31h) = 64h", "Reg(31h) = 65h")))
            MyProject.Forms.frm_Tools.btn_CRC.PerformClick()
            Dim w As frm_CRC = Window(Of frm_CRC)()
            w.btn_Read.PerformClick()
            Assert.Equal(If(chips = "", "Simulaton Mode", Hex(Device_CRC(0))), w.lbl_DC.Text)
            ' The checksum counts set bits. 64h is 0110 0100 (three bits) and 65h is 0110 0101
            ' (four), so the file total is one higher.
            Assert.Equal(Device_CRC(0) + 1, File_CRC(f, 0))
            w.Button2.PerformClick()
            Assert.Equal("Error", w.lbl_Comp.Text)
            ' The single row gives the address, the register name, the device value and the file
            ' value, in that order.
            Assert.Equal({"31 h", "OVS", "64 h", "65 h"}, w.lv_Reg.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())
            Assert.Equal(1, w.lv_Reg.Items.Count)
            Poke(&H31, &H65)
            w.btn_Read.PerformClick()
            w.Button2.PerformClick()
            Assert.Equal("Match", w.lbl_Comp.Text)
            w.Close()
        Next
    End Sub

    <Fact>
    Public Sub Program_registers_into_EEPROM_uploads_then_locks()
        For Each chips In Modes
            Rescan(chips)
            MyProject.Forms.frm_Link.btn_Spy.PerformClick()
            Dim spy = MyProject.Forms.frm_Spy
            ' Only writes are logged, and the list is emptied first, so rows holds just the
            ' traffic of the EEPROM job.
            spy.ckbx_Write.Checked = True
            spy.ckbx_Read.Checked = False
            spy.lv.Items.Clear()
            MyProject.Forms.frm_Link.btn_EEPROM.PerformClick()
            Dim rows = spy.lv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text & " " & i.SubItems(3).Text & " " & i.SubItems(4).Text).ToArray()
            spy.Close()
            ' The job writes FFh to 88h twice, logs an "S" row at 82h with no data, then writes 1
            ' to 88h.
            Assert.Equal({"88 W FF", "88 W FF", "82 S ", "88 W 1"}, rows)
            Assert.Equal(0, EepromUnlocked())
        Next
    End Sub

    <Fact>
    Public Sub Board_settings_programmed_into_EEPROM_come_back_at_the_next_scan()
        For Each chips In Modes
            Rescan(chips)
            Board(0, 0) = 36
            Board(4, 0) = 0.47
            MyProject.Forms.frm_Link.btn_BEEPROM.PerformClick()
            Assert.Equal(0, EepromUnlocked())
            ' Only the input voltage is cleared. The Rescan reads both values back, and the board
            ' label then reads "CALTENIX" rather than a file name.
            Board(0, 0) = 0
            Rescan(chips)
            Assert.Equal({36.0F, 0.47F}, {Board(0, 0), Board(4, 0)})
            Assert.Equal("CALTENIX", MyProject.Forms.frm_Tools.lblbf.Text)
            ' 141 is 8Dh, the start address of the hex image's 126-byte record. This call with
            ' 1FFh comes before the closing Rescan of each pass.
            md_Aardvark_ADI.EEPROM(0, 141, "Re", &H1FF, 0)
            Rescan(chips)
        Next
    End Sub

    <Fact>
    Public Sub HF_ADC_trim_window_enters_test_mode_and_sets_the_trim()
        For Each chips In Modes
            Rescan(chips)
            Dim tools = MyProject.Forms.frm_Tools
            ' PerformClick does nothing on a hidden button, so Button4 is shown just for the click
            ' and hidden again.
            tools.Button4.Visible = True
            tools.Button4.PerformClick()
            tools.Button4.Visible = False
            Dim w As frm_Secret = Window(Of frm_Secret)()
            w.Button1.PerformClick()
            Pump(Function() w.lbl2.Text = "In Test Mode")
            Assert.Equal("In Test Mode", w.lbl2.Text)
            ' Picking entry 37 writes 37 into bits 6..0 of D5h, a 7-bit field that holds 0..127.
            w.cmb.SelectedIndex = 37
            Assert.Equal(37, Field(&HD5, 6, 0))
            w.Button2.PerformClick()
            Pump(Function() w.lbl2.Text = "In Normal Operation")
            Assert.Equal("In Normal Operation", w.lbl2.Text)
            w.Close()
        Next
    End Sub

    <Fact>
    Public Sub Test_mode_and_password_buttons_write_the_test_keys()
        Rescan("50")
        Dim tools = MyProject.Forms.frm_Tools
        tools.Button1.PerformClick()
        ' Button1 sets the field at F0h to 1 and writes 4 to E0h. Button2 clears F0h and writes 4
        ' to D4h.
        Assert.Equal({1, 4}, {Field(&HF0, 15, 0), Field(&HE0)})
        tools.Button2.PerformClick()
        Assert.Equal({0, 4}, {Field(&HF0, 15, 0), Field(&HD4)})
        ' Button3 is shown only for PerformClick, like Button4. It sets F0h back to 1 and leaves
        ' the Flags4 value at 0.
        tools.Button3.Visible = True
        tools.Button3.PerformClick()
        tools.Button3.Visible = False
        Assert.Equal({1, 0}, {Field(&HF0, 15, 0), EepromUnlocked()})
        Rescan("")
    End Sub

    <Fact>
    Public Sub Register_file_lines_apply_only_to_named_unflagged_writable_registers()
        Rescan("50")
        ' 3h and 21h are zeroed first, so any write from the file would show.
        Poke(&H3, 0)
        Poke(&H21, 0)
        Dim f As String = TempFile("rules.46r")
        IO.File.WriteAllLines(f, {"Reg(3h) = 5h - Flags4", "Reg(21h) = 7h - CS1_Trim", "Reg(90h) = 9h - none", "Reg(8h) = Ah - CS1_OCP_Flags"})
        Load_Reg(f, 0, False)
        ' Only the 8h line takes effect, giving Ah. The Flags4, CS1_Trim and "none" lines leave
        ' 3h, 21h and 90h at 0.
        Assert.Equal({0, 0, 0, &HA}, {Field(&H3), Field(&H21), Field(&H90), Field(&H8)})
        Rescan("")
    End Sub

    <Fact>
    Public Sub Checksums_count_set_bits_of_the_same_registers()
        Rescan("50")
        Poke(&H31, 0)
        Dim f As String = TempFile("count.46r")
        Save_Reg(f, 0)
        Dim c As Integer = Device_CRC(0)
        Assert.Equal(c, File_CRC(f, 0))
        ' Read-only, flagged and register 17 lines do not count.
        IO.File.AppendAllLines(f, {"Reg(3h) = FFh - Flags4", "Reg(21h) = FFh - CS1_Trim", "Reg(11h) = FFh - RTDI_Trim"})
        ' Register 17 is 11h. None of the three appended lines changes the file total.
        Assert.Equal(c, File_CRC(f, 0))
        Poke(&H31, &HFF)
        ' 31h goes from 0 to FFh, which has eight set bits, so the device total grows by exactly
        ' 8.
        Assert.Equal(c + 8, Device_CRC(0))
        Rescan("")
    End Sub
End Class

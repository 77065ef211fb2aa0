Imports CALTENIX
Imports CALTENIX.My
Imports TotalPhase

' The chip jobs, run on the program as it starts (frm_Main, splash, frm_Devices), once with the
' adapter stand-in's chips (AARDVARK_CHIPS) and once in Simulation Mode; then the I2C field rules
' and the scan's branches.
Public Class ChipIoTests
    Inherits ProgramRun
    ''' <summary>
    ''' Chip lists handed to Rescan by the looped tests: "50" gives one chip at 50h, and "" gives
    ''' none, which leaves the program in Simulation Mode.
    ''' </summary>
    Private Shared ReadOnly Modes As String() = {"50", ""}

    ' As a click on the register list does.
    Private Shared Sub Pick(ByVal w As frm_Registers, ByVal text As String)
        ' Clearing first matters because the list can hold several selected rows, and the picked
        ' row must be the only one.
        w.lv_Reg.SelectedItems.Clear()
        w.lv_Reg.Items.Cast(Of ListViewItem).First(Function(i) i.Text = text).Selected = True
    End Sub

    ''' <summary>
    ''' Reads bits hi..lo of register regadd on device 0; I2C returns the field in x by reference
    ''' and True on success, and a failed read fails the test here.
    ''' </summary>
    Private Shared Function Field(ByVal regadd As Integer, ByVal hi As Integer, ByVal lo As Integer) As Integer
        Dim x As Integer
        Assert.True(I2C(0, regadd, "R", hi, lo, x))
        Return x
    End Function

    <Fact>
    Public Sub Start_with_no_chip_shows_Simulation_Mode()
        ' Start runs with no chip, so the program comes up in Simulation Mode and the asserts
        ' check the values Board(0, 0) and register 40h hold there.
        Start()
        Assert.Equal("Simulation Mode", startText)
        Assert.Equal(48.0F, Board(0, 0))
        Assert.Equal(&H14, Reg_Value(&H40, 0))
    End Sub

    <Fact>
    Public Sub Rescan_shows_the_chips_found_then_Simulation_Mode()
        Rescan("50,57")
        Dim link = MyProject.Forms.frm_Link
        ' Two chips give two combo entries in the order given, each showing its hex address.
        Assert.Equal({".. 1 - 50 h", ".. 1 - 57 h"}, link.cmb_MultiDev.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray())
        Rescan("")
        Assert.Equal("Simulation Mode", link.lbl_SimMd.Text)
    End Sub

    <Fact>
    Public Sub Choosing_the_second_device_selects_its_address()
        Rescan("50,57")
        ' Index 1 selects the second chip, and column 2 of Device_Address must then hold 57h.
        MyProject.Forms.frm_Link.cmb_MultiDev.SelectedIndex = 1
        Assert.Equal(&H57, Device_Address(Global_ID, 2))
    End Sub

    <Fact>
    Public Sub Lock_button_toggles_the_trim_lock()
        ' In both modes each click flips Unlock(0), so two clicks bring it back.
        For Each chips In Modes
            Rescan(chips)
            Dim before As Boolean = Unlock(0)
            MyProject.Forms.frm_Link.btn_Unlock.PerformClick()
            Assert.NotEqual(before, Unlock(0))
            MyProject.Forms.frm_Link.btn_Unlock.PerformClick()
            Assert.Equal(before, Unlock(0))
        Next
        ' The padlock shows the chip toggled (57h's window active), not the one in the combo.
        Rescan("50,57")
        Dim lst = MyProject.Forms.frm_Main.imlst_Unlock
        Dim red As New Bitmap(lst.ImageSize.Width, lst.ImageSize.Height)
        Graphics.FromImage(red).Clear(Color.Red)
        ' Image 1 of the padlock list is replaced by solid red so a single pixel of the button can
        ' tell which image it shows.
        lst.Images(1) = red
        ' With Selected_ID 1 the click toggles the 57h chip, leaving Unlock(0) as it was.
        Selected_ID = 1
        MyProject.Forms.frm_Link.btn_Unlock.PerformClick()
        Assert.NotEqual(Unlock(0), Unlock(1))
        ' The button must show the red image exactly when Unlock(1) is True.
        Assert.Equal(Unlock(1), CType(MyProject.Forms.frm_Link.btn_Unlock.BackgroundImage, Bitmap).GetPixel(1, 1).R = 255)
    End Sub

    <Fact>
    Public Sub Spy_lists_writes_and_reads_only_when_asked()
        Rescan("50")
        MyProject.Forms.frm_Link.btn_Spy.PerformClick()
        Dim spy = MyProject.Forms.frm_Spy
        spy.ckbx_Write.Checked = True
        spy.ckbx_Read.Checked = False
        spy.lv.Items.Clear()
        Set_Val("PSON SWS", 0)
        Get_Val("PSON SWS", 0)
        ' With reads unchecked, the write and the read leave a single row, whose first four
        ' columns are checked next.
        Assert.Equal(1, spy.lv.Items.Count)
        Assert.Equal({"1", "50", "2C", "W"}, spy.lv.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(4).Select(Function(s) s.Text).ToArray())
        spy.ckbx_Read.Checked = True
        Get_Val("PSON SWS", 0)
        Assert.Equal(2, spy.lv.Items.Count)
        ' After Button1 a further read adds no row, even with reads checked.
        spy.Button1.PerformClick()
        Get_Val("PSON SWS", 0)
        Assert.Equal(2, spy.lv.Items.Count)
        spy.Close()
        ' Writes must still succeed once the spy window is closed.
        Assert.True(Set_Val("PSON SWS", 0))
    End Sub

    <Fact>
    Public Sub Register_Access_reads_writes_and_shows_bits()
        For Each chips In Modes
            Rescan(chips)
            Open_Window("Registers", Global_ID)
            Dim w As frm_Registers = MyProject.Forms.frm_Main.MdiChildren.First(Function(f) f.Text.EndsWith("Register Map"))
            ' Before a row is chosen, Read reads the register shown: 03h.
            I2C(0, 3, "W", 7, 0, &H5A)
            ' No row is picked yet, so Read fills in the name and hex value of 03h, written just
            ' before.
            w.btn_Read.PerformClick()
            Assert.Equal({"Flags4", "5A"}, {w.lbl_CmdName.Text, w.txbx_DataHex.Text})
            Pick(w, "2C h")
            w.txbx_DataHex.Text = "28"
            w.btn_WriteSend.PerformClick()
            w.txbx_DataHex.Text = ""
            w.btn_Read.PerformClick()
            ' Worked: 28h is 40 in decimal and 00101000 in bits; a 1-byte register keeps bits_High
            ' hidden.
            Assert.Equal("40", w.txbx_DataDec.Text)
            Assert.Equal("00101000", w.bits_Low.ArrToString())
            Assert.False(w.bits_High.Visible)
            ' Continuous read follows a change made elsewhere.
            w.ckbx_ContRead.Checked = True
            I2C(0, &H2C, "W", 7, 0, &H2A)
            ' Pump waits until continuous reading picks up the value written behind the window's
            ' back, so the asserts don't race the timer.
            Pump(Function() w.txbx_DataHex.Text = "2A")
            w.ckbx_ContRead.Checked = False
            Assert.Equal("2A", w.txbx_DataHex.Text)
            ' A 2-byte register shows both bytes.
            Pick(w, "F0 h")
            w.txbx_DataDec.Text = "4660"
            w.btn_WriteSend.PerformClick()
            Assert.Equal(&H1234, Field(&HF0, 15, 0))
            ' Worked: 4660 decimal is 1234h, and the high then low bit strings join into 0001 0010
            ' 0011 0100.
            Assert.Equal("0001001000110100", w.bits_High.ArrToString() & w.bits_Low.ArrToString())
            ' A send-command shows the Send button.
            Pick(w, "81 h")
            Assert.Equal("Send", w.btn_WriteSend.Text)
            w.Close()
        Next
    End Sub

    <Fact>
    Public Sub Dashboard_shows_readings_lamps_and_switches_PSON()
        For Each chips In Modes
            Rescan(chips)
            ' These writes set the readings and status bits the dashboard must show as 12 V, 12 V
            ' and 30 A, with the supply lamp on and the OrFET lamp off.
            I2C(0, &H15, "W", 15, 4, 2559)
            I2C(0, &H17, "W", 15, 4, 2559)
            I2C(0, &H27, "W", 5, 5, 0)
            I2C(0, &H18, "W", 15, 4, 2048)
            I2C(0, &H0, "W", 7, 0, &H80)
            Dim db = MyProject.Forms.frm_DashBoard
            ' Blanking the label lets Pump wait for the dashboard's first refresh rather than see
            ' old text.
            db.lbl_VS1value.Text = ""
            MyProject.Forms.frm_Link.btn_Dashboard.PerformClick()
            Pump(Function() db.lbl_VS1value.Text <> "")
            Assert.Equal({"12 V", "12 V", "30 A"}, {db.lbl_VS1value.Text, db.lbl_VS3value.Text, db.lbl_CS2value.Text})
            Assert.Equal(PRIRORIO10xx_GUI.indicator.indicatorState.on, db.ind_PowerSupply.State)
            Assert.Equal(PRIRORIO10xx_GUI.indicator.indicatorState.off, db.ind_OrFET.State)
            Dim pson As Integer = Field(&H2C, 5, 5)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(db.sw_PSON, {EventArgs.Empty})
            ' A click on the PSON switch, raised through protected OnClick, must flip bit 5 of
            ' 2Ch.
            Assert.Equal(1 - pson, Field(&H2C, 5, 5))
            MyProject.Forms.frm_Link.btn_FileIO.PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub I2C_reads_fields_and_writes_them_read_modify_write()
        For Each chips In Modes
            Rescan(chips)
            Assert.True(I2C(0, &H2C, "W", 7, 0, &HA5))
            ' Worked: A5h is 1010 0101, so bits 5..3 are 100, which is 4.
            Assert.Equal(4, Field(&H2C, 5, 3))
            Assert.True(I2C(0, &H2C, "W", 4, 3, 2))
            ' Writing 2 (binary 10) into bits 4..3 turns 1010 0101 into 1011 0101, B5h:
            ' read-modify-write keeps the other bits.
            Assert.Equal(&HB5, Field(&H2C, 7, 0))
            Assert.True(I2C(0, &H17, "W", 15, 0, &HABC5))
            ' On the 16-bit register 17h, bits 15..4 of ABC5h are ABCh.
            Assert.Equal(&HABC, Field(&H17, 15, 4))
            ' A send puts out the command code alone: the register keeps its value.
            I2C(0, &H81, "W", 7, 0, 0)
            Assert.True(I2C(0, &H81, "S", 7, 0, &H55))
            Assert.Equal(0, Field(&H81, 7, 0))
        Next
        ' The loop's last pass runs in Simulation Mode, so the B5h write is held in Reg_Value as
        ' well.
        Assert.Equal(&HB5, Reg_Value(&H2C, 0))
    End Sub

    <Fact>
    Public Sub I2C_sends_2_byte_registers_LSB_first_and_fails_without_an_answer()
        Rescan("50")
        ' Device_Address(0, 0) holds the adapter handle, which the raw API calls below go through.
        Dim h As Integer = Device_Address(0, 0)
        ' A raw write of F0h followed by 34h then 12h reads back as 1234h, so the low byte goes
        ' first.
        AardvarkApi.aa_i2c_write(h, &H50, 0, 3, {&HF0, &H34, &H12})
        Assert.Equal(&H1234, Field(&HF0, 15, 0))
        I2C(0, &HF0, "W", 15, 0, &H1046)
        Dim buf(1) As Byte
        ' F0h is written without a stop and two bytes are then read, which reads the register
        ' back; 1046h arrives as 46h then 10h.
        AardvarkApi.aa_i2c_write(h, &H50, AardvarkI2cFlags.AA_I2C_NO_STOP, 1, {&HF0})
        AardvarkApi.aa_i2c_read(h, &H50, 0, 2, buf)
        Assert.Equal({CByte(&H46), CByte(&H10)}, buf)
        Device_Address(9, 0) = h
        ' Slot 9 reuses the open handle but points at 51h, where no chip answers, so read, write
        ' and send each return False.
        Device_Address(9, 2) = &H51
        Dim x As Integer = 7
        Assert.False(I2C(9, &H2C, "R", 7, 0, x))
        Assert.False(I2C(9, &H2C, "W", 5, 5, x))
        Assert.False(I2C(9, &H81, "S", 7, 0, x))
    End Sub

    <Fact>
    Public Sub Board_values_go_to_EEPROM_and_come_back()
        For Each chips In Modes
            Rescan(chips)
            Board(0, 0) = 36
            Save_Board_EEPROM(0)
            Board(0, 0) = 0
            Load_Board_EEPROM(0)
            Assert.Equal(36.0F, Board(0, 0))
            EEPROM_GUI_Val(0, 0, 0) = 0
            Set_Val("Unlock EEPROM", 0)
            md_Aardvark_ADI.EEPROM(0, 141, "Re", &H1FF, 0)
            Load_Board_EEPROM(0)
            Assert.Equal(48.0F, Board(0, 0))
        Next
    End Sub

    <Fact>
    Public Sub Scan_falls_back_to_Simulation_without_adapter_or_chip()
        Start()
        Environment.SetEnvironmentVariable("AARDVARK_CHIPS", "")
        Scan_Devices()
        ' With no chips listed, no adapter is counted and one simulated device is set up.
        Assert.Equal({0L, 1, 1}, {No_of_Aardvark, Num_Dev, CLng(Simulation_Mode) * -1})
        ' An adapter with no chip at 50h..57h: Simulation, and the adapter is closed again.
        Environment.SetEnvironmentVariable("AARDVARK_CHIPS", "60")
        Scan_Devices()
        Assert.Equal({0L, 1, 1}, {No_of_Aardvark, Num_Dev, CLng(Simulation_Mode) * -1})
        Environment.SetEnvironmentVariable("AARDVARK_CHIPS", "57,52")
        Scan_Devices()
        ' Scanning twice must not count the chips twice: one adapter and two devices remain.
        Scan_Devices()
        Assert.Equal({1L, 2, 2, 0}, {No_of_Aardvark, Num_Dev, Num_Dev_SUP, CLng(Simulation_Mode) * -1})
        ' Though 57h was listed first, 52h lands in row 0 and 57h in row 1, and column 0 of row 0
        ' holds the adapter's handle.
        Assert.Equal({Ardvk_Handle_Ary(0, 0), 0, &H52, 1}, Enumerable.Range(0, 4).Select(Function(i) Device_Address(0, i)).ToArray())
        Assert.Equal(&H57, Device_Address(1, 2))
        ' Rescanning with no chip returns the program to Simulation Mode for the tests that
        ' follow.
        Rescan("")
    End Sub
End Class

Imports TotalPhase
Imports TotalPhase.AardvarkApi

''' <summary>
''' Every transfer with the chips goes through here: the Aardvark USB-to-I2C adapters are found and
''' opened by Scan_Devices, and I2C/EEPROM talk to device id at handle Device_Address(id, 0), slave
''' Device_Address(id, 2). In Simulation_Mode no bus is used and the register image Reg_Value(, id)
''' stands for the chip.
''' </summary>
Module md_Aardvark_ADI

    ' EEPROM commands of the chip: 84h [page, addr LSB, addr MSB] sets the EEPROM address, 85h
    ' reads or programs bytes from that address on, send-byte 86h erases the addressed page.
    Const EE_ADDR As Byte = &H84
    Const EE_DATA As Byte = &H85
    Const EE_ERASE As Byte = &H86

    ' Simulation EEPROM, one 512-byte image per "id,page", blank (FFh) until written.
    Dim Sim_EEPROM As New Dictionary(Of String, Integer())

    ''' <summary>
    ''' rw "R" reads bits high_bit..low_bit of register regadd into data (right-aligned), "W" writes
    ''' data into those bits (read-modify-write when the field is narrower than the register), "S"
    ''' sends the command code alone. A register is 2 bytes (LSB first) when high_bit > 7 or the map
    ''' says so. False when a transfer fails.
    ''' </summary>
    Public Function I2C(ByVal id As Integer, ByVal regadd As Integer, ByVal rw As String, ByVal high_bit As Integer, ByVal low_bit As Integer, ByRef data As Integer) As Boolean
        Dim n As Integer = IIf(high_bit > 7 Or Reg(regadd, 2) = 2, 2, 1)
        Dim mask As Integer = CInt(2 ^ (high_bit - low_bit + 1)) - 1
        Dim value As Integer
        Dim OK As Boolean = True

        Select Case rw
            Case "R"
                OK = Read_Reg(id, regadd, n, value)
                If OK Then data = (value >> low_bit) And mask
            Case "W"
                ' The whole register is written at once; a narrower field keeps the other bits.
                If high_bit - low_bit + 1 < 8 * n Then OK = Read_Reg(id, regadd, n, value)
                If OK Then
                    value = (value And Not (mask << low_bit)) Or ((data And mask) << low_bit)
                    OK = Write_Reg(id, regadd, n, value)
                End If
            Case "S"
                If Not Simulation_Mode Then OK = Bus_Write(id, {CByte(regadd)}, AardvarkI2cFlags.AA_I2C_NO_FLAGS)
        End Select

        If OK Then Spy_Log(id, regadd, rw, high_bit, low_bit, value, data)
        Return OK
    End Function

    Private Function Read_Reg(ByVal id As Integer, ByVal regadd As Integer, ByVal n As Integer, ByRef value As Integer) As Boolean
        If Simulation_Mode Then
            value = Reg_Value(regadd, id)
            Return True
        End If
        Dim buf(n - 1) As Byte
        ' Register pointer with no stop, then a repeated start and n bytes, LSB first.
        If Not Bus_Write(id, {CByte(regadd)}, AardvarkI2cFlags.AA_I2C_NO_STOP) Then Return False
        If aa_i2c_read(Device_Address(id, 0), Device_Address(id, 2), AardvarkI2cFlags.AA_I2C_NO_FLAGS, n, buf) <> n Then Return False
        value = buf(0) + IIf(n = 2, 256 * buf(n - 1), 0)
        Return True
    End Function

    Private Function Write_Reg(ByVal id As Integer, ByVal regadd As Integer, ByVal n As Integer, ByVal value As Integer) As Boolean
        If Simulation_Mode Then
            ' The trim key (89h) reads back 1 once unlocked with FFh; any other write locks it.
            If regadd = &H89 Then value = IIf(value = &HFF, 1, 0)
            ' The EEPROM key (88h) likewise sets or clears "EEPROM Unlocked", bit 0 of 03h.
            If regadd = &H88 Then Reg_Value(3, id) = (Reg_Value(3, id) And Not 1) Or IIf(value = &HFF, 1, 0)
            Reg_Value(regadd, id) = value
            Return True
        End If
        If n = 2 Then Return Bus_Write(id, {CByte(regadd), CByte(value And 255), CByte((value >> 8) And 255)}, AardvarkI2cFlags.AA_I2C_NO_FLAGS)
        Return Bus_Write(id, {CByte(regadd), CByte(value And 255)}, AardvarkI2cFlags.AA_I2C_NO_FLAGS)
    End Function

    Private Function Bus_Write(ByVal id As Integer, ByVal bytes() As Byte, ByVal flags As AardvarkI2cFlags) As Boolean
        Return aa_i2c_write(Device_Address(id, 0), Device_Address(id, 2), flags, bytes.Length, bytes) = bytes.Length
    End Function

    ' Adds the transfer to the Spy window's list while that window is open.
    Private Sub Spy_Log(ByVal id As Integer, ByVal regadd As Integer, ByVal rw As String, ByVal high_bit As Integer, ByVal low_bit As Integer, ByVal value As Integer, ByVal data As Integer)
        Dim spy As frm_Spy = Application.OpenForms("frm_Spy")
        If spy Is Nothing Then Exit Sub
        If rw = "R" Then
            If Not spy.ckbx_Read.Checked Or Spy_Pause Then Exit Sub
        ElseIf Not spy.ckbx_Write.Checked Then
            Exit Sub
        End If
        Dim item As New ListViewItem(CStr(IIf(Simulation_Mode, "Sim", Device_Address(id, 1) + 1)))
        If rw = "S" Then
            item.SubItems.AddRange({Hex(Device_Address(id, 2)), Hex(regadd), rw, "", "", ""})
        Else
            item.SubItems.AddRange({Hex(Device_Address(id, 2)), Hex(regadd), rw, Hex(value), high_bit & ":" & low_bit, Hex(data)})
        End If
        spy.lv.Items.Add(item)
    End Sub

    ''' <summary>
    ''' mode "R" reads bytes first_byte..last_byte of EEPROM page into EEPROM_GUI_Val(, page - 141, id),
    ''' "Re" erases the page, "W" programs those bytes from EEPROM_GUI_Val.
    ''' </summary>
    Public Sub EEPROM(ByVal id As Integer, ByVal page As Integer, ByVal mode As String, ByVal last_byte As Integer, ByVal first_byte As Integer)
        Dim i As Integer
        Dim n As Integer = last_byte - first_byte + 1
        Dim slot As Integer = page - 141

        If Simulation_Mode Then
            Dim key As String = id & "," & page
            If Not Sim_EEPROM.ContainsKey(key) Or mode = "Re" Then
                Sim_EEPROM(key) = New Integer(511) {}
                For i = 0 To 511
                    Sim_EEPROM(key)(i) = &HFF
                Next
            End If
            For i = first_byte To last_byte
                If mode = "R" Then EEPROM_GUI_Val(i, slot, id) = Sim_EEPROM(key)(i)
                If mode = "W" Then Sim_EEPROM(key)(i) = EEPROM_GUI_Val(i, slot, id) And 255
            Next
        Else
            If Not Bus_Write(id, {EE_ADDR, CByte(page), CByte(first_byte And 255), CByte(first_byte >> 8)}, AardvarkI2cFlags.AA_I2C_NO_FLAGS) Then Exit Sub
            Select Case mode
                Case "R"
                    Dim buf(n - 1) As Byte
                    If Not Bus_Write(id, {EE_DATA}, AardvarkI2cFlags.AA_I2C_NO_STOP) Then Exit Sub
                    If aa_i2c_read(Device_Address(id, 0), Device_Address(id, 2), AardvarkI2cFlags.AA_I2C_NO_FLAGS, n, buf) <> n Then Exit Sub
                    For i = 0 To n - 1
                        EEPROM_GUI_Val(first_byte + i, slot, id) = buf(i)
                    Next
                Case "Re"
                    Bus_Write(id, {EE_ERASE}, AardvarkI2cFlags.AA_I2C_NO_FLAGS)
                Case "W"
                    Dim buf(n) As Byte
                    buf(0) = EE_DATA
                    For i = 0 To n - 1
                        buf(i + 1) = EEPROM_GUI_Val(first_byte + i, slot, id) And 255
                    Next
                    Bus_Write(id, buf, AardvarkI2cFlags.AA_I2C_NO_FLAGS)
            End Select
        End If
        Spy_Log(id, page, mode, last_byte, first_byte, n, n)
    End Sub

    Public Sub Delay(ByVal ms As Integer)
        Threading.Thread.Sleep(ms)
    End Sub

    ''' <summary>
    ''' Opens every free Aardvark and looks for chips at 50h..57h on each. Device row id gets the
    ''' handle, the adapter index, the address and the adapter number shown in titles. With no
    ''' adapter or no chip it sets Simulation_Mode with one simulated device, id 0.
    ''' </summary>
    Public Sub Scan_Devices()
        Dim i, a, h, found As Integer
        Dim buf(0) As Byte

        Close_Aardvark()
        Num_Dev = 0
        found = aa_find_devices(8, Aardvark_Ary)
        For i = 0 To Math.Min(found, 8) - 1
            If (Aardvark_Ary(i) And AA_PORT_NOT_FREE) = 0 Then
                h = aa_open(Aardvark_Ary(i))
                If h > 0 Then
                    aa_configure(h, AardvarkConfig.AA_CONFIG_SPI_I2C)
                    aa_i2c_pullup(h, AA_I2C_PULLUP_BOTH)
                    aa_i2c_bitrate(h, 100)
                    Ardvk_Handle_Ary(No_of_Aardvark, 0) = h
                    Ardvk_Handle_Ary(No_of_Aardvark, 1) = Aardvark_Ary(i)
                    For a = &H50 To &H57
                        If aa_i2c_read(h, a, AardvarkI2cFlags.AA_I2C_NO_FLAGS, 1, buf) = 1 And Num_Dev < 64 Then
                            Device_Address(Num_Dev, 0) = h
                            Device_Address(Num_Dev, 1) = No_of_Aardvark
                            Device_Address(Num_Dev, 2) = a
                            Device_Address(Num_Dev, 3) = No_of_Aardvark + 1
                            Num_Dev += 1
                        End If
                    Next
                    No_of_Aardvark += 1
                End If
            End If
        Next
        Num_Dev_SUP = Num_Dev

        Simulation_Mode = (Num_Dev = 0)
        If Simulation_Mode Then
            Close_Aardvark()
            Num_Dev = 1
            For i = 0 To 3
                Device_Address(0, i) = 0
            Next
        End If
    End Sub

    ''' <summary>Closes every adapter the scan opened (on rescan and when the program ends).</summary>
    Public Sub Close_Aardvark()
        For i As Integer = 0 To No_of_Aardvark - 1
            aa_close(Ardvk_Handle_Ary(i, 0))
            Ardvk_Handle_Ary(i, 0) = 0
        Next
        No_of_Aardvark = 0
    End Sub
End Module

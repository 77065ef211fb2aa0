' Stand-in for the Total Phase Aardvark .NET binding (aardvark_net.dll, class TotalPhase.AardvarkApi):
' one USB-to-I2C adapter and the chips behind it, held in memory. The environment variable
' AARDVARK_CHIPS names the chips' 7-bit addresses in hex ("50" or "50,57"); unset or empty, no
' adapter is reported. Each chip holds a register image (one value of up to two bytes per command
' code, LSB first on the bus) and 512-byte EEPROM pages, reached through the commands md_Aardvark_ADI
' uses: 84h [page, addr LSB, addr MSB] sets the EEPROM address, 85h reads or programs bytes from
' there, send-byte 86h erases the page. Register 89h is the trim key: writing FFh reads back 1
' (unlocked), any other value reads back 0; register 88h is the EEPROM key: writing FFh sets bit 0
' of register 03h ("EEPROM Unlocked"), any other value clears it. Send-byte 81h (restore factory,
' with a stop) puts every register back to its power-on value, 0. Everything else written reads
' back as written.
Namespace TotalPhase
    Public Enum AardvarkStatus
        AA_OK = 0
        AA_UNABLE_TO_OPEN = -7
        AA_INVALID_HANDLE = -9
    End Enum

    Public Enum AardvarkConfig
        AA_CONFIG_GPIO_ONLY = &H0
        AA_CONFIG_SPI_GPIO = &H1
        AA_CONFIG_GPIO_I2C = &H2
        AA_CONFIG_SPI_I2C = &H3
        AA_CONFIG_QUERY = &H80
    End Enum

    Public Enum AardvarkI2cFlags
        AA_I2C_NO_FLAGS = &H0
        AA_I2C_10_BIT_ADDR = &H1
        AA_I2C_COMBINED_FMT = &H2
        AA_I2C_NO_STOP = &H4
        AA_I2C_SIZED_READ = &H10
        AA_I2C_SIZED_READ_EXTRA1 = &H20
    End Enum

    Public Class AardvarkApi
        Public Const AA_PORT_NOT_FREE As UShort = &H8000
        Public Const AA_I2C_PULLUP_NONE As Byte = &H0
        Public Const AA_I2C_PULLUP_BOTH As Byte = &H3

        Private Class Chip
            Public Regs(255) As Integer
            Public Pointer As Integer
            Public Page As Integer
            Public Addr As Integer
            Public Eeprom As New Dictionary(Of Integer, Byte())
            Public Function EPage() As Byte()
                If Not Eeprom.ContainsKey(Page) Then
                    Eeprom(Page) = New Byte(511) {}
                    For i As Integer = 0 To 511
                        Eeprom(Page)(i) = &HFF
                    Next
                End If
                Return Eeprom(Page)
            End Function
        End Class

        Private Const HANDLE As Integer = 1
        Private Shared chips As New Dictionary(Of Integer, Chip)
        Private Shared is_open As Boolean

        ' Reads AARDVARK_CHIPS again; a chip that stays named keeps its registers and EEPROM.
        Private Shared Sub Read_Chips()
            Dim named As New List(Of Integer)
            For Each s As String In (Environment.GetEnvironmentVariable("AARDVARK_CHIPS") & "").Split(","c)
                If s.Trim() <> "" Then named.Add(Convert.ToInt32(s.Trim(), 16))
            Next
            For Each a As Integer In New List(Of Integer)(chips.Keys)
                If Not named.Contains(a) Then chips.Remove(a)
            Next
            For Each a As Integer In named
                If Not chips.ContainsKey(a) Then chips(a) = New Chip
            Next
        End Sub

        Public Shared Function aa_find_devices(ByVal num_devices As Integer, ByVal devices As UShort()) As Integer
            Read_Chips()
            If chips.Count = 0 Then Return 0
            If num_devices > 0 Then devices(0) = If(is_open, AA_PORT_NOT_FREE, 0US)
            Return 1
        End Function

        Public Shared Function aa_open(ByVal port_number As Integer) As Integer
            If port_number <> 0 Or is_open Or chips.Count = 0 Then Return AardvarkStatus.AA_UNABLE_TO_OPEN
            is_open = True
            Return HANDLE
        End Function

        Public Shared Function aa_close(ByVal aardvark As Integer) As Integer
            If aardvark <> HANDLE Or Not is_open Then Return 0
            is_open = False
            Return 1
        End Function

        Public Shared Function aa_configure(ByVal aardvark As Integer, ByVal config As AardvarkConfig) As Integer
            If aardvark <> HANDLE Or Not is_open Then Return AardvarkStatus.AA_INVALID_HANDLE
            Return config
        End Function

        Public Shared Function aa_i2c_pullup(ByVal aardvark As Integer, ByVal pullup_mask As Byte) As Integer
            If aardvark <> HANDLE Or Not is_open Then Return AardvarkStatus.AA_INVALID_HANDLE
            Return pullup_mask
        End Function

        Public Shared Function aa_i2c_bitrate(ByVal aardvark As Integer, ByVal bitrate_khz As Integer) As Integer
            If aardvark <> HANDLE Or Not is_open Then Return AardvarkStatus.AA_INVALID_HANDLE
            Return bitrate_khz
        End Function

        ' Returns the bytes written: 0 when no chip answers at slave_addr.
        Public Shared Function aa_i2c_write(ByVal aardvark As Integer, ByVal slave_addr As UShort, ByVal flags As AardvarkI2cFlags, ByVal num_bytes As UShort, ByVal data_out As Byte()) As Integer
            If aardvark <> HANDLE Or Not is_open Then Return AardvarkStatus.AA_INVALID_HANDLE
            If Not chips.ContainsKey(slave_addr) Or num_bytes = 0 Then Return 0
            Dim c As Chip = chips(slave_addr)
            c.Pointer = data_out(0)
            Select Case c.Pointer
                Case &H84
                    If num_bytes > 1 Then c.Page = data_out(1)
                    If num_bytes > 3 Then c.Addr = data_out(2) + 256 * data_out(3)
                Case &H85
                    For i As Integer = 1 To num_bytes - 1
                        c.EPage()(c.Addr And 511) = data_out(i)
                        c.Addr += 1
                    Next
                Case &H86
                    c.Eeprom.Remove(c.Page)
                Case Else
                    If num_bytes > 1 Then
                        Dim v As Integer = data_out(1)
                        If num_bytes > 2 Then v += 256 * data_out(2)
                        If c.Pointer = &H89 Then v = If(v = &HFF, 1, 0)
                        If c.Pointer = &H88 Then c.Regs(3) = (c.Regs(3) And Not 1) Or If(v = &HFF, 1, 0)
                        c.Regs(c.Pointer) = v
                    ElseIf c.Pointer = &H81 And (flags And AardvarkI2cFlags.AA_I2C_NO_STOP) = 0 Then
                        c.Regs = New Integer(255) {}
                    End If
            End Select
            Return num_bytes
        End Function

        ' Reads from the command code last written (register LSB first, or EEPROM bytes after 85h).
        Public Shared Function aa_i2c_read(ByVal aardvark As Integer, ByVal slave_addr As UShort, ByVal flags As AardvarkI2cFlags, ByVal num_bytes As UShort, ByVal data_in As Byte()) As Integer
            If aardvark <> HANDLE Or Not is_open Then Return AardvarkStatus.AA_INVALID_HANDLE
            If Not chips.ContainsKey(slave_addr) Then Return 0
            Dim c As Chip = chips(slave_addr)
            For i As Integer = 0 To num_bytes - 1
                If c.Pointer = &H85 Then
                    data_in(i) = c.EPage()(c.Addr And 511)
                    c.Addr += 1
                Else
                    data_in(i) = If(i < 2, (c.Regs(c.Pointer) >> (8 * i)) And 255, 0)
                End If
            Next
            Return num_bytes
        End Function
    End Class
End Namespace

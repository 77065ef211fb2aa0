''' <summary>
''' Lists one device's registers and lets the user read, write or send each one over I2C, with the
''' value shown in hex, decimal and bit-toggle views. Load fills the list from the shared Reg table
''' and sets up register 3. Picking an item calls frm_Registers_Setup, which lays out the controls
''' for that register's access type and width and may read it once. A read fills the hex box, whose
''' handler fills the decimal box, which redraws the bits. The form's Name is the device id passed
''' to every I2C call.
''' </summary>
Public Class frm_Registers
    ''' <summary>
    ''' Result of the last I2C transfer. The timer polls only while it is True, so one failed
    ''' transfer pauses continuous reading until a later read or write succeeds.
    ''' </summary>
    Dim I2C_Flag As Boolean
    ''' <summary>
    ''' Address of the register on screen, used by the Read, Write and timer handlers; it starts at
    ''' 3 on load.
    ''' </summary>
    Dim Reg_Selected As Integer

    Private Sub frm_Registers_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Label_Refresh(Me.Text)
        ' The form's Name holds its numeric device id, and polling runs only while this window is
        ' active.
        Selected_ID = CInt(Me.Name)
        Timer1.Enabled = True
    End Sub
    Private Sub frm_Registers_Deactivate(sender As Object, e As System.EventArgs) Handles Me.Deactivate
        Timer1.Enabled = False
    End Sub

    Private Sub frm_Registers_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        lv_Reg.Items.Clear()
        ' Only rows of Reg with a non-empty name are listed, as the address in hex without leading
        ' zeros plus " h". For example, 26 shows as "1A h", which the selection handler parses
        ' back.
        For i As Integer = 0 To 255
            If Reg(i, 0) <> "" Then
                lv_Reg.Items.Add(Hex(i) & " h").SubItems.Add(Reg(i, 0))
            End If
        Next
        frm_Registers_Setup(3)
        Reg_Selected = 3
    End Sub

    Private Sub lv_Reg_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lv_Reg.SelectedIndexChanged
        If lv_Reg.SelectedItems.Count > 0 Then
            lbl_CmdCode.Text = lv_Reg.SelectedItems(0).Text
            ' Splitting "1A h" on "h" leaves "1A " in front, which Val reads as hex, giving 26.
            Dim register() As String = lv_Reg.SelectedItems(0).Text.Split("h")
            Dim regadd As Integer = Val("&H" & register(0) & "&")
            frm_Registers_Setup(regadd)
            Reg_Selected = regadd
        End If
    End Sub

    Private Sub frm_Registers_Setup(ByVal regadd As Integer)
        Dim ImagePath As String
        ' Column 4 of Reg names the picture. The backslashes become the platform's separator so
        ' the path also resolves where that is "/".
        ImagePath = Application.StartupPath & "\Restricted\Registers\Images\" + Reg(regadd, 4) + ".png"
        pctbx_desc.Image = New Bitmap(ImagePath.Replace("\", IO.Path.DirectorySeparatorChar))

        lbl_CmdName.Text = Reg(regadd, 0)             'command name
        ' Column 1 of Reg is the access type. Readable types show Read and read the register at
        ' once unless read-back is disabled. Writable types show Write, and a Send command hides
        ' every data field.
        Select Case Reg(regadd, 1)
            Case "RO"
                lbl_CmdType.Text = "Read Only"
                btn_WriteSend.Visible = False
                lbl_lblDataHex.Visible = True
                lbl_lblDataDec.Visible = True
                lbl_lblDataBin.Visible = True
                txbx_DataHex.Visible = True
                txbx_DataDec.Visible = True
                btn_Read.Visible = True
                ckbx_ContRead.Visible = True
                ckbx_DisReadBk.Visible = True
                If Not ckbx_DisReadBk.Checked Then
                    Get_Data(regadd)
                End If
            Case "RW"
                lbl_CmdType.Text = "Read / Write"
                btn_WriteSend.Visible = True
                btn_WriteSend.Text = "Write"
                btn_WriteSend.Left = 862
                lbl_lblDataHex.Visible = True
                lbl_lblDataDec.Visible = True
                lbl_lblDataBin.Visible = True
                txbx_DataHex.Visible = True
                txbx_DataDec.Visible = True
                btn_Read.Visible = True
                ckbx_ContRead.Visible = True
                ckbx_DisReadBk.Visible = True
                If Not ckbx_DisReadBk.Checked Then
                    Get_Data(regadd)
                End If
            Case "WO"
                lbl_CmdType.Text = "Write Only"
                btn_WriteSend.Visible = True
                btn_WriteSend.Text = "Write"
                btn_WriteSend.Left = 862
                lbl_lblDataHex.Visible = True
                lbl_lblDataDec.Visible = True
                lbl_lblDataBin.Visible = True
                txbx_DataHex.Visible = True
                txbx_DataDec.Visible = True
                btn_Read.Visible = False
                ckbx_ContRead.Visible = False
                ckbx_DisReadBk.Visible = False
            Case "S"
                lbl_CmdType.Text = "Send"
                btn_WriteSend.Visible = True
                btn_WriteSend.Text = "Send"
                btn_WriteSend.Left = 636
                lbl_lblDataHex.Visible = False
                lbl_lblDataDec.Visible = False
                lbl_lblDataBin.Visible = False
                txbx_DataHex.Visible = False
                txbx_DataDec.Visible = False
                btn_Read.Visible = False
                ckbx_ContRead.Visible = False
                ckbx_DisReadBk.Visible = False
        End Select
        Dim Val_Type As Integer
        If Reg(regadd, 1) = "RW" Or Reg(regadd, 1) = "WO" Then
            Val_Type = 0
        Else
            Val_Type = 40
        End If
        ' A 2-byte register shows its high byte above the low byte.
        Select Case Reg(regadd, 2)
            Case "2"
                bits_High.Visible = lbl_lblDataBin.Visible
                bits_Low.Top = 136
            Case "1"
                bits_High.Visible = False
                bits_Low.Top = 90
        End Select
        bits_Low.Visible = lbl_lblDataBin.Visible
    End Sub

    Private Sub Get_Data(ByVal regadd As Integer)
        ' The byte width becomes the top bit index: 2 bytes give 15 and 1 byte gives 7.
        Dim bits As Integer = 8 * Reg(regadd, 2) - 1
        Dim output As Integer
        ' The flag is kept for the timer. On failure the boxes keep their previous value.
        I2C_Flag = I2C(CInt(Me.Name), regadd, "R", bits, 0, output)
        If I2C_Flag Then
            txbx_DataHex.Text = Hex(output)
        End If
    End Sub

    Private Sub txbx_DataHex_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbx_DataHex.TextChanged
        If txbx_DataHex.Text <> "" Then
            Dim Flag As Boolean = Hex_Data_Field_Valid(txbx_DataHex.Text)
            ' At most four valid hex digits are converted, capping the value at FFFF to match the
            ' 65536 limit in the decimal handler.
            If Flag And txbx_DataHex.Text.Length < 5 Then
                txbx_DataDec.Text = CInt("&H" & txbx_DataHex.Text)
            End If
        End If
    End Sub

    Private Sub txbx_DataDec_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbx_DataDec.TextChanged
        If txbx_DataDec.Text <> "" Then
            ' Larger values are ignored so both bit rows can hold the value. Val gives 0 for text
            ' that doesn't start with a number.
            If Val(txbx_DataDec.Text) < 65536 Then
                txbx_DataHex.Text = Hex(Val(txbx_DataDec.Text))
                Show_Bits(Val(txbx_DataDec.Text))
            End If
        End If
    End Sub

    ' bit_8_array takes one "0"/"1" per bit, bit 0 first.
    Private Sub Show_Bits(ByVal value As Integer)
        Dim low(7) As String, high(7) As String
        For i As Integer = 0 To 7
            ' Each bit becomes "0" or "1". For example, 421 (1A5 h) gives low bits 1,0,1,0,0,1,0,1
            ' from bit 0, and a high row with only bit 0 set.
            low(i) = (value >> i) And 1
            high(i) = (value >> (i + 8)) And 1
        Next
        bits_Low.SetBitsToOutput(low)
        bits_High.SetBitsToOutput(high)
    End Sub

    ' A clicked bit has already flipped; the boxes take the new value.
    Private Sub bits_Clicked() Handles bits_Low.bit_8_arrayClicked, bits_High.bit_8_arrayClicked
        ' For example, a high row of 1 and a low row of 165 give 421. Writing it to the decimal
        ' box then updates the hex box and both rows.
        txbx_DataDec.Text = bits_High.BinToDec() * 256 + bits_Low.BinToDec()
    End Sub

    Private Sub btn_Read_Click(sender As System.Object, e As System.EventArgs) Handles btn_Read.Click
        Get_Data(Reg_Selected)
    End Sub

    ''' <summary>
    ''' Returns True when every character is 0-9, A-F or a-f, stopping at the first other character.
    ''' An empty string passes, but the caller skips empty text.
    ''' </summary>
    Function Hex_Data_Field_Valid(ByRef field_val As String) As Boolean
        Dim field_val_str(4) As String      'track individual characters
        Dim HexChrArr(22) As String         ' acceptable hexadecimal characters
        Dim i As Integer    ' counter

        HexChrArr(0) = "0"
        HexChrArr(1) = "1"
        HexChrArr(2) = "2"
        HexChrArr(3) = "3"
        HexChrArr(4) = "4"
        HexChrArr(5) = "5"
        HexChrArr(6) = "6"
        HexChrArr(7) = "7"
        HexChrArr(8) = "8"
        HexChrArr(9) = "9"
        HexChrArr(10) = "A"
        HexChrArr(11) = "B"
        HexChrArr(12) = "C"
        HexChrArr(13) = "D"
        HexChrArr(14) = "E"
        HexChrArr(15) = "F"
        HexChrArr(16) = "a"
        HexChrArr(17) = "b"
        HexChrArr(18) = "c"
        HexChrArr(19) = "d"
        HexChrArr(20) = "e"
        HexChrArr(21) = "f"

        Hex_Data_Field_Valid = True
        For i = 0 To (field_val.Length - 1) Step 1
            If i <= field_val_str.GetUpperBound(0) Then
                field_val_str(i) = field_val.Substring(i, 1) 'operation will return a string 
            End If
            Dim hex_valid_chr As Boolean = False
            For i2 = 0 To 21 Step 1
                If field_val.Substring(i, 1) = HexChrArr(i2) Then
                    hex_valid_chr = True
                End If
            Next
            If hex_valid_chr = False Then
                Hex_Data_Field_Valid = False
                Exit For
            End If
        Next
    End Function

    Private Sub btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles btn_Close.Click
        frm_Win_Navi.Del_Win(Me.Text)
        ' If another child is active, this form is selected first so that it is the active child
        ' when it closes.
        If frm_Main.ActiveMdiChild.Name <> Me.Name Then
            Me.Select()
        End If
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Rereads the shown register only when continuous read is ticked and the last transfer
        ' succeeded.
        If ckbx_ContRead.Checked And I2C_Flag Then
            Get_Data(Reg_Selected)
        End If
    End Sub

    Private Sub UpdateVal()
        Dim temp_data As Integer = 0
        txbx_DataDec.Text = temp_data
    End Sub

    Private Sub btn_WriteSend_Click(sender As System.Object, e As System.EventArgs) Handles btn_WriteSend.Click
        ' The decimal box supplies the data. RW and WO registers get a "W" transfer, and any other
        ' type (a Send command, per the setup) gets "S". The result sets the flag the timer
        ' checks.
        Dim bits As Integer = 8 * Reg(Reg_Selected, 2) - 1
        Dim input As Integer = Val(txbx_DataDec.Text)
        If Reg(Reg_Selected, 1) = "RW" Or Reg(Reg_Selected, 1) = "WO" Then
            I2C_Flag = I2C(CInt(Me.Name), Reg_Selected, "W", bits, 0, input)
        Else
            I2C_Flag = I2C(CInt(Me.Name), Reg_Selected, "S", bits, 0, input)
        End If
    End Sub
End Class

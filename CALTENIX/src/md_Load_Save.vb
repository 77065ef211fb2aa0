''' <summary>
''' Moves register and board settings between files, the device and its EEPROM. Load_Reg_Map must
''' run first: it fills Reg, whose access column (1), width column (2) and flag column (3) decide
''' which of the 256 addresses Save_Reg, the two CRC functions, Re_Load_Reg, Load_Reg and Save_Hex
''' touch. Register values pass through Reg_Value by way of Get_Data and Set_Data. The 41 board
''' values live in Board(0..40, id), named by Board_Name. The first line of 1043.nr holds the
''' default board path that Load_Default_Board follows and that Save_Board and Load_Board offer to
''' update.
''' </summary>
Module md_Load_Save
    Public Sub Load_Reg_Map()
        Dim s As String
        Dim tmp1 As String
        Dim i As Integer, j As Integer, k As Integer
        Dim tmp2(1) As String

        ' Load register map
        s = Application.StartupPath & "\Restricted\Registers\PRIRORIO1046RegList.rin"
        Dim file As New System.IO.StreamReader(s)
        i = 0
        s = file.ReadLine()
        Do Until s Is Nothing
            ' The text before the first comma holds the address after an "x"; its hex digits give
            ' the row index, so line order in the file does not matter.
            k = InStr(s, ",")
            tmp1 = Left(s, k - 1)
            tmp2 = Split(tmp1, "x")
            i = Val("&H" & tmp2(1) & "&")
            Reg(i, 4) = IIf(tmp2(1) = "", "blank", tmp2(1))
            tmp2 = Split(s, ",")
            Reg(i, 0) = tmp2(1)
            ' An empty access field means read-only and "W" means read-write; any other text, such
            ' as "WO", is kept as written.
            If tmp2(2) = "" Then
                Reg(i, 1) = "RO"
            ElseIf tmp2(2) = "W" Then
                Reg(i, 1) = "RW"
            Else
                Reg(i, 1) = tmp2(2)
            End If
            ' Width is 2 only for the text "2" and 1 otherwise; flag column 3 is 1 only for "1",
            ' and rows flagged 1 are skipped by every save, CRC and reload loop below.
            Reg(i, 2) = IIf(tmp2(3) = "2", 2, 1)
            Reg(i, 3) = IIf(tmp2(4) = "1", 1, 0)
            s = file.ReadLine()
        Loop

        s = Application.StartupPath & "\Restricted\Registers\PRIRORIO1046RegList2.bin"
        Dim file2 As New System.IO.StreamReader(s)
        i = 0
        s = file2.ReadLine()
        ' Exactly 41 lines are read, one per Board index 0 to 40, matching the loops in Save_Board
        ' and the EEPROM routines.
        Do Until i = 41
            tmp2 = Split(s, ",")
            Board_Name(i, 0) = tmp2(0)
            Board_Name(i, 1) = tmp2(1)
            i = i + 1
            s = file2.ReadLine()
        Loop
    End Sub
    Public Sub Save_Reg(ByVal FileName As String, ByVal id As Integer)
        Dim i As Integer, sw As System.IO.StreamWriter
        sw = New System.IO.StreamWriter(FileName)
        ' Each matching register is read from the device first, so the file holds live values, one
        ' per line in the form "Reg(1Fh) = 3Ch - name", which Load_Reg and File_CRC parse back.
        For i = 0 To 255
            If (Reg(i, 1) = "RW" Or Reg(i, 1) = "WO") And Reg(i, 3) = 0 Then
                Call Get_Data(i, id)
                sw.WriteLine("Reg(" & Hex(i) & "h) = " & Hex(Reg_Value(i, id)) & "h - " & Reg(i, 0))
            End If
        Next i
        sw.Close()
        sw.Dispose()
    End Sub
    ''' <summary>
    ''' Returns the number of set bits in the low byte of every writable, unflagged register except
    ''' address 17, reading each from the device; a value of 3Ch adds 4.
    ''' </summary>
    Public Function Device_CRC(ByVal id As Integer) As Integer
        Dim i As Integer
        Dim j As Integer
        Dim CRC As Integer = 0
        For i = 0 To 255
            If (Reg(i, 1) = "RW" Or Reg(i, 1) = "WO") And Reg(i, 3) = 0 And i <> 17 Then
                Call Get_Data(i, id)
                For j = 0 To 7
                    CRC = CRC + ((((Reg_Value(i, id)) And (2 ^ j)) / (2 ^ j)))
                Next j
            End If
        Next i
        Device_CRC = CRC
    End Function
    ''' <summary>
    ''' Applies the same bit count to a file written by Save_Reg, with the same register filter and
    ''' exclusion of address 17, so it matches Device_CRC when the low bytes agree. Values go into
    ''' Reg_Value_CRC, leaving Reg_Value untouched.
    ''' </summary>
    Public Function File_CRC(ByVal FileName As String, ByVal id As Integer) As Integer
        Dim s As String
        Dim sLine As String
        Dim i As Integer, j As Integer, k As Integer
        Dim r As System.IO.StreamReader = New System.IO.StreamReader(FileName)
        Dim CRC As Integer = 0
        Dim Addb10 As Integer = 0

        sLine = r.ReadLine()
        Do Until sLine Is Nothing
            ' The address is the hex text between "(" and the first "h"; for "Reg(1Fh) = 3Ch" this
            ' gives 31.
            i = InStr(sLine, "(")
            s = Mid(sLine, i + 1) 'Remove characters including (
            i = InStr(s, "h")
            s = Left(s, i - 1) 'Remove characters including h.  Hex address, should be 2 characters
            Addb10 = Val("&H" & s & "&")
            If (Reg(Addb10, 1) = "RW" Or Reg(Addb10, 1) = "WO") And Reg(Addb10, 3) = 0 And Addb10 <> 17 Then
                i = InStr(sLine, "=")
                s = Mid(sLine, i + 2) 'Remove characters including =, and the single white space
                i = InStr(s, "h")
                s = Left(s, i - 1) 'Remove characters including h.  Hex byte value, should be 2 characters
                Reg_Value_CRC(Addb10, id) = Val("&H" & s & "&")
                For j = 0 To 7
                    CRC = CRC + ((((Reg_Value_CRC(Addb10, id)) And (2 ^ j)) / (2 ^ j)))
                Next j
            End If
            sLine = r.ReadLine()
        Loop
        r.Close()
        File_CRC = CRC
    End Function
    ''' <summary>
    ''' With "Read", values are read from the device and then written back. With "Write", the stored
    ''' values are written twice. With any other text, only the final write pass runs.
    ''' </summary>
    Public Sub Re_Load_Reg(id As Integer, type As String)
        Dim i As Integer
        Select Case type
            Case "Write"
                For i = 0 To 255
                    If Reg(i, 0) <> "" And Reg(i, 3) = 0 Then
                        If Reg(i, 1) = "RW" Or Reg(i, 1) = "WO" Then Call Set_Data(i, id)
                    End If
                Next i
            Case "Read"
                For i = 0 To 255
                    If Reg(i, 0) <> "" And Reg(i, 3) = 0 Then
                        If Reg(i, 1) = "RW" Or Reg(i, 1) = "WO" Then Call Get_Data(i, id)
                    End If
                Next i
        End Select
        For i = 0 To 255
            If Reg(i, 0) <> "" And Reg(i, 3) = 0 Then
                If Reg(i, 1) = "RW" Or Reg(i, 1) = "WO" Then Call Set_Data(i, id)
            End If
        Next i
    End Sub
    Public Sub Load_Reg(ByVal FileName As String, ByVal id As Integer, ByVal file As Boolean)
        Dim s As String
        Dim sLine As String
        Dim i As Integer, j As Integer, k As Integer
        Dim reopen As Boolean

        Dim r As System.IO.StreamReader = New System.IO.StreamReader(FileName)
        i = 0
        sLine = r.ReadLine()

        Do Until sLine Is Nothing

            ' Uses the same parsing as File_CRC, but each accepted value is written to the device
            ' as soon as its line is read.
            k = InStr(sLine, "(")
            s = Mid(sLine, k + 1) 'Remove characters including (
            k = InStr(s, "h")
            s = Left(s, k - 1) 'Remove characters including h.  Hex address, should be 2 characters
            i = Val("&H" & s & "&")

            If Reg(i, 0) <> "" And Reg(i, 3) = 0 Then
                If Reg(i, 1) = "RW" Or Reg(i, 1) = "WO" Then
                    k = InStr(sLine, "=")
                    s = Mid(sLine, k + 2) 'Remove characters including =, and the single white space
                    k = InStr(s, "h")
                    s = Left(s, k - 1) 'Remove characters including h.  Hex byte value, should be 2 characters
                    Reg_Value(i, id) = Val("&H" & s & "&")
                    Call Set_Data(i, id)
                End If
            End If
            sLine = r.ReadLine()
        Loop
        r.Close()
        reopen = False

        ' Builds the Setup window title from Device_Address columns 3 and 2. An open window with
        ' that title is closed and reopened so it shows the new values; otherwise a new one is
        ' opened.
        s = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Setup"

        Dim frm As Form
        For Each frm In frm_Main.MdiChildren
            If frm.Text = s Then
                frm_Win_Navi.Del_Win(frm.Text)
                frm.Close()

                Call Open_Window("Setup", id)
                reopen = True
            End If
        Next
        If reopen = False Then Call Open_Window("Setup", id)
    End Sub

    Public Sub Load_Default_Board(ByRef Dev_Num As Integer)
        Dim s As String
        Dim tmp2(1) As String
        Dim tempStr(1) As String


        Dim file As New System.IO.StreamReader(Application.StartupPath & "\Restricted\Board\1043.nr")
        s = file.ReadLine
        file.Close()
        file.Dispose()

        ' Takes the text after "s\" and before the first "."; a stored line "\Board
        ' Settings\foo.46b" gives "foo". The built-in name loads from the program folder. Any
        ' other name is treated as a path under the user's Documents subfolder.
        tmp2 = Split(s, "s\")
        tempStr = Split(tmp2(1), ".")
        If tempStr(0) = "ADI_Default" Then
            s = "\Board Settings\ADI_Default.46b"
            Call Load_Board(Application.StartupPath & s, Dev_Num)
        Else
            Dim MyDocPath As String
            MyDocPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            Call Load_Board(MyDocPath & "\DortaTor Inc\CALTENIX" & s, Dev_Num)
        End If

        ' Element 2 of the path split on "\" is the file name, for example "foo.46b", shown in the
        ' label.
        tmp2 = Split(s, "\")
        frm_Tools.lblbf.Text = tmp2(2)
    End Sub

    Public Sub Sim_Reg()
        Call Load_Reg(Application.StartupPath & "\Restricted\Registers\Sim-Mode.46r", 0, False)
        frm_Tools.lblrf.Text = "Simulation Mode"
    End Sub
    Private Sub releaseObject(ByVal obj As Object)
        ' Purpose: Release an object and explicitly cleanup
        Try
            ' Releases the COM reference and ignores any exception, then forces a garbage
            ' collection either way.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
    Public Sub Save_Board(ByVal FileName As String, ByVal id As Integer)
        Dim i As Integer
        Dim tmp2(1) As String
        Dim s As String
        Dim sw As System.IO.StreamWriter

        sw = New System.IO.StreamWriter(FileName)
        ' Each line is "name = value text", which Load_Board reads back by taking the token after
        ' "= ".
        For i = 0 To 40
            sw.WriteLine(Board_Name(i, 0) & " = " & Board(i, id) & " " & Board_Name(i, 1))
        Next i
        sw.Close()
        sw.Dispose()


        tmp2(1) = ""
        FileName = Replace(FileName, "/", "\") ' Mono's dialogs join folder and file with "/"
        ' If the path contains the Documents subfolder marker, the split changes it, and tmp2(1)
        ' is the path below that folder. This is the same relative form that Load_Default_Board
        ' appends to the Documents path.
        tmp2 = Split(FileName, "DortaTor Inc\CALTENIX")
        Dim file2 As New System.IO.StreamReader(Application.StartupPath & "\Restricted\Board\1043.nr")
        s = file2.ReadLine
        file2.Close()
        file2.Dispose()
        If tmp2(0) <> FileName Then
            If tmp2(1) <> s Then
                If MsgBox("Do you want to set this file as your default initialization file?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Call Update1043nr(tmp2(1))
            End If
        End If
    End Sub
    Public Sub Update1043nr(ByVal s As String)
        Dim FileName As String
        FileName = Application.StartupPath & "\Restricted\Board\1043.nr"
        Dim sw As System.IO.StreamWriter
        sw = New System.IO.StreamWriter(FileName)
        sw.WriteLine(s)
        sw.Close()
        sw.Dispose()
        MsgBox("File set as your default initialization file")
    End Sub
    Public Sub Load_Board(ByVal FileName As String, ByVal id As Integer)
        Dim s As String
        Dim i As Integer, j As Integer
        Dim tmp1 As String

        ' Line n sets Board(n, id) from the text between "= " and the next space; Val returns 0
        ' for text it cannot read.
        Dim r As System.IO.StreamReader = New System.IO.StreamReader(FileName)
        i = 0
        s = r.ReadLine()
        Do Until s Is Nothing
            j = InStr(s, "=")
            tmp1 = Mid(s, j + 2)
            j = InStr(tmp1, " ")
            tmp1 = Left(tmp1, j - 1)
            Board(i, id) = Val(tmp1)
            s = r.ReadLine()
            i = i + 1
        Loop

        s = ".." & Trim(Str(Device_Address(id, 3))) & "-" & Trim(Hex(Device_Address(id, 2))) & "h: Setup"

        Dim frm As Form
        ' Unlike Load_Reg, a Setup window is only reopened if one is already open.
        For Each frm In frm_Main.MdiChildren
            If frm.Text = s Then
                frm_Win_Navi.Del_Win(frm.Text)
                frm.Close()
                Call Open_Window("Setup", id)

            End If
        Next
        r.Close()
        r.Dispose()
        ' Nominal values and limits are recalculated from the newly loaded Board values.
        Call Cal_Nom(id)
        Call Cal_Limits(id)


        Dim temp(1) As String
        temp(1) = ""
        FileName = Replace(FileName, "/", "\") ' Mono's dialogs join folder and file with "/"
        temp = Split(FileName, "DortaTor Inc\CALTENIX")
        Dim u As New System.IO.StreamReader(Application.StartupPath & "\Restricted\Board\1043.nr")
        Dim sand As String
        sand = u.ReadLine
        u.Close()
        u.Dispose()
        ' When called through Load_Default_Board, the relative path already equals the stored
        ' line, or the marker is absent, so no prompt appears.
        If temp(0) <> FileName Then
            If temp(1) <> sand Then
                If MsgBox("Do you want to set this file as your default initialization file?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Call Update1043nr(temp(1))
                End If
            End If
        End If

    End Sub
    Private Sub Get_Data(ByVal regadd As Integer, ByVal id As Integer)
        Dim x As Integer
        Dim j As Integer
        ' The bit index passed to I2C is 7 for one-byte registers and 15 for two-byte ones.
        x = 8 * Reg(regadd, 2) - 1
        Call I2C(id, regadd, "R", x, 0, j)

        Reg_Value(regadd, id) = j
    End Sub

    Private Sub Set_Data(ByVal regadd As Integer, ByVal id As Integer)
        Dim x As Integer
        Dim j As Integer
        x = 8 * Reg(regadd, 2) - 1
        j = Reg_Value(regadd, id)
        Call I2C(id, regadd, "W", x, 0, j)
    End Sub

    Public Sub Load_Board_EEPROM(ByVal id As Integer)
        Dim c As Integer, m As Integer, exp As Integer, n As Integer

        Call md_Aardvark_ADI.EEPROM(id, 141, "R", &H1FF, 0)
        ' The values 1, 2, 3 in the first three slots are the marker written by Save_Board_EEPROM.
        ' Without them, the default board file is loaded instead.
        If EEPROM_GUI_Val(0, 0, id) = 1 And EEPROM_GUI_Val(1, 0, id) = 2 And EEPROM_GUI_Val(2, 0, id) = 3 Then

            For c = 0 To 40
                ' Board index c uses slots (c+1)*3 onward in the order m, exp, n: c = 0 uses 3 to
                ' 5 and c = 40 uses 123 to 125.
                m = EEPROM_GUI_Val((c + 1) * 3, 0, id)
                exp = EEPROM_GUI_Val((c + 1) * 3 + 1, 0, id)
                n = EEPROM_GUI_Val((c + 1) * 3 + 2, 0, id)
                Call Mant_Exp("V", Board(c, id), exp, m, n)
                frm_Tools.lblbf.Text = "CALTENIX"
            Next c
        Else
            Call Load_Default_Board(id)
        End If
        Call Cal_Nom(id)
        Call Cal_Limits(id)
    End Sub


    Public Sub Save_Board_EEPROM(ByVal id As Integer)
        Dim c As Integer, m As Integer, exp As Integer, n As Integer
        EEPROM_GUI_Val(0, 0, id) = 1
        EEPROM_GUI_Val(1, 0, id) = 2
        EEPROM_GUI_Val(2, 0, id) = 3
        For c = 0 To 40
            Call Mant_Exp("ME", Board(c, id), exp, m, n)
            EEPROM_GUI_Val((c + 1) * 3, 0, id) = m
            EEPROM_GUI_Val((c + 1) * 3 + 1, 0, id) = exp
            EEPROM_GUI_Val((c + 1) * 3 + 2, 0, id) = n
        Next c
        ' EEPROM calls are wrapped between the unlock and lock settings, with a "Re" call before
        ' the write.
        Call Set_Val("Unlock EEPROM", id)
        Call md_Aardvark_ADI.EEPROM(id, 141, "Re", &H1FF, 0)
        Call md_Aardvark_ADI.EEPROM(id, 141, "W", &H1FF, 0)
        Call Set_Val("Lock EEPROM", id)
    End Sub


    Public Sub Save_Hex(ByVal FileName As String, ByVal id As Integer)
        Dim i As Integer
        Dim j As Int64
        Dim x As String
        Dim c As Integer, m As Integer, exp As Integer, n As Integer
        Dim sw As System.IO.StreamWriter
        sw = New System.IO.StreamWriter(FileName)


        For i = 0 To 125
            If Reg(i, 0) <> "Reserved" Then
                Get_Data(i, id)
                ' Each data record has one byte at address 00ii, so the Intel HEX checksum is the
                ' two's complement of 1 + i + value. For i = 5 and value 3Ch the sum is 66, and
                ' 256 - 66 = 190 gives "BE".
                j = 1 + i + ((Reg_Value(i, id) And 255))
                j = 256 - j
                j = j And 255
                sw.WriteLine(":01" & "00" & rHex(i) & "00" & rHex(Reg_Value(i, id) And 255) & rHex(j))
            End If
        Next i

        'Security lockout value. ALWAYS 0
        j = 0
        '          ":LLAAAATTDD"
        j = 2 + &H0 + &H0 + &H85 + &H0 + &H0 + &H0
        ' 256 - (2 + 85h) = 121, giving checksum "79".
        j = 256 - j
        j = j And 255
        sw.WriteLine(":02" & "00" & "85" & "00" & "00" & "00" & rHex(j))

        j = 0
        '          ":LLAAAATTDD"
        x = rHex(1) & rHex(2) & rHex(3)
        ' The record holds 7Eh = 126 bytes at address 8Dh = 141, the same offset passed to EEPROM.
        ' These are the 1, 2, 3 marker followed by 41 triples of m, exp, n, the same layout
        ' Save_Board_EEPROM builds.
        j = (&H7E + &H0 + &H8D + &H0 + 1 + 2 + 3)
        For c = 0 To 40
            Call Mant_Exp("ME", Board(c, id), exp, m, n)
            j = j + exp + m + n
            x = x & rHex(m) & rHex(exp) & rHex(n)
        Next

        j = 256 - j
        j = j And 255

        sw.WriteLine(":7E" & "00" & "8D" & "00" & x & rHex(j))


        ' The end-of-file record that closes an Intel HEX file.
        sw.WriteLine(":00000001FF")
        sw.Close()
        sw.Dispose()
    End Sub

    Private Function rHex(ByVal s As Int64) As String
        ' Pads values below 16 to two digits: 5 gives "05" and BEh gives "BE". Values above 255
        ' give more than two digits.
        If s < &H10 Then
            rHex = "0" & Hex(s)
        Else
            rHex = Hex(s)
        End If
    End Function


End Module

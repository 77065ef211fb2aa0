''' <summary>
''' A form that shows link status and device selection and sends button actions to other forms and
''' to device-access routines. frm_Link_Setup reads the shared globals No_of_Aardvark, Num_Dev,
''' Device_Address, first_dev_scan and dev_scan. From them it picks one of three layouts: none
''' found, one device, or several devices. It also fills a combo box whose index is stored in
''' Global_ID. Load starts the indicator timer before the first setup. A scan clears first_dev_scan,
''' shows frm_Devices and runs setup again. The EEPROM, lock and board buttons work on Selected_ID.
''' </summary>
Public Class frm_Link

#Region "Mode"

    Private Sub btn_Scan_MouseEnter(sender As Object, e As EventArgs) Handles btn_Scan.MouseEnter
        ToolTip1.SetToolTip(Me.btn_Scan, "Scan for CALTENIX")
    End Sub

    Private Sub btn_FileIO_MouseEnter(sender As Object, e As EventArgs) Handles btn_FileIO.MouseEnter
        ToolTip1.SetToolTip(Me.btn_FileIO, "Open Toolbar for Save and Load options")
    End Sub

    Private Sub btn_Dashboard_MouseEnter(sender As Object, e As EventArgs) Handles btn_Dashboard.MouseEnter
        ToolTip1.SetToolTip(Me.btn_Dashboard, "Open Dashboard for Monitor and Control")
    End Sub

    Private Sub btn_EEPROM_MouseEnter(sender As Object, e As EventArgs) Handles btn_EEPROM.MouseEnter
        ToolTip1.SetToolTip(Me.btn_EEPROM, "Program Register contents into EEPROM")
    End Sub

    Private Sub btn_Spy_MouseEnter(sender As Object, e As EventArgs) Handles btn_Spy.MouseEnter
        ToolTip1.SetToolTip(Me.btn_Spy, "Open spy window to monitor I2C communication between GUI and Device")
    End Sub

    Private Sub btn_BEEPROM_MouseEnter(sender As Object, e As EventArgs) Handles btn_BEEPROM.MouseEnter
        ToolTip1.SetToolTip(Me.btn_BEEPROM, "Program Board Settings to EEPROM")
    End Sub

    Private Sub btn_Unlock_MouseEnter(sender As Object, e As EventArgs) Handles btn_Unlock.MouseEnter
        ToolTip1.SetToolTip(Me.btn_Unlock, "Lock / Unlock Trim Registers")
    End Sub

#End Region

    Private Sub frm_Link_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The Top values of 155 and 224 used in frm_Link_Setup are greater than this height, so
        ' controls placed there fall below the visible area when they sit directly on the form.
        Me.Height = 95

        Frm_Link_Indicator1.start_Timer()

        frm_Link_Setup()


    End Sub

    ''' <summary>
    ''' The Tools and Dashboard buttons swap between Y 58 and Y 100. The dashboard timer is stopped
    ''' while Tools is selected.
    ''' </summary>
    Private Sub btn_FileIO_Click(sender As Object, _
                          e As EventArgs) Handles btn_FileIO.Click

        frm_Tools.Select()
        frm_DashBoard.Timer1.Enabled = False
        btn_FileIO.Location = New Point(42, 100)
        btn_Dashboard.Location = New Point(42, 58)

    End Sub

    Private Sub btn_Dashboard_Click(sender As Object, _
                          e As EventArgs) Handles btn_Dashboard.Click

        frm_DashBoard.Select()
        btn_FileIO.Location = New Point(42, 58)
        btn_Dashboard.Location = New Point(42, 100)
        ' The dashboard timer is turned back on, undoing the stop made by the FileIO click.
        frm_DashBoard.Timer1.Enabled = True

    End Sub


    ''' <summary>
    ''' A scan flag changes only the label position and text. The combo box is filled only in the
    ''' branch for more than one device.
    ''' </summary>
    Public Sub frm_Link_Setup()

        Dim i As Integer
        Dim iLabel As Integer = 0

        If No_of_Aardvark > 0 Then
            If Num_Dev = 1 Then
                Frm_Link_Indicator1.partConnected()

                If first_dev_scan Or dev_scan Then
                    lbl_SimMd.Text = "Scanning ..."
                    lbl_SimMd.Top = 24
                    lbl_SingleDevAdd.Top = 155
                    cmb_MultiDev.Top = 112
                Else
                    lbl_SimMd.Top = 224
                    lbl_SingleDevAdd.Top = 24
                    cmb_MultiDev.Top = 112

                End If

                ' Str puts a leading space before positive numbers. For example, a column 3 value
                ' of 3 and a column 2 value of 80 give ".. 3 - 50 h".
                lbl_SingleDevAdd.Text = ".." & Str(Device_Address(0, 3)) & _
                    " - " & Hex(Device_Address(0, 2)) & " h"

            Else
                Frm_Link_Indicator1.partConnected()

                If first_dev_scan Or dev_scan Then
                    lbl_SimMd.Text = "Scanning ..."
                    lbl_SimMd.Top = 24
                    lbl_SingleDevAdd.Top = 155
                    cmb_MultiDev.Top = 19
                Else
                    lbl_SimMd.Top = 224
                    lbl_SingleDevAdd.Top = 155
                    cmb_MultiDev.Top = 19
                End If
                cmb_MultiDev.Items.Clear()

                For i = 0 To Num_Dev - 1
                    ' iLabel always equals i, so each combo index matches a row of Device_Address.
                    ' The SelectedIndexChanged handler copies that index to Global_ID.
                    cmb_MultiDev.Items.Insert(iLabel, _
                        ".." & Str(Device_Address(i, 3)) & _
                    " - " & Hex(Device_Address(i, 2)) & " h")

                    iLabel += 1
                Next i
                cmb_MultiDev.Text = cmb_MultiDev.Items(0)
            End If

        Else
            Frm_Link_Indicator1.partDisconnected()

            If first_dev_scan Or dev_scan Then
                lbl_SimMd.Text = "Scanning ..."
            Else
                lbl_SimMd.Text = "Simulation Mode"
            End If

            lbl_SimMd.Top = 27
            lbl_SingleDevAdd.Top = 155
            cmb_MultiDev.Top = 112

        End If
        ' Global_ID is reset on every setup, in line with the first combo entry shown above.
        Global_ID = 0

        ' The count appears only when there are two or more; otherwise a blank keeps the label
        ' empty.
        lbl_NumArdvk.Text = IIf(No_of_Aardvark > 1, Str(No_of_Aardvark), " ")

        Frm_Link_Indicator1.setNumLabels(No_of_Aardvark, Num_Dev_SUP)
    End Sub

    Private Sub btn_Scan_Click(sender As Object, _
                           e As EventArgs) Handles btn_Scan.Click

        ' first_dev_scan is cleared first, so the setup that follows shows "Scanning ..." only if
        ' dev_scan is set. Show does not block, so the layout reflects the flags at this moment.
        first_dev_scan = False
        frm_Devices.Show()
        frm_Link_Setup()

    End Sub

    Private Sub cmb_MultiDev_SelectedIndexChanged(sender As Object, _
                        e As EventArgs) Handles cmb_MultiDev.SelectedIndexChanged
        Global_ID = cmb_MultiDev.SelectedIndex
    End Sub

    Private Sub btn_EEPROM_Click(sender As Object, e As EventArgs) Handles btn_EEPROM.Click
        Dim is_OK As Boolean
        is_OK = Set_Val("Unlock EEPROM", Selected_ID)
        ' The upload and relock run only if the check sets bit 7 of Flags4 for Selected_ID.
        is_OK = Get_Val("Check EEPROM", Selected_ID)    ' Lock Status
        If Flags4(7, Selected_ID) = 1 Then
            is_OK = Set_Val("Upload EEPROM", Selected_ID)   ' Upload
            is_OK = Set_Val("Lock EEPROM", Selected_ID)
            btn_EEPROM.BackgroundImage = frm_Main.imlst_EEPROM.Images(1)
        End If

    End Sub

    Private Sub btn_Spy_Click(sender As Object, e As EventArgs) Handles btn_Spy.Click
        frm_Spy.Show()

    End Sub

    Private Sub btn_Unlock_Click(sender As Object, e As EventArgs) Handles btn_Unlock.Click

        ' The button toggles: the current Unlock state picks the opposite command, and Unlock_Test
        ' then refreshes the state that the image choice below reads.
        If Unlock(Selected_ID) Then
            Set_Val("Lock", Selected_ID)
            Unlock_Test(Selected_ID)
        Else

            Set_Val("Unlock", Selected_ID)
            Unlock_Test(Selected_ID)

        End If
        btn_Unlock.BackgroundImage = frm_Main.imlst_Unlock.Images(IIf(Unlock(Selected_ID), 1, 0))
    End Sub

    Private Sub btn_BEEPROM_Click(sender As Object, e As EventArgs) Handles btn_BEEPROM.Click

        Save_Board_EEPROM(Selected_ID)
        ' Image 3 is set after every save call.
        btn_BEEPROM.BackgroundImage = frm_Main.imlst_EEPROM.Images(3)

    End Sub

End Class

''' <summary>
''' Compares a register CRC fetched for one device with a CRC computed from a chosen register setup
''' file, and lists registers whose current value differs from the value in Reg_Value_CRC. The
''' form's Name is parsed as an integer device index for every per-device lookup. On activation that
''' index is copied into the shared Selected_ID, which the file CRC then uses. Closing first removes
''' the form's title from the window navigator.
''' </summary>
Public Class frm_CRC

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        Call frm_Win_Navi.Del_Win(Me.Text)
        If frm_Main.ActiveMdiChild.Name <> (Me.Name) Then Me.Select()
        Me.Close()
    End Sub

    Private Sub frm_CRC_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call Label_Refresh(Me.Text)
        ' CInt throws if the form's Name is not numeric; setting Selected_ID here makes the file
        ' CRC below use this form's device.
        Selected_ID = CInt(Me.Name)
    End Sub

    Private Sub frm_CRC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Form_Setup()
    End Sub
    Private Sub Form_Setup()
        If (Simulation_Mode = True) Then
            lbl_DC.Text = "Simulaton Mode"
        Else
            lbl_DC.Text = "0"
        End If

        lbl_FC.Text = "0"
        lbl_Comp.Text = "Match / Error"
        lbl_FileName.Text = "No File Loaded"
        lv_Reg.Items.Clear()

    End Sub

    Private Sub btn_Read_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Read.Click
        If (Simulation_Mode = True) Then
            lbl_DC.Text = "Simulaton Mode"
        Else
            ' Hex gives uppercase digits without a prefix, so a CRC of 255 shows as "FF".
            lbl_DC.Text = Hex(Device_CRC(CInt(Me.Name)))
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim strr As String
        strr = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        LoadBoard.InitialDirectory = strr + "\DortaTor Inc\CALTENIX\Register Settings"
        LoadBoard.FileName = ""
        LoadBoard.Filter = "Register Setup File |*.46r"
        LoadBoard.ShowDialog()

        lbl_FileName.Text = LoadBoard.SafeFileName

        ' FileName was cleared before the dialog, so it is still empty after a cancel and no file
        ' CRC is computed.
        If LoadBoard.FileName = "" Then
        Else
            lbl_FC.Text = Hex(File_CRC(LoadBoard.FileName, Selected_ID))
        End If


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim k As Integer
        Dim i As ListViewItem
        Dim str(3) As String
        Dim CRC_Comp As String = "Match"

        lv_Reg.Items.Clear()

        For k = 0 To 255
            ' Only registers marked "RW" or "WO", with column 3 equal to 0 and index other than
            ' 17, are compared.
            If ((Reg(k, 1) = "RW" Or Reg(k, 1) = "WO") And Reg(k, 3) = 0 And k <> 17) Then
                If (Reg_Value(k, CInt(Me.Name)) = Reg_Value_CRC(k, CInt(Me.Name))) Then
                Else
                    i = lv_Reg.Items.Add(Hex(k) & " h")
                    i.SubItems.Add(Reg(k, 0))
                    i.SubItems.Add(Hex(Reg_Value(k, CInt(Me.Name))) & " h")
                    i.SubItems.Add(Hex(Reg_Value_CRC(k, CInt(Me.Name))) & " h")
                    ' A single mismatch is enough to report "Error"; the result stays "Match" only
                    ' when no row was added.
                    CRC_Comp = "Error"
                End If
            End If
        Next

        lbl_Comp.Text = CRC_Comp


    End Sub


End Class

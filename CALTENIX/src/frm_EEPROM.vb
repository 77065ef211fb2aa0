''' <summary>
''' Edits one 512-byte EEPROM page as text, with EEPROM_GUI_Val as the buffer shared between the
''' device calls and the controls. Selecting a page or reloading reads the page into the buffer,
''' then Display_Data fills the text box and the decimal list from it. Typing writes each character
''' code back into the buffer. Apply runs the "Re" and "W" EEPROM calls between an unlock and a
''' lock, then reads the page back. The buffer's page slot is the combo index plus 2, while device
''' calls use the combo index plus 143.
''' </summary>
Public Class frm_EEPROM

    Private Sub txbx_Input_TextChanged(sender As Object, e As System.EventArgs) Handles txbx_Input.TextChanged
        ' btn_Reset empties the list before it clears the box and zeroes the label and buffer
        ' itself, so its clearing stops here; a box emptied by typing zeroes the page below.
        If txbx_Input.Text = "" And lv_dec.Items.Count = 0 Then Exit Sub
        lbl_char.Text = Str(512 - Me.txbx_Input.TextLength) & " Characters left"
        Dim LenStr As Integer, StrConcat As String, Y As Integer

        'EEPROM_GUI_Val stores the Value of each byte of the Eeprom. 
        'List view is used for validation as displaying all the ASCII value in a Label pushes the form too wide.
        StrConcat = Me.txbx_Input.Text
        Me.lv_dec.Items.Clear()

        ' Always writes all 512 slots, so a 10-character text fills bytes 0 to 9 and zeroes 10 to
        ' 511. Characters past the 512th are ignored.
        For LenStr = 1 To 512
            If LenStr > Me.txbx_Input.TextLength Then
                Y = 0
            Else
                Y = Asc(Mid(StrConcat, LenStr, 1))
            End If

            ' The third index, Name, keeps each form's buffer apart. The first page (index 0)
            ' lands in slot 2.
            EEPROM_GUI_Val(LenStr - 1, cmb_Page.SelectedIndex + 2, Name) = Y 'Add PAge Offset to cmb_Page Index
            Dim lvi As ListViewItem = Me.lv_dec.Items.Add(CStr(LenStr - 1))
            lvi.SubItems.Add(CStr(Y))
        Next LenStr


    End Sub

    Private Sub frm_EEPROM_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Label_Refresh(Me.Text)
        Selected_ID = Me.Name
    End Sub

    Private Sub frm_EEPROM_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Setting the index from none to 0 raises SelectedIndexChanged, so the first page is read
        ' and shown on load.
        cmb_Page.SelectedIndex = 0
    End Sub

    Private Sub btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles btn_Close.Click
        frm_Win_Navi.Del_Win(Me.Text)
        ' This parses as (active name = Me.Name) = False, so the form is selected only when
        ' another child is active.
        If frm_Main.ActiveMdiChild.Name = Me.Name = False Then
            Me.Select()
        End If
        Me.Close()
    End Sub
    'Private Subs-------------------------------------------------------------------------------------------------
    Private Sub btn_Reset_Click(sender As System.Object, e As System.EventArgs) Handles btn_Reset.Click
        Me.lv_dec.Items.Clear()
        Me.txbx_Input.Text = ""
        Me.lbl_char.Text = "512 Characters left"

        For i = 1 To 512
            EEPROM_GUI_Val(i - 1, cmb_Page.SelectedIndex + 2, Name) = 0
            Dim lvi As ListViewItem = Me.lv_dec.Items.Add(CStr(i - 1))
            lvi.SubItems.Add(CStr(0))
        Next i
    End Sub
    '-------------------------------------------------------------------------------------------------------------

    'Private Functions-------------------------------------------------------------------------------------------
    Private Sub Get_Data()
        ' This must run before Display_Data, which only reads the buffer this call fills.
        EEPROM(Name, cmb_Page.SelectedIndex + 143, "R", 511, 0) 'Page Offset 143
    End Sub

    Private Sub Display_Data()
        Dim Y As Integer, StrConcat As String
        Dim lvi As ListViewItem

        Me.lv_dec.Items.Clear()
        StrConcat = ""

        For Y = 1 To 512
            Dim T As Integer = EEPROM_GUI_Val(Y - 1, cmb_Page.SelectedIndex + 2, Name)

            StrConcat = StrConcat & Chr(T)

            lvi = Me.lv_dec.Items.Add(CStr(Y - 1))
            lvi.SubItems.Add(CStr(T))
        Next Y
        ' When the text changes, TextChanged rebuilds the list and writes the same codes back into
        ' the buffer.
        Me.txbx_Input.Text = StrConcat

    End Sub
    '------------------------------------------------------------------------------------------------------------

    'GUI CONTROLS------------------------------------------------------------------------------------------------
    Private Sub cmb_Reload_Click(sender As System.Object, e As System.EventArgs) Handles cmb_Reload.Click
        Get_Data()
        Display_Data()
    End Sub

    Private Sub cmb_Page_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmb_Page.SelectedIndexChanged
        Get_Data()
        Display_Data()

    End Sub

    Private Sub cmb_Apply_Click(sender As System.Object, e As System.EventArgs) Handles cmb_Apply.Click
        Set_Val("Unlock EEPROM", Name)
        ' Runs while unlocked; the read-back shows what the device now holds before it is locked
        ' again.
        EEPROM(Name, cmb_Page.SelectedIndex + 143, "Re", 511, 0)
        EEPROM(Name, cmb_Page.SelectedIndex + 143, "W", 511, 0)
        Get_Data()
        Display_Data()
        Set_Val("Lock EEPROM", Name)
    End Sub
    '-------------------------------------------------------------------------------------------------------------

End Class

''' <summary>
''' Polls the chip readings and status flags selected in measurements on each 250 ms Timer1 tick.
''' Each of five channels (the choosers) plots one of them over the last 30 s, drawn on Timer2.
''' </summary>
Public Class frm_Scope
    '--------------------------------------------------------------------------------------------
    '   This is called when the window is brought into focus
    '   The purpose is to correctly label which Form's script is being run
    '---------------------------------------------------------------------------------------------
    Dim measurements(43) As Boolean
    Dim channels(4) As Integer
    ' The last 120 values of each channel (30 s of Timer1 ticks), oldest first; NaN before the first.
    Friend trace(4, 119) As Single
    Dim cmb() As ComboBox
    Private Sub frm_Scope_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Label_Refresh(Me.Text)
        Selected_ID = Me.Name
        ' CS1 (and I/P power from it) scales with CS1_V_Range, which reading the switching frequency
        ' sets, as frm_IndFlags does.
        Get_Val("SwitchFreq", Me.Name)
    End Sub

    Private Sub frm_Scope_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The designer starts Timer1 enabled, so both timers are stopped here and no polling runs
        ' right after load.
        Timer1.Enabled = False
        Timer2.Enabled = False
        For i = 0 To 4
            channels(i) = 0
        Next
        For i = 0 To 43
            measurements(i) = False

        Next

        cmb = {cmb_Ch1, cmb_Ch2, cmb_Ch3, cmb_Ch4, cmb_Ch5}
        For Each b In cmb
            ' Index as Timer1 reads them; the flags as frm_IndFlags' four indicator blocks name them.
            b.Items.AddRange(New Object() {"None", "I/P Voltage", "I/P Current", "I/P Power", "O/P Voltage", "O/P Current", "O/P Power", "VS1", "VS2", "Temperature", "Share Bus", "Modulation Value",
                "Power Supply", "OrFET", "PGOOD1 Fault", "PGOOD2 Fault", "SR Off", "CS1 Fast OCP", "CS1 Accurate OCP", "CS2 Accurate OCP",
                "Voltage Continuity", "UVP", "OrFET Disable", "VDD UV", "VCORE OV", "VDD OV", "Load OVP", "Local OVP",
                "OTP", "Fast OVP", "Share Bus", "Constant Current", "Soft Start", "Line Impedance", "Soft Start Filter", "External Flag",
                "Volt-Sec Balance", "Modulation", "Reserved", "Light Load Mode", "Reserved", "ACSNS", "CRC Fault", "EEPROM Unlocked"})
            b.SelectedIndex = 0
        Next

    End Sub
   
    ''' <summary>
    ''' Readings are fetched in index order. A zero from Get_Val ends the whole tick, so later
    ''' readings and the channel pass wait for the next tick.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim v As Single
        For i = 1 To 43
            If measurements(i) Then

                Select Case i
                    Case 1
                        If Get_Val("IPV", Me.Name) = 0 Then Exit Sub
                    Case 2
                        If Get_Val("CS1", Me.Name) = 0 Then Exit Sub
                    Case 3
                        If Get_Val("IPP", Me.Name) = 0 Then Exit Sub
                    Case 4
                        If Get_Val("VS3", Me.Name) = 0 Then Exit Sub
                    Case 5
                        If Get_Val("CS2", Me.Name) = 0 Then Exit Sub
                    Case 6
                        If Get_Val("OPP", Me.Name) = 0 Then Exit Sub
                    Case 7
                        If Get_Val("VS1", Me.Name) = 0 Then Exit Sub
                    Case 8
                        If Get_Val("VS2", Me.Name) = 0 Then Exit Sub
                    Case 9
                        If Get_Val("Temperature", Me.Name) = 0 Then Exit Sub
                    Case 10
                        If Get_Val("SB", Me.Name) = 0 Then Exit Sub
                    Case 11
                        If Get_Val("Mod", Me.Name) = 0 Then Exit Sub
                    ' Indexes 12-19 share one Flags1 read, so each selected index in a group
                    ' repeats it: with 12 and 13 both set, Flags1 is read twice per tick.
                    Case 12 To 19
                        If Get_Val("Flags1", Me.Name) = 0 Then Exit Sub
                    Case 20 To 27
                        If Get_Val("Flags2", Me.Name) = 0 Then Exit Sub
                    Case 28 To 35
                        If Get_Val("Flags3", Me.Name) = 0 Then Exit Sub
                    Case 36 To 43
                        If Get_Val("Flags4", Me.Name) = 0 Then Exit Sub
                End Select
            End If
        Next
        ' Only non-zero channel entries are looked at; load sets all five to zero.
        For i = 0 To 4
            If channels(i) <> 0 Then

                Select Case channels(i)
                    Case 1
                        v = IPV_Val(Me.Name)

                    Case 2
                        v = IPI_Val(Me.Name)
                    Case 3
                        v = IPP_Val(Me.Name)
                    Case 4
                        v = OPV_Val(Me.Name)
                    Case 5
                        v = OPI_Val(Me.Name)
                    Case 6
                        v = OPP_Val(Me.Name)
                    Case 7
                        v = VS1_Val(Me.Name)
                    Case 8
                        v = VS2_Val(Me.Name)
                    Case 9
                        v = Temp_Val(Me.Name)
                    Case 10
                        v = SB_Val(Me.Name)
                    Case 11
                        v = Mod_Val(Me.Name)
                    Case 12 To 19
                        v = Flags1(channels(i) - 12, Me.Name)
                    Case 20 To 27
                        v = Flags2(channels(i) - 20, Me.Name)
                    Case 28 To 35
                        v = Flags3(channels(i) - 28, Me.Name)
                    Case 36 To 43
                        v = Flags4(channels(i) - 36, Me.Name)


                End Select
                ' The trace moves one place older and the new value goes in last, as DR_Val does.
                For k = 0 To 118
                    trace(i, k) = trace(i, k + 1)
                Next
                trace(i, 119) = v
            End If


        Next
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        pic_Scope.Invalidate()
    End Sub

    ''' <summary>
    ''' The last 30 s, newest at the right, on a grid of 5 s and quarters of each channel's full
    ''' scale: the whole number at or above its largest value, at least 1 (so 1 for a flag).
    ''' </summary>
    Private Sub pic_Scope_Paint(sender As Object, e As PaintEventArgs) Handles pic_Scope.Paint
        Dim g As Graphics = e.Graphics
        Dim w As Single = pic_Scope.ClientSize.Width - 20, h As Single = pic_Scope.ClientSize.Height - 60
        Dim full As Single
        For k = 0 To 6
            g.DrawLine(Pens.LightGray, 10 + k * w / 6, 35, 10 + k * w / 6, 35 + h)
            g.DrawString((k - 6) * 5 & " s", Font, Brushes.Black, k * w / 6, 40 + h)
        Next
        For k = 0 To 4
            g.DrawLine(Pens.LightGray, 10, 35 + k * h / 4, 10 + w, 35 + k * h / 4)
        Next
        For c = 0 To 4
            If channels(c) <> 0 Then
                Dim p As New Pen(cmb(c).ForeColor, 2)
                full = 1
                For k = 0 To 119
                    If trace(c, k) > full Then full = Math.Ceiling(trace(c, k))
                Next
                ' NaNs lead the trace, so a value after a value is always a number.
                For k = 1 To 119
                    If Not Single.IsNaN(trace(c, k - 1)) Then g.DrawLine(p, 10 + (k - 1) * w / 119, 35 + h - trace(c, k - 1) * h / full, 10 + k * w / 119, 35 + h - trace(c, k) * h / full)
                Next
                g.DrawString(cmb(c).Text & vbCrLf & IIf(Single.IsNaN(trace(c, 119)), "", Format(trace(c, 119), "0.00") & " (0 to " & full & ")"), Font, New SolidBrush(p.Color), cmb(c).Left - pic_Scope.Left, 2)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets channels(i) and marks for Timer1 each reading a channel names; I/P and O/P power are
    ''' built from the two readings Timer1 reads just before them, so those are marked too.
    ''' </summary>
    Private Sub cmb_Ch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb_Ch1.SelectedIndexChanged, cmb_Ch2.SelectedIndexChanged, cmb_Ch3.SelectedIndexChanged, cmb_Ch4.SelectedIndexChanged, cmb_Ch5.SelectedIndexChanged
        Dim c As Integer = Array.IndexOf(cmb, sender)
        channels(c) = sender.SelectedIndex
        For k = 0 To 119
            trace(c, k) = Single.NaN
        Next
        For k = 0 To 43
            measurements(k) = False
        Next
        For k = 0 To 4
            measurements(channels(k)) = True
            If channels(k) = 3 Then measurements(1) = True : measurements(2) = True
            If channels(k) = 6 Then measurements(4) = True : measurements(5) = True
        Next
        pic_Scope.Invalidate()
    End Sub

    Private Sub btn_Start_Click(sender As Object, e As EventArgs) Handles btn_Start.Click
        Timer1.Enabled = Not Timer1.Enabled
        Timer2.Enabled = Timer1.Enabled
        btn_Start.Text = IIf(Timer1.Enabled, "Stop", "Start")
    End Sub

    Private Sub Exit_button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Exit_button1.Click
        frm_Win_Navi.Del_Win(Me.Text)
        ' If another MDI child is active, this form is selected before it closes.
        If frm_Main.ActiveMdiChild.Name <> Me.Name Then Me.Select()
        Me.Close()
    End Sub


End Class

Imports System.Reflection
Imports CALTENIX
Imports CALTENIX.My

' Filter Settings (Open_Window "Filter_Settings" opens frm_Filter): the job on the stand-in's chip and
' in Simulation Mode, then the responses and margins the window works out.
Public Class FilterTests
    Inherits ProgramRun
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ' Valid codes (LF gain, zero, pole, HF gain) in the Normal, Light-Load and Soft-Start sets, as
    ' the window's defaults, so it opens without asking to load them.
    Private Shared Function Open(ByVal chips As String) As frm_Filter
        Rescan(chips)
        For Each set_reg In {&H60, &H64, &H71}
            Dim codes() As Integer = {7, 207, 119, 23}
            For k = 0 To 3
                Assert.True(I2C(0, set_reg + k, "W", 7, 0, codes(k)))
            Next
        Next
        Open_Window("Filter_Settings", 0)
        Return MyProject.Forms.frm_Main.MdiChildren.OfType(Of frm_Filter).Single()
    End Function

    Private Shared Function Run(ByVal w As frm_Filter, ByVal name As String, ByVal f As Single) As Single
        Return CSng(GetType(frm_Filter).GetMethod(name, Flags Or BindingFlags.Public).Invoke(w, {f}))
    End Function

    Private Shared Sub Mouse(ByVal w As frm_Filter, ByVal what As String, ByVal x As Single, ByVal y As Single)
        GetType(Control).GetMethod("OnMouse" & what, Flags).Invoke(w, {New MouseEventArgs(MouseButtons.Left, 1, CInt(x), CInt(y), 0)})
    End Sub

    Private Shared Function Reg(ByVal regadd As Integer) As Integer
        Dim x As Integer
        Assert.True(I2C(0, regadd, "R", 7, 0, x))
        Return x
    End Function

    Private Shared Function Red_Pixels(ByVal w As frm_Filter) As Integer
        Dim bmp As Bitmap = GetType(frm_Filter).GetField("Plot_Image", Flags).GetValue(w)
        Dim n As Integer
        For x = 70 To 810 Step 2
            For y = 60 To 500
                Dim c As Color = bmp.GetPixel(x, y)
                If c.R > 200 And c.G < 90 And c.B < 90 Then n += 1
            Next
        Next
        Return n
    End Function

    Private Shared Sub Close(ByVal w As frm_Filter)
        If Not w.IsDisposed Then
            w.btn_Apply.PerformClick()
            w.btn_Close.PerformClick()
        End If
    End Sub

    <Fact>
    Public Sub Filter_window_plots_drags_copies_and_applies()
        For Each chips In {"50", ""}
            Dim w = Open(chips)
            Try
                Assert.Equal(0, Red_Pixels(w))
                w.ckbx_FLP.Checked = True
                Assert.True(Red_Pixels(w) > 100)
                Assert.EndsWith(" deg", w.lbl_PhaseMargin.Text)
                ' Clearing the nominal frequency box keeps the last frequency.
                Dim nominal As Single = Board(38, 0)
                w.txbx_NomFreq.Text = CStr(nominal)
                w.txbx_NomFreq.Text = ""
                Assert.Equal(nominal, Board(38, 0))

                ' Drag the zero marker 74 pixels (half a decade) to the left.
                Dim mx() As Single = GetType(frm_Filter).GetField("Marker_X", Flags).GetValue(w)
                Dim ky() As Single = GetType(frm_Filter).GetField("Marker_Y", Flags).GetValue(w)
                Dim zero As Single = ZeroFreq(0, 0)
                Mouse(w, "Down", mx(1), ky(1))
                Mouse(w, "Move", mx(1) - 74, ky(1))
                Mouse(w, "Up", mx(1) - 74, ky(1))
                Assert.InRange(ZeroFreq(0, 0) / zero, 0.29, 0.34)
                Dim code As Integer = CInt(Bu_ZeroFreq(0, 0) * 256)

                ' Copy Normal to Soft Start; the copy stays when Soft Start is shown; Apply writes it.
                w.cmb_Copy.SelectedIndex = 1
                w.btn_Copy.PerformClick()
                w.rdbtn_FilterMode3.Checked = True
                Assert.Equal(code / 256.0F, Bu_ZeroFreq(2, 0))
                w.btn_Apply.PerformClick()
                Assert.Equal({code, 207, code, 8}, {Reg(&H61), Reg(&H65), Reg(&H72), Reg(&H7F)})

                w.btn_Close.PerformClick()
                Assert.Empty(MyProject.Forms.frm_Main.MdiChildren.OfType(Of frm_Filter))
            Finally
                Close(w)
            End Try
        Next
    End Sub

    <Fact>
    Public Sub Declining_the_defaults_closes_only_the_Filter_window()
        Rescan("50")
        For r = &H60 To &H63
            I2C(0, r, "W", 7, 0, 0)
        Next
        Answer("No")
        Open_Window("Filter_Settings", 0)
        Pump(Function() Not MyProject.Forms.frm_Main.MdiChildren.OfType(Of frm_Filter).Any())
        Assert.Empty(MyProject.Forms.frm_Main.MdiChildren.OfType(Of frm_Filter))
        Assert.False(Navi(".." & Device_Address(0, 3) & "-" & Hex(Device_Address(0, 2)) & "h: Filter Settings"))
        Assert.True(MyProject.Forms.frm_Main.Visible)
    End Sub

    <Fact>
    Public Sub Digital_and_feedback_responses_meet_the_register_gains()
        Dim w = Open("")
        Try
            Dim fs As Single = Filter_Freq(0)
            ' Integrator alone at 10 Hz (R_2_LG); zero-pole stage at fs/2 (R_2_HG), where z = -1.
            Assert.InRange(Run(w, "Digital_Mag", 10.0F) - LFGain(0, 0), -0.02, 0.02)
            Assert.InRange(Run(w, "Digital_Phase", 10.0F), -90.0F, -85.0F)
            Assert.InRange(Run(w, "Digital_Mag", fs / 2) - HFGain(0, 0), 0, 0.05)
            Assert.InRange(Run(w, "Digital_Phase", fs / 2), -0.5F, 0.5F)
            ' The divider 11k over 1k, and 1.5 periods of delay.
            Assert.InRange(Run(w, "FB_Mag", 10.0F), -21.59F, -21.57F)
            Assert.InRange(Run(w, "FB_Phase", fs / 3), -180.1F, -179.9F)
        Finally
            Close(w)
        End Try
    End Sub

    ' The margins come from the cached LC and feedback sweeps; here they are found again from the
    ' responses themselves, so a sweep out of step with the other shows.
    <Fact>
    Public Sub Margins_match_the_loop_response()
        For Each chips In {"", "50"}
            Dim w = Open(chips)
            Try
                Dim top As Single = SwitchFreq_Val(0) * 1000 * 0.9F
                Dim gain = Function(f As Single) Run(w, "Digital_Mag", f) + Run(w, "LC_Mag", f) + Run(w, "FB_Mag", f)
                Dim phase = Function(f As Single) Run(w, "Digital_Phase", f) + Run(w, "LC_Phase", f) + Run(w, "FB_Phase", f)
                Dim f_gain, f_phase As Single
                For e As Single = 0 To 6 Step 0.002F
                    Dim f As Single = 10 ^ e, g As Single = 10 ^ (e + 0.002F)
                    If g >= top Then Exit For
                    If Math.Sign(gain(f)) <> Math.Sign(gain(g)) Then f_gain = g
                    If Math.Sign(phase(f) + 180) <> Math.Sign(phase(g) + 180) Then f_phase = g
                Next
                Assert.InRange(Val(w.lbl_GainCross.Text) * 1000 / f_gain, 0.97, 1.03)
                Assert.InRange(Val(w.lbl_PhaseMargin.Text) - (180 + phase(f_gain)), -5, 5)
                Assert.InRange(Val(w.lbl_PhaseCross.Text) * 1000 / f_phase, 0.97, 1.03)
                Assert.InRange(Val(w.lbl_GainMargin.Text) + gain(f_phase), -1.5, 1.5)
            Finally
                Close(w)
            End Try
        Next
    End Sub
End Class

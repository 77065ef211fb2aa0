Option Explicit On
Option Infer Off 

Partial Public Class frm_Filter
    Inherits System.Windows.Forms.Form

    Private Sub txbx_NomFreq_TextChanged(sender As System.Object, e As System.EventArgs) Handles txbx_NomFreq.TextChanged
        ' Runs per keystroke. The form's Name must parse as an integer board index, and empty or
        ' non-numeric text is ignored until it parses.
        Dim T_Freq As Single
        If Not Single.TryParse(txbx_NomFreq.Text, T_Freq) Then Return
        Board(38, CInt(Name)) = T_Freq
        Form_Refresh()
    End Sub

    ' Most of the form flicker has been cured by Double Buffering - but not all
    ' Double Buffer, which draws to a BitMap in memory
    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim T_Params As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, so the form and its children paint into one off-screen
            ' buffer.
            T_Params.ExStyle = T_Params.ExStyle Or &H2000000
            Return T_Params
        End Get
    End Property


    '---Bode Plot---
    Dim Grid_Image, Plot_Image As Bitmap
    Dim Plot_Graphics As Graphics
    ' Markers on the digital gain curve: 0 LF gain, 1 zero, 2 pole, 3 HF gain.
    Dim Marker_X(3), Marker_Y(3) As Single
    Dim Drag_Marker As Integer = -1
    Dim Drag_Start As Point
    Dim Drag_Values(3) As Single

    Private Function ArcTan(ByVal Im As Double, ByVal Re As Double) As Double
        ' Angle in degrees of Re + j·Im, -180 to 180 by the quadrant of the point.
        Return Math.Atan2(Im, Re) * 180 / Math.PI
    End Function

    ''' <summary>
    ''' Feedback path between the LC filter output and the digital filter input: the output divider
    ''' (Board 5 and 6), then the output is sampled once a switching period, the duty computed from
    ''' it goes out one period later and is held for a period (zero-order hold). FB(s) = e^(-sT) ·
    ''' (1 - e^(-sT)) / (sT) / Div_Ratio, T = 1 / Filter_Freq.
    ''' </summary>
    Private Sub FB_Init_Cal()
        FBV1 = md_Declarations.Board(6, CInt(Me.Name)) / (md_Declarations.Board(5, CInt(Me.Name)) + md_Declarations.Board(6, CInt(Me.Name)))
        FBV2 = 1 / md_Declarations.Filter_Freq(CInt(Me.Name))
        ' One period of calculation delay and half a period from the hold.
        FBV3 = 1.5

        ' Same sweeps and indices as Fill_LC_Array, so the loop sums can add the arrays point by
        ' point.
        FB_Mag_Array(0) = FB_Mag(10)
        FB_Phase_Array(0) = FB_Phase(10)
        Dim Exponent, Freq As Single
        Dim Index As Integer = 1
        For Exponent = 1 To 6 Step 0.04F
            Freq = CSng(Math.Pow(10, Exponent))
            If Freq < md_Declarations.SwitchFreq_Val(CInt(Me.Name)) * 1000 Then
                FB_Mag_Array(Index) = FB_Mag(Freq)
                FB_Phase_Array(Index) = FB_Phase(Freq)
                Index += 1
            End If
        Next
        Index = 0
        Dim Exponent2 As Double
        For Exponent2 = 0.001 To 6 Step 0.01
            Freq = CSng(Math.Pow(10, Exponent2))
            FB_Mag_Array2(Index) = FB_Mag(Freq)
            FB_Phase_Array2(Index) = FB_Phase(Freq)
            Index += 1
        Next
    End Sub

    Private Function FB_Mag(ByVal f As Single) As Single
        ' The hold's |sin(x) / x| with x = π·f·T. For example, 1/12 at low frequency is -21.6 dB.
        Dim x As Double = Math.PI * f * FBV2
        Return CSng(20 * Math.Log10(FBV1 * Math.Abs(Math.Sin(x) / x)))
    End Function

    Private Function FB_Phase(ByVal f As Single) As Single
        ' The delay of 1.5 periods is not wrapped, so the loop phase keeps falling to the phase
        ' crossover. For example, f = fsw / 3 gives -180.
        Return CSng(-360 * FBV3 * f * FBV2)
    End Function

    ''' <summary>
    ''' Digital filter of the current mode, run once a period T = 1 / Filter_Freq: the integrator
    ''' Du / LFG / (1 - z^-1) beside the zero-pole stage Cu / HFG · (1 - Bu·z^-1) / (1 - Au·z^-1), as
    ''' R_2_LG (integrator at 10 Hz) and R_2_HG (zero-pole stage at z = -1) read them. Summed over
    ''' one denominator: (n0 + n1·z^-1 + n2·z^-2) / (1 + d1·z^-1 + d2·z^-2).
    ''' </summary>
    Private Sub Digital_Init_Cal()
        Dim Mode As Integer = CInt(FilterMode)
        DigV1 = md_Declarations.Du_LFGain(Mode, CInt(Me.Name)) / md_Declarations.LFG
        DigV2 = md_Declarations.Cu_HFGain(Mode, CInt(Me.Name)) / md_Declarations.HFG
        DigV3 = md_Declarations.Au_PoleFreq(Mode, CInt(Me.Name))
        DigV4 = md_Declarations.Bu_ZeroFreq(Mode, CInt(Me.Name))
        ' Radians of ω·T per Hz.
        DigV5 = 2 * Math.PI / md_Declarations.Filter_Freq(CInt(Me.Name))
        ' n0, n1, n2, d1 and d2.
        DigV6 = DigV1 + DigV2
        DigV7 = -(DigV1 * DigV3 + DigV2 * (1 + DigV4))
        DigV8 = DigV2 * DigV4
        DigV9 = -(1 + DigV3)
        DigV10 = DigV3
    End Sub

    Private Sub Digital_Cal(ByVal f As Single)
        ' At z^-1 = e^(-jωT), z^-k is cos(kωT) - j·sin(kωT).
        Dim wT As Double = DigV5 * f
        Dim Re_T As Double = DigV6 + DigV7 * Math.Cos(wT) + DigV8 * Math.Cos(2 * wT)
        Dim Im_T As Double = -(DigV7 * Math.Sin(wT) + DigV8 * Math.Sin(2 * wT))
        Dim Re_B As Double = 1 + DigV9 * Math.Cos(wT) + DigV10 * Math.Cos(2 * wT)
        Dim Im_B As Double = -(DigV9 * Math.Sin(wT) + DigV10 * Math.Sin(2 * wT))
        DigMagT = Math.Sqrt(Re_T * Re_T + Im_T * Im_T)
        DigMagB = Math.Sqrt(Re_B * Re_B + Im_B * Im_B)
        DigGain = 20 * Math.Log10(DigMagT / DigMagB)
        ' Angle of top / bottom, taken from top · conjugate(bottom), so it stays within ±180.
        DigPhase = ArcTan(Im_T * Re_B - Re_T * Im_B, Re_T * Re_B + Im_T * Im_B)
    End Sub

    Private Function Digital_Mag(ByVal f As Single) As Single
        Digital_Cal(f)
        Return CSng(DigGain)
    End Function

    Private Function Digital_Phase(ByVal f As Single) As Single
        Digital_Cal(f)
        Return CSng(DigPhase)
    End Function

    ''' <summary>
    ''' Draws the digital gain with its four markers, which the mouse drags (frm_Filter_MouseDown).
    ''' </summary>
    Private Sub Plot_Digital_Mag()
        Dim Exponent, Freq As Single
        Dim Points As New List(Of PointF)
        For Exponent = 1 To 6 Step 0.04F
            Freq = CSng(Math.Pow(10, Exponent))
            If Freq < md_Declarations.SwitchFreq_Val(CInt(Me.Name)) * 1000 Then Points.Add(New PointF(Log_2_X(Exponent) + 70, db_2_Y(Digital_Mag(Freq)) + 60))
        Next
        Draw_Curve(Points, ckbx_DG.ForeColor)

        Dim Mode As Integer = CInt(FilterMode)
        Dim Marker_Freq() As Single = {100, md_Declarations.ZeroFreq(Mode, CInt(Me.Name)), md_Declarations.PoleFreq(Mode, CInt(Me.Name)), md_Declarations.SwitchFreq_F(CInt(Me.Name)) * 1000 / 2}
        Dim Marker_Text() As String = {"LF Gain " & Math.Round(md_Declarations.LFGain(Mode, CInt(Me.Name)), 1) & " dB @ 10 Hz", "Zero " & Math.Round(Marker_Freq(1) / 1000, 2) & " KHz", "Pole " & Math.Round(Marker_Freq(2) / 1000, 2) & " KHz", "HF Gain " & Math.Round(md_Declarations.HFGain(Mode, CInt(Me.Name)), 1) & " dB"}
        Dim i As Integer
        If Plot_Graphics Is Nothing Then Exit Sub
        For i = 0 To 3
            Marker_X(i) = Log_2_X(CSng(Math.Log10(Marker_Freq(i)))) + 70
            Marker_Y(i) = db_2_Y(Digital_Mag(Marker_Freq(i))) + 60
            If Math.Abs(Marker_Y(i)) < 5000 Then
                Plot_Graphics.FillRectangle(New SolidBrush(ckbx_DG.ForeColor), Marker_X(i) - 4, Marker_Y(i) - 4, 8, 8)
                Plot_Graphics.DrawString(Marker_Text(i), Font, Brushes.Black, Marker_X(i) - IIf(i = 3, 90, 0), Marker_Y(i) + IIf(i Mod 2 = 0, 6, -20))
            End If
        Next
    End Sub

    Private Sub Plot_Digital_Phase()
        Dim Exponent, Freq As Single
        Dim Points As New List(Of PointF)
        For Exponent = 1 To 6 Step 0.04F
            Freq = CSng(Math.Pow(10, Exponent))
            If Freq < md_Declarations.SwitchFreq_Val(CInt(Me.Name)) * 1000 Then Points.Add(New PointF(Log_2_X(Exponent) + 70, deg_2_Y(Digital_Phase(Freq)) + 60))
        Next
        Draw_Curve(Points, ckbx_DP.ForeColor)
    End Sub

    Private Sub Plot_FB_Mag()
        Dim Exponent, Freq As Single
        Dim Index As Integer = 1
        Dim Points As New List(Of PointF)
        For Exponent = 1 To 6 Step 0.04F
            Freq = CSng(Math.Pow(10, Exponent))
            If Freq < md_Declarations.SwitchFreq_Val(CInt(Me.Name)) * 1000 Then
                Points.Add(New PointF(Log_2_X(Exponent) + 70, db_2_Y(FB_Mag_Array(Index)) + 60))
                Index += 1
            End If
        Next
        Draw_Curve(Points, ckbx_FG.ForeColor)
    End Sub

    Private Sub Plot_FB_Phase()
        Dim Exponent, Freq As Single
        Dim Index As Integer = 1
        Dim Points As New List(Of PointF)
        For Exponent = 1 To 6 Step 0.04F
            Freq = CSng(Math.Pow(10, Exponent))
            If Freq < md_Declarations.SwitchFreq_Val(CInt(Me.Name)) * 1000 Then
                Points.Add(New PointF(Log_2_X(Exponent) + 70, deg_2_Y(FB_Phase_Array(Index)) + 60))
                Index += 1
            End If
        Next
        Draw_Curve(Points, ckbx_FP.ForeColor)
    End Sub

    Private Sub Draw_Curve(ByVal Points As List(Of PointF), ByVal Curve_Color As Color)
        If Plot_Graphics Is Nothing Then Exit Sub
        Dim Curve_Pen As New Pen(Curve_Color, 2)
        Dim i As Integer
        For i = 1 To Points.Count - 1
            ' Points far off the scale or not finite (no gain yet read) are left out; GDI+ cannot
            ' draw them.
            If Math.Abs(Points(i - 1).Y) < 5000 And Math.Abs(Points(i).Y) < 5000 Then Plot_Graphics.DrawLine(Curve_Pen, Points(i - 1), Points(i))
        Next
        Curve_Pen.Dispose()
    End Sub

    ''' <summary>
    ''' Stores the current mode's four register codes (rounded and held to 1..255) as Get_Val
    ''' "Filter" reads them, and the values in Hz and dB derived from them. Set_Val "Filter" writes
    ''' the codes.
    ''' </summary>
    Private Sub Set_Filter_Regs(ByVal Du As Single, ByVal Bu As Single, ByVal Au As Single, ByVal Cu As Single)
        Dim Mode As Integer = CInt(FilterMode)
        Dim id As Integer = CInt(Me.Name)
        md_Declarations.Du_LFGain(Mode, id) = Math.Max(1, Math.Min(255, CInt(Du)))
        md_Declarations.Bu_ZeroFreq(Mode, id) = Math.Max(1, Math.Min(255, CInt(Bu))) / 256
        md_Declarations.Au_PoleFreq(Mode, id) = Math.Max(1, Math.Min(255, CInt(Au))) / 256
        md_Declarations.Cu_HFGain(Mode, id) = Math.Max(1, Math.Min(255, CInt(Cu)))
        md_Declarations.ZeroFreq(Mode, id) = md_Conversion.R_2_ZF(id, md_Declarations.Bu_ZeroFreq(Mode, id))
        md_Declarations.PoleFreq(Mode, id) = md_Conversion.R_2_PF(id, md_Declarations.Au_PoleFreq(Mode, id))
        md_Declarations.LFGain(Mode, id) = md_Conversion.R_2_LG(id, md_Declarations.Du_LFGain(Mode, id))
        md_Declarations.HFGain(Mode, id) = md_Conversion.R_2_HG(id, md_Declarations.Au_PoleFreq(Mode, id), md_Declarations.Bu_ZeroFreq(Mode, id), md_Declarations.Cu_HFGain(Mode, id))
    End Sub

    Private Sub frm_Filter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Dim Mode As Integer = CInt(FilterMode)
        Dim i As Integer
        Drag_Marker = -1
        ' The markers show, and move, only with the digital gain.
        If Not ckbx_DG.Checked Then Exit Sub
        For i = 0 To 3
            If Math.Abs(e.X - Marker_X(i)) <= 6 And Math.Abs(e.Y - Marker_Y(i)) <= 6 Then Drag_Marker = i
        Next
        Drag_Start = e.Location
        Drag_Values = New Single() {md_Declarations.LFGain(Mode, CInt(Me.Name)), md_Declarations.ZeroFreq(Mode, CInt(Me.Name)), md_Declarations.PoleFreq(Mode, CInt(Me.Name)), md_Declarations.HFGain(Mode, CInt(Me.Name))}
    End Sub

    ''' <summary>
    ''' LF and HF gain markers move up and down (3 pixels per dB), zero and pole markers left and
    ''' right (148 pixels per decade). The zero stays below the pole and the pole below fsw / 2, and
    ''' the HF gain stays where it was when the zero or the pole moves.
    ''' </summary>
    Private Sub frm_Filter_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If Drag_Marker < 0 Or e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Dim Mode As Integer = CInt(FilterMode)
        Dim id As Integer = CInt(Me.Name)
        Dim dB As Single = Y_2_db(e.Y - 60) - Y_2_db(Drag_Start.Y - 60)
        Dim Ratio As Single = X_2_Freq(e.X - 70) / X_2_Freq(Drag_Start.X - 70)
        Dim Du As Single = md_Declarations.Du_LFGain(Mode, id)
        Dim Bu As Single = md_Declarations.Bu_ZeroFreq(Mode, id) * 256
        Dim Au As Single = md_Declarations.Au_PoleFreq(Mode, id) * 256
        Dim HG As Single = Drag_Values(3)

        Select Case Drag_Marker
            Case 0
                Du = md_Conversion.LG_2_R(id, Drag_Values(0) + dB)
            Case 1
                Bu = md_Conversion.ZF_2_R(id, Math.Min(Drag_Values(1) * Ratio, md_Declarations.PoleFreq(Mode, id) * 0.98)) * 256
            Case 2
                Au = md_Conversion.PF_2_R(id, Math.Min(Math.Max(Drag_Values(2) * Ratio, md_Declarations.ZeroFreq(Mode, id) * 1.02), md_Declarations.SwitchFreq_F(id) * 1000 / 2 * 0.98)) * 256
            Case 3
                HG = Drag_Values(3) + dB
        End Select
        Set_Filter_Regs(Du, Bu, Au, md_Conversion.HG_2_R(id, HG, Au / 256, Bu / 256, Du))

        Variable_Change = True
        btn_Apply.BackgroundImage = frm_Main.imlst_Buttons.Images(0)
        Refresh_Plots()
    End Sub

    Private Sub frm_Filter_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Drag_Marker = -1
    End Sub
End Class

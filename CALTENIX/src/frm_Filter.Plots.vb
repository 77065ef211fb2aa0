' Computes and draws the Bode plot of a power stage: its output LC filter, feedback divider and
' digital compensator, using parameters of the board whose index is the form's Name. LC_Init_Cal
' turns board values into a DC gain and polynomial coefficients held in shared fields. LC_Cal
' evaluates those coefficients at one frequency into the shared LCREN/LCIMN/LCRED/LCIMD fields,
' which LC_Mag and LC_Phase read straight after calling it. Fill_LC_Array caches sampled results
' that the plot routines and GetLoopFilterPhaseMargin read back by index, so they must repeat its
' frequency sweep exactly. Grid_Setup must build Grid_Image before Refresh_Plots copies it into
' Plot_Image, which Paint shows.
Partial Public Class frm_Filter
    Inherits System.Windows.Forms.Form

#Region " Shared Variables "
#End Region

    ''' <summary>
    ''' Reads the board's values, turns them into the LC filter's gain LCG0 and coefficients, then
    ''' samples the response; CInt(Me.Name) requires the form's Name to be a numeric board index.
    ''' </summary>
    Public Sub LC_Init_Cal()
        md_Conversion.Get_Val("Full Bridge", CInt(Me.Name))
        Dim Vin As Single = md_Declarations.Board(0, CInt(Me.Name))
        Dim Vref As Single = md_Declarations.Board(1, CInt(Me.Name))
        ' A zero Vref is replaced by 1 so the gain Vin * Turns / Vref below stays finite.
        If Vref = 0 Then Vref = 1
        Dim Turns As Single = md_Declarations.Board(2, CInt(Me.Name))
        Dim L1, C1 As Double
        Dim ESR1 As Single
        Dim L2, C2 As Double
        Dim ESR2 As Single
        Dim R_Load As Double

        ' Mode 0 takes its load from Board index 20, and modes 1 and 2 share index 21; zero
        ' becomes 1e-5 ohm because R_Load divides nearly every coefficient.
        If CDbl(FilterMode) = 0 Then
            R_Load = md_Declarations.Board(20, CInt(Me.Name))
            If R_Load = 0 Then R_Load = 0.00001
        Else
            R_Load = md_Declarations.Board(21, CInt(Me.Name))
            If R_Load = 0 Then R_Load = 0.00001
        End If

        ' Board stores these in micro-henries, micro-farads and milliohms; they are scaled to SI
        ' units here.
        L1 = md_Declarations.Board(13, CInt(Me.Name)) * 0.000001
        C1 = md_Declarations.Board(14, CInt(Me.Name)) * 0.000001
        ESR1 = CSng(md_Declarations.Board(15, CInt(Me.Name)) * 0.001)

        ' The second stage counts only when Board index 26 equals 1; otherwise its values are
        ' zeroed, a3 and a4 vanish and the model reduces to a second-order single LC.
        If md_Declarations.Board(26, CInt(Me.Name)) = 1 Then
            L2 = md_Declarations.Board(17, CInt(Me.Name)) * 0.000001
            C2 = md_Declarations.Board(18, CInt(Me.Name)) * 0.000001
            ESR2 = CSng(md_Declarations.Board(19, CInt(Me.Name)) * 0.001)
        Else
            L2 = 0
            C2 = 0
            ESR2 = 0
        End If

        ' SwitchFreq_F is in kHz: a value of 100 gives T_Sw = 10 microseconds.
        Dim T_Sw As Single = 1 / (md_Declarations.SwitchFreq_F(CInt(Me.Name)) * 1000)
        Dim K_Crit, One_Minus_D, M_DCM, Duty, R_DCR, R_Series As Single
        ' Ratio of the feedback divider from Board indexes 5 and 6, for example (3 + 1) / 1 = 4.
        Dim Div_Ratio As Single = (md_Declarations.Board(5, CInt(Me.Name)) + md_Declarations.Board(6, CInt(Me.Name))) / md_Declarations.Board(6, CInt(Me.Name))

        ' Example: Div_Ratio 4, Vref 0.8, Vin 12, Turns 1 gives Duty = 3.2 / 12 = 0.267 and
        ' One_Minus_D = 0.733.
        Duty = Div_Ratio * Vref / (Vin * Turns)
        One_Minus_D = 1 - Duty

        ' With L1 = 1 uH, R_Load = 1 ohm and T_Sw = 10 us, K_Crit is 0.2 for half bridge and 0.4
        ' for full bridge.
        If Not md_Declarations.Full_Bridge(CInt(Me.Name)) Then
            K_Crit = CSng(2 * L1 / (R_Load * T_Sw))
        Else
            K_Crit = CSng(4 * L1 / (R_Load * T_Sw))
        End If

        ' With K_Crit 0.2 and Duty 0.267: sqrt(0.2 * 0.0711 / 0.733) = 0.139; it is computed in
        ' every case but read only in the branch below.
        M_DCM = CSng(Math.Pow(K_Crit * Duty * Duty / (1 - Duty), 0.5))
        R_DCR = CSng(Val(md_Declarations.Board(12, CInt(Me.Name))) * 0.001)
        R_Series = CSng(Val(md_Declarations.Board(16, CInt(Me.Name))) * 0.001)

        ' This branch is taken only in FilterMode 1 with K_Crit below 1 - Duty (0.2 < 0.733);
        ' R_DCR then grows by R_Load * (1 - Duty) = 0.733 ohm and LCG0 = 2 * 4 * 0.733 / 0.139,
        ' about 42.
        If K_Crit < One_Minus_D And CDbl(FilterMode) = 1 Then
            R_DCR = CSng(R_DCR + R_Load * (1 - Duty))
            If Not md_Declarations.Full_Bridge(CInt(Me.Name)) Then
                LCG0 = 2 * Div_Ratio * (1 - Duty) / M_DCM
            Else
                LCG0 = 2 * Div_Ratio * (1 - Duty) / M_DCM
            End If
            ' The response is LCG0 * (1 + b1 s + b2 s^2 + b3 s^3) / (a0 + a1 s + ... + a4 s^4); a0
            ' is the DC divider formed by the load against the series resistances, and b1, b2
            ' carry the capacitor ESR zeros.
            LCa0 = CSng((R_Load + R_DCR + R_Series) / R_Load)
            LCa1 = CSng(ESR1 * C1 * (R_Load + R_DCR + R_Series) / R_Load + ESR2 * C2 * (R_Load + R_DCR + R_Series) / R_Load + R_DCR * (C1 + C2) + R_Series * C2 + (R_DCR * R_Series * C1 + L1 + L2) / R_Load)
            LCa2 = CSng(R_DCR * R_Series * C1 * C2 * (R_Load + ESR2) / R_Load + ESR1 * ESR2 * C1 * C2 * (R_Load + R_Series) / R_Load + R_DCR * ESR2 * C1 * C2 * (R_Load + R_Series) / R_Load + (L1 + L2) * C2 * (R_Load + ESR2) / R_Load + C1 * R_Series * C2 * (ESR1 + R_DCR) + L1 * C1 * (R_Load + ESR1 + R_Series) / R_Load + (R_DCR * L2 * C1 + C1 * L2 * ESR1) / R_Load)
            LCa3 = CSng(L1 * C1 * C2 * (ESR1 + R_Series) * (R_Load + ESR2) / R_Load + L1 * C1 * C2 * ESR2 + L2 * C1 * C2 * (R_DCR + ESR1) * (R_Load + ESR2) / R_Load + L1 * L2 * C1 / R_Load)
            LCa4 = CSng(L1 * L2 * C1 * C2 * (R_Load + ESR2) / R_Load)
            LCb1 = CSng(C1 * ESR1 + C2 * ESR2)
            LCb2 = CSng(C1 * C2 * ESR1 * ESR2)
            LCb3 = 0
        Else
            If Not md_Declarations.Full_Bridge(CInt(Me.Name)) Then
                ' Example: Vin 12, Turns 1 and Vref 0.8 give LCG0 = 15.
                LCG0 = Vin * Turns / Vref
            Else
                LCG0 = 1 * Vin * Turns / Vref
            End If
            LCa0 = CSng((R_Load + R_DCR + R_Series) / R_Load)
            LCa1 = CSng(ESR1 * C1 * (R_Load + R_DCR + R_Series) / R_Load + ESR2 * C2 * (R_Load + R_DCR + R_Series) / R_Load + R_DCR * (C1 + C2) + R_Series * C2 + (R_DCR * R_Series * C1 + L1 + L2) / R_Load)
            LCa2 = CSng(R_DCR * R_Series * C1 * C2 * (R_Load + ESR2) / R_Load + ESR1 * ESR2 * C1 * C2 * (R_Load + R_Series) / R_Load + R_DCR * ESR2 * C1 * C2 * (R_Load + R_Series) / R_Load + (L1 + L2) * C2 * (R_Load + ESR2) / R_Load + C1 * R_Series * C2 * (ESR1 + R_DCR) + L1 * C1 * (R_Load + ESR1 + R_Series) / R_Load + (R_DCR * L2 * C1 + C1 * L2 * ESR1) / R_Load)
            LCa3 = CSng(L1 * C1 * C2 * (ESR1 + R_Series) * (R_Load + ESR2) / R_Load + L1 * C1 * C2 * ESR2 + L2 * C1 * C2 * (R_DCR + ESR1) * (R_Load + ESR2) / R_Load + L1 * L2 * C1 / R_Load)
            LCa4 = CSng(L1 * L2 * C1 * C2 * (R_Load + ESR2) / R_Load)
            LCb1 = CSng(C1 * ESR1 + C2 * ESR2)
            LCb2 = CSng(C1 * C2 * ESR1 * ESR2)
            LCb3 = 0
        End If

        ' Sampling must come after the coefficients are set, since LC_Mag and LC_Phase read them.
        Fill_LC_Array()
    End Sub

    ''' <summary>
    ''' Evaluates numerator and denominator at s = j*omega; since j^2 = -1, even powers give the
    ''' real part with alternating signs and odd powers the imaginary part.
    ''' </summary>
    Public Sub LC_Cal(ByVal freq As Single)
        Dim Omega As Single = CSng(6.283185307179586 * freq)
        If Not md_Declarations.Res_Mode(CInt(Me.Name)) Then
            LCREN = 1 - LCb2 * Math.Pow(Omega, 2)
            LCIMN = LCb1 * Omega - LCb3 * Math.Pow(Omega, 3)
            LCRED = LCa0 - LCa2 * Math.Pow(Omega, 2) + LCa4 * Math.Pow(Omega, 4)
            LCIMD = LCa1 * Omega - LCa3 * Math.Pow(Omega, 3)
        Else
            ' Resonant mode uses the NumX and DemX coefficients instead, which Form_Refresh
            ' prepares through Res_LC_Init_Calc; the denominator has a seventh power with
            ' coefficient 1, which gives -omega^7 because j^7 = -j.
            LCREN = -(NumX6 * Math.Pow(Omega, 6) - NumX4 * Math.Pow(Omega, 4) + NumX2 * Math.Pow(Omega, 2) - NumX0)
            LCIMN = NumX5 * Math.Pow(Omega, 5) - NumX3 * Math.Pow(Omega, 3) + NumX1 * Omega
            LCRED = -(DemX6 * Math.Pow(Omega, 6) - DemX4 * Math.Pow(Omega, 4) + DemX2 * Math.Pow(Omega, 2) - DemX0)
            LCIMD = DemX5 * Math.Pow(Omega, 5) - Math.Pow(Omega, 7) - DemX3 * Math.Pow(Omega, 3) + DemX1 * Omega
        End If
    End Sub

    ''' <summary>
    ''' Gain in dB as 20 * log10(LCG0 * |N| / |D|), summed as logs; at low frequency N is near 1 and
    ''' D near a0, so LCG0 15 with a0 about 1 gives about 23.5 dB. Resonant mode leaves LCG0 out.
    ''' </summary>
    Public Function LC_Mag(ByVal freq As Single) As Double
        LC_Cal(freq)
        If Not md_Declarations.Res_Mode(CInt(Me.Name)) Then
            Return 20 * (Math.Log10(LCG0) + Math.Log10(Math.Sqrt(Math.Pow(LCREN, 2) + Math.Pow(LCIMN, 2))) - Math.Log10(Math.Sqrt(Math.Pow(LCRED, 2) + Math.Pow(LCIMD, 2))))
        Else
            Return 20 * (Math.Log10(Math.Sqrt(Math.Pow(LCREN, 2) + Math.Pow(LCIMN, 2))) - Math.Log10(Math.Sqrt(Math.Pow(LCRED, 2) + Math.Pow(LCIMD, 2))))
        End If
    End Function

    ''' <summary>
    ''' Phase is the numerator angle minus the denominator angle, each raised by 360 when negative;
    ''' angles of 5 and 90 give -85.
    ''' </summary>
    Public Function LC_Phase(ByVal freq As Single) As Double
        LC_Cal(freq)
        Dim Num_Angle As Double = ArcTan(LCIMN, LCREN)
        If Num_Angle < 0 Then Num_Angle += 360
        Dim Den_Angle As Double = ArcTan(LCIMD, LCRED)
        If Den_Angle < 0 Then Den_Angle += 360
        If md_Declarations.Res_Mode(CInt(Me.Name)) Then
            Return Num_Angle - Den_Angle
        Else
            Return Num_Angle - Den_Angle
        End If
    End Function

    ''' <summary>
    ''' Slot 0 holds the 10 Hz value; later slots follow exponents 1 to 6 in steps of 0.04, kept
    ''' only below the switching frequency. Index advances only for kept samples, and since
    ''' frequency rises the kept set is a leading run, so loops that repeat this sweep with a lower
    ''' limit still find the same slots.
    ''' </summary>
    Public Sub Fill_LC_Array()
        LC_Mag_Array(0) = CSng(LC_Mag(10))
        LC_Phase_Array(0) = CSng(LC_Phase(10))
        Dim Exponent, Freq As Single
        Dim Index As Integer = 1
        For Exponent = 1 To 6 Step 0.04F
            Freq = CSng(Math.Pow(10, Exponent))
            If Freq < md_Declarations.SwitchFreq_Val(CInt(Me.Name)) * 1000 Then
                LC_Mag_Array(Index) = CSng(LC_Mag(Freq))
                LC_Phase_Array(Index) = CSng(LC_Phase(Freq))
                Index += 1
            End If
        Next
        Index = 0
        Dim Freq2 As Single
        Dim Exponent2 As Double
        ' A second, finer sweep of 0.01 decade from about 1 Hz, stored from index 0 with no
        ' frequency limit, is read by GetLoopFilterPhaseMargin.
        For Exponent2 = 0.001 To 6 Step 0.01
            Freq2 = CSng(Math.Pow(10, Exponent2))
            LC_Mag_Array2(Index) = CSng(LC_Mag(Freq2))
            LC_Phase_Array2(Index) = CSng(LC_Phase(Freq2))
            Index += 1
        Next
    End Sub

    ''' <summary>
    ''' Repeats the sweep and limit of Fill_LC_Array so Index matches the stored slot; +70 and +60
    ''' shift curves to the plot origin.
    ''' </summary>
    Public Sub Plot_LC_Mag()
        Dim Exponent, Freq As Single
        Dim Index As Integer = 1
        Dim Points As New List(Of PointF)
        For Exponent = 1 To 6 Step 0.04F
            Freq = CSng(Math.Pow(10, Exponent))
            If Freq < md_Declarations.SwitchFreq_Val(CInt(Me.Name)) * 1000 Then
                Points.Add(New PointF(Log_2_X(Exponent) + 70, db_2_Y(LC_Mag_Array(Index)) + 60))
                Index += 1
            End If
        Next
        Draw_Curve(Points, ckbx_LCG.ForeColor)
    End Sub

    Public Sub Plot_Loop_Mag()
        Dim Exponent, Freq As Single
        Dim Index As Integer = 1
        Dim Points As New List(Of PointF)
        For Exponent = 1 To 6 Step 0.04F
            Freq = CSng(Math.Pow(10, Exponent))
            ' The 0.9 limit only cuts the sweep shorter, so indexes still line up; gains of the
            ' cascaded blocks add in dB, and FB_Mag_Array must be sampled on this same grid.
            If Freq < md_Declarations.SwitchFreq_Val(CInt(Me.Name)) * 1000 * 0.9 Then
                Points.Add(New PointF(Log_2_X(Exponent) + 70, db_2_Y(LC_Mag_Array(Index) + FB_Mag_Array(Index) + Digital_Mag(Freq)) + 60))
                Index += 1
            End If
        Next
        Draw_Curve(Points, ckbx_FLG.ForeColor)
    End Sub

    Public Sub Plot_LC_Phase()
        Dim Exponent, Freq As Single
        Dim Index As Integer = 1
        Dim Points As New List(Of PointF)
        For Exponent = 1 To 6 Step 0.04F
            Freq = CSng(Math.Pow(10, Exponent))
            If Freq < md_Declarations.SwitchFreq_Val(CInt(Me.Name)) * 1000 Then
                Points.Add(New PointF(Log_2_X(Exponent) + 70, deg_2_Y(LC_Phase_Array(Index)) + 60))
                Index += 1
            End If
        Next
        Draw_Curve(Points, ckbx_LCP.ForeColor)
    End Sub

    Public Sub Plot_Loop_Phase()
        Dim Exponent, Freq As Single
        Dim Index As Integer = 1
        Dim Points As New List(Of PointF)
        For Exponent = 1 To 6 Step 0.04F
            Freq = CSng(Math.Pow(10, Exponent))
            If Freq < md_Declarations.SwitchFreq_Val(CInt(Me.Name)) * 1000 Then
                ' Loop phase is the sum of the three block phases in degrees, read at the same
                ' slots as the magnitudes.
                Points.Add(New PointF(Log_2_X(Exponent) + 70, deg_2_Y(LC_Phase_Array(Index) + FB_Phase_Array(Index) + Digital_Phase(Freq)) + 60))
                Index += 1
            End If
        Next
        Draw_Curve(Points, ckbx_FLP.ForeColor)
    End Sub

    ''' <summary>
    ''' Activating a window makes its board the selected one and reloads and redraws it.
    ''' </summary>
    Private Sub frm_Filter_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        md_GUI_Enviornment.Label_Refresh(Text)
        md_Declarations.Selected_ID = CInt(Me.Name)
        Form_Refresh()
    End Sub

    Private Sub frm_Filter_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Until Refresh_Plots has made Plot_Image, this handler draws nothing.
        If Plot_Image IsNot Nothing Then e.Graphics.DrawImage(Plot_Image, 0, 0)
    End Sub

    ''' <summary>
    ''' Get_Values reads the device before Grid_Setup builds the grid bitmap, which Form_Refresh
    ''' then copies when it draws the curves.
    ''' </summary>
    Private Sub frm_Filter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btn_Apply.BackgroundImage = My.Forms.frm_Main.imlst_Buttons.Images(1)
        ckbx_DG.Checked = True
        ckbx_DP.Checked = True
        Get_Values()
        Grid_Setup()
        rdbtn_FilterMode.Checked = True
        ' FilterMode is kept as text "0", "1" or "2": Form_Refresh compares it as a string, other
        ' code converts it with CInt or CDbl.
        FilterMode = CStr(0)
        Form_Refresh()
    End Sub

    Public Sub Form_Refresh()
        ' Changes not yet applied stay as they are; the device is read again once they are applied.
        If Not Variable_Change Then Get_Values()
        cmb_Copy.Items.Clear()
        Dim Update_Rate As Integer

        ' The copy list offers the two modes other than the current one; any FilterMode outside
        ' "0" to "2" leaves the list empty, and Items(0) then throws.
        Select Case FilterMode
            Case "0"
                cmb_Copy.Items.Insert(0, "Light Load")
                cmb_Copy.Items.Insert(1, "Soft Start")
            Case "1"
                cmb_Copy.Items.Insert(0, "Normal")
                cmb_Copy.Items.Insert(1, "Soft Start")
            Case "2"
                cmb_Copy.Items.Insert(0, "Normal")
                cmb_Copy.Items.Insert(1, "Light Load")
        End Select
        cmb_Copy.Text = CStr(cmb_Copy.Items(0))

        ' The resonant coefficients must exist before LC_Init_Cal samples the response.
        If md_Declarations.Res_Mode(CInt(Me.Name)) Then
            txbx_NomFreq.Visible = True
            Label13.Visible = True
            txbx_NomFreq.Text = CStr(md_Declarations.Board(38, CInt(Me.Name)))
            Res_LC_Init_Calc()
        Else
            txbx_NomFreq.Visible = False
            Label13.Visible = False
        End If

        ' Setup_P_Z may reload default filter registers or close the window; LC_Init_Cal and
        ' FB_Init_Cal fill the sample arrays before Refresh_Plots reads them.
        Range_Setup()
        Setup_P_Z()
        LC_Init_Cal()
        FB_Init_Cal()
        Refresh_Plots()

        If Not md_Declarations.Res_Mode(CInt(Me.Name)) Then
            If md_Declarations.SwitchFreq_F(CInt(Me.Name)) * 1000 < 97700 Then
                Update_Rate = 1
            ElseIf md_Declarations.SwitchFreq_F(CInt(Me.Name)) * 1000 < 195300 Then
                Update_Rate = 2
            ElseIf md_Declarations.SwitchFreq_F(CInt(Me.Name)) * 1000 < 390600 Then
                Update_Rate = 4
            Else
                Update_Rate = 8
            End If
        Else
            Update_Rate = 8
        End If
        Update_Rate = 1
    End Sub

    Private Sub Range_Setup()
        Dim Top_Y As Single = db_2_Y(md_Conversion.R_2_HG(CInt(Me.Name), md_Declarations.Au_PoleFreq(CInt(FilterMode), CInt(Me.Name)), md_Declarations.Bu_ZeroFreq(CInt(FilterMode), CInt(Me.Name)), 255)) + 60 + 1
        Dim Span_Y As Single = db_2_Y(md_Conversion.R_2_HG(CInt(Me.Name), md_Declarations.Au_PoleFreq(CInt(FilterMode), CInt(Me.Name)), md_Declarations.Bu_ZeroFreq(CInt(FilterMode), CInt(Me.Name)), 0)) - Top_Y + 60 - 2
        Top_Y = md_Conversion.R_2_LG(CInt(Me.Name), 255) - 20
        Top_Y = db_2_Y(Top_Y) + 60 + 1
        Top_Y = db_2_Y(md_Conversion.R_2_LG(CInt(Me.Name), 0) - 20) - Top_Y + 60 - 2
    End Sub

    Private Sub Refresh_Plots()
        ' The digital block is recomputed first so its curves and the margins match the current
        ' settings.
        Digital_Init_Cal()
        ' The checked curves are drawn afresh on a copy of the grid, which Grid_Setup draws at load.
        If Grid_Image IsNot Nothing Then
            If Plot_Image IsNot Nothing Then Plot_Image.Dispose()
            Plot_Image = New Bitmap(Grid_Image)
            Plot_Graphics = Graphics.FromImage(Plot_Image)
            ' The clip covers the plot frame from (70, 60), one pixel wider and taller so curves
            ' can reach the border line.
            Plot_Graphics.SetClip(New Rectangle(70, 60, 741, 441))
            Plot_Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        End If
        ' Curves drawn later overlay earlier ones, so the digital magnitude ends on top.
        If ckbx_DP.Checked Then Plot_Digital_Phase()
        If ckbx_FG.Checked Then Plot_FB_Mag()
        If ckbx_FP.Checked Then Plot_FB_Phase()
        If ckbx_LCG.Checked Then Plot_LC_Mag()
        If ckbx_LCP.Checked Then Plot_LC_Phase()
        If ckbx_FLP.Checked Then Plot_Loop_Phase()
        If ckbx_FLG.Checked Then Plot_Loop_Mag()
        If ckbx_DG.Checked Then
            Plot_Digital_Mag()
        Else
        End If
        ' Releasing the drawing surface and invalidating makes Paint show the new image.
        If Plot_Graphics IsNot Nothing Then
            Plot_Graphics.Dispose()
            Plot_Graphics = Nothing
            Invalidate()
        End If
        GetLoopFilterPhaseMargin()
    End Sub

    ''' <summary>
    ''' Scans the fine sweep for the last frequency where total loop gain crosses 0 dB and reports
    ''' the phase margin there, then for the last frequency where total phase crosses -180 degrees
    ''' and reports the gain margin there.
    ''' </summary>
    Private Sub GetLoopFilterPhaseMargin()
        Dim Exponent As Single
        Dim Cross_Count, Index As Integer
        Dim Freq As Single
        Dim Cross_Freq(10) As Single
        Freq = 1
        Dim Margin, LC_Ph, Dig_Ph, FB_Ph, Total_Ph, Cross_Mag As Single
        Dim Dig_Mg As Single = Digital_Mag(Freq)
        Dim LC_Mg As Single = CSng(LC_Mag(Freq))
        Dim FB_Mg As Single = FB_Mag(Freq)
        Dim Total_Mag As Single
        ' The first comparison needs a previous value, so the total is seeded with direct calls at
        ' 1 Hz.
        Dim Prev_Mag As Single = Dig_Mg + LC_Mg + FB_Mg

        Index = 0
        For Exponent = 0.001F To 6 Step 0.01F
            Freq = CSng(Math.Pow(10, Exponent))
            If Freq < md_Declarations.SwitchFreq_Val(CInt(Me.Name)) * 1000 * 0.9 Then
                Dig_Mg = Digital_Mag(Freq)
                LC_Mg = LC_Mag_Array2(Index)
                FB_Mg = FB_Mag_Array2(Index)
                Index += 1
                Total_Mag = Dig_Mg + LC_Mg + FB_Mg
                ' A sign change in either direction counts; a sample exactly at 0 dB counts on
                ' neither side.
                If (Total_Mag > 0 And Prev_Mag < 0) Or (Total_Mag < 0 And Prev_Mag > 0) Then
                    Cross_Freq(Cross_Count) = Freq
                    Cross_Count += 1
                End If
                Prev_Mag = Total_Mag
            End If
        Next

        If Cross_Count > 0 Then
            ' The last crossing found, the highest in frequency, is used; Cross_Freq has room for
            ' 11 crossings.
            Freq = Cross_Freq(Cross_Count - 1)
            LC_Ph = CSng(LC_Phase(Freq))
            Dig_Ph = Digital_Phase(Freq)
            FB_Ph = FB_Phase(Freq)
            Total_Ph = LC_Ph + Dig_Ph + FB_Ph
            If Not md_Declarations.Res_Mode(CInt(Me.Name)) Then
                ' A total phase of -135 degrees gives a margin of 45 degrees; resonant mode
                ' reports the total phase itself.
                Margin = Total_Ph + 180
            Else
                Margin = Total_Ph
            End If
            ' 12340 Hz is shown as 12.34 KHz.
            lbl_GainCross.Text = CStr(Math.Round(Freq / 1000, 2)) & " KHz"
        Else
            lbl_GainCross.Text = "-"
        End If
        ' When there is no crossing, "-" is shown for both the margin and lbl_GainCross.
        lbl_PhaseMargin.Text = CStr(IIf(Cross_Count > 0, Str(Math.Round(Margin, 0)) & " deg", "-"))

        Index = 0
        Cross_Count = 0
        ' Prev_Phase starts at 0, so the first sample is compared against 0 degrees.
        Dim Total_Phase, Prev_Phase As Single
        For Exponent = 0.001F To 6 Step 0.01F
            Freq = CSng(Math.Pow(10, Exponent))
            If Freq < md_Declarations.SwitchFreq_Val(CInt(Me.Name)) * 1000 * 0.9 Then
                LC_Ph = LC_Phase_Array2(Index)
                Dig_Ph = Digital_Phase(Freq)
                FB_Ph = FB_Phase_Array2(Index)
                Index += 1
                Total_Phase = LC_Ph + Dig_Ph + FB_Ph
                ' A pass through -180 degrees in either direction counts as a phase crossing.
                If (Total_Phase > -180 And Prev_Phase < -180) Or (Total_Phase < -180 And Prev_Phase > -180) Then
                    Cross_Freq(Cross_Count) = Freq
                    Cross_Count += 1
                End If
                Prev_Phase = Total_Phase
            End If
        Next

        If Cross_Count > 0 Then
            Freq = Cross_Freq(Cross_Count - 1)
            Dig_Mg = Digital_Mag(Freq)
            LC_Mg = CSng(LC_Mag(Freq))
            FB_Mg = FB_Mag(Freq)
            Cross_Mag = Dig_Mg + LC_Mg + FB_Mg
            ' Gain margin is the loop gain with sign flipped: -8 dB at the phase crossing gives 8
            ' dB.
            Margin = -Cross_Mag
            lbl_PhaseCross.Text = CStr(Math.Round(Freq / 1000, 2)) & " KHz"
        End If
        lbl_GainMargin.Text = CStr(IIf(Cross_Count > 0, Str(Math.Round(Margin, 0)) & " dB", "-"))
    End Sub

    ''' <summary>
    ''' Stops at the first read that fails, leaving SwitchFreq_F as it was; otherwise it sets the
    ''' switching frequency in kHz from the switching register, or in resonant mode from the MNFreq
    ''' register.
    ''' </summary>
    Private Sub Get_Values()
        If Not md_Conversion.Get_Val("SwitchFreq", CInt(Me.Name)) Then Exit Sub
        If Not md_Conversion.Get_Val("Res_Mode", CInt(Me.Name)) Then Exit Sub
        If Not md_Conversion.Get_Val("Filter", CInt(Me.Name)) Then Exit Sub
        If Not md_Conversion.Get_Val("MNFreq", CInt(Me.Name)) Then Exit Sub
        If Not md_Declarations.Res_Mode(CInt(Me.Name)) Then
            md_Declarations.SwitchFreq_F(CInt(Me.Name)) = md_Conversion.SF_Conversion(md_Declarations.SwitchFreq_Reg(CInt(Me.Name)), CInt(Me.Name))
        Else
            md_Declarations.SwitchFreq_F(CInt(Me.Name)) = md_Conversion.Res_Freq_Conversion(md_Declarations.MNFreq_Reg(CInt(Me.Name)))
        End If
    End Sub

    Private Sub Setup_P_Z()
        Dim Value As Single
        Dim Unit As String
        Dim LF_X, Zero_X, Pole_X As Single
        ' X position of half the switching frequency, the upper bound for the pole.
        Dim HalfSw_X As Single = Log_2_X(CSng(Math.Log10(md_Declarations.SwitchFreq_F(CInt(Me.Name)) * 1000 / 2)))

        Value = CSng(md_Declarations.HFGain(CInt(FilterMode), CInt(Me.Name)) - (Math.Log10(md_Declarations.SwitchFreq_F(CInt(Me.Name)) * 1000) - Math.Log10(md_Declarations.SwitchFreq_F(CInt(Me.Name)) * 1000 / 2)) * 20)
        Pole_X = Log_2_X(CSng(Math.Log10(md_Declarations.PoleFreq(CInt(FilterMode), CInt(Me.Name)))))
        Zero_X = Log_2_X(CSng(Math.Log10(md_Declarations.ZeroFreq(CInt(FilterMode), CInt(Me.Name)))))
        ' Projects the HF gain back from the pole to the zero at 20 dB per decade, and uses the
        ' gap to LFGain in 20 dB steps as a log10 frequency. Example: HF 40 dB, pole 10 kHz, zero
        ' 1 kHz gives 20 dB; LFGain 60 gives exponent 2, 100 Hz.
        Value = CSng(md_Declarations.HFGain(CInt(FilterMode), CInt(Me.Name)) - (Math.Log10(md_Declarations.PoleFreq(CInt(FilterMode), CInt(Me.Name))) - Math.Log10(md_Declarations.ZeroFreq(CInt(FilterMode), CInt(Me.Name)))) * 20)
        Value = (md_Declarations.LFGain(CInt(FilterMode), CInt(Me.Name)) - Value) / 20
        LF_X = Log_2_X(Value)

        ' Settings are valid only when the low-frequency corner, zero, pole and half the switching
        ' frequency lie at strictly increasing x; with the example above and 200 kHz switching,
        ' 148 < 296 < 444 < 592.
        If LF_X < Zero_X And Zero_X < Pole_X And Pole_X < HalfSw_X Then
            Value = md_Declarations.ZeroFreq(CInt(FilterMode), CInt(Me.Name))
            If Value > 1000 Then
                Unit = " KHz"
                Value /= 1000
            Else
                Unit = " Hz"
            End If
            Value = CSng(Math.Round(Value, 2))
            Value = md_Declarations.LFGain(CInt(FilterMode), CInt(Me.Name))
            Value = CSng(Math.Round(Value, 2))
            Value = md_Declarations.HFGain(CInt(FilterMode), CInt(Me.Name))
            Value = CSng(Math.Round(Value, 2))
            Value = md_Declarations.PoleFreq(CInt(FilterMode), CInt(Me.Name))
            If Value > 1000 Then
                Unit = " KHz"
                Value /= 1000
            Else
                Unit = " Hz"
            End If
            Value = CSng(Math.Round(Value, 2))
        Else
            If MsgBox("Filter Settings for " & IIf(CDbl(FilterMode) = 0, "Normal Mode", IIf(CDbl(FilterMode) = 1, "Light Load Mode", "Soft Start")) & " are Invald, Load Default Settings?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The default register codes (LF gain 7, zero 207, pole 119, HF gain 23) are what
                ' Apply writes; the values in Hz and dB are derived from them as Get_Val reads them.
                Set_Filter_Regs(7, 207, 119, 23)
                ' The check runs again on the default values; Variable_Change keeps Form_Refresh
                ' from reading the device over them, and button image 0 marks them as pending.
                Setup_P_Z()
                Variable_Change = True
                btn_Apply.BackgroundImage = My.Forms.frm_Main.imlst_Buttons.Images(0)
            Else
                ' Declining removes the window from the navigator and closes it, once Open_Window
                ' has shown and listed it; until then, activating it no longer asks again.
                RemoveHandler Activated, AddressOf frm_Filter_Activated
                BeginInvoke(New MethodInvoker(Sub()
                                                  My.Forms.frm_Win_Navi.Del_Win(Text)
                                                  If My.Forms.frm_Main.ActiveMdiChild.Name <> Me.Name Then MyBase.Select()
                                                  Close()
                                              End Sub))
            End If
        End If
    End Sub

    Private Sub Grid_Setup()
        Dim Grid_Index As Integer
        Dim Value As Integer
        Dim Y As Single
        ' The bitmap takes the client size at load; Refresh_Plots later copies it rather than
        ' redrawing the grid.
        Grid_Image = New Bitmap(ClientSize.Width, ClientSize.Height)
        Dim G As Graphics = Graphics.FromImage(Grid_Image)
        Dim Grid_Pen As New Pen(Color.Gainsboro)
        Dim Decade_Pen As New Pen(Color.DarkGray)
        Dim Label_Brush As New SolidBrush(Color.Black)

        ' The plot spans 10 Hz (x = 70) to 1 MHz (x = 810) and y = 60 to 500.
        G.FillRectangle(Brushes.White, 70, 60, 740, 440)
        For Grid_Index = 1 To 46
            ' Every ninth line (10, 100 Hz, ... 1 MHz) starts a decade and is labelled.
            If Grid_Index Mod 9 = 1 Then
                G.DrawLine(Decade_Pen, Grid_Num_2_X(Grid_Index), 60, Grid_Num_2_X(Grid_Index), 500)
                Value = CInt(Math.Pow(10, (Grid_Index - 1) \ 9 + 1))
                G.DrawString(If(Value < 1000, CStr(Value), If(Value < 1000000, CStr(Value / 1000) & "k", "1M")), Font, Label_Brush, Grid_Num_2_X(Grid_Index) - 10, 503)
            Else
                G.DrawLine(Grid_Pen, Grid_Num_2_X(Grid_Index), 60, Grid_Num_2_X(Grid_Index), 500)
            End If
        Next
        ' Gain lines every 20 dB on the left scale, phase every 90 deg on the right scale.
        For Value = 80 To -60 Step -20
            ' 80 dB lands at y 60 and -60 dB at y 480; the 0 dB line, at y 300, uses the darker
            ' pen.
            Y = db_2_Y(Value) + 60
            G.DrawLine(If(Value = 0, Decade_Pen, Grid_Pen), 70, Y, 810, Y)
            G.DrawString(CStr(Value) & " dB", Font, Label_Brush, 22, Y - 7)
        Next
        For Value = 90 To -270 Step -90
            ' 90 degrees lands at y 120, 0 at y 210 and -270 at y 480.
            Y = deg_2_Y(Value) + 60
            G.DrawString(CStr(Value) & Chr(176), Font, Label_Brush, 812, Y - 7)
        Next
        G.DrawRectangle(Decade_Pen, 70, 60, 740, 440)
        G.Dispose()
    End Sub

    ''' <summary>
    ''' Maps grid line numbers to the 1-2-...-9 steps in each decade; Num 12 is 300 Hz, log 2.477,
    ''' so x = 1.477 * 148 + 70, about 289.
    ''' </summary>
    Public Function Grid_Num_2_X(ByVal Num As Integer) As Single
        Dim Value As Single
        If Num < 10 Then
            Value = Num * 10
        ElseIf Num < 19 Then
            Value = (Num - 9) * 100
        ElseIf Num < 28 Then
            Value = (Num - 18) * 1000
        ElseIf Num < 37 Then
            Value = (Num - 27) * 10000
        Else
            Value = (Num - 36) * 100000
        End If
        Value = CSng(Math.Log10(Value))
        Return Log_2_X(Value) + 70
    End Function

    ''' <summary>
    ''' 3 pixels per dB from the plot's top edge: 0 dB gives 240, 80 dB gives 0.
    ''' </summary>
    Public Function db_2_Y(ByVal num As Single) As Single
        Return 240 - num * 3
    End Function

    ''' <summary>
    ''' Inverse of db_2_Y: 240 gives 0 dB and 0 gives 80 dB.
    ''' </summary>
    Public Function Y_2_db(ByVal num As Single) As Single
        Return (240 - num) / 3
    End Function

    ''' <summary>
    ''' 1 pixel per degree, with 0 degrees at 150.
    ''' </summary>
    Public Function deg_2_Y(ByVal num As Single) As Single
        Return 150 - num
    End Function

    ''' <summary>
    ''' 148 pixels per decade from 10 Hz: exponent 1 gives 0, exponent 6 (1 MHz) gives 740.
    ''' </summary>
    Public Function Log_2_X(ByVal num As Single) As Single
        Return CSng((num - 1) * 148.0)
    End Function

    ''' <summary>
    ''' Inverse of Log_2_X without the 70 pixel offset: 148 gives 100 Hz and 740 gives 1 MHz.
    ''' </summary>
    Public Function X_2_Freq(ByVal num As Single) As Single
        Return CSng(Math.Pow(10, num * 5 / 740 + 1))
    End Function

End Class

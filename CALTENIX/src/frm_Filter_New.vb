' Shows one board's filter settings window and computes the resonant LC part of its loop response.
' On load it reads the switching frequency, resonant mode, filter and nominal frequency values for
' the board whose index is the form's Name. In resonant mode it then builds the rational LC model.
' Fill_LC_Array evaluates that model through Res_LC_Cal over two logarithmic frequency sweeps,
' storing magnitude in dB and phase in degrees. Activation makes this board the selected one, so
' module code acting on Selected_ID works on the window in front.
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.CompilerServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Filter_New
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_loop As System.Windows.Forms.Label
    Friend WithEvents lbl_fb As System.Windows.Forms.Label
    Friend WithEvents lbl_LC As System.Windows.Forms.Label
    Friend WithEvents lbl_dig As System.Windows.Forms.Label
    Friend WithEvents lbl_mode As System.Windows.Forms.Label
    Friend WithEvents chkbx_loop_phase As System.Windows.Forms.CheckBox
    Friend WithEvents chkbx_dig_gain As System.Windows.Forms.CheckBox
    Friend WithEvents chkbx_loop_gain As System.Windows.Forms.CheckBox
    Friend WithEvents rdbtn_normal As System.Windows.Forms.RadioButton
    Friend WithEvents chkbx_fb_phase As System.Windows.Forms.CheckBox
    Friend WithEvents rdbtn_light_load As System.Windows.Forms.RadioButton
    Friend WithEvents chkbx_fb_gain As System.Windows.Forms.CheckBox
    Friend WithEvents rdbtn_soft_start As System.Windows.Forms.RadioButton
    Friend WithEvents chkbx_LC_phase As System.Windows.Forms.CheckBox
    Friend WithEvents chkbx_controls As System.Windows.Forms.CheckBox
    Friend WithEvents chkbx_LC_gain As System.Windows.Forms.CheckBox
    Friend WithEvents chkbx_dig_phase As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_cmd_vals As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_hfg_val As System.Windows.Forms.Label
    Friend WithEvents lbl_pf As System.Windows.Forms.Label
    Friend WithEvents lbl_pf_val As System.Windows.Forms.Label
    Friend WithEvents lbl_lfg As System.Windows.Forms.Label
    Friend WithEvents lbl_zf_val As System.Windows.Forms.Label
    Friend WithEvents lbl_lfg_val As System.Windows.Forms.Label
    Friend WithEvents lbl_zf As System.Windows.Forms.Label
    Friend WithEvents lbl_hfg As System.Windows.Forms.Label
    Friend WithEvents pnl_full_loop_calc As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_gm_val As System.Windows.Forms.Label
    Friend WithEvents lbl_gx As System.Windows.Forms.Label
    Friend WithEvents lbl_px_val As System.Windows.Forms.Label
    Friend WithEvents lbl_pm As System.Windows.Forms.Label
    Friend WithEvents lbl_pm_val As System.Windows.Forms.Label
    Friend WithEvents lbl_px As System.Windows.Forms.Label
    Friend WithEvents lbl_gx_val As System.Windows.Forms.Label
    Friend WithEvents lbl_gm As System.Windows.Forms.Label
    Friend WithEvents pnl_show_cmd_vals As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_cmd_vals As System.Windows.Forms.Label
    Friend WithEvents pnl_show_full_loop_calc As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_full_loop_calc As System.Windows.Forms.Label
    Friend WithEvents lbl_ef_val As System.Windows.Forms.Label
    Friend WithEvents lbl_ef As System.Windows.Forms.Label
    Friend WithEvents cnd_LFG As BELNEVIO.LFG_handle
    Friend WithEvents cnd_ZF As BELNEVIO.ZF_handle
    Friend WithEvents cnd_HFGPF As BELNEVIO.HFGPF_handle
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_copyFilter As BELNEVIO.button1055
    Friend WithEvents cmbx_copy_to As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbx_copy_from As System.Windows.Forms.ComboBox
    Friend WithEvents Exit_button1 As BELNEVIO.exit_button
    Friend WithEvents txbx_NomFreq As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_CopyFilt As BELNEVIO.button1055
    Friend WithEvents btn_ApplySettings As BELNEVIO.button1055
    Friend WithEvents btn_Exit As BELNEVIO.exit_button

    Dim FBV1, FBV2, FBV3, FBRe, FBIm, FBA1, FBC1 As Single
    Dim FB1, FB2, FB3, FB4, FB5, FB6, FB7, FB8, FB9, FB10, FB11, FB12 As Double
    Dim LCG0, LCa0, LCa1, LCa2, LCa3, LCa4, LCb1, LCb2, LCb3 As Single
    ''' <summary>
    ''' Each Res_LC_Cal call writes these as the real and imaginary parts of the numerator and
    ''' denominator, so they only hold the last frequency evaluated.
    ''' </summary>
    Dim LCREN, LCRED, LCIMN, LCIMD As Double
    Dim DigV1, DigV2, DigV3, DigV4 As Double
    Dim DigGain, DigPhase As Double
    Dim DigV5, DigV6, DigV7, DigV8, DigV9, DigV10, DigV11 As Double
    Dim DigMagT, DigMagB, DigDelay As Double
    Dim Eup, Euz, Au, Bu, Cu, Du As Double
    Dim First_Time As Boolean
    Dim FilterMode As String
    Dim Winstart As Boolean
    Dim Variable_Change As Boolean
    ''' <summary>
    ''' The first pair has 256 slots (0..255), more than the roughly 127 points the coarse sweep
    ''' writes. The second pair has 801 slots for the roughly 600-point fine sweep.
    ''' </summary>
    Dim LC_Mag_Array(255) As Double
    Dim LC_Phase_Array(255) As Double
    Dim FB_Mag_Array(255) As Single
    Dim FB_Phase_Array(255) As Single
    Dim LC_Mag_Array2(800) As Double
    Dim LC_Phase_Array2(800) As Double
    Dim FB_Mag_Array2(800) As Single
    Dim FB_Phase_Array2(800) As Single
    Dim Prev_LFG, Prev_HFG, Prev_ZF, Prev_PF, Prev_EF As Single
    ''' <summary>
    ''' These fields have no As clause, so they are typed Object, because local type inference does
    ''' not apply to fields; the same holds for verticalOffset and horizontalOffset.
    ''' </summary>
    Dim pixel_delta = 5

    Dim Display_Margins As Boolean
    Dim Display_CMD As Boolean
    Dim ckbxv_DG As Boolean
    Dim ckbxv_DP As Boolean
    Dim ckbxv_FG As Boolean
    Dim ckbxv_FP As Boolean
    Dim ckbxv_LCG As Boolean
    Dim ckbxv_LCP As Boolean
    Dim ckbxv_FLP As Boolean
    Dim ckbxv_FLG As Boolean

    Dim DemX0, DemX1, DemX2, DemX3, DemX4, DemX5, DemX6 As Double
    Dim NumX6, NumX5, NumX4, NumX3, NumX2, NumX1, NumX0 As Double

    Dim bodePlotInProgressImage As Bitmap
    Dim bodePlotGridlinesImage As Bitmap
    Dim beforeMouseEnterImage As Bitmap

    Dim dragEnable As Boolean = False
    Dim verticalOffset = 5
    Dim horizontalOffset = 35

    Dim originalClip As Rectangle

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Runs every time the window gains focus, so the selected board follows whichever device
    ''' window is in front. A Name that is not numeric makes CInt throw.
    ''' </summary>
    Private Sub frm_Filter_New_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        md_GUI_Enviornment.Label_Refresh(Text)
        ' Me.Name holds the board index, as in every device window.
        md_Declarations.Selected_ID = CInt(Me.Name)
    End Sub

    Private Sub frm_Filter_New_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The device values frm_Filter.Get_Values reads; the resonant model needs the mode first.
        md_Conversion.Get_Val("SwitchFreq", CInt(Me.Name))
        ' Each Get_Val call passes the board index, so the value is stored in that board's slot,
        ' which is read below as Res_Mode(index).
        md_Conversion.Get_Val("Res_Mode", CInt(Me.Name))
        md_Conversion.Get_Val("Filter", CInt(Me.Name))
        md_Conversion.Get_Val("MNFreq", CInt(Me.Name))
        If md_Declarations.Res_Mode(CInt(Me.Name)) Then Res_LC_Init_Calc()
    End Sub

    ''' <summary>
    ''' Fills the LC arrays from the resonant model Res_LC_Init_Calc leaves (NumX0..6 over DemX0..6
    ''' plus s⁷), on the sweeps frm_Filter uses: index 0 and 1 at 10 Hz, then 10^1..10^6 in steps of
    ''' 0.04 below the switching frequency; the second arrays 10^0.001..10^6 in steps of 0.01.
    ''' </summary>
    Private Sub Fill_LC_Array()
        Dim Exponent As Single
        Dim Exponent2 As Double
        Dim Freq As Double
        ' Starting at 1 stops the first loop pass from overwriting the separate 10 Hz point in
        ' slot 0.
        Dim Index As Integer = 1
        Res_LC_Cal(10, LC_Mag_Array(0), LC_Phase_Array(0))
        ' Exponent is a Single, so the 0.04 step is added in single precision. How many points
        ' fall near 6 therefore depends on the accumulated rounding.
        For Exponent = 1 To 6 Step 0.04F
            Freq = Math.Pow(10, Exponent)
            ' Frequencies at or above the cutoff are skipped without advancing Index, so the
            ' written entries stay contiguous and the later slots keep their earlier contents. For
            ' example, SwitchFreq_Val of 200 gives a cutoff of 200000 Hz: 10^5.28 ≈ 190546 Hz is
            ' kept and 10^5.32 ≈ 208930 Hz is dropped.
            If Freq < md_Declarations.SwitchFreq_Val(CInt(Me.Name)) * 1000 Then
                Res_LC_Cal(Freq, LC_Mag_Array(Index), LC_Phase_Array(Index))
                Index += 1
            End If
        Next
        ' Index restarts at 0 for the second arrays, which have no separate 10 Hz entry. Their
        ' sweep starts at 10^0.001, about 1.002 Hz.
        Index = 0
        For Exponent2 = 0.001 To 6 Step 0.01
            Res_LC_Cal(Math.Pow(10, Exponent2), LC_Mag_Array2(Index), LC_Phase_Array2(Index))
            Index += 1
        Next
    End Sub

    ''' <summary>
    ''' Evaluates N(jω)/D(jω) at one frequency and returns the result through ByRef arguments, so
    ''' callers pass array elements directly and each call fills one point. As ω approaches 0, Mag
    ''' tends to 20·log10(|NumX0|/|DemX0|).
    ''' </summary>
    Private Sub Res_LC_Cal(ByVal freq As Double, ByRef Mag As Double, ByRef Phase As Double)
        ' At s = jω the even powers go to the real part with alternating signs, the odd powers to
        ' the imaginary part, as frm_Filter.LC_Cal does in resonant mode.
        Dim Omega As Double = 2 * Math.PI * freq
        LCREN = -(NumX6 * Omega ^ 6 - NumX4 * Omega ^ 4 + NumX2 * Omega ^ 2 - NumX0)
        LCIMN = NumX5 * Omega ^ 5 - NumX3 * Omega ^ 3 + NumX1 * Omega
        LCRED = -(DemX6 * Omega ^ 6 - DemX4 * Omega ^ 4 + DemX2 * Omega ^ 2 - DemX0)
        ' The s⁷ term has coefficient 1. Since j⁷ = −j, it adds −ω⁷ to the imaginary part only.
        LCIMD = DemX5 * Omega ^ 5 - Omega ^ 7 - DemX3 * Omega ^ 3 + DemX1 * Omega
        ' Computed as 20·log10|N| − 20·log10|D|, which equals 20·log10(|N|/|D|). A numerator of
        ' magnitude zero gives Log10(0) = −Infinity.
        Mag = 20 * (Math.Log10(Math.Sqrt(LCREN ^ 2 + LCIMN ^ 2)) - Math.Log10(Math.Sqrt(LCRED ^ 2 + LCIMD ^ 2)))
        ' Each angle is taken in 0..360 before the difference, as frm_Filter.LC_Phase does.
        Dim Num_Angle As Double = Math.Atan2(LCIMN, LCREN) * 180 / Math.PI
        If Num_Angle < 0 Then Num_Angle += 360
        Dim Den_Angle As Double = Math.Atan2(LCIMD, LCRED) * 180 / Math.PI
        If Den_Angle < 0 Then Den_Angle += 360
        ' Because each angle is normalised first, the difference can range from −360 to +360. For
        ' example, a numerator angle of −10° becomes 350°, and against a denominator angle of 20°
        ' the result is 330° rather than −30°.
        Phase = Num_Angle - Den_Angle
    End Sub
End Class

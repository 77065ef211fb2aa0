' Declares the controls and working fields of a filter form: check boxes, result labels, a mode
' radio button, a copy selector and button, and a nominal-frequency box. It also holds feedback,
' light-load and digital-loop terms plus fixed-size magnitude and phase arrays. The constructor
' builds the controls, and Dispose releases the component container before the base form cleans
' up.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Filter
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls, and Friend exposes
    ''' them to the rest of the assembly.
    ''' </summary>
    Friend WithEvents ckbx_FLG As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_FP As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ckbx_FG As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_LCP As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ckbx_LCG As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_DP As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_DG As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btn_Apply As System.Windows.Forms.Button
    Friend WithEvents lbl_GainCross As System.Windows.Forms.Label
    Friend WithEvents lbl_PhaseMargin As System.Windows.Forms.Label
    Friend WithEvents lbl_GainMargin As System.Windows.Forms.Label
    Friend WithEvents lbl_PhaseCross As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents rdbtn_FilterMode3 As System.Windows.Forms.RadioButton
    Friend WithEvents cmb_Copy As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btn_Copy As System.Windows.Forms.Button
    Friend WithEvents txbx_NomFreq As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label

#Region "[---Declare Variable---]"
    '---Feedback Constants---
    Dim FBV1, FBV2, FBV3 As Single
    ''' <summary>
    ''' In a Dim list the trailing As applies to every name, so all four fields here are Single.
    ''' </summary>
    Dim FBRe, FBIm, FBA1, FBC1 As Single
    ''' <summary>
    ''' These are Double, so arithmetic mixing them with the Single fields above widens to Double.
    ''' </summary>
    Dim FB1, FB2, FB3, FB4, FB5, FB6, FB7, FB8, FB9, FB10, FB11, FB12 As Double

    '---Lightload Constants---
    Dim LCG0 As Single
    Dim LCa0, LCa1, LCa2, LCa3, LCa4 As Single
    Dim LCb1, LCb2, LCb3 As Single
    Dim LCREN, LCRED, LCIMN, LCIMD As Double

    '---Digital Loop Variables---
    Dim DigV1, DigV2, DigV3, DigV4, DigGain, DigPhase As Double
    Dim DigV5, DigV6, DigV7, DigV8, DigV9, DigV10, DigV11 As Double
    Dim DigMagT, DigMagB As Double

    '---Filter Mode---
    Dim FilterMode As String

    '---Form Start---
    Dim Winstart As Boolean
    ''' <summary>
    ''' Boolean fields start as False until code sets them.
    ''' </summary>
    Dim Variable_Change As Boolean

    ''' <summary>
    ''' VB bounds are upper indices, so (255) gives 256 elements, indexed 0 to 255.
    ''' </summary>
    Dim LC_Mag_Array(255) As Single
    Dim LC_Phase_Array(255) As Single
    Dim FB_Mag_Array(255) As Single
    Dim FB_Phase_Array(255) As Single

    ''' <summary>
    ''' (800) gives 801 elements, indexed 0 to 800.
    ''' </summary>
    Dim LC_Mag_Array2(800) As Single
    Dim LC_Phase_Array2(800) As Single
    Dim FB_Mag_Array2(800) As Single
    Dim FB_Phase_Array2(800) As Single

    Dim DemX0, DemX1, DemX2, DemX3, DemX4, DemX5, DemX6 As Double
    Dim NumX6, NumX5, NumX4, NumX3, NumX2, NumX1, NumX0 As Double

#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because until then every WithEvents control field is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if components.Dispose throws.
        Try
            ' The container is disposed only on explicit disposal, not from the finalizer, and
            ' only if it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

''' <summary>
''' Shows a live status panel for the unit selected by this form's Name: eleven annotated bars for
''' measured values and four 8-slot indicator blocks for flag bits. Load and Activated set bar
''' labels, scales and layout, and Activated also starts Timer1. Each tick fetches a batch of
''' readings with Get_Val into shared per-unit arrays (IPV_Val, Flags1 and so on). Only if every
''' fetch succeeds does it push them to the bars and indicator blocks. The RF/LF radio buttons
''' choose whether the blocks show the Flags arrays, polled on each tick, or the LFlags arrays,
''' fetched only when btn_LF is clicked.
''' </summary>
Public Class frm_IndFlags
    ''' <summary>
    ''' Load sets i and k to zero and id to Global_ID; nothing else in this form reads or writes
    ''' them.
    ''' </summary>
    Dim i As Single, k As Integer, id As Integer
    Private Sub frm_IndFlags_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Runs on every activation, so scales, limits and layout are rebuilt each time the form
        ' regains focus, picking up any change to the nominal tables or Res_Mode made while it was
        ' inactive.
        md_GUI_Enviornment.Label_Refresh(Me.Text)
        Selected_ID = Name
        Cal_Limits(Name)
        refreshIndicatorAnnotatedBars()
        Get_Val("SwitchFreq", Name)
        Get_Val("AuxFreq", Name)
        Get_Val("Full Bridge", Name)
        ' Res_Mode is re-read here before the layout branch below depends on it.
        Get_Val("Res_Mode", Name)
        Time_Period_4_DC(Board(30, Name), Name)
        Timer1.Enabled = True
        ' In Res_Mode the input voltage, input power and modulation bars are hidden, and the eight
        ' remaining bars are spread over the same 33 to 883 span at gaps of 121 or 122 pixels
        ' instead of 85.
        If Res_Mode(Name) = True Then
            IndicatedBarAnnotated1.Visible = False
            IndicatedBarAnnotated11.Visible = False
            IndicatedBarAnnotated3.Visible = False

            IndicatedBarAnnotated2.Left = 33
            IndicatedBarAnnotated4.Left = 154
            IndicatedBarAnnotated5.Left = 276
            IndicatedBarAnnotated6.Left = 397
            IndicatedBarAnnotated7.Left = 519
            IndicatedBarAnnotated8.Left = 640
            IndicatedBarAnnotated9.Left = 762
            IndicatedBarAnnotated10.Left = 883

        Else
            IndicatedBarAnnotated1.Visible = True
            IndicatedBarAnnotated11.Visible = True
            IndicatedBarAnnotated3.Visible = True

            ' Eleven bars at a fixed 85-pixel pitch: 33 + 10 × 85 = 883, so the last bar lands
            ' where the last Res_Mode bar does.
            IndicatedBarAnnotated1.Left = 33
            IndicatedBarAnnotated2.Left = 118
            IndicatedBarAnnotated3.Left = 203
            IndicatedBarAnnotated4.Left = 288
            IndicatedBarAnnotated5.Left = 373
            IndicatedBarAnnotated6.Left = 458
            IndicatedBarAnnotated7.Left = 543
            IndicatedBarAnnotated8.Left = 628
            IndicatedBarAnnotated9.Left = 713
            IndicatedBarAnnotated10.Left = 798
            IndicatedBarAnnotated11.Left = 883

        End If
    End Sub

    Private Sub frm_IndFlags_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' The timer is stopped only when Other_Window is set; otherwise polling keeps running
        ' while the form is inactive.
        If Other_Window Then
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub frm_IndFlags_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Labels are set before anything is fetched, so the Share Bus caption reflects whatever
        ' SB_Val holds at load time.
        initIndicatorAnnotatedBars()
        rdbtn_RF.Checked = True
        Get_Val("SwitchFreq", Name)
        Get_Val("AuxFreq", Name)
        Get_Val("Full Bridge", Name)
        Time_Period_4_DC(Board(30, Name), Name)
        ' Load uses Res_Mode as already held, without fetching it first, and only repositions bars
        ' for the Res_Mode case.
        If Res_Mode(Name) = True Then
            IndicatedBarAnnotated1.Visible = False
            IndicatedBarAnnotated11.Visible = False
            IndicatedBarAnnotated3.Visible = False

            IndicatedBarAnnotated2.Left = 33
            IndicatedBarAnnotated4.Left = 154
            IndicatedBarAnnotated5.Left = 276
            IndicatedBarAnnotated6.Left = 397
            IndicatedBarAnnotated7.Left = 519
            IndicatedBarAnnotated8.Left = 640
            IndicatedBarAnnotated9.Left = 762
            IndicatedBarAnnotated10.Left = 883

        End If
        i = 0
        k = 0
        id = Global_ID
    End Sub

    ''' <summary>
    ''' Maps four groups of eight flag values onto the four indicator blocks: a value of exactly 1
    ''' shows green, and any other value shows gray.
    ''' </summary>
    Sub Flag_Refresh()
        Dim j As Integer
        ' The RF button chooses the Flags arrays; otherwise the LFlags arrays are shown, which
        ' change only when btn_LF is clicked.
        If rdbtn_RF.Checked = True Then
            For j = 0 To 7
                If Flags1(j, Name) = 1 Then
                    IndicatorBlock1.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.green)
                Else
                    IndicatorBlock1.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.gray)
                End If
                If Flags2(j, Name) = 1 Then
                    IndicatorBlock2.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.green)
                Else
                    IndicatorBlock2.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.gray)
                End If
                If Flags3(j, Name) = 1 Then
                    IndicatorBlock3.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.green)
                Else
                    IndicatorBlock3.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.gray)
                End If
                If Flags4(j, Name) = 1 Then
                    IndicatorBlock4.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.green)
                Else
                    IndicatorBlock4.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.gray)
                End If
            Next
        Else
            For j = 0 To 7
                If LFlags1(j, Name) = 1 Then
                    IndicatorBlock1.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.green)
                Else
                    IndicatorBlock1.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.gray)
                End If
                If LFlags2(j, Name) = 1 Then
                    IndicatorBlock2.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.green)
                Else
                    IndicatorBlock2.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.gray)
                End If
                If LFlags3(j, Name) = 1 Then
                    IndicatorBlock3.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.green)
                Else
                    IndicatorBlock3.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.gray)
                End If
                If LFlags4(j, Name) = 1 Then
                    IndicatorBlock4.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.green)
                Else
                    IndicatorBlock4.setIndicatorState(j, PRIRORIO10xx_GUI.indicator.indicatorState.gray)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Linear scaling of Value against Nominal × MaxPercentage with an offset of 16; for example,
    ''' MaxPercentage 150, Value 100 and Nominal 100 give 14400 × 100 / 15000 + 16 = 112.
    ''' </summary>
    Function Indicator_Level(ByVal MaxPercentage As Integer, ByVal Value As Single, ByVal Nominal As Single) As Single
        Indicator_Level = (14400 * (Value) / (Nominal * MaxPercentage)) + 16
    End Function

    Function Limit(ByVal MaxPercentage As Integer, ByVal Value As Single, _
                ByVal Nominal As Single) As Single

        ' Inverted linear scale: larger values give smaller results. With MaxPercentage 150, Value
        ' 100 and Nominal 100 the result is 163 − 14160 × 100 / 15000 = 68.6. A Value of exactly 0
        ' skips the formula and returns the fixed 250 below.
        If Value <> 0 Then Limit = 163 - 14160.0 * Value / (Nominal * MaxPercentage)
        If Value = 0 Then Limit = 250
    End Function

    ''' <summary>
    ''' Each nominal table row holds index 0 as the nominal value, 1 as the high limit and 2 as the
    ''' low limit for this unit.
    ''' </summary>
    Public Sub refreshIndicatorAnnotatedBars()
        With IndicatedBarAnnotated1
            ' The first eight bars get headroom: a nominal of 48 gives a full-scale value of 72.
            .MaxValue = 1.5 * IPV_Nom(0, Name)
            .MinValue = 0.0
            .HighLimitValue = IPV_Nom(1, Name)
            .LowLimitValue = IPV_Nom(2, Name)
        End With
        With IndicatedBarAnnotated2
            .MaxValue = 1.5 * IPI_Nom(0, Name)
            .MinValue = 0.0
            .HighLimitValue = IPI_Nom(1, Name)
            .LowLimitValue = IPI_Nom(2, Name)
        End With
        With IndicatedBarAnnotated3
            .MaxValue = 1.5 * IPP_Nom(0, Name)
            .MinValue = 0.0
            .HighLimitValue = IPP_Nom(1, Name)
            .LowLimitValue = IPP_Nom(2, Name)
        End With
        With IndicatedBarAnnotated4
            .MaxValue = 1.5 * OPV_Nom(0, Name)
            .MinValue = 0.0
            .HighLimitValue = OPV_Nom(1, Name)
            .LowLimitValue = OPV_Nom(2, Name)
        End With
        With IndicatedBarAnnotated5
            .MaxValue = 1.5 * OPI_Nom(0, Name)
            .MinValue = 0.0
            .HighLimitValue = OPI_Nom(1, Name)
            .LowLimitValue = OPI_Nom(2, Name)
        End With
        With IndicatedBarAnnotated6
            .MaxValue = 1.5 * OPP_Nom(0, Name)
            .MinValue = 0.0
            .HighLimitValue = OPP_Nom(1, Name)
            .LowLimitValue = OPP_Nom(2, Name)
        End With
        With IndicatedBarAnnotated7
            .MaxValue = 1.5 * VS1_Nom(0, Name)
            .MinValue = 0.0
            .HighLimitValue = VS1_Nom(1, Name)
            .LowLimitValue = VS1_Nom(2, Name)
        End With
        With IndicatedBarAnnotated8
            .MaxValue = 1.5 * VS2_Nom(0, Name)
            .MinValue = 0.0
            .HighLimitValue = VS2_Nom(1, Name)
            .LowLimitValue = VS2_Nom(2, Name)
        End With
        With IndicatedBarAnnotated9
            ' Temperature, share bus and modulation use index 0 directly as the full-scale value,
            ' with no 1.5 factor.
            .MaxValue = Temp_Nom(0, Name)
            .MinValue = 0.0
            .HighLimitValue = Temp_Nom(1, Name)
            .LowLimitValue = Temp_Nom(2, Name)
        End With
        With IndicatedBarAnnotated10
            .MaxValue = SB_Nom(0, Name)
            .MinValue = 0.0
            .HighLimitValue = SB_Nom(1, Name)
            .LowLimitValue = SB_Nom(2, Name)
        End With
        With IndicatedBarAnnotated11
            .MaxValue = Mod_Nom(0, Name)
            .MinValue = 0.0
            .HighLimitValue = Mod_Nom(1, Name)
            .LowLimitValue = Mod_Nom(2, Name)
        End With
    End Sub

    Public Sub initIndicatorAnnotatedBars()
        IndicatedBarAnnotated1.MeasurementName = "I/P Voltage"
        IndicatedBarAnnotated1.MeasurementUnits = "V"
        IndicatedBarAnnotated2.MeasurementName = "I/P Current"
        IndicatedBarAnnotated2.MeasurementUnits = "A"
        IndicatedBarAnnotated3.MeasurementName = "I/P Power"
        IndicatedBarAnnotated3.MeasurementUnits = "W"
        IndicatedBarAnnotated4.MeasurementName = "O/P Voltage"
        IndicatedBarAnnotated4.MeasurementUnits = "V"
        IndicatedBarAnnotated5.MeasurementName = "O/P Current"
        IndicatedBarAnnotated5.MeasurementUnits = "A"
        IndicatedBarAnnotated6.MeasurementName = "O/P Power"
        IndicatedBarAnnotated6.MeasurementUnits = "W"
        IndicatedBarAnnotated7.MeasurementName = "VS1"
        IndicatedBarAnnotated7.MeasurementUnits = "V"
        IndicatedBarAnnotated8.MeasurementName = "VS2"
        IndicatedBarAnnotated8.MeasurementUnits = "V"
        IndicatedBarAnnotated9.MeasurementName = "Temperature"
        ' Chr(176) is the degree sign, giving a "°C" unit label.
        IndicatedBarAnnotated9.MeasurementUnits = Chr(176) & "C"
        ' A share bus value of 0 labels the bar as master, and any other value as slave; this is
        ' decided only when the form loads.
        If SB_Val(Name) = 0 Then
            IndicatedBarAnnotated10.MeasurementName = "Share Bus (Master)"
        Else
            IndicatedBarAnnotated10.MeasurementName = "Share Bus (Slave)"
        End If
        IndicatedBarAnnotated10.MeasurementUnits = ""
        IndicatedBarAnnotated11.MeasurementName = "Modulation Value"
        IndicatedBarAnnotated11.MeasurementUnits = "%"
    End Sub

    Sub Indicators_Refresh()
        ' In Res_Mode the input voltage and power readings are overwritten with 0 in the shared
        ' arrays, not just on screen, so other readers of IPV_Val and IPP_Val see 0 too.
        If Res_Mode(Name) = True Then
            IPV_Val(Name) = 0
            IPP_Val(Name) = 0
        End If
        IndicatedBarAnnotated1.MeasurementValue = IPV_Val(Name)
        IndicatedBarAnnotated2.MeasurementValue = IPI_Val(Name)
        IndicatedBarAnnotated3.MeasurementValue = IPP_Val(Name)
        IndicatedBarAnnotated4.MeasurementValue = OPV_Val(Name)
        IndicatedBarAnnotated5.MeasurementValue = OPI_Val(Name)
        IndicatedBarAnnotated6.MeasurementValue = OPP_Val(Name)
        IndicatedBarAnnotated7.MeasurementValue = VS1_Val(Name)
        IndicatedBarAnnotated8.MeasurementValue = VS2_Val(Name)
        IndicatedBarAnnotated9.MeasurementValue = Temp_Val(Name)
        IndicatedBarAnnotated10.MeasurementValue = SB_Val(Name)
        IndicatedBarAnnotated11.MeasurementValue = Mod_Val(Name)
    End Sub

    ''' <summary>
    ''' Every fetch must succeed before the display is touched. The first Get_Val that returns False
    ''' ends the tick, so neither the bars nor the flags are partly updated from a mix of new and
    ''' old readings.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Flag words are polled only in RF mode; the LF flags are fetched on demand by btn_LF.
        If rdbtn_RF.Checked = True Then
            If Get_Val("Flags1", Name) = False Then Exit Sub
            If Get_Val("Flags2", Name) = False Then Exit Sub
            If Get_Val("Flags3", Name) = False Then Exit Sub
            If Get_Val("Flags4", Name) = False Then Exit Sub
        End If
        If Get_Val("VS3", Name) = False Then Exit Sub
        If Get_Val("VS2", Name) = False Then Exit Sub
        If Get_Val("VS1", Name) = False Then Exit Sub
        If Get_Val("CS1", Name) = False Then Exit Sub
        If Get_Val("CS2", Name) = False Then Exit Sub
        If Get_Val("Mod", Name) = False Then Exit Sub
        If Get_Val("SB", Name) = False Then Exit Sub
        If Get_Val("IPV", Name) = False Then Exit Sub
        If Get_Val("IPP", Name) = False Then Exit Sub
        If Get_Val("OPP", Name) = False Then Exit Sub
        If Get_Val("Temperature", Name) = False Then Exit Sub
        ' Bars are updated before flags; both read only the shared arrays just filled by the
        ' fetches above.
        Indicators_Refresh()
        Flag_Refresh()

    End Sub

    ''' <summary>
    ''' Drops this window's entry from the navigation list by its caption. If another MDI child is
    ''' active, this form is selected first so that Close acts on a focused form.
    ''' </summary>
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frm_Win_Navi.Del_Win(Me.Text)
        If frm_Main.ActiveMdiChild.Name <> Me.Name Then Me.Select()
        Me.Close()
    End Sub

    Private Sub btn_Apply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Apply.Click
        ' The first-flag indices are fetched first, then each block marks its own entry: FF_idx(0)
        ' through FF_idx(3) feed blocks 1 through 4.
        Get_Val("First Flag", Name)
        IndicatorBlock1.setIndicatorFirstFlag(FF_idx(0, Name), True)
        IndicatorBlock2.setIndicatorFirstFlag(FF_idx(1, Name), True)
        IndicatorBlock3.setIndicatorFirstFlag(FF_idx(2, Name), True)
        IndicatorBlock4.setIndicatorFirstFlag(FF_idx(3, Name), True)
    End Sub

    ''' <summary>
    ''' Handled on rdbtn_RF because, in a radio group, selecting LF also unchecks RF and raises this
    ''' event. btn_LF is therefore visible exactly when LF is checked.
    ''' </summary>
    Private Sub rdbtn_RF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtn_RF.CheckedChanged
        If rdbtn_LF.Checked = True Then
            btn_LF.Visible = True
        Else
            btn_LF.Visible = False
        End If
    End Sub

    Private Sub btn_LF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LF.Click
        Get_Val("LFlags1", Name)
        Get_Val("LFlags2", Name)
        Get_Val("LFlags3", Name)
        Get_Val("LFlags4", Name)
    End Sub

    Private Sub Exit_button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Exit_button1.Click
        frm_Win_Navi.Del_Win(Me.Text)
        If frm_Main.ActiveMdiChild.Name <> Me.Name Then Me.Select()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds the extended window style &amp;H2000000 (WS_EX_COMPOSITED), which makes Windows paint
    ''' this form and its child controls double-buffered, bottom to top.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property


End Class

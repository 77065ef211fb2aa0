<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Voltage_Settings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Voltage_Settings))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.trmckt_VS2 = New BELNEVIO.trim_circuit()
        Me.trmckt_VS1 = New BELNEVIO.trim_circuit()
        Me.bx_VS2VS3LoadOVPFaultTimingAction = New BELNEVIO.box_clickable()
        Me.bx_VoltageContinuityFaultTimingAction = New BELNEVIO.box_clickable()
        Me.bx_VS1LocalUVPFaultTimingAction = New BELNEVIO.box_clickable()
        Me.bx_VS1LocalOVPFaultTimingAction = New BELNEVIO.box_clickable()
        Me.orgate_VS2VS3LoadOVP = New BELNEVIO.Or_Gate()
        Me.orgate_VS1LocalOVPAccDebounceFastDebounce = New BELNEVIO.Or_Gate()
        Me.bx_VS3OVPDebounce = New BELNEVIO.Box()
        Me.bx_VS1OVPDebounce = New BELNEVIO.Box()
        Me.bx_VS1FOVPDebounce = New BELNEVIO.Box()
        Me.bx_VS1Sampling = New BELNEVIO.Box()
        Me.opamp_VoltageContinuity = New BELNEVIO.opamp_input()
        Me.lbl_SlewRate = New System.Windows.Forms.Label()
        Me.cmbx_VS3SlewRate = New System.Windows.Forms.ComboBox()
        Me.cmp_VS1AccurateOVPLimit = New BELNEVIO.opamp_input_clickable()
        Me.cmp_VS1FastOVPLimit = New BELNEVIO.opamp_input_clickable()
        Me.Opamp_Popup3 = New BELNEVIO.opamp_input_clickable()
        Me.rndpnl_VoltageSettings = New BELNEVIO.rounded_panel()
        Me.lbl_VS1UVPLimit = New System.Windows.Forms.Label()
        Me.lbl_VS1FastOVPLimit = New System.Windows.Forms.Label()
        Me.cmbx_VS1UVPLimit = New System.Windows.Forms.ComboBox()
        Me.cmbx_VS1FastOVPLimit = New System.Windows.Forms.ComboBox()
        Me.lbl_VS1AccurateOVPLimit = New System.Windows.Forms.Label()
        Me.cmbx_VS1AccurateOVPLimit = New System.Windows.Forms.ComboBox()
        Me.lbl_VS3OVPLimit = New System.Windows.Forms.Label()
        Me.cmbx_VS3OVPLimit = New System.Windows.Forms.ComboBox()
        Me.multichbx_RegulateVS3 = New BELNEVIO.multipleCheckboxes()
        Me.trmckt_VS3 = New BELNEVIO.trim_circuit()
        Me.cmp_VS3OVPLimit = New BELNEVIO.opamp_input_clickable()
        Me.pin_VS3p = New System.Windows.Forms.Panel()
        Me.pin_VS3m = New System.Windows.Forms.Panel()
        Me.pin_VS2 = New System.Windows.Forms.Panel()
        Me.pin_VS1 = New System.Windows.Forms.Panel()
        Me.btn_frm_Voltage_Settings_exit = New BELNEVIO.exit_button()
        Me.btn_OpenAutoTrimVS1AndVS2 = New BELNEVIO.button1055()
        Me.lbl_VS3Value = New System.Windows.Forms.Label()
        Me.lbl_VS2Value = New System.Windows.Forms.Label()
        Me.lbl_VS1value = New System.Windows.Forms.Label()
        Me.pnl_AutoTrimVS1AndVS2 = New PRIRORIO10xx_GUI.doubleBufferedPanel()
        Me.btn_pnl_AutoTrimVS1andVS2Exit = New BELNEVIO.exit_button()
        Me.grpbx_Step3 = New System.Windows.Forms.GroupBox()
        Me.lbl_AutoTrimVS1andVS2Progress = New System.Windows.Forms.Label()
        Me.btn_AutoTrimVS1AndVS2 = New BELNEVIO.button1055()
        Me.lbl_Step3Instructions = New System.Windows.Forms.Label()
        Me.grpbx_Step2 = New System.Windows.Forms.GroupBox()
        Me.lbl_AutoTrimVS3ActualValue = New System.Windows.Forms.Label()
        Me.cmbx_AutoTrimVS3TrimValue = New BELNEVIO.coloredComboBox()
        Me.lbl_AutoTrimVS3Value = New System.Windows.Forms.Label()
        Me.lbl_VS3TrimValue = New System.Windows.Forms.Label()
        Me.lbl_Step2Instructions = New System.Windows.Forms.Label()
        Me.grpbx_Step1 = New System.Windows.Forms.GroupBox()
        Me.btn_ApplyAutoTrimOVS = New BELNEVIO.button1055()
        Me.cmbx_AutoTrimOVS = New BELNEVIO.coloredComboBox()
        Me.lbl_Step1Instructions = New System.Windows.Forms.Label()
        Me.rndpnl_VoltageSettings.SuspendLayout()
        Me.pnl_AutoTrimVS1AndVS2.SuspendLayout()
        Me.grpbx_Step3.SuspendLayout()
        Me.grpbx_Step2.SuspendLayout()
        Me.grpbx_Step1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'Timer3
        '
        Me.Timer3.Interval = 2000
        '
        'trmckt_VS2
        '
        Me.trmckt_VS2.AutoSize = True
        Me.trmckt_VS2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.trmckt_VS2.BackColor = System.Drawing.Color.Transparent
        Me.trmckt_VS2.Location = New System.Drawing.Point(11, 170)
        Me.trmckt_VS2.Name = "trmckt_VS2"
        Me.trmckt_VS2.NumberOfTrims = 1
        Me.trmckt_VS2.setDropdowns = Nothing
        Me.trmckt_VS2.setTexts = New String() {"VS2 Trim Value"}
        Me.trmckt_VS2.Size = New System.Drawing.Size(308, 71)
        Me.trmckt_VS2.TabIndex = 0
        '
        'trmckt_VS1
        '
        Me.trmckt_VS1.AutoSize = True
        Me.trmckt_VS1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.trmckt_VS1.BackColor = System.Drawing.Color.Transparent
        Me.trmckt_VS1.Location = New System.Drawing.Point(11, 252)
        Me.trmckt_VS1.Name = "trmckt_VS1"
        Me.trmckt_VS1.NumberOfTrims = 1
        Me.trmckt_VS1.setDropdowns = Nothing
        Me.trmckt_VS1.setTexts = New String() {"VS1 Trim Value"}
        Me.trmckt_VS1.Size = New System.Drawing.Size(308, 71)
        Me.trmckt_VS1.TabIndex = 1
        '
        'bx_VS2VS3LoadOVPFaultTimingAction
        '
        Me.bx_VS2VS3LoadOVPFaultTimingAction.AutoSize = True
        Me.bx_VS2VS3LoadOVPFaultTimingAction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_VS2VS3LoadOVPFaultTimingAction.BackColor = System.Drawing.Color.Transparent
        Me.bx_VS2VS3LoadOVPFaultTimingAction.Dropdowns = 0
        Me.bx_VS2VS3LoadOVPFaultTimingAction.ForeColor = System.Drawing.Color.White
        Me.bx_VS2VS3LoadOVPFaultTimingAction.Labels = 3
        Me.bx_VS2VS3LoadOVPFaultTimingAction.Location = New System.Drawing.Point(618, 30)
        Me.bx_VS2VS3LoadOVPFaultTimingAction.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_VS2VS3LoadOVPFaultTimingAction.Name = "bx_VS2VS3LoadOVPFaultTimingAction"
        Me.bx_VS2VS3LoadOVPFaultTimingAction.setDropdowns = Nothing
        Me.bx_VS2VS3LoadOVPFaultTimingAction.setPopupDropdowns = New String() {" After 2ms debounce, Immediately", resources.GetString("bx_VS2VS3LoadOVPFaultTimingAction.setPopupDropdowns")}
        Me.bx_VS2VS3LoadOVPFaultTimingAction.setPopupTexts = New String() {"Timing ", "Action"}
        Me.bx_VS2VS3LoadOVPFaultTimingAction.setTexts = New String() {"Load OVP (VS2/VS3)", "Timing ", "Action"}
        Me.bx_VS2VS3LoadOVPFaultTimingAction.Size = New System.Drawing.Size(125, 64)
        Me.bx_VS2VS3LoadOVPFaultTimingAction.TabIndex = 3
        '
        'bx_VoltageContinuityFaultTimingAction
        '
        Me.bx_VoltageContinuityFaultTimingAction.AutoSize = True
        Me.bx_VoltageContinuityFaultTimingAction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_VoltageContinuityFaultTimingAction.BackColor = System.Drawing.Color.Transparent
        Me.bx_VoltageContinuityFaultTimingAction.Dropdowns = 0
        Me.bx_VoltageContinuityFaultTimingAction.ForeColor = System.Drawing.Color.White
        Me.bx_VoltageContinuityFaultTimingAction.Labels = 3
        Me.bx_VoltageContinuityFaultTimingAction.Location = New System.Drawing.Point(618, 171)
        Me.bx_VoltageContinuityFaultTimingAction.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_VoltageContinuityFaultTimingAction.Name = "bx_VoltageContinuityFaultTimingAction"
        Me.bx_VoltageContinuityFaultTimingAction.setDropdowns = Nothing
        Me.bx_VoltageContinuityFaultTimingAction.setPopupDropdowns = New String() {" After 100ms debounce, Immediately", resources.GetString("bx_VoltageContinuityFaultTimingAction.setPopupDropdowns")}
        Me.bx_VoltageContinuityFaultTimingAction.setPopupTexts = New String() {"Timing", "Action"}
        Me.bx_VoltageContinuityFaultTimingAction.setTexts = New String() {"Voltage Continuity", "Timing", "Action"}
        Me.bx_VoltageContinuityFaultTimingAction.Size = New System.Drawing.Size(125, 64)
        Me.bx_VoltageContinuityFaultTimingAction.TabIndex = 4
        '
        'bx_VS1LocalUVPFaultTimingAction
        '
        Me.bx_VS1LocalUVPFaultTimingAction.AutoSize = True
        Me.bx_VS1LocalUVPFaultTimingAction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_VS1LocalUVPFaultTimingAction.BackColor = System.Drawing.Color.Transparent
        Me.bx_VS1LocalUVPFaultTimingAction.Dropdowns = 0
        Me.bx_VS1LocalUVPFaultTimingAction.ForeColor = System.Drawing.Color.White
        Me.bx_VS1LocalUVPFaultTimingAction.Labels = 3
        Me.bx_VS1LocalUVPFaultTimingAction.Location = New System.Drawing.Point(618, 289)
        Me.bx_VS1LocalUVPFaultTimingAction.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_VS1LocalUVPFaultTimingAction.Name = "bx_VS1LocalUVPFaultTimingAction"
        Me.bx_VS1LocalUVPFaultTimingAction.setDropdowns = Nothing
        Me.bx_VS1LocalUVPFaultTimingAction.setPopupDropdowns = New String() {" After 10ms debounce, Immediately", resources.GetString("bx_VS1LocalUVPFaultTimingAction.setPopupDropdowns")}
        Me.bx_VS1LocalUVPFaultTimingAction.setPopupTexts = New String() {"Timing ", "Action"}
        Me.bx_VS1LocalUVPFaultTimingAction.setTexts = New String() {"Load UVP (VS1)", "Timing", "Action"}
        Me.bx_VS1LocalUVPFaultTimingAction.Size = New System.Drawing.Size(125, 64)
        Me.bx_VS1LocalUVPFaultTimingAction.TabIndex = 5
        '
        'bx_VS1LocalOVPFaultTimingAction
        '
        Me.bx_VS1LocalOVPFaultTimingAction.AutoSize = True
        Me.bx_VS1LocalOVPFaultTimingAction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_VS1LocalOVPFaultTimingAction.BackColor = System.Drawing.Color.Transparent
        Me.bx_VS1LocalOVPFaultTimingAction.Dropdowns = 0
        Me.bx_VS1LocalOVPFaultTimingAction.ForeColor = System.Drawing.Color.White
        Me.bx_VS1LocalOVPFaultTimingAction.Labels = 3
        Me.bx_VS1LocalOVPFaultTimingAction.Location = New System.Drawing.Point(618, 378)
        Me.bx_VS1LocalOVPFaultTimingAction.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_VS1LocalOVPFaultTimingAction.Name = "bx_VS1LocalOVPFaultTimingAction"
        Me.bx_VS1LocalOVPFaultTimingAction.setDropdowns = Nothing
        Me.bx_VS1LocalOVPFaultTimingAction.setPopupDropdowns = New String() {" ", resources.GetString("bx_VS1LocalOVPFaultTimingAction.setPopupDropdowns")}
        Me.bx_VS1LocalOVPFaultTimingAction.setPopupTexts = New String() {"Timing", "Action"}
        Me.bx_VS1LocalOVPFaultTimingAction.setTexts = New String() {"Local OVP (VS1)", "Timing ", "Action"}
        Me.bx_VS1LocalOVPFaultTimingAction.Size = New System.Drawing.Size(125, 64)
        Me.bx_VS1LocalOVPFaultTimingAction.TabIndex = 6
        '
        'orgate_VS2VS3LoadOVP
        '
        Me.orgate_VS2VS3LoadOVP.AutoSize = True
        Me.orgate_VS2VS3LoadOVP.BackColor = System.Drawing.Color.Transparent
        Me.orgate_VS2VS3LoadOVP.BackgroundImage = CType(resources.GetObject("orgate_VS2VS3LoadOVP.BackgroundImage"), System.Drawing.Image)
        Me.orgate_VS2VS3LoadOVP.Location = New System.Drawing.Point(342, 84)
        Me.orgate_VS2VS3LoadOVP.Name = "orgate_VS2VS3LoadOVP"
        Me.orgate_VS2VS3LoadOVP.numberOfInputs = 2
        Me.orgate_VS2VS3LoadOVP.Size = New System.Drawing.Size(47, 20)
        Me.orgate_VS2VS3LoadOVP.TabIndex = 7
        Me.orgate_VS2VS3LoadOVP.TabStop = False
        '
        'orgate_VS1LocalOVPAccDebounceFastDebounce
        '
        Me.orgate_VS1LocalOVPAccDebounceFastDebounce.AutoSize = True
        Me.orgate_VS1LocalOVPAccDebounceFastDebounce.BackColor = System.Drawing.Color.Transparent
        Me.orgate_VS1LocalOVPAccDebounceFastDebounce.BackgroundImage = CType(resources.GetObject("orgate_VS1LocalOVPAccDebounceFastDebounce.BackgroundImage"), System.Drawing.Image)
        Me.orgate_VS1LocalOVPAccDebounceFastDebounce.Location = New System.Drawing.Point(562, 400)
        Me.orgate_VS1LocalOVPAccDebounceFastDebounce.Name = "orgate_VS1LocalOVPAccDebounceFastDebounce"
        Me.orgate_VS1LocalOVPAccDebounceFastDebounce.numberOfInputs = 2
        Me.orgate_VS1LocalOVPAccDebounceFastDebounce.Size = New System.Drawing.Size(47, 20)
        Me.orgate_VS1LocalOVPAccDebounceFastDebounce.TabIndex = 8
        Me.orgate_VS1LocalOVPAccDebounceFastDebounce.TabStop = False
        '
        'bx_VS3OVPDebounce
        '
        Me.bx_VS3OVPDebounce.AutoSize = True
        Me.bx_VS3OVPDebounce.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_VS3OVPDebounce.BackColor = System.Drawing.Color.Transparent
        Me.bx_VS3OVPDebounce.Dropdowns = 1
        Me.bx_VS3OVPDebounce.ForeColor = System.Drawing.Color.White
        Me.bx_VS3OVPDebounce.Labels = 1
        Me.bx_VS3OVPDebounce.Location = New System.Drawing.Point(430, 67)
        Me.bx_VS3OVPDebounce.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_VS3OVPDebounce.Name = "bx_VS3OVPDebounce"
        Me.bx_VS3OVPDebounce.setDropdowns = New String() {"80us,160us,240us,320us"}
        Me.bx_VS3OVPDebounce.setTexts = New String() {"Sampling = "}
        Me.bx_VS3OVPDebounce.Size = New System.Drawing.Size(100, 54)
        Me.bx_VS3OVPDebounce.TabIndex = 10
        '
        'bx_VS1OVPDebounce
        '
        Me.bx_VS1OVPDebounce.AutoSize = True
        Me.bx_VS1OVPDebounce.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_VS1OVPDebounce.BackColor = System.Drawing.Color.Transparent
        Me.bx_VS1OVPDebounce.Dropdowns = 1
        Me.bx_VS1OVPDebounce.ForeColor = System.Drawing.Color.White
        Me.bx_VS1OVPDebounce.Labels = 1
        Me.bx_VS1OVPDebounce.Location = New System.Drawing.Point(453, 351)
        Me.bx_VS1OVPDebounce.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_VS1OVPDebounce.Name = "bx_VS1OVPDebounce"
        Me.bx_VS1OVPDebounce.setDropdowns = New String() {"2 ms, 0 ms"}
        Me.bx_VS1OVPDebounce.setTexts = New String() {"Acc. Debounce"}
        Me.bx_VS1OVPDebounce.Size = New System.Drawing.Size(100, 54)
        Me.bx_VS1OVPDebounce.TabIndex = 148
        '
        'bx_VS1FOVPDebounce
        '
        Me.bx_VS1FOVPDebounce.AutoSize = True
        Me.bx_VS1FOVPDebounce.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_VS1FOVPDebounce.BackColor = System.Drawing.Color.Transparent
        Me.bx_VS1FOVPDebounce.Dropdowns = 1
        Me.bx_VS1FOVPDebounce.ForeColor = System.Drawing.Color.White
        Me.bx_VS1FOVPDebounce.Labels = 1
        Me.bx_VS1FOVPDebounce.Location = New System.Drawing.Point(453, 416)
        Me.bx_VS1FOVPDebounce.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_VS1FOVPDebounce.Name = "bx_VS1FOVPDebounce"
        Me.bx_VS1FOVPDebounce.setDropdowns = New String() {"0 us,0.96 us,2.24 us,8 us"}
        Me.bx_VS1FOVPDebounce.setTexts = New String() {"Fast Debounce"}
        Me.bx_VS1FOVPDebounce.Size = New System.Drawing.Size(100, 54)
        Me.bx_VS1FOVPDebounce.TabIndex = 149
        '
        'bx_VS1Sampling
        '
        Me.bx_VS1Sampling.AutoSize = True
        Me.bx_VS1Sampling.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_VS1Sampling.BackColor = System.Drawing.Color.Transparent
        Me.bx_VS1Sampling.Dropdowns = 1
        Me.bx_VS1Sampling.ForeColor = System.Drawing.Color.White
        Me.bx_VS1Sampling.Labels = 1
        Me.bx_VS1Sampling.Location = New System.Drawing.Point(336, 254)
        Me.bx_VS1Sampling.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_VS1Sampling.Name = "bx_VS1Sampling"
        Me.bx_VS1Sampling.setDropdowns = New String() {"80 us,160 us,240 us,320 us"}
        Me.bx_VS1Sampling.setTexts = New String() {"VS1 Sampling"}
        Me.bx_VS1Sampling.Size = New System.Drawing.Size(100, 54)
        Me.bx_VS1Sampling.TabIndex = 157
        '
        'opamp_VoltageContinuity
        '
        Me.opamp_VoltageContinuity.AutoSize = True
        Me.opamp_VoltageContinuity.BackColor = System.Drawing.Color.Transparent
        Me.opamp_VoltageContinuity.isFlipped = True
        Me.opamp_VoltageContinuity.Location = New System.Drawing.Point(360, 159)
        Me.opamp_VoltageContinuity.Name = "opamp_VoltageContinuity"
        Me.opamp_VoltageContinuity.setConstant = " "
        Me.opamp_VoltageContinuity.setDropdowns = Nothing
        Me.opamp_VoltageContinuity.setText = " "
        Me.opamp_VoltageContinuity.Size = New System.Drawing.Size(184, 72)
        Me.opamp_VoltageContinuity.TabIndex = 160
        '
        'lbl_SlewRate
        '
        Me.lbl_SlewRate.AutoSize = True
        Me.lbl_SlewRate.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SlewRate.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SlewRate.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_SlewRate.Location = New System.Drawing.Point(199, 30)
        Me.lbl_SlewRate.Name = "lbl_SlewRate"
        Me.lbl_SlewRate.Size = New System.Drawing.Size(57, 14)
        Me.lbl_SlewRate.TabIndex = 161
        Me.lbl_SlewRate.Text = "Slew Rate"
        '
        'cmbx_VS3SlewRate
        '
        Me.cmbx_VS3SlewRate.FormattingEnabled = True
        Me.cmbx_VS3SlewRate.Items.AddRange(New Object() {"200 mV/ms", "100 mV/ms", "50 mV/ms", "25 mV/ms", "12.5 mV/ms", "6.25 mV/ms", "3.125 mV/ms", "1.5625 mV/ms"})
        Me.cmbx_VS3SlewRate.Location = New System.Drawing.Point(200, 46)
        Me.cmbx_VS3SlewRate.Name = "cmbx_VS3SlewRate"
        Me.cmbx_VS3SlewRate.Size = New System.Drawing.Size(100, 21)
        Me.cmbx_VS3SlewRate.TabIndex = 162
        '
        'cmp_VS1AccurateOVPLimit
        '
        Me.cmp_VS1AccurateOVPLimit.AutoSize = True
        Me.cmp_VS1AccurateOVPLimit.BackColor = System.Drawing.Color.Transparent
        Me.cmp_VS1AccurateOVPLimit.BackgroundImage = CType(resources.GetObject("cmp_VS1AccurateOVPLimit.BackgroundImage"), System.Drawing.Image)
        Me.cmp_VS1AccurateOVPLimit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmp_VS1AccurateOVPLimit.HoverEnabled = False
        Me.cmp_VS1AccurateOVPLimit.isFlipped = True
        Me.cmp_VS1AccurateOVPLimit.Location = New System.Drawing.Point(364, 347)
        Me.cmp_VS1AccurateOVPLimit.Name = "cmp_VS1AccurateOVPLimit"
        Me.cmp_VS1AccurateOVPLimit.setPopupDropdowns = New String() {}
        Me.cmp_VS1AccurateOVPLimit.setPopupTexts = "VS1 Accurate OVP Limit"
        Me.cmp_VS1AccurateOVPLimit.Size = New System.Drawing.Size(84, 63)
        Me.cmp_VS1AccurateOVPLimit.TabIndex = 163
        '
        'cmp_VS1FastOVPLimit
        '
        Me.cmp_VS1FastOVPLimit.AutoSize = True
        Me.cmp_VS1FastOVPLimit.BackColor = System.Drawing.Color.Transparent
        Me.cmp_VS1FastOVPLimit.BackgroundImage = CType(resources.GetObject("cmp_VS1FastOVPLimit.BackgroundImage"), System.Drawing.Image)
        Me.cmp_VS1FastOVPLimit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmp_VS1FastOVPLimit.HoverEnabled = False
        Me.cmp_VS1FastOVPLimit.isFlipped = True
        Me.cmp_VS1FastOVPLimit.Location = New System.Drawing.Point(364, 412)
        Me.cmp_VS1FastOVPLimit.Name = "cmp_VS1FastOVPLimit"
        Me.cmp_VS1FastOVPLimit.setPopupDropdowns = New String() {}
        Me.cmp_VS1FastOVPLimit.setPopupTexts = "VS1 Fast OVP Limit"
        Me.cmp_VS1FastOVPLimit.Size = New System.Drawing.Size(84, 63)
        Me.cmp_VS1FastOVPLimit.TabIndex = 164
        '
        'Opamp_Popup3
        '
        Me.Opamp_Popup3.AutoSize = True
        Me.Opamp_Popup3.BackColor = System.Drawing.Color.Transparent
        Me.Opamp_Popup3.BackgroundImage = CType(resources.GetObject("Opamp_Popup3.BackgroundImage"), System.Drawing.Image)
        Me.Opamp_Popup3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Opamp_Popup3.HoverEnabled = False
        Me.Opamp_Popup3.isFlipped = True
        Me.Opamp_Popup3.Location = New System.Drawing.Point(526, 293)
        Me.Opamp_Popup3.Name = "Opamp_Popup3"
        Me.Opamp_Popup3.setPopupDropdowns = New String() {}
        Me.Opamp_Popup3.setPopupTexts = "VS1 UVP Limit"
        Me.Opamp_Popup3.Size = New System.Drawing.Size(84, 57)
        Me.Opamp_Popup3.TabIndex = 165
        '
        'rndpnl_VoltageSettings
        '
        Me.rndpnl_VoltageSettings.BackColor = System.Drawing.Color.White
        Me.rndpnl_VoltageSettings.BackgroundImage = CType(resources.GetObject("rndpnl_VoltageSettings.BackgroundImage"), System.Drawing.Image)
        Me.rndpnl_VoltageSettings.Color = System.Drawing.Color.LightGray
        Me.rndpnl_VoltageSettings.Controls.Add(Me.bx_VS1FOVPDebounce)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.lbl_VS1UVPLimit)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.lbl_VS1FastOVPLimit)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.cmbx_VS1UVPLimit)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.cmbx_VS1FastOVPLimit)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.lbl_VS1AccurateOVPLimit)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.cmbx_VS1AccurateOVPLimit)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.bx_VS1Sampling)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.lbl_VS3OVPLimit)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.cmbx_VS3OVPLimit)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.bx_VS1OVPDebounce)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.multichbx_RegulateVS3)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.Opamp_Popup3)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.cmp_VS1FastOVPLimit)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.cmp_VS1AccurateOVPLimit)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.cmbx_VS3SlewRate)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.lbl_SlewRate)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.bx_VS3OVPDebounce)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.trmckt_VS3)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.orgate_VS1LocalOVPAccDebounceFastDebounce)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.orgate_VS2VS3LoadOVP)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.bx_VS1LocalOVPFaultTimingAction)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.bx_VS1LocalUVPFaultTimingAction)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.bx_VoltageContinuityFaultTimingAction)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.bx_VS2VS3LoadOVPFaultTimingAction)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.trmckt_VS1)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.trmckt_VS2)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.opamp_VoltageContinuity)
        Me.rndpnl_VoltageSettings.Controls.Add(Me.cmp_VS3OVPLimit)
        Me.rndpnl_VoltageSettings.EdgeSize = 20
        Me.rndpnl_VoltageSettings.Location = New System.Drawing.Point(211, 31)
        Me.rndpnl_VoltageSettings.Name = "rndpnl_VoltageSettings"
        Me.rndpnl_VoltageSettings.OffsetX = 0.0R
        Me.rndpnl_VoltageSettings.OffsetY = 0.0R
        Me.rndpnl_VoltageSettings.OverlayImage = CType(resources.GetObject("rndpnl_VoltageSettings.OverlayImage"), System.Drawing.Image)
        Me.rndpnl_VoltageSettings.Size = New System.Drawing.Size(754, 473)
        Me.rndpnl_VoltageSettings.TabIndex = 166
        '
        'lbl_VS1UVPLimit
        '
        Me.lbl_VS1UVPLimit.AutoSize = True
        Me.lbl_VS1UVPLimit.BackColor = System.Drawing.Color.Transparent
        Me.lbl_VS1UVPLimit.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VS1UVPLimit.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_VS1UVPLimit.Location = New System.Drawing.Point(453, 305)
        Me.lbl_VS1UVPLimit.Name = "lbl_VS1UVPLimit"
        Me.lbl_VS1UVPLimit.Size = New System.Drawing.Size(77, 14)
        Me.lbl_VS1UVPLimit.TabIndex = 190
        Me.lbl_VS1UVPLimit.Text = "VS1 UVP Limit"
        '
        'lbl_VS1FastOVPLimit
        '
        Me.lbl_VS1FastOVPLimit.AutoSize = True
        Me.lbl_VS1FastOVPLimit.BackColor = System.Drawing.Color.Transparent
        Me.lbl_VS1FastOVPLimit.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VS1FastOVPLimit.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_VS1FastOVPLimit.Location = New System.Drawing.Point(141, 441)
        Me.lbl_VS1FastOVPLimit.Name = "lbl_VS1FastOVPLimit"
        Me.lbl_VS1FastOVPLimit.Size = New System.Drawing.Size(102, 14)
        Me.lbl_VS1FastOVPLimit.TabIndex = 188
        Me.lbl_VS1FastOVPLimit.Text = "VS1 Fast OVP Limit"
        '
        'cmbx_VS1UVPLimit
        '
        Me.cmbx_VS1UVPLimit.FormattingEnabled = True
        Me.cmbx_VS1UVPLimit.Location = New System.Drawing.Point(405, 321)
        Me.cmbx_VS1UVPLimit.Name = "cmbx_VS1UVPLimit"
        Me.cmbx_VS1UVPLimit.Size = New System.Drawing.Size(125, 21)
        Me.cmbx_VS1UVPLimit.TabIndex = 191
        '
        'cmbx_VS1FastOVPLimit
        '
        Me.cmbx_VS1FastOVPLimit.FormattingEnabled = True
        Me.cmbx_VS1FastOVPLimit.Location = New System.Drawing.Point(245, 441)
        Me.cmbx_VS1FastOVPLimit.Name = "cmbx_VS1FastOVPLimit"
        Me.cmbx_VS1FastOVPLimit.Size = New System.Drawing.Size(125, 21)
        Me.cmbx_VS1FastOVPLimit.TabIndex = 189
        '
        'lbl_VS1AccurateOVPLimit
        '
        Me.lbl_VS1AccurateOVPLimit.AutoSize = True
        Me.lbl_VS1AccurateOVPLimit.BackColor = System.Drawing.Color.Transparent
        Me.lbl_VS1AccurateOVPLimit.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VS1AccurateOVPLimit.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_VS1AccurateOVPLimit.Location = New System.Drawing.Point(118, 378)
        Me.lbl_VS1AccurateOVPLimit.Name = "lbl_VS1AccurateOVPLimit"
        Me.lbl_VS1AccurateOVPLimit.Size = New System.Drawing.Size(125, 14)
        Me.lbl_VS1AccurateOVPLimit.TabIndex = 186
        Me.lbl_VS1AccurateOVPLimit.Text = "VS1 Accurate OVP Limit"
        '
        'cmbx_VS1AccurateOVPLimit
        '
        Me.cmbx_VS1AccurateOVPLimit.FormattingEnabled = True
        Me.cmbx_VS1AccurateOVPLimit.Location = New System.Drawing.Point(245, 375)
        Me.cmbx_VS1AccurateOVPLimit.Name = "cmbx_VS1AccurateOVPLimit"
        Me.cmbx_VS1AccurateOVPLimit.Size = New System.Drawing.Size(125, 21)
        Me.cmbx_VS1AccurateOVPLimit.TabIndex = 187
        '
        'lbl_VS3OVPLimit
        '
        Me.lbl_VS3OVPLimit.AutoSize = True
        Me.lbl_VS3OVPLimit.BackColor = System.Drawing.Color.Transparent
        Me.lbl_VS3OVPLimit.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VS3OVPLimit.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_VS3OVPLimit.Location = New System.Drawing.Point(452, 26)
        Me.lbl_VS3OVPLimit.Name = "lbl_VS3OVPLimit"
        Me.lbl_VS3OVPLimit.Size = New System.Drawing.Size(78, 14)
        Me.lbl_VS3OVPLimit.TabIndex = 184
        Me.lbl_VS3OVPLimit.Text = "VS3 OVP Limit"
        '
        'cmbx_VS3OVPLimit
        '
        Me.cmbx_VS3OVPLimit.FormattingEnabled = True
        Me.cmbx_VS3OVPLimit.Location = New System.Drawing.Point(405, 42)
        Me.cmbx_VS3OVPLimit.Name = "cmbx_VS3OVPLimit"
        Me.cmbx_VS3OVPLimit.Size = New System.Drawing.Size(125, 21)
        Me.cmbx_VS3OVPLimit.TabIndex = 185
        '
        'multichbx_RegulateVS3
        '
        Me.multichbx_RegulateVS3.AutoSize = True
        Me.multichbx_RegulateVS3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.multichbx_RegulateVS3.BackColor = System.Drawing.Color.Transparent
        Me.multichbx_RegulateVS3.Location = New System.Drawing.Point(568, 449)
        Me.multichbx_RegulateVS3.Name = "multichbx_RegulateVS3"
        Me.multichbx_RegulateVS3.setNumber = 1
        Me.multichbx_RegulateVS3.setTexts = New String() {"Regulate with VS3 at all times"}
        Me.multichbx_RegulateVS3.Size = New System.Drawing.Size(183, 21)
        Me.multichbx_RegulateVS3.TabIndex = 166
        '
        'trmckt_VS3
        '
        Me.trmckt_VS3.AutoSize = True
        Me.trmckt_VS3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.trmckt_VS3.BackColor = System.Drawing.Color.Transparent
        Me.trmckt_VS3.Location = New System.Drawing.Point(11, 62)
        Me.trmckt_VS3.Name = "trmckt_VS3"
        Me.trmckt_VS3.NumberOfTrims = 2
        Me.trmckt_VS3.setDropdowns = Nothing
        Me.trmckt_VS3.setTexts = New String() {"Output Voltage Setting", "VS3 Trim Value"}
        Me.trmckt_VS3.Size = New System.Drawing.Size(318, 105)
        Me.trmckt_VS3.TabIndex = 158
        '
        'cmp_VS3OVPLimit
        '
        Me.cmp_VS3OVPLimit.AutoSize = True
        Me.cmp_VS3OVPLimit.BackColor = System.Drawing.Color.Transparent
        Me.cmp_VS3OVPLimit.BackgroundImage = CType(resources.GetObject("cmp_VS3OVPLimit.BackgroundImage"), System.Drawing.Image)
        Me.cmp_VS3OVPLimit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmp_VS3OVPLimit.HoverEnabled = False
        Me.cmp_VS3OVPLimit.isFlipped = False
        Me.cmp_VS3OVPLimit.Location = New System.Drawing.Point(526, 37)
        Me.cmp_VS3OVPLimit.Name = "cmp_VS3OVPLimit"
        Me.cmp_VS3OVPLimit.setPopupDropdowns = New String() {}
        Me.cmp_VS3OVPLimit.setPopupTexts = "OVP Limit"
        Me.cmp_VS3OVPLimit.Size = New System.Drawing.Size(84, 57)
        Me.cmp_VS3OVPLimit.TabIndex = 168
        '
        'pin_VS3p
        '
        Me.pin_VS3p.BackColor = System.Drawing.Color.Black
        Me.pin_VS3p.Location = New System.Drawing.Point(201, 138)
        Me.pin_VS3p.Name = "pin_VS3p"
        Me.pin_VS3p.Size = New System.Drawing.Size(20, 10)
        Me.pin_VS3p.TabIndex = 167
        '
        'pin_VS3m
        '
        Me.pin_VS3m.BackColor = System.Drawing.Color.Black
        Me.pin_VS3m.Location = New System.Drawing.Point(201, 156)
        Me.pin_VS3m.Name = "pin_VS3m"
        Me.pin_VS3m.Size = New System.Drawing.Size(20, 10)
        Me.pin_VS3m.TabIndex = 168
        '
        'pin_VS2
        '
        Me.pin_VS2.BackColor = System.Drawing.Color.Black
        Me.pin_VS2.Location = New System.Drawing.Point(201, 215)
        Me.pin_VS2.Name = "pin_VS2"
        Me.pin_VS2.Size = New System.Drawing.Size(20, 10)
        Me.pin_VS2.TabIndex = 169
        '
        'pin_VS1
        '
        Me.pin_VS1.BackColor = System.Drawing.Color.Black
        Me.pin_VS1.Location = New System.Drawing.Point(201, 298)
        Me.pin_VS1.Name = "pin_VS1"
        Me.pin_VS1.Size = New System.Drawing.Size(20, 10)
        Me.pin_VS1.TabIndex = 170
        '
        'btn_frm_Voltage_Settings_exit
        '
        Me.btn_frm_Voltage_Settings_exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_frm_Voltage_Settings_exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_frm_Voltage_Settings_exit.FlatAppearance.BorderSize = 0
        Me.btn_frm_Voltage_Settings_exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_frm_Voltage_Settings_exit.ForeColor = System.Drawing.Color.Black
        Me.btn_frm_Voltage_Settings_exit.HoverBackColor = System.Drawing.Color.DarkRed
        Me.btn_frm_Voltage_Settings_exit.HoverTextColor = System.Drawing.Color.White
        Me.btn_frm_Voltage_Settings_exit.Location = New System.Drawing.Point(975, 0)
        Me.btn_frm_Voltage_Settings_exit.Name = "btn_frm_Voltage_Settings_exit"
        Me.btn_frm_Voltage_Settings_exit.OriginalBackColor = System.Drawing.Color.Transparent
        Me.btn_frm_Voltage_Settings_exit.OriginalTextColor = System.Drawing.Color.Black
        Me.btn_frm_Voltage_Settings_exit.Size = New System.Drawing.Size(25, 25)
        Me.btn_frm_Voltage_Settings_exit.TabIndex = 171
        Me.btn_frm_Voltage_Settings_exit.Text = "X"
        Me.btn_frm_Voltage_Settings_exit.UseVisualStyleBackColor = False
        '
        'btn_OpenAutoTrimVS1AndVS2
        '
        Me.btn_OpenAutoTrimVS1AndVS2.BackColor = System.Drawing.Color.Transparent
        Me.btn_OpenAutoTrimVS1AndVS2.BackgroundImage = CType(resources.GetObject("btn_OpenAutoTrimVS1AndVS2.BackgroundImage"), System.Drawing.Image)
        Me.btn_OpenAutoTrimVS1AndVS2.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_OpenAutoTrimVS1AndVS2.ForeColor = System.Drawing.Color.White
        Me.btn_OpenAutoTrimVS1AndVS2.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_OpenAutoTrimVS1AndVS2.Location = New System.Drawing.Point(61, 420)
        Me.btn_OpenAutoTrimVS1AndVS2.Name = "btn_OpenAutoTrimVS1AndVS2"
        Me.btn_OpenAutoTrimVS1AndVS2.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_OpenAutoTrimVS1AndVS2.Size = New System.Drawing.Size(89, 45)
        Me.btn_OpenAutoTrimVS1AndVS2.TabIndex = 172
        Me.btn_OpenAutoTrimVS1AndVS2.Text = "Auto Trim"
        '
        'lbl_VS3Value
        '
        Me.lbl_VS3Value.AutoSize = True
        Me.lbl_VS3Value.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VS3Value.Location = New System.Drawing.Point(432, 144)
        Me.lbl_VS3Value.Name = "lbl_VS3Value"
        Me.lbl_VS3Value.Size = New System.Drawing.Size(23, 14)
        Me.lbl_VS3Value.TabIndex = 180
        Me.lbl_VS3Value.Text = "0 V"
        '
        'lbl_VS2Value
        '
        Me.lbl_VS2Value.AutoSize = True
        Me.lbl_VS2Value.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VS2Value.Location = New System.Drawing.Point(432, 222)
        Me.lbl_VS2Value.Name = "lbl_VS2Value"
        Me.lbl_VS2Value.Size = New System.Drawing.Size(23, 14)
        Me.lbl_VS2Value.TabIndex = 181
        Me.lbl_VS2Value.Text = "0 V"
        '
        'lbl_VS1value
        '
        Me.lbl_VS1value.AutoSize = True
        Me.lbl_VS1value.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VS1value.Location = New System.Drawing.Point(432, 304)
        Me.lbl_VS1value.Name = "lbl_VS1value"
        Me.lbl_VS1value.Size = New System.Drawing.Size(23, 14)
        Me.lbl_VS1value.TabIndex = 182
        Me.lbl_VS1value.Text = "0 V"
        '
        'pnl_AutoTrimVS1AndVS2
        '
        Me.pnl_AutoTrimVS1AndVS2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_AutoTrimVS1AndVS2.Controls.Add(Me.btn_pnl_AutoTrimVS1andVS2Exit)
        Me.pnl_AutoTrimVS1AndVS2.Controls.Add(Me.grpbx_Step3)
        Me.pnl_AutoTrimVS1AndVS2.Controls.Add(Me.grpbx_Step2)
        Me.pnl_AutoTrimVS1AndVS2.Controls.Add(Me.grpbx_Step1)
        Me.pnl_AutoTrimVS1AndVS2.Location = New System.Drawing.Point(-350, 0)
        Me.pnl_AutoTrimVS1AndVS2.Name = "pnl_AutoTrimVS1AndVS2"
        Me.pnl_AutoTrimVS1AndVS2.Size = New System.Drawing.Size(350, 370)
        Me.pnl_AutoTrimVS1AndVS2.TabIndex = 183
        Me.pnl_AutoTrimVS1AndVS2.Visible = False
        '
        'btn_pnl_AutoTrimVS1andVS2Exit
        '
        Me.btn_pnl_AutoTrimVS1andVS2Exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_pnl_AutoTrimVS1andVS2Exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pnl_AutoTrimVS1andVS2Exit.FlatAppearance.BorderSize = 0
        Me.btn_pnl_AutoTrimVS1andVS2Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pnl_AutoTrimVS1andVS2Exit.ForeColor = System.Drawing.Color.Black
        Me.btn_pnl_AutoTrimVS1andVS2Exit.HoverBackColor = System.Drawing.Color.DarkRed
        Me.btn_pnl_AutoTrimVS1andVS2Exit.HoverTextColor = System.Drawing.Color.White
        Me.btn_pnl_AutoTrimVS1andVS2Exit.Location = New System.Drawing.Point(325, 0)
        Me.btn_pnl_AutoTrimVS1andVS2Exit.Name = "btn_pnl_AutoTrimVS1andVS2Exit"
        Me.btn_pnl_AutoTrimVS1andVS2Exit.OriginalBackColor = System.Drawing.Color.Transparent
        Me.btn_pnl_AutoTrimVS1andVS2Exit.OriginalTextColor = System.Drawing.Color.Black
        Me.btn_pnl_AutoTrimVS1andVS2Exit.Size = New System.Drawing.Size(25, 25)
        Me.btn_pnl_AutoTrimVS1andVS2Exit.TabIndex = 184
        Me.btn_pnl_AutoTrimVS1andVS2Exit.Text = "X"
        Me.btn_pnl_AutoTrimVS1andVS2Exit.UseVisualStyleBackColor = False
        '
        'grpbx_Step3
        '
        Me.grpbx_Step3.Controls.Add(Me.lbl_AutoTrimVS1andVS2Progress)
        Me.grpbx_Step3.Controls.Add(Me.btn_AutoTrimVS1AndVS2)
        Me.grpbx_Step3.Controls.Add(Me.lbl_Step3Instructions)
        Me.grpbx_Step3.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpbx_Step3.Location = New System.Drawing.Point(10, 240)
        Me.grpbx_Step3.Name = "grpbx_Step3"
        Me.grpbx_Step3.Size = New System.Drawing.Size(330, 100)
        Me.grpbx_Step3.TabIndex = 2
        Me.grpbx_Step3.TabStop = False
        Me.grpbx_Step3.Text = "Step 3"
        '
        'lbl_AutoTrimVS1andVS2Progress
        '
        Me.lbl_AutoTrimVS1andVS2Progress.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbl_AutoTrimVS1andVS2Progress.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AutoTrimVS1andVS2Progress.Location = New System.Drawing.Point(3, 83)
        Me.lbl_AutoTrimVS1andVS2Progress.Name = "lbl_AutoTrimVS1andVS2Progress"
        Me.lbl_AutoTrimVS1andVS2Progress.Size = New System.Drawing.Size(324, 14)
        Me.lbl_AutoTrimVS1andVS2Progress.TabIndex = 174
        Me.lbl_AutoTrimVS1andVS2Progress.Text = "Auto Trim in progress..."
        Me.lbl_AutoTrimVS1andVS2Progress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_AutoTrimVS1andVS2Progress.Visible = False
        '
        'btn_AutoTrimVS1AndVS2
        '
        Me.btn_AutoTrimVS1AndVS2.BackColor = System.Drawing.Color.Transparent
        Me.btn_AutoTrimVS1AndVS2.BackgroundImage = CType(resources.GetObject("btn_AutoTrimVS1AndVS2.BackgroundImage"), System.Drawing.Image)
        Me.btn_AutoTrimVS1AndVS2.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_AutoTrimVS1AndVS2.ForeColor = System.Drawing.Color.White
        Me.btn_AutoTrimVS1AndVS2.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_AutoTrimVS1AndVS2.Location = New System.Drawing.Point(90, 47)
        Me.btn_AutoTrimVS1AndVS2.Name = "btn_AutoTrimVS1AndVS2"
        Me.btn_AutoTrimVS1AndVS2.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_AutoTrimVS1AndVS2.Size = New System.Drawing.Size(150, 25)
        Me.btn_AutoTrimVS1AndVS2.TabIndex = 4
        Me.btn_AutoTrimVS1AndVS2.Text = "Auto Trim VS1 and VS2"
        '
        'lbl_Step3Instructions
        '
        Me.lbl_Step3Instructions.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Step3Instructions.Location = New System.Drawing.Point(15, 8)
        Me.lbl_Step3Instructions.Name = "lbl_Step3Instructions"
        Me.lbl_Step3Instructions.Size = New System.Drawing.Size(300, 50)
        Me.lbl_Step3Instructions.TabIndex = 2
        Me.lbl_Step3Instructions.Text = "Click ""Auto Trim VS1 and VS2"""
        Me.lbl_Step3Instructions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpbx_Step2
        '
        Me.grpbx_Step2.Controls.Add(Me.lbl_AutoTrimVS3ActualValue)
        Me.grpbx_Step2.Controls.Add(Me.cmbx_AutoTrimVS3TrimValue)
        Me.grpbx_Step2.Controls.Add(Me.lbl_AutoTrimVS3Value)
        Me.grpbx_Step2.Controls.Add(Me.lbl_VS3TrimValue)
        Me.grpbx_Step2.Controls.Add(Me.lbl_Step2Instructions)
        Me.grpbx_Step2.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpbx_Step2.Location = New System.Drawing.Point(10, 135)
        Me.grpbx_Step2.Name = "grpbx_Step2"
        Me.grpbx_Step2.Size = New System.Drawing.Size(330, 100)
        Me.grpbx_Step2.TabIndex = 1
        Me.grpbx_Step2.TabStop = False
        Me.grpbx_Step2.Text = "Step 2"
        '
        'lbl_AutoTrimVS3ActualValue
        '
        Me.lbl_AutoTrimVS3ActualValue.AutoSize = True
        Me.lbl_AutoTrimVS3ActualValue.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AutoTrimVS3ActualValue.Location = New System.Drawing.Point(264, 67)
        Me.lbl_AutoTrimVS3ActualValue.Name = "lbl_AutoTrimVS3ActualValue"
        Me.lbl_AutoTrimVS3ActualValue.Size = New System.Drawing.Size(20, 14)
        Me.lbl_AutoTrimVS3ActualValue.TabIndex = 5
        Me.lbl_AutoTrimVS3ActualValue.Text = "0V"
        '
        'cmbx_AutoTrimVS3TrimValue
        '
        Me.cmbx_AutoTrimVS3TrimValue.BorderColor = System.Drawing.Color.DimGray
        Me.cmbx_AutoTrimVS3TrimValue.FormattingEnabled = True
        Me.cmbx_AutoTrimVS3TrimValue.Location = New System.Drawing.Point(124, 63)
        Me.cmbx_AutoTrimVS3TrimValue.Name = "cmbx_AutoTrimVS3TrimValue"
        Me.cmbx_AutoTrimVS3TrimValue.Size = New System.Drawing.Size(50, 22)
        Me.cmbx_AutoTrimVS3TrimValue.TabIndex = 4
        '
        'lbl_AutoTrimVS3Value
        '
        Me.lbl_AutoTrimVS3Value.AutoSize = True
        Me.lbl_AutoTrimVS3Value.Location = New System.Drawing.Point(192, 67)
        Me.lbl_AutoTrimVS3Value.Name = "lbl_AutoTrimVS3Value"
        Me.lbl_AutoTrimVS3Value.Size = New System.Drawing.Size(72, 14)
        Me.lbl_AutoTrimVS3Value.TabIndex = 3
        Me.lbl_AutoTrimVS3Value.Text = "VS3 Value = "
        '
        'lbl_VS3TrimValue
        '
        Me.lbl_VS3TrimValue.AutoSize = True
        Me.lbl_VS3TrimValue.Location = New System.Drawing.Point(28, 67)
        Me.lbl_VS3TrimValue.Name = "lbl_VS3TrimValue"
        Me.lbl_VS3TrimValue.Size = New System.Drawing.Size(93, 14)
        Me.lbl_VS3TrimValue.TabIndex = 2
        Me.lbl_VS3TrimValue.Text = "VS3 Trim Value ="
        '
        'lbl_Step2Instructions
        '
        Me.lbl_Step2Instructions.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Step2Instructions.Location = New System.Drawing.Point(17, 9)
        Me.lbl_Step2Instructions.Name = "lbl_Step2Instructions"
        Me.lbl_Step2Instructions.Size = New System.Drawing.Size(300, 50)
        Me.lbl_Step2Instructions.TabIndex = 1
        Me.lbl_Step2Instructions.Text = "Trim the ""VS3 Trim Value"" until the output voltage reading on the DMM is at the d" & _
    "esired value (No Load)."
        Me.lbl_Step2Instructions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpbx_Step1
        '
        Me.grpbx_Step1.Controls.Add(Me.btn_ApplyAutoTrimOVS)
        Me.grpbx_Step1.Controls.Add(Me.cmbx_AutoTrimOVS)
        Me.grpbx_Step1.Controls.Add(Me.lbl_Step1Instructions)
        Me.grpbx_Step1.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpbx_Step1.Location = New System.Drawing.Point(10, 30)
        Me.grpbx_Step1.Name = "grpbx_Step1"
        Me.grpbx_Step1.Size = New System.Drawing.Size(330, 100)
        Me.grpbx_Step1.TabIndex = 0
        Me.grpbx_Step1.TabStop = False
        Me.grpbx_Step1.Text = "Step 1"
        '
        'btn_ApplyAutoTrimOVS
        '
        Me.btn_ApplyAutoTrimOVS.BackColor = System.Drawing.Color.Transparent
        Me.btn_ApplyAutoTrimOVS.BackgroundImage = CType(resources.GetObject("btn_ApplyAutoTrimOVS.BackgroundImage"), System.Drawing.Image)
        Me.btn_ApplyAutoTrimOVS.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ApplyAutoTrimOVS.ForeColor = System.Drawing.Color.White
        Me.btn_ApplyAutoTrimOVS.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_ApplyAutoTrimOVS.Location = New System.Drawing.Point(203, 59)
        Me.btn_ApplyAutoTrimOVS.Name = "btn_ApplyAutoTrimOVS"
        Me.btn_ApplyAutoTrimOVS.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_ApplyAutoTrimOVS.Size = New System.Drawing.Size(75, 25)
        Me.btn_ApplyAutoTrimOVS.TabIndex = 2
        Me.btn_ApplyAutoTrimOVS.Text = "Apply"
        '
        'cmbx_AutoTrimOVS
        '
        Me.cmbx_AutoTrimOVS.BorderColor = System.Drawing.Color.DimGray
        Me.cmbx_AutoTrimOVS.FormattingEnabled = True
        Me.cmbx_AutoTrimOVS.Location = New System.Drawing.Point(56, 60)
        Me.cmbx_AutoTrimOVS.Name = "cmbx_AutoTrimOVS"
        Me.cmbx_AutoTrimOVS.Size = New System.Drawing.Size(125, 22)
        Me.cmbx_AutoTrimOVS.TabIndex = 1
        '
        'lbl_Step1Instructions
        '
        Me.lbl_Step1Instructions.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Step1Instructions.Location = New System.Drawing.Point(19, 9)
        Me.lbl_Step1Instructions.Name = "lbl_Step1Instructions"
        Me.lbl_Step1Instructions.Size = New System.Drawing.Size(300, 50)
        Me.lbl_Step1Instructions.TabIndex = 0
        Me.lbl_Step1Instructions.Text = "Set the ""Output Voltage Setting"" to 100%."
        Me.lbl_Step1Instructions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_Voltage_Settings
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.pnl_AutoTrimVS1AndVS2)
        Me.Controls.Add(Me.lbl_VS1value)
        Me.Controls.Add(Me.lbl_VS2Value)
        Me.Controls.Add(Me.lbl_VS3Value)
        Me.Controls.Add(Me.btn_OpenAutoTrimVS1AndVS2)
        Me.Controls.Add(Me.btn_frm_Voltage_Settings_exit)
        Me.Controls.Add(Me.pin_VS1)
        Me.Controls.Add(Me.pin_VS2)
        Me.Controls.Add(Me.pin_VS3m)
        Me.Controls.Add(Me.pin_VS3p)
        Me.Controls.Add(Me.rndpnl_VoltageSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Voltage_Settings"
        Me.Text = "frm_Voltage_Settings"
        Me.rndpnl_VoltageSettings.ResumeLayout(False)
        Me.rndpnl_VoltageSettings.PerformLayout()
        Me.pnl_AutoTrimVS1AndVS2.ResumeLayout(False)
        Me.grpbx_Step3.ResumeLayout(False)
        Me.grpbx_Step2.ResumeLayout(False)
        Me.grpbx_Step2.PerformLayout()
        Me.grpbx_Step1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents trmckt_VS2 As BELNEVIO.trim_circuit
    Friend WithEvents trmckt_VS1 As BELNEVIO.trim_circuit
    Friend WithEvents bx_VS2VS3LoadOVPFaultTimingAction As BELNEVIO.box_clickable
    Friend WithEvents bx_VoltageContinuityFaultTimingAction As BELNEVIO.box_clickable
    Friend WithEvents bx_VS1LocalUVPFaultTimingAction As BELNEVIO.box_clickable
    Friend WithEvents bx_VS1LocalOVPFaultTimingAction As BELNEVIO.box_clickable
    Friend WithEvents orgate_VS2VS3LoadOVP As BELNEVIO.Or_Gate
    Friend WithEvents orgate_VS1LocalOVPAccDebounceFastDebounce As BELNEVIO.Or_Gate
    Friend WithEvents bx_VS3OVPDebounce As BELNEVIO.Box
    Friend WithEvents bx_VS1OVPDebounce As BELNEVIO.Box
    Friend WithEvents bx_VS1FOVPDebounce As BELNEVIO.Box
    Friend WithEvents bx_VS1Sampling As BELNEVIO.Box
    Friend WithEvents opamp_VoltageContinuity As BELNEVIO.opamp_input
    Friend WithEvents lbl_SlewRate As System.Windows.Forms.Label
    Friend WithEvents cmbx_VS3SlewRate As System.Windows.Forms.ComboBox
    Friend WithEvents cmp_VS1AccurateOVPLimit As BELNEVIO.opamp_input_clickable
    Friend WithEvents cmp_VS1FastOVPLimit As BELNEVIO.opamp_input_clickable
    Friend WithEvents Opamp_Popup3 As BELNEVIO.opamp_input_clickable
    Friend WithEvents rndpnl_VoltageSettings As BELNEVIO.rounded_panel
    Friend WithEvents pin_VS3p As System.Windows.Forms.Panel
    Friend WithEvents pin_VS3m As System.Windows.Forms.Panel
    Friend WithEvents pin_VS2 As System.Windows.Forms.Panel
    Friend WithEvents pin_VS1 As System.Windows.Forms.Panel
    Friend WithEvents btn_frm_Voltage_Settings_exit As BELNEVIO.exit_button
    Friend WithEvents multichbx_RegulateVS3 As BELNEVIO.multipleCheckboxes
    Friend WithEvents cmp_VS3OVPLimit As BELNEVIO.opamp_input_clickable
    Friend WithEvents btn_OpenAutoTrimVS1AndVS2 As BELNEVIO.button1055
    Friend WithEvents lbl_VS3Value As System.Windows.Forms.Label
    Friend WithEvents lbl_VS2Value As System.Windows.Forms.Label
    Friend WithEvents lbl_VS1value As System.Windows.Forms.Label
    Friend WithEvents trmckt_VS3 As BELNEVIO.trim_circuit
    Friend WithEvents pnl_AutoTrimVS1AndVS2 As PRIRORIO10xx_GUI.doubleBufferedPanel
    Friend WithEvents grpbx_Step1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpbx_Step3 As System.Windows.Forms.GroupBox
    Friend WithEvents grpbx_Step2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Step1Instructions As System.Windows.Forms.Label
    Friend WithEvents lbl_Step2Instructions As System.Windows.Forms.Label
    Friend WithEvents cmbx_AutoTrimOVS As BELNEVIO.coloredComboBox
    Friend WithEvents btn_ApplyAutoTrimOVS As BELNEVIO.button1055
    Friend WithEvents lbl_Step3Instructions As System.Windows.Forms.Label
    Friend WithEvents btn_AutoTrimVS1AndVS2 As BELNEVIO.button1055
    Friend WithEvents lbl_AutoTrimVS3Value As System.Windows.Forms.Label
    Friend WithEvents lbl_VS3TrimValue As System.Windows.Forms.Label
    Friend WithEvents cmbx_AutoTrimVS3TrimValue As BELNEVIO.coloredComboBox
    Friend WithEvents lbl_AutoTrimVS3ActualValue As System.Windows.Forms.Label
    Friend WithEvents btn_pnl_AutoTrimVS1andVS2Exit As BELNEVIO.exit_button
    Friend WithEvents lbl_AutoTrimVS1andVS2Progress As System.Windows.Forms.Label
    Friend WithEvents cmbx_VS3OVPLimit As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_VS3OVPLimit As System.Windows.Forms.Label
    Friend WithEvents lbl_VS1AccurateOVPLimit As System.Windows.Forms.Label
    Friend WithEvents cmbx_VS1AccurateOVPLimit As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_VS1FastOVPLimit As System.Windows.Forms.Label
    Friend WithEvents cmbx_VS1FastOVPLimit As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_VS1UVPLimit As System.Windows.Forms.Label
    Friend WithEvents cmbx_VS1UVPLimit As System.Windows.Forms.ComboBox
End Class

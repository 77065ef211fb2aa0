<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CS2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CS2))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.sw_CCMEnable = New BELNEVIO.switch
        Me.sw_LoadLineEnable = New BELNEVIO.switch
        Me.bx_ConstantCurrentMode = New BELNEVIO.Box
        Me.bx_CS2AccurateOCPFaultTimingAction = New BELNEVIO.box_clickable
        Me.cmp_CS2AccurateOCPLimit = New BELNEVIO.opamp_input
        Me.trmckt_CS2 = New BELNEVIO.trim_circuit
        Me.bx_CS2Range = New BELNEVIO.Box
        Me.bx_LoadLineValue = New BELNEVIO.Box
        Me.bx_LoadLineSlewRate = New BELNEVIO.Box
        Me.bx_DisableSR1andSR2 = New BELNEVIO.Box
        Me.bx_LightLightDebounce = New BELNEVIO.Box
        Me.pnl_DisableOutputs = New System.Windows.Forms.Panel
        Me.multichbx_DisableOutputs = New BELNEVIO.multipleCheckboxes
        Me.lbl_pin_CS2p = New System.Windows.Forms.Label
        Me.lbl_pin_CS2m = New System.Windows.Forms.Label
        Me.cmp_LightLoad = New BELNEVIO.opamp_3inputs
        Me.rndpnl_CS2 = New BELNEVIO.rounded_panel
        Me.btn_frm_CS2_exit = New BELNEVIO.exit_button
        Me.pin_CS2p = New System.Windows.Forms.Panel
        Me.pin_CS2m = New System.Windows.Forms.Panel
        Me.lbl_btnDriver = New System.Windows.Forms.Label
        Me.btn_OpenAutoTrimCS2 = New BELNEVIO.button1055
        Me.lbl_CS2Value = New System.Windows.Forms.Label
        Me.pnl_AutoTrimCS2 = New PRIRORIO10xx_GUI.doubleBufferedPanel
        Me.btn_pnl_AutoTrimCS2Exit = New BELNEVIO.exit_button
        Me.grpbx_Step2 = New System.Windows.Forms.GroupBox
        Me.txtbx_LoadCurrent = New PRIRORIO10xx_GUI.ValidatingTextBox
        Me.lbl_AutoTrimCS2Progress = New System.Windows.Forms.Label
        Me.btn_AutoTrimCS2 = New BELNEVIO.button1055
        Me.lbl_Step2Instructions = New System.Windows.Forms.Label
        Me.grpbx_Step1 = New System.Windows.Forms.GroupBox
        Me.btn_AutoTrimApplyZeroCurrentDone = New BELNEVIO.button1055
        Me.lbl_Step1Instructions = New System.Windows.Forms.Label
        Me.pnl_DisableOutputs.SuspendLayout()
        Me.rndpnl_CS2.SuspendLayout()
        Me.pnl_AutoTrimCS2.SuspendLayout()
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
        Me.Timer3.Interval = 200
        '
        'Timer4
        '
        Me.Timer4.Interval = 2000
        '
        'sw_CCMEnable
        '
        Me.sw_CCMEnable.BackColor = System.Drawing.Color.Transparent
        Me.sw_CCMEnable.BackgroundImage = CType(resources.GetObject("sw_CCMEnable.BackgroundImage"), System.Drawing.Image)
        Me.sw_CCMEnable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sw_CCMEnable.isPermanentlyClosed = False
        Me.sw_CCMEnable.Location = New System.Drawing.Point(482, 193)
        Me.sw_CCMEnable.Name = "sw_CCMEnable"
        Me.sw_CCMEnable.setRotation = 0
        Me.sw_CCMEnable.Size = New System.Drawing.Size(38, 16)
        Me.sw_CCMEnable.TabIndex = 10
        Me.sw_CCMEnable.TabStop = False
        '
        'sw_LoadLineEnable
        '
        Me.sw_LoadLineEnable.BackColor = System.Drawing.Color.Transparent
        Me.sw_LoadLineEnable.BackgroundImage = CType(resources.GetObject("sw_LoadLineEnable.BackgroundImage"), System.Drawing.Image)
        Me.sw_LoadLineEnable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sw_LoadLineEnable.isPermanentlyClosed = False
        Me.sw_LoadLineEnable.Location = New System.Drawing.Point(175, 0)
        Me.sw_LoadLineEnable.Name = "sw_LoadLineEnable"
        Me.sw_LoadLineEnable.setRotation = 1
        Me.sw_LoadLineEnable.Size = New System.Drawing.Size(16, 38)
        Me.sw_LoadLineEnable.TabIndex = 9
        Me.sw_LoadLineEnable.TabStop = False
        '
        'bx_ConstantCurrentMode
        '
        Me.bx_ConstantCurrentMode.AutoSize = True
        Me.bx_ConstantCurrentMode.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_ConstantCurrentMode.BackColor = System.Drawing.Color.Transparent
        Me.bx_ConstantCurrentMode.Dropdowns = 0
        Me.bx_ConstantCurrentMode.ForeColor = System.Drawing.Color.White
        Me.bx_ConstantCurrentMode.Labels = 3
        Me.bx_ConstantCurrentMode.Location = New System.Drawing.Point(644, 163)
        Me.bx_ConstantCurrentMode.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_ConstantCurrentMode.Name = "bx_ConstantCurrentMode"
        Me.bx_ConstantCurrentMode.setDropdowns = Nothing
        Me.bx_ConstantCurrentMode.setTexts = New String() {"Constant", "Current Mode", "9.8A"}
        Me.bx_ConstantCurrentMode.Size = New System.Drawing.Size(125, 64)
        Me.bx_ConstantCurrentMode.TabIndex = 6
        '
        'bx_CS2AccurateOCPFaultTimingAction
        '
        Me.bx_CS2AccurateOCPFaultTimingAction.AutoSize = True
        Me.bx_CS2AccurateOCPFaultTimingAction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_CS2AccurateOCPFaultTimingAction.BackColor = System.Drawing.Color.Transparent
        Me.bx_CS2AccurateOCPFaultTimingAction.Dropdowns = 0
        Me.bx_CS2AccurateOCPFaultTimingAction.ForeColor = System.Drawing.Color.White
        Me.bx_CS2AccurateOCPFaultTimingAction.Labels = 3
        Me.bx_CS2AccurateOCPFaultTimingAction.Location = New System.Drawing.Point(644, 42)
        Me.bx_CS2AccurateOCPFaultTimingAction.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_CS2AccurateOCPFaultTimingAction.Name = "bx_CS2AccurateOCPFaultTimingAction"
        Me.bx_CS2AccurateOCPFaultTimingAction.setDropdowns = Nothing
        Me.bx_CS2AccurateOCPFaultTimingAction.setPopupDropdowns = New String() {"Immediately,2.6 ms Debounce,9.8 ms Debounce,130 ms Debounce,260 ms Debounce,600 ms Debou" & _
                "nce,1.3 s Debounce,2 s Debounce,2.6 s Debounce", resources.GetString("bx_CS2AccurateOCPFaultTimingAction.setPopupDropdowns")}
        Me.bx_CS2AccurateOCPFaultTimingAction.setPopupTexts = New String() {"Timing", "Action"}
        Me.bx_CS2AccurateOCPFaultTimingAction.setTexts = New String() {"CS2 Accurate OCP", "Timing", "Action"}
        Me.bx_CS2AccurateOCPFaultTimingAction.Size = New System.Drawing.Size(125, 64)
        Me.bx_CS2AccurateOCPFaultTimingAction.TabIndex = 5
        '
        'cmp_CS2AccurateOCPLimit
        '
        Me.cmp_CS2AccurateOCPLimit.AutoSize = True
        Me.cmp_CS2AccurateOCPLimit.BackColor = System.Drawing.Color.Transparent
        Me.cmp_CS2AccurateOCPLimit.isFlipped = False
        Me.cmp_CS2AccurateOCPLimit.Location = New System.Drawing.Point(377, 36)
        Me.cmp_CS2AccurateOCPLimit.Name = "cmp_CS2AccurateOCPLimit"
        Me.cmp_CS2AccurateOCPLimit.setConstant = ""
        Me.cmp_CS2AccurateOCPLimit.setDropdowns = New String(-1) {}
        Me.cmp_CS2AccurateOCPLimit.setText = "CS2 OCP Limit"
        Me.cmp_CS2AccurateOCPLimit.Size = New System.Drawing.Size(189, 72)
        Me.cmp_CS2AccurateOCPLimit.TabIndex = 4
        '
        'trmckt_CS2
        '
        Me.trmckt_CS2.AutoSize = True
        Me.trmckt_CS2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.trmckt_CS2.BackColor = System.Drawing.Color.Transparent
        Me.trmckt_CS2.Location = New System.Drawing.Point(105, 144)
        Me.trmckt_CS2.Name = "trmckt_CS2"
        Me.trmckt_CS2.NumberOfTrims = 3
        Me.trmckt_CS2.setDropdowns = Nothing
        Me.trmckt_CS2.setTexts = New String() {"Offset Trim", "Digital Offset Trim", "Gain Trim"}
        Me.trmckt_CS2.Size = New System.Drawing.Size(260, 119)
        Me.trmckt_CS2.TabIndex = 3
        '
        'bx_CS2Range
        '
        Me.bx_CS2Range.AutoSize = True
        Me.bx_CS2Range.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_CS2Range.BackColor = System.Drawing.Color.Transparent
        Me.bx_CS2Range.Dropdowns = 1
        Me.bx_CS2Range.ForeColor = System.Drawing.Color.White
        Me.bx_CS2Range.Labels = 1
        Me.bx_CS2Range.Location = New System.Drawing.Point(4, 176)
        Me.bx_CS2Range.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_CS2Range.Name = "bx_CS2Range"
        Me.bx_CS2Range.setDropdowns = New String() {"0 to 60mV,0 to120mV"}
        Me.bx_CS2Range.setTexts = New String() {"Range = "}
        Me.bx_CS2Range.Size = New System.Drawing.Size(100, 54)
        Me.bx_CS2Range.TabIndex = 2
        '
        'bx_LoadLineValue
        '
        Me.bx_LoadLineValue.AutoSize = True
        Me.bx_LoadLineValue.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_LoadLineValue.BackColor = System.Drawing.Color.Transparent
        Me.bx_LoadLineValue.Dropdowns = 1
        Me.bx_LoadLineValue.ForeColor = System.Drawing.Color.White
        Me.bx_LoadLineValue.Labels = 1
        Me.bx_LoadLineValue.Location = New System.Drawing.Point(139, 95)
        Me.bx_LoadLineValue.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_LoadLineValue.Name = "bx_LoadLineValue"
        Me.bx_LoadLineValue.setDropdowns = New String() {"110,55,27.5,13.75,6.88,3.44,1.72,0.86"}
        Me.bx_LoadLineValue.setTexts = New String() {"Load Line (mΩ)"}
        Me.bx_LoadLineValue.Size = New System.Drawing.Size(100, 54)
        Me.bx_LoadLineValue.TabIndex = 1
        '
        'bx_LoadLineSlewRate
        '
        Me.bx_LoadLineSlewRate.AutoSize = True
        Me.bx_LoadLineSlewRate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_LoadLineSlewRate.BackColor = System.Drawing.Color.Transparent
        Me.bx_LoadLineSlewRate.Dropdowns = 1
        Me.bx_LoadLineSlewRate.ForeColor = System.Drawing.Color.White
        Me.bx_LoadLineSlewRate.Labels = 1
        Me.bx_LoadLineSlewRate.Location = New System.Drawing.Point(139, 38)
        Me.bx_LoadLineSlewRate.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_LoadLineSlewRate.Name = "bx_LoadLineSlewRate"
        Me.bx_LoadLineSlewRate.setDropdowns = New String() {"200,100,50,25,12.5,6.25,3.125,1.5625"}
        Me.bx_LoadLineSlewRate.setTexts = New String() {"SlewRate(mV/ms)"}
        Me.bx_LoadLineSlewRate.Size = New System.Drawing.Size(100, 54)
        Me.bx_LoadLineSlewRate.TabIndex = 0
        '
        'bx_DisableSR1andSR2
        '
        Me.bx_DisableSR1andSR2.AutoSize = True
        Me.bx_DisableSR1andSR2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_DisableSR1andSR2.BackColor = System.Drawing.Color.Transparent
        Me.bx_DisableSR1andSR2.Dropdowns = 0
        Me.bx_DisableSR1andSR2.ForeColor = System.Drawing.Color.White
        Me.bx_DisableSR1andSR2.Labels = 2
        Me.bx_DisableSR1andSR2.Location = New System.Drawing.Point(516, 328)
        Me.bx_DisableSR1andSR2.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_DisableSR1andSR2.Name = "bx_DisableSR1andSR2"
        Me.bx_DisableSR1andSR2.setDropdowns = Nothing
        Me.bx_DisableSR1andSR2.setTexts = New String() {"Disable SR1", "Disable SR2"}
        Me.bx_DisableSR1andSR2.Size = New System.Drawing.Size(100, 44)
        Me.bx_DisableSR1andSR2.TabIndex = 12
        '
        'bx_LightLightDebounce
        '
        Me.bx_LightLightDebounce.AutoSize = True
        Me.bx_LightLightDebounce.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_LightLightDebounce.BackColor = System.Drawing.Color.Transparent
        Me.bx_LightLightDebounce.Dropdowns = 1
        Me.bx_LightLightDebounce.ForeColor = System.Drawing.Color.White
        Me.bx_LightLightDebounce.Labels = 1
        Me.bx_LightLightDebounce.Location = New System.Drawing.Point(516, 264)
        Me.bx_LightLightDebounce.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_LightLightDebounce.Name = "bx_LightLightDebounce"
        Me.bx_LightLightDebounce.setDropdowns = New String() {"0 ms,0.635 ms,1.27 ms,2.54 ms"}
        Me.bx_LightLightDebounce.setTexts = New String() {"Debounce"}
        Me.bx_LightLightDebounce.Size = New System.Drawing.Size(100, 54)
        Me.bx_LightLightDebounce.TabIndex = 13
        '
        'pnl_DisableOutputs
        '
        Me.pnl_DisableOutputs.BackColor = System.Drawing.Color.White
        Me.pnl_DisableOutputs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_DisableOutputs.Controls.Add(Me.multichbx_DisableOutputs)
        Me.pnl_DisableOutputs.Location = New System.Drawing.Point(644, 248)
        Me.pnl_DisableOutputs.Name = "pnl_DisableOutputs"
        Me.pnl_DisableOutputs.Size = New System.Drawing.Size(128, 110)
        Me.pnl_DisableOutputs.TabIndex = 14
        '
        'multichbx_DisableOutputs
        '
        Me.multichbx_DisableOutputs.AutoSize = True
        Me.multichbx_DisableOutputs.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.multichbx_DisableOutputs.BackColor = System.Drawing.Color.Transparent
        Me.multichbx_DisableOutputs.Location = New System.Drawing.Point(6, 5)
        Me.multichbx_DisableOutputs.Name = "multichbx_DisableOutputs"
        Me.multichbx_DisableOutputs.setNumber = 5
        Me.multichbx_DisableOutputs.setTexts = New String() {"Disable OUTA", "Disable OUTB", "Disable OUTC", "Disable OUTD", "Disable OUTAUX"}
        Me.multichbx_DisableOutputs.Size = New System.Drawing.Size(115, 101)
        Me.multichbx_DisableOutputs.TabIndex = 0
        '
        'lbl_pin_CS2p
        '
        Me.lbl_pin_CS2p.AutoSize = True
        Me.lbl_pin_CS2p.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pin_CS2p.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pin_CS2p.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_pin_CS2p.Location = New System.Drawing.Point(108, 248)
        Me.lbl_pin_CS2p.Name = "lbl_pin_CS2p"
        Me.lbl_pin_CS2p.Size = New System.Drawing.Size(34, 14)
        Me.lbl_pin_CS2p.TabIndex = 16
        Me.lbl_pin_CS2p.Text = "CS2+"
        '
        'lbl_pin_CS2m
        '
        Me.lbl_pin_CS2m.AutoSize = True
        Me.lbl_pin_CS2m.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pin_CS2m.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pin_CS2m.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_pin_CS2m.Location = New System.Drawing.Point(109, 326)
        Me.lbl_pin_CS2m.Name = "lbl_pin_CS2m"
        Me.lbl_pin_CS2m.Size = New System.Drawing.Size(30, 14)
        Me.lbl_pin_CS2m.TabIndex = 17
        Me.lbl_pin_CS2m.Text = "CS2-"
        '
        'cmp_LightLoad
        '
        Me.cmp_LightLoad.AutoSize = True
        Me.cmp_LightLoad.BackColor = System.Drawing.Color.Transparent
        Me.cmp_LightLoad.Location = New System.Drawing.Point(251, 220)
        Me.cmp_LightLoad.Name = "cmp_LightLoad"
        Me.cmp_LightLoad.setDropdowns = Nothing
        Me.cmp_LightLoad.setTexts = New String() {"Averaging Speed", "Light Load On Threshold", "Light Load Off Threshold"}
        Me.cmp_LightLoad.Size = New System.Drawing.Size(307, 169)
        Me.cmp_LightLoad.TabIndex = 19
        '
        'rndpnl_CS2
        '
        Me.rndpnl_CS2.BackColor = System.Drawing.Color.White
        Me.rndpnl_CS2.BackgroundImage = CType(resources.GetObject("rndpnl_CS2.BackgroundImage"), System.Drawing.Image)
        Me.rndpnl_CS2.Color = System.Drawing.Color.LightGray
        Me.rndpnl_CS2.Controls.Add(Me.bx_LoadLineValue)
        Me.rndpnl_CS2.Controls.Add(Me.bx_DisableSR1andSR2)
        Me.rndpnl_CS2.Controls.Add(Me.bx_LightLightDebounce)
        Me.rndpnl_CS2.Controls.Add(Me.pnl_DisableOutputs)
        Me.rndpnl_CS2.Controls.Add(Me.sw_CCMEnable)
        Me.rndpnl_CS2.Controls.Add(Me.sw_LoadLineEnable)
        Me.rndpnl_CS2.Controls.Add(Me.bx_ConstantCurrentMode)
        Me.rndpnl_CS2.Controls.Add(Me.bx_CS2AccurateOCPFaultTimingAction)
        Me.rndpnl_CS2.Controls.Add(Me.cmp_CS2AccurateOCPLimit)
        Me.rndpnl_CS2.Controls.Add(Me.trmckt_CS2)
        Me.rndpnl_CS2.Controls.Add(Me.bx_CS2Range)
        Me.rndpnl_CS2.Controls.Add(Me.bx_LoadLineSlewRate)
        Me.rndpnl_CS2.Controls.Add(Me.cmp_LightLoad)
        Me.rndpnl_CS2.EdgeSize = 20
        Me.rndpnl_CS2.Location = New System.Drawing.Point(137, 102)
        Me.rndpnl_CS2.Name = "rndpnl_CS2"
        Me.rndpnl_CS2.OffsetX = 0
        Me.rndpnl_CS2.OffsetY = 0
        Me.rndpnl_CS2.OverlayImage = CType(resources.GetObject("rndpnl_CS2.OverlayImage"), System.Drawing.Image)
        Me.rndpnl_CS2.Size = New System.Drawing.Size(824, 391)
        Me.rndpnl_CS2.TabIndex = 20
        '
        'btn_frm_CS2_exit
        '
        Me.btn_frm_CS2_exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_frm_CS2_exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_frm_CS2_exit.FlatAppearance.BorderSize = 0
        Me.btn_frm_CS2_exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_frm_CS2_exit.ForeColor = System.Drawing.Color.Black
        Me.btn_frm_CS2_exit.HoverBackColor = System.Drawing.Color.DarkRed
        Me.btn_frm_CS2_exit.HoverTextColor = System.Drawing.Color.White
        Me.btn_frm_CS2_exit.Location = New System.Drawing.Point(975, 0)
        Me.btn_frm_CS2_exit.Name = "btn_frm_CS2_exit"
        Me.btn_frm_CS2_exit.OriginalBackColor = System.Drawing.Color.Transparent
        Me.btn_frm_CS2_exit.OriginalTextColor = System.Drawing.Color.Black
        Me.btn_frm_CS2_exit.Size = New System.Drawing.Size(25, 25)
        Me.btn_frm_CS2_exit.TabIndex = 161
        Me.btn_frm_CS2_exit.Text = "X"
        Me.btn_frm_CS2_exit.UseVisualStyleBackColor = False
        '
        'pin_CS2p
        '
        Me.pin_CS2p.BackColor = System.Drawing.Color.Black
        Me.pin_CS2p.Location = New System.Drawing.Point(126, 262)
        Me.pin_CS2p.Name = "pin_CS2p"
        Me.pin_CS2p.Size = New System.Drawing.Size(20, 10)
        Me.pin_CS2p.TabIndex = 162
        '
        'pin_CS2m
        '
        Me.pin_CS2m.BackColor = System.Drawing.Color.Black
        Me.pin_CS2m.Location = New System.Drawing.Point(126, 339)
        Me.pin_CS2m.Name = "pin_CS2m"
        Me.pin_CS2m.Size = New System.Drawing.Size(20, 10)
        Me.pin_CS2m.TabIndex = 163
        '
        'lbl_btnDriver
        '
        Me.lbl_btnDriver.AutoSize = True
        Me.lbl_btnDriver.BackColor = System.Drawing.Color.Transparent
        Me.lbl_btnDriver.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_btnDriver.ForeColor = System.Drawing.Color.White
        Me.lbl_btnDriver.Location = New System.Drawing.Point(150, 45)
        Me.lbl_btnDriver.Name = "lbl_btnDriver"
        Me.lbl_btnDriver.Size = New System.Drawing.Size(37, 14)
        Me.lbl_btnDriver.TabIndex = 164
        Me.lbl_btnDriver.Text = "Driver"
        '
        'btn_OpenAutoTrimCS2
        '
        Me.btn_OpenAutoTrimCS2.BackColor = System.Drawing.Color.Transparent
        Me.btn_OpenAutoTrimCS2.BackgroundImage = CType(resources.GetObject("btn_OpenAutoTrimCS2.BackgroundImage"), System.Drawing.Image)
        Me.btn_OpenAutoTrimCS2.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_OpenAutoTrimCS2.ForeColor = System.Drawing.Color.White
        Me.btn_OpenAutoTrimCS2.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_OpenAutoTrimCS2.Location = New System.Drawing.Point(24, 418)
        Me.btn_OpenAutoTrimCS2.Name = "btn_OpenAutoTrimCS2"
        Me.btn_OpenAutoTrimCS2.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_OpenAutoTrimCS2.Size = New System.Drawing.Size(89, 45)
        Me.btn_OpenAutoTrimCS2.TabIndex = 174
        Me.btn_OpenAutoTrimCS2.Text = "Auto Trim"
        '
        'lbl_CS2Value
        '
        Me.lbl_CS2Value.AutoSize = True
        Me.lbl_CS2Value.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CS2Value.Location = New System.Drawing.Point(451, 300)
        Me.lbl_CS2Value.Name = "lbl_CS2Value"
        Me.lbl_CS2Value.Size = New System.Drawing.Size(24, 14)
        Me.lbl_CS2Value.TabIndex = 179
        Me.lbl_CS2Value.Text = "0 A"
        '
        'pnl_AutoTrimCS2
        '
        Me.pnl_AutoTrimCS2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_AutoTrimCS2.Controls.Add(Me.btn_pnl_AutoTrimCS2Exit)
        Me.pnl_AutoTrimCS2.Controls.Add(Me.grpbx_Step2)
        Me.pnl_AutoTrimCS2.Controls.Add(Me.grpbx_Step1)
        Me.pnl_AutoTrimCS2.Location = New System.Drawing.Point(-325, 127)
        Me.pnl_AutoTrimCS2.Name = "pnl_AutoTrimCS2"
        Me.pnl_AutoTrimCS2.Size = New System.Drawing.Size(350, 270)
        Me.pnl_AutoTrimCS2.TabIndex = 185
        Me.pnl_AutoTrimCS2.Visible = False
        '
        'btn_pnl_AutoTrimCS2Exit
        '
        Me.btn_pnl_AutoTrimCS2Exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_pnl_AutoTrimCS2Exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pnl_AutoTrimCS2Exit.FlatAppearance.BorderSize = 0
        Me.btn_pnl_AutoTrimCS2Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pnl_AutoTrimCS2Exit.ForeColor = System.Drawing.Color.Black
        Me.btn_pnl_AutoTrimCS2Exit.HoverBackColor = System.Drawing.Color.DarkRed
        Me.btn_pnl_AutoTrimCS2Exit.HoverTextColor = System.Drawing.Color.White
        Me.btn_pnl_AutoTrimCS2Exit.Location = New System.Drawing.Point(325, 0)
        Me.btn_pnl_AutoTrimCS2Exit.Name = "btn_pnl_AutoTrimCS2Exit"
        Me.btn_pnl_AutoTrimCS2Exit.OriginalBackColor = System.Drawing.Color.Transparent
        Me.btn_pnl_AutoTrimCS2Exit.OriginalTextColor = System.Drawing.Color.Black
        Me.btn_pnl_AutoTrimCS2Exit.Size = New System.Drawing.Size(25, 25)
        Me.btn_pnl_AutoTrimCS2Exit.TabIndex = 184
        Me.btn_pnl_AutoTrimCS2Exit.Text = "X"
        Me.btn_pnl_AutoTrimCS2Exit.UseVisualStyleBackColor = False
        '
        'grpbx_Step2
        '
        Me.grpbx_Step2.Controls.Add(Me.txtbx_LoadCurrent)
        Me.grpbx_Step2.Controls.Add(Me.lbl_AutoTrimCS2Progress)
        Me.grpbx_Step2.Controls.Add(Me.btn_AutoTrimCS2)
        Me.grpbx_Step2.Controls.Add(Me.lbl_Step2Instructions)
        Me.grpbx_Step2.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpbx_Step2.Location = New System.Drawing.Point(10, 135)
        Me.grpbx_Step2.Name = "grpbx_Step2"
        Me.grpbx_Step2.Size = New System.Drawing.Size(330, 100)
        Me.grpbx_Step2.TabIndex = 2
        Me.grpbx_Step2.TabStop = False
        Me.grpbx_Step2.Text = "Step 2"
        Me.grpbx_Step2.Visible = False
        '
        'txtbx_LoadCurrent
        '
        Me.txtbx_LoadCurrent.Location = New System.Drawing.Point(35, 49)
        Me.txtbx_LoadCurrent.MaxLength = 4
        Me.txtbx_LoadCurrent.Name = "txtbx_LoadCurrent"
        Me.txtbx_LoadCurrent.Size = New System.Drawing.Size(100, 21)
        Me.txtbx_LoadCurrent.TabIndex = 175
        '
        'lbl_AutoTrimCS2Progress
        '
        Me.lbl_AutoTrimCS2Progress.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbl_AutoTrimCS2Progress.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AutoTrimCS2Progress.Location = New System.Drawing.Point(3, 83)
        Me.lbl_AutoTrimCS2Progress.Name = "lbl_AutoTrimCS2Progress"
        Me.lbl_AutoTrimCS2Progress.Size = New System.Drawing.Size(324, 14)
        Me.lbl_AutoTrimCS2Progress.TabIndex = 174
        Me.lbl_AutoTrimCS2Progress.Text = "Auto Trim in progress..."
        Me.lbl_AutoTrimCS2Progress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_AutoTrimCS2Progress.Visible = False
        '
        'btn_AutoTrimCS2
        '
        Me.btn_AutoTrimCS2.BackColor = System.Drawing.Color.Transparent
        Me.btn_AutoTrimCS2.BackgroundImage = CType(resources.GetObject("btn_AutoTrimCS2.BackgroundImage"), System.Drawing.Image)
        Me.btn_AutoTrimCS2.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_AutoTrimCS2.ForeColor = System.Drawing.Color.White
        Me.btn_AutoTrimCS2.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_AutoTrimCS2.Location = New System.Drawing.Point(145, 47)
        Me.btn_AutoTrimCS2.Name = "btn_AutoTrimCS2"
        Me.btn_AutoTrimCS2.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_AutoTrimCS2.Size = New System.Drawing.Size(150, 25)
        Me.btn_AutoTrimCS2.TabIndex = 4
        Me.btn_AutoTrimCS2.Text = "Auto Trim CS2"
        '
        'lbl_Step2Instructions
        '
        Me.lbl_Step2Instructions.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Step2Instructions.Location = New System.Drawing.Point(15, 8)
        Me.lbl_Step2Instructions.Name = "lbl_Step2Instructions"
        Me.lbl_Step2Instructions.Size = New System.Drawing.Size(300, 50)
        Me.lbl_Step2Instructions.TabIndex = 2
        Me.lbl_Step2Instructions.Text = "Apply a Load Current (A) to the board and enter it below."
        Me.lbl_Step2Instructions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpbx_Step1
        '
        Me.grpbx_Step1.Controls.Add(Me.btn_AutoTrimApplyZeroCurrentDone)
        Me.grpbx_Step1.Controls.Add(Me.lbl_Step1Instructions)
        Me.grpbx_Step1.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpbx_Step1.Location = New System.Drawing.Point(10, 30)
        Me.grpbx_Step1.Name = "grpbx_Step1"
        Me.grpbx_Step1.Size = New System.Drawing.Size(330, 100)
        Me.grpbx_Step1.TabIndex = 0
        Me.grpbx_Step1.TabStop = False
        Me.grpbx_Step1.Text = "Step 1"
        '
        'btn_AutoTrimApplyZeroCurrentDone
        '
        Me.btn_AutoTrimApplyZeroCurrentDone.BackColor = System.Drawing.Color.Transparent
        Me.btn_AutoTrimApplyZeroCurrentDone.BackgroundImage = CType(resources.GetObject("btn_AutoTrimApplyZeroCurrentDone.BackgroundImage"), System.Drawing.Image)
        Me.btn_AutoTrimApplyZeroCurrentDone.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_AutoTrimApplyZeroCurrentDone.ForeColor = System.Drawing.Color.White
        Me.btn_AutoTrimApplyZeroCurrentDone.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_AutoTrimApplyZeroCurrentDone.Location = New System.Drawing.Point(90, 60)
        Me.btn_AutoTrimApplyZeroCurrentDone.Name = "btn_AutoTrimApplyZeroCurrentDone"
        Me.btn_AutoTrimApplyZeroCurrentDone.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_AutoTrimApplyZeroCurrentDone.Size = New System.Drawing.Size(150, 25)
        Me.btn_AutoTrimApplyZeroCurrentDone.TabIndex = 5
        Me.btn_AutoTrimApplyZeroCurrentDone.Text = "Next"
        '
        'lbl_Step1Instructions
        '
        Me.lbl_Step1Instructions.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Step1Instructions.Location = New System.Drawing.Point(15, 9)
        Me.lbl_Step1Instructions.Name = "lbl_Step1Instructions"
        Me.lbl_Step1Instructions.Size = New System.Drawing.Size(300, 50)
        Me.lbl_Step1Instructions.TabIndex = 0
        Me.lbl_Step1Instructions.Text = "Apply zero current across the CS2 pins. Press ""Next"" when done."
        Me.lbl_Step1Instructions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_CS2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.pnl_AutoTrimCS2)
        Me.Controls.Add(Me.lbl_CS2Value)
        Me.Controls.Add(Me.btn_OpenAutoTrimCS2)
        Me.Controls.Add(Me.lbl_btnDriver)
        Me.Controls.Add(Me.pin_CS2m)
        Me.Controls.Add(Me.pin_CS2p)
        Me.Controls.Add(Me.btn_frm_CS2_exit)
        Me.Controls.Add(Me.rndpnl_CS2)
        Me.Controls.Add(Me.lbl_pin_CS2m)
        Me.Controls.Add(Me.lbl_pin_CS2p)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_CS2"
        Me.Text = "frm_CS2"
        Me.pnl_DisableOutputs.ResumeLayout(false)
        Me.pnl_DisableOutputs.PerformLayout
        Me.rndpnl_CS2.ResumeLayout(false)
        Me.rndpnl_CS2.PerformLayout
        Me.pnl_AutoTrimCS2.ResumeLayout(false)
        Me.grpbx_Step2.ResumeLayout(false)
        Me.grpbx_Step2.PerformLayout
        Me.grpbx_Step1.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents bx_LoadLineSlewRate As BELNEVIO.Box
    Friend WithEvents bx_LoadLineValue As BELNEVIO.Box
    Friend WithEvents bx_CS2Range As BELNEVIO.Box
    Friend WithEvents trmckt_CS2 As BELNEVIO.trim_circuit
    Friend WithEvents cmp_CS2AccurateOCPLimit As BELNEVIO.opamp_input
    Friend WithEvents bx_CS2AccurateOCPFaultTimingAction As BELNEVIO.box_clickable
    Friend WithEvents bx_ConstantCurrentMode As BELNEVIO.Box
    Friend WithEvents sw_LoadLineEnable As BELNEVIO.switch
    Friend WithEvents sw_CCMEnable As BELNEVIO.switch
    Friend WithEvents bx_DisableSR1andSR2 As BELNEVIO.Box
    Friend WithEvents bx_LightLightDebounce As BELNEVIO.Box
    Friend WithEvents pnl_DisableOutputs As System.Windows.Forms.Panel
    Friend WithEvents multichbx_DisableOutputs As BELNEVIO.multipleCheckboxes
    Friend WithEvents lbl_pin_CS2p As System.Windows.Forms.Label
    Friend WithEvents lbl_pin_CS2m As System.Windows.Forms.Label
    Friend WithEvents cmp_LightLoad As BELNEVIO.opamp_3inputs
    Friend WithEvents rndpnl_CS2 As BELNEVIO.rounded_panel
    Friend WithEvents btn_frm_CS2_exit As BELNEVIO.exit_button
    Friend WithEvents pin_CS2p As System.Windows.Forms.Panel
    Friend WithEvents pin_CS2m As System.Windows.Forms.Panel
    Friend WithEvents lbl_btnDriver As System.Windows.Forms.Label
    Friend WithEvents btn_OpenAutoTrimCS2 As BELNEVIO.button1055
    Friend WithEvents lbl_CS2Value As System.Windows.Forms.Label
    Friend WithEvents pnl_AutoTrimCS2 As PRIRORIO10xx_GUI.doubleBufferedPanel
    Friend WithEvents btn_pnl_AutoTrimCS2Exit As BELNEVIO.exit_button
    Friend WithEvents grpbx_Step2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_AutoTrimCS2Progress As System.Windows.Forms.Label
    Friend WithEvents btn_AutoTrimCS2 As BELNEVIO.button1055
    Friend WithEvents lbl_Step2Instructions As System.Windows.Forms.Label
    Friend WithEvents grpbx_Step1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Step1Instructions As System.Windows.Forms.Label
    Friend WithEvents btn_AutoTrimApplyZeroCurrentDone As BELNEVIO.button1055
    Friend WithEvents txtbx_LoadCurrent As PRIRORIO10xx_GUI.ValidatingTextBox
End Class

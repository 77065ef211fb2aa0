<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_OrFET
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_OrFET))
        Me.lbl_pinGATE = New System.Windows.Forms.Label()
        Me.lbl_pinVS2 = New System.Windows.Forms.Label()
        Me.lbl_pinVS1 = New System.Windows.Forms.Label()
        Me.lbl_pinCS2p = New System.Windows.Forms.Label()
        Me.lbl_pinCS2m = New System.Windows.Forms.Label()
        Me.pin_VS2 = New System.Windows.Forms.Panel()
        Me.pin_VS1 = New System.Windows.Forms.Panel()
        Me.pin_CS2p = New System.Windows.Forms.Panel()
        Me.pin_CS2m = New System.Windows.Forms.Panel()
        Me.pin_GATE = New System.Windows.Forms.Panel()
        Me.btn_frm_OrFET_exit = New BELNEVIO.exit_button()
        Me.bx_OrFETEnableDebounce = New BELNEVIO.Box()
        Me.cmp_OrFETEnableThreshold = New BELNEVIO.opamp_input()
        Me.cmp_ReverseVoltageThreshold = New BELNEVIO.opamp_input()
        Me.orgate_CS2DebounceCS2ReverseVoltageFlag = New BELNEVIO.Or_Gate()
        Me.sw_FastOrFETEnable = New BELNEVIO.switch()
        Me.bx_CS2ReverseVoltageFlagTimingAction = New BELNEVIO.box_clickable()
        Me.sw_OrFETGateEnable = New BELNEVIO.switch()
        Me.sw_GatePolarity = New BELNEVIO.switch_3pin()
        Me.bx_OrFETFastDebounce = New BELNEVIO.Box()
        Me.opamp_VS1pVS2m = New BELNEVIO.opamp_input()
        Me.opamp_CS2pCS2m = New BELNEVIO.opamp_input()
        Me.rndpnl_OrFET = New BELNEVIO.rounded_panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.lneshp_cmp_ReverseVoltageThreshold = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lneshp_cmp_cmp_OrFETEnableThreshold = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lneshp_cmp_ReverseVoltageThreshold_input = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lneshp_cmp_cmp_OrFETEnableThreshold_input = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.rndpnl_OrFET.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_pinGATE
        '
        Me.lbl_pinGATE.AutoSize = True
        Me.lbl_pinGATE.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pinGATE.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pinGATE.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_pinGATE.Location = New System.Drawing.Point(911, 106)
        Me.lbl_pinGATE.Name = "lbl_pinGATE"
        Me.lbl_pinGATE.Size = New System.Drawing.Size(33, 14)
        Me.lbl_pinGATE.TabIndex = 121
        Me.lbl_pinGATE.Text = "GATE"
        '
        'lbl_pinVS2
        '
        Me.lbl_pinVS2.AutoSize = True
        Me.lbl_pinVS2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pinVS2.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pinVS2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_pinVS2.Location = New System.Drawing.Point(150, 194)
        Me.lbl_pinVS2.Name = "lbl_pinVS2"
        Me.lbl_pinVS2.Size = New System.Drawing.Size(26, 14)
        Me.lbl_pinVS2.TabIndex = 148
        Me.lbl_pinVS2.Text = "VS2"
        '
        'lbl_pinVS1
        '
        Me.lbl_pinVS1.AutoSize = True
        Me.lbl_pinVS1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pinVS1.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pinVS1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_pinVS1.Location = New System.Drawing.Point(150, 234)
        Me.lbl_pinVS1.Name = "lbl_pinVS1"
        Me.lbl_pinVS1.Size = New System.Drawing.Size(26, 14)
        Me.lbl_pinVS1.TabIndex = 149
        Me.lbl_pinVS1.Text = "VS1"
        '
        'lbl_pinCS2p
        '
        Me.lbl_pinCS2p.AutoSize = True
        Me.lbl_pinCS2p.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pinCS2p.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pinCS2p.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_pinCS2p.Location = New System.Drawing.Point(142, 308)
        Me.lbl_pinCS2p.Name = "lbl_pinCS2p"
        Me.lbl_pinCS2p.Size = New System.Drawing.Size(34, 14)
        Me.lbl_pinCS2p.TabIndex = 150
        Me.lbl_pinCS2p.Text = "CS2+"
        '
        'lbl_pinCS2m
        '
        Me.lbl_pinCS2m.AutoSize = True
        Me.lbl_pinCS2m.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pinCS2m.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pinCS2m.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_pinCS2m.Location = New System.Drawing.Point(142, 351)
        Me.lbl_pinCS2m.Name = "lbl_pinCS2m"
        Me.lbl_pinCS2m.Size = New System.Drawing.Size(30, 14)
        Me.lbl_pinCS2m.TabIndex = 151
        Me.lbl_pinCS2m.Text = "CS2-"
        '
        'pin_VS2
        '
        Me.pin_VS2.BackColor = System.Drawing.Color.Black
        Me.pin_VS2.Location = New System.Drawing.Point(169, 205)
        Me.pin_VS2.Name = "pin_VS2"
        Me.pin_VS2.Size = New System.Drawing.Size(20, 10)
        Me.pin_VS2.TabIndex = 158
        '
        'pin_VS1
        '
        Me.pin_VS1.BackColor = System.Drawing.Color.Black
        Me.pin_VS1.Location = New System.Drawing.Point(169, 227)
        Me.pin_VS1.Name = "pin_VS1"
        Me.pin_VS1.Size = New System.Drawing.Size(20, 10)
        Me.pin_VS1.TabIndex = 158
        '
        'pin_CS2p
        '
        Me.pin_CS2p.BackColor = System.Drawing.Color.Black
        Me.pin_CS2p.Location = New System.Drawing.Point(169, 320)
        Me.pin_CS2p.Name = "pin_CS2p"
        Me.pin_CS2p.Size = New System.Drawing.Size(20, 10)
        Me.pin_CS2p.TabIndex = 158
        '
        'pin_CS2m
        '
        Me.pin_CS2m.BackColor = System.Drawing.Color.Black
        Me.pin_CS2m.Location = New System.Drawing.Point(169, 342)
        Me.pin_CS2m.Name = "pin_CS2m"
        Me.pin_CS2m.Size = New System.Drawing.Size(20, 10)
        Me.pin_CS2m.TabIndex = 158
        '
        'pin_GATE
        '
        Me.pin_GATE.BackColor = System.Drawing.Color.Black
        Me.pin_GATE.Location = New System.Drawing.Point(902, 106)
        Me.pin_GATE.Name = "pin_GATE"
        Me.pin_GATE.Size = New System.Drawing.Size(10, 20)
        Me.pin_GATE.TabIndex = 159
        '
        'btn_frm_OrFET_exit
        '
        Me.btn_frm_OrFET_exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_frm_OrFET_exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_frm_OrFET_exit.FlatAppearance.BorderSize = 0
        Me.btn_frm_OrFET_exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_frm_OrFET_exit.ForeColor = System.Drawing.Color.Black
        Me.btn_frm_OrFET_exit.HoverBackColor = System.Drawing.Color.DarkRed
        Me.btn_frm_OrFET_exit.HoverTextColor = System.Drawing.Color.White
        Me.btn_frm_OrFET_exit.Location = New System.Drawing.Point(975, 0)
        Me.btn_frm_OrFET_exit.Name = "btn_frm_OrFET_exit"
        Me.btn_frm_OrFET_exit.OriginalBackColor = System.Drawing.Color.Transparent
        Me.btn_frm_OrFET_exit.OriginalTextColor = System.Drawing.Color.Black
        Me.btn_frm_OrFET_exit.Size = New System.Drawing.Size(25, 25)
        Me.btn_frm_OrFET_exit.TabIndex = 162
        Me.btn_frm_OrFET_exit.Text = "X"
        Me.btn_frm_OrFET_exit.UseVisualStyleBackColor = False
        '
        'bx_OrFETEnableDebounce
        '
        Me.bx_OrFETEnableDebounce.AutoSize = True
        Me.bx_OrFETEnableDebounce.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_OrFETEnableDebounce.BackColor = System.Drawing.Color.Transparent
        Me.bx_OrFETEnableDebounce.Dropdowns = 1
        Me.bx_OrFETEnableDebounce.ForeColor = System.Drawing.Color.White
        Me.bx_OrFETEnableDebounce.Labels = 1
        Me.bx_OrFETEnableDebounce.Location = New System.Drawing.Point(273, 59)
        Me.bx_OrFETEnableDebounce.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_OrFETEnableDebounce.Name = "bx_OrFETEnableDebounce"
        Me.bx_OrFETEnableDebounce.setDropdowns = Nothing
        Me.bx_OrFETEnableDebounce.setTexts = New String() {"Delay"}
        Me.bx_OrFETEnableDebounce.Size = New System.Drawing.Size(100, 54)
        Me.bx_OrFETEnableDebounce.TabIndex = 91
        '
        'cmp_OrFETEnableThreshold
        '
        Me.cmp_OrFETEnableThreshold.AutoSize = True
        Me.cmp_OrFETEnableThreshold.BackColor = System.Drawing.Color.Transparent
        Me.cmp_OrFETEnableThreshold.isFlipped = True
        Me.cmp_OrFETEnableThreshold.Location = New System.Drawing.Point(89, 39)
        Me.cmp_OrFETEnableThreshold.Name = "cmp_OrFETEnableThreshold"
        Me.cmp_OrFETEnableThreshold.setConstant = ""
        Me.cmp_OrFETEnableThreshold.setDropdowns = New String() {"-384mV", "-192mV", "-96mV", "0mV"}
        Me.cmp_OrFETEnableThreshold.setText = "OrFET Enable Threshold"
        Me.cmp_OrFETEnableThreshold.Size = New System.Drawing.Size(184, 72)
        Me.cmp_OrFETEnableThreshold.TabIndex = 93
        '
        'cmp_ReverseVoltageThreshold
        '
        Me.cmp_ReverseVoltageThreshold.AutoSize = True
        Me.cmp_ReverseVoltageThreshold.BackColor = System.Drawing.Color.Transparent
        Me.cmp_ReverseVoltageThreshold.isFlipped = True
        Me.cmp_ReverseVoltageThreshold.Location = New System.Drawing.Point(89, 152)
        Me.cmp_ReverseVoltageThreshold.Name = "cmp_ReverseVoltageThreshold"
        Me.cmp_ReverseVoltageThreshold.setConstant = ""
        Me.cmp_ReverseVoltageThreshold.setDropdowns = New String() {"-3mV | -27A", "-6mV | -55A", "-9mV | -82A", "-12mV | -1.09A", "-15mV | -1.36A", "-18mV | -1.64A", "-21mV | -1.91A", "-24mV | -2.18A"}
        Me.cmp_ReverseVoltageThreshold.setText = "Reverse Voltage Threshold"
        Me.cmp_ReverseVoltageThreshold.Size = New System.Drawing.Size(184, 72)
        Me.cmp_ReverseVoltageThreshold.TabIndex = 94
        '
        'orgate_CS2DebounceCS2ReverseVoltageFlag
        '
        Me.orgate_CS2DebounceCS2ReverseVoltageFlag.AutoSize = True
        Me.orgate_CS2DebounceCS2ReverseVoltageFlag.BackColor = System.Drawing.Color.Transparent
        Me.orgate_CS2DebounceCS2ReverseVoltageFlag.BackgroundImage = CType(resources.GetObject("orgate_CS2DebounceCS2ReverseVoltageFlag.BackgroundImage"), System.Drawing.Image)
        Me.orgate_CS2DebounceCS2ReverseVoltageFlag.Location = New System.Drawing.Point(539, 192)
        Me.orgate_CS2DebounceCS2ReverseVoltageFlag.Name = "orgate_CS2DebounceCS2ReverseVoltageFlag"
        Me.orgate_CS2DebounceCS2ReverseVoltageFlag.numberOfInputs = 2
        Me.orgate_CS2DebounceCS2ReverseVoltageFlag.Size = New System.Drawing.Size(47, 20)
        Me.orgate_CS2DebounceCS2ReverseVoltageFlag.TabIndex = 97
        Me.orgate_CS2DebounceCS2ReverseVoltageFlag.TabStop = False
        '
        'sw_FastOrFETEnable
        '
        Me.sw_FastOrFETEnable.BackColor = System.Drawing.Color.Transparent
        Me.sw_FastOrFETEnable.BackgroundImage = CType(resources.GetObject("sw_FastOrFETEnable.BackgroundImage"), System.Drawing.Image)
        Me.sw_FastOrFETEnable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sw_FastOrFETEnable.isPermanentlyClosed = False
        Me.sw_FastOrFETEnable.Location = New System.Drawing.Point(439, 184)
        Me.sw_FastOrFETEnable.Name = "sw_FastOrFETEnable"
        Me.sw_FastOrFETEnable.setRotation = 0
        Me.sw_FastOrFETEnable.Size = New System.Drawing.Size(38, 16)
        Me.sw_FastOrFETEnable.TabIndex = 98
        Me.sw_FastOrFETEnable.TabStop = False
        '
        'bx_CS2ReverseVoltageFlagTimingAction
        '
        Me.bx_CS2ReverseVoltageFlagTimingAction.AutoSize = True
        Me.bx_CS2ReverseVoltageFlagTimingAction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_CS2ReverseVoltageFlagTimingAction.BackColor = System.Drawing.Color.Transparent
        Me.bx_CS2ReverseVoltageFlagTimingAction.Dropdowns = 0
        Me.bx_CS2ReverseVoltageFlagTimingAction.ForeColor = System.Drawing.Color.White
        Me.bx_CS2ReverseVoltageFlagTimingAction.Labels = 3
        Me.bx_CS2ReverseVoltageFlagTimingAction.Location = New System.Drawing.Point(403, 262)
        Me.bx_CS2ReverseVoltageFlagTimingAction.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_CS2ReverseVoltageFlagTimingAction.Name = "bx_CS2ReverseVoltageFlagTimingAction"
        Me.bx_CS2ReverseVoltageFlagTimingAction.setDropdowns = Nothing
        Me.bx_CS2ReverseVoltageFlagTimingAction.setPopupDropdowns = New String() {" After 10ms debounce, Immediately", resources.GetString("bx_CS2ReverseVoltageFlagTimingAction.setPopupDropdowns")}
        Me.bx_CS2ReverseVoltageFlagTimingAction.setPopupTexts = New String() {"Timing", "Action"}
        Me.bx_CS2ReverseVoltageFlagTimingAction.setTexts = New String() {"CS2 Reverse Volt. Flag", "Timing", "Action"}
        Me.bx_CS2ReverseVoltageFlagTimingAction.Size = New System.Drawing.Size(125, 64)
        Me.bx_CS2ReverseVoltageFlagTimingAction.TabIndex = 99
        '
        'sw_OrFETGateEnable
        '
        Me.sw_OrFETGateEnable.BackColor = System.Drawing.Color.Transparent
        Me.sw_OrFETGateEnable.BackgroundImage = CType(resources.GetObject("sw_OrFETGateEnable.BackgroundImage"), System.Drawing.Image)
        Me.sw_OrFETGateEnable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sw_OrFETGateEnable.isPermanentlyClosed = False
        Me.sw_OrFETGateEnable.Location = New System.Drawing.Point(653, 69)
        Me.sw_OrFETGateEnable.Name = "sw_OrFETGateEnable"
        Me.sw_OrFETGateEnable.setRotation = 0
        Me.sw_OrFETGateEnable.Size = New System.Drawing.Size(38, 16)
        Me.sw_OrFETGateEnable.TabIndex = 100
        Me.sw_OrFETGateEnable.TabStop = False
        '
        'sw_GatePolarity
        '
        Me.sw_GatePolarity.BackColor = System.Drawing.Color.Transparent
        Me.sw_GatePolarity.BackgroundImage = CType(resources.GetObject("sw_GatePolarity.BackgroundImage"), System.Drawing.Image)
        Me.sw_GatePolarity.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sw_GatePolarity.enableHover = True
        Me.sw_GatePolarity.Location = New System.Drawing.Point(714, 47)
        Me.sw_GatePolarity.Name = "sw_GatePolarity"
        Me.sw_GatePolarity.setRotation = 2
        Me.sw_GatePolarity.Size = New System.Drawing.Size(32, 37)
        Me.sw_GatePolarity.TabIndex = 101
        Me.sw_GatePolarity.TabStop = False
        '
        'bx_OrFETFastDebounce
        '
        Me.bx_OrFETFastDebounce.AutoSize = True
        Me.bx_OrFETFastDebounce.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_OrFETFastDebounce.BackColor = System.Drawing.Color.Transparent
        Me.bx_OrFETFastDebounce.Dropdowns = 1
        Me.bx_OrFETFastDebounce.ForeColor = System.Drawing.Color.White
        Me.bx_OrFETFastDebounce.Labels = 1
        Me.bx_OrFETFastDebounce.Location = New System.Drawing.Point(273, 170)
        Me.bx_OrFETFastDebounce.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_OrFETFastDebounce.Name = "bx_OrFETFastDebounce"
        Me.bx_OrFETFastDebounce.setDropdowns = Nothing
        Me.bx_OrFETFastDebounce.setTexts = New String() {"Debounce"}
        Me.bx_OrFETFastDebounce.Size = New System.Drawing.Size(100, 54)
        Me.bx_OrFETFastDebounce.TabIndex = 92
        '
        'opamp_VS1pVS2m
        '
        Me.opamp_VS1pVS2m.AutoSize = True
        Me.opamp_VS1pVS2m.BackColor = System.Drawing.Color.Transparent
        Me.opamp_VS1pVS2m.isFlipped = False
        Me.opamp_VS1pVS2m.Location = New System.Drawing.Point(-109, 54)
        Me.opamp_VS1pVS2m.Name = "opamp_VS1pVS2m"
        Me.opamp_VS1pVS2m.setConstant = " "
        Me.opamp_VS1pVS2m.setDropdowns = Nothing
        Me.opamp_VS1pVS2m.setText = " "
        Me.opamp_VS1pVS2m.Size = New System.Drawing.Size(189, 75)
        Me.opamp_VS1pVS2m.TabIndex = 147
        '
        'opamp_CS2pCS2m
        '
        Me.opamp_CS2pCS2m.AutoSize = True
        Me.opamp_CS2pCS2m.BackColor = System.Drawing.Color.Transparent
        Me.opamp_CS2pCS2m.isFlipped = False
        Me.opamp_CS2pCS2m.Location = New System.Drawing.Point(-109, 168)
        Me.opamp_CS2pCS2m.Name = "opamp_CS2pCS2m"
        Me.opamp_CS2pCS2m.setConstant = " "
        Me.opamp_CS2pCS2m.setDropdowns = Nothing
        Me.opamp_CS2pCS2m.setText = " "
        Me.opamp_CS2pCS2m.Size = New System.Drawing.Size(189, 75)
        Me.opamp_CS2pCS2m.TabIndex = 146
        '
        'rndpnl_OrFET
        '
        Me.rndpnl_OrFET.BackColor = System.Drawing.Color.White
        Me.rndpnl_OrFET.BackgroundImage = CType(resources.GetObject("rndpnl_OrFET.BackgroundImage"), System.Drawing.Image)
        Me.rndpnl_OrFET.Color = System.Drawing.Color.LightGray
        Me.rndpnl_OrFET.Controls.Add(Me.opamp_CS2pCS2m)
        Me.rndpnl_OrFET.Controls.Add(Me.opamp_VS1pVS2m)
        Me.rndpnl_OrFET.Controls.Add(Me.bx_OrFETFastDebounce)
        Me.rndpnl_OrFET.Controls.Add(Me.sw_GatePolarity)
        Me.rndpnl_OrFET.Controls.Add(Me.sw_OrFETGateEnable)
        Me.rndpnl_OrFET.Controls.Add(Me.bx_CS2ReverseVoltageFlagTimingAction)
        Me.rndpnl_OrFET.Controls.Add(Me.sw_FastOrFETEnable)
        Me.rndpnl_OrFET.Controls.Add(Me.orgate_CS2DebounceCS2ReverseVoltageFlag)
        Me.rndpnl_OrFET.Controls.Add(Me.ShapeContainer1)
        Me.rndpnl_OrFET.Controls.Add(Me.cmp_ReverseVoltageThreshold)
        Me.rndpnl_OrFET.Controls.Add(Me.cmp_OrFETEnableThreshold)
        Me.rndpnl_OrFET.Controls.Add(Me.bx_OrFETEnableDebounce)
        Me.rndpnl_OrFET.EdgeSize = 20
        Me.rndpnl_OrFET.Location = New System.Drawing.Point(178, 122)
        Me.rndpnl_OrFET.Name = "rndpnl_OrFET"
        Me.rndpnl_OrFET.OffsetX = 0.0R
        Me.rndpnl_OrFET.OffsetY = 0.0R
        Me.rndpnl_OrFET.OverlayImage = CType(resources.GetObject("rndpnl_OrFET.OverlayImage"), System.Drawing.Image)
        Me.rndpnl_OrFET.Size = New System.Drawing.Size(790, 372)
        Me.rndpnl_OrFET.TabIndex = 0
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.lneshp_cmp_cmp_OrFETEnableThreshold_input, Me.lneshp_cmp_ReverseVoltageThreshold_input, Me.lneshp_cmp_cmp_OrFETEnableThreshold, Me.lneshp_cmp_ReverseVoltageThreshold})
        Me.ShapeContainer1.Size = New System.Drawing.Size(790, 372)
        Me.ShapeContainer1.TabIndex = 163
        Me.ShapeContainer1.TabStop = False
        '
        'lneshp_cmp_ReverseVoltageThreshold
        '
        Me.lneshp_cmp_ReverseVoltageThreshold.Enabled = False
        Me.lneshp_cmp_ReverseVoltageThreshold.Name = "lneshp_cmp_ReverseVoltageThreshold"
        Me.lneshp_cmp_ReverseVoltageThreshold.X1 = 193
        Me.lneshp_cmp_ReverseVoltageThreshold.X2 = 193
        Me.lneshp_cmp_ReverseVoltageThreshold.Y1 = 205
        Me.lneshp_cmp_ReverseVoltageThreshold.Y2 = 209
        '
        'lneshp_cmp_cmp_OrFETEnableThreshold
        '
        Me.lneshp_cmp_cmp_OrFETEnableThreshold.Enabled = False
        Me.lneshp_cmp_cmp_OrFETEnableThreshold.Name = "lneshp_cmp_cmp_OrFETEnableThreshold"
        Me.lneshp_cmp_cmp_OrFETEnableThreshold.X1 = 193
        Me.lneshp_cmp_cmp_OrFETEnableThreshold.X2 = 193
        Me.lneshp_cmp_cmp_OrFETEnableThreshold.Y1 = 92
        Me.lneshp_cmp_cmp_OrFETEnableThreshold.Y2 = 95
        '
        'lneshp_cmp_ReverseVoltageThreshold_input
        '
        Me.lneshp_cmp_ReverseVoltageThreshold_input.Enabled = False
        Me.lneshp_cmp_ReverseVoltageThreshold_input.Name = "lneshp_cmp_ReverseVoltageThreshold_input"
        Me.lneshp_cmp_ReverseVoltageThreshold_input.X1 = 214
        Me.lneshp_cmp_ReverseVoltageThreshold_input.X2 = 224
        Me.lneshp_cmp_ReverseVoltageThreshold_input.Y1 = 186
        Me.lneshp_cmp_ReverseVoltageThreshold_input.Y2 = 186
        '
        'lneshp_cmp_cmp_OrFETEnableThreshold_input
        '
        Me.lneshp_cmp_cmp_OrFETEnableThreshold_input.Enabled = False
        Me.lneshp_cmp_cmp_OrFETEnableThreshold_input.Name = "lneshp_cmp_cmp_OrFETEnableThreshold_input"
        Me.lneshp_cmp_cmp_OrFETEnableThreshold_input.X1 = 214
        Me.lneshp_cmp_cmp_OrFETEnableThreshold_input.X2 = 224
        Me.lneshp_cmp_cmp_OrFETEnableThreshold_input.Y1 = 72
        Me.lneshp_cmp_cmp_OrFETEnableThreshold_input.Y2 = 72
        '
        'frm_OrFET
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.btn_frm_OrFET_exit)
        Me.Controls.Add(Me.pin_GATE)
        Me.Controls.Add(Me.pin_CS2m)
        Me.Controls.Add(Me.pin_CS2p)
        Me.Controls.Add(Me.pin_VS1)
        Me.Controls.Add(Me.pin_VS2)
        Me.Controls.Add(Me.rndpnl_OrFET)
        Me.Controls.Add(Me.lbl_pinCS2m)
        Me.Controls.Add(Me.lbl_pinCS2p)
        Me.Controls.Add(Me.lbl_pinVS1)
        Me.Controls.Add(Me.lbl_pinVS2)
        Me.Controls.Add(Me.lbl_pinGATE)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_OrFET"
        Me.Text = "frm_OrFET"
        Me.rndpnl_OrFET.ResumeLayout(False)
        Me.rndpnl_OrFET.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_pinGATE As System.Windows.Forms.Label
    Friend WithEvents lbl_pinVS2 As System.Windows.Forms.Label
    Friend WithEvents lbl_pinVS1 As System.Windows.Forms.Label
    Friend WithEvents lbl_pinCS2p As System.Windows.Forms.Label
    Friend WithEvents lbl_pinCS2m As System.Windows.Forms.Label
    Friend WithEvents pin_VS2 As System.Windows.Forms.Panel
    Friend WithEvents pin_VS1 As System.Windows.Forms.Panel
    Friend WithEvents pin_CS2p As System.Windows.Forms.Panel
    Friend WithEvents pin_CS2m As System.Windows.Forms.Panel
    Friend WithEvents pin_GATE As System.Windows.Forms.Panel
    Friend WithEvents btn_frm_OrFET_exit As BELNEVIO.exit_button
    Friend WithEvents bx_OrFETEnableDebounce As BELNEVIO.Box
    Friend WithEvents cmp_OrFETEnableThreshold As BELNEVIO.opamp_input
    Friend WithEvents cmp_ReverseVoltageThreshold As BELNEVIO.opamp_input
    Friend WithEvents orgate_CS2DebounceCS2ReverseVoltageFlag As BELNEVIO.Or_Gate
    Friend WithEvents sw_FastOrFETEnable As BELNEVIO.switch
    Friend WithEvents bx_CS2ReverseVoltageFlagTimingAction As BELNEVIO.box_clickable
    Friend WithEvents sw_OrFETGateEnable As BELNEVIO.switch
    Friend WithEvents sw_GatePolarity As BELNEVIO.switch_3pin
    Friend WithEvents bx_OrFETFastDebounce As BELNEVIO.Box
    Friend WithEvents opamp_VS1pVS2m As BELNEVIO.opamp_input
    Friend WithEvents opamp_CS2pCS2m As BELNEVIO.opamp_input
    Friend WithEvents rndpnl_OrFET As BELNEVIO.rounded_panel
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents lneshp_cmp_ReverseVoltageThreshold As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lneshp_cmp_cmp_OrFETEnableThreshold As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lneshp_cmp_cmp_OrFETEnableThreshold_input As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lneshp_cmp_ReverseVoltageThreshold_input As Microsoft.VisualBasic.PowerPacks.LineShape
End Class

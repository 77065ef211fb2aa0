Imports BELNEVIO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_General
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_General))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.pin_PSOn = New System.Windows.Forms.Panel()
        Me.lbl_pin_PSOn = New System.Windows.Forms.Label()
        Me.lbl_pin_RTD = New System.Windows.Forms.Label()
        Me.rndpnl_Temperature = New BELNEVIO.rounded_panel()
        Me.cmp_OTPThreshold = New BELNEVIO.opamp_input()
        Me.lbl_TempVal = New System.Windows.Forms.Label()
        Me.bx_OTPFlagTimingAction = New BELNEVIO.box_clickable()
        Me.trmckt_RTD = New BELNEVIO.trim_circuit_noAmp()
        Me.rndpnl_PSOn = New BELNEVIO.rounded_panel()
        Me.bx_PSOnDelay = New BELNEVIO.Box()
        Me.bx_HardwarePSOn = New BELNEVIO.Box()
        Me.orgate_HardwarePSOnSoftwarePSOn = New BELNEVIO.Or_Gate()
        Me.bx_SoftwarePSOn = New BELNEVIO.Box()
        Me.sw_PSonType = New BELNEVIO.switch_5pin()
        Me.sw_PSOnSWS = New BELNEVIO.switch()
        Me.sw_PSOnPolarity = New BELNEVIO.switch_3pin()
        Me.bx_PSOn = New BELNEVIO.Box()
        Me.btn_frm_General_exit = New BELNEVIO.exit_button()
        Me.rndpnl_PGOODSettings = New BELNEVIO.rounded_panel()
        Me.btn_PGOODSettings = New BELNEVIO.button1055()
        Me.rndpnl_SoftStartSoftStopVSBalance = New BELNEVIO.rounded_panel()
        Me.lbl_FeedforwardInfo = New System.Windows.Forms.Label()
        Me.lbl_HFADC = New System.Windows.Forms.Label()
        Me.lbl_SRSoftStartWarning = New System.Windows.Forms.Label()
        Me.multichbx_SoftStart1 = New BELNEVIO.multipleCheckboxes()
        Me.multichbx_SoftStart2 = New BELNEVIO.multipleCheckboxes()
        Me.multcmbx_General = New BELNEVIO.MultipleComboboxes()
        Me.pin_RTD = New System.Windows.Forms.Panel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.rndpnl_Temperature.SuspendLayout()
        Me.rndpnl_PSOn.SuspendLayout()
        Me.rndpnl_PGOODSettings.SuspendLayout()
        Me.rndpnl_SoftStartSoftStopVSBalance.SuspendLayout()
        Me.SuspendLayout()
        '
        'pin_PSOn
        '
        Me.pin_PSOn.BackColor = System.Drawing.Color.Black
        Me.pin_PSOn.Location = New System.Drawing.Point(70, 72)
        Me.pin_PSOn.Name = "pin_PSOn"
        Me.pin_PSOn.Size = New System.Drawing.Size(20, 10)
        Me.pin_PSOn.TabIndex = 24
        '
        'lbl_pin_PSOn
        '
        Me.lbl_pin_PSOn.AutoSize = True
        Me.lbl_pin_PSOn.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pin_PSOn.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pin_PSOn.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_pin_PSOn.Location = New System.Drawing.Point(38, 69)
        Me.lbl_pin_PSOn.Name = "lbl_pin_PSOn"
        Me.lbl_pin_PSOn.Size = New System.Drawing.Size(35, 14)
        Me.lbl_pin_PSOn.TabIndex = 25
        Me.lbl_pin_PSOn.Text = "PSOn"
        '
        'lbl_pin_RTD
        '
        Me.lbl_pin_RTD.AutoSize = True
        Me.lbl_pin_RTD.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pin_RTD.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pin_RTD.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_pin_RTD.Location = New System.Drawing.Point(44, 433)
        Me.lbl_pin_RTD.Name = "lbl_pin_RTD"
        Me.lbl_pin_RTD.Size = New System.Drawing.Size(27, 14)
        Me.lbl_pin_RTD.TabIndex = 26
        Me.lbl_pin_RTD.Text = "RTD"
        '
        'rndpnl_Temperature
        '
        Me.rndpnl_Temperature.BackColor = System.Drawing.Color.White
        Me.rndpnl_Temperature.BackgroundImage = CType(resources.GetObject("rndpnl_Temperature.BackgroundImage"), System.Drawing.Image)
        Me.rndpnl_Temperature.Color = System.Drawing.Color.LightGray
        Me.rndpnl_Temperature.Controls.Add(Me.ShapeContainer1)
        Me.rndpnl_Temperature.Controls.Add(Me.cmp_OTPThreshold)
        Me.rndpnl_Temperature.Controls.Add(Me.lbl_TempVal)
        Me.rndpnl_Temperature.Controls.Add(Me.bx_OTPFlagTimingAction)
        Me.rndpnl_Temperature.Controls.Add(Me.trmckt_RTD)
        Me.rndpnl_Temperature.EdgeSize = 20
        Me.rndpnl_Temperature.Location = New System.Drawing.Point(84, 348)
        Me.rndpnl_Temperature.Name = "rndpnl_Temperature"
        Me.rndpnl_Temperature.OffsetX = 0.0R
        Me.rndpnl_Temperature.OffsetY = 0.0R
        Me.rndpnl_Temperature.OverlayImage = CType(resources.GetObject("rndpnl_Temperature.OverlayImage"), System.Drawing.Image)
        Me.rndpnl_Temperature.Size = New System.Drawing.Size(843, 161)
        Me.rndpnl_Temperature.TabIndex = 21
        '
        'cmp_OTPThreshold
        '
        Me.cmp_OTPThreshold.AutoSize = True
        Me.cmp_OTPThreshold.BackColor = System.Drawing.Color.LightGray
        Me.cmp_OTPThreshold.isFlipped = False
        Me.cmp_OTPThreshold.Location = New System.Drawing.Point(510, 35)
        Me.cmp_OTPThreshold.Name = "cmp_OTPThreshold"
        Me.cmp_OTPThreshold.setConstant = ""
        Me.cmp_OTPThreshold.setDropdowns = New String(-1) {}
        Me.cmp_OTPThreshold.setText = "OTP Threshold"
        Me.cmp_OTPThreshold.Size = New System.Drawing.Size(189, 72)
        Me.cmp_OTPThreshold.TabIndex = 11
        '
        'lbl_TempVal
        '
        Me.lbl_TempVal.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TempVal.ForeColor = System.Drawing.Color.Black
        Me.lbl_TempVal.Location = New System.Drawing.Point(397, 86)
        Me.lbl_TempVal.Name = "lbl_TempVal"
        Me.lbl_TempVal.Size = New System.Drawing.Size(110, 15)
        Me.lbl_TempVal.TabIndex = 28
        Me.lbl_TempVal.Text = "0mV, 0°C"
        Me.lbl_TempVal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bx_OTPFlagTimingAction
        '
        Me.bx_OTPFlagTimingAction.AutoSize = True
        Me.bx_OTPFlagTimingAction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_OTPFlagTimingAction.BackColor = System.Drawing.Color.Transparent
        Me.bx_OTPFlagTimingAction.Dropdowns = 0
        Me.bx_OTPFlagTimingAction.ForeColor = System.Drawing.Color.White
        Me.bx_OTPFlagTimingAction.Labels = 3
        Me.bx_OTPFlagTimingAction.Location = New System.Drawing.Point(704, 43)
        Me.bx_OTPFlagTimingAction.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_OTPFlagTimingAction.Name = "bx_OTPFlagTimingAction"
        Me.bx_OTPFlagTimingAction.setDropdowns = Nothing
        Me.bx_OTPFlagTimingAction.setPopupDropdowns = New String() {"After 100ms Debounce,Immediately", resources.GetString("bx_OTPFlagTimingAction.setPopupDropdowns")}
        Me.bx_OTPFlagTimingAction.setPopupTexts = New String() {"Timing", "Action"}
        Me.bx_OTPFlagTimingAction.setTexts = New String() {"OTP", "Timing", "Action"}
        Me.bx_OTPFlagTimingAction.Size = New System.Drawing.Size(125, 64)
        Me.bx_OTPFlagTimingAction.TabIndex = 10
        '
        'trmckt_RTD
        '
        Me.trmckt_RTD.AutoSize = True
        Me.trmckt_RTD.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.trmckt_RTD.BackColor = System.Drawing.Color.Transparent
        Me.trmckt_RTD.BackgroundImage = CType(resources.GetObject("trmckt_RTD.BackgroundImage"), System.Drawing.Image)
        Me.trmckt_RTD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.trmckt_RTD.Location = New System.Drawing.Point(10, 29)
        Me.trmckt_RTD.Name = "trmckt_RTD"
        Me.trmckt_RTD.setDropdowns = New String() {"10 uA,20 uA,30 uA,40 uA", " ", " ", " "}
        Me.trmckt_RTD.setTexts = New String() {"Current = ", "Trim = ", "Offset Trim = ", "Gain Trim = "}
        Me.trmckt_RTD.Size = New System.Drawing.Size(509, 98)
        Me.trmckt_RTD.TabIndex = 13
        '
        'rndpnl_PSOn
        '
        Me.rndpnl_PSOn.BackColor = System.Drawing.Color.White
        Me.rndpnl_PSOn.BackgroundImage = CType(resources.GetObject("rndpnl_PSOn.BackgroundImage"), System.Drawing.Image)
        Me.rndpnl_PSOn.Color = System.Drawing.Color.LightGray
        Me.rndpnl_PSOn.Controls.Add(Me.bx_PSOnDelay)
        Me.rndpnl_PSOn.Controls.Add(Me.bx_HardwarePSOn)
        Me.rndpnl_PSOn.Controls.Add(Me.orgate_HardwarePSOnSoftwarePSOn)
        Me.rndpnl_PSOn.Controls.Add(Me.bx_SoftwarePSOn)
        Me.rndpnl_PSOn.Controls.Add(Me.sw_PSonType)
        Me.rndpnl_PSOn.Controls.Add(Me.sw_PSOnSWS)
        Me.rndpnl_PSOn.Controls.Add(Me.sw_PSOnPolarity)
        Me.rndpnl_PSOn.Controls.Add(Me.bx_PSOn)
        Me.rndpnl_PSOn.EdgeSize = 20
        Me.rndpnl_PSOn.Location = New System.Drawing.Point(84, 14)
        Me.rndpnl_PSOn.Name = "rndpnl_PSOn"
        Me.rndpnl_PSOn.OffsetX = 0.0R
        Me.rndpnl_PSOn.OffsetY = 0.0R
        Me.rndpnl_PSOn.OverlayImage = CType(resources.GetObject("rndpnl_PSOn.OverlayImage"), System.Drawing.Image)
        Me.rndpnl_PSOn.Size = New System.Drawing.Size(613, 161)
        Me.rndpnl_PSOn.TabIndex = 20
        '
        'bx_PSOnDelay
        '
        Me.bx_PSOnDelay.AutoSize = True
        Me.bx_PSOnDelay.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_PSOnDelay.BackColor = System.Drawing.Color.White
        Me.bx_PSOnDelay.Dropdowns = 1
        Me.bx_PSOnDelay.ForeColor = System.Drawing.Color.White
        Me.bx_PSOnDelay.Labels = 1
        Me.bx_PSOnDelay.Location = New System.Drawing.Point(371, 52)
        Me.bx_PSOnDelay.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_PSOnDelay.Name = "bx_PSOnDelay"
        Me.bx_PSOnDelay.setDropdowns = New String() {"0 s,0.5 s,1 s,2 s"}
        Me.bx_PSOnDelay.setTexts = New String() {"Delay"}
        Me.bx_PSOnDelay.Size = New System.Drawing.Size(100, 54)
        Me.bx_PSOnDelay.TabIndex = 4
        '
        'bx_HardwarePSOn
        '
        Me.bx_HardwarePSOn.AutoSize = True
        Me.bx_HardwarePSOn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_HardwarePSOn.BackColor = System.Drawing.Color.White
        Me.bx_HardwarePSOn.Dropdowns = 0
        Me.bx_HardwarePSOn.ForeColor = System.Drawing.Color.White
        Me.bx_HardwarePSOn.Labels = 2
        Me.bx_HardwarePSOn.Location = New System.Drawing.Point(103, 35)
        Me.bx_HardwarePSOn.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_HardwarePSOn.Name = "bx_HardwarePSOn"
        Me.bx_HardwarePSOn.setDropdowns = Nothing
        Me.bx_HardwarePSOn.setTexts = New String() {"Hardware ", "PSOn"}
        Me.bx_HardwarePSOn.Size = New System.Drawing.Size(100, 44)
        Me.bx_HardwarePSOn.TabIndex = 13
        '
        'orgate_HardwarePSOnSoftwarePSOn
        '
        Me.orgate_HardwarePSOnSoftwarePSOn.AutoSize = True
        Me.orgate_HardwarePSOnSoftwarePSOn.BackColor = System.Drawing.Color.Transparent
        Me.orgate_HardwarePSOnSoftwarePSOn.BackgroundImage = CType(resources.GetObject("orgate_HardwarePSOnSoftwarePSOn.BackgroundImage"), System.Drawing.Image)
        Me.orgate_HardwarePSOnSoftwarePSOn.Location = New System.Drawing.Point(228, 80)
        Me.orgate_HardwarePSOnSoftwarePSOn.Name = "orgate_HardwarePSOnSoftwarePSOn"
        Me.orgate_HardwarePSOnSoftwarePSOn.numberOfInputs = 2
        Me.orgate_HardwarePSOnSoftwarePSOn.Size = New System.Drawing.Size(47, 20)
        Me.orgate_HardwarePSOnSoftwarePSOn.TabIndex = 2
        Me.orgate_HardwarePSOnSoftwarePSOn.TabStop = False
        '
        'bx_SoftwarePSOn
        '
        Me.bx_SoftwarePSOn.AutoSize = True
        Me.bx_SoftwarePSOn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_SoftwarePSOn.BackColor = System.Drawing.Color.White
        Me.bx_SoftwarePSOn.Dropdowns = 0
        Me.bx_SoftwarePSOn.ForeColor = System.Drawing.Color.White
        Me.bx_SoftwarePSOn.Labels = 2
        Me.bx_SoftwarePSOn.Location = New System.Drawing.Point(17, 106)
        Me.bx_SoftwarePSOn.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_SoftwarePSOn.Name = "bx_SoftwarePSOn"
        Me.bx_SoftwarePSOn.setDropdowns = Nothing
        Me.bx_SoftwarePSOn.setTexts = New String() {"Software", "PSOn"}
        Me.bx_SoftwarePSOn.Size = New System.Drawing.Size(100, 44)
        Me.bx_SoftwarePSOn.TabIndex = 1
        '
        'sw_PSonType
        '
        Me.sw_PSonType.BackColor = System.Drawing.Color.Transparent
        Me.sw_PSonType.BackgroundImage = CType(resources.GetObject("sw_PSonType.BackgroundImage"), System.Drawing.Image)
        Me.sw_PSonType.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sw_PSonType.Location = New System.Drawing.Point(293, 34)
        Me.sw_PSonType.Name = "sw_PSonType"
        Me.sw_PSonType.Size = New System.Drawing.Size(53, 80)
        Me.sw_PSonType.TabIndex = 5
        Me.sw_PSonType.TabStop = False
        '
        'sw_PSOnSWS
        '
        Me.sw_PSOnSWS.BackColor = System.Drawing.Color.Transparent
        Me.sw_PSOnSWS.BackgroundImage = CType(resources.GetObject("sw_PSOnSWS.BackgroundImage"), System.Drawing.Image)
        Me.sw_PSOnSWS.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sw_PSOnSWS.isPermanentlyClosed = False
        Me.sw_PSOnSWS.Location = New System.Drawing.Point(152, 117)
        Me.sw_PSOnSWS.Name = "sw_PSOnSWS"
        Me.sw_PSOnSWS.setRotation = 0
        Me.sw_PSOnSWS.Size = New System.Drawing.Size(38, 16)
        Me.sw_PSOnSWS.TabIndex = 3
        Me.sw_PSOnSWS.TabStop = False
        '
        'sw_PSOnPolarity
        '
        Me.sw_PSOnPolarity.BackColor = System.Drawing.Color.Transparent
        Me.sw_PSOnPolarity.BackgroundImage = CType(resources.GetObject("sw_PSOnPolarity.BackgroundImage"), System.Drawing.Image)
        Me.sw_PSOnPolarity.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sw_PSOnPolarity.enableHover = True
        Me.sw_PSOnPolarity.Location = New System.Drawing.Point(3, 43)
        Me.sw_PSOnPolarity.Name = "sw_PSOnPolarity"
        Me.sw_PSOnPolarity.setRotation = 0
        Me.sw_PSOnPolarity.Size = New System.Drawing.Size(32, 37)
        Me.sw_PSOnPolarity.TabIndex = 12
        Me.sw_PSOnPolarity.TabStop = False
        '
        'bx_PSOn
        '
        Me.bx_PSOn.AutoSize = True
        Me.bx_PSOn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_PSOn.BackColor = System.Drawing.Color.White
        Me.bx_PSOn.Dropdowns = 0
        Me.bx_PSOn.ForeColor = System.Drawing.Color.White
        Me.bx_PSOn.Labels = 1
        Me.bx_PSOn.Location = New System.Drawing.Point(500, 64)
        Me.bx_PSOn.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_PSOn.Name = "bx_PSOn"
        Me.bx_PSOn.setDropdowns = Nothing
        Me.bx_PSOn.setTexts = New String() {"PSOn"}
        Me.bx_PSOn.Size = New System.Drawing.Size(75, 24)
        Me.bx_PSOn.TabIndex = 14
        '
        'btn_frm_General_exit
        '
        Me.btn_frm_General_exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_frm_General_exit.FlatAppearance.BorderSize = 0
        Me.btn_frm_General_exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_frm_General_exit.ForeColor = System.Drawing.Color.Black
        Me.btn_frm_General_exit.HoverBackColor = System.Drawing.Color.DarkRed
        Me.btn_frm_General_exit.HoverTextColor = System.Drawing.Color.White
        Me.btn_frm_General_exit.Location = New System.Drawing.Point(975, 0)
        Me.btn_frm_General_exit.Name = "btn_frm_General_exit"
        Me.btn_frm_General_exit.OriginalBackColor = System.Drawing.Color.Transparent
        Me.btn_frm_General_exit.OriginalTextColor = System.Drawing.Color.Black
        Me.btn_frm_General_exit.Size = New System.Drawing.Size(25, 25)
        Me.btn_frm_General_exit.TabIndex = 15
        Me.btn_frm_General_exit.Text = "X"
        Me.btn_frm_General_exit.UseVisualStyleBackColor = False
        '
        'rndpnl_PGOODSettings
        '
        Me.rndpnl_PGOODSettings.BackColor = System.Drawing.Color.White
        Me.rndpnl_PGOODSettings.BackgroundImage = CType(resources.GetObject("rndpnl_PGOODSettings.BackgroundImage"), System.Drawing.Image)
        Me.rndpnl_PGOODSettings.Color = System.Drawing.Color.LightGray
        Me.rndpnl_PGOODSettings.Controls.Add(Me.btn_PGOODSettings)
        Me.rndpnl_PGOODSettings.EdgeSize = 20
        Me.rndpnl_PGOODSettings.Location = New System.Drawing.Point(703, 14)
        Me.rndpnl_PGOODSettings.Name = "rndpnl_PGOODSettings"
        Me.rndpnl_PGOODSettings.OffsetX = 0.0R
        Me.rndpnl_PGOODSettings.OffsetY = 0.0R
        Me.rndpnl_PGOODSettings.OverlayImage = CType(resources.GetObject("rndpnl_PGOODSettings.OverlayImage"), System.Drawing.Image)
        Me.rndpnl_PGOODSettings.Size = New System.Drawing.Size(224, 161)
        Me.rndpnl_PGOODSettings.TabIndex = 17
        '
        'btn_PGOODSettings
        '
        Me.btn_PGOODSettings.BackColor = System.Drawing.Color.Transparent
        Me.btn_PGOODSettings.BackgroundImage = CType(resources.GetObject("btn_PGOODSettings.BackgroundImage"), System.Drawing.Image)
        Me.btn_PGOODSettings.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_PGOODSettings.ForeColor = System.Drawing.Color.White
        Me.btn_PGOODSettings.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_PGOODSettings.Location = New System.Drawing.Point(72, 57)
        Me.btn_PGOODSettings.Name = "btn_PGOODSettings"
        Me.btn_PGOODSettings.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_PGOODSettings.Size = New System.Drawing.Size(80, 46)
        Me.btn_PGOODSettings.TabIndex = 10
        Me.btn_PGOODSettings.Text = "PGOOD Settings"
        '
        'rndpnl_SoftStartSoftStopVSBalance
        '
        Me.rndpnl_SoftStartSoftStopVSBalance.BackColor = System.Drawing.Color.White
        Me.rndpnl_SoftStartSoftStopVSBalance.BackgroundImage = CType(resources.GetObject("rndpnl_SoftStartSoftStopVSBalance.BackgroundImage"), System.Drawing.Image)
        Me.rndpnl_SoftStartSoftStopVSBalance.Color = System.Drawing.Color.LightGray
        Me.rndpnl_SoftStartSoftStopVSBalance.Controls.Add(Me.lbl_FeedforwardInfo)
        Me.rndpnl_SoftStartSoftStopVSBalance.Controls.Add(Me.lbl_HFADC)
        Me.rndpnl_SoftStartSoftStopVSBalance.Controls.Add(Me.lbl_SRSoftStartWarning)
        Me.rndpnl_SoftStartSoftStopVSBalance.Controls.Add(Me.multichbx_SoftStart1)
        Me.rndpnl_SoftStartSoftStopVSBalance.Controls.Add(Me.multichbx_SoftStart2)
        Me.rndpnl_SoftStartSoftStopVSBalance.Controls.Add(Me.multcmbx_General)
        Me.rndpnl_SoftStartSoftStopVSBalance.EdgeSize = 20
        Me.rndpnl_SoftStartSoftStopVSBalance.Location = New System.Drawing.Point(84, 181)
        Me.rndpnl_SoftStartSoftStopVSBalance.Name = "rndpnl_SoftStartSoftStopVSBalance"
        Me.rndpnl_SoftStartSoftStopVSBalance.OffsetX = 0.0R
        Me.rndpnl_SoftStartSoftStopVSBalance.OffsetY = 0.0R
        Me.rndpnl_SoftStartSoftStopVSBalance.OverlayImage = CType(resources.GetObject("rndpnl_SoftStartSoftStopVSBalance.OverlayImage"), System.Drawing.Image)
        Me.rndpnl_SoftStartSoftStopVSBalance.Size = New System.Drawing.Size(843, 161)
        Me.rndpnl_SoftStartSoftStopVSBalance.TabIndex = 18
        '
        'lbl_FeedforwardInfo
        '
        Me.lbl_FeedforwardInfo.AutoSize = True
        Me.lbl_FeedforwardInfo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_FeedforwardInfo.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FeedforwardInfo.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_FeedforwardInfo.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbl_FeedforwardInfo.Location = New System.Drawing.Point(353, 80)
        Me.lbl_FeedforwardInfo.Name = "lbl_FeedforwardInfo"
        Me.lbl_FeedforwardInfo.Size = New System.Drawing.Size(223, 14)
        Me.lbl_FeedforwardInfo.TabIndex = 11
        Me.lbl_FeedforwardInfo.Text = "Feed Foward = Disabled during Soft-Start"
        '
        'lbl_HFADC
        '
        Me.lbl_HFADC.AutoSize = True
        Me.lbl_HFADC.BackColor = System.Drawing.Color.Transparent
        Me.lbl_HFADC.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_HFADC.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_HFADC.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbl_HFADC.Location = New System.Drawing.Point(353, 99)
        Me.lbl_HFADC.Name = "lbl_HFADC"
        Me.lbl_HFADC.Size = New System.Drawing.Size(223, 14)
        Me.lbl_HFADC.TabIndex = 28
        Me.lbl_HFADC.Text = "Feed Foward = Disabled during Soft-Start"
        '
        'lbl_SRSoftStartWarning
        '
        Me.lbl_SRSoftStartWarning.AutoSize = True
        Me.lbl_SRSoftStartWarning.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SRSoftStartWarning.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SRSoftStartWarning.ForeColor = System.Drawing.Color.Red
        Me.lbl_SRSoftStartWarning.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbl_SRSoftStartWarning.Location = New System.Drawing.Point(18, 122)
        Me.lbl_SRSoftStartWarning.Name = "lbl_SRSoftStartWarning"
        Me.lbl_SRSoftStartWarning.Size = New System.Drawing.Size(309, 28)
        Me.lbl_SRSoftStartWarning.TabIndex = 10
        Me.lbl_SRSoftStartWarning.Text = "SR Soft Start only works when the falling edge of SR1 and " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SR2 is before the rising ed" & _
    "ge of SR1 and SR2 respectively"
        '
        'multichbx_SoftStart1
        '
        Me.multichbx_SoftStart1.AutoSize = True
        Me.multichbx_SoftStart1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.multichbx_SoftStart1.BackColor = System.Drawing.Color.LightGray
        Me.multichbx_SoftStart1.Location = New System.Drawing.Point(18, 14)
        Me.multichbx_SoftStart1.Name = "multichbx_SoftStart1"
        Me.multichbx_SoftStart1.setNumber = 5
        Me.multichbx_SoftStart1.setTexts = New String() {"Disable Light Load mode during SS", "Force Soft Start Filter", "SR Soft Start Always", "Blank SR During Soft Start", "Enable SR Soft Start"}
        Me.multichbx_SoftStart1.Size = New System.Drawing.Size(211, 101)
        Me.multichbx_SoftStart1.TabIndex = 7
        '
        'multichbx_SoftStart2
        '
        Me.multichbx_SoftStart2.AutoSize = True
        Me.multichbx_SoftStart2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.multichbx_SoftStart2.BackColor = System.Drawing.Color.LightGray
        Me.multichbx_SoftStart2.Location = New System.Drawing.Point(353, 14)
        Me.multichbx_SoftStart2.Name = "multichbx_SoftStart2"
        Me.multichbx_SoftStart2.setNumber = 3
        Me.multichbx_SoftStart2.setTexts = New String() {"Blank Vs Balance During Soft Start", "Soft Start from Pre-Charge", "Soft Transition"}
        Me.multichbx_SoftStart2.Size = New System.Drawing.Size(208, 61)
        Me.multichbx_SoftStart2.TabIndex = 8
        '
        'multcmbx_General
        '
        Me.multcmbx_General.AutoSize = True
        Me.multcmbx_General.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.multcmbx_General.BackColor = System.Drawing.Color.LightGray
        Me.multcmbx_General.Location = New System.Drawing.Point(685, 6)
        Me.multcmbx_General.Name = "multcmbx_General"
        Me.multcmbx_General.setAmount = 3
        Me.multcmbx_General.setDropdowns = New String() {"10.15808 ms,2.53952 ms,0.63488 ms,0.31744 ms", "5 ms,10 ms,15 ms,20 ms,40 ms,50 ms,80 ms,100 ms", "Always,Only During SS"}
        Me.multcmbx_General.setTexts = New String() {"Transition Speed", "Soft Start Ramp Rate", "SR Edges Crossing"}
        Me.multcmbx_General.Size = New System.Drawing.Size(118, 149)
        Me.multcmbx_General.TabIndex = 9
        '
        'pin_RTD
        '
        Me.pin_RTD.BackColor = System.Drawing.Color.Black
        Me.pin_RTD.Location = New System.Drawing.Point(70, 437)
        Me.pin_RTD.Name = "pin_RTD"
        Me.pin_RTD.Size = New System.Drawing.Size(20, 10)
        Me.pin_RTD.TabIndex = 27
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(843, 161)
        Me.ShapeContainer1.TabIndex = 28
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 509
        Me.LineShape1.X2 = 579
        Me.LineShape1.Y1 = 93
        Me.LineShape1.Y2 = 93
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 581
        Me.LineShape2.X2 = 650
        Me.LineShape2.Y1 = 86
        Me.LineShape2.Y2 = 86
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 694
        Me.LineShape3.X2 = 703
        Me.LineShape3.Y1 = 76
        Me.LineShape3.Y2 = 76
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 580
        Me.LineShape4.X2 = 580
        Me.LineShape4.Y1 = 86
        Me.LineShape4.Y2 = 93
        '
        'frm_General
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.pin_RTD)
        Me.Controls.Add(Me.lbl_pin_RTD)
        Me.Controls.Add(Me.lbl_pin_PSOn)
        Me.Controls.Add(Me.pin_PSOn)
        Me.Controls.Add(Me.rndpnl_Temperature)
        Me.Controls.Add(Me.rndpnl_PSOn)
        Me.Controls.Add(Me.btn_frm_General_exit)
        Me.Controls.Add(Me.rndpnl_PGOODSettings)
        Me.Controls.Add(Me.rndpnl_SoftStartSoftStopVSBalance)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Transparent
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_General"
        Me.Text = "frm_General"
        Me.rndpnl_Temperature.ResumeLayout(False)
        Me.rndpnl_Temperature.PerformLayout()
        Me.rndpnl_PSOn.ResumeLayout(False)
        Me.rndpnl_PSOn.PerformLayout()
        Me.rndpnl_PGOODSettings.ResumeLayout(False)
        Me.rndpnl_SoftStartSoftStopVSBalance.ResumeLayout(False)
        Me.rndpnl_SoftStartSoftStopVSBalance.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bx_SoftwarePSOn As BELNEVIO.Box
    Friend WithEvents orgate_HardwarePSOnSoftwarePSOn As BELNEVIO.Or_Gate
    Friend WithEvents sw_PSOnSWS As BELNEVIO.switch
    Friend WithEvents bx_PSOnDelay As BELNEVIO.Box
    Friend WithEvents sw_PSonType As BELNEVIO.switch_5pin
    Friend WithEvents multichbx_SoftStart1 As BELNEVIO.multipleCheckboxes
    Friend WithEvents multichbx_SoftStart2 As BELNEVIO.multipleCheckboxes
    Friend WithEvents multcmbx_General As BELNEVIO.MultipleComboboxes
    Friend WithEvents sw_PSOnPolarity As BELNEVIO.switch_3pin
    Friend WithEvents btn_frm_General_exit As BELNEVIO.exit_button
    Friend WithEvents rndpnl_PGOODSettings As BELNEVIO.rounded_panel
    Friend WithEvents rndpnl_SoftStartSoftStopVSBalance As BELNEVIO.rounded_panel
    Friend WithEvents bx_HardwarePSOn As BELNEVIO.Box
    Friend WithEvents bx_PSOn As BELNEVIO.Box
    Friend WithEvents rndpnl_PSOn As BELNEVIO.rounded_panel
    Friend WithEvents bx_OTPFlagTimingAction As BELNEVIO.box_clickable
    Friend WithEvents cmp_OTPThreshold As BELNEVIO.opamp_input
    Friend WithEvents rndpnl_Temperature As BELNEVIO.rounded_panel
    Friend WithEvents pin_PSOn As System.Windows.Forms.Panel
    Friend WithEvents lbl_pin_PSOn As System.Windows.Forms.Label
    Friend WithEvents lbl_pin_RTD As System.Windows.Forms.Label
    Friend WithEvents pin_RTD As System.Windows.Forms.Panel
    Friend WithEvents btn_PGOODSettings As BELNEVIO.button1055
    Friend WithEvents lbl_SRSoftStartWarning As System.Windows.Forms.Label
    Friend WithEvents lbl_FeedforwardInfo As System.Windows.Forms.Label
    Friend WithEvents trmckt_RTD As BELNEVIO.trim_circuit_noAmp
    Friend WithEvents lbl_TempVal As System.Windows.Forms.Label
    Friend WithEvents lbl_HFADC As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class

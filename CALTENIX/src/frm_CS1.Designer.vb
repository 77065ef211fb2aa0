<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CS1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CS1))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_pin_ACSNS = New System.Windows.Forms.Label()
        Me.lbl_pin_FLAGIN = New System.Windows.Forms.Label()
        Me.lbl_pin_CS1 = New System.Windows.Forms.Label()
        Me.pin_ACSNS = New System.Windows.Forms.Panel()
        Me.pin_FLAGIN = New System.Windows.Forms.Panel()
        Me.pin_CS1 = New System.Windows.Forms.Panel()
        Me.btn_exit_frm_CS1 = New BELNEVIO.exit_button()
        Me.btn_OpenAutoTrimCS1 = New BELNEVIO.button1055()
        Me.lbl_CS1Value = New System.Windows.Forms.Label()
        Me.pnl_AutoTrimCS1 = New PRIRORIO10xx_GUI.doubleBufferedPanel()
        Me.btn_pnl_AutoTrimCS1Exit = New BELNEVIO.exit_button()
        Me.grpbx_Step2 = New System.Windows.Forms.GroupBox()
        Me.lbl_AutoTrimCS1Progress = New System.Windows.Forms.Label()
        Me.btn_AutoTrimCS1 = New BELNEVIO.button1055()
        Me.lbl_Step2Instructions = New System.Windows.Forms.Label()
        Me.grpbx_Step1 = New System.Windows.Forms.GroupBox()
        Me.txtbx_InputCurrent = New PRIRORIO10xx_GUI.ValidatingTextBox()
        Me.lbl_Step1Instructions = New System.Windows.Forms.Label()
        Me.pnl_ACSNSPinHide = New System.Windows.Forms.Panel()
        Me.lbl_ACSNSValue = New System.Windows.Forms.Label()
        Me.gain_VSBGain = New BELNEVIO.opamp_gain()
        Me.gain_FFGain = New BELNEVIO.opamp_gain()
        Me.cmp_FastOCPLimit = New BELNEVIO.opamp_input()
        Me.shpcnt_cmp_FastOCPLimit = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.lneshp_cmp_FastOCPLimit_pos_input = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.bx_CS1FastDebounce = New BELNEVIO.Box()
        Me.bx_CS1FastTimeout = New BELNEVIO.Box()
        Me.sw_FFEnable = New BELNEVIO.switch()
        Me.cmp_OCPLimit = New BELNEVIO.opamp_input()
        Me.sw_VSBEnable = New BELNEVIO.switch()
        Me.shpcnt_cmp_OCPLimit = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.lneshp_cmp_OCPLimit_output = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lneshp_cmp_OCPLimit_pos_input = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.bx_VSBEdges = New BELNEVIO.Box()
        Me.bx_Blank800ns = New BELNEVIO.Box()
        Me.bx_Blank50to100 = New BELNEVIO.Box()
        Me.bx_ShutdownPWM = New BELNEVIO.Box()
        Me.bx_VoltSecondBalance = New BELNEVIO.Box()
        Me.sw_FlagInPolarity = New BELNEVIO.switch_3pin()
        Me.sw_CS1FastBypass = New BELNEVIO.switch_3pin()
        Me.sw_VSBBlanking = New BELNEVIO.switch_3pin()
        Me.sw_VSB2Enable = New BELNEVIO.switch_3pin()
        Me.bx_FLAGINFaultTimingAction = New BELNEVIO.box_clickable()
        Me.bx_CS1FastOCPFaultTimingAction = New BELNEVIO.box_clickable()
        Me.bx_CS1AccurateOCPFaultTimingAction = New BELNEVIO.box_clickable()
        Me.trimckt_ACSNS = New BELNEVIO.trim_circuit()
        Me.bx_CS1FastBlanking = New BELNEVIO.Box()
        Me.trimckt_CS1 = New BELNEVIO.trim_circuit()
        Me.bx_Feedforward = New BELNEVIO.Box()
        Me.rndpnl_CS1 = New BELNEVIO.rounded_panel()
        Me.lbl_FastOCPLimit = New System.Windows.Forms.Label()
        Me.pnl_FeedforwardHide = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnl_AutoTrimCS1.SuspendLayout()
        Me.grpbx_Step2.SuspendLayout()
        Me.grpbx_Step1.SuspendLayout()
        Me.rndpnl_CS1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'Timer3
        '
        Me.Timer3.Interval = 2000
        '
        'lbl_pin_ACSNS
        '
        Me.lbl_pin_ACSNS.AutoSize = True
        Me.lbl_pin_ACSNS.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pin_ACSNS.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pin_ACSNS.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_pin_ACSNS.Location = New System.Drawing.Point(87, 48)
        Me.lbl_pin_ACSNS.Name = "lbl_pin_ACSNS"
        Me.lbl_pin_ACSNS.Size = New System.Drawing.Size(41, 14)
        Me.lbl_pin_ACSNS.TabIndex = 113
        Me.lbl_pin_ACSNS.Text = "ACSNS"
        '
        'lbl_pin_FLAGIN
        '
        Me.lbl_pin_FLAGIN.AutoSize = True
        Me.lbl_pin_FLAGIN.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pin_FLAGIN.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pin_FLAGIN.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_pin_FLAGIN.Location = New System.Drawing.Point(84, 145)
        Me.lbl_pin_FLAGIN.Name = "lbl_pin_FLAGIN"
        Me.lbl_pin_FLAGIN.Size = New System.Drawing.Size(44, 14)
        Me.lbl_pin_FLAGIN.TabIndex = 114
        Me.lbl_pin_FLAGIN.Text = "FLAGIN"
        '
        'lbl_pin_CS1
        '
        Me.lbl_pin_CS1.AutoSize = True
        Me.lbl_pin_CS1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pin_CS1.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pin_CS1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_pin_CS1.Location = New System.Drawing.Point(102, 336)
        Me.lbl_pin_CS1.Name = "lbl_pin_CS1"
        Me.lbl_pin_CS1.Size = New System.Drawing.Size(26, 14)
        Me.lbl_pin_CS1.TabIndex = 115
        Me.lbl_pin_CS1.Text = "CS1"
        '
        'pin_ACSNS
        '
        Me.pin_ACSNS.BackColor = System.Drawing.Color.Black
        Me.pin_ACSNS.Location = New System.Drawing.Point(119, 63)
        Me.pin_ACSNS.Name = "pin_ACSNS"
        Me.pin_ACSNS.Size = New System.Drawing.Size(20, 10)
        Me.pin_ACSNS.TabIndex = 157
        '
        'pin_FLAGIN
        '
        Me.pin_FLAGIN.BackColor = System.Drawing.Color.Black
        Me.pin_FLAGIN.Location = New System.Drawing.Point(118, 160)
        Me.pin_FLAGIN.Name = "pin_FLAGIN"
        Me.pin_FLAGIN.Size = New System.Drawing.Size(20, 10)
        Me.pin_FLAGIN.TabIndex = 158
        '
        'pin_CS1
        '
        Me.pin_CS1.BackColor = System.Drawing.Color.Black
        Me.pin_CS1.Location = New System.Drawing.Point(118, 352)
        Me.pin_CS1.Name = "pin_CS1"
        Me.pin_CS1.Size = New System.Drawing.Size(20, 10)
        Me.pin_CS1.TabIndex = 158
        '
        'btn_exit_frm_CS1
        '
        Me.btn_exit_frm_CS1.BackColor = System.Drawing.Color.Transparent
        Me.btn_exit_frm_CS1.FlatAppearance.BorderSize = 0
        Me.btn_exit_frm_CS1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_exit_frm_CS1.ForeColor = System.Drawing.Color.Black
        Me.btn_exit_frm_CS1.HoverBackColor = System.Drawing.Color.DarkRed
        Me.btn_exit_frm_CS1.HoverTextColor = System.Drawing.Color.White
        Me.btn_exit_frm_CS1.Location = New System.Drawing.Point(975, 0)
        Me.btn_exit_frm_CS1.Name = "btn_exit_frm_CS1"
        Me.btn_exit_frm_CS1.OriginalBackColor = System.Drawing.Color.Transparent
        Me.btn_exit_frm_CS1.OriginalTextColor = System.Drawing.Color.Black
        Me.btn_exit_frm_CS1.Size = New System.Drawing.Size(25, 25)
        Me.btn_exit_frm_CS1.TabIndex = 160
        Me.btn_exit_frm_CS1.Text = "X"
        Me.btn_exit_frm_CS1.UseVisualStyleBackColor = False
        '
        'btn_OpenAutoTrimCS1
        '
        Me.btn_OpenAutoTrimCS1.BackColor = System.Drawing.Color.Transparent
        Me.btn_OpenAutoTrimCS1.BackgroundImage = CType(resources.GetObject("btn_OpenAutoTrimCS1.BackgroundImage"), System.Drawing.Image)
        Me.btn_OpenAutoTrimCS1.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_OpenAutoTrimCS1.ForeColor = System.Drawing.Color.White
        Me.btn_OpenAutoTrimCS1.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_OpenAutoTrimCS1.Location = New System.Drawing.Point(20, 449)
        Me.btn_OpenAutoTrimCS1.Name = "btn_OpenAutoTrimCS1"
        Me.btn_OpenAutoTrimCS1.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_OpenAutoTrimCS1.Size = New System.Drawing.Size(89, 45)
        Me.btn_OpenAutoTrimCS1.TabIndex = 176
        Me.btn_OpenAutoTrimCS1.Text = "Auto Trim"
        '
        'lbl_CS1Value
        '
        Me.lbl_CS1Value.AutoSize = True
        Me.lbl_CS1Value.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CS1Value.Location = New System.Drawing.Point(337, 361)
        Me.lbl_CS1Value.Name = "lbl_CS1Value"
        Me.lbl_CS1Value.Size = New System.Drawing.Size(24, 14)
        Me.lbl_CS1Value.TabIndex = 179
        Me.lbl_CS1Value.Text = "0 A"
        '
        'pnl_AutoTrimCS1
        '
        Me.pnl_AutoTrimCS1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_AutoTrimCS1.Controls.Add(Me.btn_pnl_AutoTrimCS1Exit)
        Me.pnl_AutoTrimCS1.Controls.Add(Me.grpbx_Step2)
        Me.pnl_AutoTrimCS1.Controls.Add(Me.grpbx_Step1)
        Me.pnl_AutoTrimCS1.Location = New System.Drawing.Point(773, 173)
        Me.pnl_AutoTrimCS1.Name = "pnl_AutoTrimCS1"
        Me.pnl_AutoTrimCS1.Size = New System.Drawing.Size(350, 270)
        Me.pnl_AutoTrimCS1.TabIndex = 184
        Me.pnl_AutoTrimCS1.Visible = False
        '
        'btn_pnl_AutoTrimCS1Exit
        '
        Me.btn_pnl_AutoTrimCS1Exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_pnl_AutoTrimCS1Exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_pnl_AutoTrimCS1Exit.FlatAppearance.BorderSize = 0
        Me.btn_pnl_AutoTrimCS1Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_pnl_AutoTrimCS1Exit.ForeColor = System.Drawing.Color.Black
        Me.btn_pnl_AutoTrimCS1Exit.HoverBackColor = System.Drawing.Color.DarkRed
        Me.btn_pnl_AutoTrimCS1Exit.HoverTextColor = System.Drawing.Color.White
        Me.btn_pnl_AutoTrimCS1Exit.Location = New System.Drawing.Point(325, 0)
        Me.btn_pnl_AutoTrimCS1Exit.Name = "btn_pnl_AutoTrimCS1Exit"
        Me.btn_pnl_AutoTrimCS1Exit.OriginalBackColor = System.Drawing.Color.Transparent
        Me.btn_pnl_AutoTrimCS1Exit.OriginalTextColor = System.Drawing.Color.Black
        Me.btn_pnl_AutoTrimCS1Exit.Size = New System.Drawing.Size(25, 25)
        Me.btn_pnl_AutoTrimCS1Exit.TabIndex = 184
        Me.btn_pnl_AutoTrimCS1Exit.Text = "X"
        Me.btn_pnl_AutoTrimCS1Exit.UseVisualStyleBackColor = False
        '
        'grpbx_Step2
        '
        Me.grpbx_Step2.Controls.Add(Me.lbl_AutoTrimCS1Progress)
        Me.grpbx_Step2.Controls.Add(Me.btn_AutoTrimCS1)
        Me.grpbx_Step2.Controls.Add(Me.lbl_Step2Instructions)
        Me.grpbx_Step2.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpbx_Step2.Location = New System.Drawing.Point(10, 135)
        Me.grpbx_Step2.Name = "grpbx_Step2"
        Me.grpbx_Step2.Size = New System.Drawing.Size(330, 100)
        Me.grpbx_Step2.TabIndex = 2
        Me.grpbx_Step2.TabStop = False
        Me.grpbx_Step2.Text = "Step 2"
        '
        'lbl_AutoTrimCS1Progress
        '
        Me.lbl_AutoTrimCS1Progress.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lbl_AutoTrimCS1Progress.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AutoTrimCS1Progress.Location = New System.Drawing.Point(3, 83)
        Me.lbl_AutoTrimCS1Progress.Name = "lbl_AutoTrimCS1Progress"
        Me.lbl_AutoTrimCS1Progress.Size = New System.Drawing.Size(324, 14)
        Me.lbl_AutoTrimCS1Progress.TabIndex = 174
        Me.lbl_AutoTrimCS1Progress.Text = "Auto Trim in progress..."
        Me.lbl_AutoTrimCS1Progress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_AutoTrimCS1Progress.Visible = False
        '
        'btn_AutoTrimCS1
        '
        Me.btn_AutoTrimCS1.BackColor = System.Drawing.Color.Transparent
        Me.btn_AutoTrimCS1.BackgroundImage = CType(resources.GetObject("btn_AutoTrimCS1.BackgroundImage"), System.Drawing.Image)
        Me.btn_AutoTrimCS1.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_AutoTrimCS1.ForeColor = System.Drawing.Color.White
        Me.btn_AutoTrimCS1.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_AutoTrimCS1.Location = New System.Drawing.Point(90, 50)
        Me.btn_AutoTrimCS1.Name = "btn_AutoTrimCS1"
        Me.btn_AutoTrimCS1.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_AutoTrimCS1.Size = New System.Drawing.Size(150, 25)
        Me.btn_AutoTrimCS1.TabIndex = 4
        Me.btn_AutoTrimCS1.Text = "Auto Trim CS1"
        '
        'lbl_Step2Instructions
        '
        Me.lbl_Step2Instructions.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Step2Instructions.Location = New System.Drawing.Point(15, 8)
        Me.lbl_Step2Instructions.Name = "lbl_Step2Instructions"
        Me.lbl_Step2Instructions.Size = New System.Drawing.Size(300, 50)
        Me.lbl_Step2Instructions.TabIndex = 2
        Me.lbl_Step2Instructions.Text = "Click ""Auto Trim CS1"""
        Me.lbl_Step2Instructions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpbx_Step1
        '
        Me.grpbx_Step1.Controls.Add(Me.txtbx_InputCurrent)
        Me.grpbx_Step1.Controls.Add(Me.lbl_Step1Instructions)
        Me.grpbx_Step1.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpbx_Step1.Location = New System.Drawing.Point(10, 30)
        Me.grpbx_Step1.Name = "grpbx_Step1"
        Me.grpbx_Step1.Size = New System.Drawing.Size(330, 100)
        Me.grpbx_Step1.TabIndex = 0
        Me.grpbx_Step1.TabStop = False
        Me.grpbx_Step1.Text = "Step 1"
        '
        'txtbx_InputCurrent
        '
        Me.txtbx_InputCurrent.Location = New System.Drawing.Point(119, 60)
        Me.txtbx_InputCurrent.MaxLength = 4
        Me.txtbx_InputCurrent.Name = "txtbx_InputCurrent"
        Me.txtbx_InputCurrent.Size = New System.Drawing.Size(100, 21)
        Me.txtbx_InputCurrent.TabIndex = 1
        '
        'lbl_Step1Instructions
        '
        Me.lbl_Step1Instructions.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Step1Instructions.Location = New System.Drawing.Point(19, 9)
        Me.lbl_Step1Instructions.Name = "lbl_Step1Instructions"
        Me.lbl_Step1Instructions.Size = New System.Drawing.Size(300, 50)
        Me.lbl_Step1Instructions.TabIndex = 0
        Me.lbl_Step1Instructions.Text = "Please enter the Input Current (A) displayed on the input voltage source."
        Me.lbl_Step1Instructions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_ACSNSPinHide
        '
        Me.pnl_ACSNSPinHide.BackColor = System.Drawing.Color.White
        Me.pnl_ACSNSPinHide.Location = New System.Drawing.Point(0, 0)
        Me.pnl_ACSNSPinHide.Name = "pnl_ACSNSPinHide"
        Me.pnl_ACSNSPinHide.Size = New System.Drawing.Size(129, 99)
        Me.pnl_ACSNSPinHide.TabIndex = 186
        '
        'lbl_ACSNSValue
        '
        Me.lbl_ACSNSValue.AutoSize = True
        Me.lbl_ACSNSValue.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ACSNSValue.Location = New System.Drawing.Point(341, 76)
        Me.lbl_ACSNSValue.Name = "lbl_ACSNSValue"
        Me.lbl_ACSNSValue.Size = New System.Drawing.Size(24, 14)
        Me.lbl_ACSNSValue.TabIndex = 187
        Me.lbl_ACSNSValue.Text = "0 A"
        '
        'gain_VSBGain
        '
        Me.gain_VSBGain.AutoSize = True
        Me.gain_VSBGain.BackColor = System.Drawing.Color.Transparent
        Me.gain_VSBGain.BackgroundImage = CType(resources.GetObject("gain_VSBGain.BackgroundImage"), System.Drawing.Image)
        Me.gain_VSBGain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gain_VSBGain.Location = New System.Drawing.Point(481, 393)
        Me.gain_VSBGain.Name = "gain_VSBGain"
        Me.gain_VSBGain.setGainValues = New String() {"1", "4", "16", "64"}
        Me.gain_VSBGain.Size = New System.Drawing.Size(142, 88)
        Me.gain_VSBGain.TabIndex = 135
        '
        'gain_FFGain
        '
        Me.gain_FFGain.AutoSize = True
        Me.gain_FFGain.BackColor = System.Drawing.Color.Transparent
        Me.gain_FFGain.BackgroundImage = CType(resources.GetObject("gain_FFGain.BackgroundImage"), System.Drawing.Image)
        Me.gain_FFGain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.gain_FFGain.Location = New System.Drawing.Point(371, 22)
        Me.gain_FFGain.Name = "gain_FFGain"
        Me.gain_FFGain.setGainValues = New String() {"1", "0.875", "0.75", "0.5"}
        Me.gain_FFGain.Size = New System.Drawing.Size(156, 86)
        Me.gain_FFGain.TabIndex = 119
        '
        'cmp_FastOCPLimit
        '
        Me.cmp_FastOCPLimit.AutoSize = True
        Me.cmp_FastOCPLimit.BackColor = System.Drawing.Color.Transparent
        Me.cmp_FastOCPLimit.isFlipped = True
        Me.cmp_FastOCPLimit.Location = New System.Drawing.Point(-95, 203)
        Me.cmp_FastOCPLimit.Name = "cmp_FastOCPLimit"
        Me.cmp_FastOCPLimit.setConstant = "12 A"
        Me.cmp_FastOCPLimit.setDropdowns = New String(-1) {}
        Me.cmp_FastOCPLimit.setText = "12 A"
        Me.cmp_FastOCPLimit.Size = New System.Drawing.Size(184, 72)
        Me.cmp_FastOCPLimit.TabIndex = 145
        '
        'shpcnt_cmp_FastOCPLimit
        '
        Me.shpcnt_cmp_FastOCPLimit.Location = New System.Drawing.Point(0, 0)
        Me.shpcnt_cmp_FastOCPLimit.Margin = New System.Windows.Forms.Padding(0)
        Me.shpcnt_cmp_FastOCPLimit.Name = "shpcnt_cmp_FastOCPLimit"
        Me.shpcnt_cmp_FastOCPLimit.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.lneshp_cmp_FastOCPLimit_pos_input})
        Me.shpcnt_cmp_FastOCPLimit.Size = New System.Drawing.Size(834, 469)
        Me.shpcnt_cmp_FastOCPLimit.TabIndex = 188
        Me.shpcnt_cmp_FastOCPLimit.TabStop = False
        '
        'lneshp_cmp_FastOCPLimit_pos_input
        '
        Me.lneshp_cmp_FastOCPLimit_pos_input.Name = "lneshp_cmp_FastOCPLimit_pos_input"
        Me.lneshp_cmp_FastOCPLimit_pos_input.X1 = 30
        Me.lneshp_cmp_FastOCPLimit_pos_input.X2 = 40
        Me.lneshp_cmp_FastOCPLimit_pos_input.Y1 = 238
        Me.lneshp_cmp_FastOCPLimit_pos_input.Y2 = 238
        '
        'bx_CS1FastDebounce
        '
        Me.bx_CS1FastDebounce.AutoSize = True
        Me.bx_CS1FastDebounce.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_CS1FastDebounce.BackColor = System.Drawing.Color.Transparent
        Me.bx_CS1FastDebounce.Dropdowns = 1
        Me.bx_CS1FastDebounce.ForeColor = System.Drawing.Color.White
        Me.bx_CS1FastDebounce.Labels = 1
        Me.bx_CS1FastDebounce.Location = New System.Drawing.Point(281, 196)
        Me.bx_CS1FastDebounce.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_CS1FastDebounce.Name = "bx_CS1FastDebounce"
        Me.bx_CS1FastDebounce.setDropdowns = New String() {" 0, 40, 80, 120"}
        Me.bx_CS1FastDebounce.setTexts = New String() {"Debounce (ns)"}
        Me.bx_CS1FastDebounce.Size = New System.Drawing.Size(100, 54)
        Me.bx_CS1FastDebounce.TabIndex = 124
        '
        'bx_CS1FastTimeout
        '
        Me.bx_CS1FastTimeout.AutoSize = True
        Me.bx_CS1FastTimeout.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_CS1FastTimeout.BackColor = System.Drawing.Color.Transparent
        Me.bx_CS1FastTimeout.Dropdowns = 1
        Me.bx_CS1FastTimeout.ForeColor = System.Drawing.Color.White
        Me.bx_CS1FastTimeout.Labels = 1
        Me.bx_CS1FastTimeout.Location = New System.Drawing.Point(406, 196)
        Me.bx_CS1FastTimeout.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_CS1FastTimeout.Name = "bx_CS1FastTimeout"
        Me.bx_CS1FastTimeout.setDropdowns = New String() {" 1, 62, 188, 440"}
        Me.bx_CS1FastTimeout.setTexts = New String() {"Timeout (Sw. Cyc)"}
        Me.bx_CS1FastTimeout.Size = New System.Drawing.Size(100, 54)
        Me.bx_CS1FastTimeout.TabIndex = 125
        '
        'sw_FFEnable
        '
        Me.sw_FFEnable.BackColor = System.Drawing.Color.Transparent
        Me.sw_FFEnable.BackgroundImage = CType(resources.GetObject("sw_FFEnable.BackgroundImage"), System.Drawing.Image)
        Me.sw_FFEnable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sw_FFEnable.isPermanentlyClosed = False
        Me.sw_FFEnable.Location = New System.Drawing.Point(458, 39)
        Me.sw_FFEnable.Name = "sw_FFEnable"
        Me.sw_FFEnable.setRotation = 0
        Me.sw_FFEnable.Size = New System.Drawing.Size(38, 16)
        Me.sw_FFEnable.TabIndex = 128
        Me.sw_FFEnable.TabStop = False
        '
        'cmp_OCPLimit
        '
        Me.cmp_OCPLimit.AutoSize = True
        Me.cmp_OCPLimit.BackColor = System.Drawing.Color.Transparent
        Me.cmp_OCPLimit.isFlipped = False
        Me.cmp_OCPLimit.Location = New System.Drawing.Point(326, 283)
        Me.cmp_OCPLimit.Name = "cmp_OCPLimit"
        Me.cmp_OCPLimit.setConstant = ""
        Me.cmp_OCPLimit.setDropdowns = New String() {"0.05 A", "0.49 A", "0.93 A", "1.37 A", "1.8 A", "2.24 A", "2.68 A", "3.12 A", "3.55 A", "3.99 A", "4.43 A", "4.87 A", "5.3 A", "5.74 A", "6.18 A", "6.62 A", "7.05 A", "7.49 A", "7.93 A", "8.37 A", "8.8 A", "9.24 A", "9.68 A", "10.12 A", "10.55 A", "10.99 A", "11.43 A", "11.87 A", "12.3 A", "12.74 A", "13.18 A", "13.62 A"}
        Me.cmp_OCPLimit.setText = "OCP Limit"
        Me.cmp_OCPLimit.Size = New System.Drawing.Size(189, 72)
        Me.cmp_OCPLimit.TabIndex = 153
        '
        'sw_VSBEnable
        '
        Me.sw_VSBEnable.BackColor = System.Drawing.Color.Transparent
        Me.sw_VSBEnable.BackgroundImage = CType(resources.GetObject("sw_VSBEnable.BackgroundImage"), System.Drawing.Image)
        Me.sw_VSBEnable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sw_VSBEnable.isPermanentlyClosed = False
        Me.sw_VSBEnable.Location = New System.Drawing.Point(156, 412)
        Me.sw_VSBEnable.Name = "sw_VSBEnable"
        Me.sw_VSBEnable.setRotation = 0
        Me.sw_VSBEnable.Size = New System.Drawing.Size(38, 16)
        Me.sw_VSBEnable.TabIndex = 129
        Me.sw_VSBEnable.TabStop = False
        '
        'shpcnt_cmp_OCPLimit
        '
        Me.shpcnt_cmp_OCPLimit.Location = New System.Drawing.Point(0, 0)
        Me.shpcnt_cmp_OCPLimit.Margin = New System.Windows.Forms.Padding(0)
        Me.shpcnt_cmp_OCPLimit.Name = "shpcnt_cmp_OCPLimit"
        Me.shpcnt_cmp_OCPLimit.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.lneshp_cmp_OCPLimit_output, Me.lneshp_cmp_OCPLimit_pos_input})
        Me.shpcnt_cmp_OCPLimit.Size = New System.Drawing.Size(834, 469)
        Me.shpcnt_cmp_OCPLimit.TabIndex = 188
        Me.shpcnt_cmp_OCPLimit.TabStop = False
        '
        'lneshp_cmp_OCPLimit_output
        '
        Me.lneshp_cmp_OCPLimit_output.Name = "lneshp_cmp_OCPLimit_output"
        Me.lneshp_cmp_OCPLimit_output.X1 = 509
        Me.lneshp_cmp_OCPLimit_output.X2 = 514
        Me.lneshp_cmp_OCPLimit_output.Y1 = 323
        Me.lneshp_cmp_OCPLimit_output.Y2 = 323
        '
        'lneshp_cmp_OCPLimit_pos_input
        '
        Me.lneshp_cmp_OCPLimit_pos_input.Name = "lneshp_cmp_OCPLimit_pos_input"
        Me.lneshp_cmp_OCPLimit_pos_input.X1 = 325
        Me.lneshp_cmp_OCPLimit_pos_input.X2 = 466
        Me.lneshp_cmp_OCPLimit_pos_input.Y1 = 337
        Me.lneshp_cmp_OCPLimit_pos_input.Y2 = 337
        '
        'bx_VSBEdges
        '
        Me.bx_VSBEdges.AutoSize = True
        Me.bx_VSBEdges.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_VSBEdges.BackColor = System.Drawing.Color.Transparent
        Me.bx_VSBEdges.Dropdowns = 1
        Me.bx_VSBEdges.ForeColor = System.Drawing.Color.White
        Me.bx_VSBEdges.Labels = 1
        Me.bx_VSBEdges.Location = New System.Drawing.Point(200, 397)
        Me.bx_VSBEdges.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_VSBEdges.Name = "bx_VSBEdges"
        Me.bx_VSBEdges.setDropdowns = New String() {"OUT A&B,OUT A&C,OUT A&D,OUT B&C,OUT B&D,OUT C&D"}
        Me.bx_VSBEdges.setTexts = New String() {"VSB Edges"}
        Me.bx_VSBEdges.Size = New System.Drawing.Size(100, 54)
        Me.bx_VSBEdges.TabIndex = 130
        '
        'bx_Blank800ns
        '
        Me.bx_Blank800ns.AutoSize = True
        Me.bx_Blank800ns.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_Blank800ns.BackColor = System.Drawing.Color.Transparent
        Me.bx_Blank800ns.Dropdowns = 0
        Me.bx_Blank800ns.ForeColor = System.Drawing.Color.White
        Me.bx_Blank800ns.Labels = 2
        Me.bx_Blank800ns.Location = New System.Drawing.Point(357, 373)
        Me.bx_Blank800ns.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_Blank800ns.Name = "bx_Blank800ns"
        Me.bx_Blank800ns.setDropdowns = Nothing
        Me.bx_Blank800ns.setTexts = New String() {"Blanking", "= 800ns"}
        Me.bx_Blank800ns.Size = New System.Drawing.Size(100, 44)
        Me.bx_Blank800ns.TabIndex = 133
        '
        'bx_Blank50to100
        '
        Me.bx_Blank50to100.AutoSize = True
        Me.bx_Blank50to100.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_Blank50to100.BackColor = System.Drawing.Color.Transparent
        Me.bx_Blank50to100.Dropdowns = 0
        Me.bx_Blank50to100.ForeColor = System.Drawing.Color.White
        Me.bx_Blank50to100.Labels = 2
        Me.bx_Blank50to100.Location = New System.Drawing.Point(571, 373)
        Me.bx_Blank50to100.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_Blank50to100.Name = "bx_Blank50to100"
        Me.bx_Blank50to100.setDropdowns = Nothing
        Me.bx_Blank50to100.setTexts = New String() {"Blank", "50 to 100%"}
        Me.bx_Blank50to100.Size = New System.Drawing.Size(100, 44)
        Me.bx_Blank50to100.TabIndex = 136
        '
        'bx_ShutdownPWM
        '
        Me.bx_ShutdownPWM.AutoSize = True
        Me.bx_ShutdownPWM.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_ShutdownPWM.BackColor = System.Drawing.Color.Transparent
        Me.bx_ShutdownPWM.Dropdowns = 0
        Me.bx_ShutdownPWM.ForeColor = System.Drawing.Color.White
        Me.bx_ShutdownPWM.Labels = 2
        Me.bx_ShutdownPWM.Location = New System.Drawing.Point(697, 252)
        Me.bx_ShutdownPWM.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_ShutdownPWM.Name = "bx_ShutdownPWM"
        Me.bx_ShutdownPWM.setDropdowns = Nothing
        Me.bx_ShutdownPWM.setTexts = New String() {"Shutdown", "PWM"}
        Me.bx_ShutdownPWM.Size = New System.Drawing.Size(100, 44)
        Me.bx_ShutdownPWM.TabIndex = 142
        '
        'bx_VoltSecondBalance
        '
        Me.bx_VoltSecondBalance.AutoSize = True
        Me.bx_VoltSecondBalance.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_VoltSecondBalance.BackColor = System.Drawing.Color.Transparent
        Me.bx_VoltSecondBalance.Dropdowns = 0
        Me.bx_VoltSecondBalance.ForeColor = System.Drawing.Color.White
        Me.bx_VoltSecondBalance.Labels = 2
        Me.bx_VoltSecondBalance.Location = New System.Drawing.Point(697, 400)
        Me.bx_VoltSecondBalance.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_VoltSecondBalance.Name = "bx_VoltSecondBalance"
        Me.bx_VoltSecondBalance.setDropdowns = Nothing
        Me.bx_VoltSecondBalance.setTexts = New String() {"Volt-Second", "Balance"}
        Me.bx_VoltSecondBalance.Size = New System.Drawing.Size(100, 44)
        Me.bx_VoltSecondBalance.TabIndex = 143
        '
        'sw_FlagInPolarity
        '
        Me.sw_FlagInPolarity.BackColor = System.Drawing.Color.Transparent
        Me.sw_FlagInPolarity.BackgroundImage = CType(resources.GetObject("sw_FlagInPolarity.BackgroundImage"), System.Drawing.Image)
        Me.sw_FlagInPolarity.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sw_FlagInPolarity.enableHover = True
        Me.sw_FlagInPolarity.Location = New System.Drawing.Point(3, 120)
        Me.sw_FlagInPolarity.Name = "sw_FlagInPolarity"
        Me.sw_FlagInPolarity.setRotation = 0
        Me.sw_FlagInPolarity.Size = New System.Drawing.Size(32, 37)
        Me.sw_FlagInPolarity.TabIndex = 146
        Me.sw_FlagInPolarity.TabStop = False
        '
        'sw_CS1FastBypass
        '
        Me.sw_CS1FastBypass.BackColor = System.Drawing.Color.Transparent
        Me.sw_CS1FastBypass.BackgroundImage = CType(resources.GetObject("sw_CS1FastBypass.BackgroundImage"), System.Drawing.Image)
        Me.sw_CS1FastBypass.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sw_CS1FastBypass.enableHover = True
        Me.sw_CS1FastBypass.Location = New System.Drawing.Point(124, 205)
        Me.sw_CS1FastBypass.Name = "sw_CS1FastBypass"
        Me.sw_CS1FastBypass.setRotation = 1
        Me.sw_CS1FastBypass.Size = New System.Drawing.Size(32, 37)
        Me.sw_CS1FastBypass.TabIndex = 147
        Me.sw_CS1FastBypass.TabStop = False
        '
        'sw_VSBBlanking
        '
        Me.sw_VSBBlanking.BackColor = System.Drawing.Color.Transparent
        Me.sw_VSBBlanking.BackgroundImage = CType(resources.GetObject("sw_VSBBlanking.BackgroundImage"), System.Drawing.Image)
        Me.sw_VSBBlanking.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sw_VSBBlanking.enableHover = True
        Me.sw_VSBBlanking.Location = New System.Drawing.Point(316, 406)
        Me.sw_VSBBlanking.Name = "sw_VSBBlanking"
        Me.sw_VSBBlanking.setRotation = 0
        Me.sw_VSBBlanking.Size = New System.Drawing.Size(32, 37)
        Me.sw_VSBBlanking.TabIndex = 148
        Me.sw_VSBBlanking.TabStop = False
        '
        'sw_VSB2Enable
        '
        Me.sw_VSB2Enable.BackColor = System.Drawing.Color.Transparent
        Me.sw_VSB2Enable.BackgroundImage = CType(resources.GetObject("sw_VSB2Enable.BackgroundImage"), System.Drawing.Image)
        Me.sw_VSB2Enable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sw_VSB2Enable.enableHover = True
        Me.sw_VSB2Enable.Location = New System.Drawing.Point(535, 403)
        Me.sw_VSB2Enable.Name = "sw_VSB2Enable"
        Me.sw_VSB2Enable.setRotation = 0
        Me.sw_VSB2Enable.Size = New System.Drawing.Size(32, 37)
        Me.sw_VSB2Enable.TabIndex = 149
        Me.sw_VSB2Enable.TabStop = False
        '
        'bx_FLAGINFaultTimingAction
        '
        Me.bx_FLAGINFaultTimingAction.AutoSize = True
        Me.bx_FLAGINFaultTimingAction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_FLAGINFaultTimingAction.BackColor = System.Drawing.Color.Transparent
        Me.bx_FLAGINFaultTimingAction.Dropdowns = 0
        Me.bx_FLAGINFaultTimingAction.ForeColor = System.Drawing.Color.White
        Me.bx_FLAGINFaultTimingAction.Labels = 3
        Me.bx_FLAGINFaultTimingAction.Location = New System.Drawing.Point(516, 104)
        Me.bx_FLAGINFaultTimingAction.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_FLAGINFaultTimingAction.Name = "bx_FLAGINFaultTimingAction"
        Me.bx_FLAGINFaultTimingAction.setDropdowns = Nothing
        Me.bx_FLAGINFaultTimingAction.setPopupDropdowns = New String() {" After 10ms debounce, Immediately", resources.GetString("bx_FLAGINFaultTimingAction.setPopupDropdowns")}
        Me.bx_FLAGINFaultTimingAction.setPopupTexts = New String() {"Timing", "Action"}
        Me.bx_FLAGINFaultTimingAction.setTexts = New String() {"FLAGIN", "Timing", "Action"}
        Me.bx_FLAGINFaultTimingAction.Size = New System.Drawing.Size(125, 64)
        Me.bx_FLAGINFaultTimingAction.TabIndex = 150
        '
        'bx_CS1FastOCPFaultTimingAction
        '
        Me.bx_CS1FastOCPFaultTimingAction.AutoSize = True
        Me.bx_CS1FastOCPFaultTimingAction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_CS1FastOCPFaultTimingAction.BackColor = System.Drawing.Color.Transparent
        Me.bx_CS1FastOCPFaultTimingAction.Dropdowns = 0
        Me.bx_CS1FastOCPFaultTimingAction.ForeColor = System.Drawing.Color.White
        Me.bx_CS1FastOCPFaultTimingAction.Labels = 3
        Me.bx_CS1FastOCPFaultTimingAction.Location = New System.Drawing.Point(516, 191)
        Me.bx_CS1FastOCPFaultTimingAction.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_CS1FastOCPFaultTimingAction.Name = "bx_CS1FastOCPFaultTimingAction"
        Me.bx_CS1FastOCPFaultTimingAction.setDropdowns = Nothing
        Me.bx_CS1FastOCPFaultTimingAction.setPopupDropdowns = New String() {" Immediately", resources.GetString("bx_CS1FastOCPFaultTimingAction.setPopupDropdowns")}
        Me.bx_CS1FastOCPFaultTimingAction.setPopupTexts = New String() {"Timing", "Action"}
        Me.bx_CS1FastOCPFaultTimingAction.setTexts = New String() {"CS1 Fast OCP", "Timing", "Action"}
        Me.bx_CS1FastOCPFaultTimingAction.Size = New System.Drawing.Size(125, 64)
        Me.bx_CS1FastOCPFaultTimingAction.TabIndex = 151
        '
        'bx_CS1AccurateOCPFaultTimingAction
        '
        Me.bx_CS1AccurateOCPFaultTimingAction.AutoSize = True
        Me.bx_CS1AccurateOCPFaultTimingAction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_CS1AccurateOCPFaultTimingAction.BackColor = System.Drawing.Color.Transparent
        Me.bx_CS1AccurateOCPFaultTimingAction.Dropdowns = 0
        Me.bx_CS1AccurateOCPFaultTimingAction.ForeColor = System.Drawing.Color.White
        Me.bx_CS1AccurateOCPFaultTimingAction.Labels = 3
        Me.bx_CS1AccurateOCPFaultTimingAction.Location = New System.Drawing.Point(516, 291)
        Me.bx_CS1AccurateOCPFaultTimingAction.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_CS1AccurateOCPFaultTimingAction.Name = "bx_CS1AccurateOCPFaultTimingAction"
        Me.bx_CS1AccurateOCPFaultTimingAction.setDropdowns = Nothing
        Me.bx_CS1AccurateOCPFaultTimingAction.setPopupDropdowns = New String() {" Immediately, 2.6 ms Debounce, 9.8 ms Debounce, 130 ms Debounce, 260 ms Debounce, 600 ms Debounce, 1.3 s Debounce, 2 s Debounce, 2.6 s Debounce", resources.GetString("bx_CS1AccurateOCPFaultTimingAction.setPopupDropdowns")}
        Me.bx_CS1AccurateOCPFaultTimingAction.setPopupTexts = New String() {"Timing", "Action"}
        Me.bx_CS1AccurateOCPFaultTimingAction.setTexts = New String() {"CS1 Accurate OCP", "Timing", "Action"}
        Me.bx_CS1AccurateOCPFaultTimingAction.Size = New System.Drawing.Size(125, 64)
        Me.bx_CS1AccurateOCPFaultTimingAction.TabIndex = 152
        '
        'trimckt_ACSNS
        '
        Me.trimckt_ACSNS.AutoSize = True
        Me.trimckt_ACSNS.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.trimckt_ACSNS.BackColor = System.Drawing.Color.Transparent
        Me.trimckt_ACSNS.Location = New System.Drawing.Point(5, 29)
        Me.trimckt_ACSNS.Name = "trimckt_ACSNS"
        Me.trimckt_ACSNS.NumberOfTrims = 1
        Me.trimckt_ACSNS.setDropdowns = Nothing
        Me.trimckt_ACSNS.setTexts = Nothing
        Me.trimckt_ACSNS.Size = New System.Drawing.Size(308, 71)
        Me.trimckt_ACSNS.TabIndex = 119
        '
        'bx_CS1FastBlanking
        '
        Me.bx_CS1FastBlanking.AutoSize = True
        Me.bx_CS1FastBlanking.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_CS1FastBlanking.BackColor = System.Drawing.Color.Transparent
        Me.bx_CS1FastBlanking.Dropdowns = 1
        Me.bx_CS1FastBlanking.ForeColor = System.Drawing.Color.White
        Me.bx_CS1FastBlanking.Labels = 1
        Me.bx_CS1FastBlanking.Location = New System.Drawing.Point(163, 196)
        Me.bx_CS1FastBlanking.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_CS1FastBlanking.Name = "bx_CS1FastBlanking"
        Me.bx_CS1FastBlanking.setDropdowns = New String() {" 0, 40, 80, 120, 200, 400, 600, 800"}
        Me.bx_CS1FastBlanking.setTexts = New String() {"Blanking (ns)"}
        Me.bx_CS1FastBlanking.Size = New System.Drawing.Size(100, 54)
        Me.bx_CS1FastBlanking.TabIndex = 154
        '
        'trimckt_CS1
        '
        Me.trimckt_CS1.AutoSize = True
        Me.trimckt_CS1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.trimckt_CS1.BackColor = System.Drawing.Color.Transparent
        Me.trimckt_CS1.Location = New System.Drawing.Point(0, 314)
        Me.trimckt_CS1.Name = "trimckt_CS1"
        Me.trimckt_CS1.NumberOfTrims = 1
        Me.trimckt_CS1.setDropdowns = Nothing
        Me.trimckt_CS1.setTexts = Nothing
        Me.trimckt_CS1.Size = New System.Drawing.Size(308, 71)
        Me.trimckt_CS1.TabIndex = 118
        '
        'bx_Feedforward
        '
        Me.bx_Feedforward.AutoSize = True
        Me.bx_Feedforward.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_Feedforward.BackColor = System.Drawing.Color.Transparent
        Me.bx_Feedforward.Dropdowns = 0
        Me.bx_Feedforward.ForeColor = System.Drawing.Color.White
        Me.bx_Feedforward.Labels = 2
        Me.bx_Feedforward.Location = New System.Drawing.Point(697, 29)
        Me.bx_Feedforward.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_Feedforward.Name = "bx_Feedforward"
        Me.bx_Feedforward.setDropdowns = Nothing
        Me.bx_Feedforward.setTexts = New String() {"Feed ", "Forward"}
        Me.bx_Feedforward.Size = New System.Drawing.Size(100, 44)
        Me.bx_Feedforward.TabIndex = 141
        '
        'rndpnl_CS1
        '
        Me.rndpnl_CS1.BackColor = System.Drawing.Color.White
        Me.rndpnl_CS1.BackgroundImage = CType(resources.GetObject("rndpnl_CS1.BackgroundImage"), System.Drawing.Image)
        Me.rndpnl_CS1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.rndpnl_CS1.Color = System.Drawing.Color.LightGray
        Me.rndpnl_CS1.Controls.Add(Me.bx_Feedforward)
        Me.rndpnl_CS1.Controls.Add(Me.trimckt_CS1)
        Me.rndpnl_CS1.Controls.Add(Me.bx_CS1FastBlanking)
        Me.rndpnl_CS1.Controls.Add(Me.trimckt_ACSNS)
        Me.rndpnl_CS1.Controls.Add(Me.bx_CS1AccurateOCPFaultTimingAction)
        Me.rndpnl_CS1.Controls.Add(Me.bx_CS1FastOCPFaultTimingAction)
        Me.rndpnl_CS1.Controls.Add(Me.bx_FLAGINFaultTimingAction)
        Me.rndpnl_CS1.Controls.Add(Me.sw_VSB2Enable)
        Me.rndpnl_CS1.Controls.Add(Me.sw_VSBBlanking)
        Me.rndpnl_CS1.Controls.Add(Me.sw_CS1FastBypass)
        Me.rndpnl_CS1.Controls.Add(Me.sw_FlagInPolarity)
        Me.rndpnl_CS1.Controls.Add(Me.bx_VoltSecondBalance)
        Me.rndpnl_CS1.Controls.Add(Me.bx_ShutdownPWM)
        Me.rndpnl_CS1.Controls.Add(Me.bx_Blank50to100)
        Me.rndpnl_CS1.Controls.Add(Me.bx_Blank800ns)
        Me.rndpnl_CS1.Controls.Add(Me.bx_VSBEdges)
        Me.rndpnl_CS1.Controls.Add(Me.shpcnt_cmp_OCPLimit)
        Me.rndpnl_CS1.Controls.Add(Me.sw_VSBEnable)
        Me.rndpnl_CS1.Controls.Add(Me.cmp_OCPLimit)
        Me.rndpnl_CS1.Controls.Add(Me.sw_FFEnable)
        Me.rndpnl_CS1.Controls.Add(Me.bx_CS1FastTimeout)
        Me.rndpnl_CS1.Controls.Add(Me.bx_CS1FastDebounce)
        Me.rndpnl_CS1.Controls.Add(Me.lbl_FastOCPLimit)
        Me.rndpnl_CS1.Controls.Add(Me.shpcnt_cmp_FastOCPLimit)
        Me.rndpnl_CS1.Controls.Add(Me.cmp_FastOCPLimit)
        Me.rndpnl_CS1.Controls.Add(Me.gain_FFGain)
        Me.rndpnl_CS1.Controls.Add(Me.gain_VSBGain)
        Me.rndpnl_CS1.EdgeSize = 20
        Me.rndpnl_CS1.Location = New System.Drawing.Point(129, 26)
        Me.rndpnl_CS1.Name = "rndpnl_CS1"
        Me.rndpnl_CS1.OffsetX = 0R
        Me.rndpnl_CS1.OffsetY = 0R
        Me.rndpnl_CS1.OverlayImage = CType(resources.GetObject("rndpnl_CS1.OverlayImage"), System.Drawing.Image)
        Me.rndpnl_CS1.Size = New System.Drawing.Size(834, 469)
        Me.rndpnl_CS1.TabIndex = 156
        '
        'lbl_FastOCPLimit
        '
        Me.lbl_FastOCPLimit.BackColor = System.Drawing.Color.Transparent
        Me.lbl_FastOCPLimit.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FastOCPLimit.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_FastOCPLimit.Location = New System.Drawing.Point(0, 230)
        Me.lbl_FastOCPLimit.Name = "lbl_FastOCPLimit"
        Me.lbl_FastOCPLimit.Size = New System.Drawing.Size(30, 14)
        Me.lbl_FastOCPLimit.TabIndex = 188
        Me.lbl_FastOCPLimit.Text = "0A"
        Me.lbl_FastOCPLimit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl_FeedforwardHide
        '
        Me.pnl_FeedforwardHide.BackColor = System.Drawing.Color.LightGray
        Me.pnl_FeedforwardHide.Location = New System.Drawing.Point(129, 42)
        Me.pnl_FeedforwardHide.Name = "pnl_FeedforwardHide"
        Me.pnl_FeedforwardHide.Size = New System.Drawing.Size(834, 84)
        Me.pnl_FeedforwardHide.TabIndex = 185
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Label2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Label3"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 23)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Label4"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 23)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Label5"
        '
        'frm_CS1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.pnl_FeedforwardHide)
        Me.Controls.Add(Me.lbl_ACSNSValue)
        Me.Controls.Add(Me.pnl_ACSNSPinHide)
        Me.Controls.Add(Me.pnl_AutoTrimCS1)
        Me.Controls.Add(Me.lbl_CS1Value)
        Me.Controls.Add(Me.btn_OpenAutoTrimCS1)
        Me.Controls.Add(Me.btn_exit_frm_CS1)
        Me.Controls.Add(Me.pin_CS1)
        Me.Controls.Add(Me.pin_FLAGIN)
        Me.Controls.Add(Me.pin_ACSNS)
        Me.Controls.Add(Me.rndpnl_CS1)
        Me.Controls.Add(Me.lbl_pin_CS1)
        Me.Controls.Add(Me.lbl_pin_FLAGIN)
        Me.Controls.Add(Me.lbl_pin_ACSNS)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_CS1"
        Me.Text = "frm_CS1"
        Me.pnl_AutoTrimCS1.ResumeLayout(False)
        Me.grpbx_Step2.ResumeLayout(False)
        Me.grpbx_Step1.ResumeLayout(False)
        Me.grpbx_Step1.PerformLayout()
        Me.rndpnl_CS1.ResumeLayout(False)
        Me.rndpnl_CS1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents lbl_pin_ACSNS As System.Windows.Forms.Label
    Friend WithEvents lbl_pin_FLAGIN As System.Windows.Forms.Label
    Friend WithEvents lbl_pin_CS1 As System.Windows.Forms.Label
    Friend WithEvents pin_ACSNS As System.Windows.Forms.Panel
    Friend WithEvents pin_FLAGIN As System.Windows.Forms.Panel
    Friend WithEvents pin_CS1 As System.Windows.Forms.Panel
    Friend WithEvents btn_exit_frm_CS1 As BELNEVIO.exit_button
    Friend WithEvents btn_OpenAutoTrimCS1 As BELNEVIO.button1055
    Friend WithEvents lbl_CS1Value As System.Windows.Forms.Label
    Friend WithEvents pnl_AutoTrimCS1 As PRIRORIO10xx_GUI.doubleBufferedPanel
    Friend WithEvents btn_pnl_AutoTrimCS1Exit As BELNEVIO.exit_button
    Friend WithEvents grpbx_Step2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_AutoTrimCS1Progress As System.Windows.Forms.Label
    Friend WithEvents btn_AutoTrimCS1 As BELNEVIO.button1055
    Friend WithEvents lbl_Step2Instructions As System.Windows.Forms.Label
    Friend WithEvents grpbx_Step1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_Step1Instructions As System.Windows.Forms.Label
    Friend WithEvents txtbx_InputCurrent As PRIRORIO10xx_GUI.ValidatingTextBox
    Friend WithEvents pnl_ACSNSPinHide As System.Windows.Forms.Panel
    Friend WithEvents lbl_ACSNSValue As System.Windows.Forms.Label
    Friend WithEvents gain_VSBGain As BELNEVIO.opamp_gain
    Friend WithEvents gain_FFGain As BELNEVIO.opamp_gain
    Friend WithEvents cmp_FastOCPLimit As BELNEVIO.opamp_input
    Friend WithEvents shpcnt_cmp_FastOCPLimit As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents lneshp_cmp_FastOCPLimit_pos_input As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents bx_CS1FastDebounce As BELNEVIO.Box
    Friend WithEvents bx_CS1FastTimeout As BELNEVIO.Box
    Friend WithEvents sw_FFEnable As BELNEVIO.switch
    Friend WithEvents cmp_OCPLimit As BELNEVIO.opamp_input
    Friend WithEvents sw_VSBEnable As BELNEVIO.switch
    Friend WithEvents shpcnt_cmp_OCPLimit As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents lneshp_cmp_OCPLimit_output As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lneshp_cmp_OCPLimit_pos_input As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents bx_VSBEdges As BELNEVIO.Box
    Friend WithEvents bx_Blank800ns As BELNEVIO.Box
    Friend WithEvents bx_Blank50to100 As BELNEVIO.Box
    Friend WithEvents bx_ShutdownPWM As BELNEVIO.Box
    Friend WithEvents bx_VoltSecondBalance As BELNEVIO.Box
    Friend WithEvents sw_FlagInPolarity As BELNEVIO.switch_3pin
    Friend WithEvents sw_CS1FastBypass As BELNEVIO.switch_3pin
    Friend WithEvents sw_VSBBlanking As BELNEVIO.switch_3pin
    Friend WithEvents sw_VSB2Enable As BELNEVIO.switch_3pin
    Friend WithEvents bx_FLAGINFaultTimingAction As BELNEVIO.box_clickable
    Friend WithEvents bx_CS1FastOCPFaultTimingAction As BELNEVIO.box_clickable
    Friend WithEvents bx_CS1AccurateOCPFaultTimingAction As BELNEVIO.box_clickable
    Friend WithEvents trimckt_ACSNS As BELNEVIO.trim_circuit
    Friend WithEvents bx_CS1FastBlanking As BELNEVIO.Box
    Friend WithEvents trimckt_CS1 As BELNEVIO.trim_circuit
    Friend WithEvents bx_Feedforward As BELNEVIO.Box
    Friend WithEvents rndpnl_CS1 As BELNEVIO.rounded_panel
    Friend WithEvents pnl_FeedforwardHide As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_FastOCPLimit As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class

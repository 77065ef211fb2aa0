<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PGOOD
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PGOOD))
        Me.lbl_OrFET = New System.Windows.Forms.Label()
        Me.lbl_LoadOVP = New System.Windows.Forms.Label()
        Me.lbl_LocalOVP = New System.Windows.Forms.Label()
        Me.lbl_UVP = New System.Windows.Forms.Label()
        Me.lbl_CS2OCP = New System.Windows.Forms.Label()
        Me.lbl_CS1AccurateOCP = New System.Windows.Forms.Label()
        Me.lbl_CS1FastOCP = New System.Windows.Forms.Label()
        Me.lbl_SoftStartFlag = New System.Windows.Forms.Label()
        Me.lbl_VoltageContinuity = New System.Windows.Forms.Label()
        Me.lbl_OrFETDisable = New System.Windows.Forms.Label()
        Me.lbl_ACSNS = New System.Windows.Forms.Label()
        Me.lbl_FLAGIN = New System.Windows.Forms.Label()
        Me.lbl_OTP = New System.Windows.Forms.Label()
        Me.lbl_LoadOVP2 = New System.Windows.Forms.Label()
        Me.lbl_LocalOVP2 = New System.Windows.Forms.Label()
        Me.lbl_UVP2 = New System.Windows.Forms.Label()
        Me.lbl_CS2OCP2 = New System.Windows.Forms.Label()
        Me.lbl_CS1AccurateOCP2 = New System.Windows.Forms.Label()
        Me.lbl_CS1FastOCP2 = New System.Windows.Forms.Label()
        Me.lbl_SoftStartFlag2 = New System.Windows.Forms.Label()
        Me.lbl_OrFET2 = New System.Windows.Forms.Label()
        Me.lbl_pin_PGOOD1 = New System.Windows.Forms.Label()
        Me.chkbx_PGN = New System.Windows.Forms.CheckBox()
        Me.lbl_pin_PGOOD2 = New System.Windows.Forms.Label()
        Me.bx_ACD = New BELNEVIO.Box()
        Me.bx_PGD = New BELNEVIO.Box()
        Me.orgate_PGOOD2 = New BELNEVIO.OrGate_Switches()
        Me.orgate_PGOOD1 = New BELNEVIO.OrGate_Switches()
        Me.rndpnl_PGOOD = New BELNEVIO.rounded_panel()
        Me.pin_PGOOD1 = New System.Windows.Forms.Panel()
        Me.pin_PGOOD2 = New System.Windows.Forms.Panel()
        Me.btn_frm_PGOOD_exit = New BELNEVIO.exit_button()
        Me.rndpnl_PGOOD.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_OrFET
        '
        Me.lbl_OrFET.AutoSize = True
        Me.lbl_OrFET.BackColor = System.Drawing.Color.Transparent
        Me.lbl_OrFET.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OrFET.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_OrFET.Location = New System.Drawing.Point(121, 8)
        Me.lbl_OrFET.Name = "lbl_OrFET"
        Me.lbl_OrFET.Size = New System.Drawing.Size(37, 14)
        Me.lbl_OrFET.TabIndex = 49
        Me.lbl_OrFET.Text = "OrFET"
        '
        'lbl_LoadOVP
        '
        Me.lbl_LoadOVP.AutoSize = True
        Me.lbl_LoadOVP.BackColor = System.Drawing.Color.Transparent
        Me.lbl_LoadOVP.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoadOVP.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_LoadOVP.Location = New System.Drawing.Point(101, 31)
        Me.lbl_LoadOVP.Name = "lbl_LoadOVP"
        Me.lbl_LoadOVP.Size = New System.Drawing.Size(57, 14)
        Me.lbl_LoadOVP.TabIndex = 50
        Me.lbl_LoadOVP.Text = "Load OVP"
        '
        'lbl_LocalOVP
        '
        Me.lbl_LocalOVP.AutoSize = True
        Me.lbl_LocalOVP.BackColor = System.Drawing.Color.Transparent
        Me.lbl_LocalOVP.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LocalOVP.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_LocalOVP.Location = New System.Drawing.Point(100, 55)
        Me.lbl_LocalOVP.Name = "lbl_LocalOVP"
        Me.lbl_LocalOVP.Size = New System.Drawing.Size(58, 14)
        Me.lbl_LocalOVP.TabIndex = 51
        Me.lbl_LocalOVP.Text = "Local OVP"
        '
        'lbl_UVP
        '
        Me.lbl_UVP.AutoSize = True
        Me.lbl_UVP.BackColor = System.Drawing.Color.Transparent
        Me.lbl_UVP.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UVP.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_UVP.Location = New System.Drawing.Point(130, 79)
        Me.lbl_UVP.Name = "lbl_UVP"
        Me.lbl_UVP.Size = New System.Drawing.Size(28, 14)
        Me.lbl_UVP.TabIndex = 52
        Me.lbl_UVP.Text = "UVP"
        '
        'lbl_CS2OCP
        '
        Me.lbl_CS2OCP.AutoSize = True
        Me.lbl_CS2OCP.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CS2OCP.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CS2OCP.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_CS2OCP.Location = New System.Drawing.Point(107, 102)
        Me.lbl_CS2OCP.Name = "lbl_CS2OCP"
        Me.lbl_CS2OCP.Size = New System.Drawing.Size(51, 14)
        Me.lbl_CS2OCP.TabIndex = 53
        Me.lbl_CS2OCP.Text = "CS2 OCP"
        '
        'lbl_CS1AccurateOCP
        '
        Me.lbl_CS1AccurateOCP.AutoSize = True
        Me.lbl_CS1AccurateOCP.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CS1AccurateOCP.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CS1AccurateOCP.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_CS1AccurateOCP.Location = New System.Drawing.Point(60, 126)
        Me.lbl_CS1AccurateOCP.Name = "lbl_CS1AccurateOCP"
        Me.lbl_CS1AccurateOCP.Size = New System.Drawing.Size(98, 14)
        Me.lbl_CS1AccurateOCP.TabIndex = 54
        Me.lbl_CS1AccurateOCP.Text = "CS1 Accurate OCP"
        '
        'lbl_CS1FastOCP
        '
        Me.lbl_CS1FastOCP.AutoSize = True
        Me.lbl_CS1FastOCP.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CS1FastOCP.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CS1FastOCP.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_CS1FastOCP.Location = New System.Drawing.Point(83, 151)
        Me.lbl_CS1FastOCP.Name = "lbl_CS1FastOCP"
        Me.lbl_CS1FastOCP.Size = New System.Drawing.Size(75, 14)
        Me.lbl_CS1FastOCP.TabIndex = 55
        Me.lbl_CS1FastOCP.Text = "CS1 Fast OCP"
        '
        'lbl_SoftStartFlag
        '
        Me.lbl_SoftStartFlag.AutoSize = True
        Me.lbl_SoftStartFlag.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SoftStartFlag.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SoftStartFlag.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_SoftStartFlag.Location = New System.Drawing.Point(78, 174)
        Me.lbl_SoftStartFlag.Name = "lbl_SoftStartFlag"
        Me.lbl_SoftStartFlag.Size = New System.Drawing.Size(80, 14)
        Me.lbl_SoftStartFlag.TabIndex = 56
        Me.lbl_SoftStartFlag.Text = "Soft Start Flag"
        '
        'lbl_VoltageContinuity
        '
        Me.lbl_VoltageContinuity.AutoSize = True
        Me.lbl_VoltageContinuity.BackColor = System.Drawing.Color.Transparent
        Me.lbl_VoltageContinuity.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VoltageContinuity.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_VoltageContinuity.Location = New System.Drawing.Point(54, 194)
        Me.lbl_VoltageContinuity.Name = "lbl_VoltageContinuity"
        Me.lbl_VoltageContinuity.Size = New System.Drawing.Size(104, 14)
        Me.lbl_VoltageContinuity.TabIndex = 57
        Me.lbl_VoltageContinuity.Text = "Voltage Continuity"
        '
        'lbl_OrFETDisable
        '
        Me.lbl_OrFETDisable.AutoSize = True
        Me.lbl_OrFETDisable.BackColor = System.Drawing.Color.Transparent
        Me.lbl_OrFETDisable.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OrFETDisable.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_OrFETDisable.Location = New System.Drawing.Point(80, 220)
        Me.lbl_OrFETDisable.Name = "lbl_OrFETDisable"
        Me.lbl_OrFETDisable.Size = New System.Drawing.Size(78, 14)
        Me.lbl_OrFETDisable.TabIndex = 58
        Me.lbl_OrFETDisable.Text = "OrFET Disable"
        '
        'lbl_ACSNS
        '
        Me.lbl_ACSNS.AutoSize = True
        Me.lbl_ACSNS.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ACSNS.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ACSNS.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_ACSNS.Location = New System.Drawing.Point(117, 247)
        Me.lbl_ACSNS.Name = "lbl_ACSNS"
        Me.lbl_ACSNS.Size = New System.Drawing.Size(41, 14)
        Me.lbl_ACSNS.TabIndex = 59
        Me.lbl_ACSNS.Text = "ACSNS"
        '
        'lbl_FLAGIN
        '
        Me.lbl_FLAGIN.AutoSize = True
        Me.lbl_FLAGIN.BackColor = System.Drawing.Color.Transparent
        Me.lbl_FLAGIN.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FLAGIN.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_FLAGIN.Location = New System.Drawing.Point(114, 271)
        Me.lbl_FLAGIN.Name = "lbl_FLAGIN"
        Me.lbl_FLAGIN.Size = New System.Drawing.Size(44, 14)
        Me.lbl_FLAGIN.TabIndex = 60
        Me.lbl_FLAGIN.Text = "FLAGIN"
        '
        'lbl_OTP
        '
        Me.lbl_OTP.AutoSize = True
        Me.lbl_OTP.BackColor = System.Drawing.Color.Transparent
        Me.lbl_OTP.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OTP.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_OTP.Location = New System.Drawing.Point(131, 296)
        Me.lbl_OTP.Name = "lbl_OTP"
        Me.lbl_OTP.Size = New System.Drawing.Size(27, 14)
        Me.lbl_OTP.TabIndex = 61
        Me.lbl_OTP.Text = "OTP"
        '
        'lbl_LoadOVP2
        '
        Me.lbl_LoadOVP2.AutoSize = True
        Me.lbl_LoadOVP2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_LoadOVP2.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LoadOVP2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_LoadOVP2.Location = New System.Drawing.Point(101, 347)
        Me.lbl_LoadOVP2.Name = "lbl_LoadOVP2"
        Me.lbl_LoadOVP2.Size = New System.Drawing.Size(57, 14)
        Me.lbl_LoadOVP2.TabIndex = 62
        Me.lbl_LoadOVP2.Text = "Load OVP"
        '
        'lbl_LocalOVP2
        '
        Me.lbl_LocalOVP2.AutoSize = True
        Me.lbl_LocalOVP2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_LocalOVP2.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LocalOVP2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_LocalOVP2.Location = New System.Drawing.Point(100, 371)
        Me.lbl_LocalOVP2.Name = "lbl_LocalOVP2"
        Me.lbl_LocalOVP2.Size = New System.Drawing.Size(58, 14)
        Me.lbl_LocalOVP2.TabIndex = 63
        Me.lbl_LocalOVP2.Text = "Local OVP"
        '
        'lbl_UVP2
        '
        Me.lbl_UVP2.AutoSize = True
        Me.lbl_UVP2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_UVP2.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UVP2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_UVP2.Location = New System.Drawing.Point(130, 395)
        Me.lbl_UVP2.Name = "lbl_UVP2"
        Me.lbl_UVP2.Size = New System.Drawing.Size(28, 14)
        Me.lbl_UVP2.TabIndex = 64
        Me.lbl_UVP2.Text = "UVP"
        '
        'lbl_CS2OCP2
        '
        Me.lbl_CS2OCP2.AutoSize = True
        Me.lbl_CS2OCP2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CS2OCP2.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CS2OCP2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_CS2OCP2.Location = New System.Drawing.Point(107, 419)
        Me.lbl_CS2OCP2.Name = "lbl_CS2OCP2"
        Me.lbl_CS2OCP2.Size = New System.Drawing.Size(51, 14)
        Me.lbl_CS2OCP2.TabIndex = 65
        Me.lbl_CS2OCP2.Text = "CS2 OCP"
        '
        'lbl_CS1AccurateOCP2
        '
        Me.lbl_CS1AccurateOCP2.AutoSize = True
        Me.lbl_CS1AccurateOCP2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CS1AccurateOCP2.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CS1AccurateOCP2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_CS1AccurateOCP2.Location = New System.Drawing.Point(60, 443)
        Me.lbl_CS1AccurateOCP2.Name = "lbl_CS1AccurateOCP2"
        Me.lbl_CS1AccurateOCP2.Size = New System.Drawing.Size(98, 14)
        Me.lbl_CS1AccurateOCP2.TabIndex = 66
        Me.lbl_CS1AccurateOCP2.Text = "CS1 Accurate OCP"
        '
        'lbl_CS1FastOCP2
        '
        Me.lbl_CS1FastOCP2.AutoSize = True
        Me.lbl_CS1FastOCP2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CS1FastOCP2.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CS1FastOCP2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_CS1FastOCP2.Location = New System.Drawing.Point(83, 467)
        Me.lbl_CS1FastOCP2.Name = "lbl_CS1FastOCP2"
        Me.lbl_CS1FastOCP2.Size = New System.Drawing.Size(75, 14)
        Me.lbl_CS1FastOCP2.TabIndex = 67
        Me.lbl_CS1FastOCP2.Text = "CS1 Fast OCP"
        '
        'lbl_SoftStartFlag2
        '
        Me.lbl_SoftStartFlag2.AutoSize = True
        Me.lbl_SoftStartFlag2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SoftStartFlag2.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SoftStartFlag2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_SoftStartFlag2.Location = New System.Drawing.Point(78, 491)
        Me.lbl_SoftStartFlag2.Name = "lbl_SoftStartFlag2"
        Me.lbl_SoftStartFlag2.Size = New System.Drawing.Size(80, 14)
        Me.lbl_SoftStartFlag2.TabIndex = 68
        Me.lbl_SoftStartFlag2.Text = "Soft Start Flag"
        '
        'lbl_OrFET2
        '
        Me.lbl_OrFET2.AutoSize = True
        Me.lbl_OrFET2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_OrFET2.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_OrFET2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_OrFET2.Location = New System.Drawing.Point(121, 323)
        Me.lbl_OrFET2.Name = "lbl_OrFET2"
        Me.lbl_OrFET2.Size = New System.Drawing.Size(37, 14)
        Me.lbl_OrFET2.TabIndex = 69
        Me.lbl_OrFET2.Text = "OrFET"
        '
        'lbl_pin_PGOOD1
        '
        Me.lbl_pin_PGOOD1.AutoSize = True
        Me.lbl_pin_PGOOD1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pin_PGOOD1.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pin_PGOOD1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_pin_PGOOD1.Location = New System.Drawing.Point(924, 81)
        Me.lbl_pin_PGOOD1.Name = "lbl_pin_PGOOD1"
        Me.lbl_pin_PGOOD1.Size = New System.Drawing.Size(53, 14)
        Me.lbl_pin_PGOOD1.TabIndex = 87
        Me.lbl_pin_PGOOD1.Text = "PGOOD1"
        '
        'chkbx_PGN
        '
        Me.chkbx_PGN.AutoSize = True
        Me.chkbx_PGN.BackColor = System.Drawing.Color.Transparent
        Me.chkbx_PGN.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbx_PGN.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.chkbx_PGN.Location = New System.Drawing.Point(533, 488)
        Me.chkbx_PGN.Name = "chkbx_PGN"
        Me.chkbx_PGN.Size = New System.Drawing.Size(236, 18)
        Me.chkbx_PGN.TabIndex = 109
        Me.chkbx_PGN.Text = "Neglect Flags being ignored by PGOOD2"
        Me.chkbx_PGN.UseVisualStyleBackColor = False
        '
        'lbl_pin_PGOOD2
        '
        Me.lbl_pin_PGOOD2.AutoSize = True
        Me.lbl_pin_PGOOD2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pin_PGOOD2.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pin_PGOOD2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_pin_PGOOD2.Location = New System.Drawing.Point(924, 383)
        Me.lbl_pin_PGOOD2.Name = "lbl_pin_PGOOD2"
        Me.lbl_pin_PGOOD2.Size = New System.Drawing.Size(53, 14)
        Me.lbl_pin_PGOOD2.TabIndex = 112
        Me.lbl_pin_PGOOD2.Text = "PGOOD2"
        '
        'bx_ACD
        '
        Me.bx_ACD.AutoSize = True
        Me.bx_ACD.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_ACD.BackColor = System.Drawing.Color.Transparent
        Me.bx_ACD.Dropdowns = 1
        Me.bx_ACD.ForeColor = System.Drawing.Color.White
        Me.bx_ACD.Labels = 2
        Me.bx_ACD.Location = New System.Drawing.Point(589, 363)
        Me.bx_ACD.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_ACD.Name = "bx_ACD"
        Me.bx_ACD.setDropdowns = Nothing
        Me.bx_ACD.setTexts = New String() {"ON Debounce", "OFF Debounce = 0"}
        Me.bx_ACD.Size = New System.Drawing.Size(125, 74)
        Me.bx_ACD.TabIndex = 118
        '
        'bx_PGD
        '
        Me.bx_PGD.AutoSize = True
        Me.bx_PGD.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_PGD.BackColor = System.Drawing.Color.Transparent
        Me.bx_PGD.Dropdowns = 1
        Me.bx_PGD.ForeColor = System.Drawing.Color.White
        Me.bx_PGD.Labels = 2
        Me.bx_PGD.Location = New System.Drawing.Point(589, 61)
        Me.bx_PGD.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_PGD.Name = "bx_PGD"
        Me.bx_PGD.setDropdowns = Nothing
        Me.bx_PGD.setTexts = New String() {"ON Debounce ", "OFF Debounce = 0"}
        Me.bx_PGD.Size = New System.Drawing.Size(125, 74)
        Me.bx_PGD.TabIndex = 117
        '
        'orgate_PGOOD2
        '
        Me.orgate_PGOOD2.amountOfInputs = 13
        Me.orgate_PGOOD2.BackColor = System.Drawing.Color.Transparent
        Me.orgate_PGOOD2.closedInputs = New Integer() {0, 4}
        Me.orgate_PGOOD2.Location = New System.Drawing.Point(155, 186)
        Me.orgate_PGOOD2.Name = "orgate_PGOOD2"
        Me.orgate_PGOOD2.Size = New System.Drawing.Size(400, 323)
        Me.orgate_PGOOD2.TabIndex = 108
        '
        'orgate_PGOOD1
        '
        Me.orgate_PGOOD1.amountOfInputs = 8
        Me.orgate_PGOOD1.BackColor = System.Drawing.Color.Transparent
        Me.orgate_PGOOD1.closedInputs = New Integer(-1) {}
        Me.orgate_PGOOD1.Location = New System.Drawing.Point(156, -2)
        Me.orgate_PGOOD1.Name = "orgate_PGOOD1"
        Me.orgate_PGOOD1.Size = New System.Drawing.Size(401, 202)
        Me.orgate_PGOOD1.TabIndex = 101
        '
        'rndpnl_PGOOD
        '
        Me.rndpnl_PGOOD.BackColor = System.Drawing.Color.White
        Me.rndpnl_PGOOD.BackgroundImage = CType(resources.GetObject("rndpnl_PGOOD.BackgroundImage"), System.Drawing.Image)
        Me.rndpnl_PGOOD.Color = System.Drawing.Color.LightGray
        Me.rndpnl_PGOOD.Controls.Add(Me.bx_ACD)
        Me.rndpnl_PGOOD.Controls.Add(Me.bx_PGD)
        Me.rndpnl_PGOOD.Controls.Add(Me.chkbx_PGN)
        Me.rndpnl_PGOOD.Controls.Add(Me.orgate_PGOOD2)
        Me.rndpnl_PGOOD.Controls.Add(Me.orgate_PGOOD1)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_OrFET2)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_SoftStartFlag2)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_CS1FastOCP2)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_CS1AccurateOCP2)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_CS2OCP2)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_UVP2)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_LocalOVP2)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_LoadOVP2)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_OTP)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_FLAGIN)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_ACSNS)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_OrFETDisable)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_VoltageContinuity)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_SoftStartFlag)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_CS1FastOCP)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_CS1AccurateOCP)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_CS2OCP)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_UVP)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_LocalOVP)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_LoadOVP)
        Me.rndpnl_PGOOD.Controls.Add(Me.lbl_OrFET)
        Me.rndpnl_PGOOD.EdgeSize = 20
        Me.rndpnl_PGOOD.Location = New System.Drawing.Point(77, 5)
        Me.rndpnl_PGOOD.Name = "rndpnl_PGOOD"
        Me.rndpnl_PGOOD.OffsetX = 0.0R
        Me.rndpnl_PGOOD.OffsetY = 0.0R
        Me.rndpnl_PGOOD.OverlayImage = CType(resources.GetObject("rndpnl_PGOOD.OverlayImage"), System.Drawing.Image)
        Me.rndpnl_PGOOD.Size = New System.Drawing.Size(845, 510)
        Me.rndpnl_PGOOD.TabIndex = 119
        '
        'pin_PGOOD1
        '
        Me.pin_PGOOD1.BackColor = System.Drawing.Color.Black
        Me.pin_PGOOD1.Location = New System.Drawing.Point(913, 97)
        Me.pin_PGOOD1.Name = "pin_PGOOD1"
        Me.pin_PGOOD1.Size = New System.Drawing.Size(20, 10)
        Me.pin_PGOOD1.TabIndex = 158
        '
        'pin_PGOOD2
        '
        Me.pin_PGOOD2.BackColor = System.Drawing.Color.Black
        Me.pin_PGOOD2.Location = New System.Drawing.Point(911, 399)
        Me.pin_PGOOD2.Name = "pin_PGOOD2"
        Me.pin_PGOOD2.Size = New System.Drawing.Size(20, 10)
        Me.pin_PGOOD2.TabIndex = 159
        '
        'btn_frm_PGOOD_exit
        '
        Me.btn_frm_PGOOD_exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_frm_PGOOD_exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_frm_PGOOD_exit.FlatAppearance.BorderSize = 0
        Me.btn_frm_PGOOD_exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_frm_PGOOD_exit.ForeColor = System.Drawing.Color.Black
        Me.btn_frm_PGOOD_exit.HoverBackColor = System.Drawing.Color.DarkRed
        Me.btn_frm_PGOOD_exit.HoverTextColor = System.Drawing.Color.White
        Me.btn_frm_PGOOD_exit.Location = New System.Drawing.Point(973, 2)
        Me.btn_frm_PGOOD_exit.Name = "btn_frm_PGOOD_exit"
        Me.btn_frm_PGOOD_exit.OriginalBackColor = System.Drawing.Color.Transparent
        Me.btn_frm_PGOOD_exit.OriginalTextColor = System.Drawing.Color.Black
        Me.btn_frm_PGOOD_exit.Size = New System.Drawing.Size(25, 25)
        Me.btn_frm_PGOOD_exit.TabIndex = 172
        Me.btn_frm_PGOOD_exit.Text = "X"
        Me.btn_frm_PGOOD_exit.UseVisualStyleBackColor = False
        '
        'frm_PGOOD
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.btn_frm_PGOOD_exit)
        Me.Controls.Add(Me.pin_PGOOD2)
        Me.Controls.Add(Me.pin_PGOOD1)
        Me.Controls.Add(Me.lbl_pin_PGOOD2)
        Me.Controls.Add(Me.lbl_pin_PGOOD1)
        Me.Controls.Add(Me.rndpnl_PGOOD)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_PGOOD"
        Me.Text = "CS2 OCP"
        Me.rndpnl_PGOOD.ResumeLayout(False)
        Me.rndpnl_PGOOD.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_OrFET As System.Windows.Forms.Label
    Friend WithEvents lbl_LoadOVP As System.Windows.Forms.Label
    Friend WithEvents lbl_LocalOVP As System.Windows.Forms.Label
    Friend WithEvents lbl_UVP As System.Windows.Forms.Label
    Friend WithEvents lbl_CS2OCP As System.Windows.Forms.Label
    Friend WithEvents lbl_CS1AccurateOCP As System.Windows.Forms.Label
    Friend WithEvents lbl_CS1FastOCP As System.Windows.Forms.Label
    Friend WithEvents lbl_SoftStartFlag As System.Windows.Forms.Label
    Friend WithEvents lbl_VoltageContinuity As System.Windows.Forms.Label
    Friend WithEvents lbl_OrFETDisable As System.Windows.Forms.Label
    Friend WithEvents lbl_ACSNS As System.Windows.Forms.Label
    Friend WithEvents lbl_FLAGIN As System.Windows.Forms.Label
    Friend WithEvents lbl_OTP As System.Windows.Forms.Label
    Friend WithEvents lbl_LoadOVP2 As System.Windows.Forms.Label
    Friend WithEvents lbl_LocalOVP2 As System.Windows.Forms.Label
    Friend WithEvents lbl_UVP2 As System.Windows.Forms.Label
    Friend WithEvents lbl_CS2OCP2 As System.Windows.Forms.Label
    Friend WithEvents lbl_CS1AccurateOCP2 As System.Windows.Forms.Label
    Friend WithEvents lbl_CS1FastOCP2 As System.Windows.Forms.Label
    Friend WithEvents lbl_SoftStartFlag2 As System.Windows.Forms.Label
    Friend WithEvents lbl_OrFET2 As System.Windows.Forms.Label
    Friend WithEvents lbl_pin_PGOOD1 As System.Windows.Forms.Label
    Friend WithEvents orgate_PGOOD1 As BELNEVIO.OrGate_Switches
    Friend WithEvents orgate_PGOOD2 As BELNEVIO.OrGate_Switches
    Friend WithEvents chkbx_PGN As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_pin_PGOOD2 As System.Windows.Forms.Label
    Friend WithEvents bx_PGD As BELNEVIO.Box
    Friend WithEvents bx_ACD As BELNEVIO.Box
    Friend WithEvents rndpnl_PGOOD As BELNEVIO.rounded_panel
    Friend WithEvents pin_PGOOD1 As System.Windows.Forms.Panel
    Friend WithEvents pin_PGOOD2 As System.Windows.Forms.Panel
    Friend WithEvents btn_frm_PGOOD_exit As BELNEVIO.exit_button
End Class

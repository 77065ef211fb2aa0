Partial Class frm_Filter_New
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Filter_New))
        Me.lbl_loop = New System.Windows.Forms.Label()
        Me.lbl_fb = New System.Windows.Forms.Label()
        Me.lbl_LC = New System.Windows.Forms.Label()
        Me.lbl_dig = New System.Windows.Forms.Label()
        Me.lbl_mode = New System.Windows.Forms.Label()
        Me.chkbx_loop_phase = New System.Windows.Forms.CheckBox()
        Me.chkbx_dig_gain = New System.Windows.Forms.CheckBox()
        Me.chkbx_loop_gain = New System.Windows.Forms.CheckBox()
        Me.rdbtn_normal = New System.Windows.Forms.RadioButton()
        Me.chkbx_fb_phase = New System.Windows.Forms.CheckBox()
        Me.rdbtn_light_load = New System.Windows.Forms.RadioButton()
        Me.chkbx_fb_gain = New System.Windows.Forms.CheckBox()
        Me.rdbtn_soft_start = New System.Windows.Forms.RadioButton()
        Me.chkbx_LC_phase = New System.Windows.Forms.CheckBox()
        Me.chkbx_controls = New System.Windows.Forms.CheckBox()
        Me.chkbx_LC_gain = New System.Windows.Forms.CheckBox()
        Me.chkbx_dig_phase = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.PictureBox()
        Me.pnl_cmd_vals = New System.Windows.Forms.PictureBox()
        Me.lbl_hfg_val = New System.Windows.Forms.Label()
        Me.lbl_pf = New System.Windows.Forms.Label()
        Me.lbl_pf_val = New System.Windows.Forms.Label()
        Me.lbl_lfg = New System.Windows.Forms.Label()
        Me.lbl_zf_val = New System.Windows.Forms.Label()
        Me.lbl_lfg_val = New System.Windows.Forms.Label()
        Me.lbl_zf = New System.Windows.Forms.Label()
        Me.lbl_hfg = New System.Windows.Forms.Label()
        Me.pnl_full_loop_calc = New System.Windows.Forms.PictureBox()
        Me.lbl_gm_val = New System.Windows.Forms.Label()
        Me.lbl_gx = New System.Windows.Forms.Label()
        Me.lbl_px_val = New System.Windows.Forms.Label()
        Me.lbl_pm = New System.Windows.Forms.Label()
        Me.lbl_pm_val = New System.Windows.Forms.Label()
        Me.lbl_px = New System.Windows.Forms.Label()
        Me.lbl_gx_val = New System.Windows.Forms.Label()
        Me.lbl_gm = New System.Windows.Forms.Label()
        Me.pnl_show_cmd_vals = New System.Windows.Forms.PictureBox()
        Me.lbl_cmd_vals = New System.Windows.Forms.Label()
        Me.pnl_show_full_loop_calc = New System.Windows.Forms.PictureBox()
        Me.lbl_full_loop_calc = New System.Windows.Forms.Label()
        Me.lbl_ef_val = New System.Windows.Forms.Label()
        Me.lbl_ef = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbx_copy_to = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbx_copy_from = New System.Windows.Forms.ComboBox()
        Me.txbx_NomFreq = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_ApplySettings = New BELNEVIO.button1055()
        Me.btn_CopyFilt = New BELNEVIO.button1055()
        Me.cnd_LFG = New BELNEVIO.LFG_handle()
        Me.cnd_ZF = New BELNEVIO.ZF_handle()
        Me.cnd_HFGPF = New BELNEVIO.HFGPF_handle()
        Me.btn_copyFilter = New BELNEVIO.button1055()
        Me.Exit_button1 = New BELNEVIO.exit_button()
        Me.btn_Exit = New BELNEVIO.exit_button()
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.pnl_cmd_vals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_cmd_vals.SuspendLayout()
        CType(Me.pnl_full_loop_calc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_full_loop_calc.SuspendLayout()
        CType(Me.pnl_show_cmd_vals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_show_cmd_vals.SuspendLayout()
        CType(Me.pnl_show_full_loop_calc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_show_full_loop_calc.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_loop
        '
        Me.lbl_loop.AutoSize = True
        Me.lbl_loop.BackColor = System.Drawing.Color.White
        Me.lbl_loop.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_loop.Location = New System.Drawing.Point(974, 58)
        Me.lbl_loop.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_loop.Name = "lbl_loop"
        Me.lbl_loop.Size = New System.Drawing.Size(86, 23)
        Me.lbl_loop.TabIndex = 65
        Me.lbl_loop.Text = "Full Loop"
        '
        'lbl_fb
        '
        Me.lbl_fb.AutoSize = True
        Me.lbl_fb.BackColor = System.Drawing.Color.White
        Me.lbl_fb.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_fb.Location = New System.Drawing.Point(974, 23)
        Me.lbl_fb.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_fb.Name = "lbl_fb"
        Me.lbl_fb.Size = New System.Drawing.Size(88, 23)
        Me.lbl_fb.TabIndex = 64
        Me.lbl_fb.Text = "Feedback"
        '
        'lbl_LC
        '
        Me.lbl_LC.AutoSize = True
        Me.lbl_LC.BackColor = System.Drawing.Color.White
        Me.lbl_LC.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LC.Location = New System.Drawing.Point(708, 58)
        Me.lbl_LC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_LC.Name = "lbl_LC"
        Me.lbl_LC.Size = New System.Drawing.Size(76, 23)
        Me.lbl_LC.TabIndex = 63
        Me.lbl_LC.Text = "LC Filter"
        '
        'lbl_dig
        '
        Me.lbl_dig.AutoSize = True
        Me.lbl_dig.BackColor = System.Drawing.Color.White
        Me.lbl_dig.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_dig.Location = New System.Drawing.Point(676, 23)
        Me.lbl_dig.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_dig.Name = "lbl_dig"
        Me.lbl_dig.Size = New System.Drawing.Size(110, 23)
        Me.lbl_dig.TabIndex = 62
        Me.lbl_dig.Text = "Digital Filter"
        '
        'lbl_mode
        '
        Me.lbl_mode.AutoSize = True
        Me.lbl_mode.BackColor = System.Drawing.Color.White
        Me.lbl_mode.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_mode.Location = New System.Drawing.Point(33, 42)
        Me.lbl_mode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_mode.Name = "lbl_mode"
        Me.lbl_mode.Size = New System.Drawing.Size(59, 23)
        Me.lbl_mode.TabIndex = 49
        Me.lbl_mode.Text = "Mode"
        '
        'chkbx_loop_phase
        '
        Me.chkbx_loop_phase.AutoSize = True
        Me.chkbx_loop_phase.BackColor = System.Drawing.Color.White
        Me.chkbx_loop_phase.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbx_loop_phase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkbx_loop_phase.Location = New System.Drawing.Point(1154, 55)
        Me.chkbx_loop_phase.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkbx_loop_phase.Name = "chkbx_loop_phase"
        Me.chkbx_loop_phase.Size = New System.Drawing.Size(83, 27)
        Me.chkbx_loop_phase.TabIndex = 61
        Me.chkbx_loop_phase.Text = "Phase"
        Me.chkbx_loop_phase.UseVisualStyleBackColor = False
        '
        'chkbx_dig_gain
        '
        Me.chkbx_dig_gain.AutoSize = True
        Me.chkbx_dig_gain.BackColor = System.Drawing.Color.White
        Me.chkbx_dig_gain.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbx_dig_gain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.chkbx_dig_gain.Location = New System.Drawing.Point(792, 20)
        Me.chkbx_dig_gain.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkbx_dig_gain.Name = "chkbx_dig_gain"
        Me.chkbx_dig_gain.Size = New System.Drawing.Size(73, 27)
        Me.chkbx_dig_gain.TabIndex = 54
        Me.chkbx_dig_gain.Text = "Gain"
        Me.chkbx_dig_gain.UseVisualStyleBackColor = False
        '
        'chkbx_loop_gain
        '
        Me.chkbx_loop_gain.AutoSize = True
        Me.chkbx_loop_gain.BackColor = System.Drawing.Color.White
        Me.chkbx_loop_gain.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbx_loop_gain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkbx_loop_gain.Location = New System.Drawing.Point(1068, 55)
        Me.chkbx_loop_gain.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkbx_loop_gain.Name = "chkbx_loop_gain"
        Me.chkbx_loop_gain.Size = New System.Drawing.Size(73, 27)
        Me.chkbx_loop_gain.TabIndex = 60
        Me.chkbx_loop_gain.Text = "Gain"
        Me.chkbx_loop_gain.UseVisualStyleBackColor = False
        '
        'rdbtn_normal
        '
        Me.rdbtn_normal.AutoSize = True
        Me.rdbtn_normal.BackColor = System.Drawing.Color.White
        Me.rdbtn_normal.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbtn_normal.Location = New System.Drawing.Point(100, 38)
        Me.rdbtn_normal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rdbtn_normal.Name = "rdbtn_normal"
        Me.rdbtn_normal.Size = New System.Drawing.Size(96, 27)
        Me.rdbtn_normal.TabIndex = 50
        Me.rdbtn_normal.TabStop = True
        Me.rdbtn_normal.Text = "Normal"
        Me.rdbtn_normal.UseVisualStyleBackColor = False
        '
        'chkbx_fb_phase
        '
        Me.chkbx_fb_phase.AutoSize = True
        Me.chkbx_fb_phase.BackColor = System.Drawing.Color.White
        Me.chkbx_fb_phase.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbx_fb_phase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.chkbx_fb_phase.Location = New System.Drawing.Point(1155, 20)
        Me.chkbx_fb_phase.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkbx_fb_phase.Name = "chkbx_fb_phase"
        Me.chkbx_fb_phase.Size = New System.Drawing.Size(83, 27)
        Me.chkbx_fb_phase.TabIndex = 59
        Me.chkbx_fb_phase.Text = "Phase"
        Me.chkbx_fb_phase.UseVisualStyleBackColor = False
        '
        'rdbtn_light_load
        '
        Me.rdbtn_light_load.AutoSize = True
        Me.rdbtn_light_load.BackColor = System.Drawing.Color.White
        Me.rdbtn_light_load.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbtn_light_load.Location = New System.Drawing.Point(207, 38)
        Me.rdbtn_light_load.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rdbtn_light_load.Name = "rdbtn_light_load"
        Me.rdbtn_light_load.Size = New System.Drawing.Size(123, 27)
        Me.rdbtn_light_load.TabIndex = 51
        Me.rdbtn_light_load.TabStop = True
        Me.rdbtn_light_load.Text = "Light-Load"
        Me.rdbtn_light_load.UseVisualStyleBackColor = False
        '
        'chkbx_fb_gain
        '
        Me.chkbx_fb_gain.AutoSize = True
        Me.chkbx_fb_gain.BackColor = System.Drawing.Color.White
        Me.chkbx_fb_gain.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbx_fb_gain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.chkbx_fb_gain.Location = New System.Drawing.Point(1070, 20)
        Me.chkbx_fb_gain.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkbx_fb_gain.Name = "chkbx_fb_gain"
        Me.chkbx_fb_gain.Size = New System.Drawing.Size(73, 27)
        Me.chkbx_fb_gain.TabIndex = 58
        Me.chkbx_fb_gain.Text = "Gain"
        Me.chkbx_fb_gain.UseVisualStyleBackColor = False
        '
        'rdbtn_soft_start
        '
        Me.rdbtn_soft_start.AutoSize = True
        Me.rdbtn_soft_start.BackColor = System.Drawing.Color.White
        Me.rdbtn_soft_start.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbtn_soft_start.Location = New System.Drawing.Point(342, 38)
        Me.rdbtn_soft_start.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.rdbtn_soft_start.Name = "rdbtn_soft_start"
        Me.rdbtn_soft_start.Size = New System.Drawing.Size(112, 27)
        Me.rdbtn_soft_start.TabIndex = 52
        Me.rdbtn_soft_start.TabStop = True
        Me.rdbtn_soft_start.Text = "Soft-Start"
        Me.rdbtn_soft_start.UseVisualStyleBackColor = False
        '
        'chkbx_LC_phase
        '
        Me.chkbx_LC_phase.AutoSize = True
        Me.chkbx_LC_phase.BackColor = System.Drawing.Color.White
        Me.chkbx_LC_phase.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbx_LC_phase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.chkbx_LC_phase.Location = New System.Drawing.Point(878, 55)
        Me.chkbx_LC_phase.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkbx_LC_phase.Name = "chkbx_LC_phase"
        Me.chkbx_LC_phase.Size = New System.Drawing.Size(83, 27)
        Me.chkbx_LC_phase.TabIndex = 57
        Me.chkbx_LC_phase.Text = "Phase"
        Me.chkbx_LC_phase.UseVisualStyleBackColor = False
        '
        'chkbx_controls
        '
        Me.chkbx_controls.AutoSize = True
        Me.chkbx_controls.BackColor = System.Drawing.Color.White
        Me.chkbx_controls.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbx_controls.Location = New System.Drawing.Point(465, 40)
        Me.chkbx_controls.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkbx_controls.Name = "chkbx_controls"
        Me.chkbx_controls.Size = New System.Drawing.Size(163, 27)
        Me.chkbx_controls.TabIndex = 53
        Me.chkbx_controls.Text = "Enable Controls"
        Me.chkbx_controls.UseVisualStyleBackColor = False
        '
        'chkbx_LC_gain
        '
        Me.chkbx_LC_gain.AutoSize = True
        Me.chkbx_LC_gain.BackColor = System.Drawing.Color.White
        Me.chkbx_LC_gain.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbx_LC_gain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.chkbx_LC_gain.Location = New System.Drawing.Point(792, 55)
        Me.chkbx_LC_gain.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkbx_LC_gain.Name = "chkbx_LC_gain"
        Me.chkbx_LC_gain.Size = New System.Drawing.Size(73, 27)
        Me.chkbx_LC_gain.TabIndex = 56
        Me.chkbx_LC_gain.Text = "Gain"
        Me.chkbx_LC_gain.UseVisualStyleBackColor = False
        '
        'chkbx_dig_phase
        '
        Me.chkbx_dig_phase.AutoSize = True
        Me.chkbx_dig_phase.BackColor = System.Drawing.Color.White
        Me.chkbx_dig_phase.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbx_dig_phase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkbx_dig_phase.Location = New System.Drawing.Point(878, 20)
        Me.chkbx_dig_phase.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.chkbx_dig_phase.Name = "chkbx_dig_phase"
        Me.chkbx_dig_phase.Size = New System.Drawing.Size(83, 27)
        Me.chkbx_dig_phase.TabIndex = 55
        Me.chkbx_dig_phase.Text = "Phase"
        Me.chkbx_dig_phase.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.pnl_cmd_vals)
        Me.Panel1.Controls.Add(Me.pnl_full_loop_calc)
        Me.Panel1.Controls.Add(Me.pnl_show_cmd_vals)
        Me.Panel1.Controls.Add(Me.pnl_show_full_loop_calc)
        Me.Panel1.Controls.Add(Me.cnd_LFG)
        Me.Panel1.Controls.Add(Me.cnd_ZF)
        Me.Panel1.Controls.Add(Me.cnd_HFGPF)
        Me.Panel1.Location = New System.Drawing.Point(30, 92)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1218, 695)
        Me.Panel1.TabIndex = 71
        Me.Panel1.TabStop = False
        '
        'pnl_cmd_vals
        '
        Me.pnl_cmd_vals.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnl_cmd_vals.Controls.Add(Me.lbl_hfg_val)
        Me.pnl_cmd_vals.Controls.Add(Me.lbl_pf)
        Me.pnl_cmd_vals.Controls.Add(Me.lbl_pf_val)
        Me.pnl_cmd_vals.Controls.Add(Me.lbl_lfg)
        Me.pnl_cmd_vals.Controls.Add(Me.lbl_zf_val)
        Me.pnl_cmd_vals.Controls.Add(Me.lbl_lfg_val)
        Me.pnl_cmd_vals.Controls.Add(Me.lbl_zf)
        Me.pnl_cmd_vals.Controls.Add(Me.lbl_hfg)
        Me.pnl_cmd_vals.Location = New System.Drawing.Point(52, 45)
        Me.pnl_cmd_vals.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnl_cmd_vals.Name = "pnl_cmd_vals"
        Me.pnl_cmd_vals.Size = New System.Drawing.Size(884, 37)
        Me.pnl_cmd_vals.TabIndex = 34
        Me.pnl_cmd_vals.TabStop = False
        '
        'lbl_hfg_val
        '
        Me.lbl_hfg_val.AutoSize = True
        Me.lbl_hfg_val.BackColor = System.Drawing.Color.Transparent
        Me.lbl_hfg_val.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_hfg_val.ForeColor = System.Drawing.Color.White
        Me.lbl_hfg_val.Location = New System.Drawing.Point(831, 6)
        Me.lbl_hfg_val.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_hfg_val.Name = "lbl_hfg_val"
        Me.lbl_hfg_val.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_hfg_val.Size = New System.Drawing.Size(40, 23)
        Me.lbl_hfg_val.TabIndex = 42
        Me.lbl_hfg_val.Text = "255"
        '
        'lbl_pf
        '
        Me.lbl_pf.AutoSize = True
        Me.lbl_pf.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pf.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pf.ForeColor = System.Drawing.Color.White
        Me.lbl_pf.Location = New System.Drawing.Point(446, 6)
        Me.lbl_pf.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_pf.Name = "lbl_pf"
        Me.lbl_pf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_pf.Size = New System.Drawing.Size(87, 23)
        Me.lbl_pf.TabIndex = 38
        Me.lbl_pf.Text = "Pole Freq"
        '
        'lbl_pf_val
        '
        Me.lbl_pf_val.AutoSize = True
        Me.lbl_pf_val.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pf_val.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pf_val.ForeColor = System.Drawing.Color.White
        Me.lbl_pf_val.Location = New System.Drawing.Point(634, 6)
        Me.lbl_pf_val.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_pf_val.Name = "lbl_pf_val"
        Me.lbl_pf_val.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_pf_val.Size = New System.Drawing.Size(40, 23)
        Me.lbl_pf_val.TabIndex = 41
        Me.lbl_pf_val.Text = "255"
        '
        'lbl_lfg
        '
        Me.lbl_lfg.AutoSize = True
        Me.lbl_lfg.BackColor = System.Drawing.Color.Transparent
        Me.lbl_lfg.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lfg.ForeColor = System.Drawing.Color.White
        Me.lbl_lfg.Location = New System.Drawing.Point(8, 6)
        Me.lbl_lfg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_lfg.Name = "lbl_lfg"
        Me.lbl_lfg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_lfg.Size = New System.Drawing.Size(126, 23)
        Me.lbl_lfg.TabIndex = 35
        Me.lbl_lfg.Text = "Low Freq Gain"
        '
        'lbl_zf_val
        '
        Me.lbl_zf_val.AutoSize = True
        Me.lbl_zf_val.BackColor = System.Drawing.Color.Transparent
        Me.lbl_zf_val.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_zf_val.ForeColor = System.Drawing.Color.White
        Me.lbl_zf_val.Location = New System.Drawing.Point(393, 6)
        Me.lbl_zf_val.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_zf_val.Name = "lbl_zf_val"
        Me.lbl_zf_val.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_zf_val.Size = New System.Drawing.Size(40, 23)
        Me.lbl_zf_val.TabIndex = 40
        Me.lbl_zf_val.Text = "255"
        '
        'lbl_lfg_val
        '
        Me.lbl_lfg_val.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_lfg_val.AutoSize = True
        Me.lbl_lfg_val.BackColor = System.Drawing.Color.Transparent
        Me.lbl_lfg_val.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lfg_val.ForeColor = System.Drawing.Color.White
        Me.lbl_lfg_val.Location = New System.Drawing.Point(202, 6)
        Me.lbl_lfg_val.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_lfg_val.Name = "lbl_lfg_val"
        Me.lbl_lfg_val.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_lfg_val.Size = New System.Drawing.Size(40, 23)
        Me.lbl_lfg_val.TabIndex = 39
        Me.lbl_lfg_val.Text = "255"
        '
        'lbl_zf
        '
        Me.lbl_zf.AutoSize = True
        Me.lbl_zf.BackColor = System.Drawing.Color.Transparent
        Me.lbl_zf.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_zf.ForeColor = System.Drawing.Color.White
        Me.lbl_zf.Location = New System.Drawing.Point(250, 6)
        Me.lbl_zf.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_zf.Name = "lbl_zf"
        Me.lbl_zf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_zf.Size = New System.Drawing.Size(89, 23)
        Me.lbl_zf.TabIndex = 36
        Me.lbl_zf.Text = "Zero Freq"
        '
        'lbl_hfg
        '
        Me.lbl_hfg.AutoSize = True
        Me.lbl_hfg.BackColor = System.Drawing.Color.Transparent
        Me.lbl_hfg.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_hfg.ForeColor = System.Drawing.Color.White
        Me.lbl_hfg.Location = New System.Drawing.Point(682, 6)
        Me.lbl_hfg.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_hfg.Name = "lbl_hfg"
        Me.lbl_hfg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_hfg.Size = New System.Drawing.Size(132, 23)
        Me.lbl_hfg.TabIndex = 37
        Me.lbl_hfg.Text = "High Freq Gain"
        '
        'pnl_full_loop_calc
        '
        Me.pnl_full_loop_calc.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnl_full_loop_calc.Controls.Add(Me.lbl_gm_val)
        Me.pnl_full_loop_calc.Controls.Add(Me.lbl_gx)
        Me.pnl_full_loop_calc.Controls.Add(Me.lbl_px_val)
        Me.pnl_full_loop_calc.Controls.Add(Me.lbl_pm)
        Me.pnl_full_loop_calc.Controls.Add(Me.lbl_pm_val)
        Me.pnl_full_loop_calc.Controls.Add(Me.lbl_px)
        Me.pnl_full_loop_calc.Controls.Add(Me.lbl_gx_val)
        Me.pnl_full_loop_calc.Controls.Add(Me.lbl_gm)
        Me.pnl_full_loop_calc.Location = New System.Drawing.Point(52, 9)
        Me.pnl_full_loop_calc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnl_full_loop_calc.Name = "pnl_full_loop_calc"
        Me.pnl_full_loop_calc.Size = New System.Drawing.Size(884, 37)
        Me.pnl_full_loop_calc.TabIndex = 26
        Me.pnl_full_loop_calc.TabStop = False
        '
        'lbl_gm_val
        '
        Me.lbl_gm_val.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_gm_val.AutoSize = True
        Me.lbl_gm_val.BackColor = System.Drawing.Color.Transparent
        Me.lbl_gm_val.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gm_val.ForeColor = System.Drawing.Color.White
        Me.lbl_gm_val.Location = New System.Drawing.Point(816, 6)
        Me.lbl_gm_val.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_gm_val.Name = "lbl_gm_val"
        Me.lbl_gm_val.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gm_val.Size = New System.Drawing.Size(54, 23)
        Me.lbl_gm_val.TabIndex = 33
        Me.lbl_gm_val.Text = "-1 dB"
        '
        'lbl_gx
        '
        Me.lbl_gx.AutoSize = True
        Me.lbl_gx.BackColor = System.Drawing.Color.Transparent
        Me.lbl_gx.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gx.ForeColor = System.Drawing.Color.White
        Me.lbl_gx.Location = New System.Drawing.Point(8, 6)
        Me.lbl_gx.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_gx.Name = "lbl_gx"
        Me.lbl_gx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gx.Size = New System.Drawing.Size(132, 23)
        Me.lbl_gx.TabIndex = 26
        Me.lbl_gx.Text = "Gain Crossover"
        '
        'lbl_px_val
        '
        Me.lbl_px_val.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_px_val.AutoSize = True
        Me.lbl_px_val.BackColor = System.Drawing.Color.Transparent
        Me.lbl_px_val.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_px_val.ForeColor = System.Drawing.Color.White
        Me.lbl_px_val.Location = New System.Drawing.Point(594, 6)
        Me.lbl_px_val.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_px_val.Name = "lbl_px_val"
        Me.lbl_px_val.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_px_val.Size = New System.Drawing.Size(81, 23)
        Me.lbl_px_val.TabIndex = 32
        Me.lbl_px_val.Text = "19.5 KHz"
        '
        'lbl_pm
        '
        Me.lbl_pm.AutoSize = True
        Me.lbl_pm.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pm.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pm.ForeColor = System.Drawing.Color.White
        Me.lbl_pm.Location = New System.Drawing.Point(250, 6)
        Me.lbl_pm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_pm.Name = "lbl_pm"
        Me.lbl_pm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_pm.Size = New System.Drawing.Size(120, 23)
        Me.lbl_pm.TabIndex = 27
        Me.lbl_pm.Text = "Phase Margin"
        '
        'lbl_pm_val
        '
        Me.lbl_pm_val.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_pm_val.AutoSize = True
        Me.lbl_pm_val.BackColor = System.Drawing.Color.Transparent
        Me.lbl_pm_val.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_pm_val.ForeColor = System.Drawing.Color.White
        Me.lbl_pm_val.Location = New System.Drawing.Point(398, 6)
        Me.lbl_pm_val.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_pm_val.Name = "lbl_pm_val"
        Me.lbl_pm_val.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_pm_val.Size = New System.Drawing.Size(34, 23)
        Me.lbl_pm_val.TabIndex = 31
        Me.lbl_pm_val.Text = "-8°"
        '
        'lbl_px
        '
        Me.lbl_px.AutoSize = True
        Me.lbl_px.BackColor = System.Drawing.Color.Transparent
        Me.lbl_px.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_px.ForeColor = System.Drawing.Color.White
        Me.lbl_px.Location = New System.Drawing.Point(446, 6)
        Me.lbl_px.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_px.Name = "lbl_px"
        Me.lbl_px.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_px.Size = New System.Drawing.Size(142, 23)
        Me.lbl_px.TabIndex = 28
        Me.lbl_px.Text = "Phase Crossover"
        '
        'lbl_gx_val
        '
        Me.lbl_gx_val.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_gx_val.AutoSize = True
        Me.lbl_gx_val.BackColor = System.Drawing.Color.Transparent
        Me.lbl_gx_val.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gx_val.ForeColor = System.Drawing.Color.White
        Me.lbl_gx_val.Location = New System.Drawing.Point(162, 6)
        Me.lbl_gx_val.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_gx_val.Name = "lbl_gx_val"
        Me.lbl_gx_val.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gx_val.Size = New System.Drawing.Size(81, 23)
        Me.lbl_gx_val.TabIndex = 30
        Me.lbl_gx_val.Text = "20.9 KHz"
        '
        'lbl_gm
        '
        Me.lbl_gm.AutoSize = True
        Me.lbl_gm.BackColor = System.Drawing.Color.Transparent
        Me.lbl_gm.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gm.ForeColor = System.Drawing.Color.White
        Me.lbl_gm.Location = New System.Drawing.Point(682, 6)
        Me.lbl_gm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_gm.Name = "lbl_gm"
        Me.lbl_gm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gm.Size = New System.Drawing.Size(110, 23)
        Me.lbl_gm.TabIndex = 29
        Me.lbl_gm.Text = "Gain Margin"
        '
        'pnl_show_cmd_vals
        '
        Me.pnl_show_cmd_vals.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnl_show_cmd_vals.Controls.Add(Me.lbl_cmd_vals)
        Me.pnl_show_cmd_vals.Location = New System.Drawing.Point(932, 45)
        Me.pnl_show_cmd_vals.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnl_show_cmd_vals.Name = "pnl_show_cmd_vals"
        Me.pnl_show_cmd_vals.Size = New System.Drawing.Size(234, 37)
        Me.pnl_show_cmd_vals.TabIndex = 6
        Me.pnl_show_cmd_vals.TabStop = False
        '
        'lbl_cmd_vals
        '
        Me.lbl_cmd_vals.AutoSize = True
        Me.lbl_cmd_vals.BackColor = System.Drawing.Color.Transparent
        Me.lbl_cmd_vals.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cmd_vals.ForeColor = System.Drawing.Color.White
        Me.lbl_cmd_vals.Location = New System.Drawing.Point(34, 6)
        Me.lbl_cmd_vals.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_cmd_vals.Name = "lbl_cmd_vals"
        Me.lbl_cmd_vals.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_cmd_vals.Size = New System.Drawing.Size(173, 23)
        Me.lbl_cmd_vals.TabIndex = 27
        Me.lbl_cmd_vals.Text = "◀ Command Values"
        '
        'pnl_show_full_loop_calc
        '
        Me.pnl_show_full_loop_calc.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.pnl_show_full_loop_calc.Controls.Add(Me.lbl_full_loop_calc)
        Me.pnl_show_full_loop_calc.Location = New System.Drawing.Point(932, 9)
        Me.pnl_show_full_loop_calc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnl_show_full_loop_calc.Name = "pnl_show_full_loop_calc"
        Me.pnl_show_full_loop_calc.Size = New System.Drawing.Size(234, 37)
        Me.pnl_show_full_loop_calc.TabIndex = 3
        Me.pnl_show_full_loop_calc.TabStop = False
        '
        'lbl_full_loop_calc
        '
        Me.lbl_full_loop_calc.AutoSize = True
        Me.lbl_full_loop_calc.BackColor = System.Drawing.Color.Transparent
        Me.lbl_full_loop_calc.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_full_loop_calc.ForeColor = System.Drawing.Color.White
        Me.lbl_full_loop_calc.Location = New System.Drawing.Point(20, 6)
        Me.lbl_full_loop_calc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_full_loop_calc.Name = "lbl_full_loop_calc"
        Me.lbl_full_loop_calc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_full_loop_calc.Size = New System.Drawing.Size(201, 23)
        Me.lbl_full_loop_calc.TabIndex = 28
        Me.lbl_full_loop_calc.Text = "◀ Full Loop Calculation"
        '
        'lbl_ef_val
        '
        Me.lbl_ef_val.AutoSize = True
        Me.lbl_ef_val.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ef_val.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ef_val.ForeColor = System.Drawing.Color.White
        Me.lbl_ef_val.Location = New System.Drawing.Point(554, 4)
        Me.lbl_ef_val.Name = "lbl_ef_val"
        Me.lbl_ef_val.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ef_val.Size = New System.Drawing.Size(26, 16)
        Me.lbl_ef_val.TabIndex = 44
        Me.lbl_ef_val.Text = "255"
        '
        'lbl_ef
        '
        Me.lbl_ef.AutoSize = True
        Me.lbl_ef.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ef.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ef.ForeColor = System.Drawing.Color.White
        Me.lbl_ef.Location = New System.Drawing.Point(507, 4)
        Me.lbl_ef.Name = "lbl_ef"
        Me.lbl_ef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ef.Size = New System.Drawing.Size(40, 16)
        Me.lbl_ef.TabIndex = 43
        Me.lbl_ef.Text = "E Freq"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.btn_CopyFilt)
        Me.GroupBox2.Controls.Add(Me.cmbx_copy_to)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cmbx_copy_from)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(1257, 562)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(213, 191)
        Me.GroupBox2.TabIndex = 76
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Copy Filter Settings"
        '
        'cmbx_copy_to
        '
        Me.cmbx_copy_to.AutoCompleteCustomSource.AddRange(New String() {"Normal", "Light-Load", "Soft-Start"})
        Me.cmbx_copy_to.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbx_copy_to.FormattingEnabled = True
        Me.cmbx_copy_to.Items.AddRange(New Object() {"Normal", "Light-Load", "Soft-Start"})
        Me.cmbx_copy_to.Location = New System.Drawing.Point(66, 82)
        Me.cmbx_copy_to.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbx_copy_to.Name = "cmbx_copy_to"
        Me.cmbx_copy_to.Size = New System.Drawing.Size(136, 32)
        Me.cmbx_copy_to.TabIndex = 86
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label4.Location = New System.Drawing.Point(32, 88)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 23)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "To"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.Location = New System.Drawing.Point(10, 40)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 23)
        Me.Label3.TabIndex = 73
        Me.Label3.Text = "From"
        '
        'cmbx_copy_from
        '
        Me.cmbx_copy_from.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbx_copy_from.FormattingEnabled = True
        Me.cmbx_copy_from.Items.AddRange(New Object() {"Normal", "Light-Load", "Soft-Start"})
        Me.cmbx_copy_from.Location = New System.Drawing.Point(66, 34)
        Me.cmbx_copy_from.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbx_copy_from.Name = "cmbx_copy_from"
        Me.cmbx_copy_from.Size = New System.Drawing.Size(136, 32)
        Me.cmbx_copy_from.TabIndex = 83
        '
        'txbx_NomFreq
        '
        Me.txbx_NomFreq.Location = New System.Drawing.Point(36, 32)
        Me.txbx_NomFreq.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txbx_NomFreq.Name = "txbx_NomFreq"
        Me.txbx_NomFreq.Size = New System.Drawing.Size(148, 29)
        Me.txbx_NomFreq.TabIndex = 100
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.txbx_NomFreq)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(1257, 471)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(213, 82)
        Me.GroupBox1.TabIndex = 88
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Nominal Freq (kHz)"
        '
        'btn_ApplySettings
        '
        Me.btn_ApplySettings.BackColor = System.Drawing.Color.Transparent
        Me.btn_ApplySettings.BackgroundImage = CType(resources.GetObject("btn_ApplySettings.BackgroundImage"), System.Drawing.Image)
        Me.btn_ApplySettings.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_ApplySettings.ForeColor = System.Drawing.Color.White
        Me.btn_ApplySettings.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_ApplySettings.Location = New System.Drawing.Point(1287, 402)
        Me.btn_ApplySettings.Name = "btn_ApplySettings"
        Me.btn_ApplySettings.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_ApplySettings.Size = New System.Drawing.Size(154, 48)
        Me.btn_ApplySettings.TabIndex = 89
        Me.btn_ApplySettings.Text = "Apply Settings"
        '
        'btn_CopyFilt
        '
        Me.btn_CopyFilt.BackColor = System.Drawing.Color.Transparent
        Me.btn_CopyFilt.BackgroundImage = CType(resources.GetObject("btn_CopyFilt.BackgroundImage"), System.Drawing.Image)
        Me.btn_CopyFilt.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_CopyFilt.ForeColor = System.Drawing.Color.White
        Me.btn_CopyFilt.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_CopyFilt.Location = New System.Drawing.Point(48, 128)
        Me.btn_CopyFilt.Name = "btn_CopyFilt"
        Me.btn_CopyFilt.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_CopyFilt.Size = New System.Drawing.Size(125, 48)
        Me.btn_CopyFilt.TabIndex = 87
        Me.btn_CopyFilt.Text = "Copy"
        '
        'cnd_LFG
        '
        Me.cnd_LFG.BackColor = System.Drawing.Color.Transparent
        Me.cnd_LFG.BackgroundImage = CType(resources.GetObject("cnd_LFG.BackgroundImage"), System.Drawing.Image)
        Me.cnd_LFG.Location = New System.Drawing.Point(210, 325)
        Me.cnd_LFG.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.cnd_LFG.Name = "cnd_LFG"
        Me.cnd_LFG.Size = New System.Drawing.Size(22, 92)
        Me.cnd_LFG.TabIndex = 72
        '
        'cnd_ZF
        '
        Me.cnd_ZF.BackColor = System.Drawing.Color.Transparent
        Me.cnd_ZF.BackgroundImage = CType(resources.GetObject("cnd_ZF.BackgroundImage"), System.Drawing.Image)
        Me.cnd_ZF.Location = New System.Drawing.Point(562, 445)
        Me.cnd_ZF.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.cnd_ZF.Name = "cnd_ZF"
        Me.cnd_ZF.Size = New System.Drawing.Size(22, 92)
        Me.cnd_ZF.TabIndex = 72
        '
        'cnd_HFGPF
        '
        Me.cnd_HFGPF.BackColor = System.Drawing.Color.Transparent
        Me.cnd_HFGPF.BackgroundImage = CType(resources.GetObject("cnd_HFGPF.BackgroundImage"), System.Drawing.Image)
        Me.cnd_HFGPF.Location = New System.Drawing.Point(722, 395)
        Me.cnd_HFGPF.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.cnd_HFGPF.Name = "cnd_HFGPF"
        Me.cnd_HFGPF.Size = New System.Drawing.Size(90, 92)
        Me.cnd_HFGPF.TabIndex = 72
        '
        'btn_copyFilter
        '
        Me.btn_copyFilter.BackColor = System.Drawing.Color.Transparent
        Me.btn_copyFilter.BackgroundImage = CType(resources.GetObject("btn_copyFilter.BackgroundImage"), System.Drawing.Image)
        Me.btn_copyFilter.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_copyFilter.ForeColor = System.Drawing.Color.White
        Me.btn_copyFilter.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_copyFilter.Location = New System.Drawing.Point(6, 84)
        Me.btn_copyFilter.Name = "btn_copyFilter"
        Me.btn_copyFilter.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_copyFilter.Size = New System.Drawing.Size(130, 34)
        Me.btn_copyFilter.TabIndex = 87
        Me.btn_copyFilter.Text = "Copy"
        '
        'Exit_button1
        '
        Me.Exit_button1.BackColor = System.Drawing.Color.Transparent
        Me.Exit_button1.FlatAppearance.BorderSize = 0
        Me.Exit_button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Exit_button1.ForeColor = System.Drawing.Color.Black
        Me.Exit_button1.HoverBackColor = System.Drawing.Color.DarkRed
        Me.Exit_button1.HoverTextColor = System.Drawing.Color.White
        Me.Exit_button1.Location = New System.Drawing.Point(963, 15)
        Me.Exit_button1.Name = "Exit_button1"
        Me.Exit_button1.OriginalBackColor = System.Drawing.Color.Transparent
        Me.Exit_button1.OriginalTextColor = System.Drawing.Color.Black
        Me.Exit_button1.Size = New System.Drawing.Size(25, 25)
        Me.Exit_button1.TabIndex = 98
        Me.Exit_button1.Text = "X"
        Me.Exit_button1.UseVisualStyleBackColor = False
        '
        'btn_Exit
        '
        Me.btn_Exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_Exit.FlatAppearance.BorderSize = 0
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.Black
        Me.btn_Exit.HoverBackColor = System.Drawing.Color.DarkRed
        Me.btn_Exit.HoverTextColor = System.Drawing.Color.White
        Me.btn_Exit.Location = New System.Drawing.Point(1475, 0)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.OriginalBackColor = System.Drawing.Color.Transparent
        Me.btn_Exit.OriginalTextColor = System.Drawing.Color.Black
        Me.btn_Exit.Size = New System.Drawing.Size(25, 25)
        Me.btn_Exit.TabIndex = 90
        Me.btn_Exit.Text = "X"
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'frm_Filter_New
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1500, 806)
        Me.Controls.Add(Me.btn_Exit)
        Me.Controls.Add(Me.btn_ApplySettings)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lbl_loop)
        Me.Controls.Add(Me.lbl_fb)
        Me.Controls.Add(Me.lbl_LC)
        Me.Controls.Add(Me.lbl_dig)
        Me.Controls.Add(Me.lbl_mode)
        Me.Controls.Add(Me.chkbx_loop_phase)
        Me.Controls.Add(Me.chkbx_dig_gain)
        Me.Controls.Add(Me.chkbx_loop_gain)
        Me.Controls.Add(Me.rdbtn_normal)
        Me.Controls.Add(Me.chkbx_fb_phase)
        Me.Controls.Add(Me.rdbtn_light_load)
        Me.Controls.Add(Me.chkbx_fb_gain)
        Me.Controls.Add(Me.rdbtn_soft_start)
        Me.Controls.Add(Me.chkbx_LC_phase)
        Me.Controls.Add(Me.chkbx_controls)
        Me.Controls.Add(Me.chkbx_LC_gain)
        Me.Controls.Add(Me.chkbx_dig_phase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frm_Filter_New"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm_Filter_New"
        CType(Me.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.pnl_cmd_vals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_cmd_vals.ResumeLayout(False)
        Me.pnl_cmd_vals.PerformLayout()
        CType(Me.pnl_full_loop_calc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_full_loop_calc.ResumeLayout(False)
        Me.pnl_full_loop_calc.PerformLayout()
        CType(Me.pnl_show_cmd_vals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_show_cmd_vals.ResumeLayout(False)
        Me.pnl_show_cmd_vals.PerformLayout()
        CType(Me.pnl_show_full_loop_calc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_show_full_loop_calc.ResumeLayout(False)
        Me.pnl_show_full_loop_calc.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

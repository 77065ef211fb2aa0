Partial Class frm_Filter
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Filter))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rdbtn_FilterMode = New System.Windows.Forms.RadioButton()
        Me.rdbtn_FilterMode2 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ckbx_FLP = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ckbx_FLG = New System.Windows.Forms.CheckBox()
        Me.ckbx_FP = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ckbx_FG = New System.Windows.Forms.CheckBox()
        Me.ckbx_LCP = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ckbx_LCG = New System.Windows.Forms.CheckBox()
        Me.ckbx_DP = New System.Windows.Forms.CheckBox()
        Me.ckbx_DG = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.lbl_GainCross = New System.Windows.Forms.Label()
        Me.lbl_PhaseMargin = New System.Windows.Forms.Label()
        Me.lbl_GainMargin = New System.Windows.Forms.Label()
        Me.lbl_PhaseCross = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.rdbtn_FilterMode3 = New System.Windows.Forms.RadioButton()
        Me.cmb_Copy = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btn_Copy = New System.Windows.Forms.Button()
        Me.txbx_NomFreq = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1000, 50)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'btn_Close
        '
        Me.btn_Close.BackColor = System.Drawing.Color.Transparent
        Me.btn_Close.BackgroundImage = CType(resources.GetObject("btn_Close.BackgroundImage"), System.Drawing.Image)
        Me.btn_Close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Close.FlatAppearance.BorderSize = 0
        Me.btn_Close.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Close.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Close.ForeColor = System.Drawing.Color.White
        Me.btn_Close.Location = New System.Drawing.Point(951, 14)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(31, 31)
        Me.btn_Close.TabIndex = 3
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.InitialImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(850, 50)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(150, 474)
        Me.PictureBox2.TabIndex = 16
        Me.PictureBox2.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(873, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Mode"
        '
        'rdbtn_FilterMode
        '
        Me.rdbtn_FilterMode.AutoSize = True
        Me.rdbtn_FilterMode.BackColor = System.Drawing.Color.Transparent
        Me.rdbtn_FilterMode.Location = New System.Drawing.Point(876, 82)
        Me.rdbtn_FilterMode.Name = "rdbtn_FilterMode"
        Me.rdbtn_FilterMode.Size = New System.Drawing.Size(58, 17)
        Me.rdbtn_FilterMode.TabIndex = 18
        Me.rdbtn_FilterMode.Text = "Normal"
        Me.rdbtn_FilterMode.UseVisualStyleBackColor = False
        '
        'rdbtn_FilterMode2
        '
        Me.rdbtn_FilterMode2.AutoSize = True
        Me.rdbtn_FilterMode2.BackColor = System.Drawing.Color.Transparent
        Me.rdbtn_FilterMode2.Location = New System.Drawing.Point(876, 97)
        Me.rdbtn_FilterMode2.Name = "rdbtn_FilterMode2"
        Me.rdbtn_FilterMode2.Size = New System.Drawing.Size(75, 17)
        Me.rdbtn_FilterMode2.TabIndex = 19
        Me.rdbtn_FilterMode2.TabStop = True
        Me.rdbtn_FilterMode2.Text = "Light Load"
        Me.rdbtn_FilterMode2.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(874, 259)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Digital Filter"
        '
        'ckbx_FLP
        '
        Me.ckbx_FLP.AutoSize = True
        Me.ckbx_FLP.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_FLP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbx_FLP.ForeColor = System.Drawing.Color.Red
        Me.ckbx_FLP.Location = New System.Drawing.Point(880, 442)
        Me.ckbx_FLP.Name = "ckbx_FLP"
        Me.ckbx_FLP.Size = New System.Drawing.Size(56, 17)
        Me.ckbx_FLP.TabIndex = 31
        Me.ckbx_FLP.Text = "Phase"
        Me.ckbx_FLP.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(874, 411)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Full Loop"
        '
        'ckbx_FLG
        '
        Me.ckbx_FLG.AutoSize = True
        Me.ckbx_FLG.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_FLG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbx_FLG.ForeColor = System.Drawing.Color.Black
        Me.ckbx_FLG.Location = New System.Drawing.Point(880, 427)
        Me.ckbx_FLG.Name = "ckbx_FLG"
        Me.ckbx_FLG.Size = New System.Drawing.Size(48, 17)
        Me.ckbx_FLG.TabIndex = 29
        Me.ckbx_FLG.Text = "Gain"
        Me.ckbx_FLG.UseVisualStyleBackColor = False
        '
        'ckbx_FP
        '
        Me.ckbx_FP.AutoSize = True
        Me.ckbx_FP.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_FP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbx_FP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ckbx_FP.Location = New System.Drawing.Point(880, 391)
        Me.ckbx_FP.Name = "ckbx_FP"
        Me.ckbx_FP.Size = New System.Drawing.Size(56, 17)
        Me.ckbx_FP.TabIndex = 28
        Me.ckbx_FP.Text = "Phase"
        Me.ckbx_FP.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(874, 360)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Feedback"
        '
        'ckbx_FG
        '
        Me.ckbx_FG.AutoSize = True
        Me.ckbx_FG.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_FG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbx_FG.ForeColor = System.Drawing.Color.Gray
        Me.ckbx_FG.Location = New System.Drawing.Point(880, 376)
        Me.ckbx_FG.Name = "ckbx_FG"
        Me.ckbx_FG.Size = New System.Drawing.Size(48, 17)
        Me.ckbx_FG.TabIndex = 26
        Me.ckbx_FG.Text = "Gain"
        Me.ckbx_FG.UseVisualStyleBackColor = False
        '
        'ckbx_LCP
        '
        Me.ckbx_LCP.AutoSize = True
        Me.ckbx_LCP.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_LCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbx_LCP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ckbx_LCP.Location = New System.Drawing.Point(880, 340)
        Me.ckbx_LCP.Name = "ckbx_LCP"
        Me.ckbx_LCP.Size = New System.Drawing.Size(56, 17)
        Me.ckbx_LCP.TabIndex = 25
        Me.ckbx_LCP.Text = "Phase"
        Me.ckbx_LCP.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(874, 309)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "LC Filter"
        '
        'ckbx_LCG
        '
        Me.ckbx_LCG.AutoSize = True
        Me.ckbx_LCG.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_LCG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbx_LCG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ckbx_LCG.Location = New System.Drawing.Point(880, 325)
        Me.ckbx_LCG.Name = "ckbx_LCG"
        Me.ckbx_LCG.Size = New System.Drawing.Size(48, 17)
        Me.ckbx_LCG.TabIndex = 23
        Me.ckbx_LCG.Text = "Gain"
        Me.ckbx_LCG.UseVisualStyleBackColor = False
        '
        'ckbx_DP
        '
        Me.ckbx_DP.AutoSize = True
        Me.ckbx_DP.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_DP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbx_DP.ForeColor = System.Drawing.Color.Green
        Me.ckbx_DP.Location = New System.Drawing.Point(880, 289)
        Me.ckbx_DP.Name = "ckbx_DP"
        Me.ckbx_DP.Size = New System.Drawing.Size(56, 17)
        Me.ckbx_DP.TabIndex = 22
        Me.ckbx_DP.Text = "Phase"
        Me.ckbx_DP.UseVisualStyleBackColor = False
        '
        'ckbx_DG
        '
        Me.ckbx_DG.AutoSize = True
        Me.ckbx_DG.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_DG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbx_DG.ForeColor = System.Drawing.Color.Blue
        Me.ckbx_DG.Location = New System.Drawing.Point(880, 275)
        Me.ckbx_DG.Name = "ckbx_DG"
        Me.ckbx_DG.Size = New System.Drawing.Size(48, 17)
        Me.ckbx_DG.TabIndex = 21
        Me.ckbx_DG.Text = "Gain"
        Me.ckbx_DG.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(873, 239)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Enable Plot"
        '
        'btn_Apply
        '
        Me.btn_Apply.BackColor = System.Drawing.Color.Transparent
        Me.btn_Apply.BackgroundImage = CType(resources.GetObject("btn_Apply.BackgroundImage"), System.Drawing.Image)
        Me.btn_Apply.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Apply.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Apply.FlatAppearance.BorderSize = 0
        Me.btn_Apply.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Apply.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Apply.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Apply.ForeColor = System.Drawing.Color.White
        Me.btn_Apply.Location = New System.Drawing.Point(860, 465)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(116, 46)
        Me.btn_Apply.TabIndex = 33
        Me.btn_Apply.UseVisualStyleBackColor = False
        '
        'lbl_GainCross
        '
        Me.lbl_GainCross.AutoSize = True
        Me.lbl_GainCross.BackColor = System.Drawing.Color.Transparent
        Me.lbl_GainCross.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GainCross.Location = New System.Drawing.Point(268, 22)
        Me.lbl_GainCross.Name = "lbl_GainCross"
        Me.lbl_GainCross.Size = New System.Drawing.Size(45, 13)
        Me.lbl_GainCross.TabIndex = 34
        Me.lbl_GainCross.Text = "Label7"
        '
        'lbl_PhaseMargin
        '
        Me.lbl_PhaseMargin.AutoSize = True
        Me.lbl_PhaseMargin.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PhaseMargin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PhaseMargin.Location = New System.Drawing.Point(426, 22)
        Me.lbl_PhaseMargin.Name = "lbl_PhaseMargin"
        Me.lbl_PhaseMargin.Size = New System.Drawing.Size(45, 13)
        Me.lbl_PhaseMargin.TabIndex = 35
        Me.lbl_PhaseMargin.Text = "Label8"
        '
        'lbl_GainMargin
        '
        Me.lbl_GainMargin.AutoSize = True
        Me.lbl_GainMargin.BackColor = System.Drawing.Color.Transparent
        Me.lbl_GainMargin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GainMargin.Location = New System.Drawing.Point(745, 22)
        Me.lbl_GainMargin.Name = "lbl_GainMargin"
        Me.lbl_GainMargin.Size = New System.Drawing.Size(45, 13)
        Me.lbl_GainMargin.TabIndex = 37
        Me.lbl_GainMargin.Text = "Label8"
        '
        'lbl_PhaseCross
        '
        Me.lbl_PhaseCross.AutoSize = True
        Me.lbl_PhaseCross.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PhaseCross.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PhaseCross.Location = New System.Drawing.Point(604, 22)
        Me.lbl_PhaseCross.Name = "lbl_PhaseCross"
        Me.lbl_PhaseCross.Size = New System.Drawing.Size(45, 13)
        Me.lbl_PhaseCross.TabIndex = 36
        Me.lbl_PhaseCross.Text = "Label7"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(181, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "Gain Cross-Over :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(351, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Phase Margin :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(510, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 13)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Phase Cross-Over :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(678, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 13)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "Gain Margin :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(77, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 13)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "Full-Loop Values"
        '
        'rdbtn_FilterMode3
        '
        Me.rdbtn_FilterMode3.AutoSize = True
        Me.rdbtn_FilterMode3.BackColor = System.Drawing.Color.Transparent
        Me.rdbtn_FilterMode3.Location = New System.Drawing.Point(876, 112)
        Me.rdbtn_FilterMode3.Name = "rdbtn_FilterMode3"
        Me.rdbtn_FilterMode3.Size = New System.Drawing.Size(69, 17)
        Me.rdbtn_FilterMode3.TabIndex = 43
        Me.rdbtn_FilterMode3.TabStop = True
        Me.rdbtn_FilterMode3.Text = "Soft Start"
        Me.rdbtn_FilterMode3.UseVisualStyleBackColor = False
        '
        'cmb_Copy
        '
        Me.cmb_Copy.FormattingEnabled = True
        Me.cmb_Copy.Location = New System.Drawing.Point(875, 162)
        Me.cmb_Copy.Name = "cmb_Copy"
        Me.cmb_Copy.Size = New System.Drawing.Size(93, 21)
        Me.cmb_Copy.TabIndex = 44
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(868, 143)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 13)
        Me.Label12.TabIndex = 45
        Me.Label12.Text = "Copy filter settings to"
        '
        'btn_Copy
        '
        Me.btn_Copy.BackColor = System.Drawing.Color.Transparent
        Me.btn_Copy.BackgroundImage = CType(resources.GetObject("btn_Copy.BackgroundImage"), System.Drawing.Image)
        Me.btn_Copy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Copy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Copy.FlatAppearance.BorderSize = 0
        Me.btn_Copy.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btn_Copy.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Copy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Copy.ForeColor = System.Drawing.Color.Transparent
        Me.btn_Copy.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Copy.Location = New System.Drawing.Point(861, 185)
        Me.btn_Copy.Name = "btn_Copy"
        Me.btn_Copy.Size = New System.Drawing.Size(116, 42)
        Me.btn_Copy.TabIndex = 46
        Me.btn_Copy.UseVisualStyleBackColor = False
        '
        'txbx_NomFreq
        '
        Me.txbx_NomFreq.Location = New System.Drawing.Point(607, 63)
        Me.txbx_NomFreq.Name = "txbx_NomFreq"
        Me.txbx_NomFreq.Size = New System.Drawing.Size(60, 20)
        Me.txbx_NomFreq.TabIndex = 47
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(472, 66)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(132, 13)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "Nominal Frequency ( kHz )"
        '
        'frm_Filter
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txbx_NomFreq)
        Me.Controls.Add(Me.btn_Copy)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmb_Copy)
        Me.Controls.Add(Me.rdbtn_FilterMode3)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbl_GainMargin)
        Me.Controls.Add(Me.lbl_PhaseCross)
        Me.Controls.Add(Me.lbl_PhaseMargin)
        Me.Controls.Add(Me.lbl_GainCross)
        Me.Controls.Add(Me.btn_Apply)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ckbx_FLP)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ckbx_FLG)
        Me.Controls.Add(Me.ckbx_FP)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ckbx_FG)
        Me.Controls.Add(Me.ckbx_LCP)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ckbx_LCG)
        Me.Controls.Add(Me.ckbx_DP)
        Me.Controls.Add(Me.ckbx_DG)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rdbtn_FilterMode2)
        Me.Controls.Add(Me.rdbtn_FilterMode)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Filter"
        Me.Text = "frm"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rdbtn_FilterMode As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtn_FilterMode2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ckbx_FLP As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class WaveformVSBModulationSelectionBlock
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WaveformVSBModulationSelectionBlock))
        Me.chkbx_VSBModulationEnable = New System.Windows.Forms.CheckBox()
        Me.lbl_VoltSecondModulation = New System.Windows.Forms.Label()
        Me.lbl_Gain = New System.Windows.Forms.Label()
        Me.btn_AutoSetup = New BELNEVIO.button1055()
        Me.cmbx_Gain = New BELNEVIO.coloredComboBox()
        Me.cmbx_VoltSecondModulationValue = New BELNEVIO.coloredComboBox()
        Me.lbl_Settings = New PRIRORIO10xx_GUI.VSBModulationLabel()
        Me.lbl_VSBApplications = New PRIRORIO10xx_GUI.VSBModulationLabel()
        Me.lbl_Sensing = New PRIRORIO10xx_GUI.VSBModulationLabel()
        Me.SR2_VSBModulation = New PRIRORIO10xx_GUI.WaveformVSBModulationSelection()
        Me.SR1_VSBModulation = New PRIRORIO10xx_GUI.WaveformVSBModulationSelection()
        Me.OUTD_VSBModulation = New PRIRORIO10xx_GUI.WaveformVSBModulationSelection()
        Me.OUTC_VSBModulation = New PRIRORIO10xx_GUI.WaveformVSBModulationSelection()
        Me.OUTB_VSBModulation = New PRIRORIO10xx_GUI.WaveformVSBModulationSelection()
        Me.OUTA_VSBModulation = New PRIRORIO10xx_GUI.WaveformVSBModulationSelection()
        Me.SR2VSBModulationSensing = New PRIRORIO10xx_GUI.VSBModulationSensing()
        Me.SR1VSBModulationSensing = New PRIRORIO10xx_GUI.VSBModulationSensing()
        Me.OUTD_VSBModulationSensing = New PRIRORIO10xx_GUI.VSBModulationSensing()
        Me.OUTC_VSBModulationSensing = New PRIRORIO10xx_GUI.VSBModulationSensing()
        Me.OUTB_VSBModulationSensing = New PRIRORIO10xx_GUI.VSBModulationSensing()
        Me.OUTA_VSBModulationSensing = New PRIRORIO10xx_GUI.VSBModulationSensing()
        Me.SuspendLayout()
        '
        'chkbx_VSBModulationEnable
        '
        Me.chkbx_VSBModulationEnable.AutoSize = True
        Me.chkbx_VSBModulationEnable.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbx_VSBModulationEnable.Location = New System.Drawing.Point(11, 169)
        Me.chkbx_VSBModulationEnable.Name = "chkbx_VSBModulationEnable"
        Me.chkbx_VSBModulationEnable.Size = New System.Drawing.Size(62, 20)
        Me.chkbx_VSBModulationEnable.TabIndex = 12
        Me.chkbx_VSBModulationEnable.Text = "Enable"
        Me.chkbx_VSBModulationEnable.UseVisualStyleBackColor = True
        '
        'lbl_VoltSecondModulation
        '
        Me.lbl_VoltSecondModulation.AutoSize = True
        Me.lbl_VoltSecondModulation.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VoltSecondModulation.Location = New System.Drawing.Point(495, 41)
        Me.lbl_VoltSecondModulation.Name = "lbl_VoltSecondModulation"
        Me.lbl_VoltSecondModulation.Size = New System.Drawing.Size(180, 16)
        Me.lbl_VoltSecondModulation.TabIndex = 14
        Me.lbl_VoltSecondModulation.Text = "Volt Second Modulation (+/- ns)"
        '
        'lbl_Gain
        '
        Me.lbl_Gain.AutoSize = True
        Me.lbl_Gain.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Gain.Location = New System.Drawing.Point(643, 71)
        Me.lbl_Gain.Name = "lbl_Gain"
        Me.lbl_Gain.Size = New System.Drawing.Size(32, 16)
        Me.lbl_Gain.TabIndex = 16
        Me.lbl_Gain.Text = "Gain"
        '
        'btn_AutoSetup
        '
        Me.btn_AutoSetup.BackColor = System.Drawing.Color.Transparent
        Me.btn_AutoSetup.BackgroundImage = CType(resources.GetObject("btn_AutoSetup.BackgroundImage"), System.Drawing.Image)
        Me.btn_AutoSetup.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_AutoSetup.ForeColor = System.Drawing.Color.White
        Me.btn_AutoSetup.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_AutoSetup.Location = New System.Drawing.Point(567, 97)
        Me.btn_AutoSetup.Name = "btn_AutoSetup"
        Me.btn_AutoSetup.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_AutoSetup.Size = New System.Drawing.Size(100, 40)
        Me.btn_AutoSetup.TabIndex = 76
        Me.btn_AutoSetup.Text = "Auto Setup"
        '
        'cmbx_Gain
        '
        Me.cmbx_Gain.BorderColor = System.Drawing.Color.DimGray
        Me.cmbx_Gain.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbx_Gain.FormattingEnabled = True
        Me.cmbx_Gain.Items.AddRange(New Object() {"1", "4", "16", "64"})
        Me.cmbx_Gain.Location = New System.Drawing.Point(680, 67)
        Me.cmbx_Gain.Name = "cmbx_Gain"
        Me.cmbx_Gain.Size = New System.Drawing.Size(60, 24)
        Me.cmbx_Gain.TabIndex = 17
        '
        'cmbx_VoltSecondModulationValue
        '
        Me.cmbx_VoltSecondModulationValue.BorderColor = System.Drawing.Color.DimGray
        Me.cmbx_VoltSecondModulationValue.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbx_VoltSecondModulationValue.FormattingEnabled = True
        Me.cmbx_VoltSecondModulationValue.Items.AddRange(New Object() {"160", "80", "40", "20"})
        Me.cmbx_VoltSecondModulationValue.Location = New System.Drawing.Point(680, 37)
        Me.cmbx_VoltSecondModulationValue.Name = "cmbx_VoltSecondModulationValue"
        Me.cmbx_VoltSecondModulationValue.Size = New System.Drawing.Size(60, 24)
        Me.cmbx_VoltSecondModulationValue.TabIndex = 15
        '
        'lbl_Settings
        '
        Me.lbl_Settings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Settings.BackgroundImage = CType(resources.GetObject("lbl_Settings.BackgroundImage"), System.Drawing.Image)
        Me.lbl_Settings.EnableBorders = False
        Me.lbl_Settings.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Settings.Location = New System.Drawing.Point(496, 0)
        Me.lbl_Settings.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Settings.Name = "lbl_Settings"
        Me.lbl_Settings.Size = New System.Drawing.Size(254, 25)
        Me.lbl_Settings.TabIndex = 29
        Me.lbl_Settings.Text = "Settings"
        '
        'lbl_VSBApplications
        '
        Me.lbl_VSBApplications.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_VSBApplications.BackgroundImage = CType(resources.GetObject("lbl_VSBApplications.BackgroundImage"), System.Drawing.Image)
        Me.lbl_VSBApplications.EnableBorders = True
        Me.lbl_VSBApplications.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VSBApplications.Location = New System.Drawing.Point(185, 0)
        Me.lbl_VSBApplications.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_VSBApplications.Name = "lbl_VSBApplications"
        Me.lbl_VSBApplications.Size = New System.Drawing.Size(311, 25)
        Me.lbl_VSBApplications.TabIndex = 28
        Me.lbl_VSBApplications.Text = "VSB Applications"
        '
        'lbl_Sensing
        '
        Me.lbl_Sensing.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Sensing.BackgroundImage = CType(resources.GetObject("lbl_Sensing.BackgroundImage"), System.Drawing.Image)
        Me.lbl_Sensing.EnableBorders = False
        Me.lbl_Sensing.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Sensing.Location = New System.Drawing.Point(85, 0)
        Me.lbl_Sensing.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Sensing.Name = "lbl_Sensing"
        Me.lbl_Sensing.Size = New System.Drawing.Size(100, 25)
        Me.lbl_Sensing.TabIndex = 27
        Me.lbl_Sensing.Text = "Sensing"
        '
        'SR2_VSBModulation
        '
        Me.SR2_VSBModulation.AnnotationFont = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SR2_VSBModulation.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SR2_VSBModulation.BackgroundImage = CType(resources.GetObject("SR2_VSBModulation.BackgroundImage"), System.Drawing.Image)
        Me.SR2_VSBModulation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SR2_VSBModulation.FallingEdgeModulationEnabled = True
        Me.SR2_VSBModulation.FallingEdgeModulationPolarity = PRIRORIO10xx_GUI.WaveformVSBModulationSelection.PolarityTypes.NEGATIVE
        Me.SR2_VSBModulation.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SR2_VSBModulation.Location = New System.Drawing.Point(185, 300)
        Me.SR2_VSBModulation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SR2_VSBModulation.MinimumSize = New System.Drawing.Size(311, 55)
        Me.SR2_VSBModulation.Name = "SR2_VSBModulation"
        Me.SR2_VSBModulation.RisingEdgeModulationEnabled = True
        Me.SR2_VSBModulation.RisingEdgeModulationPolarity = PRIRORIO10xx_GUI.WaveformVSBModulationSelection.PolarityTypes.NEGATIVE
        Me.SR2_VSBModulation.Size = New System.Drawing.Size(311, 55)
        Me.SR2_VSBModulation.TabIndex = 26
        Me.SR2_VSBModulation.WaveformColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.SR2_VSBModulation.WaveformName = "SR2"
        '
        'SR1_VSBModulation
        '
        Me.SR1_VSBModulation.AnnotationFont = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SR1_VSBModulation.BackColor = System.Drawing.Color.White
        Me.SR1_VSBModulation.BackgroundImage = CType(resources.GetObject("SR1_VSBModulation.BackgroundImage"), System.Drawing.Image)
        Me.SR1_VSBModulation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SR1_VSBModulation.FallingEdgeModulationEnabled = True
        Me.SR1_VSBModulation.FallingEdgeModulationPolarity = PRIRORIO10xx_GUI.WaveformVSBModulationSelection.PolarityTypes.NEGATIVE
        Me.SR1_VSBModulation.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SR1_VSBModulation.Location = New System.Drawing.Point(185, 245)
        Me.SR1_VSBModulation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SR1_VSBModulation.MinimumSize = New System.Drawing.Size(311, 55)
        Me.SR1_VSBModulation.Name = "SR1_VSBModulation"
        Me.SR1_VSBModulation.RisingEdgeModulationEnabled = True
        Me.SR1_VSBModulation.RisingEdgeModulationPolarity = PRIRORIO10xx_GUI.WaveformVSBModulationSelection.PolarityTypes.NEGATIVE
        Me.SR1_VSBModulation.Size = New System.Drawing.Size(311, 55)
        Me.SR1_VSBModulation.TabIndex = 25
        Me.SR1_VSBModulation.WaveformColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.SR1_VSBModulation.WaveformName = "SR1"
        '
        'OUTD_VSBModulation
        '
        Me.OUTD_VSBModulation.AnnotationFont = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OUTD_VSBModulation.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OUTD_VSBModulation.BackgroundImage = CType(resources.GetObject("OUTD_VSBModulation.BackgroundImage"), System.Drawing.Image)
        Me.OUTD_VSBModulation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OUTD_VSBModulation.FallingEdgeModulationEnabled = True
        Me.OUTD_VSBModulation.FallingEdgeModulationPolarity = PRIRORIO10xx_GUI.WaveformVSBModulationSelection.PolarityTypes.NEGATIVE
        Me.OUTD_VSBModulation.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OUTD_VSBModulation.Location = New System.Drawing.Point(185, 190)
        Me.OUTD_VSBModulation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.OUTD_VSBModulation.MinimumSize = New System.Drawing.Size(311, 55)
        Me.OUTD_VSBModulation.Name = "OUTD_VSBModulation"
        Me.OUTD_VSBModulation.RisingEdgeModulationEnabled = True
        Me.OUTD_VSBModulation.RisingEdgeModulationPolarity = PRIRORIO10xx_GUI.WaveformVSBModulationSelection.PolarityTypes.NEGATIVE
        Me.OUTD_VSBModulation.Size = New System.Drawing.Size(311, 55)
        Me.OUTD_VSBModulation.TabIndex = 24
        Me.OUTD_VSBModulation.WaveformColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.OUTD_VSBModulation.WaveformName = "OUTD"
        '
        'OUTC_VSBModulation
        '
        Me.OUTC_VSBModulation.AnnotationFont = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OUTC_VSBModulation.BackColor = System.Drawing.Color.White
        Me.OUTC_VSBModulation.BackgroundImage = CType(resources.GetObject("OUTC_VSBModulation.BackgroundImage"), System.Drawing.Image)
        Me.OUTC_VSBModulation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OUTC_VSBModulation.FallingEdgeModulationEnabled = True
        Me.OUTC_VSBModulation.FallingEdgeModulationPolarity = PRIRORIO10xx_GUI.WaveformVSBModulationSelection.PolarityTypes.NEGATIVE
        Me.OUTC_VSBModulation.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OUTC_VSBModulation.Location = New System.Drawing.Point(185, 135)
        Me.OUTC_VSBModulation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.OUTC_VSBModulation.MinimumSize = New System.Drawing.Size(311, 55)
        Me.OUTC_VSBModulation.Name = "OUTC_VSBModulation"
        Me.OUTC_VSBModulation.RisingEdgeModulationEnabled = True
        Me.OUTC_VSBModulation.RisingEdgeModulationPolarity = PRIRORIO10xx_GUI.WaveformVSBModulationSelection.PolarityTypes.NEGATIVE
        Me.OUTC_VSBModulation.Size = New System.Drawing.Size(311, 55)
        Me.OUTC_VSBModulation.TabIndex = 23
        Me.OUTC_VSBModulation.WaveformColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.OUTC_VSBModulation.WaveformName = "OUTC"
        '
        'OUTB_VSBModulation
        '
        Me.OUTB_VSBModulation.AnnotationFont = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OUTB_VSBModulation.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OUTB_VSBModulation.BackgroundImage = CType(resources.GetObject("OUTB_VSBModulation.BackgroundImage"), System.Drawing.Image)
        Me.OUTB_VSBModulation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OUTB_VSBModulation.FallingEdgeModulationEnabled = True
        Me.OUTB_VSBModulation.FallingEdgeModulationPolarity = PRIRORIO10xx_GUI.WaveformVSBModulationSelection.PolarityTypes.NEGATIVE
        Me.OUTB_VSBModulation.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OUTB_VSBModulation.Location = New System.Drawing.Point(185, 80)
        Me.OUTB_VSBModulation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.OUTB_VSBModulation.MinimumSize = New System.Drawing.Size(311, 55)
        Me.OUTB_VSBModulation.Name = "OUTB_VSBModulation"
        Me.OUTB_VSBModulation.RisingEdgeModulationEnabled = True
        Me.OUTB_VSBModulation.RisingEdgeModulationPolarity = PRIRORIO10xx_GUI.WaveformVSBModulationSelection.PolarityTypes.NEGATIVE
        Me.OUTB_VSBModulation.Size = New System.Drawing.Size(311, 55)
        Me.OUTB_VSBModulation.TabIndex = 22
        Me.OUTB_VSBModulation.WaveformColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.OUTB_VSBModulation.WaveformName = "OUTB"
        '
        'OUTA_VSBModulation
        '
        Me.OUTA_VSBModulation.AnnotationFont = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OUTA_VSBModulation.BackColor = System.Drawing.Color.White
        Me.OUTA_VSBModulation.BackgroundImage = CType(resources.GetObject("OUTA_VSBModulation.BackgroundImage"), System.Drawing.Image)
        Me.OUTA_VSBModulation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OUTA_VSBModulation.FallingEdgeModulationEnabled = True
        Me.OUTA_VSBModulation.FallingEdgeModulationPolarity = PRIRORIO10xx_GUI.WaveformVSBModulationSelection.PolarityTypes.NEGATIVE
        Me.OUTA_VSBModulation.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OUTA_VSBModulation.Location = New System.Drawing.Point(185, 25)
        Me.OUTA_VSBModulation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.OUTA_VSBModulation.MinimumSize = New System.Drawing.Size(311, 55)
        Me.OUTA_VSBModulation.Name = "OUTA_VSBModulation"
        Me.OUTA_VSBModulation.RisingEdgeModulationEnabled = True
        Me.OUTA_VSBModulation.RisingEdgeModulationPolarity = PRIRORIO10xx_GUI.WaveformVSBModulationSelection.PolarityTypes.NEGATIVE
        Me.OUTA_VSBModulation.Size = New System.Drawing.Size(311, 55)
        Me.OUTA_VSBModulation.TabIndex = 21
        Me.OUTA_VSBModulation.WaveformColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.OUTA_VSBModulation.WaveformName = "OUTA"
        '
        'SR2VSBModulationSensing
        '
        Me.SR2VSBModulationSensing.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SR2VSBModulationSensing.Location = New System.Drawing.Point(85, 300)
        Me.SR2VSBModulationSensing.Margin = New System.Windows.Forms.Padding(0)
        Me.SR2VSBModulationSensing.Name = "SR2VSBModulationSensing"
        Me.SR2VSBModulationSensing.SelectedIndex = -1
        Me.SR2VSBModulationSensing.SenseComboBoxVisible = False
        Me.SR2VSBModulationSensing.Size = New System.Drawing.Size(100, 55)
        Me.SR2VSBModulationSensing.TabIndex = 11
        '
        'SR1VSBModulationSensing
        '
        Me.SR1VSBModulationSensing.BackColor = System.Drawing.Color.White
        Me.SR1VSBModulationSensing.Location = New System.Drawing.Point(85, 245)
        Me.SR1VSBModulationSensing.Margin = New System.Windows.Forms.Padding(0)
        Me.SR1VSBModulationSensing.Name = "SR1VSBModulationSensing"
        Me.SR1VSBModulationSensing.SelectedIndex = -1
        Me.SR1VSBModulationSensing.SenseComboBoxVisible = False
        Me.SR1VSBModulationSensing.Size = New System.Drawing.Size(100, 55)
        Me.SR1VSBModulationSensing.TabIndex = 10
        '
        'OUTD_VSBModulationSensing
        '
        Me.OUTD_VSBModulationSensing.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OUTD_VSBModulationSensing.Location = New System.Drawing.Point(85, 190)
        Me.OUTD_VSBModulationSensing.Margin = New System.Windows.Forms.Padding(0)
        Me.OUTD_VSBModulationSensing.Name = "OUTD_VSBModulationSensing"
        Me.OUTD_VSBModulationSensing.SelectedIndex = -1
        Me.OUTD_VSBModulationSensing.SenseComboBoxVisible = True
        Me.OUTD_VSBModulationSensing.Size = New System.Drawing.Size(100, 55)
        Me.OUTD_VSBModulationSensing.TabIndex = 9
        '
        'OUTC_VSBModulationSensing
        '
        Me.OUTC_VSBModulationSensing.BackColor = System.Drawing.Color.White
        Me.OUTC_VSBModulationSensing.Location = New System.Drawing.Point(85, 135)
        Me.OUTC_VSBModulationSensing.Margin = New System.Windows.Forms.Padding(0)
        Me.OUTC_VSBModulationSensing.Name = "OUTC_VSBModulationSensing"
        Me.OUTC_VSBModulationSensing.SelectedIndex = -1
        Me.OUTC_VSBModulationSensing.SenseComboBoxVisible = True
        Me.OUTC_VSBModulationSensing.Size = New System.Drawing.Size(100, 55)
        Me.OUTC_VSBModulationSensing.TabIndex = 8
        '
        'OUTB_VSBModulationSensing
        '
        Me.OUTB_VSBModulationSensing.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OUTB_VSBModulationSensing.Location = New System.Drawing.Point(85, 80)
        Me.OUTB_VSBModulationSensing.Margin = New System.Windows.Forms.Padding(0)
        Me.OUTB_VSBModulationSensing.Name = "OUTB_VSBModulationSensing"
        Me.OUTB_VSBModulationSensing.SelectedIndex = -1
        Me.OUTB_VSBModulationSensing.SenseComboBoxVisible = True
        Me.OUTB_VSBModulationSensing.Size = New System.Drawing.Size(100, 55)
        Me.OUTB_VSBModulationSensing.TabIndex = 7
        '
        'OUTA_VSBModulationSensing
        '
        Me.OUTA_VSBModulationSensing.BackColor = System.Drawing.Color.White
        Me.OUTA_VSBModulationSensing.Location = New System.Drawing.Point(85, 25)
        Me.OUTA_VSBModulationSensing.Margin = New System.Windows.Forms.Padding(0)
        Me.OUTA_VSBModulationSensing.Name = "OUTA_VSBModulationSensing"
        Me.OUTA_VSBModulationSensing.SelectedIndex = -1
        Me.OUTA_VSBModulationSensing.SenseComboBoxVisible = True
        Me.OUTA_VSBModulationSensing.Size = New System.Drawing.Size(100, 55)
        Me.OUTA_VSBModulationSensing.TabIndex = 6
        '
        'WaveformVSBModulationSelectionBlock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.btn_AutoSetup)
        Me.Controls.Add(Me.lbl_Settings)
        Me.Controls.Add(Me.lbl_VSBApplications)
        Me.Controls.Add(Me.lbl_Sensing)
        Me.Controls.Add(Me.SR2_VSBModulation)
        Me.Controls.Add(Me.SR1_VSBModulation)
        Me.Controls.Add(Me.OUTD_VSBModulation)
        Me.Controls.Add(Me.OUTC_VSBModulation)
        Me.Controls.Add(Me.OUTB_VSBModulation)
        Me.Controls.Add(Me.OUTA_VSBModulation)
        Me.Controls.Add(Me.cmbx_Gain)
        Me.Controls.Add(Me.lbl_Gain)
        Me.Controls.Add(Me.cmbx_VoltSecondModulationValue)
        Me.Controls.Add(Me.lbl_VoltSecondModulation)
        Me.Controls.Add(Me.chkbx_VSBModulationEnable)
        Me.Controls.Add(Me.SR2VSBModulationSensing)
        Me.Controls.Add(Me.SR1VSBModulationSensing)
        Me.Controls.Add(Me.OUTD_VSBModulationSensing)
        Me.Controls.Add(Me.OUTC_VSBModulationSensing)
        Me.Controls.Add(Me.OUTB_VSBModulationSensing)
        Me.Controls.Add(Me.OUTA_VSBModulationSensing)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "WaveformVSBModulationSelectionBlock"
        Me.Size = New System.Drawing.Size(750, 359)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OUTA_VSBModulationSensing As VSBModulationSensing
    Friend WithEvents OUTB_VSBModulationSensing As VSBModulationSensing
    Friend WithEvents OUTC_VSBModulationSensing As VSBModulationSensing
    Friend WithEvents OUTD_VSBModulationSensing As VSBModulationSensing
    Friend WithEvents SR1VSBModulationSensing As VSBModulationSensing
    Friend WithEvents SR2VSBModulationSensing As VSBModulationSensing
    Friend WithEvents chkbx_VSBModulationEnable As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_VoltSecondModulation As System.Windows.Forms.Label
    Friend WithEvents cmbx_VoltSecondModulationValue As BELNEVIO.coloredComboBox
    Friend WithEvents lbl_Gain As System.Windows.Forms.Label
    Friend WithEvents cmbx_Gain As BELNEVIO.coloredComboBox
    Friend WithEvents OUTA_VSBModulation As WaveformVSBModulationSelection
    Friend WithEvents OUTB_VSBModulation As WaveformVSBModulationSelection
    Friend WithEvents OUTC_VSBModulation As WaveformVSBModulationSelection
    Friend WithEvents OUTD_VSBModulation As WaveformVSBModulationSelection
    Friend WithEvents SR2_VSBModulation As WaveformVSBModulationSelection
    Friend WithEvents SR1_VSBModulation As WaveformVSBModulationSelection
    Friend WithEvents lbl_Sensing As VSBModulationLabel
    Friend WithEvents lbl_VSBApplications As VSBModulationLabel
    Friend WithEvents lbl_Settings As VSBModulationLabel
    Friend WithEvents btn_AutoSetup As BELNEVIO.button1055
End Class

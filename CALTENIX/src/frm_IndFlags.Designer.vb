<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_IndFlags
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_IndFlags))
        Me.rdbtn_LF = New System.Windows.Forms.RadioButton()
        Me.rdbtn_RF = New System.Windows.Forms.RadioButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Exit_button1 = New BELNEVIO.exit_button()
        Me.IndicatedBarAnnotated9 = New PRIRORIO10xx_GUI.indicatedBarAnnotated()
        Me.IndicatedBarAnnotated10 = New PRIRORIO10xx_GUI.indicatedBarAnnotated()
        Me.IndicatedBarAnnotated11 = New PRIRORIO10xx_GUI.indicatedBarAnnotated()
        Me.IndicatedBarAnnotated5 = New PRIRORIO10xx_GUI.indicatedBarAnnotated()
        Me.IndicatedBarAnnotated6 = New PRIRORIO10xx_GUI.indicatedBarAnnotated()
        Me.IndicatedBarAnnotated7 = New PRIRORIO10xx_GUI.indicatedBarAnnotated()
        Me.IndicatedBarAnnotated8 = New PRIRORIO10xx_GUI.indicatedBarAnnotated()
        Me.IndicatedBarAnnotated3 = New PRIRORIO10xx_GUI.indicatedBarAnnotated()
        Me.IndicatedBarAnnotated4 = New PRIRORIO10xx_GUI.indicatedBarAnnotated()
        Me.IndicatedBarAnnotated1 = New PRIRORIO10xx_GUI.indicatedBarAnnotated()
        Me.IndicatedBarAnnotated2 = New PRIRORIO10xx_GUI.indicatedBarAnnotated()
        Me.btn_LF = New BELNEVIO.button1055()
        Me.btn_Apply = New BELNEVIO.button1055()
        Me.IndicatorBlock4 = New PRIRORIO10xx_GUI.indicatorBlock()
        Me.IndicatorBlock3 = New PRIRORIO10xx_GUI.indicatorBlock()
        Me.IndicatorBlock2 = New PRIRORIO10xx_GUI.indicatorBlock()
        Me.IndicatorBlock1 = New PRIRORIO10xx_GUI.indicatorBlock()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'rdbtn_LF
        '
        Me.rdbtn_LF.AutoSize = True
        Me.rdbtn_LF.BackColor = System.Drawing.Color.Transparent
        Me.rdbtn_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbtn_LF.Location = New System.Drawing.Point(12, 74)
        Me.rdbtn_LF.Name = "rdbtn_LF"
        Me.rdbtn_LF.Size = New System.Drawing.Size(92, 17)
        Me.rdbtn_LF.TabIndex = 127
        Me.rdbtn_LF.TabStop = True
        Me.rdbtn_LF.Text = "Latched Flags"
        Me.rdbtn_LF.UseVisualStyleBackColor = False
        '
        'rdbtn_RF
        '
        Me.rdbtn_RF.AutoSize = True
        Me.rdbtn_RF.BackColor = System.Drawing.Color.Transparent
        Me.rdbtn_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbtn_RF.Location = New System.Drawing.Point(12, 51)
        Me.rdbtn_RF.Name = "rdbtn_RF"
        Me.rdbtn_RF.Size = New System.Drawing.Size(90, 17)
        Me.rdbtn_RF.TabIndex = 126
        Me.rdbtn_RF.TabStop = True
        Me.rdbtn_RF.Text = "Regular Flags"
        Me.rdbtn_RF.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.btn_LF)
        Me.GroupBox1.Controls.Add(Me.btn_Apply)
        Me.GroupBox1.Controls.Add(Me.rdbtn_RF)
        Me.GroupBox1.Controls.Add(Me.rdbtn_LF)
        Me.GroupBox1.Location = New System.Drawing.Point(21, 261)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(118, 242)
        Me.GroupBox1.TabIndex = 135
        Me.GroupBox1.TabStop = False
        '
        'Exit_button1
        '
        Me.Exit_button1.BackColor = System.Drawing.Color.Transparent
        Me.Exit_button1.FlatAppearance.BorderSize = 0
        Me.Exit_button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Exit_button1.ForeColor = System.Drawing.Color.Black
        Me.Exit_button1.Location = New System.Drawing.Point(963, 15)
        Me.Exit_button1.Name = "Exit_button1"
        Me.Exit_button1.Size = New System.Drawing.Size(25, 25)
        Me.Exit_button1.TabIndex = 154
        Me.Exit_button1.Text = "X"
        Me.Exit_button1.UseVisualStyleBackColor = False
        '
        'IndicatedBarAnnotated9
        '
        Me.IndicatedBarAnnotated9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IndicatedBarAnnotated9.BackColor = System.Drawing.Color.Transparent
        Me.IndicatedBarAnnotated9.BackgroundImage = CType(resources.GetObject("IndicatedBarAnnotated9.BackgroundImage"), System.Drawing.Image)
        Me.IndicatedBarAnnotated9.HighLimitValue = 75.0!
        Me.IndicatedBarAnnotated9.Location = New System.Drawing.Point(793, 27)
        Me.IndicatedBarAnnotated9.LowLimitValue = 25.0!
        Me.IndicatedBarAnnotated9.Margin = New System.Windows.Forms.Padding(0)
        Me.IndicatedBarAnnotated9.MaxValue = 100.0!
        Me.IndicatedBarAnnotated9.MeasurementName = "Measurement"
        Me.IndicatedBarAnnotated9.MeasurementUnits = "V"
        Me.IndicatedBarAnnotated9.MeasurementValue = 50.0!
        Me.IndicatedBarAnnotated9.MinValue = 0.0!
        Me.IndicatedBarAnnotated9.Name = "IndicatedBarAnnotated9"
        Me.IndicatedBarAnnotated9.Size = New System.Drawing.Size(84, 220)
        Me.IndicatedBarAnnotated9.TabIndex = 152
        '
        'IndicatedBarAnnotated10
        '
        Me.IndicatedBarAnnotated10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IndicatedBarAnnotated10.BackColor = System.Drawing.Color.Transparent
        Me.IndicatedBarAnnotated10.BackgroundImage = CType(resources.GetObject("IndicatedBarAnnotated10.BackgroundImage"), System.Drawing.Image)
        Me.IndicatedBarAnnotated10.HighLimitValue = 75.0!
        Me.IndicatedBarAnnotated10.Location = New System.Drawing.Point(878, 27)
        Me.IndicatedBarAnnotated10.LowLimitValue = 25.0!
        Me.IndicatedBarAnnotated10.Margin = New System.Windows.Forms.Padding(0)
        Me.IndicatedBarAnnotated10.MaxValue = 100.0!
        Me.IndicatedBarAnnotated10.MeasurementName = "Measurement"
        Me.IndicatedBarAnnotated10.MeasurementUnits = "V"
        Me.IndicatedBarAnnotated10.MeasurementValue = 50.0!
        Me.IndicatedBarAnnotated10.MinValue = 0.0!
        Me.IndicatedBarAnnotated10.Name = "IndicatedBarAnnotated10"
        Me.IndicatedBarAnnotated10.Size = New System.Drawing.Size(84, 220)
        Me.IndicatedBarAnnotated10.TabIndex = 153
        '
        'IndicatedBarAnnotated11
        '
        Me.IndicatedBarAnnotated11.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IndicatedBarAnnotated11.BackColor = System.Drawing.Color.Transparent
        Me.IndicatedBarAnnotated11.BackgroundImage = CType(resources.GetObject("IndicatedBarAnnotated11.BackgroundImage"), System.Drawing.Image)
        Me.IndicatedBarAnnotated11.HighLimitValue = 75.0!
        Me.IndicatedBarAnnotated11.Location = New System.Drawing.Point(709, 27)
        Me.IndicatedBarAnnotated11.LowLimitValue = 25.0!
        Me.IndicatedBarAnnotated11.Margin = New System.Windows.Forms.Padding(0)
        Me.IndicatedBarAnnotated11.MaxValue = 100.0!
        Me.IndicatedBarAnnotated11.MeasurementName = "Measurement"
        Me.IndicatedBarAnnotated11.MeasurementUnits = "V"
        Me.IndicatedBarAnnotated11.MeasurementValue = 50.0!
        Me.IndicatedBarAnnotated11.MinValue = 0.0!
        Me.IndicatedBarAnnotated11.Name = "IndicatedBarAnnotated11"
        Me.IndicatedBarAnnotated11.Size = New System.Drawing.Size(84, 220)
        Me.IndicatedBarAnnotated11.TabIndex = 151
        '
        'IndicatedBarAnnotated5
        '
        Me.IndicatedBarAnnotated5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IndicatedBarAnnotated5.BackColor = System.Drawing.Color.Transparent
        Me.IndicatedBarAnnotated5.BackgroundImage = CType(resources.GetObject("IndicatedBarAnnotated5.BackgroundImage"), System.Drawing.Image)
        Me.IndicatedBarAnnotated5.HighLimitValue = 75.0!
        Me.IndicatedBarAnnotated5.Location = New System.Drawing.Point(540, 27)
        Me.IndicatedBarAnnotated5.LowLimitValue = 25.0!
        Me.IndicatedBarAnnotated5.Margin = New System.Windows.Forms.Padding(0)
        Me.IndicatedBarAnnotated5.MaxValue = 100.0!
        Me.IndicatedBarAnnotated5.MeasurementName = "Measurement"
        Me.IndicatedBarAnnotated5.MeasurementUnits = "V"
        Me.IndicatedBarAnnotated5.MeasurementValue = 50.0!
        Me.IndicatedBarAnnotated5.MinValue = 0.0!
        Me.IndicatedBarAnnotated5.Name = "IndicatedBarAnnotated5"
        Me.IndicatedBarAnnotated5.Size = New System.Drawing.Size(84, 220)
        Me.IndicatedBarAnnotated5.TabIndex = 149
        '
        'IndicatedBarAnnotated6
        '
        Me.IndicatedBarAnnotated6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IndicatedBarAnnotated6.BackColor = System.Drawing.Color.Transparent
        Me.IndicatedBarAnnotated6.BackgroundImage = CType(resources.GetObject("IndicatedBarAnnotated6.BackgroundImage"), System.Drawing.Image)
        Me.IndicatedBarAnnotated6.HighLimitValue = 75.0!
        Me.IndicatedBarAnnotated6.Location = New System.Drawing.Point(625, 27)
        Me.IndicatedBarAnnotated6.LowLimitValue = 25.0!
        Me.IndicatedBarAnnotated6.Margin = New System.Windows.Forms.Padding(0)
        Me.IndicatedBarAnnotated6.MaxValue = 100.0!
        Me.IndicatedBarAnnotated6.MeasurementName = "Measurement"
        Me.IndicatedBarAnnotated6.MeasurementUnits = "V"
        Me.IndicatedBarAnnotated6.MeasurementValue = 50.0!
        Me.IndicatedBarAnnotated6.MinValue = 0.0!
        Me.IndicatedBarAnnotated6.Name = "IndicatedBarAnnotated6"
        Me.IndicatedBarAnnotated6.Size = New System.Drawing.Size(84, 220)
        Me.IndicatedBarAnnotated6.TabIndex = 150
        '
        'IndicatedBarAnnotated7
        '
        Me.IndicatedBarAnnotated7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IndicatedBarAnnotated7.BackColor = System.Drawing.Color.Transparent
        Me.IndicatedBarAnnotated7.BackgroundImage = CType(resources.GetObject("IndicatedBarAnnotated7.BackgroundImage"), System.Drawing.Image)
        Me.IndicatedBarAnnotated7.HighLimitValue = 75.0!
        Me.IndicatedBarAnnotated7.Location = New System.Drawing.Point(371, 27)
        Me.IndicatedBarAnnotated7.LowLimitValue = 25.0!
        Me.IndicatedBarAnnotated7.Margin = New System.Windows.Forms.Padding(0)
        Me.IndicatedBarAnnotated7.MaxValue = 100.0!
        Me.IndicatedBarAnnotated7.MeasurementName = "Measurement"
        Me.IndicatedBarAnnotated7.MeasurementUnits = "V"
        Me.IndicatedBarAnnotated7.MeasurementValue = 50.0!
        Me.IndicatedBarAnnotated7.MinValue = 0.0!
        Me.IndicatedBarAnnotated7.Name = "IndicatedBarAnnotated7"
        Me.IndicatedBarAnnotated7.Size = New System.Drawing.Size(84, 220)
        Me.IndicatedBarAnnotated7.TabIndex = 147
        '
        'IndicatedBarAnnotated8
        '
        Me.IndicatedBarAnnotated8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IndicatedBarAnnotated8.BackColor = System.Drawing.Color.Transparent
        Me.IndicatedBarAnnotated8.BackgroundImage = CType(resources.GetObject("IndicatedBarAnnotated8.BackgroundImage"), System.Drawing.Image)
        Me.IndicatedBarAnnotated8.HighLimitValue = 75.0!
        Me.IndicatedBarAnnotated8.Location = New System.Drawing.Point(456, 27)
        Me.IndicatedBarAnnotated8.LowLimitValue = 25.0!
        Me.IndicatedBarAnnotated8.Margin = New System.Windows.Forms.Padding(0)
        Me.IndicatedBarAnnotated8.MaxValue = 100.0!
        Me.IndicatedBarAnnotated8.MeasurementName = "Measurement"
        Me.IndicatedBarAnnotated8.MeasurementUnits = "V"
        Me.IndicatedBarAnnotated8.MeasurementValue = 50.0!
        Me.IndicatedBarAnnotated8.MinValue = 0.0!
        Me.IndicatedBarAnnotated8.Name = "IndicatedBarAnnotated8"
        Me.IndicatedBarAnnotated8.Size = New System.Drawing.Size(84, 220)
        Me.IndicatedBarAnnotated8.TabIndex = 148
        '
        'IndicatedBarAnnotated3
        '
        Me.IndicatedBarAnnotated3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IndicatedBarAnnotated3.BackColor = System.Drawing.Color.Transparent
        Me.IndicatedBarAnnotated3.BackgroundImage = CType(resources.GetObject("IndicatedBarAnnotated3.BackgroundImage"), System.Drawing.Image)
        Me.IndicatedBarAnnotated3.HighLimitValue = 75.0!
        Me.IndicatedBarAnnotated3.Location = New System.Drawing.Point(202, 27)
        Me.IndicatedBarAnnotated3.LowLimitValue = 25.0!
        Me.IndicatedBarAnnotated3.Margin = New System.Windows.Forms.Padding(0)
        Me.IndicatedBarAnnotated3.MaxValue = 100.0!
        Me.IndicatedBarAnnotated3.MeasurementName = "Measurement"
        Me.IndicatedBarAnnotated3.MeasurementUnits = "V"
        Me.IndicatedBarAnnotated3.MeasurementValue = 50.0!
        Me.IndicatedBarAnnotated3.MinValue = 0.0!
        Me.IndicatedBarAnnotated3.Name = "IndicatedBarAnnotated3"
        Me.IndicatedBarAnnotated3.Size = New System.Drawing.Size(84, 220)
        Me.IndicatedBarAnnotated3.TabIndex = 145
        '
        'IndicatedBarAnnotated4
        '
        Me.IndicatedBarAnnotated4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IndicatedBarAnnotated4.BackColor = System.Drawing.Color.Transparent
        Me.IndicatedBarAnnotated4.BackgroundImage = CType(resources.GetObject("IndicatedBarAnnotated4.BackgroundImage"), System.Drawing.Image)
        Me.IndicatedBarAnnotated4.HighLimitValue = 75.0!
        Me.IndicatedBarAnnotated4.Location = New System.Drawing.Point(287, 27)
        Me.IndicatedBarAnnotated4.LowLimitValue = 25.0!
        Me.IndicatedBarAnnotated4.Margin = New System.Windows.Forms.Padding(0)
        Me.IndicatedBarAnnotated4.MaxValue = 100.0!
        Me.IndicatedBarAnnotated4.MeasurementName = "Measurement"
        Me.IndicatedBarAnnotated4.MeasurementUnits = "V"
        Me.IndicatedBarAnnotated4.MeasurementValue = 50.0!
        Me.IndicatedBarAnnotated4.MinValue = 0.0!
        Me.IndicatedBarAnnotated4.Name = "IndicatedBarAnnotated4"
        Me.IndicatedBarAnnotated4.Size = New System.Drawing.Size(84, 220)
        Me.IndicatedBarAnnotated4.TabIndex = 146
        '
        'IndicatedBarAnnotated1
        '
        Me.IndicatedBarAnnotated1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IndicatedBarAnnotated1.BackColor = System.Drawing.Color.Transparent
        Me.IndicatedBarAnnotated1.BackgroundImage = CType(resources.GetObject("IndicatedBarAnnotated1.BackgroundImage"), System.Drawing.Image)
        Me.IndicatedBarAnnotated1.HighLimitValue = 75.0!
        Me.IndicatedBarAnnotated1.Location = New System.Drawing.Point(33, 27)
        Me.IndicatedBarAnnotated1.LowLimitValue = 25.0!
        Me.IndicatedBarAnnotated1.Margin = New System.Windows.Forms.Padding(0)
        Me.IndicatedBarAnnotated1.MaxValue = 100.0!
        Me.IndicatedBarAnnotated1.MeasurementName = "Measurement"
        Me.IndicatedBarAnnotated1.MeasurementUnits = "V"
        Me.IndicatedBarAnnotated1.MeasurementValue = 50.0!
        Me.IndicatedBarAnnotated1.MinValue = 0.0!
        Me.IndicatedBarAnnotated1.Name = "IndicatedBarAnnotated1"
        Me.IndicatedBarAnnotated1.Size = New System.Drawing.Size(84, 220)
        Me.IndicatedBarAnnotated1.TabIndex = 142
        '
        'IndicatedBarAnnotated2
        '
        Me.IndicatedBarAnnotated2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IndicatedBarAnnotated2.BackColor = System.Drawing.Color.Transparent
        Me.IndicatedBarAnnotated2.BackgroundImage = CType(resources.GetObject("IndicatedBarAnnotated2.BackgroundImage"), System.Drawing.Image)
        Me.IndicatedBarAnnotated2.HighLimitValue = 75.0!
        Me.IndicatedBarAnnotated2.Location = New System.Drawing.Point(118, 27)
        Me.IndicatedBarAnnotated2.LowLimitValue = 25.0!
        Me.IndicatedBarAnnotated2.Margin = New System.Windows.Forms.Padding(0)
        Me.IndicatedBarAnnotated2.MaxValue = 100.0!
        Me.IndicatedBarAnnotated2.MeasurementName = "Measurement"
        Me.IndicatedBarAnnotated2.MeasurementUnits = "V"
        Me.IndicatedBarAnnotated2.MeasurementValue = 50.0!
        Me.IndicatedBarAnnotated2.MinValue = 0.0!
        Me.IndicatedBarAnnotated2.Name = "IndicatedBarAnnotated2"
        Me.IndicatedBarAnnotated2.Size = New System.Drawing.Size(84, 220)
        Me.IndicatedBarAnnotated2.TabIndex = 143
        '
        'btn_LF
        '
        Me.btn_LF.BackColor = System.Drawing.Color.Transparent
        Me.btn_LF.BackgroundImage = CType(resources.GetObject("btn_LF.BackgroundImage"), System.Drawing.Image)
        Me.btn_LF.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_LF.ForeColor = System.Drawing.Color.White
        Me.btn_LF.Location = New System.Drawing.Point(6, 136)
        Me.btn_LF.Name = "btn_LF"
        Me.btn_LF.Size = New System.Drawing.Size(106, 47)
        Me.btn_LF.TabIndex = 133
        Me.btn_LF.Text = "Get Latched Flags"
        '
        'btn_Apply
        '
        Me.btn_Apply.BackColor = System.Drawing.Color.Transparent
        Me.btn_Apply.BackgroundImage = CType(resources.GetObject("btn_Apply.BackgroundImage"), System.Drawing.Image)
        Me.btn_Apply.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_Apply.ForeColor = System.Drawing.Color.White
        Me.btn_Apply.Location = New System.Drawing.Point(6, 189)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(106, 47)
        Me.btn_Apply.TabIndex = 134
        Me.btn_Apply.Text = "Get First" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Flag"
        '
        'IndicatorBlock4
        '
        Me.IndicatorBlock4.AutoSize = True
        Me.IndicatorBlock4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IndicatorBlock4.BackColor = System.Drawing.Color.Transparent
        Me.IndicatorBlock4.IndicatorsNames = New String() {"Volt-Sec Balance", "Modulation", "Reserved", "Light Load Mode", "Reserved", "ACSNS", "CRC Fault", "EEPROM Unlocked"}
        Me.IndicatorBlock4.Location = New System.Drawing.Point(763, 261)
        Me.IndicatorBlock4.Name = "IndicatorBlock4"
        Me.IndicatorBlock4.NumIndicators = 8
        Me.IndicatorBlock4.Size = New System.Drawing.Size(200, 242)
        Me.IndicatorBlock4.TabIndex = 132
        '
        'IndicatorBlock3
        '
        Me.IndicatorBlock3.AutoSize = True
        Me.IndicatorBlock3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IndicatorBlock3.BackColor = System.Drawing.Color.Transparent
        Me.IndicatorBlock3.IndicatorsNames = New String() {"OTP", "Fast OVP", "Share Bus", "Constant Current", "Soft Start", "Line Impedance", "Soft Start Filter", "External Flag"}
        Me.IndicatorBlock3.Location = New System.Drawing.Point(557, 261)
        Me.IndicatorBlock3.Name = "IndicatorBlock3"
        Me.IndicatorBlock3.NumIndicators = 8
        Me.IndicatorBlock3.Size = New System.Drawing.Size(200, 242)
        Me.IndicatorBlock3.TabIndex = 131
        '
        'IndicatorBlock2
        '
        Me.IndicatorBlock2.AutoSize = True
        Me.IndicatorBlock2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IndicatorBlock2.BackColor = System.Drawing.Color.Transparent
        Me.IndicatorBlock2.IndicatorsNames = New String() {"Voltage Continuity", "UVP", "OrFET Disable", "VDD UV", "VCORE OV", "VDD OV", "Load OVP", "Local OVP"}
        Me.IndicatorBlock2.Location = New System.Drawing.Point(351, 261)
        Me.IndicatorBlock2.Name = "IndicatorBlock2"
        Me.IndicatorBlock2.NumIndicators = 8
        Me.IndicatorBlock2.Size = New System.Drawing.Size(200, 242)
        Me.IndicatorBlock2.TabIndex = 130
        '
        'IndicatorBlock1
        '
        Me.IndicatorBlock1.AutoSize = True
        Me.IndicatorBlock1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.IndicatorBlock1.BackColor = System.Drawing.Color.Transparent
        Me.IndicatorBlock1.IndicatorsNames = New String() {"Power Supply", "OrFET", "PGOOD1 Fault", "PGOOD2 Fault", "SR Off", "CS1 Fast OCP", "CS1 Accurate OCP", "CS2 Accurate OCP"}
        Me.IndicatorBlock1.Location = New System.Drawing.Point(145, 261)
        Me.IndicatorBlock1.Name = "IndicatorBlock1"
        Me.IndicatorBlock1.NumIndicators = 8
        Me.IndicatorBlock1.Size = New System.Drawing.Size(200, 242)
        Me.IndicatorBlock1.TabIndex = 129
        '
        'frm_IndFlags
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.Exit_button1)
        Me.Controls.Add(Me.IndicatedBarAnnotated9)
        Me.Controls.Add(Me.IndicatedBarAnnotated10)
        Me.Controls.Add(Me.IndicatedBarAnnotated11)
        Me.Controls.Add(Me.IndicatedBarAnnotated5)
        Me.Controls.Add(Me.IndicatedBarAnnotated6)
        Me.Controls.Add(Me.IndicatedBarAnnotated7)
        Me.Controls.Add(Me.IndicatedBarAnnotated8)
        Me.Controls.Add(Me.IndicatedBarAnnotated3)
        Me.Controls.Add(Me.IndicatedBarAnnotated4)
        Me.Controls.Add(Me.IndicatedBarAnnotated1)
        Me.Controls.Add(Me.IndicatedBarAnnotated2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.IndicatorBlock4)
        Me.Controls.Add(Me.IndicatorBlock3)
        Me.Controls.Add(Me.IndicatorBlock2)
        Me.Controls.Add(Me.IndicatorBlock1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_IndFlags"
        Me.Text = "frm_IndFlags"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rdbtn_LF As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtn_RF As System.Windows.Forms.RadioButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents IndicatorBlock1 As PRIRORIO10xx_GUI.indicatorBlock
    Friend WithEvents IndicatorBlock2 As PRIRORIO10xx_GUI.indicatorBlock
    Friend WithEvents IndicatorBlock3 As PRIRORIO10xx_GUI.indicatorBlock
    Friend WithEvents IndicatorBlock4 As PRIRORIO10xx_GUI.indicatorBlock
    Friend WithEvents btn_LF As BELNEVIO.button1055
    Friend WithEvents btn_Apply As BELNEVIO.button1055
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents IndicatedBarAnnotated1 As PRIRORIO10xx_GUI.indicatedBarAnnotated
    Friend WithEvents IndicatedBarAnnotated2 As PRIRORIO10xx_GUI.indicatedBarAnnotated
    Friend WithEvents IndicatedBarAnnotated3 As PRIRORIO10xx_GUI.indicatedBarAnnotated
    Friend WithEvents IndicatedBarAnnotated4 As PRIRORIO10xx_GUI.indicatedBarAnnotated
    Friend WithEvents IndicatedBarAnnotated5 As PRIRORIO10xx_GUI.indicatedBarAnnotated
    Friend WithEvents IndicatedBarAnnotated6 As PRIRORIO10xx_GUI.indicatedBarAnnotated
    Friend WithEvents IndicatedBarAnnotated7 As PRIRORIO10xx_GUI.indicatedBarAnnotated
    Friend WithEvents IndicatedBarAnnotated8 As PRIRORIO10xx_GUI.indicatedBarAnnotated
    Friend WithEvents IndicatedBarAnnotated9 As PRIRORIO10xx_GUI.indicatedBarAnnotated
    Friend WithEvents IndicatedBarAnnotated10 As PRIRORIO10xx_GUI.indicatedBarAnnotated
    Friend WithEvents IndicatedBarAnnotated11 As PRIRORIO10xx_GUI.indicatedBarAnnotated
    Friend WithEvents Exit_button1 As BELNEVIO.exit_button

End Class

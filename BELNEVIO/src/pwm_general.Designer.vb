<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pwm_general
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pwm_general))
        Me.Rounded_panel1 = New BELNEVIO.rounded_panel
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ADISettings = New System.Windows.Forms.RadioButton
        Me.DeviceSettings = New System.Windows.Forms.RadioButton
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.Aux_Freq = New System.Windows.Forms.ComboBox
        Me.Label107 = New System.Windows.Forms.Label
        Me.PWM_Freq = New System.Windows.Forms.ComboBox
        Me.Label108 = New System.Windows.Forms.Label
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.PulseSkipZ = New System.Windows.Forms.CheckBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.ModH = New System.Windows.Forms.ComboBox
        Me.Label105 = New System.Windows.Forms.Label
        Me.PulseSkip = New System.Windows.Forms.CheckBox
        Me.Full_Bridge = New System.Windows.Forms.CheckBox
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.delay = New System.Windows.Forms.ComboBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.RegAux = New System.Windows.Forms.CheckBox
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.deltaT = New System.Windows.Forms.Label
        Me.DeltaT2 = New System.Windows.Forms.ComboBox
        Me.DeltaT1 = New System.Windows.Forms.ComboBox
        Me.Rounded_panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.SuspendLayout()
        '
        'Rounded_panel1
        '
        Me.Rounded_panel1.BackColor = System.Drawing.Color.Transparent
        Me.Rounded_panel1.BackgroundImage = CType(resources.GetObject("Rounded_panel1.BackgroundImage"), System.Drawing.Image)
        Me.Rounded_panel1.Color = System.Drawing.Color.White
        Me.Rounded_panel1.Controls.Add(Me.Button1)
        Me.Rounded_panel1.Controls.Add(Me.GroupBox1)
        Me.Rounded_panel1.Controls.Add(Me.GroupBox18)
        Me.Rounded_panel1.Controls.Add(Me.GroupBox17)
        Me.Rounded_panel1.Controls.Add(Me.GroupBox21)
        Me.Rounded_panel1.Controls.Add(Me.GroupBox19)
        Me.Rounded_panel1.Controls.Add(Me.GroupBox20)
        Me.Rounded_panel1.EdgeSize = 20
        Me.Rounded_panel1.Location = New System.Drawing.Point(3, 3)
        Me.Rounded_panel1.Name = "Rounded_panel1"
        Me.Rounded_panel1.OverlayImage = CType(resources.GetObject("Rounded_panel1.OverlayImage"), System.Drawing.Image)
        Me.Rounded_panel1.Size = New System.Drawing.Size(314, 479)
        Me.Rounded_panel1.TabIndex = 50
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(142, 453)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 23)
        Me.Button1.TabIndex = 50
        Me.Button1.Text = "^"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.ADISettings)
        Me.GroupBox1.Controls.Add(Me.DeviceSettings)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(18, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox1.TabIndex = 42
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PWM Settings"
        '
        'ADISettings
        '
        Me.ADISettings.AutoSize = True
        Me.ADISettings.Enabled = False
        Me.ADISettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ADISettings.Location = New System.Drawing.Point(10, 37)
        Me.ADISettings.Name = "ADISettings"
        Me.ADISettings.Size = New System.Drawing.Size(234, 17)
        Me.ADISettings.TabIndex = 1
        Me.ADISettings.TabStop = True
        Me.ADISettings.Text = "Recommended settings for selected toplogy "
        Me.ADISettings.UseVisualStyleBackColor = True
        '
        'DeviceSettings
        '
        Me.DeviceSettings.AutoSize = True
        Me.DeviceSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeviceSettings.Location = New System.Drawing.Point(10, 19)
        Me.DeviceSettings.Name = "DeviceSettings"
        Me.DeviceSettings.Size = New System.Drawing.Size(98, 17)
        Me.DeviceSettings.TabIndex = 0
        Me.DeviceSettings.TabStop = True
        Me.DeviceSettings.Text = "Device settings"
        Me.DeviceSettings.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox18.Controls.Add(Me.Aux_Freq)
        Me.GroupBox18.Controls.Add(Me.Label107)
        Me.GroupBox18.Controls.Add(Me.PWM_Freq)
        Me.GroupBox18.Controls.Add(Me.Label108)
        Me.GroupBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.ForeColor = System.Drawing.Color.Black
        Me.GroupBox18.Location = New System.Drawing.Point(18, 82)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(276, 87)
        Me.GroupBox18.TabIndex = 44
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Frequency Settings"
        '
        'Aux_Freq
        '
        Me.Aux_Freq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aux_Freq.FormattingEnabled = True
        Me.Aux_Freq.Location = New System.Drawing.Point(124, 53)
        Me.Aux_Freq.Name = "Aux_Freq"
        Me.Aux_Freq.Size = New System.Drawing.Size(120, 21)
        Me.Aux_Freq.TabIndex = 5
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(7, 57)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(111, 13)
        Me.Label107.TabIndex = 4
        Me.Label107.Text = "AUX Frequency (KHz)"
        '
        'PWM_Freq
        '
        Me.PWM_Freq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWM_Freq.FormattingEnabled = True
        Me.PWM_Freq.Location = New System.Drawing.Point(124, 27)
        Me.PWM_Freq.Name = "PWM_Freq"
        Me.PWM_Freq.Size = New System.Drawing.Size(120, 21)
        Me.PWM_Freq.TabIndex = 3
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(7, 31)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(116, 13)
        Me.Label108.TabIndex = 2
        Me.Label108.Text = "PWM Frequency (KHz)"
        '
        'GroupBox17
        '
        Me.GroupBox17.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox17.Controls.Add(Me.PulseSkipZ)
        Me.GroupBox17.Controls.Add(Me.Label75)
        Me.GroupBox17.Controls.Add(Me.ModH)
        Me.GroupBox17.Controls.Add(Me.Label105)
        Me.GroupBox17.Controls.Add(Me.PulseSkip)
        Me.GroupBox17.Controls.Add(Me.Full_Bridge)
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.ForeColor = System.Drawing.Color.Black
        Me.GroupBox17.Location = New System.Drawing.Point(18, 175)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(276, 95)
        Me.GroupBox17.TabIndex = 45
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Modulation Settings"
        '
        'PulseSkipZ
        '
        Me.PulseSkipZ.AutoSize = True
        Me.PulseSkipZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PulseSkipZ.Location = New System.Drawing.Point(128, 42)
        Me.PulseSkipZ.Name = "PulseSkipZ"
        Me.PulseSkipZ.Size = New System.Drawing.Size(71, 17)
        Me.PulseSkipZ.TabIndex = 5
        Me.PulseSkipZ.Text = "PWM = 0"
        Me.PulseSkipZ.UseVisualStyleBackColor = True
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(226, 71)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(18, 13)
        Me.Label75.TabIndex = 4
        Me.Label75.Text = "us"
        '
        'ModH
        '
        Me.ModH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModH.FormattingEnabled = True
        Me.ModH.Location = New System.Drawing.Point(120, 68)
        Me.ModH.Name = "ModH"
        Me.ModH.Size = New System.Drawing.Size(104, 21)
        Me.ModH.TabIndex = 3
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(7, 72)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(108, 13)
        Me.Label105.TabIndex = 2
        Me.Label105.Text = "Modulation High Limit"
        '
        'PulseSkip
        '
        Me.PulseSkip.AutoSize = True
        Me.PulseSkip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PulseSkip.Location = New System.Drawing.Point(10, 42)
        Me.PulseSkip.Name = "PulseSkip"
        Me.PulseSkip.Size = New System.Drawing.Size(96, 17)
        Me.PulseSkip.TabIndex = 1
        Me.PulseSkip.Text = "Pulse Skipping"
        Me.PulseSkip.UseVisualStyleBackColor = True
        '
        'Full_Bridge
        '
        Me.Full_Bridge.AutoSize = True
        Me.Full_Bridge.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.Full_Bridge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Full_Bridge.Location = New System.Drawing.Point(10, 19)
        Me.Full_Bridge.Name = "Full_Bridge"
        Me.Full_Bridge.Size = New System.Drawing.Size(135, 17)
        Me.Full_Bridge.TabIndex = 0
        Me.Full_Bridge.Text = "PWM Full Bridge Mode"
        Me.Full_Bridge.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox21.Controls.Add(Me.delay)
        Me.GroupBox21.Controls.Add(Me.Label74)
        Me.GroupBox21.Location = New System.Drawing.Point(18, 276)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(276, 41)
        Me.GroupBox21.TabIndex = 47
        Me.GroupBox21.TabStop = False
        '
        'delay
        '
        Me.delay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.delay.FormattingEnabled = True
        Me.delay.Location = New System.Drawing.Point(123, 14)
        Me.delay.Name = "delay"
        Me.delay.Size = New System.Drawing.Size(124, 21)
        Me.delay.TabIndex = 5
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(10, 18)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(103, 13)
        Me.Label74.TabIndex = 4
        Me.Label74.Text = "SR1 and SR2 Delay"
        '
        'GroupBox19
        '
        Me.GroupBox19.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox19.Controls.Add(Me.RegAux)
        Me.GroupBox19.Location = New System.Drawing.Point(18, 323)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(276, 41)
        Me.GroupBox19.TabIndex = 48
        Me.GroupBox19.TabStop = False
        '
        'RegAux
        '
        Me.RegAux.AutoSize = True
        Me.RegAux.Location = New System.Drawing.Point(10, 17)
        Me.RegAux.Name = "RegAux"
        Me.RegAux.Size = New System.Drawing.Size(116, 17)
        Me.RegAux.TabIndex = 40
        Me.RegAux.Text = "Regulate with AUX"
        Me.RegAux.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox20.Controls.Add(Me.deltaT)
        Me.GroupBox20.Controls.Add(Me.DeltaT2)
        Me.GroupBox20.Controls.Add(Me.DeltaT1)
        Me.GroupBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.ForeColor = System.Drawing.Color.Black
        Me.GroupBox20.Location = New System.Drawing.Point(18, 370)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(276, 66)
        Me.GroupBox20.TabIndex = 49
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Calculate time between two edges"
        '
        'deltaT
        '
        Me.deltaT.AutoSize = True
        Me.deltaT.BackColor = System.Drawing.Color.Transparent
        Me.deltaT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deltaT.ForeColor = System.Drawing.Color.SteelBlue
        Me.deltaT.Location = New System.Drawing.Point(188, 32)
        Me.deltaT.Name = "deltaT"
        Me.deltaT.Size = New System.Drawing.Size(86, 13)
        Me.deltaT.TabIndex = 61
        Me.deltaT.Text = "TF = 47.45 us"
        '
        'DeltaT2
        '
        Me.DeltaT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeltaT2.FormattingEnabled = True
        Me.DeltaT2.Items.AddRange(New Object() {"OUTA - TR", "OUTA - TF", "OUTB - TR", "OUTB - TF", "OUTC - TR", "OUTC - TF", "OUTD - TR", "OUTD - TF", "SR1 - TR", "SR1 - TF", "SR2 - TR", "SR2 - TF", "AUX - TR", "AUX - TF"})
        Me.DeltaT2.Location = New System.Drawing.Point(102, 28)
        Me.DeltaT2.Name = "DeltaT2"
        Me.DeltaT2.Size = New System.Drawing.Size(86, 21)
        Me.DeltaT2.TabIndex = 4
        '
        'DeltaT1
        '
        Me.DeltaT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeltaT1.FormattingEnabled = True
        Me.DeltaT1.Items.AddRange(New Object() {"OUTA - TR", "OUTA - TF", "OUTB - TR", "OUTB - TF", "OUTC - TR", "OUTC - TF", "OUTD - TR", "OUTD - TF", "SR1 - TR", "SR1 - TF", "SR2 - TR", "SR2 - TF", "AUX - TR", "AUX - TF"})
        Me.DeltaT1.Location = New System.Drawing.Point(10, 28)
        Me.DeltaT1.Name = "DeltaT1"
        Me.DeltaT1.Size = New System.Drawing.Size(86, 21)
        Me.DeltaT1.TabIndex = 3
        '
        'pwm_general
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Rounded_panel1)
        Me.Name = "pwm_general"
        Me.Size = New System.Drawing.Size(320, 484)
        Me.Rounded_panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ADISettings As System.Windows.Forms.RadioButton
    Friend WithEvents DeviceSettings As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents Aux_Freq As System.Windows.Forms.ComboBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents PWM_Freq As System.Windows.Forms.ComboBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents PulseSkipZ As System.Windows.Forms.CheckBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents ModH As System.Windows.Forms.ComboBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents PulseSkip As System.Windows.Forms.CheckBox
    Friend WithEvents Full_Bridge As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents delay As System.Windows.Forms.ComboBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents RegAux As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents deltaT As System.Windows.Forms.Label
    Friend WithEvents DeltaT2 As System.Windows.Forms.ComboBox
    Friend WithEvents DeltaT1 As System.Windows.Forms.ComboBox
    Friend WithEvents Rounded_panel1 As BELNEVIO.rounded_panel
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class

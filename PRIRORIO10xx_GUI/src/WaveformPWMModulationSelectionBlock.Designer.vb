<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WaveformPWMModulationSelectionBlock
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WaveformPWMModulationSelectionBlock))
        Me.AUX_PWMModulation = New PRIRORIO10xx_GUI.WaveformPWMModulationSelection()
        Me.SR2_PWMModulation = New PRIRORIO10xx_GUI.WaveformPWMModulationSelection()
        Me.SR1_PWMModulation = New PRIRORIO10xx_GUI.WaveformPWMModulationSelection()
        Me.OUTD_PWMModulation = New PRIRORIO10xx_GUI.WaveformPWMModulationSelection()
        Me.OUTC_PWMModulation = New PRIRORIO10xx_GUI.WaveformPWMModulationSelection()
        Me.OUTB_PWMModulation = New PRIRORIO10xx_GUI.WaveformPWMModulationSelection()
        Me.OUTA_PWMModulation = New PRIRORIO10xx_GUI.WaveformPWMModulationSelection()
        Me.SuspendLayout()
        '
        'AUX_PWMModulation
        '
        Me.AUX_PWMModulation.BackColor = System.Drawing.Color.White
        Me.AUX_PWMModulation.BackgroundImage = CType(resources.GetObject("AUX_PWMModulation.BackgroundImage"), System.Drawing.Image)
        Me.AUX_PWMModulation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.AUX_PWMModulation.FallingEdgeModulationEnabled = True
        Me.AUX_PWMModulation.FallingEdgeModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        Me.AUX_PWMModulation.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AUX_PWMModulation.Location = New System.Drawing.Point(0, 275)
        Me.AUX_PWMModulation.Margin = New System.Windows.Forms.Padding(0)
        Me.AUX_PWMModulation.MinimumSize = New System.Drawing.Size(379, 55)
        Me.AUX_PWMModulation.Name = "AUX_PWMModulation"
        Me.AUX_PWMModulation.RisingEdgeModulationEnabled = True
        Me.AUX_PWMModulation.RisingEdgeModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        Me.AUX_PWMModulation.Size = New System.Drawing.Size(379, 55)
        Me.AUX_PWMModulation.TabIndex = 6
        Me.AUX_PWMModulation.Visible = False
        Me.AUX_PWMModulation.WaveformColor = System.Drawing.Color.Green
        Me.AUX_PWMModulation.WaveformName = "AUX"
        '
        'SR2_PWMModulation
        '
        Me.SR2_PWMModulation.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SR2_PWMModulation.BackgroundImage = CType(resources.GetObject("SR2_PWMModulation.BackgroundImage"), System.Drawing.Image)
        Me.SR2_PWMModulation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SR2_PWMModulation.FallingEdgeModulationEnabled = True
        Me.SR2_PWMModulation.FallingEdgeModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        Me.SR2_PWMModulation.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SR2_PWMModulation.Location = New System.Drawing.Point(0, 275)
        Me.SR2_PWMModulation.Margin = New System.Windows.Forms.Padding(0)
        Me.SR2_PWMModulation.MinimumSize = New System.Drawing.Size(379, 55)
        Me.SR2_PWMModulation.Name = "SR2_PWMModulation"
        Me.SR2_PWMModulation.RisingEdgeModulationEnabled = True
        Me.SR2_PWMModulation.RisingEdgeModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        Me.SR2_PWMModulation.Size = New System.Drawing.Size(379, 55)
        Me.SR2_PWMModulation.TabIndex = 5
        Me.SR2_PWMModulation.WaveformColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.SR2_PWMModulation.WaveformName = "SR2"
        '
        'SR1_PWMModulation
        '
        Me.SR1_PWMModulation.BackColor = System.Drawing.Color.White
        Me.SR1_PWMModulation.BackgroundImage = CType(resources.GetObject("SR1_PWMModulation.BackgroundImage"), System.Drawing.Image)
        Me.SR1_PWMModulation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SR1_PWMModulation.FallingEdgeModulationEnabled = True
        Me.SR1_PWMModulation.FallingEdgeModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        Me.SR1_PWMModulation.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SR1_PWMModulation.Location = New System.Drawing.Point(0, 220)
        Me.SR1_PWMModulation.Margin = New System.Windows.Forms.Padding(0)
        Me.SR1_PWMModulation.MinimumSize = New System.Drawing.Size(379, 55)
        Me.SR1_PWMModulation.Name = "SR1_PWMModulation"
        Me.SR1_PWMModulation.RisingEdgeModulationEnabled = True
        Me.SR1_PWMModulation.RisingEdgeModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        Me.SR1_PWMModulation.Size = New System.Drawing.Size(379, 55)
        Me.SR1_PWMModulation.TabIndex = 4
        Me.SR1_PWMModulation.WaveformColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.SR1_PWMModulation.WaveformName = "SR1"
        '
        'OUTD_PWMModulation
        '
        Me.OUTD_PWMModulation.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OUTD_PWMModulation.BackgroundImage = CType(resources.GetObject("OUTD_PWMModulation.BackgroundImage"), System.Drawing.Image)
        Me.OUTD_PWMModulation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OUTD_PWMModulation.FallingEdgeModulationEnabled = True
        Me.OUTD_PWMModulation.FallingEdgeModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        Me.OUTD_PWMModulation.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OUTD_PWMModulation.Location = New System.Drawing.Point(0, 165)
        Me.OUTD_PWMModulation.Margin = New System.Windows.Forms.Padding(0)
        Me.OUTD_PWMModulation.MinimumSize = New System.Drawing.Size(379, 55)
        Me.OUTD_PWMModulation.Name = "OUTD_PWMModulation"
        Me.OUTD_PWMModulation.RisingEdgeModulationEnabled = True
        Me.OUTD_PWMModulation.RisingEdgeModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        Me.OUTD_PWMModulation.Size = New System.Drawing.Size(379, 55)
        Me.OUTD_PWMModulation.TabIndex = 3
        Me.OUTD_PWMModulation.WaveformColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.OUTD_PWMModulation.WaveformName = "OUTD"
        '
        'OUTC_PWMModulation
        '
        Me.OUTC_PWMModulation.BackColor = System.Drawing.Color.White
        Me.OUTC_PWMModulation.BackgroundImage = CType(resources.GetObject("OUTC_PWMModulation.BackgroundImage"), System.Drawing.Image)
        Me.OUTC_PWMModulation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OUTC_PWMModulation.FallingEdgeModulationEnabled = True
        Me.OUTC_PWMModulation.FallingEdgeModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        Me.OUTC_PWMModulation.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OUTC_PWMModulation.Location = New System.Drawing.Point(0, 110)
        Me.OUTC_PWMModulation.Margin = New System.Windows.Forms.Padding(0)
        Me.OUTC_PWMModulation.MinimumSize = New System.Drawing.Size(379, 55)
        Me.OUTC_PWMModulation.Name = "OUTC_PWMModulation"
        Me.OUTC_PWMModulation.RisingEdgeModulationEnabled = True
        Me.OUTC_PWMModulation.RisingEdgeModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        Me.OUTC_PWMModulation.Size = New System.Drawing.Size(379, 55)
        Me.OUTC_PWMModulation.TabIndex = 2
        Me.OUTC_PWMModulation.WaveformColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.OUTC_PWMModulation.WaveformName = "OUTC"
        '
        'OUTB_PWMModulation
        '
        Me.OUTB_PWMModulation.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OUTB_PWMModulation.BackgroundImage = CType(resources.GetObject("OUTB_PWMModulation.BackgroundImage"), System.Drawing.Image)
        Me.OUTB_PWMModulation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OUTB_PWMModulation.FallingEdgeModulationEnabled = True
        Me.OUTB_PWMModulation.FallingEdgeModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        Me.OUTB_PWMModulation.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OUTB_PWMModulation.Location = New System.Drawing.Point(0, 55)
        Me.OUTB_PWMModulation.Margin = New System.Windows.Forms.Padding(0)
        Me.OUTB_PWMModulation.MinimumSize = New System.Drawing.Size(379, 55)
        Me.OUTB_PWMModulation.Name = "OUTB_PWMModulation"
        Me.OUTB_PWMModulation.RisingEdgeModulationEnabled = True
        Me.OUTB_PWMModulation.RisingEdgeModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        Me.OUTB_PWMModulation.Size = New System.Drawing.Size(379, 55)
        Me.OUTB_PWMModulation.TabIndex = 1
        Me.OUTB_PWMModulation.WaveformColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.OUTB_PWMModulation.WaveformName = "OUTB"
        '
        'OUTA_PWMModulation
        '
        Me.OUTA_PWMModulation.BackColor = System.Drawing.Color.White
        Me.OUTA_PWMModulation.BackgroundImage = CType(resources.GetObject("OUTA_PWMModulation.BackgroundImage"), System.Drawing.Image)
        Me.OUTA_PWMModulation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OUTA_PWMModulation.FallingEdgeModulationEnabled = True
        Me.OUTA_PWMModulation.FallingEdgeModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        Me.OUTA_PWMModulation.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OUTA_PWMModulation.Location = New System.Drawing.Point(0, 0)
        Me.OUTA_PWMModulation.Margin = New System.Windows.Forms.Padding(0)
        Me.OUTA_PWMModulation.MinimumSize = New System.Drawing.Size(379, 55)
        Me.OUTA_PWMModulation.Name = "OUTA_PWMModulation"
        Me.OUTA_PWMModulation.RisingEdgeModulationEnabled = True
        Me.OUTA_PWMModulation.RisingEdgeModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        Me.OUTA_PWMModulation.Size = New System.Drawing.Size(379, 55)
        Me.OUTA_PWMModulation.TabIndex = 0
        Me.OUTA_PWMModulation.WaveformColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.OUTA_PWMModulation.WaveformName = "OUTA"
        '
        'WaveformPWMModulationSelectionBlock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.AUX_PWMModulation)
        Me.Controls.Add(Me.SR2_PWMModulation)
        Me.Controls.Add(Me.SR1_PWMModulation)
        Me.Controls.Add(Me.OUTD_PWMModulation)
        Me.Controls.Add(Me.OUTC_PWMModulation)
        Me.Controls.Add(Me.OUTB_PWMModulation)
        Me.Controls.Add(Me.OUTA_PWMModulation)
        Me.DoubleBuffered = True
        Me.Name = "WaveformPWMModulationSelectionBlock"
        Me.Size = New System.Drawing.Size(379, 330)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OUTA_PWMModulation As PRIRORIO10xx_GUI.WaveformPWMModulationSelection
    Friend WithEvents OUTB_PWMModulation As PRIRORIO10xx_GUI.WaveformPWMModulationSelection
    Friend WithEvents OUTC_PWMModulation As PRIRORIO10xx_GUI.WaveformPWMModulationSelection
    Friend WithEvents OUTD_PWMModulation As PRIRORIO10xx_GUI.WaveformPWMModulationSelection
    Friend WithEvents SR1_PWMModulation As PRIRORIO10xx_GUI.WaveformPWMModulationSelection
    Friend WithEvents SR2_PWMModulation As PRIRORIO10xx_GUI.WaveformPWMModulationSelection
    Friend WithEvents AUX_PWMModulation As PRIRORIO10xx_GUI.WaveformPWMModulationSelection

End Class

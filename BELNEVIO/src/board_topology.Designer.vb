<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class board_topology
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(board_topology))
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.SecondaryResonantResistance = New BELNEVIO.resistor_clickable
        Me.Green_button1 = New BELNEVIO.green_button
        Me.Resistor1 = New BELNEVIO.resistor
        Me.Inductor_clickable1 = New BELNEVIO.inductor_clickable
        Me.Resistor_divider_clickable1 = New BELNEVIO.resistor_divider_clickable
        Me.Topology_secondary1 = New BELNEVIO.topology_secondary
        Me.RlC_resonant1 = New BELNEVIO.RLC_resonant
        Me.Topology_primary1 = New BELNEVIO.topology_primary
        Me.LC_stage_clickable1 = New BELNEVIO.LC_stage_clickable
        Me.Transformer1 = New BELNEVIO.transformer
        Me.Transformer_clickable1 = New BELNEVIO.transformer_clickable
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape6, Me.LineShape3, Me.LineShape2, Me.LineShape1, Me.LineShape5, Me.LineShape4})
        Me.ShapeContainer1.Size = New System.Drawing.Size(585, 290)
        Me.ShapeContainer1.TabIndex = 14
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape6
        '
        Me.LineShape6.BorderColor = System.Drawing.Color.Black
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 459
        Me.LineShape6.X2 = 459
        Me.LineShape6.Y1 = 258
        Me.LineShape6.Y2 = 290
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.Color.Black
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 459
        Me.LineShape3.X2 = 459
        Me.LineShape3.Y1 = 60
        Me.LineShape3.Y2 = 140
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 575
        Me.LineShape2.X2 = 585
        Me.LineShape2.Y1 = 59
        Me.LineShape2.Y2 = 59
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 575
        Me.LineShape1.X2 = 585
        Me.LineShape1.Y1 = 120
        Me.LineShape1.Y2 = 120
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 455
        Me.LineShape5.X2 = 465
        Me.LineShape5.Y1 = 119
        Me.LineShape5.Y2 = 119
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 455
        Me.LineShape4.X2 = 465
        Me.LineShape4.Y1 = 59
        Me.LineShape4.Y2 = 59
        '
        'SecondaryResonantResistance
        '
        Me.SecondaryResonantResistance.BackColor = System.Drawing.Color.White
        Me.SecondaryResonantResistance.HoverEnabled = True
        Me.SecondaryResonantResistance.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.SecondaryResonantResistance.Location = New System.Drawing.Point(291, 45)
        Me.SecondaryResonantResistance.Name = "SecondaryResonantResistance"
        Me.SecondaryResonantResistance.Resistance = 13.0!
        Me.SecondaryResonantResistance.Size = New System.Drawing.Size(50, 38)
        Me.SecondaryResonantResistance.TabIndex = 19
        Me.SecondaryResonantResistance.Unit = "kΩ"
        Me.SecondaryResonantResistance.Visible = False
        '
        'Green_button1
        '
        Me.Green_button1.BackColor = System.Drawing.Color.Transparent
        Me.Green_button1.BackgroundImage = CType(resources.GetObject("Green_button1.BackgroundImage"), System.Drawing.Image)
        Me.Green_button1.FlatAppearance.BorderSize = 0
        Me.Green_button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Green_button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Green_button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Green_button1.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Green_button1.ForeColor = System.Drawing.Color.White
        Me.Green_button1.Location = New System.Drawing.Point(410, 202)
        Me.Green_button1.Name = "Green_button1"
        Me.Green_button1.Size = New System.Drawing.Size(99, 56)
        Me.Green_button1.TabIndex = 15
        Me.Green_button1.Text = "Current" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Zero Crossing " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Detection"
        Me.Green_button1.UseVisualStyleBackColor = False
        Me.Green_button1.Visible = False
        '
        'Resistor1
        '
        Me.Resistor1.BackColor = System.Drawing.Color.Transparent
        Me.Resistor1.BackgroundImage = CType(resources.GetObject("Resistor1.BackgroundImage"), System.Drawing.Image)
        Me.Resistor1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Resistor1.Component = False
        Me.Resistor1.enableHover = False
        Me.Resistor1.ImageOnly = True
        Me.Resistor1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.Resistor1.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
        Me.Resistor1.Location = New System.Drawing.Point(300, 116)
        Me.Resistor1.Name = "Resistor1"
        Me.Resistor1.Resistance = 10.0!
        Me.Resistor1.Rotate = 1
        Me.Resistor1.Size = New System.Drawing.Size(33, 10)
        Me.Resistor1.TabIndex = 13
        Me.Resistor1.TabStop = False
        Me.Resistor1.Trimmed = False
        Me.Resistor1.TrimmedColor = System.Drawing.Color.Maroon
        Me.Resistor1.TrimmedResistance = 0.0!
        Me.Resistor1.Unit = "kΩ"
        '
        'Inductor_clickable1
        '
        Me.Inductor_clickable1.BackColor = System.Drawing.Color.White
        Me.Inductor_clickable1.HoverEnabled = True
        Me.Inductor_clickable1.Inductance = 10.0!
        Me.Inductor_clickable1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.Inductor_clickable1.Location = New System.Drawing.Point(144, 63)
        Me.Inductor_clickable1.Name = "Inductor_clickable1"
        Me.Inductor_clickable1.Size = New System.Drawing.Size(60, 30)
        Me.Inductor_clickable1.TabIndex = 11
        Me.Inductor_clickable1.Unit = "mH"
        '
        'Resistor_divider_clickable1
        '
        Me.Resistor_divider_clickable1.BackColor = System.Drawing.Color.White
        Me.Resistor_divider_clickable1.BackgroundImage = CType(resources.GetObject("Resistor_divider_clickable1.BackgroundImage"), System.Drawing.Image)
        Me.Resistor_divider_clickable1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Resistor_divider_clickable1.componentNames = New String() {"R1", "R2"}
        Me.Resistor_divider_clickable1.HoverEnabled = True
        Me.Resistor_divider_clickable1.ImageOnly = False
        Me.Resistor_divider_clickable1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.Resistor_divider_clickable1.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
        Me.Resistor_divider_clickable1.Location = New System.Drawing.Point(451, 140)
        Me.Resistor_divider_clickable1.Name = "Resistor_divider_clickable1"
        Me.Resistor_divider_clickable1.Resistance = New Single() {10.0!, 10.0!}
        Me.Resistor_divider_clickable1.Size = New System.Drawing.Size(65, 118)
        Me.Resistor_divider_clickable1.TabIndex = 16
        Me.Resistor_divider_clickable1.TrimmedEnabledResistors = New Boolean(1) {}
        Me.Resistor_divider_clickable1.TrimmedResistance = New Single(1) {}
        Me.Resistor_divider_clickable1.TrimmedResistorColor = New System.Drawing.Color() {System.Drawing.Color.Maroon, System.Drawing.Color.Maroon}
        Me.Resistor_divider_clickable1.Unit = New String() {"kΩ", "kΩ"}
        '
        'Topology_secondary1
        '
        Me.Topology_secondary1.BackColor = System.Drawing.Color.Transparent
        Me.Topology_secondary1.BackgroundImage = CType(resources.GetObject("Topology_secondary1.BackgroundImage"), System.Drawing.Image)
        Me.Topology_secondary1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Topology_secondary1.Location = New System.Drawing.Point(279, 34)
        Me.Topology_secondary1.Name = "Topology_secondary1"
        Me.Topology_secondary1.SecondaryType = BELNEVIO.topology_primary.secondaryTop.SWITCHES
        Me.Topology_secondary1.Size = New System.Drawing.Size(180, 245)
        Me.Topology_secondary1.TabIndex = 2
        Me.Topology_secondary1.Topology = BELNEVIO.topology_primary.topologyType.INTERLEAVED_TWO_SWITCH_FORWARD
        '
        'RlC_resonant1
        '
        Me.RlC_resonant1.BackColor = System.Drawing.Color.Transparent
        Me.RlC_resonant1.BackgroundImage = CType(resources.GetObject("RlC_resonant1.BackgroundImage"), System.Drawing.Image)
        Me.RlC_resonant1.Capacitance = 10.0!
        Me.RlC_resonant1.CapacitorUnit = "uF"
        Me.RlC_resonant1.HoverEnabled = True
        Me.RlC_resonant1.Inductance = New Single() {10.0!, 15.0!}
        Me.RlC_resonant1.InductorUnit = "uH"
        Me.RlC_resonant1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.RlC_resonant1.Location = New System.Drawing.Point(132, 37)
        Me.RlC_resonant1.Name = "RlC_resonant1"
        Me.RlC_resonant1.Resistance = 10.0!
        Me.RlC_resonant1.ResistorUnit = "mΩ"
        Me.RlC_resonant1.Size = New System.Drawing.Size(95, 100)
        Me.RlC_resonant1.TabIndex = 10
        '
        'Topology_primary1
        '
        Me.Topology_primary1.BackColor = System.Drawing.Color.Transparent
        Me.Topology_primary1.BackgroundImage = CType(resources.GetObject("Topology_primary1.BackgroundImage"), System.Drawing.Image)
        Me.Topology_primary1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Topology_primary1.HoverEnabled = True
        Me.Topology_primary1.InputVoltage = 48.0!
        Me.Topology_primary1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.Topology_primary1.Location = New System.Drawing.Point(3, 0)
        Me.Topology_primary1.MainPWM = BELNEVIO.topology_primary.pwm.OUTA
        Me.Topology_primary1.Name = "Topology_primary1"
        Me.Topology_primary1.SecondaryType = BELNEVIO.topology_primary.secondaryTop.SWITCHES
        Me.Topology_primary1.Size = New System.Drawing.Size(235, 300)
        Me.Topology_primary1.TabIndex = 8
        Me.Topology_primary1.Topology = BELNEVIO.topology_primary.topologyType.FULL_BRIDGE
        '
        'LC_stage_clickable1
        '
        Me.LC_stage_clickable1.BackColor = System.Drawing.Color.Transparent
        Me.LC_stage_clickable1.BackgroundImage = CType(resources.GetObject("LC_stage_clickable1.BackgroundImage"), System.Drawing.Image)
        Me.LC_stage_clickable1.Capacitance = New Single(1) {}
        Me.LC_stage_clickable1.EnableSecondStage = True
        Me.LC_stage_clickable1.ESR_Capacitance = New Single(1) {}
        Me.LC_stage_clickable1.ESR_Inductance = New Single(1) {}
        Me.LC_stage_clickable1.HoverEnabled = True
        Me.LC_stage_clickable1.Inductance = New Single(1) {}
        Me.LC_stage_clickable1.interleved = False
        Me.LC_stage_clickable1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.LC_stage_clickable1.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
        Me.LC_stage_clickable1.Location = New System.Drawing.Point(465, 21)
        Me.LC_stage_clickable1.Name = "LC_stage_clickable1"
        Me.LC_stage_clickable1.resonant = False
        Me.LC_stage_clickable1.Size = New System.Drawing.Size(110, 110)
        Me.LC_stage_clickable1.TabIndex = 7
        '
        'Transformer1
        '
        Me.Transformer1.BackColor = System.Drawing.Color.Transparent
        Me.Transformer1.BackgroundImage = CType(resources.GetObject("Transformer1.BackgroundImage"), System.Drawing.Image)
        Me.Transformer1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Transformer1.imageOnly = True
        Me.Transformer1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.Transformer1.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
        Me.Transformer1.Location = New System.Drawing.Point(226, 170)
        Me.Transformer1.Name = "Transformer1"
        Me.Transformer1.PrimarySide = 10
        Me.Transformer1.SecondarySide = 0
        Me.Transformer1.Size = New System.Drawing.Size(62, 93)
        Me.Transformer1.TabIndex = 6
        Me.Transformer1.typeOfTransformer = BELNEVIO.transformer.transformerType.NO_CENTER_TAP
        '
        'Transformer_clickable1
        '
        Me.Transformer_clickable1.BackColor = System.Drawing.Color.Transparent
        Me.Transformer_clickable1.BackgroundImage = CType(resources.GetObject("Transformer_clickable1.BackgroundImage"), System.Drawing.Image)
        Me.Transformer_clickable1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Transformer_clickable1.HoverEnabled = True
        Me.Transformer_clickable1.imageOnly = False
        Me.Transformer_clickable1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.Transformer_clickable1.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
        Me.Transformer_clickable1.Location = New System.Drawing.Point(226, 44)
        Me.Transformer_clickable1.Name = "Transformer_clickable1"
        Me.Transformer_clickable1.PrimarySide = 6
        Me.Transformer_clickable1.SecondarySide = 3
        Me.Transformer_clickable1.Size = New System.Drawing.Size(62, 93)
        Me.Transformer_clickable1.TabIndex = 17
        Me.Transformer_clickable1.typeOfTransformer = BELNEVIO.transformer.transformerType.CENTER_TAP
        '
        'board_topology
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.SecondaryResonantResistance)
        Me.Controls.Add(Me.Green_button1)
        Me.Controls.Add(Me.Resistor1)
        Me.Controls.Add(Me.Inductor_clickable1)
        Me.Controls.Add(Me.Resistor_divider_clickable1)
        Me.Controls.Add(Me.Topology_secondary1)
        Me.Controls.Add(Me.RlC_resonant1)
        Me.Controls.Add(Me.Topology_primary1)
        Me.Controls.Add(Me.LC_stage_clickable1)
        Me.Controls.Add(Me.Transformer1)
        Me.Controls.Add(Me.Transformer_clickable1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.DoubleBuffered = True
        Me.Name = "board_topology"
        Me.Size = New System.Drawing.Size(585, 290)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Transformer1 As BELNEVIO.transformer
    Friend WithEvents RlC_resonant1 As BELNEVIO.RLC_resonant
    Friend WithEvents LC_stage_clickable1 As BELNEVIO.LC_stage_clickable
    Friend WithEvents Topology_primary1 As BELNEVIO.topology_primary
    Friend WithEvents Inductor_clickable1 As BELNEVIO.inductor_clickable
    Friend WithEvents Resistor1 As BELNEVIO.resistor
    Friend WithEvents Green_button1 As BELNEVIO.green_button
    Friend WithEvents Transformer_clickable1 As BELNEVIO.transformer_clickable
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Topology_secondary1 As BELNEVIO.topology_secondary
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Resistor_divider_clickable1 As BELNEVIO.resistor_divider_clickable
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents SecondaryResonantResistance As BELNEVIO.resistor_clickable

End Class

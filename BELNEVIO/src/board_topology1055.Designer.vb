<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class board_topology1055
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(board_topology1055))
        Me.Transformer_clickable1 = New BELNEVIO.transformer_clickable()
        Me.Topology_secondary1 = New BELNEVIO.topology_secondary1055()
        Me.Topology_primary1 = New BELNEVIO.topology_primary1055()
        Me.LC_stage_clickable1 = New BELNEVIO.LC_stage_clickable()
        Me.SuspendLayout()
        '
        'Transformer_clickable1
        '
        Me.Transformer_clickable1.BackColor = System.Drawing.Color.Transparent
        Me.Transformer_clickable1.BackgroundImage = CType(resources.GetObject("Transformer_clickable1.BackgroundImage"), System.Drawing.Image)
        Me.Transformer_clickable1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Transformer_clickable1.imageOnly = False
        Me.Transformer_clickable1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.Transformer_clickable1.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
        Me.Transformer_clickable1.Location = New System.Drawing.Point(231, 44)
        Me.Transformer_clickable1.Name = "Transformer_clickable1"
        Me.Transformer_clickable1.PrimarySide = 6
        Me.Transformer_clickable1.SecondarySide = 3
        Me.Transformer_clickable1.Size = New System.Drawing.Size(62, 93)
        Me.Transformer_clickable1.TabIndex = 17
        Me.Transformer_clickable1.typeOfTransformer = BELNEVIO.transformer.transformerType.CENTER_TAP
        '
        'Topology_secondary1
        '
        Me.Topology_secondary1.BackColor = System.Drawing.Color.Transparent
        Me.Topology_secondary1.BackgroundImage = CType(resources.GetObject("Topology_secondary1.BackgroundImage"), System.Drawing.Image)
        Me.Topology_secondary1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Topology_secondary1.Location = New System.Drawing.Point(292, 34)
        Me.Topology_secondary1.Name = "Topology_secondary1"
        Me.Topology_secondary1.SecondaryType = BELNEVIO.topology_primary1055.secondaryTop.SWITCHES
        Me.Topology_secondary1.Size = New System.Drawing.Size(170, 156)
        Me.Topology_secondary1.SRInputs = New BELNEVIO.topology_secondary1055.SRInputTypes() {BELNEVIO.topology_secondary1055.SRInputTypes.SR2, BELNEVIO.topology_secondary1055.SRInputTypes.SR2}
        Me.Topology_secondary1.TabIndex = 2
        Me.Topology_secondary1.Topology = BELNEVIO.topology_primary1055.topologyType.FULL_BRIDGE
        '
        'Topology_primary1
        '
        Me.Topology_primary1.BackColor = System.Drawing.Color.Transparent
        Me.Topology_primary1.BackgroundImage = CType(resources.GetObject("Topology_primary1.BackgroundImage"), System.Drawing.Image)
        Me.Topology_primary1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Topology_primary1.InputVoltage = 48.0!
        Me.Topology_primary1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.Topology_primary1.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
        Me.Topology_primary1.Location = New System.Drawing.Point(3, 0)
        Me.Topology_primary1.Name = "Topology_primary1"
        Me.Topology_primary1.PWMInputs = New BELNEVIO.topology_primary1055.PWMInputTypes() {BELNEVIO.topology_primary1055.PWMInputTypes.A, BELNEVIO.topology_primary1055.PWMInputTypes.B, BELNEVIO.topology_primary1055.PWMInputTypes.C, BELNEVIO.topology_primary1055.PWMInputTypes.D}
        Me.Topology_primary1.SecondaryType = BELNEVIO.topology_primary1055.secondaryTop.SWITCHES
        Me.Topology_primary1.Size = New System.Drawing.Size(235, 190)
        Me.Topology_primary1.TabIndex = 8
        Me.Topology_primary1.Topology = BELNEVIO.topology_primary1055.topologyType.FULL_BRIDGE
        '
        'LC_stage_clickable1
        '
        Me.LC_stage_clickable1.BackColor = System.Drawing.Color.Transparent
        Me.LC_stage_clickable1.BackgroundImage = CType(resources.GetObject("LC_stage_clickable1.BackgroundImage"), System.Drawing.Image)
        Me.LC_stage_clickable1.Capacitance = New Single(1) {}
        Me.LC_stage_clickable1.EnableSecondStage = True
        Me.LC_stage_clickable1.ESR_Capacitance = New Single(1) {}
        Me.LC_stage_clickable1.ESR_Inductance = New Single(1) {}
        Me.LC_stage_clickable1.Inductance = New Single(1) {}
        Me.LC_stage_clickable1.interleved = False
        Me.LC_stage_clickable1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.LC_stage_clickable1.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
        Me.LC_stage_clickable1.Location = New System.Drawing.Point(462, 21)
        Me.LC_stage_clickable1.Name = "LC_stage_clickable1"
        Me.LC_stage_clickable1.resonant = False
        Me.LC_stage_clickable1.Size = New System.Drawing.Size(110, 110)
        Me.LC_stage_clickable1.TabIndex = 7
        '
        'board_topology1055
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.Transformer_clickable1)
        Me.Controls.Add(Me.Topology_secondary1)
        Me.Controls.Add(Me.Topology_primary1)
        Me.Controls.Add(Me.LC_stage_clickable1)
        Me.DoubleBuffered = True
        Me.Name = "board_topology1055"
        Me.Size = New System.Drawing.Size(572, 190)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Topology_secondary1 As topology_secondary1055
    Friend WithEvents LC_stage_clickable1 As LC_stage_clickable
    Friend WithEvents Topology_primary1 As topology_primary1055
    Friend WithEvents Transformer_clickable1 As transformer_clickable

End Class

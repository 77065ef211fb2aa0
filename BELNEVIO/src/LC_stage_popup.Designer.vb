<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LC_stage_popup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LC_stage_popup))
        Me.Exit_button1 = New BELNEVIO.exit_button()
        Me.EnableSecondLCStage = New System.Windows.Forms.CheckBox()
        Me.C2 = New BELNEVIO.component_label()
        Me.ESR_L2 = New BELNEVIO.component_label()
        Me.LC_stage2 = New BELNEVIO.LC_stage()
        Me.ESR_C1 = New BELNEVIO.component_label()
        Me.L1 = New BELNEVIO.component_label()
        Me.ESR_L1 = New BELNEVIO.component_label()
        Me.L2 = New BELNEVIO.component_label()
        Me.C1 = New BELNEVIO.component_label()
        Me.ESR_C2 = New BELNEVIO.component_label()
        Me.LC_stage1 = New BELNEVIO.LC_stage()
        Me.SuspendLayout()
        '
        'Exit_button1
        '
        Me.Exit_button1.BackColor = System.Drawing.Color.Transparent
        Me.Exit_button1.FlatAppearance.BorderSize = 0
        Me.Exit_button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Exit_button1.ForeColor = System.Drawing.Color.Black
        Me.Exit_button1.HoverBackColor = System.Drawing.Color.DarkRed
        Me.Exit_button1.HoverTextColor = System.Drawing.Color.White
        Me.Exit_button1.Location = New System.Drawing.Point(296, 0)
        Me.Exit_button1.Name = "Exit_button1"
        Me.Exit_button1.OriginalBackColor = System.Drawing.Color.Transparent
        Me.Exit_button1.OriginalTextColor = System.Drawing.Color.Black
        Me.Exit_button1.Size = New System.Drawing.Size(24, 24)
        Me.Exit_button1.TabIndex = 11
        Me.Exit_button1.Text = "X"
        Me.Exit_button1.UseVisualStyleBackColor = False
        '
        'EnableSecondLCStage
        '
        Me.EnableSecondLCStage.AutoSize = True
        Me.EnableSecondLCStage.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnableSecondLCStage.Location = New System.Drawing.Point(4, 3)
        Me.EnableSecondLCStage.Name = "EnableSecondLCStage"
        Me.EnableSecondLCStage.Size = New System.Drawing.Size(134, 18)
        Me.EnableSecondLCStage.TabIndex = 12
        Me.EnableSecondLCStage.Text = "Enable Second Stage"
        Me.EnableSecondLCStage.UseVisualStyleBackColor = True
        '
        'C2
        '
        Me.C2.AutoSize = True
        Me.C2.BackColor = System.Drawing.Color.Transparent
        Me.C2.BackgroundImage = CType(resources.GetObject("C2.BackgroundImage"), System.Drawing.Image)
        Me.C2.ComponentName = "C2"
        Me.C2.Location = New System.Drawing.Point(178, 153)
        Me.C2.Name = "C2"
        Me.C2.Size = New System.Drawing.Size(89, 35)
        Me.C2.TabIndex = 7
        Me.C2.Unit = "µF"
        '
        'ESR_L2
        '
        Me.ESR_L2.AutoSize = True
        Me.ESR_L2.BackColor = System.Drawing.Color.Transparent
        Me.ESR_L2.BackgroundImage = CType(resources.GetObject("ESR_L2.BackgroundImage"), System.Drawing.Image)
        Me.ESR_L2.ComponentName = "L2 ESR"
        Me.ESR_L2.Location = New System.Drawing.Point(159, 43)
        Me.ESR_L2.Name = "ESR_L2"
        Me.ESR_L2.Size = New System.Drawing.Size(116, 35)
        Me.ESR_L2.TabIndex = 5
        Me.ESR_L2.Unit = "mΩ"
        '
        'LC_stage2
        '
        Me.LC_stage2.BackColor = System.Drawing.Color.White
        Me.LC_stage2.BackgroundImage = CType(resources.GetObject("LC_stage2.BackgroundImage"), System.Drawing.Image)
        Me.LC_stage2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.LC_stage2.Capacitance = 0!
        Me.LC_stage2.CapacitanceUnit = ""
        Me.LC_stage2.Component = False
        Me.LC_stage2.enableHover = False
        Me.LC_stage2.ESR_Capacitance = 0!
        Me.LC_stage2.ESR_Inductance = 0!
        Me.LC_stage2.ESRUnit = ""
        Me.LC_stage2.imageOnly = True
        Me.LC_stage2.Inductance = 0!
        Me.LC_stage2.InductanceUnit = "mH"
        Me.LC_stage2.interleved = False
        Me.LC_stage2.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.LC_stage2.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
        Me.LC_stage2.Location = New System.Drawing.Point(160, 52)
        Me.LC_stage2.Name = "LC_stage2"
        Me.LC_stage2.resonant = False
        Me.LC_stage2.Size = New System.Drawing.Size(50, 100)
        Me.LC_stage2.TabIndex = 1
        '
        'ESR_C1
        '
        Me.ESR_C1.AutoSize = True
        Me.ESR_C1.BackColor = System.Drawing.Color.Transparent
        Me.ESR_C1.BackgroundImage = CType(resources.GetObject("ESR_C1.BackgroundImage"), System.Drawing.Image)
        Me.ESR_C1.ComponentName = "C1 ESR"
        Me.ESR_C1.Location = New System.Drawing.Point(6, 182)
        Me.ESR_C1.Name = "ESR_C1"
        Me.ESR_C1.Size = New System.Drawing.Size(117, 35)
        Me.ESR_C1.TabIndex = 8
        Me.ESR_C1.Unit = "mΩ"
        '
        'L1
        '
        Me.L1.AutoSize = True
        Me.L1.BackColor = System.Drawing.Color.Transparent
        Me.L1.BackgroundImage = CType(resources.GetObject("L1.BackgroundImage"), System.Drawing.Image)
        Me.L1.ComponentName = "L1"
        Me.L1.Location = New System.Drawing.Point(29, 15)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(90, 35)
        Me.L1.TabIndex = 2
        Me.L1.Unit = "µH"
        '
        'ESR_L1
        '
        Me.ESR_L1.AutoSize = True
        Me.ESR_L1.BackColor = System.Drawing.Color.Transparent
        Me.ESR_L1.BackgroundImage = CType(resources.GetObject("ESR_L1.BackgroundImage"), System.Drawing.Image)
        Me.ESR_L1.ComponentName = "L1 ESR"
        Me.ESR_L1.Location = New System.Drawing.Point(8, 43)
        Me.ESR_L1.Name = "ESR_L1"
        Me.ESR_L1.Size = New System.Drawing.Size(116, 35)
        Me.ESR_L1.TabIndex = 3
        Me.ESR_L1.Unit = "mΩ"
        '
        'L2
        '
        Me.L2.AutoSize = True
        Me.L2.BackColor = System.Drawing.Color.Transparent
        Me.L2.BackgroundImage = CType(resources.GetObject("L2.BackgroundImage"), System.Drawing.Image)
        Me.L2.ComponentName = "L2"
        Me.L2.Location = New System.Drawing.Point(180, 15)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(90, 35)
        Me.L2.TabIndex = 4
        Me.L2.Unit = "µH"
        '
        'C1
        '
        Me.C1.AutoSize = True
        Me.C1.BackColor = System.Drawing.Color.Transparent
        Me.C1.BackgroundImage = CType(resources.GetObject("C1.BackgroundImage"), System.Drawing.Image)
        Me.C1.ComponentName = "C1"
        Me.C1.Location = New System.Drawing.Point(27, 153)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(89, 35)
        Me.C1.TabIndex = 6
        Me.C1.Unit = "µF"
        '
        'ESR_C2
        '
        Me.ESR_C2.AutoSize = True
        Me.ESR_C2.BackColor = System.Drawing.Color.Transparent
        Me.ESR_C2.BackgroundImage = CType(resources.GetObject("ESR_C2.BackgroundImage"), System.Drawing.Image)
        Me.ESR_C2.ComponentName = "C2 ESR"
        Me.ESR_C2.Location = New System.Drawing.Point(157, 182)
        Me.ESR_C2.Name = "ESR_C2"
        Me.ESR_C2.Size = New System.Drawing.Size(117, 35)
        Me.ESR_C2.TabIndex = 9
        Me.ESR_C2.Unit = "mΩ"
        '
        'LC_stage1
        '
        Me.LC_stage1.BackColor = System.Drawing.Color.White
        Me.LC_stage1.BackgroundImage = CType(resources.GetObject("LC_stage1.BackgroundImage"), System.Drawing.Image)
        Me.LC_stage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.LC_stage1.Capacitance = 0!
        Me.LC_stage1.CapacitanceUnit = ""
        Me.LC_stage1.Component = False
        Me.LC_stage1.enableHover = False
        Me.LC_stage1.ESR_Capacitance = 0!
        Me.LC_stage1.ESR_Inductance = 0!
        Me.LC_stage1.ESRUnit = ""
        Me.LC_stage1.imageOnly = True
        Me.LC_stage1.Inductance = 0!
        Me.LC_stage1.InductanceUnit = "mH"
        Me.LC_stage1.interleved = False
        Me.LC_stage1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.LC_stage1.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
        Me.LC_stage1.Location = New System.Drawing.Point(110, 52)
        Me.LC_stage1.Name = "LC_stage1"
        Me.LC_stage1.resonant = False
        Me.LC_stage1.Size = New System.Drawing.Size(50, 100)
        Me.LC_stage1.TabIndex = 0
        '
        'LC_stage_popup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.lc_stage_popup_background
        Me.ClientSize = New System.Drawing.Size(320, 225)
        Me.Controls.Add(Me.C2)
        Me.Controls.Add(Me.ESR_L2)
        Me.Controls.Add(Me.LC_stage2)
        Me.Controls.Add(Me.EnableSecondLCStage)
        Me.Controls.Add(Me.Exit_button1)
        Me.Controls.Add(Me.ESR_C1)
        Me.Controls.Add(Me.L1)
        Me.Controls.Add(Me.ESR_L1)
        Me.Controls.Add(Me.L2)
        Me.Controls.Add(Me.C1)
        Me.Controls.Add(Me.ESR_C2)
        Me.Controls.Add(Me.LC_stage1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "LC_stage_popup"
        Me.Text = "LC_stage_popup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LC_stage1 As LC_stage
    Friend WithEvents LC_stage2 As LC_stage
    Friend WithEvents L1 As component_label
    Friend WithEvents ESR_L1 As component_label
    Friend WithEvents L2 As component_label
    Friend WithEvents ESR_L2 As component_label
    Friend WithEvents C1 As component_label
    Friend WithEvents C2 As component_label
    Friend WithEvents ESR_C1 As component_label
    Friend WithEvents ESR_C2 As component_label
    Friend WithEvents Exit_button1 As exit_button
    Friend WithEvents EnableSecondLCStage As System.Windows.Forms.CheckBox
End Class

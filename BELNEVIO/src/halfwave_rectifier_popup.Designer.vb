<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class halfwave_rectifier_popup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(halfwave_rectifier_popup))
        Me.CS1_N2 = New BELNEVIO.component_label()
        Me.CS1_N1 = New BELNEVIO.component_label()
        Me.Exit_button1 = New BELNEVIO.exit_button()
        Me.CS1_R = New BELNEVIO.component_label()
        Me.Halfwave_rectifier1 = New BELNEVIO.halfwave_rectifier()
        Me.SuspendLayout()
        '
        'CS1_N2
        '
        Me.CS1_N2.AutoSize = True
        Me.CS1_N2.BackColor = System.Drawing.Color.Transparent
        Me.CS1_N2.BackgroundImage = CType(resources.GetObject("CS1_N2.BackgroundImage"), System.Drawing.Image)
        Me.CS1_N2.ComponentName = "N2"
        Me.CS1_N2.Location = New System.Drawing.Point(160, 25)
        Me.CS1_N2.Name = "CS1_N2"
        Me.CS1_N2.Size = New System.Drawing.Size(137, 35)
        Me.CS1_N2.TabIndex = 2
        Me.CS1_N2.Unit = "Secondary"
        '
        'CS1_N1
        '
        Me.CS1_N1.AutoSize = True
        Me.CS1_N1.BackColor = System.Drawing.Color.Transparent
        Me.CS1_N1.BackgroundImage = CType(resources.GetObject("CS1_N1.BackgroundImage"), System.Drawing.Image)
        Me.CS1_N1.ComponentName = "N1"
        Me.CS1_N1.Location = New System.Drawing.Point(27, 25)
        Me.CS1_N1.Name = "CS1_N1"
        Me.CS1_N1.Size = New System.Drawing.Size(124, 35)
        Me.CS1_N1.TabIndex = 1
        Me.CS1_N1.Unit = "Primary"
        '
        'Exit_button1
        '
        Me.Exit_button1.BackColor = System.Drawing.Color.Transparent
        Me.Exit_button1.FlatAppearance.BorderSize = 0
        Me.Exit_button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Exit_button1.ForeColor = System.Drawing.Color.Black
        Me.Exit_button1.Location = New System.Drawing.Point(276, 0)
        Me.Exit_button1.Name = "Exit_button1"
        Me.Exit_button1.Size = New System.Drawing.Size(24, 24)
        Me.Exit_button1.TabIndex = 4
        Me.Exit_button1.Text = "X"
        Me.Exit_button1.UseVisualStyleBackColor = False
        '
        'CS1_R
        '
        Me.CS1_R.AutoSize = True
        Me.CS1_R.BackColor = System.Drawing.Color.Transparent
        Me.CS1_R.BackgroundImage = CType(resources.GetObject("CS1_R.BackgroundImage"), System.Drawing.Image)
        Me.CS1_R.ComponentName = "R"
        Me.CS1_R.Location = New System.Drawing.Point(191, 70)
        Me.CS1_R.Name = "CS1_R"
        Me.CS1_R.Size = New System.Drawing.Size(89, 35)
        Me.CS1_R.TabIndex = 3
        Me.CS1_R.Unit = "Ω"
        '
        'Halfwave_rectifier1
        '
        Me.Halfwave_rectifier1.BackColor = System.Drawing.Color.Transparent
        Me.Halfwave_rectifier1.BackgroundImage = CType(resources.GetObject("Halfwave_rectifier1.BackgroundImage"), System.Drawing.Image)
        Me.Halfwave_rectifier1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Halfwave_rectifier1.imageOnly = True
        Me.Halfwave_rectifier1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.Halfwave_rectifier1.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
        Me.Halfwave_rectifier1.Location = New System.Drawing.Point(94, 30)
        Me.Halfwave_rectifier1.Name = "Halfwave_rectifier1"
        Me.Halfwave_rectifier1.PrimarySide = 0
        Me.Halfwave_rectifier1.Resistance = 0!
        Me.Halfwave_rectifier1.SecondarySide = 0
        Me.Halfwave_rectifier1.Size = New System.Drawing.Size(112, 115)
        Me.Halfwave_rectifier1.TabIndex = 0
        '
        'halfwave_rectifier_popup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(300, 150)
        Me.Controls.Add(Me.CS1_N2)
        Me.Controls.Add(Me.CS1_N1)
        Me.Controls.Add(Me.Exit_button1)
        Me.Controls.Add(Me.CS1_R)
        Me.Controls.Add(Me.Halfwave_rectifier1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "halfwave_rectifier_popup"
        Me.Text = "halfwave_rectifier_popup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Halfwave_rectifier1 As halfwave_rectifier
    Friend WithEvents CS1_N1 As component_label
    Friend WithEvents CS1_N2 As component_label
    Friend WithEvents CS1_R As component_label
    Friend WithEvents Exit_button1 As exit_button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class resistor_capacitor_popup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(resistor_capacitor_popup))
        Me.EnableCapacitorsInParallel = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Exit_button1 = New BELNEVIO.exit_button()
        Me.R4 = New BELNEVIO.component_label()
        Me.C4 = New BELNEVIO.component_label()
        Me.R3 = New BELNEVIO.component_label()
        Me.C3 = New BELNEVIO.component_label()
        Me.C6 = New BELNEVIO.component_label()
        Me.C5 = New BELNEVIO.component_label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EnableCapacitorsInParallel
        '
        Me.EnableCapacitorsInParallel.AutoSize = True
        Me.EnableCapacitorsInParallel.Checked = True
        Me.EnableCapacitorsInParallel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnableCapacitorsInParallel.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnableCapacitorsInParallel.Location = New System.Drawing.Point(12, 4)
        Me.EnableCapacitorsInParallel.Name = "EnableCapacitorsInParallel"
        Me.EnableCapacitorsInParallel.Size = New System.Drawing.Size(203, 18)
        Me.EnableCapacitorsInParallel.TabIndex = 13
        Me.EnableCapacitorsInParallel.Text = "Capacitors Parallel to the Resistors"
        Me.EnableCapacitorsInParallel.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(137, 47)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 150)
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'Exit_button1
        '
        Me.Exit_button1.BackColor = System.Drawing.Color.Transparent
        Me.Exit_button1.FlatAppearance.BorderSize = 0
        Me.Exit_button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Exit_button1.ForeColor = System.Drawing.Color.Black
        Me.Exit_button1.Location = New System.Drawing.Point(350, 0)
        Me.Exit_button1.Name = "Exit_button1"
        Me.Exit_button1.Size = New System.Drawing.Size(24, 24)
        Me.Exit_button1.TabIndex = 14
        Me.Exit_button1.Text = "X"
        Me.Exit_button1.UseVisualStyleBackColor = False
        '
        'R4
        '
        Me.R4.AutoSize = True
        Me.R4.BackColor = System.Drawing.Color.Transparent
        Me.R4.BackgroundImage = CType(resources.GetObject("R4.BackgroundImage"), System.Drawing.Image)
        Me.R4.ComponentName = "R4"
        Me.R4.Location = New System.Drawing.Point(254, 148)
        Me.R4.Name = "R4"
        Me.R4.Size = New System.Drawing.Size(100, 35)
        Me.R4.TabIndex = 6
        Me.R4.Unit = "kΩ"
        '
        'C4
        '
        Me.C4.AutoSize = True
        Me.C4.BackColor = System.Drawing.Color.Transparent
        Me.C4.BackgroundImage = CType(resources.GetObject("C4.BackgroundImage"), System.Drawing.Image)
        Me.C4.ComponentName = "C4"
        Me.C4.Location = New System.Drawing.Point(254, 120)
        Me.C4.Name = "C4"
        Me.C4.Size = New System.Drawing.Size(97, 35)
        Me.C4.TabIndex = 5
        Me.C4.Unit = "µF"
        '
        'R3
        '
        Me.R3.AutoSize = True
        Me.R3.BackColor = System.Drawing.Color.Transparent
        Me.R3.BackgroundImage = CType(resources.GetObject("R3.BackgroundImage"), System.Drawing.Image)
        Me.R3.ComponentName = "R3"
        Me.R3.Location = New System.Drawing.Point(254, 83)
        Me.R3.Name = "R3"
        Me.R3.Size = New System.Drawing.Size(100, 35)
        Me.R3.TabIndex = 4
        Me.R3.Unit = "kΩ"
        '
        'C3
        '
        Me.C3.AutoSize = True
        Me.C3.BackColor = System.Drawing.Color.Transparent
        Me.C3.BackgroundImage = CType(resources.GetObject("C3.BackgroundImage"), System.Drawing.Image)
        Me.C3.ComponentName = "C3"
        Me.C3.Location = New System.Drawing.Point(254, 55)
        Me.C3.Name = "C3"
        Me.C3.Size = New System.Drawing.Size(97, 35)
        Me.C3.TabIndex = 3
        Me.C3.Unit = "µF"
        '
        'C6
        '
        Me.C6.AutoSize = True
        Me.C6.BackColor = System.Drawing.Color.Transparent
        Me.C6.BackgroundImage = CType(resources.GetObject("C6.BackgroundImage"), System.Drawing.Image)
        Me.C6.ComponentName = "C6"
        Me.C6.Location = New System.Drawing.Point(20, 136)
        Me.C6.Name = "C6"
        Me.C6.Size = New System.Drawing.Size(97, 35)
        Me.C6.TabIndex = 2
        Me.C6.Unit = "µF"
        '
        'C5
        '
        Me.C5.AutoSize = True
        Me.C5.BackColor = System.Drawing.Color.Transparent
        Me.C5.BackgroundImage = CType(resources.GetObject("C5.BackgroundImage"), System.Drawing.Image)
        Me.C5.ComponentName = "C5"
        Me.C5.Location = New System.Drawing.Point(20, 71)
        Me.C5.Name = "C5"
        Me.C5.Size = New System.Drawing.Size(97, 35)
        Me.C5.TabIndex = 1
        Me.C5.Unit = "µF"
        '
        'resistor_capacitor_popup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(374, 244)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Exit_button1)
        Me.Controls.Add(Me.EnableCapacitorsInParallel)
        Me.Controls.Add(Me.R4)
        Me.Controls.Add(Me.C4)
        Me.Controls.Add(Me.R3)
        Me.Controls.Add(Me.C3)
        Me.Controls.Add(Me.C6)
        Me.Controls.Add(Me.C5)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "resistor_capacitor_popup"
        Me.Text = "resistor_capacitor_popup"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C5 As component_label
    Friend WithEvents C6 As component_label
    Friend WithEvents C3 As component_label
    Friend WithEvents R3 As component_label
    Friend WithEvents R4 As component_label
    Friend WithEvents C4 As component_label
    Friend WithEvents EnableCapacitorsInParallel As System.Windows.Forms.CheckBox
    Friend WithEvents Exit_button1 As exit_button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class

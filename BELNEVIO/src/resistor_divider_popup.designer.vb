<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class resistor_divider_popup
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(resistor_divider_popup))
		Me.Exit_button1 = New BELNEVIO.exit_button()
		Me.BottomResistance = New BELNEVIO.component_label()
		Me.TopResistance = New BELNEVIO.component_label()
		Me.Resistor_divider1 = New BELNEVIO.resistor_divider()
		Me.SuspendLayout()
		'
		'Exit_button1
		'
		Me.Exit_button1.BackColor = System.Drawing.Color.Transparent
		Me.Exit_button1.FlatAppearance.BorderSize = 0
		Me.Exit_button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Exit_button1.ForeColor = System.Drawing.Color.Black
		Me.Exit_button1.Location = New System.Drawing.Point(199, 0)
		Me.Exit_button1.Name = "Exit_button1"
		Me.Exit_button1.Size = New System.Drawing.Size(24, 24)
		Me.Exit_button1.TabIndex = 3
		Me.Exit_button1.Text = "X"
		Me.Exit_button1.UseVisualStyleBackColor = False
		'
		'BottomResistance
		'
		Me.BottomResistance.AutoSize = True
		Me.BottomResistance.BackColor = System.Drawing.Color.Transparent
		Me.BottomResistance.BackgroundImage = CType(resources.GetObject("BottomResistance.BackgroundImage"), System.Drawing.Image)
		Me.BottomResistance.ComponentName = "R2"
		Me.BottomResistance.Location = New System.Drawing.Point(61, 77)
		Me.BottomResistance.Name = "BottomResistance"
		Me.BottomResistance.Size = New System.Drawing.Size(100, 35)
		Me.BottomResistance.TabIndex = 2
		Me.BottomResistance.Unit = "kΩ"
		'
		'TopResistance
		'
		Me.TopResistance.AutoSize = True
		Me.TopResistance.BackColor = System.Drawing.Color.Transparent
		Me.TopResistance.BackgroundImage = CType(resources.GetObject("TopResistance.BackgroundImage"), System.Drawing.Image)
		Me.TopResistance.ComponentName = "R1"
		Me.TopResistance.Location = New System.Drawing.Point(29, 26)
		Me.TopResistance.Name = "TopResistance"
		Me.TopResistance.Size = New System.Drawing.Size(100, 35)
		Me.TopResistance.TabIndex = 1
		Me.TopResistance.Unit = "kΩ"
		'
		'Resistor_divider1
		'
		Me.Resistor_divider1.BackColor = System.Drawing.Color.White
		Me.Resistor_divider1.BackgroundImage = CType(resources.GetObject("Resistor_divider1.BackgroundImage"), System.Drawing.Image)
		Me.Resistor_divider1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.Resistor_divider1.ImageOnly = True
		Me.Resistor_divider1.LabelColor = System.Drawing.SystemColors.HotTrack
		Me.Resistor_divider1.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
		Me.Resistor_divider1.Location = New System.Drawing.Point(12, 12)
		Me.Resistor_divider1.Name = "Resistor_divider1"
		Me.Resistor_divider1.Resistance = New Single() {10.0!, 10.0!}
		Me.Resistor_divider1.Size = New System.Drawing.Size(72, 125)
		Me.Resistor_divider1.TabIndex = 4
		Me.Resistor_divider1.TrimmedEnabledResistors = New Boolean(1) {}
		Me.Resistor_divider1.TrimmedResistance = New Single(1) {}
		Me.Resistor_divider1.TrimmedResistorColor = New System.Drawing.Color() {System.Drawing.Color.Maroon, System.Drawing.Color.Maroon}
		Me.Resistor_divider1.Unit = New String() {"kΩ", "kΩ"}
		'
		'resistor_divider_popup
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(223, 148)
		Me.Controls.Add(Me.Exit_button1)
		Me.Controls.Add(Me.BottomResistance)
		Me.Controls.Add(Me.TopResistance)
		Me.Controls.Add(Me.Resistor_divider1)
		Me.DoubleBuffered = True
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Name = "resistor_divider_popup"
		Me.Text = "resistor_divider_popup"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents TopResistance As BELNEVIO.component_label
	Friend WithEvents BottomResistance As BELNEVIO.component_label
	Friend WithEvents Exit_button1 As BELNEVIO.exit_button
	Friend WithEvents Resistor_divider1 As BELNEVIO.resistor_divider
End Class

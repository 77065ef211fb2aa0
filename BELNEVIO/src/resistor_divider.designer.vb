<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class resistor_divider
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(resistor_divider))
		Me.BottomResistance = New BELNEVIO.resistor()
		Me.TopResistance = New BELNEVIO.resistor()
		Me.SuspendLayout()
		'
		'BottomResistance
		'
		Me.BottomResistance.BackColor = System.Drawing.Color.Transparent
		Me.BottomResistance.BackgroundImage = CType(resources.GetObject("BottomResistance.BackgroundImage"), System.Drawing.Image)
		Me.BottomResistance.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.BottomResistance.Component = False
		Me.BottomResistance.enableHover = False
		Me.BottomResistance.ImageOnly = False
		Me.BottomResistance.LabelColor = System.Drawing.SystemColors.HotTrack
		Me.BottomResistance.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
		Me.BottomResistance.Location = New System.Drawing.Point(23, 66)
		Me.BottomResistance.Name = "BottomResistance"
		Me.BottomResistance.Resistance = 10.0!
		Me.BottomResistance.Rotate = 0
		Me.BottomResistance.Size = New System.Drawing.Size(50, 33)
		Me.BottomResistance.TabIndex = 1
		Me.BottomResistance.TabStop = False
		Me.BottomResistance.Trimmed = False
		Me.BottomResistance.TrimmedColor = System.Drawing.Color.Maroon
		Me.BottomResistance.TrimmedResistance = 0.0!
		Me.BottomResistance.Unit = "kΩ"
		'
		'TopResistance
		'
		Me.TopResistance.BackColor = System.Drawing.Color.Transparent
		Me.TopResistance.BackgroundImage = CType(resources.GetObject("TopResistance.BackgroundImage"), System.Drawing.Image)
		Me.TopResistance.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.TopResistance.Component = False
		Me.TopResistance.enableHover = False
		Me.TopResistance.ImageOnly = False
		Me.TopResistance.LabelColor = System.Drawing.SystemColors.HotTrack
		Me.TopResistance.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
		Me.TopResistance.Location = New System.Drawing.Point(5, 15)
		Me.TopResistance.Name = "TopResistance"
		Me.TopResistance.Resistance = 10.0!
		Me.TopResistance.Rotate = 0
		Me.TopResistance.Size = New System.Drawing.Size(50, 33)
		Me.TopResistance.TabIndex = 0
		Me.TopResistance.TabStop = False
		Me.TopResistance.Trimmed = False
		Me.TopResistance.TrimmedColor = System.Drawing.Color.Maroon
		Me.TopResistance.TrimmedResistance = 0.0!
		Me.TopResistance.Unit = "kΩ"
		'
		'resistor_divider
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.BackgroundImage = Global.BELNEVIO.My.Resources.Resources.resistor_divider_new
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.Controls.Add(Me.BottomResistance)
		Me.Controls.Add(Me.TopResistance)
		Me.DoubleBuffered = True
		Me.Name = "resistor_divider"
		Me.Size = New System.Drawing.Size(72, 125)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents BottomResistance As BELNEVIO.resistor
	Friend WithEvents TopResistance As BELNEVIO.resistor

End Class

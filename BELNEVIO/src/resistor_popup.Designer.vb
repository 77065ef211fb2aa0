<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class resistor_popup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(resistor_popup))
        Me.Exit_button1 = New BELNEVIO.exit_button()
        Me.Component_label1 = New BELNEVIO.component_label()
        Me.Resistor1 = New BELNEVIO.resistor()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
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
        Me.Exit_button1.Location = New System.Drawing.Point(125, 0)
        Me.Exit_button1.Name = "Exit_button1"
        Me.Exit_button1.OriginalBackColor = System.Drawing.Color.Transparent
        Me.Exit_button1.OriginalTextColor = System.Drawing.Color.Black
        Me.Exit_button1.Size = New System.Drawing.Size(25, 25)
        Me.Exit_button1.TabIndex = 6
        Me.Exit_button1.Text = "X"
        Me.Exit_button1.UseVisualStyleBackColor = False
        '
        'Component_label1
        '
        Me.Component_label1.AutoSize = True
        Me.Component_label1.BackColor = System.Drawing.Color.Transparent
        Me.Component_label1.BackgroundImage = CType(resources.GetObject("Component_label1.BackgroundImage"), System.Drawing.Image)
        Me.Component_label1.ComponentName = "R"
        Me.Component_label1.Location = New System.Drawing.Point(30, 50)
        Me.Component_label1.Name = "Component_label1"
        Me.Component_label1.Size = New System.Drawing.Size(90, 35)
        Me.Component_label1.TabIndex = 8
        Me.Component_label1.Unit = "mΩ"
        '
        'Resistor1
        '
        Me.Resistor1.BackColor = System.Drawing.Color.White
        Me.Resistor1.BackgroundImage = CType(resources.GetObject("Resistor1.BackgroundImage"), System.Drawing.Image)
        Me.Resistor1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Resistor1.Component = False
        Me.Resistor1.enableHover = False
        Me.Resistor1.ImageOnly = True
        Me.Resistor1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.Resistor1.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
        Me.Resistor1.Location = New System.Drawing.Point(60, 34)
        Me.Resistor1.Name = "Resistor1"
        Me.Resistor1.Resistance = 10.0!
        Me.Resistor1.Rotate = 1
        Me.Resistor1.Size = New System.Drawing.Size(30, 10)
        Me.Resistor1.TabIndex = 9
        Me.Resistor1.TabStop = False
        Me.Resistor1.Trimmed = False
        Me.Resistor1.TrimmedColor = System.Drawing.Color.Maroon
        Me.Resistor1.TrimmedResistance = 0.0!
        Me.Resistor1.Unit = "kΩ"
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 0
        Me.LineShape1.X2 = 150
        Me.LineShape1.Y1 = 38
        Me.LineShape1.Y2 = 38
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(150, 100)
        Me.ShapeContainer1.TabIndex = 10
        Me.ShapeContainer1.TabStop = False
        '
        'resistor_popup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(150, 100)
        Me.Controls.Add(Me.Component_label1)
        Me.Controls.Add(Me.Exit_button1)
        Me.Controls.Add(Me.Resistor1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "resistor_popup"
        Me.Text = "resistor_popup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Exit_button1 As BELNEVIO.exit_button
    Friend WithEvents Component_label1 As BELNEVIO.component_label
    Friend WithEvents Resistor1 As BELNEVIO.resistor
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
End Class

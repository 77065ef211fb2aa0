<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class resistor_clickable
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(resistor_clickable))
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Resistor1 = New BELNEVIO.resistor()
        Me.SuspendLayout()
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 0
        Me.LineShape2.X2 = 8
        Me.LineShape2.Y1 = 14
        Me.LineShape2.Y2 = 14
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1, Me.LineShape2})
        Me.ShapeContainer1.Size = New System.Drawing.Size(50, 38)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 41
        Me.LineShape1.X2 = 50
        Me.LineShape1.Y1 = 14
        Me.LineShape1.Y2 = 14
        '
        'Resistor1
        '
        Me.Resistor1.BackColor = System.Drawing.Color.Transparent
        Me.Resistor1.BackgroundImage = CType(resources.GetObject("Resistor1.BackgroundImage"), System.Drawing.Image)
        Me.Resistor1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Resistor1.Component = False
        Me.Resistor1.enableHover = True
        Me.Resistor1.ImageOnly = False
        Me.Resistor1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.Resistor1.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
        Me.Resistor1.Location = New System.Drawing.Point(8, 6)
        Me.Resistor1.Name = "Resistor1"
        Me.Resistor1.Resistance = 15.0!
        Me.Resistor1.Rotate = 1
        Me.Resistor1.Size = New System.Drawing.Size(33, 30)
        Me.Resistor1.TabIndex = 2
        Me.Resistor1.TabStop = False
        Me.Resistor1.Trimmed = False
        Me.Resistor1.TrimmedColor = System.Drawing.Color.Maroon
        Me.Resistor1.TrimmedResistance = 0.0!
        Me.Resistor1.Unit = "kΩ"
        '
        'resistor_clickable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Resistor1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.DoubleBuffered = True
        Me.Name = "resistor_clickable"
        Me.Size = New System.Drawing.Size(50, 38)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Resistor1 As BELNEVIO.resistor

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class inductor_clickable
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(inductor_clickable))
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Inductor1 = New BELNEVIO.inductor()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(60, 30)
        Me.ShapeContainer1.TabIndex = 1
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 0
        Me.LineShape2.X2 = 15
        Me.LineShape2.Y1 = 11
        Me.LineShape2.Y2 = 11
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 44
        Me.LineShape1.X2 = 60
        Me.LineShape1.Y1 = 11
        Me.LineShape1.Y2 = 11
        '
        'Inductor1
        '
        Me.Inductor1.BackColor = System.Drawing.Color.Transparent
        Me.Inductor1.BackgroundImage = CType(resources.GetObject("Inductor1.BackgroundImage"), System.Drawing.Image)
        Me.Inductor1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Inductor1.enableHover = True
        Me.Inductor1.Inductance = 10.0!
        Me.Inductor1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.Inductor1.Location = New System.Drawing.Point(14, 5)
        Me.Inductor1.Name = "Inductor1"
        Me.Inductor1.noLabel = False
        Me.Inductor1.Rotate = 0
        Me.Inductor1.Size = New System.Drawing.Size(33, 25)
        Me.Inductor1.TabIndex = 0
        Me.Inductor1.TabStop = False
        Me.Inductor1.Unit = "mH"
        '
        'inductor_clickable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Controls.Add(Me.Inductor1)
        Me.DoubleBuffered = True
        Me.Name = "inductor_clickable"
        Me.Size = New System.Drawing.Size(60, 30)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Inductor1 As inductor
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LC_stage_clickable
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LC_stage_clickable))
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LC_stage1 = New BELNEVIO.LC_stage()
        Me.LC_stage2 = New BELNEVIO.LC_stage()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(110, 110)
        Me.ShapeContainer1.TabIndex = 2
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.Visible = False
        Me.LineShape2.X1 = 44
        Me.LineShape2.X2 = 100
        Me.LineShape2.Y1 = 98
        Me.LineShape2.Y2 = 98
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.Visible = False
        Me.LineShape1.X1 = 46
        Me.LineShape1.X2 = 102
        Me.LineShape1.Y1 = 38
        Me.LineShape1.Y2 = 38
        '
        'LC_stage1
        '
        Me.LC_stage1.BackColor = System.Drawing.Color.Transparent
        Me.LC_stage1.BackgroundImage = CType(resources.GetObject("LC_stage1.BackgroundImage"), System.Drawing.Image)
        Me.LC_stage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.LC_stage1.Capacitance = 0!
        Me.LC_stage1.CapacitanceUnit = Global.Microsoft.VisualBasic.ChrW(181) & "F"
        Me.LC_stage1.Component = False
        Me.LC_stage1.enableHover = True
        Me.LC_stage1.ESR_Capacitance = 0!
        Me.LC_stage1.ESR_Inductance = 0!
        Me.LC_stage1.ESRUnit = "mΩ"
        Me.LC_stage1.imageOnly = False
        Me.LC_stage1.Inductance = 0!
        Me.LC_stage1.InductanceUnit = Global.Microsoft.VisualBasic.ChrW(181) & "H"
        Me.LC_stage1.interleved = False
        Me.LC_stage1.Location = New System.Drawing.Point(5, 5)
        Me.LC_stage1.Name = "LC_stage1"
        Me.LC_stage1.resonant = False
        Me.LC_stage1.Size = New System.Drawing.Size(50, 100)
        Me.LC_stage1.TabIndex = 0
        '
        'LC_stage2
        '
        Me.LC_stage2.BackColor = System.Drawing.Color.Transparent
        Me.LC_stage2.BackgroundImage = CType(resources.GetObject("LC_stage2.BackgroundImage"), System.Drawing.Image)
        Me.LC_stage2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.LC_stage2.Capacitance = 0!
        Me.LC_stage2.CapacitanceUnit = Global.Microsoft.VisualBasic.ChrW(181) & "F"
        Me.LC_stage2.Component = False
        Me.LC_stage2.enableHover = True
        Me.LC_stage2.ESR_Capacitance = 0!
        Me.LC_stage2.ESR_Inductance = 0!
        Me.LC_stage2.ESRUnit = "mΩ"
        Me.LC_stage2.imageOnly = False
        Me.LC_stage2.Inductance = 0!
        Me.LC_stage2.InductanceUnit = Global.Microsoft.VisualBasic.ChrW(181) & "H"
        Me.LC_stage2.interleved = False
        Me.LC_stage2.Location = New System.Drawing.Point(55, 5)
        Me.LC_stage2.Name = "LC_stage2"
        Me.LC_stage2.resonant = False
        Me.LC_stage2.Size = New System.Drawing.Size(50, 100)
        Me.LC_stage2.TabIndex = 3
        '
        'LC_stage_clickable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Controls.Add(Me.LC_stage1)
        Me.Controls.Add(Me.LC_stage2)
        Me.DoubleBuffered = True
        Me.Name = "LC_stage_clickable"
        Me.Size = New System.Drawing.Size(110, 110)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LC_stage1 As BELNEVIO.LC_stage
    Friend WithEvents LC_stage2 As BELNEVIO.LC_stage

End Class

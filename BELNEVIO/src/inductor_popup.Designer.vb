<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class inductor_popup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(inductor_popup))
        Me.Exit_button1 = New BELNEVIO.exit_button()
        Me.Component_label1 = New BELNEVIO.component_label()
        Me.Inductor1 = New BELNEVIO.inductor()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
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
        Me.Exit_button1.TabIndex = 5
        Me.Exit_button1.Text = "X"
        Me.Exit_button1.UseVisualStyleBackColor = False
        '
        'Component_label1
        '
        Me.Component_label1.AutoSize = True
        Me.Component_label1.BackColor = System.Drawing.Color.Transparent
        Me.Component_label1.BackgroundImage = CType(resources.GetObject("Component_label1.BackgroundImage"), System.Drawing.Image)
        Me.Component_label1.ComponentName = "L"
        Me.Component_label1.Location = New System.Drawing.Point(33, 50)
        Me.Component_label1.Name = "Component_label1"
        Me.Component_label1.Size = New System.Drawing.Size(84, 35)
        Me.Component_label1.TabIndex = 7
        Me.Component_label1.Unit = "uH"
        '
        'Inductor1
        '
        Me.Inductor1.BackColor = System.Drawing.Color.White
        Me.Inductor1.BackgroundImage = CType(resources.GetObject("Inductor1.BackgroundImage"), System.Drawing.Image)
        Me.Inductor1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Inductor1.enableHover = False
        Me.Inductor1.Inductance = 10.0!
        Me.Inductor1.Location = New System.Drawing.Point(60, 32)
        Me.Inductor1.Name = "Inductor1"
        Me.Inductor1.Rotate = 0
        Me.Inductor1.Size = New System.Drawing.Size(30, 10)
        Me.Inductor1.TabIndex = 6
        Me.Inductor1.TabStop = False
        Me.Inductor1.Unit = "mH"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(150, 100)
        Me.ShapeContainer1.TabIndex = 8
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 0
        Me.LineShape1.X2 = 150
        Me.LineShape1.Y1 = 38
        Me.LineShape1.Y2 = 38
        '
        'inductor_popup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(150, 100)
        Me.Controls.Add(Me.Component_label1)
        Me.Controls.Add(Me.Inductor1)
        Me.Controls.Add(Me.Exit_button1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "inductor_popup"
        Me.Text = "inductor_popup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Exit_button1 As BELNEVIO.exit_button
    Friend WithEvents Inductor1 As BELNEVIO.inductor
    Friend WithEvents Component_label1 As BELNEVIO.component_label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class

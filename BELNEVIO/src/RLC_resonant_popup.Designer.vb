<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RLC_resonant_popup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RLC_resonant_popup))
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Exit_button1 = New BELNEVIO.exit_button()
        Me.RLC_Lm = New BELNEVIO.component_label()
        Me.RLC_L = New BELNEVIO.component_label()
        Me.RLC_C = New BELNEVIO.component_label()
        Me.RLC_R = New BELNEVIO.component_label()
        Me.SuspendLayout()
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LineShape1.BorderWidth = 2
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 100
        Me.LineShape1.X2 = 0
        Me.LineShape1.Y1 = 98
        Me.LineShape1.Y2 = 98
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(350, 150)
        Me.ShapeContainer1.TabIndex = 9
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LineShape2.BorderWidth = 2
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 100
        Me.LineShape2.X2 = 0
        Me.LineShape2.Y1 = 53
        Me.LineShape2.Y2 = 53
        '
        'Exit_button1
        '
        Me.Exit_button1.BackColor = System.Drawing.Color.Transparent
        Me.Exit_button1.FlatAppearance.BorderSize = 0
        Me.Exit_button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Exit_button1.ForeColor = System.Drawing.Color.Black
        Me.Exit_button1.HoverBackColor = System.Drawing.Color.DarkRed
        Me.Exit_button1.HoverTextColor = System.Drawing.Color.White
        Me.Exit_button1.Location = New System.Drawing.Point(325, 0)
        Me.Exit_button1.Name = "Exit_button1"
        Me.Exit_button1.OriginalBackColor = System.Drawing.Color.Transparent
        Me.Exit_button1.OriginalTextColor = System.Drawing.Color.Black
        Me.Exit_button1.Size = New System.Drawing.Size(25, 25)
        Me.Exit_button1.TabIndex = 8
        Me.Exit_button1.Text = "X"
        Me.Exit_button1.UseVisualStyleBackColor = False
        '
        'RLC_Lm
        '
        Me.RLC_Lm.AutoSize = True
        Me.RLC_Lm.BackColor = System.Drawing.Color.Transparent
        Me.RLC_Lm.BackgroundImage = CType(resources.GetObject("RLC_Lm.BackgroundImage"), System.Drawing.Image)
        Me.RLC_Lm.ComponentName = "Lm"
        Me.RLC_Lm.Location = New System.Drawing.Point(253, 56)
        Me.RLC_Lm.Name = "RLC_Lm"
        Me.RLC_Lm.Size = New System.Drawing.Size(93, 35)
        Me.RLC_Lm.TabIndex = 7
        Me.RLC_Lm.Unit = "uH"
        '
        'RLC_L
        '
        Me.RLC_L.AutoSize = True
        Me.RLC_L.BackColor = System.Drawing.Color.Transparent
        Me.RLC_L.BackgroundImage = CType(resources.GetObject("RLC_L.BackgroundImage"), System.Drawing.Image)
        Me.RLC_L.ComponentName = "L"
        Me.RLC_L.Location = New System.Drawing.Point(173, 12)
        Me.RLC_L.Name = "RLC_L"
        Me.RLC_L.Size = New System.Drawing.Size(84, 35)
        Me.RLC_L.TabIndex = 5
        Me.RLC_L.Unit = "uH"
        '
        'RLC_C
        '
        Me.RLC_C.AutoSize = True
        Me.RLC_C.BackColor = System.Drawing.Color.Transparent
        Me.RLC_C.BackgroundImage = CType(resources.GetObject("RLC_C.BackgroundImage"), System.Drawing.Image)
        Me.RLC_C.ComponentName = "C"
        Me.RLC_C.Location = New System.Drawing.Point(127, 56)
        Me.RLC_C.Name = "RLC_C"
        Me.RLC_C.Size = New System.Drawing.Size(83, 35)
        Me.RLC_C.TabIndex = 6
        Me.RLC_C.Unit = "uF"
        '
        'RLC_R
        '
        Me.RLC_R.AutoSize = True
        Me.RLC_R.BackColor = System.Drawing.Color.Transparent
        Me.RLC_R.BackgroundImage = CType(resources.GetObject("RLC_R.BackgroundImage"), System.Drawing.Image)
        Me.RLC_R.ComponentName = "R"
        Me.RLC_R.Location = New System.Drawing.Point(79, 12)
        Me.RLC_R.Name = "RLC_R"
        Me.RLC_R.Size = New System.Drawing.Size(93, 35)
        Me.RLC_R.TabIndex = 4
        Me.RLC_R.Unit = " mΩ"
        '
        'RLC_resonant_popup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.rlc_popup
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(350, 150)
        Me.Controls.Add(Me.Exit_button1)
        Me.Controls.Add(Me.RLC_Lm)
        Me.Controls.Add(Me.RLC_L)
        Me.Controls.Add(Me.RLC_C)
        Me.Controls.Add(Me.RLC_R)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "RLC_resonant_popup"
        Me.Text = "RLC_resonant_popup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RLC_R As BELNEVIO.component_label
    Friend WithEvents RLC_L As BELNEVIO.component_label
    Friend WithEvents RLC_C As BELNEVIO.component_label
    Friend WithEvents RLC_Lm As component_label
    Friend WithEvents Exit_button1 As exit_button
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class

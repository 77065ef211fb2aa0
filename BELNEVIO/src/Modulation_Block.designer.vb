<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Modulation_Block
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Modulation_Block))
        Me.Rounded_panel1 = New BELNEVIO.rounded_panel
        Me.SR2 = New BELNEVIO.modulation_settings
        Me.SR1 = New BELNEVIO.modulation_settings
        Me.OUTD = New BELNEVIO.modulation_settings
        Me.OUTC = New BELNEVIO.modulation_settings
        Me.OUTB = New BELNEVIO.modulation_settings
        Me.OUTA = New BELNEVIO.modulation_settings
        Me.Button1 = New System.Windows.Forms.Button
        Me.Rounded_panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Rounded_panel1
        '
        Me.Rounded_panel1.BackColor = System.Drawing.Color.Transparent
        Me.Rounded_panel1.BackgroundImage = CType(resources.GetObject("Rounded_panel1.BackgroundImage"), System.Drawing.Image)
        Me.Rounded_panel1.Color = System.Drawing.Color.White
        Me.Rounded_panel1.Controls.Add(Me.SR2)
        Me.Rounded_panel1.Controls.Add(Me.SR1)
        Me.Rounded_panel1.Controls.Add(Me.OUTD)
        Me.Rounded_panel1.Controls.Add(Me.OUTC)
        Me.Rounded_panel1.Controls.Add(Me.OUTB)
        Me.Rounded_panel1.Controls.Add(Me.OUTA)
        Me.Rounded_panel1.Controls.Add(Me.Button1)
        Me.Rounded_panel1.EdgeSize = 20
        Me.Rounded_panel1.Location = New System.Drawing.Point(3, 3)
        Me.Rounded_panel1.Name = "Rounded_panel1"
        Me.Rounded_panel1.OverlayImage = CType(resources.GetObject("Rounded_panel1.OverlayImage"), System.Drawing.Image)
        Me.Rounded_panel1.Size = New System.Drawing.Size(314, 479)
        Me.Rounded_panel1.TabIndex = 51
        '
        'SR2
        '
        Me.SR2.BackColor = System.Drawing.Color.White
        Me.SR2.Color = System.Drawing.Color.Red
        Me.SR2.Location = New System.Drawing.Point(14, 309)
        Me.SR2.Name = "SR2"
        Me.SR2.setTitle = "SR2"
        Me.SR2.Size = New System.Drawing.Size(286, 65)
        Me.SR2.TabIndex = 56
        '
        'SR1
        '
        Me.SR1.BackColor = System.Drawing.Color.White
        Me.SR1.Color = System.Drawing.Color.Red
        Me.SR1.Location = New System.Drawing.Point(14, 248)
        Me.SR1.Name = "SR1"
        Me.SR1.setTitle = "SR1"
        Me.SR1.Size = New System.Drawing.Size(286, 65)
        Me.SR1.TabIndex = 55
        '
        'OUTD
        '
        Me.OUTD.BackColor = System.Drawing.Color.White
        Me.OUTD.Color = System.Drawing.Color.DodgerBlue
        Me.OUTD.Location = New System.Drawing.Point(14, 186)
        Me.OUTD.Name = "OUTD"
        Me.OUTD.setTitle = "OUTD"
        Me.OUTD.Size = New System.Drawing.Size(286, 65)
        Me.OUTD.TabIndex = 54
        '
        'OUTC
        '
        Me.OUTC.BackColor = System.Drawing.Color.White
        Me.OUTC.Color = System.Drawing.Color.DodgerBlue
        Me.OUTC.Location = New System.Drawing.Point(14, 125)
        Me.OUTC.Name = "OUTC"
        Me.OUTC.setTitle = "OUTC"
        Me.OUTC.Size = New System.Drawing.Size(286, 65)
        Me.OUTC.TabIndex = 53
        '
        'OUTB
        '
        Me.OUTB.BackColor = System.Drawing.Color.White
        Me.OUTB.Color = System.Drawing.Color.DodgerBlue
        Me.OUTB.Location = New System.Drawing.Point(14, 64)
        Me.OUTB.Name = "OUTB"
        Me.OUTB.setTitle = "OUTB"
        Me.OUTB.Size = New System.Drawing.Size(286, 65)
        Me.OUTB.TabIndex = 52
        '
        'OUTA
        '
        Me.OUTA.BackColor = System.Drawing.Color.White
        Me.OUTA.Color = System.Drawing.Color.DodgerBlue
        Me.OUTA.Location = New System.Drawing.Point(14, 3)
        Me.OUTA.Name = "OUTA"
        Me.OUTA.setTitle = "OUTA"
        Me.OUTA.Size = New System.Drawing.Size(286, 65)
        Me.OUTA.TabIndex = 51
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(142, 453)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 23)
        Me.Button1.TabIndex = 50
        Me.Button1.Text = "^"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Modulation_Block
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Rounded_panel1)
        Me.Name = "Modulation_Block"
        Me.Size = New System.Drawing.Size(320, 484)
        Me.Rounded_panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Rounded_panel1 As BELNEVIO.rounded_panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SR2 As BELNEVIO.modulation_settings
    Friend WithEvents SR1 As BELNEVIO.modulation_settings
    Friend WithEvents OUTD As BELNEVIO.modulation_settings
    Friend WithEvents OUTC As BELNEVIO.modulation_settings
    Friend WithEvents OUTB As BELNEVIO.modulation_settings
    Friend WithEvents OUTA As BELNEVIO.modulation_settings

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GPIOOutputLogicBlockSelect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GPIOOutputLogicBlockSelect))
        Me.btn_Exit = New BELNEVIO.exit_button
        Me.gate0 = New BELNEVIO.rounded_panel_hover
        Me.gate12 = New BELNEVIO.rounded_panel_hover
        Me.gate8 = New BELNEVIO.rounded_panel_hover
        Me.gate11 = New BELNEVIO.rounded_panel_hover
        Me.gate15 = New BELNEVIO.rounded_panel_hover
        Me.gate3 = New BELNEVIO.rounded_panel_hover
        Me.gate7 = New BELNEVIO.rounded_panel_hover
        Me.gate4 = New BELNEVIO.rounded_panel_hover
        Me.gate10 = New BELNEVIO.rounded_panel_hover
        Me.gate9 = New BELNEVIO.rounded_panel_hover
        Me.gate13 = New BELNEVIO.rounded_panel_hover
        Me.gate14 = New BELNEVIO.rounded_panel_hover
        Me.gate5 = New BELNEVIO.rounded_panel_hover
        Me.gate6 = New BELNEVIO.rounded_panel_hover
        Me.gate2 = New BELNEVIO.rounded_panel_hover
        Me.gate1 = New BELNEVIO.rounded_panel_hover
        Me.SuspendLayout()
        '
        'btn_Exit
        '
        Me.btn_Exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_Exit.FlatAppearance.BorderSize = 0
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.ForeColor = System.Drawing.Color.Black
        Me.btn_Exit.Location = New System.Drawing.Point(462, 0)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(25, 25)
        Me.btn_Exit.TabIndex = 75
        Me.btn_Exit.Text = "X"
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'gate0
        '
        Me.gate0.BackColor = System.Drawing.Color.Transparent
        Me.gate0.BackgroundImage = CType(resources.GetObject("gate0.BackgroundImage"), System.Drawing.Image)
        Me.gate0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate0.Color = System.Drawing.Color.DimGray
        Me.gate0.EdgeSize = 10
        Me.gate0.Location = New System.Drawing.Point(347, 156)
        Me.gate0.Margin = New System.Windows.Forms.Padding(1)
        Me.gate0.Name = "gate0"
        Me.gate0.OffsetX = 0
        Me.gate0.OffsetY = 0
        Me.gate0.OverlayImage = CType(resources.GetObject("gate0.OverlayImage"), System.Drawing.Image)
        Me.gate0.Size = New System.Drawing.Size(112, 40)
        Me.gate0.TabIndex = 15
        '
        'gate12
        '
        Me.gate12.BackColor = System.Drawing.Color.Transparent
        Me.gate12.BackgroundImage = CType(resources.GetObject("gate12.BackgroundImage"), System.Drawing.Image)
        Me.gate12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate12.Color = System.Drawing.Color.DimGray
        Me.gate12.EdgeSize = 10
        Me.gate12.Location = New System.Drawing.Point(233, 156)
        Me.gate12.Margin = New System.Windows.Forms.Padding(1)
        Me.gate12.Name = "gate12"
        Me.gate12.OffsetX = 0
        Me.gate12.OffsetY = 0
        Me.gate12.OverlayImage = CType(resources.GetObject("gate12.OverlayImage"), System.Drawing.Image)
        Me.gate12.Size = New System.Drawing.Size(112, 40)
        Me.gate12.TabIndex = 14
        '
        'gate8
        '
        Me.gate8.BackColor = System.Drawing.Color.Transparent
        Me.gate8.BackgroundImage = CType(resources.GetObject("gate8.BackgroundImage"), System.Drawing.Image)
        Me.gate8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate8.Color = System.Drawing.Color.DimGray
        Me.gate8.EdgeSize = 10
        Me.gate8.Location = New System.Drawing.Point(119, 156)
        Me.gate8.Margin = New System.Windows.Forms.Padding(1)
        Me.gate8.Name = "gate8"
        Me.gate8.OffsetX = 0
        Me.gate8.OffsetY = 0
        Me.gate8.OverlayImage = CType(resources.GetObject("gate8.OverlayImage"), System.Drawing.Image)
        Me.gate8.Size = New System.Drawing.Size(112, 40)
        Me.gate8.TabIndex = 13
        '
        'gate11
        '
        Me.gate11.BackColor = System.Drawing.Color.Transparent
        Me.gate11.BackgroundImage = CType(resources.GetObject("gate11.BackgroundImage"), System.Drawing.Image)
        Me.gate11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate11.Color = System.Drawing.Color.DimGray
        Me.gate11.EdgeSize = 10
        Me.gate11.Location = New System.Drawing.Point(5, 156)
        Me.gate11.Margin = New System.Windows.Forms.Padding(1)
        Me.gate11.Name = "gate11"
        Me.gate11.OffsetX = 0
        Me.gate11.OffsetY = 0
        Me.gate11.OverlayImage = CType(resources.GetObject("gate11.OverlayImage"), System.Drawing.Image)
        Me.gate11.Size = New System.Drawing.Size(112, 40)
        Me.gate11.TabIndex = 12
        '
        'gate15
        '
        Me.gate15.BackColor = System.Drawing.Color.Transparent
        Me.gate15.BackgroundImage = CType(resources.GetObject("gate15.BackgroundImage"), System.Drawing.Image)
        Me.gate15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate15.Color = System.Drawing.Color.DimGray
        Me.gate15.EdgeSize = 10
        Me.gate15.Location = New System.Drawing.Point(347, 114)
        Me.gate15.Margin = New System.Windows.Forms.Padding(1)
        Me.gate15.Name = "gate15"
        Me.gate15.OffsetX = 0
        Me.gate15.OffsetY = 0
        Me.gate15.OverlayImage = CType(resources.GetObject("gate15.OverlayImage"), System.Drawing.Image)
        Me.gate15.Size = New System.Drawing.Size(112, 40)
        Me.gate15.TabIndex = 11
        '
        'gate3
        '
        Me.gate3.BackColor = System.Drawing.Color.Transparent
        Me.gate3.BackgroundImage = CType(resources.GetObject("gate3.BackgroundImage"), System.Drawing.Image)
        Me.gate3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate3.Color = System.Drawing.Color.DimGray
        Me.gate3.EdgeSize = 10
        Me.gate3.Location = New System.Drawing.Point(233, 114)
        Me.gate3.Margin = New System.Windows.Forms.Padding(1)
        Me.gate3.Name = "gate3"
        Me.gate3.OffsetX = 0
        Me.gate3.OffsetY = 0
        Me.gate3.OverlayImage = CType(resources.GetObject("gate3.OverlayImage"), System.Drawing.Image)
        Me.gate3.Size = New System.Drawing.Size(112, 40)
        Me.gate3.TabIndex = 10
        '
        'gate7
        '
        Me.gate7.BackColor = System.Drawing.Color.Transparent
        Me.gate7.BackgroundImage = CType(resources.GetObject("gate7.BackgroundImage"), System.Drawing.Image)
        Me.gate7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate7.Color = System.Drawing.Color.DimGray
        Me.gate7.EdgeSize = 10
        Me.gate7.Location = New System.Drawing.Point(119, 114)
        Me.gate7.Margin = New System.Windows.Forms.Padding(1)
        Me.gate7.Name = "gate7"
        Me.gate7.OffsetX = 0
        Me.gate7.OffsetY = 0
        Me.gate7.OverlayImage = CType(resources.GetObject("gate7.OverlayImage"), System.Drawing.Image)
        Me.gate7.Size = New System.Drawing.Size(112, 40)
        Me.gate7.TabIndex = 9
        '
        'gate4
        '
        Me.gate4.BackColor = System.Drawing.Color.Transparent
        Me.gate4.BackgroundImage = CType(resources.GetObject("gate4.BackgroundImage"), System.Drawing.Image)
        Me.gate4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate4.Color = System.Drawing.Color.DimGray
        Me.gate4.EdgeSize = 10
        Me.gate4.Location = New System.Drawing.Point(5, 114)
        Me.gate4.Margin = New System.Windows.Forms.Padding(1)
        Me.gate4.Name = "gate4"
        Me.gate4.OffsetX = 0
        Me.gate4.OffsetY = 0
        Me.gate4.OverlayImage = CType(resources.GetObject("gate4.OverlayImage"), System.Drawing.Image)
        Me.gate4.Size = New System.Drawing.Size(112, 40)
        Me.gate4.TabIndex = 8
        '
        'gate10
        '
        Me.gate10.BackColor = System.Drawing.Color.Transparent
        Me.gate10.BackgroundImage = CType(resources.GetObject("gate10.BackgroundImage"), System.Drawing.Image)
        Me.gate10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate10.Color = System.Drawing.Color.DimGray
        Me.gate10.EdgeSize = 10
        Me.gate10.Location = New System.Drawing.Point(347, 72)
        Me.gate10.Margin = New System.Windows.Forms.Padding(1)
        Me.gate10.Name = "gate10"
        Me.gate10.OffsetX = 0
        Me.gate10.OffsetY = 0
        Me.gate10.OverlayImage = CType(resources.GetObject("gate10.OverlayImage"), System.Drawing.Image)
        Me.gate10.Size = New System.Drawing.Size(112, 40)
        Me.gate10.TabIndex = 7
        '
        'gate9
        '
        Me.gate9.BackColor = System.Drawing.Color.Transparent
        Me.gate9.BackgroundImage = CType(resources.GetObject("gate9.BackgroundImage"), System.Drawing.Image)
        Me.gate9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate9.Color = System.Drawing.Color.DimGray
        Me.gate9.EdgeSize = 10
        Me.gate9.Location = New System.Drawing.Point(233, 72)
        Me.gate9.Margin = New System.Windows.Forms.Padding(1)
        Me.gate9.Name = "gate9"
        Me.gate9.OffsetX = 0
        Me.gate9.OffsetY = 0
        Me.gate9.OverlayImage = CType(resources.GetObject("gate9.OverlayImage"), System.Drawing.Image)
        Me.gate9.Size = New System.Drawing.Size(112, 40)
        Me.gate9.TabIndex = 6
        '
        'gate13
        '
        Me.gate13.BackColor = System.Drawing.Color.Transparent
        Me.gate13.BackgroundImage = CType(resources.GetObject("gate13.BackgroundImage"), System.Drawing.Image)
        Me.gate13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate13.Color = System.Drawing.Color.DimGray
        Me.gate13.EdgeSize = 10
        Me.gate13.Location = New System.Drawing.Point(119, 72)
        Me.gate13.Margin = New System.Windows.Forms.Padding(1)
        Me.gate13.Name = "gate13"
        Me.gate13.OffsetX = 0
        Me.gate13.OffsetY = 0
        Me.gate13.OverlayImage = CType(resources.GetObject("gate13.OverlayImage"), System.Drawing.Image)
        Me.gate13.Size = New System.Drawing.Size(112, 40)
        Me.gate13.TabIndex = 5
        '
        'gate14
        '
        Me.gate14.BackColor = System.Drawing.Color.Transparent
        Me.gate14.BackgroundImage = CType(resources.GetObject("gate14.BackgroundImage"), System.Drawing.Image)
        Me.gate14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate14.Color = System.Drawing.Color.DimGray
        Me.gate14.EdgeSize = 10
        Me.gate14.Location = New System.Drawing.Point(5, 72)
        Me.gate14.Margin = New System.Windows.Forms.Padding(1)
        Me.gate14.Name = "gate14"
        Me.gate14.OffsetX = 0
        Me.gate14.OffsetY = 0
        Me.gate14.OverlayImage = CType(resources.GetObject("gate14.OverlayImage"), System.Drawing.Image)
        Me.gate14.Size = New System.Drawing.Size(112, 40)
        Me.gate14.TabIndex = 4
        '
        'gate5
        '
        Me.gate5.BackColor = System.Drawing.Color.Transparent
        Me.gate5.BackgroundImage = CType(resources.GetObject("gate5.BackgroundImage"), System.Drawing.Image)
        Me.gate5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate5.Color = System.Drawing.Color.DimGray
        Me.gate5.EdgeSize = 10
        Me.gate5.Location = New System.Drawing.Point(347, 30)
        Me.gate5.Margin = New System.Windows.Forms.Padding(1)
        Me.gate5.Name = "gate5"
        Me.gate5.OffsetX = 0
        Me.gate5.OffsetY = 0
        Me.gate5.OverlayImage = CType(resources.GetObject("gate5.OverlayImage"), System.Drawing.Image)
        Me.gate5.Size = New System.Drawing.Size(112, 40)
        Me.gate5.TabIndex = 3
        '
        'gate6
        '
        Me.gate6.BackColor = System.Drawing.Color.Transparent
        Me.gate6.BackgroundImage = CType(resources.GetObject("gate6.BackgroundImage"), System.Drawing.Image)
        Me.gate6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate6.Color = System.Drawing.Color.DimGray
        Me.gate6.EdgeSize = 10
        Me.gate6.Location = New System.Drawing.Point(233, 30)
        Me.gate6.Margin = New System.Windows.Forms.Padding(1)
        Me.gate6.Name = "gate6"
        Me.gate6.OffsetX = 0
        Me.gate6.OffsetY = 0
        Me.gate6.OverlayImage = CType(resources.GetObject("gate6.OverlayImage"), System.Drawing.Image)
        Me.gate6.Size = New System.Drawing.Size(112, 40)
        Me.gate6.TabIndex = 2
        '
        'gate2
        '
        Me.gate2.BackColor = System.Drawing.Color.Transparent
        Me.gate2.BackgroundImage = CType(resources.GetObject("gate2.BackgroundImage"), System.Drawing.Image)
        Me.gate2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate2.Color = System.Drawing.Color.DimGray
        Me.gate2.EdgeSize = 10
        Me.gate2.Location = New System.Drawing.Point(119, 30)
        Me.gate2.Margin = New System.Windows.Forms.Padding(1)
        Me.gate2.Name = "gate2"
        Me.gate2.OffsetX = 0
        Me.gate2.OffsetY = 0
        Me.gate2.OverlayImage = CType(resources.GetObject("gate2.OverlayImage"), System.Drawing.Image)
        Me.gate2.Size = New System.Drawing.Size(112, 40)
        Me.gate2.TabIndex = 1
        '
        'gate1
        '
        Me.gate1.BackColor = System.Drawing.Color.Transparent
        Me.gate1.BackgroundImage = CType(resources.GetObject("gate1.BackgroundImage"), System.Drawing.Image)
        Me.gate1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.gate1.Color = System.Drawing.Color.DimGray
        Me.gate1.EdgeSize = 10
        Me.gate1.Location = New System.Drawing.Point(5, 30)
        Me.gate1.Margin = New System.Windows.Forms.Padding(1)
        Me.gate1.Name = "gate1"
        Me.gate1.OffsetX = 0
        Me.gate1.OffsetY = 0
        Me.gate1.OverlayImage = CType(resources.GetObject("gate1.OverlayImage"), System.Drawing.Image)
        Me.gate1.Size = New System.Drawing.Size(112, 40)
        Me.gate1.TabIndex = 0
        '
        'GPIOOutputLogicBlockSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.btn_Exit)
        Me.Controls.Add(Me.gate0)
        Me.Controls.Add(Me.gate12)
        Me.Controls.Add(Me.gate8)
        Me.Controls.Add(Me.gate11)
        Me.Controls.Add(Me.gate15)
        Me.Controls.Add(Me.gate3)
        Me.Controls.Add(Me.gate7)
        Me.Controls.Add(Me.gate4)
        Me.Controls.Add(Me.gate10)
        Me.Controls.Add(Me.gate9)
        Me.Controls.Add(Me.gate13)
        Me.Controls.Add(Me.gate14)
        Me.Controls.Add(Me.gate5)
        Me.Controls.Add(Me.gate6)
        Me.Controls.Add(Me.gate2)
        Me.Controls.Add(Me.gate1)
        Me.DoubleBuffered = True
        Me.Name = "GPIOOutputLogicBlockSelect"
        Me.Size = New System.Drawing.Size(490, 200)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gate1 As BELNEVIO.rounded_panel_hover
    Friend WithEvents gate2 As BELNEVIO.rounded_panel_hover
    Friend WithEvents gate6 As BELNEVIO.rounded_panel_hover
    Friend WithEvents gate5 As BELNEVIO.rounded_panel_hover
    Friend WithEvents gate14 As BELNEVIO.rounded_panel_hover
    Friend WithEvents gate13 As BELNEVIO.rounded_panel_hover
    Friend WithEvents gate9 As BELNEVIO.rounded_panel_hover
    Friend WithEvents gate10 As BELNEVIO.rounded_panel_hover
    Friend WithEvents gate4 As BELNEVIO.rounded_panel_hover
    Friend WithEvents gate7 As BELNEVIO.rounded_panel_hover
    Friend WithEvents gate3 As BELNEVIO.rounded_panel_hover
    Friend WithEvents gate15 As BELNEVIO.rounded_panel_hover
    Friend WithEvents gate11 As BELNEVIO.rounded_panel_hover
    Friend WithEvents gate8 As BELNEVIO.rounded_panel_hover
    Friend WithEvents gate12 As BELNEVIO.rounded_panel_hover
    Friend WithEvents gate0 As BELNEVIO.rounded_panel_hover
    Friend WithEvents btn_Exit As BELNEVIO.exit_button

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class load_current_popup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(load_current_popup))
        Me.LoadCurrent = New BELNEVIO.component_label()
        Me.NormalLoadResistance = New BELNEVIO.component_label()
        Me.LightLoadResistance = New BELNEVIO.component_label()
        Me.Exit_button1 = New BELNEVIO.exit_button()
        Me.SuspendLayout()
        '
        'LoadCurrent
        '
        Me.LoadCurrent.AutoSize = True
        Me.LoadCurrent.BackColor = System.Drawing.Color.Transparent
        Me.LoadCurrent.BackgroundImage = CType(resources.GetObject("LoadCurrent.BackgroundImage"), System.Drawing.Image)
        Me.LoadCurrent.ComponentName = "Load Current"
        Me.LoadCurrent.Location = New System.Drawing.Point(22, 6)
        Me.LoadCurrent.Name = "LoadCurrent"
        Me.LoadCurrent.Size = New System.Drawing.Size(143, 35)
        Me.LoadCurrent.TabIndex = 0
        Me.LoadCurrent.Unit = "A"
        '
        'NormalLoadResistance
        '
        Me.NormalLoadResistance.AutoSize = True
        Me.NormalLoadResistance.BackColor = System.Drawing.Color.Transparent
        Me.NormalLoadResistance.BackgroundImage = CType(resources.GetObject("NormalLoadResistance.BackgroundImage"), System.Drawing.Image)
        Me.NormalLoadResistance.ComponentName = "Normal Mode Load"
        Me.NormalLoadResistance.Location = New System.Drawing.Point(194, 31)
        Me.NormalLoadResistance.Name = "NormalLoadResistance"
        Me.NormalLoadResistance.Size = New System.Drawing.Size(176, 35)
        Me.NormalLoadResistance.TabIndex = 1
        Me.NormalLoadResistance.Unit = "Ω"
        '
        'LightLoadResistance
        '
        Me.LightLoadResistance.AutoSize = True
        Me.LightLoadResistance.BackColor = System.Drawing.Color.White
        Me.LightLoadResistance.BackgroundImage = CType(resources.GetObject("LightLoadResistance.BackgroundImage"), System.Drawing.Image)
        Me.LightLoadResistance.ComponentName = "Light Load Mode Load"
        Me.LightLoadResistance.Location = New System.Drawing.Point(179, 60)
        Me.LightLoadResistance.Name = "LightLoadResistance"
        Me.LightLoadResistance.Size = New System.Drawing.Size(191, 37)
        Me.LightLoadResistance.TabIndex = 2
        Me.LightLoadResistance.Unit = "Ω"
        '
        'Exit_button1
        '
        Me.Exit_button1.BackColor = System.Drawing.Color.Transparent
        Me.Exit_button1.FlatAppearance.BorderSize = 0
        Me.Exit_button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Exit_button1.ForeColor = System.Drawing.Color.Black
        Me.Exit_button1.Location = New System.Drawing.Point(372, 0)
        Me.Exit_button1.Name = "Exit_button1"
        Me.Exit_button1.Size = New System.Drawing.Size(24, 24)
        Me.Exit_button1.TabIndex = 6
        Me.Exit_button1.Text = "X"
        Me.Exit_button1.UseVisualStyleBackColor = False
        '
        'load_current_popup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.BELNEVIO.My.Resources.Resources.load_current
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(396, 152)
        Me.Controls.Add(Me.Exit_button1)
        Me.Controls.Add(Me.LightLoadResistance)
        Me.Controls.Add(Me.NormalLoadResistance)
        Me.Controls.Add(Me.LoadCurrent)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "load_current_popup"
        Me.Text = "load_current_popup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LoadCurrent As BELNEVIO.component_label
    Friend WithEvents NormalLoadResistance As BELNEVIO.component_label
    Friend WithEvents LightLoadResistance As BELNEVIO.component_label
    Friend WithEvents Exit_button1 As BELNEVIO.exit_button
End Class

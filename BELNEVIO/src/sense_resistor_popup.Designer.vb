<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sense_resistor_popup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sense_resistor_popup))
        Me.SenseResistanceValue = New BELNEVIO.component_label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Exit_button1 = New BELNEVIO.exit_button()
        Me.SenseType = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'SenseResistanceValue
        '
        Me.SenseResistanceValue.AutoSize = True
        Me.SenseResistanceValue.BackColor = System.Drawing.Color.Transparent
        Me.SenseResistanceValue.BackgroundImage = CType(resources.GetObject("SenseResistanceValue.BackgroundImage"), System.Drawing.Image)
        Me.SenseResistanceValue.ComponentName = "Sense Resistor"
        Me.SenseResistanceValue.Location = New System.Drawing.Point(22, 38)
        Me.SenseResistanceValue.Name = "SenseResistanceValue"
        Me.SenseResistanceValue.Size = New System.Drawing.Size(161, 35)
        Me.SenseResistanceValue.TabIndex = 1
        Me.SenseResistanceValue.Unit = "mΩ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Tai Le", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(20, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 14)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Sense Location ="
        '
        'Exit_button1
        '
        Me.Exit_button1.BackColor = System.Drawing.Color.Transparent
        Me.Exit_button1.FlatAppearance.BorderSize = 0
        Me.Exit_button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Exit_button1.ForeColor = System.Drawing.Color.Black
        Me.Exit_button1.Location = New System.Drawing.Point(256, 0)
        Me.Exit_button1.Name = "Exit_button1"
        Me.Exit_button1.Size = New System.Drawing.Size(25, 25)
        Me.Exit_button1.TabIndex = 5
        Me.Exit_button1.Text = "X"
        Me.Exit_button1.UseVisualStyleBackColor = False
        '
        'SenseType
        '
        Me.SenseType.FormattingEnabled = True
        Me.SenseType.Items.AddRange(New Object() {"Low Side Sensing", "High Side Sensing"})
        Me.SenseType.Location = New System.Drawing.Point(116, 13)
        Me.SenseType.Name = "SenseType"
        Me.SenseType.Size = New System.Drawing.Size(121, 21)
        Me.SenseType.TabIndex = 6
        '
        'sense_resistor_popup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(280, 85)
        Me.Controls.Add(Me.SenseType)
        Me.Controls.Add(Me.Exit_button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SenseResistanceValue)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "sense_resistor_popup"
        Me.Text = "sesnse_resistor_popup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SenseResistanceValue As component_label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Exit_button1 As exit_button
    Friend WithEvents SenseType As System.Windows.Forms.ComboBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class transformer_popup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(transformer_popup))
        Me.N2 = New BELNEVIO.component_label()
        Me.N1 = New BELNEVIO.component_label()
        Me.Transformer1 = New BELNEVIO.transformer()
        Me.Exit_button1 = New BELNEVIO.exit_button()
        Me.SuspendLayout()
        '
        'N2
        '
        Me.N2.AutoSize = True
        Me.N2.BackColor = System.Drawing.Color.Transparent
        Me.N2.BackgroundImage = CType(resources.GetObject("N2.BackgroundImage"), System.Drawing.Image)
        Me.N2.ComponentName = "N2"
        Me.N2.Location = New System.Drawing.Point(152, 30)
        Me.N2.Name = "N2"
        Me.N2.Size = New System.Drawing.Size(137, 31)
        Me.N2.TabIndex = 9
        Me.N2.Unit = "Secondary"
        '
        'N1
        '
        Me.N1.AutoSize = True
        Me.N1.BackColor = System.Drawing.Color.Transparent
        Me.N1.BackgroundImage = CType(resources.GetObject("N1.BackgroundImage"), System.Drawing.Image)
        Me.N1.ComponentName = "N1"
        Me.N1.Location = New System.Drawing.Point(12, 30)
        Me.N1.Name = "N1"
        Me.N1.Size = New System.Drawing.Size(124, 31)
        Me.N1.TabIndex = 8
        Me.N1.Unit = "Primary"
        '
        'Transformer1
        '
        Me.Transformer1.BackColor = System.Drawing.Color.Transparent
        Me.Transformer1.BackgroundImage = CType(resources.GetObject("Transformer1.BackgroundImage"), System.Drawing.Image)
        Me.Transformer1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Transformer1.imageOnly = True
        Me.Transformer1.LabelColor = System.Drawing.SystemColors.HotTrack
        Me.Transformer1.LabelFont = New System.Drawing.Font("Microsoft Tai Le", 8.0!)
        Me.Transformer1.Location = New System.Drawing.Point(119, 52)
        Me.Transformer1.Name = "Transformer1"
        Me.Transformer1.PrimarySide = 2
        Me.Transformer1.SecondarySide = 0
        Me.Transformer1.Size = New System.Drawing.Size(62, 93)
        Me.Transformer1.TabIndex = 7
        Me.Transformer1.typeOfTransformer = BELNEVIO.transformer.transformerType.CENTER_TAP
        '
        'Exit_button1
        '
        Me.Exit_button1.BackColor = System.Drawing.Color.Transparent
        Me.Exit_button1.FlatAppearance.BorderSize = 0
        Me.Exit_button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Exit_button1.ForeColor = System.Drawing.Color.Black
        Me.Exit_button1.Location = New System.Drawing.Point(276, 0)
        Me.Exit_button1.Name = "Exit_button1"
        Me.Exit_button1.Size = New System.Drawing.Size(24, 24)
        Me.Exit_button1.TabIndex = 4
        Me.Exit_button1.Text = "X"
        Me.Exit_button1.UseVisualStyleBackColor = False
        '
        'transformer_popup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(300, 150)
        Me.Controls.Add(Me.N2)
        Me.Controls.Add(Me.N1)
        Me.Controls.Add(Me.Transformer1)
        Me.Controls.Add(Me.Exit_button1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "transformer_popup"
        Me.Text = "transformer_popup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Exit_button1 As BELNEVIO.exit_button
    Friend WithEvents Transformer1 As BELNEVIO.transformer
    Friend WithEvents N1 As BELNEVIO.component_label
    Friend WithEvents N2 As BELNEVIO.component_label

End Class

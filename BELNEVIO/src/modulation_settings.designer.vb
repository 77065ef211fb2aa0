<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class modulation_settings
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TF_neg = New System.Windows.Forms.CheckBox()
        Me.TF_pos = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Title = New System.Windows.Forms.Label()
        Me.TR_neg = New System.Windows.Forms.CheckBox()
        Me.TR_pos = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.TF_neg)
        Me.GroupBox1.Controls.Add(Me.TF_pos)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Title)
        Me.GroupBox1.Controls.Add(Me.TR_neg)
        Me.GroupBox1.Controls.Add(Me.TR_pos)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox1.TabIndex = 42
        Me.GroupBox1.TabStop = False
        '
        'TF_neg
        '
        Me.TF_neg.AutoSize = True
        Me.TF_neg.Location = New System.Drawing.Point(151, 34)
        Me.TF_neg.Name = "TF_neg"
        Me.TF_neg.Size = New System.Drawing.Size(124, 17)
        Me.TF_neg.TabIndex = 46
        Me.TF_neg.Text = "Negative Modulation"
        Me.TF_neg.UseVisualStyleBackColor = True
        '
        'TF_pos
        '
        Me.TF_pos.AutoSize = True
        Me.TF_pos.Location = New System.Drawing.Point(25, 34)
        Me.TF_pos.Name = "TF_pos"
        Me.TF_pos.Size = New System.Drawing.Size(118, 17)
        Me.TF_pos.TabIndex = 45
        Me.TF_pos.Text = "Positive Modulation"
        Me.TF_pos.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(4, 35)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(18, 12)
        Me.Label29.TabIndex = 44
        Me.Label29.Text = "TF"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(4, 19)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(19, 12)
        Me.Label30.TabIndex = 43
        Me.Label30.Text = "TR"
        '
        'Title
        '
        Me.Title.AutoSize = True
        Me.Title.BackColor = System.Drawing.Color.White
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Title.Location = New System.Drawing.Point(6, 0)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(32, 13)
        Me.Title.TabIndex = 42
        Me.Title.Text = "Title"
        '
        'TR_neg
        '
        Me.TR_neg.AutoSize = True
        Me.TR_neg.Location = New System.Drawing.Point(151, 18)
        Me.TR_neg.Name = "TR_neg"
        Me.TR_neg.Size = New System.Drawing.Size(124, 17)
        Me.TR_neg.TabIndex = 41
        Me.TR_neg.Text = "Negative Modulation"
        Me.TR_neg.UseVisualStyleBackColor = True
        '
        'TR_pos
        '
        Me.TR_pos.AutoSize = True
        Me.TR_pos.Location = New System.Drawing.Point(25, 18)
        Me.TR_pos.Name = "TR_pos"
        Me.TR_pos.Size = New System.Drawing.Size(118, 17)
        Me.TR_pos.TabIndex = 40
        Me.TR_pos.Text = "Positive Modulation"
        Me.TR_pos.UseVisualStyleBackColor = True
        '
        'modulation_settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "modulation_settings"
        Me.Size = New System.Drawing.Size(286, 65)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TF_neg As System.Windows.Forms.CheckBox
    Friend WithEvents TF_pos As System.Windows.Forms.CheckBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents TR_neg As System.Windows.Forms.CheckBox
    Friend WithEvents TR_pos As System.Windows.Forms.CheckBox

End Class

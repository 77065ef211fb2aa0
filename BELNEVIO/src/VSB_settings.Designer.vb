<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VSB_settings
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
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.VSF_neg = New System.Windows.Forms.CheckBox
        Me.VSF_pos = New System.Windows.Forms.CheckBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Title = New System.Windows.Forms.Label
        Me.VSR_neg = New System.Windows.Forms.CheckBox
        Me.VSR_pos = New System.Windows.Forms.CheckBox
        Me.GroupBox14.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.VSF_neg)
        Me.GroupBox14.Controls.Add(Me.VSF_pos)
        Me.GroupBox14.Controls.Add(Me.Label70)
        Me.GroupBox14.Controls.Add(Me.Label71)
        Me.GroupBox14.Controls.Add(Me.Title)
        Me.GroupBox14.Controls.Add(Me.VSR_neg)
        Me.GroupBox14.Controls.Add(Me.VSR_pos)
        Me.GroupBox14.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(276, 61)
        Me.GroupBox14.TabIndex = 48
        Me.GroupBox14.TabStop = False
        '
        'VSF_neg
        '
        Me.VSF_neg.AutoSize = True
        Me.VSF_neg.Location = New System.Drawing.Point(181, 32)
        Me.VSF_neg.Name = "VSF_neg"
        Me.VSF_neg.Size = New System.Drawing.Size(93, 17)
        Me.VSF_neg.TabIndex = 46
        Me.VSF_neg.Text = "Negative VSB"
        Me.VSF_neg.UseVisualStyleBackColor = True
        '
        'VSF_pos
        '
        Me.VSF_pos.AutoSize = True
        Me.VSF_pos.Location = New System.Drawing.Point(67, 32)
        Me.VSF_pos.Name = "VSF_pos"
        Me.VSF_pos.Size = New System.Drawing.Size(87, 17)
        Me.VSF_pos.TabIndex = 45
        Me.VSF_pos.Text = "Positive VSB"
        Me.VSF_pos.UseVisualStyleBackColor = True
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(45, 35)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(18, 12)
        Me.Label70.TabIndex = 44
        Me.Label70.Text = "TF"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(45, 19)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(19, 12)
        Me.Label71.TabIndex = 43
        Me.Label71.Text = "TR"
        '
        'Title
        '
        Me.Title.AutoSize = True
        Me.Title.BackColor = System.Drawing.Color.Transparent
        Me.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Title.Location = New System.Drawing.Point(2, 24)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(32, 13)
        Me.Title.TabIndex = 42
        Me.Title.Text = "Title"
        '
        'VSR_neg
        '
        Me.VSR_neg.AutoSize = True
        Me.VSR_neg.Location = New System.Drawing.Point(181, 16)
        Me.VSR_neg.Name = "VSR_neg"
        Me.VSR_neg.Size = New System.Drawing.Size(93, 17)
        Me.VSR_neg.TabIndex = 41
        Me.VSR_neg.Text = "Negative VSB"
        Me.VSR_neg.UseVisualStyleBackColor = True
        '
        'VSR_pos
        '
        Me.VSR_pos.AutoSize = True
        Me.VSR_pos.Location = New System.Drawing.Point(67, 16)
        Me.VSR_pos.Name = "VSR_pos"
        Me.VSR_pos.Size = New System.Drawing.Size(87, 17)
        Me.VSR_pos.TabIndex = 40
        Me.VSR_pos.Text = "Positive VSB"
        Me.VSR_pos.UseVisualStyleBackColor = True
        '
        'VSB_settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.GroupBox14)
        Me.Name = "VSB_settings"
        Me.Size = New System.Drawing.Size(286, 65)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents VSF_neg As System.Windows.Forms.CheckBox
    Friend WithEvents VSF_pos As System.Windows.Forms.CheckBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents VSR_neg As System.Windows.Forms.CheckBox
    Friend WithEvents VSR_pos As System.Windows.Forms.CheckBox

End Class

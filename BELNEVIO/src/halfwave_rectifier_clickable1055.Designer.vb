Partial Class halfwave_rectifier_clickable1055
    Inherits halfwave_rectifier1055

    'This control is in no need of additional initialization
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'halfwave_rectifier_clickable1055
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.Name = "halfwave_rectifier_clickable1055"
        Me.Size = New System.Drawing.Size(115, 115)
        Me.ResumeLayout(False)

    End Sub

End Class

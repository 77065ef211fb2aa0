Partial Class halfwave_rectifier_clickable
    Inherits halfwave_rectifier

    'This control is in no need of additional initialization
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(halfwave_rectifier_clickable))
        Me.SuspendLayout()
        '
        'halfwave_rectifier_clickable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.imageOnly = True
        Me.Name = "halfwave_rectifier_clickable"
        Me.ResumeLayout(False)

    End Sub

End Class

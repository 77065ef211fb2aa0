<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class stage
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
        Me.ValidatingTextBox1 = New PRIRORIO10xx_GUI.ValidatingTextBox()
        Me.SuspendLayout()
        '
        'ValidatingTextBox1
        '
        Me.ValidatingTextBox1.Location = New System.Drawing.Point(22, 68)
        Me.ValidatingTextBox1.MaxLength = 8
        Me.ValidatingTextBox1.Name = "ValidatingTextBox1"
        Me.ValidatingTextBox1.Size = New System.Drawing.Size(100, 20)
        Me.ValidatingTextBox1.TabIndex = 0
        '
        'stage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ValidatingTextBox1)
        Me.Name = "stage"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ValidatingTextBox1 As PRIRORIO10xx_GUI.ValidatingTextBox
End Class

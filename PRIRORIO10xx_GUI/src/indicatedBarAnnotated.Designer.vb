<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class indicatedBarAnnotated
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
    Private  components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(indicatedBarAnnotated))
        Me.IndicatorBar1 = New PRIRORIO10xx_GUI.indicatorBar()
        Me.SuspendLayout()
        '
        'IndicatorBar1
        '
        Me.IndicatorBar1.BackgroundImage = CType(resources.GetObject("IndicatorBar1.BackgroundImage"),System.Drawing.Image)
        Me.IndicatorBar1.HighLimitValue = 75!
        Me.IndicatorBar1.Location = New System.Drawing.Point(9, 30)
        Me.IndicatorBar1.LowLimitValue = 25!
        Me.IndicatorBar1.Margin = New System.Windows.Forms.Padding(0)
        Me.IndicatorBar1.MaxValue = 100!
        Me.IndicatorBar1.MeasurementValue = 50!
        Me.IndicatorBar1.MinValue = 0!
        Me.IndicatorBar1.Name = "IndicatorBar1"
        Me.IndicatorBar1.Size = New System.Drawing.Size(66, 159)
        Me.IndicatorBar1.TabIndex = 0
        '
        'indicatedBarAnnotated
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.IndicatorBar1)
        Me.DoubleBuffered = true
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "indicatedBarAnnotated"
        Me.Size = New System.Drawing.Size(84, 220)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents IndicatorBar1 As indicatorBar
End Class

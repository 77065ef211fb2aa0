<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class currentMeasurement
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(currentMeasurement))
        Me.CurrentIndicatorArrow1 = New BELNEVIO.currentIndicatorArrow()
        Me.SuspendLayout()
        '
        'CurrentIndicatorArrow1
        '
        Me.CurrentIndicatorArrow1.BackgroundImage = CType(resources.GetObject("CurrentIndicatorArrow1.BackgroundImage"), System.Drawing.Image)
        Me.CurrentIndicatorArrow1.EnableAnimation = True
        Me.CurrentIndicatorArrow1.Location = New System.Drawing.Point(0, 0)
        Me.CurrentIndicatorArrow1.Name = "CurrentIndicatorArrow1"
        Me.CurrentIndicatorArrow1.Size = New System.Drawing.Size(10, 40)
        Me.CurrentIndicatorArrow1.TabIndex = 0
        '
        'currentMeasurement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CurrentIndicatorArrow1)
        Me.DoubleBuffered = True
        Me.Name = "currentMeasurement"
        Me.Size = New System.Drawing.Size(60, 40)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CurrentIndicatorArrow1 As BELNEVIO.currentIndicatorArrow

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class currentIndicatorArrow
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(currentIndicatorArrow))
        Me.animationTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'animationTimer
        '
        Me.animationTimer.Interval = 50
        '
        'currentIndicatorArrow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.DoubleBuffered = True
        Me.Name = "currentIndicatorArrow"
        Me.Size = New System.Drawing.Size(10, 40)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents animationTimer As System.Windows.Forms.Timer

End Class

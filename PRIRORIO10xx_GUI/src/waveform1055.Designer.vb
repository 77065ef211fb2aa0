<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class waveform1055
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(waveform1055))
        Me.fallingEdgeClickAndDrag = New System.Windows.Forms.PictureBox()
        Me.risingEdgeClickAndDrag = New System.Windows.Forms.PictureBox()
        CType(Me.fallingEdgeClickAndDrag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.risingEdgeClickAndDrag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fallingEdgeClickAndDrag
        '
        Me.fallingEdgeClickAndDrag.BackColor = System.Drawing.Color.Transparent
        Me.fallingEdgeClickAndDrag.BackgroundImage = CType(resources.GetObject("fallingEdgeClickAndDrag.BackgroundImage"), System.Drawing.Image)
        Me.fallingEdgeClickAndDrag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.fallingEdgeClickAndDrag.Location = New System.Drawing.Point(243, 38)
        Me.fallingEdgeClickAndDrag.Name = "fallingEdgeClickAndDrag"
        Me.fallingEdgeClickAndDrag.Size = New System.Drawing.Size(40, 15)
        Me.fallingEdgeClickAndDrag.TabIndex = 1
        Me.fallingEdgeClickAndDrag.TabStop = False
        '
        'risingEdgeClickAndDrag
        '
        Me.risingEdgeClickAndDrag.BackColor = System.Drawing.Color.Transparent
        Me.risingEdgeClickAndDrag.BackgroundImage = CType(resources.GetObject("risingEdgeClickAndDrag.BackgroundImage"), System.Drawing.Image)
        Me.risingEdgeClickAndDrag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.risingEdgeClickAndDrag.Location = New System.Drawing.Point(96, 8)
        Me.risingEdgeClickAndDrag.Name = "risingEdgeClickAndDrag"
        Me.risingEdgeClickAndDrag.Size = New System.Drawing.Size(40, 15)
        Me.risingEdgeClickAndDrag.TabIndex = 0
        Me.risingEdgeClickAndDrag.TabStop = False
        '
        'waveform1055
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.fallingEdgeClickAndDrag)
        Me.Controls.Add(Me.risingEdgeClickAndDrag)
        Me.DoubleBuffered = True
        Me.Name = "waveform1055"
        Me.Size = New System.Drawing.Size(600, 70)
        CType(Me.fallingEdgeClickAndDrag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.risingEdgeClickAndDrag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents risingEdgeClickAndDrag As System.Windows.Forms.PictureBox
    Friend WithEvents fallingEdgeClickAndDrag As System.Windows.Forms.PictureBox

End Class

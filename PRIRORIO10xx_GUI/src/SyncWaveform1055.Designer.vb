<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SyncWaveform1055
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SyncWaveform1055))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.risingEdgeClickAndDrag = New System.Windows.Forms.PictureBox()
        CType(Me.risingEdgeClickAndDrag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Label1"
        '
        'risingEdgeClickAndDrag
        '
        Me.risingEdgeClickAndDrag.BackColor = System.Drawing.Color.Transparent
        Me.risingEdgeClickAndDrag.BackgroundImage = CType(resources.GetObject("risingEdgeClickAndDrag.BackgroundImage"), System.Drawing.Image)
        Me.risingEdgeClickAndDrag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.risingEdgeClickAndDrag.Location = New System.Drawing.Point(96, 23)
        Me.risingEdgeClickAndDrag.Name = "risingEdgeClickAndDrag"
        Me.risingEdgeClickAndDrag.Size = New System.Drawing.Size(40, 15)
        Me.risingEdgeClickAndDrag.TabIndex = 0
        Me.risingEdgeClickAndDrag.TabStop = False
        '
        'SyncWaveform1055
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.risingEdgeClickAndDrag)
        Me.DoubleBuffered = True
        Me.Name = "SyncWaveform1055"
        Me.Size = New System.Drawing.Size(560, 60)
        CType(Me.risingEdgeClickAndDrag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents risingEdgeClickAndDrag As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class

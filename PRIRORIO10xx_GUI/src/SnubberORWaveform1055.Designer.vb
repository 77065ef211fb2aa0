<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SnubberORWaveform1055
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SnubberORWaveform1055))
        Me.Label1 = New System.Windows.Forms.Label
        Me.DeactivatedEdgeClickAndDrag = New System.Windows.Forms.PictureBox
        Me.ActivatedEdgeClickAndDrag = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        CType(Me.DeactivatedEdgeClickAndDrag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActivatedEdgeClickAndDrag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(361, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 14)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'DeactivatedEdgeClickAndDrag
        '
        Me.DeactivatedEdgeClickAndDrag.BackColor = System.Drawing.Color.Transparent
        Me.DeactivatedEdgeClickAndDrag.BackgroundImage = CType(resources.GetObject("DeactivatedEdgeClickAndDrag.BackgroundImage"), System.Drawing.Image)
        Me.DeactivatedEdgeClickAndDrag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeactivatedEdgeClickAndDrag.Location = New System.Drawing.Point(243, 23)
        Me.DeactivatedEdgeClickAndDrag.Name = "DeactivatedEdgeClickAndDrag"
        Me.DeactivatedEdgeClickAndDrag.Size = New System.Drawing.Size(40, 15)
        Me.DeactivatedEdgeClickAndDrag.TabIndex = 1
        Me.DeactivatedEdgeClickAndDrag.TabStop = False
        '
        'ActivatedEdgeClickAndDrag
        '
        Me.ActivatedEdgeClickAndDrag.BackColor = System.Drawing.Color.Transparent
        Me.ActivatedEdgeClickAndDrag.BackgroundImage = CType(resources.GetObject("ActivatedEdgeClickAndDrag.BackgroundImage"), System.Drawing.Image)
        Me.ActivatedEdgeClickAndDrag.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ActivatedEdgeClickAndDrag.Location = New System.Drawing.Point(96, 23)
        Me.ActivatedEdgeClickAndDrag.Name = "ActivatedEdgeClickAndDrag"
        Me.ActivatedEdgeClickAndDrag.Size = New System.Drawing.Size(40, 15)
        Me.ActivatedEdgeClickAndDrag.TabIndex = 0
        Me.ActivatedEdgeClickAndDrag.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft YaHei", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(361, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 14)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Label2"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft YaHei", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(307, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Label3"
        Me.Label3.Visible = False
        '
        'SnubberORWaveform1055
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DeactivatedEdgeClickAndDrag)
        Me.Controls.Add(Me.ActivatedEdgeClickAndDrag)
        Me.DoubleBuffered = True
        Me.Name = "SnubberORWaveform1055"
        Me.Size = New System.Drawing.Size(560, 60)
        CType(Me.DeactivatedEdgeClickAndDrag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActivatedEdgeClickAndDrag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ActivatedEdgeClickAndDrag As System.Windows.Forms.PictureBox
    Friend WithEvents DeactivatedEdgeClickAndDrag As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class

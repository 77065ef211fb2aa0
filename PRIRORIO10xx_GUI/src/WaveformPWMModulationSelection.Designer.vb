<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WaveformPWMModulationSelection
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
        Me.chkbx_RisingEdge = New System.Windows.Forms.CheckBox()
        Me.chkbx_FallingEdge = New System.Windows.Forms.CheckBox()
        Me.cmbx_RisingEdgePolarity = New BELNEVIO.coloredComboBox()
        Me.cmbx_FallingEdgePolarity = New BELNEVIO.coloredComboBox()
        Me.SuspendLayout()
        '
        'chkbx_RisingEdge
        '
        Me.chkbx_RisingEdge.AutoSize = True
        Me.chkbx_RisingEdge.BackColor = System.Drawing.Color.Transparent
        Me.chkbx_RisingEdge.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbx_RisingEdge.Location = New System.Drawing.Point(110, 4)
        Me.chkbx_RisingEdge.Name = "chkbx_RisingEdge"
        Me.chkbx_RisingEdge.Size = New System.Drawing.Size(85, 20)
        Me.chkbx_RisingEdge.TabIndex = 0
        Me.chkbx_RisingEdge.Text = "Rising Edge"
        Me.chkbx_RisingEdge.UseVisualStyleBackColor = False
        '
        'chkbx_FallingEdge
        '
        Me.chkbx_FallingEdge.AutoSize = True
        Me.chkbx_FallingEdge.BackColor = System.Drawing.Color.Transparent
        Me.chkbx_FallingEdge.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkbx_FallingEdge.Location = New System.Drawing.Point(110, 30)
        Me.chkbx_FallingEdge.Name = "chkbx_FallingEdge"
        Me.chkbx_FallingEdge.Size = New System.Drawing.Size(85, 20)
        Me.chkbx_FallingEdge.TabIndex = 2
        Me.chkbx_FallingEdge.Text = "Falling Edge"
        Me.chkbx_FallingEdge.UseVisualStyleBackColor = False
        '
        'cmbx_RisingEdgePolarity
        '
        Me.cmbx_RisingEdgePolarity.BorderColor = System.Drawing.Color.DimGray
        Me.cmbx_RisingEdgePolarity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbx_RisingEdgePolarity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbx_RisingEdgePolarity.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbx_RisingEdgePolarity.FormattingEnabled = True
        Me.cmbx_RisingEdgePolarity.Items.AddRange(New Object() {"Positive", "Negative"})
        Me.cmbx_RisingEdgePolarity.Location = New System.Drawing.Point(215, 3)
        Me.cmbx_RisingEdgePolarity.Name = "cmbx_RisingEdgePolarity"
        Me.cmbx_RisingEdgePolarity.Size = New System.Drawing.Size(90, 24)
        Me.cmbx_RisingEdgePolarity.TabIndex = 1
        '
        'cmbx_FallingEdgePolarity
        '
        Me.cmbx_FallingEdgePolarity.BorderColor = System.Drawing.Color.DimGray
        Me.cmbx_FallingEdgePolarity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbx_FallingEdgePolarity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbx_FallingEdgePolarity.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbx_FallingEdgePolarity.FormattingEnabled = True
        Me.cmbx_FallingEdgePolarity.Items.AddRange(New Object() {"Positive", "Negative"})
        Me.cmbx_FallingEdgePolarity.Location = New System.Drawing.Point(215, 29)
        Me.cmbx_FallingEdgePolarity.Name = "cmbx_FallingEdgePolarity"
        Me.cmbx_FallingEdgePolarity.Size = New System.Drawing.Size(90, 24)
        Me.cmbx_FallingEdgePolarity.TabIndex = 3
        '
        'WaveformPWMModulationSelection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cmbx_FallingEdgePolarity)
        Me.Controls.Add(Me.cmbx_RisingEdgePolarity)
        Me.Controls.Add(Me.chkbx_FallingEdge)
        Me.Controls.Add(Me.chkbx_RisingEdge)
        Me.DoubleBuffered = True
        Me.MinimumSize = New System.Drawing.Size(379, 55)
        Me.Name = "WaveformPWMModulationSelection"
        Me.Size = New System.Drawing.Size(379, 55)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkbx_RisingEdge As System.Windows.Forms.CheckBox
    Friend WithEvents chkbx_FallingEdge As System.Windows.Forms.CheckBox
    Friend WithEvents cmbx_RisingEdgePolarity As BELNEVIO.coloredComboBox
    Friend WithEvents cmbx_FallingEdgePolarity As BELNEVIO.coloredComboBox

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VSBModulationSensing
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.cmbx_VSBModulationSensing = New BELNEVIO.coloredComboBox()
        Me.SuspendLayout()
        '
        'cmbx_VSBModulationSensing
        '
        Me.cmbx_VSBModulationSensing.BorderColor = System.Drawing.Color.DimGray
        Me.cmbx_VSBModulationSensing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbx_VSBModulationSensing.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmbx_VSBModulationSensing.Font = New System.Drawing.Font("Microsoft YaHei", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbx_VSBModulationSensing.FormattingEnabled = True
        Me.cmbx_VSBModulationSensing.Items.AddRange(New Object() {"Positive", "Negative", "Disabled"})
        Me.cmbx_VSBModulationSensing.Location = New System.Drawing.Point(10, 15)
        Me.cmbx_VSBModulationSensing.Name = "cmbx_VSBModulationSensing"
        Me.cmbx_VSBModulationSensing.Size = New System.Drawing.Size(80, 25)
        Me.cmbx_VSBModulationSensing.TabIndex = 0
        '
        'VSBModulationSensing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmbx_VSBModulationSensing)
        Me.Name = "VSBModulationSensing"
        Me.Size = New System.Drawing.Size(100, 55)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbx_VSBModulationSensing As BELNEVIO.coloredComboBox

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class topology_primary1055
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
        Me.cmbx_SW2 = New System.Windows.Forms.ComboBox()
        Me.cmbx_SW3 = New System.Windows.Forms.ComboBox()
        Me.cmbx_SW1 = New System.Windows.Forms.ComboBox()
        Me.cmbx_SW0 = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'cmbx_SW2
        '
        Me.cmbx_SW2.BackColor = System.Drawing.Color.White
        Me.cmbx_SW2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbx_SW2.FormattingEnabled = True
        Me.cmbx_SW2.Items.AddRange(New Object() {"A", "B", "C", "D"})
        Me.cmbx_SW2.Location = New System.Drawing.Point(1, 99)
        Me.cmbx_SW2.Name = "cmbx_SW2"
        Me.cmbx_SW2.Size = New System.Drawing.Size(35, 21)
        Me.cmbx_SW2.TabIndex = 4
        '
        'cmbx_SW3
        '
        Me.cmbx_SW3.BackColor = System.Drawing.Color.White
        Me.cmbx_SW3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbx_SW3.FormattingEnabled = True
        Me.cmbx_SW3.Items.AddRange(New Object() {"A", "B", "C", "D"})
        Me.cmbx_SW3.Location = New System.Drawing.Point(65, 99)
        Me.cmbx_SW3.Name = "cmbx_SW3"
        Me.cmbx_SW3.Size = New System.Drawing.Size(35, 21)
        Me.cmbx_SW3.TabIndex = 3
        '
        'cmbx_SW1
        '
        Me.cmbx_SW1.BackColor = System.Drawing.Color.White
        Me.cmbx_SW1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbx_SW1.FormattingEnabled = True
        Me.cmbx_SW1.Items.AddRange(New Object() {"A", "B", "C", "D"})
        Me.cmbx_SW1.Location = New System.Drawing.Point(65, 31)
        Me.cmbx_SW1.Name = "cmbx_SW1"
        Me.cmbx_SW1.Size = New System.Drawing.Size(35, 21)
        Me.cmbx_SW1.TabIndex = 2
        '
        'cmbx_SW0
        '
        Me.cmbx_SW0.BackColor = System.Drawing.Color.White
        Me.cmbx_SW0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbx_SW0.FormattingEnabled = True
        Me.cmbx_SW0.Items.AddRange(New Object() {"A", "B", "C", "D"})
        Me.cmbx_SW0.Location = New System.Drawing.Point(1, 31)
        Me.cmbx_SW0.Name = "cmbx_SW0"
        Me.cmbx_SW0.Size = New System.Drawing.Size(35, 21)
        Me.cmbx_SW0.TabIndex = 1
        '
        'topology_primary1055
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.full_bridge
        Me.Controls.Add(Me.cmbx_SW2)
        Me.Controls.Add(Me.cmbx_SW3)
        Me.Controls.Add(Me.cmbx_SW1)
        Me.Controls.Add(Me.cmbx_SW0)
        Me.DoubleBuffered = True
        Me.Name = "topology_primary1055"
        Me.Size = New System.Drawing.Size(195, 190)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbx_SW0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbx_SW1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbx_SW3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbx_SW2 As System.Windows.Forms.ComboBox

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class bit_8_array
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Bit_0 = New BELNEVIO.bit_labels()
        Me.Bit_1 = New BELNEVIO.bit_labels()
        Me.Bit_2 = New BELNEVIO.bit_labels()
        Me.Bit_3 = New BELNEVIO.bit_labels()
        Me.Bit_4 = New BELNEVIO.bit_labels()
        Me.Bit_5 = New BELNEVIO.bit_labels()
        Me.Bit_6 = New BELNEVIO.bit_labels()
        Me.Bit_7 = New BELNEVIO.bit_labels()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "7"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "6"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(52, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "5"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(74, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "4"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(95, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "3"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(118, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(139, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "1"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(161, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "0"
        '
        'Bit_0
        '
        Me.Bit_0.AutoSize = True
        Me.Bit_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bit_0.ForeColor = System.Drawing.Color.DarkRed
        Me.Bit_0.Location = New System.Drawing.Point(155, 0)
        Me.Bit_0.Name = "Bit_0"
        Me.Bit_0.Size = New System.Drawing.Size(27, 29)
        Me.Bit_0.TabIndex = 23
        Me.Bit_0.Text = "0"
        '
        'Bit_1
        '
        Me.Bit_1.AutoSize = True
        Me.Bit_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bit_1.ForeColor = System.Drawing.Color.DarkRed
        Me.Bit_1.Location = New System.Drawing.Point(133, 0)
        Me.Bit_1.Name = "Bit_1"
        Me.Bit_1.Size = New System.Drawing.Size(27, 29)
        Me.Bit_1.TabIndex = 22
        Me.Bit_1.Text = "0"
        '
        'Bit_2
        '
        Me.Bit_2.AutoSize = True
        Me.Bit_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bit_2.ForeColor = System.Drawing.Color.DarkRed
        Me.Bit_2.Location = New System.Drawing.Point(111, 0)
        Me.Bit_2.Name = "Bit_2"
        Me.Bit_2.Size = New System.Drawing.Size(27, 29)
        Me.Bit_2.TabIndex = 21
        Me.Bit_2.Text = "0"
        '
        'Bit_3
        '
        Me.Bit_3.AutoSize = True
        Me.Bit_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bit_3.ForeColor = System.Drawing.Color.DarkRed
        Me.Bit_3.Location = New System.Drawing.Point(89, 0)
        Me.Bit_3.Name = "Bit_3"
        Me.Bit_3.Size = New System.Drawing.Size(27, 29)
        Me.Bit_3.TabIndex = 20
        Me.Bit_3.Text = "0"
        '
        'Bit_4
        '
        Me.Bit_4.AutoSize = True
        Me.Bit_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bit_4.ForeColor = System.Drawing.Color.DarkRed
        Me.Bit_4.Location = New System.Drawing.Point(67, 0)
        Me.Bit_4.Name = "Bit_4"
        Me.Bit_4.Size = New System.Drawing.Size(27, 29)
        Me.Bit_4.TabIndex = 19
        Me.Bit_4.Text = "0"
        '
        'Bit_5
        '
        Me.Bit_5.AutoSize = True
        Me.Bit_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bit_5.ForeColor = System.Drawing.Color.DarkRed
        Me.Bit_5.Location = New System.Drawing.Point(45, 0)
        Me.Bit_5.Name = "Bit_5"
        Me.Bit_5.Size = New System.Drawing.Size(27, 29)
        Me.Bit_5.TabIndex = 18
        Me.Bit_5.Text = "0"
        '
        'Bit_6
        '
        Me.Bit_6.AutoSize = True
        Me.Bit_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bit_6.ForeColor = System.Drawing.Color.DarkRed
        Me.Bit_6.Location = New System.Drawing.Point(23, 0)
        Me.Bit_6.Name = "Bit_6"
        Me.Bit_6.Size = New System.Drawing.Size(27, 29)
        Me.Bit_6.TabIndex = 17
        Me.Bit_6.Text = "0"
        '
        'Bit_7
        '
        Me.Bit_7.AutoSize = True
        Me.Bit_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bit_7.ForeColor = System.Drawing.Color.DarkRed
        Me.Bit_7.Location = New System.Drawing.Point(1, 0)
        Me.Bit_7.Name = "Bit_7"
        Me.Bit_7.Size = New System.Drawing.Size(27, 29)
        Me.Bit_7.TabIndex = 16
        Me.Bit_7.Text = "0"
        '
        'bit_8_array
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Bit_0)
        Me.Controls.Add(Me.Bit_1)
        Me.Controls.Add(Me.Bit_2)
        Me.Controls.Add(Me.Bit_3)
        Me.Controls.Add(Me.Bit_4)
        Me.Controls.Add(Me.Bit_5)
        Me.Controls.Add(Me.Bit_6)
        Me.Controls.Add(Me.Bit_7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "bit_8_array"
        Me.Size = New System.Drawing.Size(181, 43)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Bit_7 As BELNEVIO.bit_labels
    Friend WithEvents Bit_6 As BELNEVIO.bit_labels
    Friend WithEvents Bit_5 As BELNEVIO.bit_labels
    Friend WithEvents Bit_4 As BELNEVIO.bit_labels
    Friend WithEvents Bit_3 As BELNEVIO.bit_labels
    Friend WithEvents Bit_2 As BELNEVIO.bit_labels
    Friend WithEvents Bit_1 As BELNEVIO.bit_labels
    Friend WithEvents Bit_0 As BELNEVIO.bit_labels
End Class

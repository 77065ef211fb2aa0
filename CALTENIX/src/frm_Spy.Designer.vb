<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Spy
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.lv = New System.Windows.Forms.ListView()
        Me.Aardvark = New System.Windows.Forms.ColumnHeader()
        Me.DeviceAddress = New System.Windows.Forms.ColumnHeader()
        Me.Register = New System.Windows.Forms.ColumnHeader()
        Me.RW = New System.Windows.Forms.ColumnHeader()
        Me.Data = New System.Windows.Forms.ColumnHeader()
        Me.Bits = New System.Windows.Forms.ColumnHeader()
        Me.FData = New System.Windows.Forms.ColumnHeader()
        Me.ckbx_Read = New System.Windows.Forms.CheckBox()
        Me.ckbx_Write = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Aardvark, Me.DeviceAddress, Me.Register, Me.RW, Me.Data, Me.Bits, Me.FData})
        Me.lv.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv.LabelWrap = False
        Me.lv.Location = New System.Drawing.Point(0, 0)
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(527, 412)
        Me.lv.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lv.TabIndex = 0
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'Aardvark
        '
        Me.Aardvark.Text = "USB to I2C"
        Me.Aardvark.Width = 77
        '
        'DeviceAddress
        '
        Me.DeviceAddress.Text = "Device Address"
        Me.DeviceAddress.Width = 107
        '
        'Register
        '
        Me.Register.Text = "Register"
        Me.Register.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Register.Width = 63
        '
        'RW
        '
        Me.RW.Text = "R/W"
        Me.RW.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.RW.Width = 49
        '
        'Data
        '
        Me.Data.Text = "Data"
        Me.Data.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Data.Width = 80
        '
        'Bits
        '
        Me.Bits.Text = "Bits"
        Me.Bits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FData
        '
        Me.FData.Text = "Bits Data"
        Me.FData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FData.Width = 69
        '
        'ckbx_Read
        '
        Me.ckbx_Read.AutoSize = True
        Me.ckbx_Read.Location = New System.Drawing.Point(12, 423)
        Me.ckbx_Read.Name = "ckbx_Read"
        Me.ckbx_Read.Size = New System.Drawing.Size(87, 17)
        Me.ckbx_Read.TabIndex = 1
        Me.ckbx_Read.Text = "Show Reads"
        Me.ckbx_Read.UseVisualStyleBackColor = True
        '
        'ckbx_Write
        '
        Me.ckbx_Write.AutoSize = True
        Me.ckbx_Write.Location = New System.Drawing.Point(118, 423)
        Me.ckbx_Write.Name = "ckbx_Write"
        Me.ckbx_Write.Size = New System.Drawing.Size(86, 17)
        Me.ckbx_Write.TabIndex = 2
        Me.ckbx_Write.Text = "Show Writes"
        Me.ckbx_Write.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(295, 418)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(87, 24)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Pause"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(411, 418)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(87, 24)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Clear"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frm_Spy
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(527, 449)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ckbx_Write)
        Me.Controls.Add(Me.ckbx_Read)
        Me.Controls.Add(Me.lv)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_Spy"
        Me.Text = "Communications Spy"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents Aardvark As System.Windows.Forms.ColumnHeader
    Friend WithEvents DeviceAddress As System.Windows.Forms.ColumnHeader
    Friend WithEvents Register As System.Windows.Forms.ColumnHeader
    Friend WithEvents RW As System.Windows.Forms.ColumnHeader
    Friend WithEvents Data As System.Windows.Forms.ColumnHeader
    Friend WithEvents ckbx_Read As System.Windows.Forms.CheckBox
    Friend WithEvents ckbx_Write As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Bits As System.Windows.Forms.ColumnHeader
    Friend WithEvents FData As System.Windows.Forms.ColumnHeader
End Class

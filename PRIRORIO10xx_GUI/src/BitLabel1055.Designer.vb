<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BitLabel1055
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
        Me.lbl_Bit14 = New System.Windows.Forms.Label()
        Me.lbl_Bit15 = New System.Windows.Forms.Label()
        Me.lbl_Bit12 = New System.Windows.Forms.Label()
        Me.lbl_Bit13 = New System.Windows.Forms.Label()
        Me.lbl_Bit8 = New System.Windows.Forms.Label()
        Me.lbl_Bit9 = New System.Windows.Forms.Label()
        Me.lbl_Bit10 = New System.Windows.Forms.Label()
        Me.lbl_Bit11 = New System.Windows.Forms.Label()
        Me.lbl_Bit0 = New System.Windows.Forms.Label()
        Me.lbl_Bit1 = New System.Windows.Forms.Label()
        Me.lbl_Bit2 = New System.Windows.Forms.Label()
        Me.lbl_Bit3 = New System.Windows.Forms.Label()
        Me.lbl_Bit4 = New System.Windows.Forms.Label()
        Me.lbl_Bit5 = New System.Windows.Forms.Label()
        Me.lbl_Bit6 = New System.Windows.Forms.Label()
        Me.lbl_Bit7 = New System.Windows.Forms.Label()
        Me.lbl_lblBit15 = New System.Windows.Forms.Label()
        Me.lbl_lblBit14 = New System.Windows.Forms.Label()
        Me.lbl_lblBit13 = New System.Windows.Forms.Label()
        Me.lbl_lblBit12 = New System.Windows.Forms.Label()
        Me.lbl_lblBit11 = New System.Windows.Forms.Label()
        Me.lbl_lblBit10 = New System.Windows.Forms.Label()
        Me.lbl_lblBit9 = New System.Windows.Forms.Label()
        Me.lbl_lblBit8 = New System.Windows.Forms.Label()
        Me.lbl_lblBit7 = New System.Windows.Forms.Label()
        Me.lbl_lblBit6 = New System.Windows.Forms.Label()
        Me.lbl_lblBit5 = New System.Windows.Forms.Label()
        Me.lbl_lblBit4 = New System.Windows.Forms.Label()
        Me.lbl_lblBit3 = New System.Windows.Forms.Label()
        Me.lbl_lblBit2 = New System.Windows.Forms.Label()
        Me.lbl_lblBit1 = New System.Windows.Forms.Label()
        Me.lbl_lblBit0 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_Bit14
        '
        Me.lbl_Bit14.AutoSize = True
        Me.lbl_Bit14.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit14.Location = New System.Drawing.Point(21, 5)
        Me.lbl_Bit14.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit14.Name = "lbl_Bit14"
        Me.lbl_Bit14.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit14.TabIndex = 1
        Me.lbl_Bit14.Text = "0"
        '
        'lbl_Bit15
        '
        Me.lbl_Bit15.AutoSize = True
        Me.lbl_Bit15.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit15.Location = New System.Drawing.Point(3, 5)
        Me.lbl_Bit15.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit15.Name = "lbl_Bit15"
        Me.lbl_Bit15.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit15.TabIndex = 2
        Me.lbl_Bit15.Text = "0"
        '
        'lbl_Bit12
        '
        Me.lbl_Bit12.AutoSize = True
        Me.lbl_Bit12.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit12.Location = New System.Drawing.Point(57, 5)
        Me.lbl_Bit12.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit12.Name = "lbl_Bit12"
        Me.lbl_Bit12.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit12.TabIndex = 3
        Me.lbl_Bit12.Text = "0"
        '
        'lbl_Bit13
        '
        Me.lbl_Bit13.AutoSize = True
        Me.lbl_Bit13.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit13.Location = New System.Drawing.Point(39, 5)
        Me.lbl_Bit13.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit13.Name = "lbl_Bit13"
        Me.lbl_Bit13.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit13.TabIndex = 4
        Me.lbl_Bit13.Text = "0"
        '
        'lbl_Bit8
        '
        Me.lbl_Bit8.AutoSize = True
        Me.lbl_Bit8.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit8.Location = New System.Drawing.Point(129, 5)
        Me.lbl_Bit8.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit8.Name = "lbl_Bit8"
        Me.lbl_Bit8.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit8.TabIndex = 7
        Me.lbl_Bit8.Text = "0"
        '
        'lbl_Bit9
        '
        Me.lbl_Bit9.AutoSize = True
        Me.lbl_Bit9.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit9.Location = New System.Drawing.Point(111, 5)
        Me.lbl_Bit9.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit9.Name = "lbl_Bit9"
        Me.lbl_Bit9.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit9.TabIndex = 8
        Me.lbl_Bit9.Text = "0"
        '
        'lbl_Bit10
        '
        Me.lbl_Bit10.AutoSize = True
        Me.lbl_Bit10.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit10.Location = New System.Drawing.Point(93, 5)
        Me.lbl_Bit10.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit10.Name = "lbl_Bit10"
        Me.lbl_Bit10.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit10.TabIndex = 5
        Me.lbl_Bit10.Text = "0"
        '
        'lbl_Bit11
        '
        Me.lbl_Bit11.AutoSize = True
        Me.lbl_Bit11.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit11.Location = New System.Drawing.Point(75, 5)
        Me.lbl_Bit11.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit11.Name = "lbl_Bit11"
        Me.lbl_Bit11.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit11.TabIndex = 6
        Me.lbl_Bit11.Text = "0"
        '
        'lbl_Bit0
        '
        Me.lbl_Bit0.AutoSize = True
        Me.lbl_Bit0.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit0.Location = New System.Drawing.Point(273, 5)
        Me.lbl_Bit0.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit0.Name = "lbl_Bit0"
        Me.lbl_Bit0.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit0.TabIndex = 15
        Me.lbl_Bit0.Text = "0"
        '
        'lbl_Bit1
        '
        Me.lbl_Bit1.AutoSize = True
        Me.lbl_Bit1.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit1.Location = New System.Drawing.Point(255, 5)
        Me.lbl_Bit1.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit1.Name = "lbl_Bit1"
        Me.lbl_Bit1.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit1.TabIndex = 16
        Me.lbl_Bit1.Text = "0"
        '
        'lbl_Bit2
        '
        Me.lbl_Bit2.AutoSize = True
        Me.lbl_Bit2.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit2.Location = New System.Drawing.Point(237, 5)
        Me.lbl_Bit2.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit2.Name = "lbl_Bit2"
        Me.lbl_Bit2.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit2.TabIndex = 13
        Me.lbl_Bit2.Text = "0"
        '
        'lbl_Bit3
        '
        Me.lbl_Bit3.AutoSize = True
        Me.lbl_Bit3.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit3.Location = New System.Drawing.Point(219, 5)
        Me.lbl_Bit3.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit3.Name = "lbl_Bit3"
        Me.lbl_Bit3.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit3.TabIndex = 14
        Me.lbl_Bit3.Text = "0"
        '
        'lbl_Bit4
        '
        Me.lbl_Bit4.AutoSize = True
        Me.lbl_Bit4.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit4.Location = New System.Drawing.Point(201, 5)
        Me.lbl_Bit4.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit4.Name = "lbl_Bit4"
        Me.lbl_Bit4.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit4.TabIndex = 11
        Me.lbl_Bit4.Text = "0"
        '
        'lbl_Bit5
        '
        Me.lbl_Bit5.AutoSize = True
        Me.lbl_Bit5.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit5.Location = New System.Drawing.Point(183, 5)
        Me.lbl_Bit5.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit5.Name = "lbl_Bit5"
        Me.lbl_Bit5.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit5.TabIndex = 12
        Me.lbl_Bit5.Text = "0"
        '
        'lbl_Bit6
        '
        Me.lbl_Bit6.AutoSize = True
        Me.lbl_Bit6.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit6.Location = New System.Drawing.Point(165, 5)
        Me.lbl_Bit6.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit6.Name = "lbl_Bit6"
        Me.lbl_Bit6.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit6.TabIndex = 9
        Me.lbl_Bit6.Text = "0"
        '
        'lbl_Bit7
        '
        Me.lbl_Bit7.AutoSize = True
        Me.lbl_Bit7.Font = New System.Drawing.Font("Microsoft YaHei", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Bit7.Location = New System.Drawing.Point(147, 5)
        Me.lbl_Bit7.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_Bit7.Name = "lbl_Bit7"
        Me.lbl_Bit7.Size = New System.Drawing.Size(25, 28)
        Me.lbl_Bit7.TabIndex = 10
        Me.lbl_Bit7.Text = "0"
        '
        'lbl_lblBit15
        '
        Me.lbl_lblBit15.AutoSize = True
        Me.lbl_lblBit15.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit15.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit15.Location = New System.Drawing.Point(4, 29)
        Me.lbl_lblBit15.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit15.Name = "lbl_lblBit15"
        Me.lbl_lblBit15.Size = New System.Drawing.Size(22, 16)
        Me.lbl_lblBit15.TabIndex = 17
        Me.lbl_lblBit15.Text = "15"
        '
        'lbl_lblBit14
        '
        Me.lbl_lblBit14.AutoSize = True
        Me.lbl_lblBit14.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit14.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit14.Location = New System.Drawing.Point(22, 29)
        Me.lbl_lblBit14.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit14.Name = "lbl_lblBit14"
        Me.lbl_lblBit14.Size = New System.Drawing.Size(22, 16)
        Me.lbl_lblBit14.TabIndex = 18
        Me.lbl_lblBit14.Text = "14"
        '
        'lbl_lblBit13
        '
        Me.lbl_lblBit13.AutoSize = True
        Me.lbl_lblBit13.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit13.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit13.Location = New System.Drawing.Point(40, 29)
        Me.lbl_lblBit13.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit13.Name = "lbl_lblBit13"
        Me.lbl_lblBit13.Size = New System.Drawing.Size(22, 16)
        Me.lbl_lblBit13.TabIndex = 19
        Me.lbl_lblBit13.Text = "13"
        '
        'lbl_lblBit12
        '
        Me.lbl_lblBit12.AutoSize = True
        Me.lbl_lblBit12.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit12.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit12.Location = New System.Drawing.Point(58, 29)
        Me.lbl_lblBit12.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit12.Name = "lbl_lblBit12"
        Me.lbl_lblBit12.Size = New System.Drawing.Size(22, 16)
        Me.lbl_lblBit12.TabIndex = 20
        Me.lbl_lblBit12.Text = "12"
        '
        'lbl_lblBit11
        '
        Me.lbl_lblBit11.AutoSize = True
        Me.lbl_lblBit11.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit11.Location = New System.Drawing.Point(76, 29)
        Me.lbl_lblBit11.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit11.Name = "lbl_lblBit11"
        Me.lbl_lblBit11.Size = New System.Drawing.Size(22, 16)
        Me.lbl_lblBit11.TabIndex = 21
        Me.lbl_lblBit11.Text = "11"
        '
        'lbl_lblBit10
        '
        Me.lbl_lblBit10.AutoSize = True
        Me.lbl_lblBit10.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit10.Location = New System.Drawing.Point(94, 29)
        Me.lbl_lblBit10.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit10.Name = "lbl_lblBit10"
        Me.lbl_lblBit10.Size = New System.Drawing.Size(22, 16)
        Me.lbl_lblBit10.TabIndex = 22
        Me.lbl_lblBit10.Text = "10"
        '
        'lbl_lblBit9
        '
        Me.lbl_lblBit9.AutoSize = True
        Me.lbl_lblBit9.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit9.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit9.Location = New System.Drawing.Point(116, 29)
        Me.lbl_lblBit9.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit9.Name = "lbl_lblBit9"
        Me.lbl_lblBit9.Size = New System.Drawing.Size(15, 16)
        Me.lbl_lblBit9.TabIndex = 23
        Me.lbl_lblBit9.Text = "9"
        '
        'lbl_lblBit8
        '
        Me.lbl_lblBit8.AutoSize = True
        Me.lbl_lblBit8.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit8.Location = New System.Drawing.Point(134, 29)
        Me.lbl_lblBit8.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit8.Name = "lbl_lblBit8"
        Me.lbl_lblBit8.Size = New System.Drawing.Size(15, 16)
        Me.lbl_lblBit8.TabIndex = 24
        Me.lbl_lblBit8.Text = "8"
        '
        'lbl_lblBit7
        '
        Me.lbl_lblBit7.AutoSize = True
        Me.lbl_lblBit7.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit7.Location = New System.Drawing.Point(152, 29)
        Me.lbl_lblBit7.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit7.Name = "lbl_lblBit7"
        Me.lbl_lblBit7.Size = New System.Drawing.Size(15, 16)
        Me.lbl_lblBit7.TabIndex = 25
        Me.lbl_lblBit7.Text = "7"
        '
        'lbl_lblBit6
        '
        Me.lbl_lblBit6.AutoSize = True
        Me.lbl_lblBit6.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit6.Location = New System.Drawing.Point(170, 29)
        Me.lbl_lblBit6.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit6.Name = "lbl_lblBit6"
        Me.lbl_lblBit6.Size = New System.Drawing.Size(15, 16)
        Me.lbl_lblBit6.TabIndex = 26
        Me.lbl_lblBit6.Text = "6"
        '
        'lbl_lblBit5
        '
        Me.lbl_lblBit5.AutoSize = True
        Me.lbl_lblBit5.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit5.Location = New System.Drawing.Point(188, 29)
        Me.lbl_lblBit5.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit5.Name = "lbl_lblBit5"
        Me.lbl_lblBit5.Size = New System.Drawing.Size(15, 16)
        Me.lbl_lblBit5.TabIndex = 27
        Me.lbl_lblBit5.Text = "5"
        '
        'lbl_lblBit4
        '
        Me.lbl_lblBit4.AutoSize = True
        Me.lbl_lblBit4.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit4.Location = New System.Drawing.Point(206, 29)
        Me.lbl_lblBit4.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit4.Name = "lbl_lblBit4"
        Me.lbl_lblBit4.Size = New System.Drawing.Size(15, 16)
        Me.lbl_lblBit4.TabIndex = 28
        Me.lbl_lblBit4.Text = "4"
        '
        'lbl_lblBit3
        '
        Me.lbl_lblBit3.AutoSize = True
        Me.lbl_lblBit3.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit3.Location = New System.Drawing.Point(224, 29)
        Me.lbl_lblBit3.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit3.Name = "lbl_lblBit3"
        Me.lbl_lblBit3.Size = New System.Drawing.Size(15, 16)
        Me.lbl_lblBit3.TabIndex = 29
        Me.lbl_lblBit3.Text = "3"
        '
        'lbl_lblBit2
        '
        Me.lbl_lblBit2.AutoSize = True
        Me.lbl_lblBit2.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit2.Location = New System.Drawing.Point(242, 29)
        Me.lbl_lblBit2.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit2.Name = "lbl_lblBit2"
        Me.lbl_lblBit2.Size = New System.Drawing.Size(15, 16)
        Me.lbl_lblBit2.TabIndex = 30
        Me.lbl_lblBit2.Text = "2"
        '
        'lbl_lblBit1
        '
        Me.lbl_lblBit1.AutoSize = True
        Me.lbl_lblBit1.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit1.Location = New System.Drawing.Point(260, 29)
        Me.lbl_lblBit1.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit1.Name = "lbl_lblBit1"
        Me.lbl_lblBit1.Size = New System.Drawing.Size(15, 16)
        Me.lbl_lblBit1.TabIndex = 31
        Me.lbl_lblBit1.Text = "1"
        '
        'lbl_lblBit0
        '
        Me.lbl_lblBit0.AutoSize = True
        Me.lbl_lblBit0.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_lblBit0.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbl_lblBit0.Location = New System.Drawing.Point(278, 29)
        Me.lbl_lblBit0.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_lblBit0.Name = "lbl_lblBit0"
        Me.lbl_lblBit0.Size = New System.Drawing.Size(15, 16)
        Me.lbl_lblBit0.TabIndex = 32
        Me.lbl_lblBit0.Text = "0"
        '
        'BitLabel1055
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_lblBit0)
        Me.Controls.Add(Me.lbl_lblBit1)
        Me.Controls.Add(Me.lbl_lblBit2)
        Me.Controls.Add(Me.lbl_lblBit3)
        Me.Controls.Add(Me.lbl_lblBit4)
        Me.Controls.Add(Me.lbl_lblBit5)
        Me.Controls.Add(Me.lbl_lblBit6)
        Me.Controls.Add(Me.lbl_lblBit7)
        Me.Controls.Add(Me.lbl_lblBit8)
        Me.Controls.Add(Me.lbl_lblBit9)
        Me.Controls.Add(Me.lbl_lblBit10)
        Me.Controls.Add(Me.lbl_lblBit11)
        Me.Controls.Add(Me.lbl_lblBit12)
        Me.Controls.Add(Me.lbl_lblBit13)
        Me.Controls.Add(Me.lbl_lblBit14)
        Me.Controls.Add(Me.lbl_lblBit15)
        Me.Controls.Add(Me.lbl_Bit0)
        Me.Controls.Add(Me.lbl_Bit1)
        Me.Controls.Add(Me.lbl_Bit2)
        Me.Controls.Add(Me.lbl_Bit3)
        Me.Controls.Add(Me.lbl_Bit4)
        Me.Controls.Add(Me.lbl_Bit5)
        Me.Controls.Add(Me.lbl_Bit6)
        Me.Controls.Add(Me.lbl_Bit7)
        Me.Controls.Add(Me.lbl_Bit8)
        Me.Controls.Add(Me.lbl_Bit9)
        Me.Controls.Add(Me.lbl_Bit10)
        Me.Controls.Add(Me.lbl_Bit11)
        Me.Controls.Add(Me.lbl_Bit12)
        Me.Controls.Add(Me.lbl_Bit13)
        Me.Controls.Add(Me.lbl_Bit14)
        Me.Controls.Add(Me.lbl_Bit15)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Maroon
        Me.Name = "BitLabel1055"
        Me.Size = New System.Drawing.Size(300, 50)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Bit14 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit15 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit12 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit13 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit8 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit9 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit10 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit11 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit0 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit5 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit6 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit7 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit15 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit14 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit13 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit12 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit11 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit10 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit9 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit8 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit7 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit6 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit5 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit4 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit3 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit2 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit1 As System.Windows.Forms.Label
    Friend WithEvents lbl_lblBit0 As System.Windows.Forms.Label

End Class

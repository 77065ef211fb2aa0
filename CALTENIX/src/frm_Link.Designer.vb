<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Link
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Link))
        Me.btn_Scan = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_FileIO = New System.Windows.Forms.Button()
        Me.btn_Dashboard = New System.Windows.Forms.Button()
        Me.cmb_MultiDev = New System.Windows.Forms.ComboBox()
        Me.lbl_SimMd = New System.Windows.Forms.Label()
        Me.lbl_SingleDevAdd = New System.Windows.Forms.Label()
        Me.btn_EEPROM = New System.Windows.Forms.Button()
        Me.lbl_NumArdvk = New System.Windows.Forms.Label()
        Me.btn_Spy = New System.Windows.Forms.Button()
        Me.btn_Unlock = New System.Windows.Forms.Button()
        Me.btn_BEEPROM = New System.Windows.Forms.Button()
        Me.Frm_Link_Indicator1 = New PRIRORIO10xx_GUI.frm_Link_Indicator()
        Me.SuspendLayout()
        '
        'btn_Scan
        '
        Me.btn_Scan.BackColor = System.Drawing.Color.Transparent
        Me.btn_Scan.BackgroundImage = CType(resources.GetObject("btn_Scan.BackgroundImage"), System.Drawing.Image)
        Me.btn_Scan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Scan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Scan.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Scan.FlatAppearance.BorderSize = 0
        Me.btn_Scan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_Scan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Scan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Scan.ForeColor = System.Drawing.Color.Transparent
        Me.btn_Scan.Location = New System.Drawing.Point(12, 58)
        Me.btn_Scan.Name = "btn_Scan"
        Me.btn_Scan.Size = New System.Drawing.Size(23, 23)
        Me.btn_Scan.TabIndex = 0
        Me.btn_Scan.Tag = ""
        Me.btn_Scan.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 50
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.BackColor = System.Drawing.Color.White
        Me.ToolTip1.ForeColor = System.Drawing.Color.Black
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.ReshowDelay = 10
        '
        'btn_FileIO
        '
        Me.btn_FileIO.BackColor = System.Drawing.Color.Transparent
        Me.btn_FileIO.BackgroundImage = CType(resources.GetObject("btn_FileIO.BackgroundImage"), System.Drawing.Image)
        Me.btn_FileIO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_FileIO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_FileIO.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_FileIO.FlatAppearance.BorderSize = 0
        Me.btn_FileIO.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_FileIO.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_FileIO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_FileIO.ForeColor = System.Drawing.Color.Transparent
        Me.btn_FileIO.Location = New System.Drawing.Point(100, 112)
        Me.btn_FileIO.Name = "btn_FileIO"
        Me.btn_FileIO.Size = New System.Drawing.Size(23, 23)
        Me.btn_FileIO.TabIndex = 1
        Me.btn_FileIO.Tag = ""
        Me.btn_FileIO.UseVisualStyleBackColor = False
        '
        'btn_Dashboard
        '
        Me.btn_Dashboard.BackColor = System.Drawing.Color.Transparent
        Me.btn_Dashboard.BackgroundImage = CType(resources.GetObject("btn_Dashboard.BackgroundImage"), System.Drawing.Image)
        Me.btn_Dashboard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Dashboard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Dashboard.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Dashboard.FlatAppearance.BorderSize = 0
        Me.btn_Dashboard.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_Dashboard.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Dashboard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Dashboard.ForeColor = System.Drawing.Color.Transparent
        Me.btn_Dashboard.Location = New System.Drawing.Point(42, 58)
        Me.btn_Dashboard.Name = "btn_Dashboard"
        Me.btn_Dashboard.Size = New System.Drawing.Size(23, 23)
        Me.btn_Dashboard.TabIndex = 2
        Me.btn_Dashboard.Tag = ""
        Me.btn_Dashboard.UseVisualStyleBackColor = False
        '
        'cmb_MultiDev
        '
        Me.cmb_MultiDev.BackColor = System.Drawing.Color.White
        Me.cmb_MultiDev.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_MultiDev.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmb_MultiDev.FormattingEnabled = True
        Me.cmb_MultiDev.Location = New System.Drawing.Point(15, 114)
        Me.cmb_MultiDev.Margin = New System.Windows.Forms.Padding(0)
        Me.cmb_MultiDev.Name = "cmb_MultiDev"
        Me.cmb_MultiDev.Size = New System.Drawing.Size(82, 21)
        Me.cmb_MultiDev.TabIndex = 4
        '
        'lbl_SimMd
        '
        Me.lbl_SimMd.AutoSize = True
        Me.lbl_SimMd.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SimMd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(61, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(167, Byte), Integer))
        Me.lbl_SimMd.Location = New System.Drawing.Point(12, 219)
        Me.lbl_SimMd.Name = "lbl_SimMd"
        Me.lbl_SimMd.Size = New System.Drawing.Size(85, 13)
        Me.lbl_SimMd.TabIndex = 5
        Me.lbl_SimMd.Text = "Simulation Mode"
        '
        'lbl_SingleDevAdd
        '
        Me.lbl_SingleDevAdd.AutoSize = True
        Me.lbl_SingleDevAdd.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SingleDevAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SingleDevAdd.ForeColor = System.Drawing.Color.Crimson
        Me.lbl_SingleDevAdd.Location = New System.Drawing.Point(12, 155)
        Me.lbl_SingleDevAdd.Name = "lbl_SingleDevAdd"
        Me.lbl_SingleDevAdd.Size = New System.Drawing.Size(28, 16)
        Me.lbl_SingleDevAdd.TabIndex = 6
        Me.lbl_SingleDevAdd.Text = "ff h"
        '
        'btn_EEPROM
        '
        Me.btn_EEPROM.BackColor = System.Drawing.Color.Transparent
        Me.btn_EEPROM.BackgroundImage = CType(resources.GetObject("btn_EEPROM.BackgroundImage"), System.Drawing.Image)
        Me.btn_EEPROM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_EEPROM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_EEPROM.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_EEPROM.FlatAppearance.BorderSize = 0
        Me.btn_EEPROM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_EEPROM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_EEPROM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_EEPROM.ForeColor = System.Drawing.Color.Transparent
        Me.btn_EEPROM.Location = New System.Drawing.Point(72, 58)
        Me.btn_EEPROM.Name = "btn_EEPROM"
        Me.btn_EEPROM.Size = New System.Drawing.Size(23, 23)
        Me.btn_EEPROM.TabIndex = 7
        Me.btn_EEPROM.Tag = ""
        Me.btn_EEPROM.UseVisualStyleBackColor = False
        '
        'lbl_NumArdvk
        '
        Me.lbl_NumArdvk.AutoSize = True
        Me.lbl_NumArdvk.BackColor = System.Drawing.Color.Transparent
        Me.lbl_NumArdvk.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_NumArdvk.ForeColor = System.Drawing.Color.YellowGreen
        Me.lbl_NumArdvk.Location = New System.Drawing.Point(138, 210)
        Me.lbl_NumArdvk.Name = "lbl_NumArdvk"
        Me.lbl_NumArdvk.Size = New System.Drawing.Size(14, 13)
        Me.lbl_NumArdvk.TabIndex = 8
        Me.lbl_NumArdvk.Text = "7"
        '
        'btn_Spy
        '
        Me.btn_Spy.BackColor = System.Drawing.Color.Transparent
        Me.btn_Spy.BackgroundImage = CType(resources.GetObject("btn_Spy.BackgroundImage"), System.Drawing.Image)
        Me.btn_Spy.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Spy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Spy.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Spy.FlatAppearance.BorderSize = 0
        Me.btn_Spy.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_Spy.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Spy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Spy.ForeColor = System.Drawing.Color.Transparent
        Me.btn_Spy.Location = New System.Drawing.Point(102, 58)
        Me.btn_Spy.Name = "btn_Spy"
        Me.btn_Spy.Size = New System.Drawing.Size(18, 22)
        Me.btn_Spy.TabIndex = 9
        Me.btn_Spy.Tag = ""
        Me.btn_Spy.UseVisualStyleBackColor = False
        '
        'btn_Unlock
        '
        Me.btn_Unlock.BackColor = System.Drawing.Color.Transparent
        Me.btn_Unlock.BackgroundImage = CType(resources.GetObject("btn_Unlock.BackgroundImage"), System.Drawing.Image)
        Me.btn_Unlock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Unlock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Unlock.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Unlock.FlatAppearance.BorderSize = 0
        Me.btn_Unlock.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_Unlock.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Unlock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Unlock.ForeColor = System.Drawing.Color.Transparent
        Me.btn_Unlock.Location = New System.Drawing.Point(157, 58)
        Me.btn_Unlock.Name = "btn_Unlock"
        Me.btn_Unlock.Size = New System.Drawing.Size(22, 22)
        Me.btn_Unlock.TabIndex = 12
        Me.btn_Unlock.Tag = ""
        Me.btn_Unlock.UseVisualStyleBackColor = False
        '
        'btn_BEEPROM
        '
        Me.btn_BEEPROM.BackColor = System.Drawing.Color.Transparent
        Me.btn_BEEPROM.BackgroundImage = CType(resources.GetObject("btn_BEEPROM.BackgroundImage"), System.Drawing.Image)
        Me.btn_BEEPROM.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_BEEPROM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_BEEPROM.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_BEEPROM.FlatAppearance.BorderSize = 0
        Me.btn_BEEPROM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btn_BEEPROM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_BEEPROM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_BEEPROM.ForeColor = System.Drawing.Color.Transparent
        Me.btn_BEEPROM.Location = New System.Drawing.Point(127, 58)
        Me.btn_BEEPROM.Name = "btn_BEEPROM"
        Me.btn_BEEPROM.Size = New System.Drawing.Size(23, 23)
        Me.btn_BEEPROM.TabIndex = 15
        Me.btn_BEEPROM.Tag = ""
        Me.btn_BEEPROM.UseVisualStyleBackColor = False
        '
        'Frm_Link_Indicator1
        '
        Me.Frm_Link_Indicator1.AutoSize = True
        Me.Frm_Link_Indicator1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Frm_Link_Indicator1.BackColor = System.Drawing.Color.Transparent
        Me.Frm_Link_Indicator1.Location = New System.Drawing.Point(103, 17)
        Me.Frm_Link_Indicator1.Margin = New System.Windows.Forms.Padding(1)
        Me.Frm_Link_Indicator1.Name = "Frm_Link_Indicator1"
        Me.Frm_Link_Indicator1.Size = New System.Drawing.Size(85, 28)
        Me.Frm_Link_Indicator1.TabIndex = 16
        '
        'frm_Link
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(215, 266)
        Me.Controls.Add(Me.Frm_Link_Indicator1)
        Me.Controls.Add(Me.btn_BEEPROM)
        Me.Controls.Add(Me.btn_Unlock)
        Me.Controls.Add(Me.btn_Spy)
        Me.Controls.Add(Me.lbl_NumArdvk)
        Me.Controls.Add(Me.btn_EEPROM)
        Me.Controls.Add(Me.lbl_SingleDevAdd)
        Me.Controls.Add(Me.lbl_SimMd)
        Me.Controls.Add(Me.cmb_MultiDev)
        Me.Controls.Add(Me.btn_Dashboard)
        Me.Controls.Add(Me.btn_FileIO)
        Me.Controls.Add(Me.btn_Scan)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Link"
        Me.ShowInTaskbar = False
        Me.Text = "frm_Link"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Scan As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btn_FileIO As System.Windows.Forms.Button
    Friend WithEvents btn_Dashboard As System.Windows.Forms.Button
    Friend WithEvents cmb_MultiDev As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_SimMd As System.Windows.Forms.Label
    Friend WithEvents lbl_SingleDevAdd As System.Windows.Forms.Label
    Friend WithEvents btn_EEPROM As System.Windows.Forms.Button
    Friend WithEvents lbl_NumArdvk As System.Windows.Forms.Label
    Friend WithEvents btn_Spy As System.Windows.Forms.Button
    Friend WithEvents btn_Unlock As System.Windows.Forms.Button
    Friend WithEvents btn_BEEPROM As System.Windows.Forms.Button
    Friend WithEvents Frm_Link_Indicator1 As PRIRORIO10xx_GUI.frm_Link_Indicator
End Class

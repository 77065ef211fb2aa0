<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Link_Indicator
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
    Private  components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Link_Indicator))
        Me.tmr_frm_Link_Indicator = New System.Windows.Forms.Timer(Me.components)
        Me.connect2_icon = New System.Windows.Forms.PictureBox()
        Me.connect1_icon = New System.Windows.Forms.PictureBox()
        Me.part_icon = New System.Windows.Forms.PictureBox()
        Me.lbl_numPart = New System.Windows.Forms.Label()
        Me.dongle_icon = New System.Windows.Forms.PictureBox()
        Me.lbl_numDongle = New System.Windows.Forms.Label()
        Me.comp_icon = New System.Windows.Forms.PictureBox()
        CType(Me.connect2_icon,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.connect1_icon,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.part_icon,System.ComponentModel.ISupportInitialize).BeginInit
        Me.part_icon.SuspendLayout
        CType(Me.dongle_icon,System.ComponentModel.ISupportInitialize).BeginInit
        Me.dongle_icon.SuspendLayout
        CType(Me.comp_icon,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'tmr_frm_Link_Indicator
        '
        Me.tmr_frm_Link_Indicator.Interval = 200
        '
        'connect2_icon
        '
        Me.connect2_icon.BackColor = System.Drawing.Color.Transparent
        Me.connect2_icon.BackgroundImage = CType(resources.GetObject("connect2_icon.BackgroundImage"),System.Drawing.Image)
        Me.connect2_icon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.connect2_icon.InitialImage = Nothing
        Me.connect2_icon.Location = New System.Drawing.Point(47, 6)
        Me.connect2_icon.Margin = New System.Windows.Forms.Padding(5)
        Me.connect2_icon.Name = "connect2_icon"
        Me.connect2_icon.Size = New System.Drawing.Size(14, 5)
        Me.connect2_icon.TabIndex = 24
        Me.connect2_icon.TabStop = false
        Me.connect2_icon.Visible = false
        '
        'connect1_icon
        '
        Me.connect1_icon.BackColor = System.Drawing.Color.Transparent
        Me.connect1_icon.BackgroundImage = CType(resources.GetObject("connect1_icon.BackgroundImage"),System.Drawing.Image)
        Me.connect1_icon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.connect1_icon.InitialImage = Nothing
        Me.connect1_icon.Location = New System.Drawing.Point(17, 6)
        Me.connect1_icon.Margin = New System.Windows.Forms.Padding(5)
        Me.connect1_icon.Name = "connect1_icon"
        Me.connect1_icon.Size = New System.Drawing.Size(14, 5)
        Me.connect1_icon.TabIndex = 23
        Me.connect1_icon.TabStop = false
        Me.connect1_icon.Visible = false
        '
        'part_icon
        '
        Me.part_icon.BackColor = System.Drawing.Color.Transparent
        Me.part_icon.BackgroundImage = My.Resources.Resources.part_icon
        Me.part_icon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.part_icon.Controls.Add(Me.lbl_numPart)
        Me.part_icon.InitialImage = Nothing
        Me.part_icon.Location = New System.Drawing.Point(60, 5)
        Me.part_icon.Margin = New System.Windows.Forms.Padding(5)
        Me.part_icon.Name = "part_icon"
        Me.part_icon.Size = New System.Drawing.Size(20, 18)
        Me.part_icon.TabIndex = 22
        Me.part_icon.TabStop = false
        '
        'lbl_numPart
        '
        Me.lbl_numPart.AutoSize = true
        Me.lbl_numPart.BackColor = System.Drawing.Color.Transparent
        Me.lbl_numPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_numPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbl_numPart.ForeColor = System.Drawing.Color.Green
        Me.lbl_numPart.Location = New System.Drawing.Point(8, 5)
        Me.lbl_numPart.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_numPart.Name = "lbl_numPart"
        Me.lbl_numPart.Size = New System.Drawing.Size(16, 16)
        Me.lbl_numPart.TabIndex = 26
        Me.lbl_numPart.Text = "0"
        Me.lbl_numPart.Visible = false
        '
        'dongle_icon
        '
        Me.dongle_icon.BackColor = System.Drawing.Color.Transparent
        Me.dongle_icon.BackgroundImage = My.Resources.Resources.dongle_icon
        Me.dongle_icon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.dongle_icon.Controls.Add(Me.lbl_numDongle)
        Me.dongle_icon.InitialImage = Nothing
        Me.dongle_icon.Location = New System.Drawing.Point(30, 5)
        Me.dongle_icon.Margin = New System.Windows.Forms.Padding(5)
        Me.dongle_icon.Name = "dongle_icon"
        Me.dongle_icon.Size = New System.Drawing.Size(20, 18)
        Me.dongle_icon.TabIndex = 21
        Me.dongle_icon.TabStop = false
        '
        'lbl_numDongle
        '
        Me.lbl_numDongle.AutoSize = true
        Me.lbl_numDongle.BackColor = System.Drawing.Color.Transparent
        Me.lbl_numDongle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_numDongle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lbl_numDongle.ForeColor = System.Drawing.Color.Green
        Me.lbl_numDongle.Location = New System.Drawing.Point(8, 5)
        Me.lbl_numDongle.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_numDongle.Name = "lbl_numDongle"
        Me.lbl_numDongle.Size = New System.Drawing.Size(16, 16)
        Me.lbl_numDongle.TabIndex = 25
        Me.lbl_numDongle.Text = "0"
        Me.lbl_numDongle.Visible = false
        '
        'comp_icon
        '
        Me.comp_icon.BackColor = System.Drawing.Color.Transparent
        Me.comp_icon.BackgroundImage = My.Resources.Resources.computer_icon
        Me.comp_icon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.comp_icon.InitialImage = Nothing
        Me.comp_icon.Location = New System.Drawing.Point(0, 0)
        Me.comp_icon.Margin = New System.Windows.Forms.Padding(5)
        Me.comp_icon.Name = "comp_icon"
        Me.comp_icon.Size = New System.Drawing.Size(20, 20)
        Me.comp_icon.TabIndex = 20
        Me.comp_icon.TabStop = false
        '
        'frm_Link_Indicator
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = true
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.connect2_icon)
        Me.Controls.Add(Me.connect1_icon)
        Me.Controls.Add(Me.part_icon)
        Me.Controls.Add(Me.dongle_icon)
        Me.Controls.Add(Me.comp_icon)
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.Name = "frm_Link_Indicator"
        Me.Size = New System.Drawing.Size(85, 28)
        CType(Me.connect2_icon,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.connect1_icon,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.part_icon,System.ComponentModel.ISupportInitialize).EndInit
        Me.part_icon.ResumeLayout(false)
        Me.part_icon.PerformLayout
        CType(Me.dongle_icon,System.ComponentModel.ISupportInitialize).EndInit
        Me.dongle_icon.ResumeLayout(false)
        Me.dongle_icon.PerformLayout
        CType(Me.comp_icon,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents comp_icon As System.Windows.Forms.PictureBox
    Friend WithEvents dongle_icon As System.Windows.Forms.PictureBox
    Friend WithEvents part_icon As System.Windows.Forms.PictureBox
    Friend WithEvents connect1_icon As System.Windows.Forms.PictureBox
    Friend WithEvents connect2_icon As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_numDongle As System.Windows.Forms.Label
    Friend WithEvents lbl_numPart As System.Windows.Forms.Label
    Friend WithEvents tmr_frm_Link_Indicator As System.Windows.Forms.Timer

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_PWM_Res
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PWM_Res))
        Me.PWM7 = New System.Windows.Forms.Panel()
        Me.ckbx_DAux = New System.Windows.Forms.CheckBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lbl_R7 = New System.Windows.Forms.Label()
        Me.lbl_7F = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lbl_PWM7 = New System.Windows.Forms.Label()
        Me.PWM6 = New System.Windows.Forms.Panel()
        Me.ckbx_D2 = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lbl_R6 = New System.Windows.Forms.Label()
        Me.lbl_6F = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lbl_PWM6 = New System.Windows.Forms.Label()
        Me.PWM5 = New System.Windows.Forms.Panel()
        Me.ckbx_D1 = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lbl_R5 = New System.Windows.Forms.Label()
        Me.lbl_5F = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lbl_PWM5 = New System.Windows.Forms.Label()
        Me.PWM4 = New System.Windows.Forms.Panel()
        Me.ckbx_DD = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lbl_R4 = New System.Windows.Forms.Label()
        Me.lbl_4F = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lbl_PWM4 = New System.Windows.Forms.Label()
        Me.PWM3 = New System.Windows.Forms.Panel()
        Me.ckbx_DC = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbl_R3 = New System.Windows.Forms.Label()
        Me.lbl_3F = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbl_PWM3 = New System.Windows.Forms.Label()
        Me.PWM2 = New System.Windows.Forms.Panel()
        Me.ckbx_DB = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_R2 = New System.Windows.Forms.Label()
        Me.lbl_2F = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbl_PWM2 = New System.Windows.Forms.Label()
        Me.PWM1 = New System.Windows.Forms.Panel()
        Me.ckbx_DA = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_R1 = New System.Windows.Forms.Label()
        Me.lbl_1F = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl_PWM1 = New System.Windows.Forms.Label()
        Me.ptbx_C = New System.Windows.Forms.PictureBox()
        Me.ptbx_B = New System.Windows.Forms.PictureBox()
        Me.ptbx_A = New System.Windows.Forms.PictureBox()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.btn_Reset = New System.Windows.Forms.Button()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.lbl_ASF = New System.Windows.Forms.Label()
        Me.lbl_C0 = New System.Windows.Forms.Label()
        Me.lbl_Bfreq = New System.Windows.Forms.Label()
        Me.lbl_B0 = New System.Windows.Forms.Label()
        Me.lbl_Afreq = New System.Windows.Forms.Label()
        Me.lbl_A0 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.cmb_MNFreq = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb_AuxFreq = New System.Windows.Forms.ComboBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.cmb_MXFreq = New System.Windows.Forms.ComboBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.ckbx_BMSS = New System.Windows.Forms.CheckBox()
        Me.cmb_BM = New System.Windows.Forms.ComboBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.ckbx_BM = New System.Windows.Forms.CheckBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.rdbtn_ADI = New System.Windows.Forms.RadioButton()
        Me.rdbtn_Device = New System.Windows.Forms.RadioButton()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.lbl_deltaT = New System.Windows.Forms.Label()
        Me.cmb_DeltaT2 = New System.Windows.Forms.ComboBox()
        Me.cmb_DeltaT1 = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PWM7.SuspendLayout()
        Me.PWM6.SuspendLayout()
        Me.PWM5.SuspendLayout()
        Me.PWM4.SuspendLayout()
        Me.PWM3.SuspendLayout()
        Me.PWM2.SuspendLayout()
        Me.PWM1.SuspendLayout()
        CType(Me.ptbx_C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ptbx_B, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ptbx_A, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PWM7
        '
        Me.PWM7.BackColor = System.Drawing.Color.Transparent
        Me.PWM7.Controls.Add(Me.ckbx_DAux)
        Me.PWM7.Controls.Add(Me.Label37)
        Me.PWM7.Controls.Add(Me.lbl_R7)
        Me.PWM7.Controls.Add(Me.lbl_7F)
        Me.PWM7.Controls.Add(Me.Label40)
        Me.PWM7.Controls.Add(Me.Label41)
        Me.PWM7.Controls.Add(Me.lbl_PWM7)
        Me.PWM7.Location = New System.Drawing.Point(41, 450)
        Me.PWM7.Name = "PWM7"
        Me.PWM7.Size = New System.Drawing.Size(642, 50)
        Me.PWM7.TabIndex = 80
        '
        'ckbx_DAux
        '
        Me.ckbx_DAux.AutoSize = True
        Me.ckbx_DAux.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_DAux.Location = New System.Drawing.Point(99, 1)
        Me.ckbx_DAux.Name = "ckbx_DAux"
        Me.ckbx_DAux.Size = New System.Drawing.Size(15, 14)
        Me.ckbx_DAux.TabIndex = 60
        Me.ckbx_DAux.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(55, 1)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(43, 12)
        Me.Label37.TabIndex = 59
        Me.Label37.Text = "Disable"
        '
        'lbl_R7
        '
        Me.lbl_R7.AutoSize = True
        Me.lbl_R7.BackColor = System.Drawing.Color.Transparent
        Me.lbl_R7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_R7.Location = New System.Drawing.Point(529, 14)
        Me.lbl_R7.Name = "lbl_R7"
        Me.lbl_R7.Size = New System.Drawing.Size(73, 12)
        Me.lbl_R7.TabIndex = 57
        Me.lbl_R7.Text = "TF = 47.45 us"
        '
        'lbl_7F
        '
        Me.lbl_7F.AutoSize = True
        Me.lbl_7F.BackColor = System.Drawing.Color.Transparent
        Me.lbl_7F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_7F.Location = New System.Drawing.Point(529, 29)
        Me.lbl_7F.Name = "lbl_7F"
        Me.lbl_7F.Size = New System.Drawing.Size(73, 12)
        Me.lbl_7F.TabIndex = 56
        Me.lbl_7F.Text = "TF = 47.45 us"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(57, 32)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(18, 12)
        Me.Label40.TabIndex = 52
        Me.Label40.Text = "TF"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(57, 18)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(19, 12)
        Me.Label41.TabIndex = 51
        Me.Label41.Text = "TR"
        '
        'lbl_PWM7
        '
        Me.lbl_PWM7.AutoSize = True
        Me.lbl_PWM7.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PWM7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PWM7.ForeColor = System.Drawing.Color.Green
        Me.lbl_PWM7.Location = New System.Drawing.Point(1, 18)
        Me.lbl_PWM7.Name = "lbl_PWM7"
        Me.lbl_PWM7.Size = New System.Drawing.Size(33, 13)
        Me.lbl_PWM7.TabIndex = 50
        Me.lbl_PWM7.Text = "AUX"
        '
        'PWM6
        '
        Me.PWM6.BackColor = System.Drawing.Color.Transparent
        Me.PWM6.Controls.Add(Me.ckbx_D2)
        Me.PWM6.Controls.Add(Me.Label28)
        Me.PWM6.Controls.Add(Me.lbl_R6)
        Me.PWM6.Controls.Add(Me.lbl_6F)
        Me.PWM6.Controls.Add(Me.Label34)
        Me.PWM6.Controls.Add(Me.Label35)
        Me.PWM6.Controls.Add(Me.lbl_PWM6)
        Me.PWM6.Location = New System.Drawing.Point(41, 358)
        Me.PWM6.Name = "PWM6"
        Me.PWM6.Size = New System.Drawing.Size(642, 50)
        Me.PWM6.TabIndex = 79
        '
        'ckbx_D2
        '
        Me.ckbx_D2.AutoSize = True
        Me.ckbx_D2.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_D2.Location = New System.Drawing.Point(99, 1)
        Me.ckbx_D2.Name = "ckbx_D2"
        Me.ckbx_D2.Size = New System.Drawing.Size(15, 14)
        Me.ckbx_D2.TabIndex = 60
        Me.ckbx_D2.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(55, 1)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(43, 12)
        Me.Label28.TabIndex = 59
        Me.Label28.Text = "Disable"
        '
        'lbl_R6
        '
        Me.lbl_R6.AutoSize = True
        Me.lbl_R6.BackColor = System.Drawing.Color.Transparent
        Me.lbl_R6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_R6.Location = New System.Drawing.Point(529, 14)
        Me.lbl_R6.Name = "lbl_R6"
        Me.lbl_R6.Size = New System.Drawing.Size(73, 12)
        Me.lbl_R6.TabIndex = 57
        Me.lbl_R6.Text = "TF = 47.45 us"
        '
        'lbl_6F
        '
        Me.lbl_6F.AutoSize = True
        Me.lbl_6F.BackColor = System.Drawing.Color.Transparent
        Me.lbl_6F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_6F.Location = New System.Drawing.Point(529, 29)
        Me.lbl_6F.Name = "lbl_6F"
        Me.lbl_6F.Size = New System.Drawing.Size(73, 12)
        Me.lbl_6F.TabIndex = 56
        Me.lbl_6F.Text = "TF = 47.45 us"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(57, 32)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(18, 12)
        Me.Label34.TabIndex = 52
        Me.Label34.Text = "TF"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(57, 18)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(19, 12)
        Me.Label35.TabIndex = 51
        Me.Label35.Text = "TR"
        '
        'lbl_PWM6
        '
        Me.lbl_PWM6.AutoSize = True
        Me.lbl_PWM6.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PWM6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PWM6.ForeColor = System.Drawing.Color.Firebrick
        Me.lbl_PWM6.Location = New System.Drawing.Point(1, 18)
        Me.lbl_PWM6.Name = "lbl_PWM6"
        Me.lbl_PWM6.Size = New System.Drawing.Size(31, 13)
        Me.lbl_PWM6.TabIndex = 50
        Me.lbl_PWM6.Text = "SR2"
        '
        'PWM5
        '
        Me.PWM5.BackColor = System.Drawing.Color.Transparent
        Me.PWM5.Controls.Add(Me.ckbx_D1)
        Me.PWM5.Controls.Add(Me.Label22)
        Me.PWM5.Controls.Add(Me.lbl_R5)
        Me.PWM5.Controls.Add(Me.lbl_5F)
        Me.PWM5.Controls.Add(Me.Label25)
        Me.PWM5.Controls.Add(Me.Label26)
        Me.PWM5.Controls.Add(Me.lbl_PWM5)
        Me.PWM5.Location = New System.Drawing.Point(41, 308)
        Me.PWM5.Name = "PWM5"
        Me.PWM5.Size = New System.Drawing.Size(642, 50)
        Me.PWM5.TabIndex = 78
        '
        'ckbx_D1
        '
        Me.ckbx_D1.AutoSize = True
        Me.ckbx_D1.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_D1.Location = New System.Drawing.Point(99, 1)
        Me.ckbx_D1.Name = "ckbx_D1"
        Me.ckbx_D1.Size = New System.Drawing.Size(15, 14)
        Me.ckbx_D1.TabIndex = 60
        Me.ckbx_D1.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(55, 1)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(43, 12)
        Me.Label22.TabIndex = 59
        Me.Label22.Text = "Disable"
        '
        'lbl_R5
        '
        Me.lbl_R5.AutoSize = True
        Me.lbl_R5.BackColor = System.Drawing.Color.Transparent
        Me.lbl_R5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_R5.Location = New System.Drawing.Point(529, 14)
        Me.lbl_R5.Name = "lbl_R5"
        Me.lbl_R5.Size = New System.Drawing.Size(73, 12)
        Me.lbl_R5.TabIndex = 57
        Me.lbl_R5.Text = "TF = 47.45 us"
        '
        'lbl_5F
        '
        Me.lbl_5F.AutoSize = True
        Me.lbl_5F.BackColor = System.Drawing.Color.Transparent
        Me.lbl_5F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_5F.Location = New System.Drawing.Point(529, 29)
        Me.lbl_5F.Name = "lbl_5F"
        Me.lbl_5F.Size = New System.Drawing.Size(73, 12)
        Me.lbl_5F.TabIndex = 56
        Me.lbl_5F.Text = "TF = 47.45 us"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(57, 32)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(18, 12)
        Me.Label25.TabIndex = 52
        Me.Label25.Text = "TF"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(57, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(19, 12)
        Me.Label26.TabIndex = 51
        Me.Label26.Text = "TR"
        '
        'lbl_PWM5
        '
        Me.lbl_PWM5.AutoSize = True
        Me.lbl_PWM5.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PWM5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PWM5.ForeColor = System.Drawing.Color.Firebrick
        Me.lbl_PWM5.Location = New System.Drawing.Point(1, 18)
        Me.lbl_PWM5.Name = "lbl_PWM5"
        Me.lbl_PWM5.Size = New System.Drawing.Size(31, 13)
        Me.lbl_PWM5.TabIndex = 50
        Me.lbl_PWM5.Text = "SR1"
        '
        'PWM4
        '
        Me.PWM4.BackColor = System.Drawing.Color.Transparent
        Me.PWM4.Controls.Add(Me.ckbx_DD)
        Me.PWM4.Controls.Add(Me.Label16)
        Me.PWM4.Controls.Add(Me.lbl_R4)
        Me.PWM4.Controls.Add(Me.lbl_4F)
        Me.PWM4.Controls.Add(Me.Label19)
        Me.PWM4.Controls.Add(Me.Label20)
        Me.PWM4.Controls.Add(Me.lbl_PWM4)
        Me.PWM4.Location = New System.Drawing.Point(41, 185)
        Me.PWM4.Name = "PWM4"
        Me.PWM4.Size = New System.Drawing.Size(642, 50)
        Me.PWM4.TabIndex = 77
        '
        'ckbx_DD
        '
        Me.ckbx_DD.AutoSize = True
        Me.ckbx_DD.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_DD.Location = New System.Drawing.Point(99, 1)
        Me.ckbx_DD.Name = "ckbx_DD"
        Me.ckbx_DD.Size = New System.Drawing.Size(15, 14)
        Me.ckbx_DD.TabIndex = 60
        Me.ckbx_DD.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(55, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 12)
        Me.Label16.TabIndex = 59
        Me.Label16.Text = "Disable"
        '
        'lbl_R4
        '
        Me.lbl_R4.AutoSize = True
        Me.lbl_R4.BackColor = System.Drawing.Color.Transparent
        Me.lbl_R4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_R4.Location = New System.Drawing.Point(529, 14)
        Me.lbl_R4.Name = "lbl_R4"
        Me.lbl_R4.Size = New System.Drawing.Size(73, 12)
        Me.lbl_R4.TabIndex = 57
        Me.lbl_R4.Text = "TF = 47.45 us"
        '
        'lbl_4F
        '
        Me.lbl_4F.AutoSize = True
        Me.lbl_4F.BackColor = System.Drawing.Color.Transparent
        Me.lbl_4F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_4F.Location = New System.Drawing.Point(529, 29)
        Me.lbl_4F.Name = "lbl_4F"
        Me.lbl_4F.Size = New System.Drawing.Size(73, 12)
        Me.lbl_4F.TabIndex = 56
        Me.lbl_4F.Text = "TF = 47.45 us"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(57, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(18, 12)
        Me.Label19.TabIndex = 52
        Me.Label19.Text = "TF"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(57, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(19, 12)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "TR"
        '
        'lbl_PWM4
        '
        Me.lbl_PWM4.AutoSize = True
        Me.lbl_PWM4.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PWM4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PWM4.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_PWM4.Location = New System.Drawing.Point(1, 18)
        Me.lbl_PWM4.Name = "lbl_PWM4"
        Me.lbl_PWM4.Size = New System.Drawing.Size(42, 13)
        Me.lbl_PWM4.TabIndex = 50
        Me.lbl_PWM4.Text = "OUTD"
        '
        'PWM3
        '
        Me.PWM3.BackColor = System.Drawing.Color.Transparent
        Me.PWM3.Controls.Add(Me.ckbx_DC)
        Me.PWM3.Controls.Add(Me.Label10)
        Me.PWM3.Controls.Add(Me.lbl_R3)
        Me.PWM3.Controls.Add(Me.lbl_3F)
        Me.PWM3.Controls.Add(Me.Label13)
        Me.PWM3.Controls.Add(Me.Label14)
        Me.PWM3.Controls.Add(Me.lbl_PWM3)
        Me.PWM3.Location = New System.Drawing.Point(41, 136)
        Me.PWM3.Name = "PWM3"
        Me.PWM3.Size = New System.Drawing.Size(642, 50)
        Me.PWM3.TabIndex = 76
        '
        'ckbx_DC
        '
        Me.ckbx_DC.AutoSize = True
        Me.ckbx_DC.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_DC.Location = New System.Drawing.Point(99, 1)
        Me.ckbx_DC.Name = "ckbx_DC"
        Me.ckbx_DC.Size = New System.Drawing.Size(15, 14)
        Me.ckbx_DC.TabIndex = 60
        Me.ckbx_DC.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(55, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 12)
        Me.Label10.TabIndex = 59
        Me.Label10.Text = "Disable"
        '
        'lbl_R3
        '
        Me.lbl_R3.AutoSize = True
        Me.lbl_R3.BackColor = System.Drawing.Color.Transparent
        Me.lbl_R3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_R3.Location = New System.Drawing.Point(529, 14)
        Me.lbl_R3.Name = "lbl_R3"
        Me.lbl_R3.Size = New System.Drawing.Size(73, 12)
        Me.lbl_R3.TabIndex = 57
        Me.lbl_R3.Text = "TF = 47.45 us"
        '
        'lbl_3F
        '
        Me.lbl_3F.AutoSize = True
        Me.lbl_3F.BackColor = System.Drawing.Color.Transparent
        Me.lbl_3F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_3F.Location = New System.Drawing.Point(529, 29)
        Me.lbl_3F.Name = "lbl_3F"
        Me.lbl_3F.Size = New System.Drawing.Size(73, 12)
        Me.lbl_3F.TabIndex = 56
        Me.lbl_3F.Text = "TF = 47.45 us"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(57, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(18, 12)
        Me.Label13.TabIndex = 52
        Me.Label13.Text = "TF"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(57, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(19, 12)
        Me.Label14.TabIndex = 51
        Me.Label14.Text = "TR"
        '
        'lbl_PWM3
        '
        Me.lbl_PWM3.AutoSize = True
        Me.lbl_PWM3.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PWM3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PWM3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_PWM3.Location = New System.Drawing.Point(1, 18)
        Me.lbl_PWM3.Name = "lbl_PWM3"
        Me.lbl_PWM3.Size = New System.Drawing.Size(41, 13)
        Me.lbl_PWM3.TabIndex = 50
        Me.lbl_PWM3.Text = "OUTC"
        '
        'PWM2
        '
        Me.PWM2.BackColor = System.Drawing.Color.Transparent
        Me.PWM2.Controls.Add(Me.ckbx_DB)
        Me.PWM2.Controls.Add(Me.Label1)
        Me.PWM2.Controls.Add(Me.lbl_R2)
        Me.PWM2.Controls.Add(Me.lbl_2F)
        Me.PWM2.Controls.Add(Me.Label5)
        Me.PWM2.Controls.Add(Me.Label6)
        Me.PWM2.Controls.Add(Me.lbl_PWM2)
        Me.PWM2.Location = New System.Drawing.Point(41, 86)
        Me.PWM2.Name = "PWM2"
        Me.PWM2.Size = New System.Drawing.Size(642, 50)
        Me.PWM2.TabIndex = 75
        '
        'ckbx_DB
        '
        Me.ckbx_DB.AutoSize = True
        Me.ckbx_DB.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_DB.Location = New System.Drawing.Point(99, 1)
        Me.ckbx_DB.Name = "ckbx_DB"
        Me.ckbx_DB.Size = New System.Drawing.Size(15, 14)
        Me.ckbx_DB.TabIndex = 60
        Me.ckbx_DB.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(55, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 12)
        Me.Label1.TabIndex = 59
        Me.Label1.Text = "Disable"
        '
        'lbl_R2
        '
        Me.lbl_R2.AutoSize = True
        Me.lbl_R2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_R2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_R2.Location = New System.Drawing.Point(529, 14)
        Me.lbl_R2.Name = "lbl_R2"
        Me.lbl_R2.Size = New System.Drawing.Size(73, 12)
        Me.lbl_R2.TabIndex = 57
        Me.lbl_R2.Text = "TF = 47.45 us"
        '
        'lbl_2F
        '
        Me.lbl_2F.AutoSize = True
        Me.lbl_2F.BackColor = System.Drawing.Color.Transparent
        Me.lbl_2F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_2F.Location = New System.Drawing.Point(529, 29)
        Me.lbl_2F.Name = "lbl_2F"
        Me.lbl_2F.Size = New System.Drawing.Size(73, 12)
        Me.lbl_2F.TabIndex = 56
        Me.lbl_2F.Text = "TF = 47.45 us"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(57, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 12)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "TF"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(57, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 12)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "TR"
        '
        'lbl_PWM2
        '
        Me.lbl_PWM2.AutoSize = True
        Me.lbl_PWM2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PWM2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PWM2.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_PWM2.Location = New System.Drawing.Point(1, 18)
        Me.lbl_PWM2.Name = "lbl_PWM2"
        Me.lbl_PWM2.Size = New System.Drawing.Size(41, 13)
        Me.lbl_PWM2.TabIndex = 50
        Me.lbl_PWM2.Text = "OUTB"
        '
        'PWM1
        '
        Me.PWM1.BackColor = System.Drawing.Color.Transparent
        Me.PWM1.Controls.Add(Me.ckbx_DA)
        Me.PWM1.Controls.Add(Me.Label2)
        Me.PWM1.Controls.Add(Me.lbl_R1)
        Me.PWM1.Controls.Add(Me.lbl_1F)
        Me.PWM1.Controls.Add(Me.Label9)
        Me.PWM1.Controls.Add(Me.Label8)
        Me.PWM1.Controls.Add(Me.lbl_PWM1)
        Me.PWM1.Location = New System.Drawing.Point(41, 36)
        Me.PWM1.Name = "PWM1"
        Me.PWM1.Size = New System.Drawing.Size(642, 50)
        Me.PWM1.TabIndex = 74
        '
        'ckbx_DA
        '
        Me.ckbx_DA.AutoSize = True
        Me.ckbx_DA.BackColor = System.Drawing.Color.Transparent
        Me.ckbx_DA.Location = New System.Drawing.Point(99, 1)
        Me.ckbx_DA.Name = "ckbx_DA"
        Me.ckbx_DA.Size = New System.Drawing.Size(15, 14)
        Me.ckbx_DA.TabIndex = 60
        Me.ckbx_DA.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(55, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 12)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "Disable"
        '
        'lbl_R1
        '
        Me.lbl_R1.AutoSize = True
        Me.lbl_R1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_R1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_R1.Location = New System.Drawing.Point(529, 14)
        Me.lbl_R1.Name = "lbl_R1"
        Me.lbl_R1.Size = New System.Drawing.Size(73, 12)
        Me.lbl_R1.TabIndex = 57
        Me.lbl_R1.Text = "TF = 47.45 us"
        '
        'lbl_1F
        '
        Me.lbl_1F.AutoSize = True
        Me.lbl_1F.BackColor = System.Drawing.Color.Transparent
        Me.lbl_1F.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_1F.Location = New System.Drawing.Point(529, 29)
        Me.lbl_1F.Name = "lbl_1F"
        Me.lbl_1F.Size = New System.Drawing.Size(73, 12)
        Me.lbl_1F.TabIndex = 56
        Me.lbl_1F.Text = "TF = 47.45 us"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(57, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(18, 12)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "TF"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(57, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 12)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "TR"
        '
        'lbl_PWM1
        '
        Me.lbl_PWM1.AutoSize = True
        Me.lbl_PWM1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PWM1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PWM1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lbl_PWM1.Location = New System.Drawing.Point(1, 18)
        Me.lbl_PWM1.Name = "lbl_PWM1"
        Me.lbl_PWM1.Size = New System.Drawing.Size(42, 13)
        Me.lbl_PWM1.TabIndex = 50
        Me.lbl_PWM1.Text = "OUTA"
        '
        'ptbx_C
        '
        Me.ptbx_C.BackColor = System.Drawing.Color.White
        Me.ptbx_C.Image = CType(resources.GetObject("ptbx_C.Image"), System.Drawing.Image)
        Me.ptbx_C.Location = New System.Drawing.Point(28, 422)
        Me.ptbx_C.Name = "ptbx_C"
        Me.ptbx_C.Size = New System.Drawing.Size(660, 22)
        Me.ptbx_C.TabIndex = 83
        Me.ptbx_C.TabStop = False
        '
        'ptbx_B
        '
        Me.ptbx_B.BackColor = System.Drawing.Color.White
        Me.ptbx_B.Image = CType(resources.GetObject("ptbx_B.Image"), System.Drawing.Image)
        Me.ptbx_B.Location = New System.Drawing.Point(28, 249)
        Me.ptbx_B.Name = "ptbx_B"
        Me.ptbx_B.Size = New System.Drawing.Size(660, 22)
        Me.ptbx_B.TabIndex = 82
        Me.ptbx_B.TabStop = False
        '
        'ptbx_A
        '
        Me.ptbx_A.BackColor = System.Drawing.Color.White
        Me.ptbx_A.Image = CType(resources.GetObject("ptbx_A.Image"), System.Drawing.Image)
        Me.ptbx_A.Location = New System.Drawing.Point(28, 10)
        Me.ptbx_A.Name = "ptbx_A"
        Me.ptbx_A.Size = New System.Drawing.Size(660, 22)
        Me.ptbx_A.TabIndex = 81
        Me.ptbx_A.TabStop = False
        '
        'btn_Apply
        '
        Me.btn_Apply.BackColor = System.Drawing.Color.Transparent
        Me.btn_Apply.BackgroundImage = CType(resources.GetObject("btn_Apply.BackgroundImage"), System.Drawing.Image)
        Me.btn_Apply.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Apply.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Apply.FlatAppearance.BorderSize = 0
        Me.btn_Apply.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Apply.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Apply.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Apply.ForeColor = System.Drawing.Color.White
        Me.btn_Apply.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Apply.Location = New System.Drawing.Point(843, 466)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(116, 46)
        Me.btn_Apply.TabIndex = 87
        Me.btn_Apply.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Apply.UseVisualStyleBackColor = False
        '
        'btn_Reset
        '
        Me.btn_Reset.BackColor = System.Drawing.Color.Transparent
        Me.btn_Reset.BackgroundImage = CType(resources.GetObject("btn_Reset.BackgroundImage"), System.Drawing.Image)
        Me.btn_Reset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Reset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Reset.FlatAppearance.BorderSize = 0
        Me.btn_Reset.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Reset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Reset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Reset.ForeColor = System.Drawing.Color.White
        Me.btn_Reset.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Reset.Location = New System.Drawing.Point(718, 466)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(116, 46)
        Me.btn_Reset.TabIndex = 88
        Me.btn_Reset.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_Reset.UseVisualStyleBackColor = False
        '
        'btn_Close
        '
        Me.btn_Close.BackColor = System.Drawing.Color.Transparent
        Me.btn_Close.BackgroundImage = CType(resources.GetObject("btn_Close.BackgroundImage"), System.Drawing.Image)
        Me.btn_Close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Close.FlatAppearance.BorderSize = 0
        Me.btn_Close.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Close.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Close.ForeColor = System.Drawing.Color.White
        Me.btn_Close.Location = New System.Drawing.Point(952, 12)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(31, 31)
        Me.btn_Close.TabIndex = 86
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'lbl_ASF
        '
        Me.lbl_ASF.AutoSize = True
        Me.lbl_ASF.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ASF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_ASF.Location = New System.Drawing.Point(334, 503)
        Me.lbl_ASF.Name = "lbl_ASF"
        Me.lbl_ASF.Size = New System.Drawing.Size(54, 12)
        Me.lbl_ASF.TabIndex = 94
        Me.lbl_ASF.Text = "61.896 us"
        '
        'lbl_C0
        '
        Me.lbl_C0.AutoSize = True
        Me.lbl_C0.BackColor = System.Drawing.Color.Transparent
        Me.lbl_C0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_C0.Location = New System.Drawing.Point(150, 503)
        Me.lbl_C0.Name = "lbl_C0"
        Me.lbl_C0.Size = New System.Drawing.Size(11, 12)
        Me.lbl_C0.TabIndex = 93
        Me.lbl_C0.Text = "0"
        '
        'lbl_Bfreq
        '
        Me.lbl_Bfreq.AutoSize = True
        Me.lbl_Bfreq.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Bfreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_Bfreq.Location = New System.Drawing.Point(334, 407)
        Me.lbl_Bfreq.Name = "lbl_Bfreq"
        Me.lbl_Bfreq.Size = New System.Drawing.Size(54, 12)
        Me.lbl_Bfreq.TabIndex = 92
        Me.lbl_Bfreq.Text = "59.896 us"
        '
        'lbl_B0
        '
        Me.lbl_B0.AutoSize = True
        Me.lbl_B0.BackColor = System.Drawing.Color.Transparent
        Me.lbl_B0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_B0.Location = New System.Drawing.Point(150, 407)
        Me.lbl_B0.Name = "lbl_B0"
        Me.lbl_B0.Size = New System.Drawing.Size(11, 12)
        Me.lbl_B0.TabIndex = 91
        Me.lbl_B0.Text = "0"
        '
        'lbl_Afreq
        '
        Me.lbl_Afreq.AutoSize = True
        Me.lbl_Afreq.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Afreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_Afreq.Location = New System.Drawing.Point(334, 234)
        Me.lbl_Afreq.Name = "lbl_Afreq"
        Me.lbl_Afreq.Size = New System.Drawing.Size(54, 12)
        Me.lbl_Afreq.TabIndex = 90
        Me.lbl_Afreq.Text = "57.896 us"
        '
        'lbl_A0
        '
        Me.lbl_A0.AutoSize = True
        Me.lbl_A0.BackColor = System.Drawing.Color.Transparent
        Me.lbl_A0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lbl_A0.Location = New System.Drawing.Point(150, 234)
        Me.lbl_A0.Name = "lbl_A0"
        Me.lbl_A0.Size = New System.Drawing.Size(11, 12)
        Me.lbl_A0.TabIndex = 89
        Me.lbl_A0.Text = "0"
        '
        'GroupBox18
        '
        Me.GroupBox18.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox18.Controls.Add(Me.cmb_MNFreq)
        Me.GroupBox18.Controls.Add(Me.Label3)
        Me.GroupBox18.Controls.Add(Me.cmb_AuxFreq)
        Me.GroupBox18.Controls.Add(Me.Label107)
        Me.GroupBox18.Controls.Add(Me.cmb_MXFreq)
        Me.GroupBox18.Controls.Add(Me.Label108)
        Me.GroupBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.ForeColor = System.Drawing.Color.Black
        Me.GroupBox18.Location = New System.Drawing.Point(721, 135)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(244, 113)
        Me.GroupBox18.TabIndex = 95
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Frequency Settings"
        '
        'cmb_MNFreq
        '
        Me.cmb_MNFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_MNFreq.FormattingEnabled = True
        Me.cmb_MNFreq.Location = New System.Drawing.Point(121, 52)
        Me.cmb_MNFreq.Name = "cmb_MNFreq"
        Me.cmb_MNFreq.Size = New System.Drawing.Size(110, 21)
        Me.cmb_MNFreq.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Min Frequency (KHz)"
        '
        'cmb_AuxFreq
        '
        Me.cmb_AuxFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_AuxFreq.FormattingEnabled = True
        Me.cmb_AuxFreq.Location = New System.Drawing.Point(121, 79)
        Me.cmb_AuxFreq.Name = "cmb_AuxFreq"
        Me.cmb_AuxFreq.Size = New System.Drawing.Size(110, 21)
        Me.cmb_AuxFreq.TabIndex = 5
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(4, 83)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(111, 13)
        Me.Label107.TabIndex = 4
        Me.Label107.Text = "AUX Frequency (KHz)"
        '
        'cmb_MXFreq
        '
        Me.cmb_MXFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_MXFreq.FormattingEnabled = True
        Me.cmb_MXFreq.Location = New System.Drawing.Point(121, 24)
        Me.cmb_MXFreq.Name = "cmb_MXFreq"
        Me.cmb_MXFreq.Size = New System.Drawing.Size(110, 21)
        Me.cmb_MXFreq.TabIndex = 3
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(4, 28)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(109, 13)
        Me.Label108.TabIndex = 2
        Me.Label108.Text = "Max Frequency (KHz)"
        '
        'GroupBox17
        '
        Me.GroupBox17.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox17.Controls.Add(Me.ckbx_BMSS)
        Me.GroupBox17.Controls.Add(Me.cmb_BM)
        Me.GroupBox17.Controls.Add(Me.Label105)
        Me.GroupBox17.Controls.Add(Me.ckbx_BM)
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.ForeColor = System.Drawing.Color.Black
        Me.GroupBox17.Location = New System.Drawing.Point(721, 257)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(244, 100)
        Me.GroupBox17.TabIndex = 96
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Burst Mode Settings"
        '
        'ckbx_BMSS
        '
        Me.ckbx_BMSS.AutoSize = True
        Me.ckbx_BMSS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbx_BMSS.Location = New System.Drawing.Point(136, 23)
        Me.ckbx_BMSS.Name = "ckbx_BMSS"
        Me.ckbx_BMSS.Size = New System.Drawing.Size(104, 17)
        Me.ckbx_BMSS.TabIndex = 4
        Me.ckbx_BMSS.Text = "During Soft-Start"
        Me.ckbx_BMSS.UseVisualStyleBackColor = True
        '
        'cmb_BM
        '
        Me.cmb_BM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_BM.FormattingEnabled = True
        Me.cmb_BM.Location = New System.Drawing.Point(11, 70)
        Me.cmb_BM.Name = "cmb_BM"
        Me.cmb_BM.Size = New System.Drawing.Size(124, 21)
        Me.cmb_BM.TabIndex = 3
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(8, 52)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(177, 13)
        Me.Label105.TabIndex = 2
        Me.Label105.Text = "Threshold to enter burst mode (KHz)"
        '
        'ckbx_BM
        '
        Me.ckbx_BM.AutoSize = True
        Me.ckbx_BM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbx_BM.Location = New System.Drawing.Point(11, 23)
        Me.ckbx_BM.Name = "ckbx_BM"
        Me.ckbx_BM.Size = New System.Drawing.Size(116, 17)
        Me.ckbx_BM.TabIndex = 0
        Me.ckbx_BM.Text = "Enable Burst Mode"
        Me.ckbx_BM.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox16.Controls.Add(Me.rdbtn_ADI)
        Me.GroupBox16.Controls.Add(Me.rdbtn_Device)
        Me.GroupBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.ForeColor = System.Drawing.Color.Black
        Me.GroupBox16.Location = New System.Drawing.Point(721, 65)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(244, 61)
        Me.GroupBox16.TabIndex = 98
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "PWM Settings"
        '
        'rdbtn_ADI
        '
        Me.rdbtn_ADI.AutoSize = True
        Me.rdbtn_ADI.Enabled = False
        Me.rdbtn_ADI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbtn_ADI.Location = New System.Drawing.Point(10, 37)
        Me.rdbtn_ADI.Name = "rdbtn_ADI"
        Me.rdbtn_ADI.Size = New System.Drawing.Size(230, 17)
        Me.rdbtn_ADI.TabIndex = 1
        Me.rdbtn_ADI.TabStop = True
        Me.rdbtn_ADI.Text = "Recommended settings for Resonant Mode"
        Me.rdbtn_ADI.UseVisualStyleBackColor = True
        '
        'rdbtn_Device
        '
        Me.rdbtn_Device.AutoSize = True
        Me.rdbtn_Device.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdbtn_Device.Location = New System.Drawing.Point(10, 19)
        Me.rdbtn_Device.Name = "rdbtn_Device"
        Me.rdbtn_Device.Size = New System.Drawing.Size(98, 17)
        Me.rdbtn_Device.TabIndex = 0
        Me.rdbtn_Device.TabStop = True
        Me.rdbtn_Device.Text = "Device settings"
        Me.rdbtn_Device.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox20.Controls.Add(Me.lbl_deltaT)
        Me.GroupBox20.Controls.Add(Me.cmb_DeltaT2)
        Me.GroupBox20.Controls.Add(Me.cmb_DeltaT1)
        Me.GroupBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.ForeColor = System.Drawing.Color.Black
        Me.GroupBox20.Location = New System.Drawing.Point(721, 368)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(244, 66)
        Me.GroupBox20.TabIndex = 99
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Calculate time between two edges"
        '
        'lbl_deltaT
        '
        Me.lbl_deltaT.AutoSize = True
        Me.lbl_deltaT.BackColor = System.Drawing.Color.Transparent
        Me.lbl_deltaT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_deltaT.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbl_deltaT.Location = New System.Drawing.Point(178, 32)
        Me.lbl_deltaT.Name = "lbl_deltaT"
        Me.lbl_deltaT.Size = New System.Drawing.Size(81, 15)
        Me.lbl_deltaT.TabIndex = 61
        Me.lbl_deltaT.Text = "TF = 47.45 us"
        '
        'cmb_DeltaT2
        '
        Me.cmb_DeltaT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_DeltaT2.FormattingEnabled = True
        Me.cmb_DeltaT2.Items.AddRange(New Object() {"OUTA - TR", "OUTA - TF", "OUTB - TR", "OUTB - TF", "OUTC - TR", "OUTC - TF", "OUTD - TR", "OUTD - TF", "SR1 - TR", "SR1 - TF", "SR2 - TR", "SR2 - TF", "AUX - TR", "AUX - TF"})
        Me.cmb_DeltaT2.Location = New System.Drawing.Point(93, 28)
        Me.cmb_DeltaT2.Name = "cmb_DeltaT2"
        Me.cmb_DeltaT2.Size = New System.Drawing.Size(80, 21)
        Me.cmb_DeltaT2.TabIndex = 4
        '
        'cmb_DeltaT1
        '
        Me.cmb_DeltaT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_DeltaT1.FormattingEnabled = True
        Me.cmb_DeltaT1.Items.AddRange(New Object() {"OUTA - TR", "OUTA - TF", "OUTB - TR", "OUTB - TF", "OUTC - TR", "OUTC - TF", "OUTD - TR", "OUTD - TF", "SR1 - TR", "SR1 - TF", "SR2 - TR", "SR2 - TF", "AUX - TR", "AUX - TF"})
        Me.cmb_DeltaT1.Location = New System.Drawing.Point(10, 28)
        Me.cmb_DeltaT1.Name = "cmb_DeltaT1"
        Me.cmb_DeltaT1.Size = New System.Drawing.Size(80, 21)
        Me.cmb_DeltaT1.TabIndex = 3
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(165, 273)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(406, 35)
        Me.PictureBox1.TabIndex = 100
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Coral
        Me.Label4.Location = New System.Drawing.Point(42, 284)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 101
        Me.Label4.Text = "ACSNS"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(87, 284)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 12)
        Me.Label7.TabIndex = 102
        Me.Label7.Text = "Reference Wave"
        '
        'frm_PWM_Res
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox20)
        Me.Controls.Add(Me.GroupBox16)
        Me.Controls.Add(Me.GroupBox17)
        Me.Controls.Add(Me.GroupBox18)
        Me.Controls.Add(Me.lbl_ASF)
        Me.Controls.Add(Me.lbl_C0)
        Me.Controls.Add(Me.lbl_Bfreq)
        Me.Controls.Add(Me.lbl_B0)
        Me.Controls.Add(Me.lbl_Afreq)
        Me.Controls.Add(Me.lbl_A0)
        Me.Controls.Add(Me.btn_Apply)
        Me.Controls.Add(Me.btn_Reset)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.ptbx_C)
        Me.Controls.Add(Me.ptbx_B)
        Me.Controls.Add(Me.ptbx_A)
        Me.Controls.Add(Me.PWM7)
        Me.Controls.Add(Me.PWM6)
        Me.Controls.Add(Me.PWM5)
        Me.Controls.Add(Me.PWM4)
        Me.Controls.Add(Me.PWM3)
        Me.Controls.Add(Me.PWM2)
        Me.Controls.Add(Me.PWM1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_PWM_Res"
        Me.Text = "frm_PWM_Res"
        Me.PWM7.ResumeLayout(False)
        Me.PWM7.PerformLayout()
        Me.PWM6.ResumeLayout(False)
        Me.PWM6.PerformLayout()
        Me.PWM5.ResumeLayout(False)
        Me.PWM5.PerformLayout()
        Me.PWM4.ResumeLayout(False)
        Me.PWM4.PerformLayout()
        Me.PWM3.ResumeLayout(False)
        Me.PWM3.PerformLayout()
        Me.PWM2.ResumeLayout(False)
        Me.PWM2.PerformLayout()
        Me.PWM1.ResumeLayout(False)
        Me.PWM1.PerformLayout()
        CType(Me.ptbx_C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ptbx_B, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ptbx_A, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PWM7 As System.Windows.Forms.Panel
    Friend WithEvents ckbx_DAux As System.Windows.Forms.CheckBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lbl_R7 As System.Windows.Forms.Label
    Friend WithEvents lbl_7F As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lbl_PWM7 As System.Windows.Forms.Label
    Friend WithEvents PWM6 As System.Windows.Forms.Panel
    Friend WithEvents ckbx_D2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lbl_R6 As System.Windows.Forms.Label
    Friend WithEvents lbl_6F As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents lbl_PWM6 As System.Windows.Forms.Label
    Friend WithEvents PWM5 As System.Windows.Forms.Panel
    Friend WithEvents ckbx_D1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lbl_R5 As System.Windows.Forms.Label
    Friend WithEvents lbl_5F As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lbl_PWM5 As System.Windows.Forms.Label
    Friend WithEvents PWM4 As System.Windows.Forms.Panel
    Friend WithEvents ckbx_DD As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lbl_R4 As System.Windows.Forms.Label
    Friend WithEvents lbl_4F As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lbl_PWM4 As System.Windows.Forms.Label
    Friend WithEvents PWM3 As System.Windows.Forms.Panel
    Friend WithEvents ckbx_DC As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbl_R3 As System.Windows.Forms.Label
    Friend WithEvents lbl_3F As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lbl_PWM3 As System.Windows.Forms.Label
    Friend WithEvents PWM2 As System.Windows.Forms.Panel
    Friend WithEvents ckbx_DB As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_R2 As System.Windows.Forms.Label
    Friend WithEvents lbl_2F As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_PWM2 As System.Windows.Forms.Label
    Friend WithEvents PWM1 As System.Windows.Forms.Panel
    Friend WithEvents ckbx_DA As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl_R1 As System.Windows.Forms.Label
    Friend WithEvents lbl_1F As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl_PWM1 As System.Windows.Forms.Label
    Friend WithEvents ptbx_C As System.Windows.Forms.PictureBox
    Friend WithEvents ptbx_B As System.Windows.Forms.PictureBox
    Friend WithEvents ptbx_A As System.Windows.Forms.PictureBox
    Friend WithEvents btn_Apply As System.Windows.Forms.Button
    Friend WithEvents btn_Reset As System.Windows.Forms.Button
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents lbl_ASF As System.Windows.Forms.Label
    Friend WithEvents lbl_C0 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bfreq As System.Windows.Forms.Label
    Friend WithEvents lbl_B0 As System.Windows.Forms.Label
    Friend WithEvents lbl_Afreq As System.Windows.Forms.Label
    Friend WithEvents lbl_A0 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_MNFreq As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb_AuxFreq As System.Windows.Forms.ComboBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents cmb_MXFreq As System.Windows.Forms.ComboBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_BM As System.Windows.Forms.ComboBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents ckbx_BM As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents rdbtn_ADI As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtn_Device As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_deltaT As System.Windows.Forms.Label
    Friend WithEvents cmb_DeltaT2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_DeltaT1 As System.Windows.Forms.ComboBox
    Friend WithEvents ckbx_BMSS As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class

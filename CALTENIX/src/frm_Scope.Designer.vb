<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Scope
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Scope))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Exit_button1 = New BELNEVIO.exit_button()
        Me.cmb_Ch1 = New System.Windows.Forms.ComboBox()
        Me.cmb_Ch2 = New System.Windows.Forms.ComboBox()
        Me.cmb_Ch3 = New System.Windows.Forms.ComboBox()
        Me.cmb_Ch4 = New System.Windows.Forms.ComboBox()
        Me.cmb_Ch5 = New System.Windows.Forms.ComboBox()
        Me.btn_Start = New System.Windows.Forms.Button()
        Me.pic_Scope = New System.Windows.Forms.PictureBox()
        CType(Me.pic_Scope, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 250
        '
        'Timer2
        '
        Me.Timer2.Interval = 250
        '
        'Exit_button1
        '
        Me.Exit_button1.BackColor = System.Drawing.Color.Transparent
        Me.Exit_button1.FlatAppearance.BorderSize = 0
        Me.Exit_button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Exit_button1.ForeColor = System.Drawing.Color.Black
        Me.Exit_button1.Location = New System.Drawing.Point(963, 15)
        Me.Exit_button1.Name = "Exit_button1"
        Me.Exit_button1.Size = New System.Drawing.Size(25, 25)
        Me.Exit_button1.TabIndex = 7
        Me.Exit_button1.Text = "X"
        Me.Exit_button1.UseVisualStyleBackColor = False
        '
        'cmb_Ch1
        '
        Me.cmb_Ch1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Ch1.ForeColor = System.Drawing.Color.Red
        Me.cmb_Ch1.Location = New System.Drawing.Point(20, 15)
        Me.cmb_Ch1.Name = "cmb_Ch1"
        Me.cmb_Ch1.Size = New System.Drawing.Size(160, 21)
        Me.cmb_Ch1.TabIndex = 0
        '
        'cmb_Ch2
        '
        Me.cmb_Ch2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Ch2.ForeColor = System.Drawing.Color.Blue
        Me.cmb_Ch2.Location = New System.Drawing.Point(185, 15)
        Me.cmb_Ch2.Name = "cmb_Ch2"
        Me.cmb_Ch2.Size = New System.Drawing.Size(160, 21)
        Me.cmb_Ch2.TabIndex = 1
        '
        'cmb_Ch3
        '
        Me.cmb_Ch3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Ch3.ForeColor = System.Drawing.Color.Green
        Me.cmb_Ch3.Location = New System.Drawing.Point(350, 15)
        Me.cmb_Ch3.Name = "cmb_Ch3"
        Me.cmb_Ch3.Size = New System.Drawing.Size(160, 21)
        Me.cmb_Ch3.TabIndex = 2
        '
        'cmb_Ch4
        '
        Me.cmb_Ch4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Ch4.ForeColor = System.Drawing.Color.DarkOrange
        Me.cmb_Ch4.Location = New System.Drawing.Point(515, 15)
        Me.cmb_Ch4.Name = "cmb_Ch4"
        Me.cmb_Ch4.Size = New System.Drawing.Size(160, 21)
        Me.cmb_Ch4.TabIndex = 3
        '
        'cmb_Ch5
        '
        Me.cmb_Ch5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Ch5.ForeColor = System.Drawing.Color.Magenta
        Me.cmb_Ch5.Location = New System.Drawing.Point(680, 15)
        Me.cmb_Ch5.Name = "cmb_Ch5"
        Me.cmb_Ch5.Size = New System.Drawing.Size(160, 21)
        Me.cmb_Ch5.TabIndex = 4
        '
        'btn_Start
        '
        Me.btn_Start.Location = New System.Drawing.Point(850, 14)
        Me.btn_Start.Name = "btn_Start"
        Me.btn_Start.Size = New System.Drawing.Size(90, 23)
        Me.btn_Start.TabIndex = 5
        Me.btn_Start.Text = "Start"
        '
        'pic_Scope
        '
        Me.pic_Scope.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Scope.Location = New System.Drawing.Point(20, 50)
        Me.pic_Scope.Name = "pic_Scope"
        Me.pic_Scope.Size = New System.Drawing.Size(960, 460)
        Me.pic_Scope.TabIndex = 6
        Me.pic_Scope.TabStop = False
        '
        'frm_Scope
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.Exit_button1)
        Me.Controls.Add(Me.cmb_Ch1)
        Me.Controls.Add(Me.cmb_Ch2)
        Me.Controls.Add(Me.cmb_Ch3)
        Me.Controls.Add(Me.cmb_Ch4)
        Me.Controls.Add(Me.cmb_Ch5)
        Me.Controls.Add(Me.btn_Start)
        Me.Controls.Add(Me.pic_Scope)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Scope"
        Me.Text = "frm_Scope"
        CType(Me.pic_Scope, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Exit_button1 As BELNEVIO.exit_button
    Friend WithEvents cmb_Ch1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Ch2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Ch3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Ch4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Ch5 As System.Windows.Forms.ComboBox
    Friend WithEvents btn_Start As System.Windows.Forms.Button
    Friend WithEvents pic_Scope As System.Windows.Forms.PictureBox
End Class

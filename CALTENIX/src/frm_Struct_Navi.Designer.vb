<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Struct_Navi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Struct_Navi))
        Me.lbl_Dev = New System.Windows.Forms.Label()
        Me.lbl_WinName = New System.Windows.Forms.Label()
        Me.lbl_setup = New System.Windows.Forms.Label()
        Me.lbl_regaccess = New System.Windows.Forms.Label()
        Me.lbl_monitor = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_Dev
        '
        Me.lbl_Dev.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Dev.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Dev.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Dev.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_Dev.Location = New System.Drawing.Point(60, 11)
        Me.lbl_Dev.MaximumSize = New System.Drawing.Size(100, 13)
        Me.lbl_Dev.Name = "lbl_Dev"
        Me.lbl_Dev.Size = New System.Drawing.Size(100, 13)
        Me.lbl_Dev.TabIndex = 1
        Me.lbl_Dev.Text = ".. 888 - 50h : "
        Me.lbl_Dev.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_WinName
        '
        Me.lbl_WinName.AutoSize = True
        Me.lbl_WinName.BackColor = System.Drawing.Color.Transparent
        Me.lbl_WinName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_WinName.ForeColor = System.Drawing.Color.White
        Me.lbl_WinName.Location = New System.Drawing.Point(153, 11)
        Me.lbl_WinName.Name = "lbl_WinName"
        Me.lbl_WinName.Size = New System.Drawing.Size(111, 14)
        Me.lbl_WinName.TabIndex = 2
        Me.lbl_WinName.Text = "Register Access"
        '
        'lbl_setup
        '
        Me.lbl_setup.AutoSize = True
        Me.lbl_setup.BackColor = System.Drawing.Color.Transparent
        Me.lbl_setup.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_setup.ForeColor = System.Drawing.Color.White
        Me.lbl_setup.Location = New System.Drawing.Point(448, 11)
        Me.lbl_setup.Name = "lbl_setup"
        Me.lbl_setup.Size = New System.Drawing.Size(44, 14)
        Me.lbl_setup.TabIndex = 3
        Me.lbl_setup.Text = "Setup"
        '
        'lbl_regaccess
        '
        Me.lbl_regaccess.AutoSize = True
        Me.lbl_regaccess.BackColor = System.Drawing.Color.Transparent
        Me.lbl_regaccess.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_regaccess.ForeColor = System.Drawing.Color.White
        Me.lbl_regaccess.Location = New System.Drawing.Point(842, 11)
        Me.lbl_regaccess.Name = "lbl_regaccess"
        Me.lbl_regaccess.Size = New System.Drawing.Size(105, 14)
        Me.lbl_regaccess.TabIndex = 5
        Me.lbl_regaccess.Text = "Register Access"
        '
        'lbl_monitor
        '
        Me.lbl_monitor.AutoSize = True
        Me.lbl_monitor.BackColor = System.Drawing.Color.Transparent
        Me.lbl_monitor.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_monitor.ForeColor = System.Drawing.Color.White
        Me.lbl_monitor.Location = New System.Drawing.Point(640, 11)
        Me.lbl_monitor.Name = "lbl_monitor"
        Me.lbl_monitor.Size = New System.Drawing.Size(54, 14)
        Me.lbl_monitor.TabIndex = 6
        Me.lbl_monitor.Text = "Monitor"
        '
        'frm_Struct_Navi
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1000, 35)
        Me.Controls.Add(Me.lbl_monitor)
        Me.Controls.Add(Me.lbl_regaccess)
        Me.Controls.Add(Me.lbl_setup)
        Me.Controls.Add(Me.lbl_WinName)
        Me.Controls.Add(Me.lbl_Dev)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Struct_Navi"
        Me.Text = "frm_Struct_Navi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Dev As System.Windows.Forms.Label
    Friend WithEvents lbl_WinName As System.Windows.Forms.Label
    Friend WithEvents lbl_setup As System.Windows.Forms.Label
    Friend WithEvents lbl_regaccess As System.Windows.Forms.Label
    Friend WithEvents lbl_monitor As System.Windows.Forms.Label
End Class

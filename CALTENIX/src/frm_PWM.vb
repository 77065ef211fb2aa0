Imports BELNEVIO, CALTENIX.md_Declarations, CALTENIX.md_GUI_Enviornment

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_PWM
    Inherits System.Windows.Forms.Form

#Region "Variables"
    ''' <summary>
    ''' Cleared in the one-time block of the Activated handler; nothing else in this class reads or
    ''' sets it.
    ''' </summary>
    Dim Variable_Change As Boolean  'indicates values on the form have been changed by user and have not yet been applied
    Dim first As Boolean            'used to initialize button colors on the first load
#End Region

    ''' <summary>
    ''' InitializeComponent builds and lays out every child control; assigning the WithEvents fields
    ''' there is also what attaches any Handles clauses to those controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing components throws.
        Try
            ' When disposing is False, as during finalization, only the base class cleanup runs.
            ' InitializeComponent never assigns components, so this check keeps the call from
            ' failing on Nothing.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_PWM))
        Me.General_PWM = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Waveform_copy1 = New BELNEVIO.waveform_copy()
        Me.Exit_button1 = New BELNEVIO.exit_button()
        Me.Apply = New BELNEVIO.button1055()
        Me.Reset = New BELNEVIO.button1055()
        Me.Waveform_block1 = New BELNEVIO.waveform_block()
        Me.Waveform_settings1 = New BELNEVIO.waveform_settings()
        Me.Modulation_settings1 = New BELNEVIO.modulation_settings()
        Me.Modulation_Block1 = New BELNEVIO.Modulation_Block()
        Me.VsB_Block1 = New BELNEVIO.VSB_Block()
        Me.Pwm_general1 = New BELNEVIO.pwm_general()
        Me.SuspendLayout()
        '
        'General_PWM
        '
        Me.General_PWM.BackColor = System.Drawing.Color.LightGray
        Me.General_PWM.FlatAppearance.BorderSize = 0
        Me.General_PWM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.General_PWM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.General_PWM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.General_PWM.Font = New System.Drawing.Font("Microsoft Tai Le", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.General_PWM.Location = New System.Drawing.Point(3, 3)
        Me.General_PWM.Name = "General_PWM"
        Me.General_PWM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.General_PWM.Size = New System.Drawing.Size(160, 23)
        Me.General_PWM.TabIndex = 88
        Me.General_PWM.Text = "General Settings"
        Me.General_PWM.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.LightGray
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Tai Le", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(167, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(160, 23)
        Me.Button2.TabIndex = 91
        Me.Button2.Text = "Modulating Edges"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.LightGray
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Tai Le", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(331, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button3.Size = New System.Drawing.Size(160, 23)
        Me.Button3.TabIndex = 93
        Me.Button3.Text = "Volt Second Balance"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.LightGray
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Tai Le", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(495, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Button1.Size = New System.Drawing.Size(160, 23)
        Me.Button1.TabIndex = 98
        Me.Button1.Text = "Set Edges"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Waveform_copy1
        '
        Me.Waveform_copy1.BackColor = System.Drawing.Color.Transparent
        Me.Waveform_copy1.Location = New System.Drawing.Point(678, 33)
        Me.Waveform_copy1.Name = "Waveform_copy1"
        Me.Waveform_copy1.Size = New System.Drawing.Size(320, 285)
        Me.Waveform_copy1.TabIndex = 99
        '
        'Exit_button1
        '
        Me.Exit_button1.BackColor = System.Drawing.Color.Transparent
        Me.Exit_button1.FlatAppearance.BorderSize = 0
        Me.Exit_button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Exit_button1.ForeColor = System.Drawing.Color.Black
        Me.Exit_button1.Location = New System.Drawing.Point(973, 2)
        Me.Exit_button1.Name = "Exit_button1"
        Me.Exit_button1.Size = New System.Drawing.Size(25, 25)
        Me.Exit_button1.TabIndex = 97
        Me.Exit_button1.Text = "X"
        Me.Exit_button1.UseVisualStyleBackColor = False
        '
        'Apply
        '
        Me.Apply.BackColor = System.Drawing.Color.Transparent
        Me.Apply.BackgroundImage = CType(resources.GetObject("Apply.BackgroundImage"), System.Drawing.Image)
        Me.Apply.Font = New System.Drawing.Font("Microsoft Tai Le", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Apply.ForeColor = System.Drawing.Color.White
        Me.Apply.Location = New System.Drawing.Point(297, 483)
        Me.Apply.Name = "Apply"
        Me.Apply.Size = New System.Drawing.Size(106, 26)
        Me.Apply.TabIndex = 96
        Me.Apply.Text = "Apply Settings"
        '
        'Reset
        '
        Me.Reset.BackColor = System.Drawing.Color.Transparent
        Me.Reset.BackgroundImage = CType(resources.GetObject("Reset.BackgroundImage"), System.Drawing.Image)
        Me.Reset.Font = New System.Drawing.Font("Microsoft Tai Le", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reset.ForeColor = System.Drawing.Color.White
        Me.Reset.Location = New System.Drawing.Point(169, 483)
        Me.Reset.Name = "Reset"
        Me.Reset.Size = New System.Drawing.Size(106, 26)
        Me.Reset.TabIndex = 95
        Me.Reset.Text = "Reset"
        '
        'Waveform_block1
        '
        Me.Waveform_block1.BackColor = System.Drawing.Color.White
        Me.Waveform_block1.Location = New System.Drawing.Point(10, 42)
        Me.Waveform_block1.Name = "Waveform_block1"
        Me.Waveform_block1.Size = New System.Drawing.Size(678, 360)
        Me.Waveform_block1.TabIndex = 86
        '
        'Waveform_settings1
        '
        Me.Waveform_settings1.BackColor = System.Drawing.Color.White
        Me.Waveform_settings1.Color = System.Drawing.Color.ForestGreen
        Me.Waveform_settings1.Location = New System.Drawing.Point(10, 408)
        Me.Waveform_settings1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Waveform_settings1.Name = "Waveform_settings1"
        Me.Waveform_settings1.Size = New System.Drawing.Size(670, 60)
        Me.Waveform_settings1.TabIndex = 87
        Me.Waveform_settings1.Title = "AUX"
        '
        'Modulation_settings1
        '
        Me.Modulation_settings1.BackColor = System.Drawing.Color.White
        Me.Modulation_settings1.Color = System.Drawing.Color.ForestGreen
        Me.Modulation_settings1.Location = New System.Drawing.Point(695, 400)
        Me.Modulation_settings1.Name = "Modulation_settings1"
        Me.Modulation_settings1.setTitle = "AUX"
        Me.Modulation_settings1.Size = New System.Drawing.Size(284, 69)
        Me.Modulation_settings1.TabIndex = 94
        '
        'Modulation_Block1
        '
        Me.Modulation_Block1.BackColor = System.Drawing.Color.Transparent
        Me.Modulation_Block1.Location = New System.Drawing.Point(678, 28)
        Me.Modulation_Block1.Name = "Modulation_Block1"
        Me.Modulation_Block1.Size = New System.Drawing.Size(320, 484)
        Me.Modulation_Block1.TabIndex = 90
        '
        'VsB_Block1
        '
        Me.VsB_Block1.BackColor = System.Drawing.Color.Transparent
        Me.VsB_Block1.Location = New System.Drawing.Point(678, 28)
        Me.VsB_Block1.Name = "VsB_Block1"
        Me.VsB_Block1.Size = New System.Drawing.Size(320, 484)
        Me.VsB_Block1.TabIndex = 92
        '
        'Pwm_general1
        '
        Me.Pwm_general1.BackColor = System.Drawing.Color.Transparent
        Me.Pwm_general1.Location = New System.Drawing.Point(678, 28)
        Me.Pwm_general1.Name = "Pwm_general1"
        Me.Pwm_general1.Size = New System.Drawing.Size(317, 489)
        Me.Pwm_general1.TabIndex = 89
        '
        'frm_PWM
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 535)
        Me.Controls.Add(Me.Waveform_copy1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Exit_button1)
        Me.Controls.Add(Me.Apply)
        Me.Controls.Add(Me.Reset)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.General_PWM)
        Me.Controls.Add(Me.Waveform_block1)
        Me.Controls.Add(Me.Waveform_settings1)
        Me.Controls.Add(Me.Modulation_settings1)
        Me.Controls.Add(Me.Modulation_Block1)
        Me.Controls.Add(Me.VsB_Block1)
        Me.Controls.Add(Me.Pwm_general1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_PWM"
        Me.Text = "frm_PWM"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Waveform_block1 As BELNEVIO.waveform_block
    Friend WithEvents Waveform_settings1 As BELNEVIO.waveform_settings
    ''' <summary>
    ''' The four tab buttons sit in one row at x = 3, 167, 331 and 495. Each is 160 wide with a
    ''' 4-pixel gap, so 3 + 160 + 4 = 167, and so on.
    ''' </summary>
    Friend WithEvents General_PWM As System.Windows.Forms.Button
    ''' <summary>
    ''' Pwm_general1, Modulation_Block1 and VsB_Block1 all sit at (678, 28) and overlap; a control
    ''' added later to Controls lies behind earlier ones.
    ''' </summary>
    Friend WithEvents Pwm_general1 As BELNEVIO.pwm_general
    Friend WithEvents Modulation_Block1 As BELNEVIO.Modulation_Block
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents VsB_Block1 As BELNEVIO.VSB_Block
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Modulation_settings1 As BELNEVIO.modulation_settings
    Friend WithEvents Reset As BELNEVIO.button1055
    Friend WithEvents Apply As BELNEVIO.button1055
    Friend WithEvents Exit_button1 As BELNEVIO.exit_button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Waveform_copy1 is added to Controls first, so it draws in front of the three panels at (678,
    ''' 28) that it overlaps.
    ''' </summary>
    Friend WithEvents Waveform_copy1 As BELNEVIO.waveform_copy

#Region "User Interface"


    ''' <summary>
    ''' Activated fires each time this form regains focus, not only on first show, so these steps
    ''' rerun on every switch back to it.
    ''' </summary>
    Private Sub frm_PWM_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Sets the title bar and Selected_ID so that all parameters are assigned to the correct controler
        Label_Refresh(Me.Text)   ' Labels the current GUI enviornment
        ' Name is "frm_PWM", set in InitializeComponent, so Selected_ID takes that value before
        ' Setup_Mod runs.
        Selected_ID = Name
        ' Keep Setup_Mod after the Selected_ID assignment, so it sees this form's name rather than
        ' a value left by code that ran earlier.
        Setup_Mod()
        ' first is cleared here, so this block runs at most once per form instance.
        If first = True Then
            first = False
            Me.Variable_Change = False
            Me.Apply.OriginalButtonColor = SystemColors.HotTrack 'Initialize button colors
        End If
    End Sub

#End Region

End Class

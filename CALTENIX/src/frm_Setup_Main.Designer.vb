<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Setup_Main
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
        Me.btn_frm_Setup_Main_exit = New BELNEVIO.exit_button()
        Me.rndpnl_Board = New BELNEVIO.rounded_panel()
        Me.brd_Topology = New BELNEVIO.board_topology()
        Me.rndpnl_Settings = New BELNEVIO.rounded_panel()
        Me.btn_VoltageSettings = New BELNEVIO.button1055()
        Me.btn_FilterSettings = New BELNEVIO.button1055()
        Me.btn_PWMSettings = New BELNEVIO.button1055()
        Me.btn_CS1Settings = New BELNEVIO.button1055()
        Me.btn_CS2Settings = New BELNEVIO.button1055()
        Me.btn_OrFETSettings = New BELNEVIO.button1055()
        Me.btn_ShareSettings = New BELNEVIO.button1055()
        Me.btn_FlagSettings = New BELNEVIO.button1055()
        Me.btn_GeneralSettings = New BELNEVIO.button1055()
        Me.btn_AdaptiveSettings = New BELNEVIO.button1055()
        Me.rndpnl_Board.SuspendLayout()
        Me.rndpnl_Settings.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_frm_Setup_Main_exit
        '
        Me.btn_frm_Setup_Main_exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_frm_Setup_Main_exit.FlatAppearance.BorderSize = 0
        Me.btn_frm_Setup_Main_exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_frm_Setup_Main_exit.ForeColor = System.Drawing.Color.Black
        Me.btn_frm_Setup_Main_exit.HoverBackColor = System.Drawing.Color.DarkRed
        Me.btn_frm_Setup_Main_exit.HoverTextColor = System.Drawing.Color.White
        Me.btn_frm_Setup_Main_exit.Location = New System.Drawing.Point(975, 0)
        Me.btn_frm_Setup_Main_exit.Name = "btn_frm_Setup_Main_exit"
        Me.btn_frm_Setup_Main_exit.OriginalBackColor = System.Drawing.Color.Transparent
        Me.btn_frm_Setup_Main_exit.OriginalTextColor = System.Drawing.Color.Black
        Me.btn_frm_Setup_Main_exit.Size = New System.Drawing.Size(25, 25)
        Me.btn_frm_Setup_Main_exit.TabIndex = 0
        Me.btn_frm_Setup_Main_exit.Text = "X"
        Me.btn_frm_Setup_Main_exit.UseVisualStyleBackColor = False
        '
        'rndpnl_Board
        '
        Me.rndpnl_Board.BackColor = System.Drawing.Color.White
        Me.rndpnl_Board.Color = System.Drawing.Color.LightGray
        Me.rndpnl_Board.Controls.Add(Me.brd_Topology)
        Me.rndpnl_Board.EdgeSize = 20
        Me.rndpnl_Board.Location = New System.Drawing.Point(20, 60)
        Me.rndpnl_Board.Name = "rndpnl_Board"
        Me.rndpnl_Board.OffsetX = 0.0R
        Me.rndpnl_Board.OffsetY = 0.0R
        Me.rndpnl_Board.Size = New System.Drawing.Size(645, 330)
        Me.rndpnl_Board.TabIndex = 1
        '
        'brd_Topology
        '
        Me.brd_Topology.BackColor = System.Drawing.Color.White
        Me.brd_Topology.HoverEnabled = True
        Me.brd_Topology.Location = New System.Drawing.Point(20, 20)
        Me.brd_Topology.Name = "brd_Topology"
        Me.brd_Topology.Size = New System.Drawing.Size(605, 290)
        Me.brd_Topology.TabIndex = 0
        '
        'rndpnl_Settings
        '
        Me.rndpnl_Settings.BackColor = System.Drawing.Color.White
        Me.rndpnl_Settings.Color = System.Drawing.Color.LightGray
        Me.rndpnl_Settings.Controls.Add(Me.btn_VoltageSettings)
        Me.rndpnl_Settings.Controls.Add(Me.btn_FilterSettings)
        Me.rndpnl_Settings.Controls.Add(Me.btn_PWMSettings)
        Me.rndpnl_Settings.Controls.Add(Me.btn_CS1Settings)
        Me.rndpnl_Settings.Controls.Add(Me.btn_CS2Settings)
        Me.rndpnl_Settings.Controls.Add(Me.btn_OrFETSettings)
        Me.rndpnl_Settings.Controls.Add(Me.btn_ShareSettings)
        Me.rndpnl_Settings.Controls.Add(Me.btn_FlagSettings)
        Me.rndpnl_Settings.Controls.Add(Me.btn_GeneralSettings)
        Me.rndpnl_Settings.Controls.Add(Me.btn_AdaptiveSettings)
        Me.rndpnl_Settings.EdgeSize = 20
        Me.rndpnl_Settings.Location = New System.Drawing.Point(680, 60)
        Me.rndpnl_Settings.Name = "rndpnl_Settings"
        Me.rndpnl_Settings.OffsetX = 0.0R
        Me.rndpnl_Settings.OffsetY = 0.0R
        Me.rndpnl_Settings.Size = New System.Drawing.Size(290, 420)
        Me.rndpnl_Settings.TabIndex = 2
        '
        'btn_VoltageSettings
        '
        Me.btn_VoltageSettings.BackColor = System.Drawing.Color.Transparent
        Me.btn_VoltageSettings.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_VoltageSettings.ForeColor = System.Drawing.Color.White
        Me.btn_VoltageSettings.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_VoltageSettings.Location = New System.Drawing.Point(25, 25)
        Me.btn_VoltageSettings.Name = "btn_VoltageSettings"
        Me.btn_VoltageSettings.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_VoltageSettings.Size = New System.Drawing.Size(110, 46)
        Me.btn_VoltageSettings.TabIndex = 0
        Me.btn_VoltageSettings.Text = "Voltage Settings"
        '
        'btn_FilterSettings
        '
        Me.btn_FilterSettings.BackColor = System.Drawing.Color.Transparent
        Me.btn_FilterSettings.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_FilterSettings.ForeColor = System.Drawing.Color.White
        Me.btn_FilterSettings.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_FilterSettings.Location = New System.Drawing.Point(155, 25)
        Me.btn_FilterSettings.Name = "btn_FilterSettings"
        Me.btn_FilterSettings.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_FilterSettings.Size = New System.Drawing.Size(110, 46)
        Me.btn_FilterSettings.TabIndex = 1
        Me.btn_FilterSettings.Text = "Filter Settings"
        '
        'btn_PWMSettings
        '
        Me.btn_PWMSettings.BackColor = System.Drawing.Color.Transparent
        Me.btn_PWMSettings.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_PWMSettings.ForeColor = System.Drawing.Color.White
        Me.btn_PWMSettings.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_PWMSettings.Location = New System.Drawing.Point(25, 103)
        Me.btn_PWMSettings.Name = "btn_PWMSettings"
        Me.btn_PWMSettings.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_PWMSettings.Size = New System.Drawing.Size(110, 46)
        Me.btn_PWMSettings.TabIndex = 2
        Me.btn_PWMSettings.Text = "PWM & SR Settings"
        '
        'btn_CS1Settings
        '
        Me.btn_CS1Settings.BackColor = System.Drawing.Color.Transparent
        Me.btn_CS1Settings.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_CS1Settings.ForeColor = System.Drawing.Color.White
        Me.btn_CS1Settings.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_CS1Settings.Location = New System.Drawing.Point(155, 103)
        Me.btn_CS1Settings.Name = "btn_CS1Settings"
        Me.btn_CS1Settings.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_CS1Settings.Size = New System.Drawing.Size(110, 46)
        Me.btn_CS1Settings.TabIndex = 3
        Me.btn_CS1Settings.Text = "CS1 Settings"
        '
        'btn_CS2Settings
        '
        Me.btn_CS2Settings.BackColor = System.Drawing.Color.Transparent
        Me.btn_CS2Settings.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_CS2Settings.ForeColor = System.Drawing.Color.White
        Me.btn_CS2Settings.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_CS2Settings.Location = New System.Drawing.Point(25, 181)
        Me.btn_CS2Settings.Name = "btn_CS2Settings"
        Me.btn_CS2Settings.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_CS2Settings.Size = New System.Drawing.Size(110, 46)
        Me.btn_CS2Settings.TabIndex = 4
        Me.btn_CS2Settings.Text = "CS2 Settings"
        '
        'btn_OrFETSettings
        '
        Me.btn_OrFETSettings.BackColor = System.Drawing.Color.Transparent
        Me.btn_OrFETSettings.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_OrFETSettings.ForeColor = System.Drawing.Color.White
        Me.btn_OrFETSettings.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_OrFETSettings.Location = New System.Drawing.Point(155, 181)
        Me.btn_OrFETSettings.Name = "btn_OrFETSettings"
        Me.btn_OrFETSettings.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_OrFETSettings.Size = New System.Drawing.Size(110, 46)
        Me.btn_OrFETSettings.TabIndex = 5
        Me.btn_OrFETSettings.Text = "OrFET Settings"
        '
        'btn_ShareSettings
        '
        Me.btn_ShareSettings.BackColor = System.Drawing.Color.Transparent
        Me.btn_ShareSettings.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_ShareSettings.ForeColor = System.Drawing.Color.White
        Me.btn_ShareSettings.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_ShareSettings.Location = New System.Drawing.Point(25, 259)
        Me.btn_ShareSettings.Name = "btn_ShareSettings"
        Me.btn_ShareSettings.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_ShareSettings.Size = New System.Drawing.Size(110, 46)
        Me.btn_ShareSettings.TabIndex = 6
        Me.btn_ShareSettings.Text = "Share Bus Settings"
        '
        'btn_FlagSettings
        '
        Me.btn_FlagSettings.BackColor = System.Drawing.Color.Transparent
        Me.btn_FlagSettings.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_FlagSettings.ForeColor = System.Drawing.Color.White
        Me.btn_FlagSettings.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_FlagSettings.Location = New System.Drawing.Point(155, 259)
        Me.btn_FlagSettings.Name = "btn_FlagSettings"
        Me.btn_FlagSettings.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_FlagSettings.Size = New System.Drawing.Size(110, 46)
        Me.btn_FlagSettings.TabIndex = 7
        Me.btn_FlagSettings.Text = "Flag Settings"
        '
        'btn_GeneralSettings
        '
        Me.btn_GeneralSettings.BackColor = System.Drawing.Color.Transparent
        Me.btn_GeneralSettings.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_GeneralSettings.ForeColor = System.Drawing.Color.White
        Me.btn_GeneralSettings.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_GeneralSettings.Location = New System.Drawing.Point(25, 337)
        Me.btn_GeneralSettings.Name = "btn_GeneralSettings"
        Me.btn_GeneralSettings.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_GeneralSettings.Size = New System.Drawing.Size(110, 46)
        Me.btn_GeneralSettings.TabIndex = 8
        Me.btn_GeneralSettings.Text = "General Settings"
        '
        'btn_AdaptiveSettings
        '
        Me.btn_AdaptiveSettings.BackColor = System.Drawing.Color.Transparent
        Me.btn_AdaptiveSettings.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_AdaptiveSettings.ForeColor = System.Drawing.Color.White
        Me.btn_AdaptiveSettings.HoverButtonColor = System.Drawing.Color.Gray
        Me.btn_AdaptiveSettings.Location = New System.Drawing.Point(155, 337)
        Me.btn_AdaptiveSettings.Name = "btn_AdaptiveSettings"
        Me.btn_AdaptiveSettings.OriginalButtonColor = System.Drawing.SystemColors.HotTrack
        Me.btn_AdaptiveSettings.Size = New System.Drawing.Size(110, 46)
        Me.btn_AdaptiveSettings.TabIndex = 9
        Me.btn_AdaptiveSettings.Text = "Adaptive Dead Time"
        '
        'frm_Setup_Main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.btn_frm_Setup_Main_exit)
        Me.Controls.Add(Me.rndpnl_Settings)
        Me.Controls.Add(Me.rndpnl_Board)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Setup_Main"
        Me.Text = "frm_Setup_Main"
        Me.rndpnl_Board.ResumeLayout(False)
        Me.rndpnl_Settings.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_frm_Setup_Main_exit As BELNEVIO.exit_button
    Friend WithEvents rndpnl_Board As BELNEVIO.rounded_panel
    Friend WithEvents brd_Topology As BELNEVIO.board_topology
    Friend WithEvents rndpnl_Settings As BELNEVIO.rounded_panel
    Friend WithEvents btn_VoltageSettings As BELNEVIO.button1055
    Friend WithEvents btn_FilterSettings As BELNEVIO.button1055
    Friend WithEvents btn_PWMSettings As BELNEVIO.button1055
    Friend WithEvents btn_CS1Settings As BELNEVIO.button1055
    Friend WithEvents btn_CS2Settings As BELNEVIO.button1055
    Friend WithEvents btn_OrFETSettings As BELNEVIO.button1055
    Friend WithEvents btn_ShareSettings As BELNEVIO.button1055
    Friend WithEvents btn_FlagSettings As BELNEVIO.button1055
    Friend WithEvents btn_GeneralSettings As BELNEVIO.button1055
    Friend WithEvents btn_AdaptiveSettings As BELNEVIO.button1055
End Class

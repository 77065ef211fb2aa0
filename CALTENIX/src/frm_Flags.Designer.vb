<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Flags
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

        Me.btn_frm_Flags_exit = New BELNEVIO.exit_button()
        Me.rndpnl_Flags = New BELNEVIO.rounded_panel()
        Me.bx_ACSNSFlagTimingAction = New BELNEVIO.box_clickable()
        Me.bx_PSRE = New BELNEVIO.Box()
        Me.multichbx_VDDVCORE = New BELNEVIO.multipleCheckboxes()
        Me.multichbx_FlagSD = New BELNEVIO.multipleCheckboxes()
        Me.multichbx_DisableF = New BELNEVIO.multipleCheckboxes()
        Me.rndpnl_Flags.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_frm_Flags_exit
        '
        Me.btn_frm_Flags_exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_frm_Flags_exit.FlatAppearance.BorderSize = 0
        Me.btn_frm_Flags_exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_frm_Flags_exit.ForeColor = System.Drawing.Color.Black
        Me.btn_frm_Flags_exit.HoverBackColor = System.Drawing.Color.DarkRed
        Me.btn_frm_Flags_exit.HoverTextColor = System.Drawing.Color.White
        Me.btn_frm_Flags_exit.Location = New System.Drawing.Point(975, 0)
        Me.btn_frm_Flags_exit.Name = "btn_frm_Flags_exit"
        Me.btn_frm_Flags_exit.OriginalBackColor = System.Drawing.Color.Transparent
        Me.btn_frm_Flags_exit.OriginalTextColor = System.Drawing.Color.Black
        Me.btn_frm_Flags_exit.Size = New System.Drawing.Size(25, 25)
        Me.btn_frm_Flags_exit.TabIndex = 0
        Me.btn_frm_Flags_exit.Text = "X"
        Me.btn_frm_Flags_exit.UseVisualStyleBackColor = False
        '
        'rndpnl_Flags
        '
        Me.rndpnl_Flags.BackColor = System.Drawing.Color.White
        Me.rndpnl_Flags.Color = System.Drawing.Color.LightGray
        Me.rndpnl_Flags.Controls.Add(Me.bx_ACSNSFlagTimingAction)
        Me.rndpnl_Flags.Controls.Add(Me.bx_PSRE)
        Me.rndpnl_Flags.Controls.Add(Me.multichbx_VDDVCORE)
        Me.rndpnl_Flags.Controls.Add(Me.multichbx_FlagSD)
        Me.rndpnl_Flags.Controls.Add(Me.multichbx_DisableF)
        Me.rndpnl_Flags.EdgeSize = 20
        Me.rndpnl_Flags.Location = New System.Drawing.Point(100, 100)
        Me.rndpnl_Flags.Name = "rndpnl_Flags"
        Me.rndpnl_Flags.OffsetX = 0.0R
        Me.rndpnl_Flags.OffsetY = 0.0R
        Me.rndpnl_Flags.Size = New System.Drawing.Size(800, 330)
        Me.rndpnl_Flags.TabIndex = 1
        '
        'bx_ACSNSFlagTimingAction
        '
        Me.bx_ACSNSFlagTimingAction.AutoSize = True
        Me.bx_ACSNSFlagTimingAction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_ACSNSFlagTimingAction.BackColor = System.Drawing.Color.Transparent
        Me.bx_ACSNSFlagTimingAction.Dropdowns = 0
        Me.bx_ACSNSFlagTimingAction.ForeColor = System.Drawing.Color.White
        Me.bx_ACSNSFlagTimingAction.Labels = 3
        Me.bx_ACSNSFlagTimingAction.Location = New System.Drawing.Point(40, 40)
        Me.bx_ACSNSFlagTimingAction.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_ACSNSFlagTimingAction.Name = "bx_ACSNSFlagTimingAction"
        Me.bx_ACSNSFlagTimingAction.setDropdowns = Nothing
        Me.bx_ACSNSFlagTimingAction.setPopupDropdowns = New String() {" After debounce, Immediately", "Action 0,Action 1,Action 2,Action 3,Action 4,Action 5,Action 6,Action 7"}
        Me.bx_ACSNSFlagTimingAction.setPopupTexts = New String() {"Timing", "Action"}
        Me.bx_ACSNSFlagTimingAction.setTexts = New String() {"ACSNS Flag", "Timing", "Action"}
        Me.bx_ACSNSFlagTimingAction.Size = New System.Drawing.Size(125, 64)
        Me.bx_ACSNSFlagTimingAction.TabIndex = 0
        '
        'bx_PSRE
        '
        Me.bx_PSRE.AutoSize = True
        Me.bx_PSRE.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_PSRE.BackColor = System.Drawing.Color.Transparent
        Me.bx_PSRE.Dropdowns = 1
        Me.bx_PSRE.ForeColor = System.Drawing.Color.White
        Me.bx_PSRE.Labels = 1
        Me.bx_PSRE.Location = New System.Drawing.Point(40, 160)
        Me.bx_PSRE.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_PSRE.Name = "bx_PSRE"
        Me.bx_PSRE.setDropdowns = New String() {"0,1,2,3"}
        Me.bx_PSRE.setTexts = New String() {"PSRE"}
        Me.bx_PSRE.Size = New System.Drawing.Size(100, 54)
        Me.bx_PSRE.TabIndex = 1
        '
        'multichbx_VDDVCORE
        '
        Me.multichbx_VDDVCORE.BackColor = System.Drawing.Color.Transparent
        Me.multichbx_VDDVCORE.Location = New System.Drawing.Point(240, 40)
        Me.multichbx_VDDVCORE.Name = "multichbx_VDDVCORE"
        Me.multichbx_VDDVCORE.setNumber = 3
        Me.multichbx_VDDVCORE.setTexts = New String() {"VDD/VCORE Flag 0x0E[5]", "VDD/VCORE Flag 0x0E[6]", "VDD/VCORE Flag 0x0E[7]"}
        Me.multichbx_VDDVCORE.TabIndex = 2
        '
        'multichbx_FlagSD
        '
        Me.multichbx_FlagSD.BackColor = System.Drawing.Color.Transparent
        Me.multichbx_FlagSD.Location = New System.Drawing.Point(240, 160)
        Me.multichbx_FlagSD.Name = "multichbx_FlagSD"
        Me.multichbx_FlagSD.setNumber = 1
        Me.multichbx_FlagSD.setTexts = New String() {"Flag Shutdown"}
        Me.multichbx_FlagSD.TabIndex = 3
        '
        'multichbx_DisableF
        '
        Me.multichbx_DisableF.BackColor = System.Drawing.Color.Transparent
        Me.multichbx_DisableF.Location = New System.Drawing.Point(520, 40)
        Me.multichbx_DisableF.Name = "multichbx_DisableF"
        Me.multichbx_DisableF.setNumber = 8
        Me.multichbx_DisableF.setTexts = New String() {"Disable F 0x0F[0]", "Disable F 0x0F[1]", "Disable F 0x0F[2]", "Disable F 0x0F[3]", "Disable F 0x0F[4]", "Disable F 0x0F[5]", "Disable F 0x0F[6]", "Blank SR During Soft Start"}
        Me.multichbx_DisableF.TabIndex = 4
        '
        'frm_Flags
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.btn_frm_Flags_exit)
        Me.Controls.Add(Me.rndpnl_Flags)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Flags"
        Me.Text = "frm_Flags"
        Me.rndpnl_Flags.ResumeLayout(False)
        Me.rndpnl_Flags.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_frm_Flags_exit As BELNEVIO.exit_button
    Friend WithEvents rndpnl_Flags As BELNEVIO.rounded_panel
    Friend WithEvents bx_ACSNSFlagTimingAction As BELNEVIO.box_clickable
    Friend WithEvents bx_PSRE As BELNEVIO.Box
    Friend WithEvents multichbx_VDDVCORE As BELNEVIO.multipleCheckboxes
    Friend WithEvents multichbx_FlagSD As BELNEVIO.multipleCheckboxes
    Friend WithEvents multichbx_DisableF As BELNEVIO.multipleCheckboxes
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Share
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

        Me.btn_frm_Share_exit = New BELNEVIO.exit_button()
        Me.rndpnl_Share = New BELNEVIO.rounded_panel()
        Me.bx_ShareSense = New BELNEVIO.Box()
        Me.bx_ShareType = New BELNEVIO.Box()
        Me.bx_ShareGain = New BELNEVIO.Box()
        Me.bx_ShareMSD = New BELNEVIO.Box()
        Me.bx_SharePS = New BELNEVIO.Box()
        Me.bx_ShareFlagTimingAction = New BELNEVIO.box_clickable()
        Me.rndpnl_Share.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_frm_Share_exit
        '
        Me.btn_frm_Share_exit.BackColor = System.Drawing.Color.Transparent
        Me.btn_frm_Share_exit.FlatAppearance.BorderSize = 0
        Me.btn_frm_Share_exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_frm_Share_exit.ForeColor = System.Drawing.Color.Black
        Me.btn_frm_Share_exit.HoverBackColor = System.Drawing.Color.DarkRed
        Me.btn_frm_Share_exit.HoverTextColor = System.Drawing.Color.White
        Me.btn_frm_Share_exit.Location = New System.Drawing.Point(975, 0)
        Me.btn_frm_Share_exit.Name = "btn_frm_Share_exit"
        Me.btn_frm_Share_exit.OriginalBackColor = System.Drawing.Color.Transparent
        Me.btn_frm_Share_exit.OriginalTextColor = System.Drawing.Color.Black
        Me.btn_frm_Share_exit.Size = New System.Drawing.Size(25, 25)
        Me.btn_frm_Share_exit.TabIndex = 0
        Me.btn_frm_Share_exit.Text = "X"
        Me.btn_frm_Share_exit.UseVisualStyleBackColor = False
        '
        'rndpnl_Share
        '
        Me.rndpnl_Share.BackColor = System.Drawing.Color.White
        Me.rndpnl_Share.Color = System.Drawing.Color.LightGray
        Me.rndpnl_Share.Controls.Add(Me.bx_ShareSense)
        Me.rndpnl_Share.Controls.Add(Me.bx_ShareType)
        Me.rndpnl_Share.Controls.Add(Me.bx_ShareGain)
        Me.rndpnl_Share.Controls.Add(Me.bx_ShareMSD)
        Me.rndpnl_Share.Controls.Add(Me.bx_SharePS)
        Me.rndpnl_Share.Controls.Add(Me.bx_ShareFlagTimingAction)
        Me.rndpnl_Share.EdgeSize = 20
        Me.rndpnl_Share.Location = New System.Drawing.Point(100, 100)
        Me.rndpnl_Share.Name = "rndpnl_Share"
        Me.rndpnl_Share.OffsetX = 0.0R
        Me.rndpnl_Share.OffsetY = 0.0R
        Me.rndpnl_Share.Size = New System.Drawing.Size(800, 330)
        Me.rndpnl_Share.TabIndex = 1
        '
        'bx_ShareSense
        '
        Me.bx_ShareSense.AutoSize = True
        Me.bx_ShareSense.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_ShareSense.BackColor = System.Drawing.Color.Transparent
        Me.bx_ShareSense.Dropdowns = 1
        Me.bx_ShareSense.ForeColor = System.Drawing.Color.White
        Me.bx_ShareSense.Labels = 1
        Me.bx_ShareSense.Location = New System.Drawing.Point(40, 40)
        Me.bx_ShareSense.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_ShareSense.Name = "bx_ShareSense"
        Me.bx_ShareSense.setDropdowns = New String() {"0,1"}
        Me.bx_ShareSense.setTexts = New String() {"Share Sense"}
        Me.bx_ShareSense.Size = New System.Drawing.Size(100, 54)
        Me.bx_ShareSense.TabIndex = 0
        '
        'bx_ShareType
        '
        Me.bx_ShareType.AutoSize = True
        Me.bx_ShareType.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_ShareType.BackColor = System.Drawing.Color.Transparent
        Me.bx_ShareType.Dropdowns = 1
        Me.bx_ShareType.ForeColor = System.Drawing.Color.White
        Me.bx_ShareType.Labels = 1
        Me.bx_ShareType.Location = New System.Drawing.Point(180, 40)
        Me.bx_ShareType.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_ShareType.Name = "bx_ShareType"
        Me.bx_ShareType.setDropdowns = New String() {"0,1"}
        Me.bx_ShareType.setTexts = New String() {"Share Type"}
        Me.bx_ShareType.Size = New System.Drawing.Size(100, 54)
        Me.bx_ShareType.TabIndex = 1
        '
        'bx_ShareGain
        '
        Me.bx_ShareGain.AutoSize = True
        Me.bx_ShareGain.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_ShareGain.BackColor = System.Drawing.Color.Transparent
        Me.bx_ShareGain.Dropdowns = 1
        Me.bx_ShareGain.ForeColor = System.Drawing.Color.White
        Me.bx_ShareGain.Labels = 1
        Me.bx_ShareGain.Location = New System.Drawing.Point(320, 40)
        Me.bx_ShareGain.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_ShareGain.Name = "bx_ShareGain"
        Me.bx_ShareGain.setDropdowns = New String() {"0,1,2,3,4,5,6,7"}
        Me.bx_ShareGain.setTexts = New String() {"Share Gain"}
        Me.bx_ShareGain.Size = New System.Drawing.Size(100, 54)
        Me.bx_ShareGain.TabIndex = 2
        '
        'bx_ShareMSD
        '
        Me.bx_ShareMSD.AutoSize = True
        Me.bx_ShareMSD.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_ShareMSD.BackColor = System.Drawing.Color.Transparent
        Me.bx_ShareMSD.Dropdowns = 1
        Me.bx_ShareMSD.ForeColor = System.Drawing.Color.White
        Me.bx_ShareMSD.Labels = 1
        Me.bx_ShareMSD.Location = New System.Drawing.Point(40, 160)
        Me.bx_ShareMSD.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_ShareMSD.Name = "bx_ShareMSD"
        Me.bx_ShareMSD.setDropdowns = New String() {"0,1,2,3,4,5,6,7,8,9,10,11,12,13,14,15"}
        Me.bx_ShareMSD.setTexts = New String() {"Master/Slave Delay"}
        Me.bx_ShareMSD.Size = New System.Drawing.Size(100, 54)
        Me.bx_ShareMSD.TabIndex = 3
        '
        'bx_SharePS
        '
        Me.bx_SharePS.AutoSize = True
        Me.bx_SharePS.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_SharePS.BackColor = System.Drawing.Color.Transparent
        Me.bx_SharePS.Dropdowns = 1
        Me.bx_SharePS.ForeColor = System.Drawing.Color.White
        Me.bx_SharePS.Labels = 1
        Me.bx_SharePS.Location = New System.Drawing.Point(180, 160)
        Me.bx_SharePS.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_SharePS.Name = "bx_SharePS"
        Me.bx_SharePS.setDropdowns = New String() {"0,1,2,3,4,5,6,7,8,9,10,11,12,13,14,15"}
        Me.bx_SharePS.setTexts = New String() {"Share Speed"}
        Me.bx_SharePS.Size = New System.Drawing.Size(100, 54)
        Me.bx_SharePS.TabIndex = 4
        '
        'bx_ShareFlagTimingAction
        '
        Me.bx_ShareFlagTimingAction.AutoSize = True
        Me.bx_ShareFlagTimingAction.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bx_ShareFlagTimingAction.BackColor = System.Drawing.Color.Transparent
        Me.bx_ShareFlagTimingAction.Dropdowns = 0
        Me.bx_ShareFlagTimingAction.ForeColor = System.Drawing.Color.White
        Me.bx_ShareFlagTimingAction.Labels = 3
        Me.bx_ShareFlagTimingAction.Location = New System.Drawing.Point(560, 100)
        Me.bx_ShareFlagTimingAction.Margin = New System.Windows.Forms.Padding(0)
        Me.bx_ShareFlagTimingAction.Name = "bx_ShareFlagTimingAction"
        Me.bx_ShareFlagTimingAction.setDropdowns = Nothing
        Me.bx_ShareFlagTimingAction.setPopupDropdowns = New String() {" After debounce, Immediately", "Action 0,Action 1,Action 2,Action 3,Action 4,Action 5,Action 6,Action 7"}
        Me.bx_ShareFlagTimingAction.setPopupTexts = New String() {"Timing", "Action"}
        Me.bx_ShareFlagTimingAction.setTexts = New String() {"Share Bus Flag", "Timing", "Action"}
        Me.bx_ShareFlagTimingAction.Size = New System.Drawing.Size(125, 64)
        Me.bx_ShareFlagTimingAction.TabIndex = 5
        '
        'frm_Share
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.btn_frm_Share_exit)
        Me.Controls.Add(Me.rndpnl_Share)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Share"
        Me.Text = "frm_Share"
        Me.rndpnl_Share.ResumeLayout(False)
        Me.rndpnl_Share.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_frm_Share_exit As BELNEVIO.exit_button
    Friend WithEvents rndpnl_Share As BELNEVIO.rounded_panel
    Friend WithEvents bx_ShareSense As BELNEVIO.Box
    Friend WithEvents bx_ShareType As BELNEVIO.Box
    Friend WithEvents bx_ShareGain As BELNEVIO.Box
    Friend WithEvents bx_ShareMSD As BELNEVIO.Box
    Friend WithEvents bx_SharePS As BELNEVIO.Box
    Friend WithEvents bx_ShareFlagTimingAction As BELNEVIO.box_clickable
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Devices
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
        Me.lbl_Scan = New System.Windows.Forms.Label()
        Me.tmr_Scan = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lbl_Scan
        '
        Me.lbl_Scan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_Scan.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Scan.ForeColor = System.Drawing.Color.White
        Me.lbl_Scan.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Scan.Name = "lbl_Scan"
        Me.lbl_Scan.Size = New System.Drawing.Size(300, 80)
        Me.lbl_Scan.TabIndex = 0
        Me.lbl_Scan.Text = "Scanning ..."
        Me.lbl_Scan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmr_Scan
        '
        Me.tmr_Scan.Interval = 100
        '
        'frm_Devices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(300, 80)
        Me.Controls.Add(Me.lbl_Scan)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Devices"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Device Scan"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl_Scan As System.Windows.Forms.Label
    Friend WithEvents tmr_Scan As System.Windows.Forms.Timer
End Class

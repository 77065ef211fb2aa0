<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Monitor_Main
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
        Me.Exit_button1 = New BELNEVIO.exit_button()
        Me.btn_Indicators = New BELNEVIO.button1055()
        Me.btn_Scope = New BELNEVIO.button1055()
        Me.SuspendLayout()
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
        Me.Exit_button1.TabIndex = 2
        Me.Exit_button1.Text = "X"
        Me.Exit_button1.UseVisualStyleBackColor = False
        '
        'btn_Indicators
        '
        Me.btn_Indicators.BackColor = System.Drawing.Color.Transparent
        Me.btn_Indicators.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_Indicators.ForeColor = System.Drawing.Color.White
        Me.btn_Indicators.Location = New System.Drawing.Point(33, 27)
        Me.btn_Indicators.Name = "btn_Indicators"
        Me.btn_Indicators.Size = New System.Drawing.Size(106, 47)
        Me.btn_Indicators.TabIndex = 0
        Me.btn_Indicators.Text = "Flags and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Readings"
        '
        'btn_Scope
        '
        Me.btn_Scope.BackColor = System.Drawing.Color.Transparent
        Me.btn_Scope.Font = New System.Drawing.Font("Microsoft Tai Le", 9.0!)
        Me.btn_Scope.ForeColor = System.Drawing.Color.White
        Me.btn_Scope.Location = New System.Drawing.Point(33, 80)
        Me.btn_Scope.Name = "btn_Scope"
        Me.btn_Scope.Size = New System.Drawing.Size(106, 47)
        Me.btn_Scope.TabIndex = 1
        Me.btn_Scope.Text = "Scope"
        '
        'frm_Monitor_Main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.Exit_button1)
        Me.Controls.Add(Me.btn_Indicators)
        Me.Controls.Add(Me.btn_Scope)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Monitor_Main"
        Me.Text = "frm_Monitor_Main"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Exit_button1 As BELNEVIO.exit_button
    Friend WithEvents btn_Indicators As BELNEVIO.button1055
    Friend WithEvents btn_Scope As BELNEVIO.button1055
End Class

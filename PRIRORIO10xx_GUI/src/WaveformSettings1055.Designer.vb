<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WaveformSettings1055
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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WaveformSettings1055))
        Me.chkbx_EnableWaveform = New System.Windows.Forms.CheckBox()
        Me.btn_FallingEdgeIncrease = New PRIRORIO10xx_GUI.waveform1055Button()
        Me.btn_FallingEdgeDecrease = New PRIRORIO10xx_GUI.waveform1055Button()
        Me.btn_RisingEdgeIncrease = New PRIRORIO10xx_GUI.waveform1055Button()
        Me.btn_RisingEdgeDecrease = New PRIRORIO10xx_GUI.waveform1055Button()
        Me.Waveform = New PRIRORIO10xx_GUI.waveform1055()
        Me.SuspendLayout()
        '
        'chkbx_EnableWaveform
        '
        Me.chkbx_EnableWaveform.AutoSize = True
        Me.chkbx_EnableWaveform.Location = New System.Drawing.Point(106, 12)
        Me.chkbx_EnableWaveform.Name = "chkbx_EnableWaveform"
        Me.chkbx_EnableWaveform.Size = New System.Drawing.Size(15, 14)
        Me.chkbx_EnableWaveform.TabIndex = 1
        Me.chkbx_EnableWaveform.UseVisualStyleBackColor = True
        '
        'btn_FallingEdgeIncrease
        '
        Me.btn_FallingEdgeIncrease.BackgroundImage = CType(resources.GetObject("btn_FallingEdgeIncrease.BackgroundImage"), System.Drawing.Image)
        Me.btn_FallingEdgeIncrease.ButtonType = PRIRORIO10xx_GUI.waveform1055Button.ButtonTypes.INCREASE
        Me.btn_FallingEdgeIncrease.Location = New System.Drawing.Point(750, 40)
        Me.btn_FallingEdgeIncrease.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btn_FallingEdgeIncrease.Name = "btn_FallingEdgeIncrease"
        Me.btn_FallingEdgeIncrease.Size = New System.Drawing.Size(20, 20)
        Me.btn_FallingEdgeIncrease.TabIndex = 5
        '
        'btn_FallingEdgeDecrease
        '
        Me.btn_FallingEdgeDecrease.BackgroundImage = CType(resources.GetObject("btn_FallingEdgeDecrease.BackgroundImage"), System.Drawing.Image)
        Me.btn_FallingEdgeDecrease.ButtonType = PRIRORIO10xx_GUI.waveform1055Button.ButtonTypes.DECREASE
        Me.btn_FallingEdgeDecrease.Location = New System.Drawing.Point(730, 40)
        Me.btn_FallingEdgeDecrease.Name = "btn_FallingEdgeDecrease"
        Me.btn_FallingEdgeDecrease.Size = New System.Drawing.Size(20, 20)
        Me.btn_FallingEdgeDecrease.TabIndex = 4
        '
        'btn_RisingEdgeIncrease
        '
        Me.btn_RisingEdgeIncrease.BackgroundImage = CType(resources.GetObject("btn_RisingEdgeIncrease.BackgroundImage"), System.Drawing.Image)
        Me.btn_RisingEdgeIncrease.ButtonType = PRIRORIO10xx_GUI.waveform1055Button.ButtonTypes.INCREASE
        Me.btn_RisingEdgeIncrease.Location = New System.Drawing.Point(750, 10)
        Me.btn_RisingEdgeIncrease.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.btn_RisingEdgeIncrease.Name = "btn_RisingEdgeIncrease"
        Me.btn_RisingEdgeIncrease.Size = New System.Drawing.Size(20, 20)
        Me.btn_RisingEdgeIncrease.TabIndex = 3
        '
        'btn_RisingEdgeDecrease
        '
        Me.btn_RisingEdgeDecrease.BackgroundImage = CType(resources.GetObject("btn_RisingEdgeDecrease.BackgroundImage"), System.Drawing.Image)
        Me.btn_RisingEdgeDecrease.ButtonType = PRIRORIO10xx_GUI.waveform1055Button.ButtonTypes.DECREASE
        Me.btn_RisingEdgeDecrease.Location = New System.Drawing.Point(730, 10)
        Me.btn_RisingEdgeDecrease.Name = "btn_RisingEdgeDecrease"
        Me.btn_RisingEdgeDecrease.Size = New System.Drawing.Size(20, 20)
        Me.btn_RisingEdgeDecrease.TabIndex = 2
        '
        'Waveform
        '
        Me.Waveform.ADTModulation = New Double(1) {}
        Me.Waveform.BackColor = System.Drawing.Color.White
        Me.Waveform.BackgroundImage = CType(resources.GetObject("Waveform.BackgroundImage"), System.Drawing.Image)
        Me.Waveform.EnableFallingEdgeADTModulation = False
        Me.Waveform.EnableFallingEdgePWMModulation = False
        Me.Waveform.EnableFallingEdgeVSBModulation = False
        Me.Waveform.EnableRisingEdgeADTModulation = False
        Me.Waveform.EnableRisingEdgePWMModulation = False
        Me.Waveform.EnableRisingEdgeVSBModulation = False
        Me.Waveform.FallingEdgeADTModulationPolarity = PRIRORIO10xx_GUI.waveform1055.ModulationPolarity.POSITIVE
        Me.Waveform.FallingEdgePWMModulationPolarity = PRIRORIO10xx_GUI.waveform1055.ModulationPolarity.POSITIVE
        Me.Waveform.FallingEdgeVSBModulationPolarity = PRIRORIO10xx_GUI.waveform1055.ModulationPolarity.POSITIVE
        Me.Waveform.Location = New System.Drawing.Point(130, 0)
        Me.Waveform.Name = "Waveform"
        Me.Waveform.PWMModulationLimit = 0R
        Me.Waveform.RisingEdgeADTModulationPolarity = PRIRORIO10xx_GUI.waveform1055.ModulationPolarity.POSITIVE
        Me.Waveform.RisingEdgePWMModulationPolarity = PRIRORIO10xx_GUI.waveform1055.ModulationPolarity.POSITIVE
        Me.Waveform.RisingEdgeVSBModulationPolarity = PRIRORIO10xx_GUI.waveform1055.ModulationPolarity.POSITIVE
        Me.Waveform.ShowTwoPeriods = True
        Me.Waveform.Size = New System.Drawing.Size(600, 70)
        Me.Waveform.TabIndex = 0
        Me.Waveform.VSBModulation = 0R
        Me.Waveform.WaveformColor = System.Drawing.Color.Blue
        Me.Waveform.WaveformFallingEdgeTime = 3.75R
        Me.Waveform.WaveformPeriod = 5R
        Me.Waveform.WaveformRisingEdgeTime = 1.25R
        '
        'waveformSettings1055
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.btn_FallingEdgeIncrease)
        Me.Controls.Add(Me.btn_FallingEdgeDecrease)
        Me.Controls.Add(Me.btn_RisingEdgeIncrease)
        Me.Controls.Add(Me.btn_RisingEdgeDecrease)
        Me.Controls.Add(Me.chkbx_EnableWaveform)
        Me.Controls.Add(Me.Waveform)
        Me.DoubleBuffered = True
        Me.Name = "waveformSettings1055"
        Me.Size = New System.Drawing.Size(900, 70)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Waveform As waveform1055
    Friend WithEvents chkbx_EnableWaveform As System.Windows.Forms.CheckBox
    Friend WithEvents btn_RisingEdgeDecrease As waveform1055Button
    Friend WithEvents btn_RisingEdgeIncrease As waveform1055Button
    Friend WithEvents btn_FallingEdgeIncrease As waveform1055Button
    Friend WithEvents btn_FallingEdgeDecrease As waveform1055Button

End Class

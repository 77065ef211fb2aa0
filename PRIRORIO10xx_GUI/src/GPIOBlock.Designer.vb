<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GPIOBlock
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GPIOBlock))
        Me.pictbx_GPIO_input = New System.Windows.Forms.PictureBox()
        Me.sw_GPIO_input = New BELNEVIO.switch_3pin_updated()
        Me.pictbx_GPIO_output = New System.Windows.Forms.PictureBox()
        Me.sw_GPIO_output = New BELNEVIO.switch_3pin_updated()
        Me.Hover = New BELNEVIO.hover()
        Me.GpioOutputLogicBlock1 = New GPIOOutputLogicBlock()
        CType(Me.pictbx_GPIO_input, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pictbx_GPIO_input.SuspendLayout()
        CType(Me.pictbx_GPIO_output, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pictbx_GPIO_output.SuspendLayout()
        Me.SuspendLayout()
        '
        'pictbx_GPIO_input
        '
        Me.pictbx_GPIO_input.BackgroundImage = CType(resources.GetObject("pictbx_GPIO_input.BackgroundImage"), System.Drawing.Image)
        Me.pictbx_GPIO_input.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pictbx_GPIO_input.Controls.Add(Me.sw_GPIO_input)
        Me.pictbx_GPIO_input.Dock = System.Windows.Forms.DockStyle.Left
        Me.pictbx_GPIO_input.Location = New System.Drawing.Point(0, 0)
        Me.pictbx_GPIO_input.Name = "pictbx_GPIO_input"
        Me.pictbx_GPIO_input.Size = New System.Drawing.Size(268, 80)
        Me.pictbx_GPIO_input.TabIndex = 2
        Me.pictbx_GPIO_input.TabStop = False
        '
        'sw_GPIO_input
        '
        Me.sw_GPIO_input.BackColor = System.Drawing.Color.Transparent
        Me.sw_GPIO_input.BackgroundImage = CType(resources.GetObject("sw_GPIO_input.BackgroundImage"), System.Drawing.Image)
        Me.sw_GPIO_input.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sw_GPIO_input.Debug = False
        Me.sw_GPIO_input.Location = New System.Drawing.Point(57, 23)
        Me.sw_GPIO_input.Name = "sw_GPIO_input"
        Me.sw_GPIO_input.Rotation = System.Drawing.RotateFlipType.RotateNoneFlipNone
        Me.sw_GPIO_input.Size = New System.Drawing.Size(32, 37)
        Me.sw_GPIO_input.SwitchState = BELNEVIO.switch_3pin_updated.threePinSwitchState.NONE
        Me.sw_GPIO_input.TabIndex = 3
        '
        'pictbx_GPIO_output
        '
        Me.pictbx_GPIO_output.BackgroundImage = My.Resources.Resources.frm_GPIO_output_pin_PGOOD1_AND_PGOOD2_bgnd
        Me.pictbx_GPIO_output.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pictbx_GPIO_output.Controls.Add(Me.sw_GPIO_output)
        Me.pictbx_GPIO_output.Controls.Add(Me.Hover)
        Me.pictbx_GPIO_output.Controls.Add(Me.GpioOutputLogicBlock1)
        Me.pictbx_GPIO_output.Dock = System.Windows.Forms.DockStyle.Right
        Me.pictbx_GPIO_output.Location = New System.Drawing.Point(274, 0)
        Me.pictbx_GPIO_output.Name = "pictbx_GPIO_output"
        Me.pictbx_GPIO_output.Size = New System.Drawing.Size(476, 80)
        Me.pictbx_GPIO_output.TabIndex = 0
        Me.pictbx_GPIO_output.TabStop = False
        '
        'sw_GPIO_output
        '
        Me.sw_GPIO_output.BackColor = System.Drawing.Color.Transparent
        Me.sw_GPIO_output.BackgroundImage = CType(resources.GetObject("sw_GPIO_output.BackgroundImage"), System.Drawing.Image)
        Me.sw_GPIO_output.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sw_GPIO_output.Debug = False
        Me.sw_GPIO_output.Location = New System.Drawing.Point(328, 22)
        Me.sw_GPIO_output.Name = "sw_GPIO_output"
        Me.sw_GPIO_output.Rotation = System.Drawing.RotateFlipType.RotateNoneFlipNone
        Me.sw_GPIO_output.Size = New System.Drawing.Size(32, 37)
        Me.sw_GPIO_output.SwitchState = BELNEVIO.switch_3pin_updated.threePinSwitchState.NONE
        Me.sw_GPIO_output.TabIndex = 1
        '
        'Hover
        '
        Me.Hover.BackColor = System.Drawing.Color.Transparent
        Me.Hover.BackgroundImage = CType(resources.GetObject("Hover.BackgroundImage"), System.Drawing.Image)
        Me.Hover.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Hover.component = False
        Me.Hover.Location = New System.Drawing.Point(0, 0)
        Me.Hover.Margin = New System.Windows.Forms.Padding(0)
        Me.Hover.Name = "Hover"
        Me.Hover.Size = New System.Drawing.Size(60, 80)
        Me.Hover.TabIndex = 4
        '
        'GpioOutputLogicBlock1
        '
        Me.GpioOutputLogicBlock1.BackgroundImage = CType(resources.GetObject("GpioOutputLogicBlock1.BackgroundImage"), System.Drawing.Image)
        Me.GpioOutputLogicBlock1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GpioOutputLogicBlock1.BlockNumber = 6
        Me.GpioOutputLogicBlock1.Location = New System.Drawing.Point(211, 21)
        Me.GpioOutputLogicBlock1.Name = "GpioOutputLogicBlock1"
        Me.GpioOutputLogicBlock1.Size = New System.Drawing.Size(111, 40)
        Me.GpioOutputLogicBlock1.TabIndex = 4
        '
        'GPIOBlock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pictbx_GPIO_input)
        Me.Controls.Add(Me.pictbx_GPIO_output)
        Me.Name = "GPIOBlock"
        Me.Size = New System.Drawing.Size(750, 80)
        CType(Me.pictbx_GPIO_input, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pictbx_GPIO_input.ResumeLayout(False)
        CType(Me.pictbx_GPIO_output, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pictbx_GPIO_output.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pictbx_GPIO_output As System.Windows.Forms.PictureBox
    Friend WithEvents sw_GPIO_output As BELNEVIO.switch_3pin_updated
    Friend WithEvents pictbx_GPIO_input As System.Windows.Forms.PictureBox
    Friend WithEvents sw_GPIO_input As BELNEVIO.switch_3pin_updated
    Friend WithEvents OutputLogicBlock1 As GPIOOutputLogicBlock
    Friend WithEvents GpioOutputLogicBlock1 As GPIOOutputLogicBlock
    Friend WithEvents Hover As BELNEVIO.hover

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_DashBoard
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_DashBoard))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.sw_PSON = New BELNEVIO.white_switch
        Me.lbl_VS1 = New System.Windows.Forms.Label
        Me.lbl_VS3 = New System.Windows.Forms.Label
        Me.lbl_CS2 = New System.Windows.Forms.Label
        Me.lbl_VS1value = New System.Windows.Forms.Label
        Me.lbl_VS3value = New System.Windows.Forms.Label
        Me.lbl_CS2value = New System.Windows.Forms.Label
        Me.ind_PowerSupply = New PRIRORIO10xx_GUI.indicator
        Me.ind_SyncRectifier = New PRIRORIO10xx_GUI.indicator
        Me.ind_OrFET = New PRIRORIO10xx_GUI.indicator
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_PSON = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 400
        '
        'sw_PSON
        '
        Me.sw_PSON.BackColor = System.Drawing.Color.Transparent
        Me.sw_PSON.BackgroundImage = CType(resources.GetObject("sw_PSON.BackgroundImage"), System.Drawing.Image)
        Me.sw_PSON.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sw_PSON.isPermanentlyClosed = False
        Me.sw_PSON.Location = New System.Drawing.Point(110, 40)
        Me.sw_PSON.Name = "sw_PSON"
        Me.sw_PSON.setRotation = 0
        Me.sw_PSON.Size = New System.Drawing.Size(38, 16)
        Me.sw_PSON.TabIndex = 0
        '
        'lbl_VS1
        '
        Me.lbl_VS1.AutoSize = True
        Me.lbl_VS1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_VS1.Font = New System.Drawing.Font("Microsoft Tai Le", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VS1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_VS1.Location = New System.Drawing.Point(179, 12)
        Me.lbl_VS1.Name = "lbl_VS1"
        Me.lbl_VS1.Size = New System.Drawing.Size(40, 19)
        Me.lbl_VS1.TabIndex = 1
        Me.lbl_VS1.Text = "VS1:"
        '
        'lbl_VS3
        '
        Me.lbl_VS3.AutoSize = True
        Me.lbl_VS3.BackColor = System.Drawing.Color.Transparent
        Me.lbl_VS3.Font = New System.Drawing.Font("Microsoft Tai Le", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VS3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_VS3.Location = New System.Drawing.Point(179, 39)
        Me.lbl_VS3.Name = "lbl_VS3"
        Me.lbl_VS3.Size = New System.Drawing.Size(40, 19)
        Me.lbl_VS3.TabIndex = 2
        Me.lbl_VS3.Text = "VS3:"
        '
        'lbl_CS2
        '
        Me.lbl_CS2.AutoSize = True
        Me.lbl_CS2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CS2.Font = New System.Drawing.Font("Microsoft Tai Le", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CS2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_CS2.Location = New System.Drawing.Point(179, 66)
        Me.lbl_CS2.Name = "lbl_CS2"
        Me.lbl_CS2.Size = New System.Drawing.Size(39, 19)
        Me.lbl_CS2.TabIndex = 3
        Me.lbl_CS2.Text = "CS2:"
        '
        'lbl_VS1value
        '
        Me.lbl_VS1value.AutoSize = True
        Me.lbl_VS1value.BackColor = System.Drawing.Color.Transparent
        Me.lbl_VS1value.Font = New System.Drawing.Font("Microsoft Tai Le", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VS1value.ForeColor = System.Drawing.Color.White
        Me.lbl_VS1value.Location = New System.Drawing.Point(252, 12)
        Me.lbl_VS1value.Name = "lbl_VS1value"
        Me.lbl_VS1value.Size = New System.Drawing.Size(32, 19)
        Me.lbl_VS1value.TabIndex = 4
        Me.lbl_VS1value.Text = "0 V"
        '
        'lbl_VS3value
        '
        Me.lbl_VS3value.AutoSize = True
        Me.lbl_VS3value.BackColor = System.Drawing.Color.Transparent
        Me.lbl_VS3value.Font = New System.Drawing.Font("Microsoft Tai Le", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_VS3value.ForeColor = System.Drawing.Color.White
        Me.lbl_VS3value.Location = New System.Drawing.Point(252, 39)
        Me.lbl_VS3value.Name = "lbl_VS3value"
        Me.lbl_VS3value.Size = New System.Drawing.Size(32, 19)
        Me.lbl_VS3value.TabIndex = 5
        Me.lbl_VS3value.Text = "0 V"
        '
        'lbl_CS2value
        '
        Me.lbl_CS2value.AutoSize = True
        Me.lbl_CS2value.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CS2value.Font = New System.Drawing.Font("Microsoft Tai Le", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CS2value.ForeColor = System.Drawing.Color.White
        Me.lbl_CS2value.Location = New System.Drawing.Point(252, 66)
        Me.lbl_CS2value.Name = "lbl_CS2value"
        Me.lbl_CS2value.Size = New System.Drawing.Size(33, 19)
        Me.lbl_CS2value.TabIndex = 6
        Me.lbl_CS2value.Text = "0 A"
        '
        'ind_PowerSupply
        '
        Me.ind_PowerSupply.BackColor = System.Drawing.Color.Transparent
        Me.ind_PowerSupply.BackgroundImage = CType(resources.GetObject("ind_PowerSupply.BackgroundImage"), System.Drawing.Image)
        Me.ind_PowerSupply.Edge = 20
        Me.ind_PowerSupply.FirstFlag = False
        Me.ind_PowerSupply.Font = New System.Drawing.Font("Microsoft YaHei", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ind_PowerSupply.IndicatorName = "Power Supply"
        Me.ind_PowerSupply.Location = New System.Drawing.Point(358, 12)
        Me.ind_PowerSupply.Margin = New System.Windows.Forms.Padding(0)
        Me.ind_PowerSupply.Name = "ind_PowerSupply"
        Me.ind_PowerSupply.Size = New System.Drawing.Size(150, 18)
        Me.ind_PowerSupply.State = PRIRORIO10xx_GUI.indicator.indicatorState.off
        Me.ind_PowerSupply.TabIndex = 10
        '
        'ind_SyncRectifier
        '
        Me.ind_SyncRectifier.BackColor = System.Drawing.Color.Transparent
        Me.ind_SyncRectifier.BackgroundImage = CType(resources.GetObject("ind_SyncRectifier.BackgroundImage"), System.Drawing.Image)
        Me.ind_SyncRectifier.Edge = 20
        Me.ind_SyncRectifier.FirstFlag = False
        Me.ind_SyncRectifier.Font = New System.Drawing.Font("Microsoft YaHei", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ind_SyncRectifier.IndicatorName = "Sync Rectifiers"
        Me.ind_SyncRectifier.Location = New System.Drawing.Point(358, 39)
        Me.ind_SyncRectifier.Margin = New System.Windows.Forms.Padding(0)
        Me.ind_SyncRectifier.Name = "ind_SyncRectifier"
        Me.ind_SyncRectifier.Size = New System.Drawing.Size(150, 18)
        Me.ind_SyncRectifier.State = PRIRORIO10xx_GUI.indicator.indicatorState.off
        Me.ind_SyncRectifier.TabIndex = 11
        '
        'ind_OrFET
        '
        Me.ind_OrFET.BackColor = System.Drawing.Color.Transparent
        Me.ind_OrFET.BackgroundImage = CType(resources.GetObject("ind_OrFET.BackgroundImage"), System.Drawing.Image)
        Me.ind_OrFET.Edge = 20
        Me.ind_OrFET.FirstFlag = False
        Me.ind_OrFET.Font = New System.Drawing.Font("Microsoft YaHei", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ind_OrFET.IndicatorName = "OrFET"
        Me.ind_OrFET.Location = New System.Drawing.Point(358, 66)
        Me.ind_OrFET.Margin = New System.Windows.Forms.Padding(0)
        Me.ind_OrFET.Name = "ind_OrFET"
        Me.ind_OrFET.Size = New System.Drawing.Size(150, 18)
        Me.ind_OrFET.State = PRIRORIO10xx_GUI.indicator.indicatorState.off
        Me.ind_OrFET.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Tai Le", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(358, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 19)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Power Supply"
        '
        'lbl_PSON
        '
        Me.lbl_PSON.AutoSize = True
        Me.lbl_PSON.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PSON.Font = New System.Drawing.Font("Microsoft Tai Le", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PSON.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lbl_PSON.Location = New System.Drawing.Point(30, 39)
        Me.lbl_PSON.Name = "lbl_PSON"
        Me.lbl_PSON.Size = New System.Drawing.Size(49, 19)
        Me.lbl_PSON.TabIndex = 13
        Me.lbl_PSON.Text = "PSON"
        '
        'frm_DashBoard
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(785, 95)
        Me.Controls.Add(Me.lbl_PSON)
        Me.Controls.Add(Me.ind_OrFET)
        Me.Controls.Add(Me.ind_SyncRectifier)
        Me.Controls.Add(Me.ind_PowerSupply)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_CS2value)
        Me.Controls.Add(Me.lbl_VS3value)
        Me.Controls.Add(Me.lbl_VS1value)
        Me.Controls.Add(Me.lbl_CS2)
        Me.Controls.Add(Me.lbl_VS3)
        Me.Controls.Add(Me.lbl_VS1)
        Me.Controls.Add(Me.sw_PSON)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_DashBoard"
        Me.ShowInTaskbar = False
        Me.Text = "frm_DashBoard"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents sw_PSON As BELNEVIO.white_switch
    Friend WithEvents lbl_VS1 As System.Windows.Forms.Label
    Friend WithEvents lbl_VS3 As System.Windows.Forms.Label
    Friend WithEvents lbl_CS2 As System.Windows.Forms.Label
    Friend WithEvents lbl_VS1value As System.Windows.Forms.Label
    Friend WithEvents lbl_VS3value As System.Windows.Forms.Label
    Friend WithEvents lbl_CS2value As System.Windows.Forms.Label
    Friend WithEvents ind_PowerSupply As PRIRORIO10xx_GUI.indicator
    Friend WithEvents ind_SyncRectifier As PRIRORIO10xx_GUI.indicator
    Friend WithEvents ind_OrFET As PRIRORIO10xx_GUI.indicator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_PSON As System.Windows.Forms.Label
End Class

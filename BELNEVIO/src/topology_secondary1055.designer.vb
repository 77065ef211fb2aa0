<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class topology_secondary1055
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(topology_secondary1055))
        Me.cmbx_SR1 = New System.Windows.Forms.ComboBox()
        Me.cmbx_SR0 = New System.Windows.Forms.ComboBox()
        Me.pictbx_PWMWarning = New System.Windows.Forms.PictureBox()
        CType(Me.pictbx_PWMWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbx_SR1
        '
        Me.cmbx_SR1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbx_SR1.FormattingEnabled = True
        Me.cmbx_SR1.Items.AddRange(New Object() {"SR1", "SR2"})
        Me.cmbx_SR1.Location = New System.Drawing.Point(6, 89)
        Me.cmbx_SR1.Name = "cmbx_SR1"
        Me.cmbx_SR1.Size = New System.Drawing.Size(45, 21)
        Me.cmbx_SR1.TabIndex = 1
        '
        'cmbx_SR0
        '
        Me.cmbx_SR0.BackColor = System.Drawing.Color.White
        Me.cmbx_SR0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbx_SR0.FormattingEnabled = True
        Me.cmbx_SR0.Items.AddRange(New Object() {"SR1", "SR2"})
        Me.cmbx_SR0.Location = New System.Drawing.Point(37, 45)
        Me.cmbx_SR0.Name = "cmbx_SR0"
        Me.cmbx_SR0.Size = New System.Drawing.Size(45, 21)
        Me.cmbx_SR0.TabIndex = 0
        '
        'pictbx_PWMWarning
        '
        Me.pictbx_PWMWarning.Image = CType(resources.GetObject("pictbx_PWMWarning.Image"), System.Drawing.Image)
        Me.pictbx_PWMWarning.Location = New System.Drawing.Point(70, 72)
        Me.pictbx_PWMWarning.Name = "pictbx_PWMWarning"
        Me.pictbx_PWMWarning.Size = New System.Drawing.Size(35, 35)
        Me.pictbx_PWMWarning.TabIndex = 20
        Me.pictbx_PWMWarning.TabStop = False
        Me.pictbx_PWMWarning.Visible = False
        '
        'topology_secondary1055
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.pictbx_PWMWarning)
        Me.Controls.Add(Me.cmbx_SR1)
        Me.Controls.Add(Me.cmbx_SR0)
        Me.DoubleBuffered = True
        Me.Name = "topology_secondary1055"
        Me.Size = New System.Drawing.Size(127, 150)
        CType(Me.pictbx_PWMWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbx_SR0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbx_SR1 As System.Windows.Forms.ComboBox
    Friend WithEvents pictbx_PWMWarning As System.Windows.Forms.PictureBox

End Class

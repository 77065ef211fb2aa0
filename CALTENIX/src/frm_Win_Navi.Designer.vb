<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Win_Navi
    Inherits System.Windows.Forms.Form

    'Die Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WinNaviButtonContainer1 = New PRIRORIO10xx_GUI.WinNaviButtonContainer()
        Me.WinNaviRightArrow = New PRIRORIO10xx_GUI.WinNaviArrow()
        Me.WinNaviLeftArrow = New PRIRORIO10xx_GUI.WinNaviArrow()
        Me.SuspendLayout()
        '
        'WinNaviButtonContainer1
        '
        Me.WinNaviButtonContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.WinNaviButtonContainer1.Location = New System.Drawing.Point(45, 4)
        Me.WinNaviButtonContainer1.Name = "WinNaviButtonContainer1"
        Me.WinNaviButtonContainer1.ScrollDirection = PRIRORIO10xx_GUI.WinNaviButtonContainer.ScrollType.NONE
        Me.WinNaviButtonContainer1.ScrollEnable = False
        Me.WinNaviButtonContainer1.Size = New System.Drawing.Size(910, 40)
        Me.WinNaviButtonContainer1.TabIndex = 2
        Me.WinNaviButtonContainer1.WinNaviButtonNames = New String(-1) {}
        '
        'WinNaviRightArrow
        '
        Me.WinNaviRightArrow.ArrowDirection = PRIRORIO10xx_GUI.WinNaviArrow.ArrowType.INCREASE
        Me.WinNaviRightArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.WinNaviRightArrow.Location = New System.Drawing.Point(10, 8)
        Me.WinNaviRightArrow.Margin = New System.Windows.Forms.Padding(0)
        Me.WinNaviRightArrow.Name = "WinNaviRightArrow"
        Me.WinNaviRightArrow.Size = New System.Drawing.Size(25, 33)
        Me.WinNaviRightArrow.TabIndex = 1
        '
        'WinNaviLeftArrow
        '
        Me.WinNaviLeftArrow.ArrowDirection = PRIRORIO10xx_GUI.WinNaviArrow.ArrowType.DECREASE
        Me.WinNaviLeftArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.WinNaviLeftArrow.Location = New System.Drawing.Point(965, 8)
        Me.WinNaviLeftArrow.Margin = New System.Windows.Forms.Padding(0)
        Me.WinNaviLeftArrow.Name = "WinNaviLeftArrow"
        Me.WinNaviLeftArrow.Size = New System.Drawing.Size(25, 33)
        Me.WinNaviLeftArrow.TabIndex = 0
        '
        'frm_Win_Navi
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1000, 49)
        Me.Controls.Add(Me.WinNaviButtonContainer1)
        Me.Controls.Add(Me.WinNaviRightArrow)
        Me.Controls.Add(Me.WinNaviLeftArrow)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Win_Navi"
        Me.Text = "frm_Win_Navi"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WinNaviLeftArrow As PRIRORIO10xx_GUI.WinNaviArrow
    Friend WithEvents WinNaviRightArrow As PRIRORIO10xx_GUI.WinNaviArrow
    Friend WithEvents WinNaviButtonContainer1 As PRIRORIO10xx_GUI.WinNaviButtonContainer
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_CRC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_CRC))
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "03h"), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "EEPROM_NUM_RD_BYTES", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, 1)
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_Read = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lbl_DC = New System.Windows.Forms.Label()
        Me.lbl_FC = New System.Windows.Forms.Label()
        Me.lbl_Comp = New System.Windows.Forms.Label()
        Me.lbl_FileName = New System.Windows.Forms.Label()
        Me.LoadBoard = New System.Windows.Forms.OpenFileDialog()
        Me.lv_Reg = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuspendLayout()
        '
        'btn_Close
        '
        Me.btn_Close.BackColor = System.Drawing.Color.Transparent
        Me.btn_Close.BackgroundImage = CType(resources.GetObject("btn_Close.BackgroundImage"), System.Drawing.Image)
        Me.btn_Close.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Close.FlatAppearance.BorderSize = 0
        Me.btn_Close.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_Close.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Close.ForeColor = System.Drawing.Color.White
        Me.btn_Close.Location = New System.Drawing.Point(1432, 22)
        Me.btn_Close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(46, 48)
        Me.btn_Close.TabIndex = 4
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'btn_Read
        '
        Me.btn_Read.BackColor = System.Drawing.Color.Transparent
        Me.btn_Read.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btn_Read.Image = CType(resources.GetObject("btn_Read.Image"), System.Drawing.Image)
        Me.btn_Read.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btn_Read.Location = New System.Drawing.Point(98, 78)
        Me.btn_Read.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Read.Name = "btn_Read"
        Me.btn_Read.Size = New System.Drawing.Size(237, 60)
        Me.btn_Read.TabIndex = 37
        Me.btn_Read.Text = "Device Checksum"
        Me.btn_Read.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Read.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button1.Location = New System.Drawing.Point(98, 168)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(237, 60)
        Me.Button1.TabIndex = 38
        Me.Button1.Text = "File Checksum"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button2.Location = New System.Drawing.Point(98, 257)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(237, 60)
        Me.Button2.TabIndex = 39
        Me.Button2.Text = "Compare Checksums"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(1500, 806)
        Me.ShapeContainer1.TabIndex = 40
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape4
        '
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 389
        Me.LineShape4.X2 = 489
        Me.LineShape4.Y1 = 129
        Me.LineShape4.Y2 = 129
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 232
        Me.LineShape3.X2 = 332
        Me.LineShape3.Y1 = 186
        Me.LineShape3.Y2 = 186
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 232
        Me.LineShape2.X2 = 332
        Me.LineShape2.Y1 = 129
        Me.LineShape2.Y2 = 129
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 232
        Me.LineShape1.X2 = 332
        Me.LineShape1.Y1 = 70
        Me.LineShape1.Y2 = 70
        '
        'lbl_DC
        '
        Me.lbl_DC.AutoSize = True
        Me.lbl_DC.BackColor = System.Drawing.Color.Transparent
        Me.lbl_DC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_DC.Location = New System.Drawing.Point(506, 92)
        Me.lbl_DC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_DC.Name = "lbl_DC"
        Me.lbl_DC.Size = New System.Drawing.Size(92, 29)
        Me.lbl_DC.TabIndex = 41
        Me.lbl_DC.Text = "Label1"
        '
        'lbl_FC
        '
        Me.lbl_FC.AutoSize = True
        Me.lbl_FC.BackColor = System.Drawing.Color.Transparent
        Me.lbl_FC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_FC.Location = New System.Drawing.Point(506, 183)
        Me.lbl_FC.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_FC.Name = "lbl_FC"
        Me.lbl_FC.Size = New System.Drawing.Size(67, 29)
        Me.lbl_FC.TabIndex = 42
        Me.lbl_FC.Text = "DDD"
        '
        'lbl_Comp
        '
        Me.lbl_Comp.AutoSize = True
        Me.lbl_Comp.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Comp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Comp.Location = New System.Drawing.Point(506, 271)
        Me.lbl_Comp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Comp.Name = "lbl_Comp"
        Me.lbl_Comp.Size = New System.Drawing.Size(92, 29)
        Me.lbl_Comp.TabIndex = 43
        Me.lbl_Comp.Text = "Label3"
        '
        'lbl_FileName
        '
        Me.lbl_FileName.AutoSize = True
        Me.lbl_FileName.BackColor = System.Drawing.Color.Transparent
        Me.lbl_FileName.Location = New System.Drawing.Point(740, 189)
        Me.lbl_FileName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_FileName.Name = "lbl_FileName"
        Me.lbl_FileName.Size = New System.Drawing.Size(57, 20)
        Me.lbl_FileName.TabIndex = 44
        Me.lbl_FileName.Text = "Label4"
        '
        'LoadBoard
        '
        Me.LoadBoard.FileName = "OpenFileDialog1"
        '
        'lv_Reg
        '
        Me.lv_Reg.BackColor = System.Drawing.SystemColors.Window
        Me.lv_Reg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lv_Reg.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lv_Reg.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv_Reg.FullRowSelect = True
        Me.lv_Reg.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv_Reg.HideSelection = False
        Me.lv_Reg.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.lv_Reg.Location = New System.Drawing.Point(98, 354)
        Me.lv_Reg.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lv_Reg.Name = "lv_Reg"
        Me.lv_Reg.Size = New System.Drawing.Size(1301, 368)
        Me.lv_Reg.TabIndex = 45
        Me.lv_Reg.UseCompatibleStateImageBehavior = False
        Me.lv_Reg.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Add"
        Me.ColumnHeader1.Width = 57
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Name"
        Me.ColumnHeader2.Width = 321
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Device Value"
        Me.ColumnHeader3.Width = 114
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "File Value"
        Me.ColumnHeader4.Width = 117
        '
        'frm_CRC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1500, 806)
        Me.Controls.Add(Me.lv_Reg)
        Me.Controls.Add(Me.lbl_FileName)
        Me.Controls.Add(Me.lbl_Comp)
        Me.Controls.Add(Me.lbl_FC)
        Me.Controls.Add(Me.lbl_DC)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_Read)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frm_CRC"
        Me.Text = "frm_CRC"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Read As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents lbl_DC As System.Windows.Forms.Label
    Friend WithEvents lbl_FC As System.Windows.Forms.Label
    Friend WithEvents lbl_Comp As System.Windows.Forms.Label
    Friend WithEvents lbl_FileName As System.Windows.Forms.Label
    Friend WithEvents LoadBoard As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lv_Reg As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
End Class

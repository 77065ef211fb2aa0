<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_EEPROM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_EEPROM))
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "03h"), New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "EEPROM_NUM_RD_BYTES", System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, 1)
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_Reset = New System.Windows.Forms.Button()
        Me.cmb_Reload = New System.Windows.Forms.Button()
        Me.cmb_Page = New System.Windows.Forms.ComboBox()
        Me.cmb_Apply = New System.Windows.Forms.Button()
        Me.txbx_Input = New System.Windows.Forms.TextBox()
        Me.lbl_char = New System.Windows.Forms.Label()
        Me.lv_dec = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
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
        Me.btn_Close.Location = New System.Drawing.Point(952, 13)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(33, 33)
        Me.btn_Close.TabIndex = 72
        Me.btn_Close.UseVisualStyleBackColor = False
        '
        'btn_Reset
        '
        Me.btn_Reset.Location = New System.Drawing.Point(628, 43)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(107, 23)
        Me.btn_Reset.TabIndex = 76
        Me.btn_Reset.Text = "Clear"
        Me.btn_Reset.UseVisualStyleBackColor = True
        '
        'cmb_Reload
        '
        Me.cmb_Reload.Location = New System.Drawing.Point(741, 43)
        Me.cmb_Reload.Name = "cmb_Reload"
        Me.cmb_Reload.Size = New System.Drawing.Size(107, 23)
        Me.cmb_Reload.TabIndex = 75
        Me.cmb_Reload.Text = "Reload"
        Me.cmb_Reload.UseVisualStyleBackColor = True
        '
        'cmb_Page
        '
        Me.cmb_Page.FormattingEnabled = True
        Me.cmb_Page.Items.AddRange(New Object() {"Page 4", "Page 5", "Page 6", "Page 7", "Page 8", "Page 9", "Page 10", "Page 11", "Page 12", "Page 13", "Page 14", "Page 15"})
        Me.cmb_Page.Location = New System.Drawing.Point(38, 45)
        Me.cmb_Page.MaxDropDownItems = 13
        Me.cmb_Page.Name = "cmb_Page"
        Me.cmb_Page.Size = New System.Drawing.Size(76, 21)
        Me.cmb_Page.TabIndex = 74
        '
        'cmb_Apply
        '
        Me.cmb_Apply.Location = New System.Drawing.Point(854, 43)
        Me.cmb_Apply.Name = "cmb_Apply"
        Me.cmb_Apply.Size = New System.Drawing.Size(107, 23)
        Me.cmb_Apply.TabIndex = 73
        Me.cmb_Apply.Text = "Apply"
        Me.cmb_Apply.UseVisualStyleBackColor = True
        '
        'txbx_Input
        '
        Me.txbx_Input.Location = New System.Drawing.Point(38, 72)
        Me.txbx_Input.MaxLength = 512
        Me.txbx_Input.Multiline = True
        Me.txbx_Input.Name = "txbx_Input"
        Me.txbx_Input.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txbx_Input.Size = New System.Drawing.Size(782, 426)
        Me.txbx_Input.TabIndex = 77
        '
        'lbl_char
        '
        Me.lbl_char.AutoSize = True
        Me.lbl_char.BackColor = System.Drawing.Color.Transparent
        Me.lbl_char.ForeColor = System.Drawing.Color.DimGray
        Me.lbl_char.Location = New System.Drawing.Point(120, 49)
        Me.lbl_char.Name = "lbl_char"
        Me.lbl_char.Size = New System.Drawing.Size(96, 13)
        Me.lbl_char.TabIndex = 78
        Me.lbl_char.Text = "512 Characters left"
        '
        'lv_dec
        '
        Me.lv_dec.BackColor = System.Drawing.SystemColors.Window
        Me.lv_dec.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lv_dec.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lv_dec.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv_dec.FullRowSelect = True
        Me.lv_dec.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv_dec.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1})
        Me.lv_dec.Location = New System.Drawing.Point(826, 72)
        Me.lv_dec.Name = "lv_dec"
        Me.lv_dec.Size = New System.Drawing.Size(134, 426)
        Me.lv_dec.TabIndex = 81
        Me.lv_dec.UseCompatibleStateImageBehavior = False
        Me.lv_dec.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Location"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Value"
        Me.ColumnHeader2.Width = 50
        '
        'frm_EEPROM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1000, 524)
        Me.Controls.Add(Me.lv_dec)
        Me.Controls.Add(Me.lbl_char)
        Me.Controls.Add(Me.txbx_Input)
        Me.Controls.Add(Me.btn_Reset)
        Me.Controls.Add(Me.cmb_Reload)
        Me.Controls.Add(Me.cmb_Page)
        Me.Controls.Add(Me.cmb_Apply)
        Me.Controls.Add(Me.btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_EEPROM"
        Me.Text = "frm_EEPROM"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Reset As System.Windows.Forms.Button
    Friend WithEvents cmb_Reload As System.Windows.Forms.Button
    Friend WithEvents cmb_Page As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Apply As System.Windows.Forms.Button
    Friend WithEvents txbx_Input As System.Windows.Forms.TextBox
    Friend WithEvents lbl_char As System.Windows.Forms.Label
    Friend WithEvents lv_dec As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
End Class

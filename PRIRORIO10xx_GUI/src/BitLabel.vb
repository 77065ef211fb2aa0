''' <summary>
''' Shows a single bit as bold red text on a transparent, auto-sized label. Flip and the Value
''' property change the bit, and each keeps the stored integer and the shown text in step. The size,
''' layout and font properties are shadowed and hidden from the designer, so the look fixed in the
''' constructor is not overwritten from the property grid.
''' </summary>
Public Class BitLabel

    Public Sub New()
        ' This call is required by the designer.
        MyBase.New()
        InitializeComponent()

        'These are fixed
        Me.AutoSize = True
        Me.BackColor = Color.Transparent
        Me.Margin = New Windows.Forms.Padding(0, 0, 0, 0)

        Me.ForeColor = Color.FromArgb(192, 0, 0)
        Me.Font = New Font("Microsoft YaHei", 15.75!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        System.Diagnostics.Debug.WriteLine(Me.Text)
        ' The field initializer has already set _BitValue to 0 by this point, so a new label reads
        ' "0".
        Me.Text = _BitValue.ToString
        System.Diagnostics.Debug.WriteLine(Me.Text)
    End Sub
    Private _BitValue As Integer = 0
    ''' <summary>
    ''' Any value other than 0 counts as set. For example, after Value = 5, Flip shows "0" and does
    ''' not show "4".
    ''' </summary>
    Public Sub Flip()
        If _BitValue = 0 Then
            Me.Text = "1"
            _BitValue = 1
        Else
            Me.Text = "0"
            _BitValue = 0
        End If
    End Sub
    <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property BackColor As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            MyBase.BackColor = value
        End Set
    End Property

    ''' <summary>
    ''' There is no range check, so setting 7 stores 7 and shows "7". The bit is not forced to 0 or
    ''' 1.
    ''' </summary>
    <ComponentModel.DefaultValue(0)> _
    Public Property Value As Integer
        Get
            Return _BitValue
        End Get
        Set(ByVal value As Integer)
            _BitValue = value
            Me.Text = value.ToString
        End Set
    End Property
    'Overrode size to prevent it from hiding the BitLabels when the size is defined
    <ComponentModel.Browsable(False)> Public Shadows Property Size As System.Drawing.Size
        Get
            ' The setter discards the value when the size is assigned through a BitLabel
            ' reference. The shown size then follows the text through AutoSize, which the
            ' constructor turns on.
            Return MyBase.Size
        End Get
        Set(ByVal value As System.Drawing.Size)
            'stop it!
        End Set
    End Property

    ''' <summary>
    ''' This and the next two properties are hidden from the property grid and are not serialized.
    ''' The designer therefore cannot save values that replace the ones set in the constructor.
    ''' </summary>
    <ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> Public Shadows Property AutoSize As Boolean
        Get
            Return MyBase.AutoSize
        End Get
        Set(ByVal value As Boolean)
            System.Diagnostics.Debug.WriteLine("setting autosize...")
            MyBase.AutoSize = value
        End Set
    End Property
    <ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> Public Shadows Property Font As Drawing.Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal value As Drawing.Font)

            MyBase.Font = value
        End Set
    End Property
    <ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> Public Shadows Property Margin As System.Windows.Forms.Padding
        Get
            Return MyBase.Margin
        End Get
        Set(ByVal value As System.Windows.Forms.Padding)
            MyBase.Margin = value
        End Set
    End Property

    ''' <summary>
    ''' This runs on every text change, including those made by Flip and Value. It only writes debug
    ''' output and does not resize anything.
    ''' </summary>
    Public Sub resizeControl() Handles MyBase.TextChanged
        System.Diagnostics.Debug.WriteLine("RESIZED")
        System.Diagnostics.Debug.WriteLine(Text + "...")
    End Sub
End Class

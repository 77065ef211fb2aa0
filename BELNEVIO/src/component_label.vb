''' <summary>
''' Holds the one value of a component_label as the text of its box. It sits in a base class so
''' that component_label can also offer get_Value and set_Value, which VB would otherwise take as
''' the accessors of a Value property.
''' </summary>
Public Class component_label_base
    Inherits UserControl

    Protected WithEvents box As New TextBox

    Public Property Value As String
        Get
            Return box.Text
        End Get
        Set(ByVal value As String)
            box.Text = value
        End Set
    End Property
End Class

''' <summary>
''' A caption, a box for one number and a unit, as "L1 [ 10 ] µH", in every value popup.
''' valueChanged comes from this control itself, for a value set from code as well as for one
''' typed in, so popups hold it back with their _initialize flag while they load values.
''' </summary>
Public Class component_label
    Inherits component_label_base

    Private ReadOnly caption As New Label
    Private ReadOnly unitLabel As New Label

    Public Event valueChanged(ByVal sender As Object, ByVal e As EventArgs)

    Public Sub New()
        Me.AutoSize = True
        Me.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = Color.Transparent
        Me.DoubleBuffered = True
        For Each l As Label In {caption, unitLabel}
            l.AutoSize = True
            l.BackColor = Color.Transparent
            l.Font = New Font("Microsoft Tai Le", 9.75)
        Next
        box.Size = New Size(50, 22)
        box.Font = New Font("Microsoft Tai Le", 9.75)
        box.TextAlign = HorizontalAlignment.Right
        Controls.AddRange(New Control() {caption, box, unitLabel})
        layoutParts()
    End Sub

    Public Property ComponentName As String
        Get
            Return caption.Text
        End Get
        Set(ByVal value As String)
            caption.Text = value
            layoutParts()
        End Set
    End Property

    Public Property Unit As String
        Get
            Return unitLabel.Text
        End Get
        Set(ByVal value As String)
            unitLabel.Text = value
            layoutParts()
        End Set
    End Property

    Public Shadows Function get_Value() As String
        Return Value
    End Function

    Public Shadows Sub set_Value(ByVal v As Single)
        Value = v
    End Sub

    Private Sub layoutParts()
        caption.Location = New Point(3, 8)
        box.Location = New Point(caption.Right + 4, 5)
        unitLabel.Location = New Point(box.Right + 4, 8)
    End Sub

    ' Only a number is taken: a digit, one decimal point, a leading minus and editing keys.
    Private Sub box_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles box.KeyPress
        Dim c As Char = e.KeyChar
        If Char.IsControl(c) OrElse Char.IsDigit(c) Then Return
        If c = "."c AndAlso Not box.Text.Contains(".") Then Return
        If c = "-"c AndAlso box.SelectionStart = 0 AndAlso Not box.Text.Contains("-") Then Return
        e.Handled = True
    End Sub

    ' A text that is no number yet ("", "-", ".") is not passed on, as the owners convert it.
    Private Sub box_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles box.TextChanged
        If box.Text = "" OrElse IsNumeric(box.Text) Then RaiseEvent valueChanged(Me, e)
    End Sub
End Class

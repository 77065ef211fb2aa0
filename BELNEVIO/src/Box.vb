''' <summary>
''' A framed settings box: Labels text lines (txt(0) is the title) over Dropdowns lists, 20 px a
''' line and 30 px a list, so a box of one line and one list is 54 px high. The lines and lists
''' sit on back, the panel that covers the box, so box_clickable can take its clicks and hover.
''' </summary>
Public Class Box
    Inherits UserControl

    Protected back As New Panel
    Protected txt(-1) As Label
    Private combos(-1) As ComboBox
    Private labelTexts() As String
    Private comboItems() As String

    Public Event dropdownEdit()

    Public Sub New()
        Me.AutoSize = True
        Me.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = Color.Transparent
        Me.ForeColor = Color.White
        Me.Margin = New Padding(0)
        Me.DoubleBuffered = True
        back.BackColor = Color.Transparent
        back.BorderStyle = BorderStyle.FixedSingle
        Controls.Add(back)
        ' Three lines to start with, so a derived box (box_clickable) can take the clicks of all of
        ' them in its constructor; the designer then sets the counts it needs.
        Labels = 3
        Dropdowns = 1
    End Sub

    <System.ComponentModel.Browsable(True)> _
    Public Property Labels As Integer
        Get
            Return txt.Length
        End Get
        Set(ByVal value As Integer)
            ' Lines already there stay, with their handlers; only new ones are made.
            For i As Integer = value To txt.Length - 1
                back.Controls.Remove(txt(i))
            Next
            Dim first As Integer = txt.Length
            ReDim Preserve txt(value - 1)
            For i As Integer = first To value - 1
                txt(i) = New Label With {.AutoSize = True, .BackColor = Color.Transparent, .Text = ""}
                txt(i).Font = If(i = 0, New Font("Microsoft Tai Le", 8.25, FontStyle.Bold), New Font("Microsoft Tai Le", 7.25))
                back.Controls.Add(txt(i))
            Next
            sizeLabel()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property Dropdowns As Integer
        Get
            Return combos.Length
        End Get
        Set(ByVal value As Integer)
            For i As Integer = value To combos.Length - 1
                back.Controls.Remove(combos(i))
            Next
            Dim first As Integer = combos.Length
            ReDim Preserve combos(value - 1)
            For i As Integer = first To value - 1
                combos(i) = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Font = New Font("Microsoft Tai Le", 7.25)}
                AddHandler combos(i).SelectedIndexChanged, AddressOf comboEdited
                back.Controls.Add(combos(i))
            Next
            sizeLabel()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property setTexts() As String()
        Get
            Return labelTexts
        End Get
        Set(ByVal value As String())
            labelTexts = value
            If value IsNot Nothing Then
                For i As Integer = 0 To Math.Min(value.Length, txt.Length) - 1
                    txt(i).Text = value(i)
                Next
            End If
            sizeLabel()
        End Set
    End Property

    ''' <summary>One comma-separated item list per dropdown, as in MultipleComboboxes.</summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property setDropdowns() As String()
        Get
            Return comboItems
        End Get
        Set(ByVal value As String())
            comboItems = value
            If value IsNot Nothing Then
                For i As Integer = 0 To Math.Min(value.Length, combos.Length) - 1
                    set_dropVals(i, Split(value(i), ","))
                Next
            End If
            sizeLabel()
        End Set
    End Property

    Public Function index(ByRef i As Integer) As Integer
        Return combos(i).SelectedIndex
    End Function

    ''' <summary>Adds the texts not yet in dropdown index, so a repeated call adds nothing.</summary>
    Public Sub set_dropVals(ByRef index As Integer, ByRef str() As String)
        For Each s As String In str
            If combos(index).FindStringExact(s) < 0 Then combos(index).Items.Add(s)
        Next
    End Sub

    Public Sub set_drop(ByRef i As Integer, ByRef val As Integer)
        combos(i).SelectedIndex = val
    End Sub

    Private Sub comboEdited(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent dropdownEdit()
    End Sub

    ''' <summary>Centres the lines and lists again after a text or font change.</summary>
    Protected Sub sizeLabel()
        Dim w As Integer = 75
        For Each l As Label In txt
            w = Math.Max(w, l.PreferredWidth + 10)
        Next
        back.Size = New Size(w, 4 + 20 * txt.Length + 30 * combos.Length)
        For i As Integer = 0 To txt.Length - 1
            txt(i).Location = New Point((w - txt(i).PreferredWidth) \ 2, 2 + 20 * i)
        Next
        For i As Integer = 0 To combos.Length - 1
            combos(i).Size = New Size(w - 10, 22)
            combos(i).Location = New Point(4, 6 + 20 * txt.Length + 30 * i)
        Next
    End Sub
End Class

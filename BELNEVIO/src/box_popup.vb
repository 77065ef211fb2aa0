' A form with two captioned dropdowns stacked vertically, each caption sitting 20 pixels above its
' combo box. Callers fill the combos with set_dropVals, pick a starting item with set_drop,
' retitle captions with set_label, and read choices through get_Val or index once firstCombo or
' secondCombo fires. set_label goes through a private event so every caption is recentered after
' its text changes.
Imports Microsoft.VisualBasic
Public Class box_popup
    Private labels() As Label = {}
    Private drops() As ComboBox = {}
    Public labelTexts() As String
    Public comboItems() As String

    Sub New()
        InitializeComponent()
        StartPosition = FormStartPosition.CenterParent
        DoubleBuffered = True

        ReDim labels(1)
        ReDim drops(1)

        labels(0) = New Label
        With labels(0)
            .AutoSize = True
            .Text = "Label0"
            ' Each control is centered by placing its left edge at half the client width minus
            ' half its preferred width; for a 300-pixel client and a 60-pixel label, x = 150 - 30
            ' = 120.
            .Location = New Point(0.5 * Me.ClientSize.Width - 0.5 * labels(0).PreferredSize.Width, 11)
        End With
        labels(1) = New Label
        With labels(1)
            .AutoSize = True
            .Text = "Label1"
            .Location = New Point(0.5 * Me.ClientSize.Width - 0.5 * labels(1).PreferredSize.Width, 61)
        End With
        drops(0) = New ComboBox
        With drops(0)
            .Size = New Size(285, 21)
            .Location = New Point(0.5 * Me.ClientSize.Width - 0.5 * drops(0).PreferredSize.Width, 31)
        End With
        drops(1) = New ComboBox
        With drops(1)
            .Size = New Size(285, 21)
            .Location = New Point(0.5 * Me.ClientSize.Width - 0.5 * drops(1).PreferredSize.Width, 81)
        End With
        Me.Controls.Add(labels(0))
        Me.Controls.Add(labels(1))
        Me.Controls.Add(drops(0))
        Me.Controls.Add(drops(1))

        AddHandler drops(0).SelectedIndexChanged, AddressOf editFirstCombo
        AddHandler drops(1).SelectedIndexChanged, AddressOf editSecondCombo

    End Sub
    Public Sub set_label(ByRef index As Integer, ByRef str As String)
        labels(index).Text = str
        RaiseEvent resizeLabel()
    End Sub
    Private Event resizeLabel()
    ''' <summary>
    ''' Row i's caption sits at y = 11 + 50 i, so label 0 lands at 11 and label 1 at 61, matching
    ''' the constructor; recentering is needed because AutoSize changes the preferred width with the
    ''' text.
    ''' </summary>
    Private Sub sizeLabel() Handles Me.resizeLabel
        'Takes the label and resizes it so that its center is always in line with the box
        For i As Integer = 0 To labels.Length - 1
            labels(i).Location = New Point(0.5 * Me.ClientSize.Width - 0.5 * labels(i).PreferredSize.Width, 11 + i * 50)
        Next
    End Sub

    ''' <summary>
    ''' Items are appended without clearing, so repeated calls accumulate entries, duplicates
    ''' included.
    ''' </summary>
    Sub set_dropVals(ByRef index As Integer, ByRef str() As String)
        'Sets the items in the combobox
        For i As Integer = 0 To str.Length - 1
            drops(index).Items.Add(str(i))
        Next
    End Sub

    ''' <summary>
    ''' Changing SelectedIndex raises SelectedIndexChanged, so this also fires firstCombo or
    ''' secondCombo; a value outside -1 to Items.Count - 1 throws.
    ''' </summary>
    Sub set_drop(ByRef i As Integer, ByRef val As Integer)
        'Sets the initial condition for the combobox
        drops(i).SelectedIndex = val
    End Sub

    Function get_Val(ByRef i As Integer) As String
        ' Returns Nothing when no item is selected; index returns -1 in that case.
        Return drops(i).SelectedItem
    End Function

    Function index(ByRef i As Integer) As Integer
        Return drops(i).SelectedIndex
    End Function

    ''' <summary>
    ''' The events carry no arguments, so handlers read the new choice through get_Val or index.
    ''' </summary>
    Public Event firstCombo()
    Private Sub editFirstCombo()
        RaiseEvent firstCombo()
    End Sub
    Public Event secondCombo()
    Private Sub editSecondCombo()
        RaiseEvent secondCombo()
    End Sub

    Private Sub exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Exit_button1.Click
        Me.Close()
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' The rectangle is one pixel smaller than the window because DrawRectangle covers width
        ' plus one pixels, which keeps the black border inside the form.
        Dim rect As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        e.Graphics.DrawRectangle(Pens.Black, rect)
    End Sub
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000    'removes the blink from the buttons
            Return cp
        End Get
    End Property
End Class

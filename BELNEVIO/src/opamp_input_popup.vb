''' <summary>
''' A popup form holding a caption label, a dropdown and an op-amp input picture, drawn inside a
''' black border. The owner fills the list with set_dropVals, picks an entry with set_drop and sets
''' the caption with set_label, then reads the choice through get_Val or index. Each selection
''' change is raised as dropdownEdited. Setting Flipped reruns editState, which moves the label and
''' dropdown down 25 pixels and turns the picture upside down.
''' </summary>
Public Class opamp_input_popup
    Inherits System.Windows.Forms.Form
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        Me.InitializeControls()
        Me.editState()
        ' editState places the controls; they are added once, here.
        Me.Controls.AddRange(New Control() {Me.title, Me.combo, Me.opamp})
        CType(Me.opamp, System.ComponentModel.ISupportInitialize).BeginInit()
    End Sub
    Private Sub InitializeControls()
        Me.AutoSize = True
        Me.StartPosition = FormStartPosition.CenterParent
        Me.DoubleBuffered = True
        With Me.title
            .AutoSize = True
            .Font = New Font("Microsoft Tai Le", 8.25)
            .ForeColor = Color.Black
        End With
        With Me.combo
            .Size = New Size(120, 22)
        End With
    End Sub

    Private Sub editState()
        'to edit the location of the controls if the title needs to be in a different place
        Select Case Me.flip
            Case True
                With Me.title
                    .Location = New Point(5, 30)
                End With
                With Me.combo
                    .Location = New Point(5, 50)
                End With
                ' Removing before adding keeps a single subscription, since this method runs again
                ' each time Flipped is set; otherwise every toggle would add another
                ' dropdownEdited per change.
                RemoveHandler Me.combo.SelectedIndexChanged, AddressOf dropdownChange
                AddHandler Me.combo.SelectedIndexChanged, AddressOf dropdownChange
                bmp = My.Resources.Resources.ResourceManager.GetObject("opampinput")
                ' Rotate180FlipX equals a flip about the horizontal axis, so the picture is turned
                ' upside down but not mirrored left to right.
                bmp.RotateFlip(RotateFlipType.Rotate180FlipX)
                With Me.opamp
                    .BackgroundImage = bmp
                    .BackgroundImageLayout = ImageLayout.None
                    .Location = New Point(120, 17)
                    .BackColor = Color.Transparent
                    .Size = New Size(81, 54)
                End With
            Case False
                With Me.title
                    .Location = New Point(5, 5)
                End With
                With Me.combo
                    .Location = New Point(5, 25)
                End With
                RemoveHandler Me.combo.SelectedIndexChanged, AddressOf dropdownChange
                AddHandler Me.combo.SelectedIndexChanged, AddressOf dropdownChange
                bmp = My.Resources.Resources.ResourceManager.GetObject("opampinput")
                With Me.opamp
                    .BackgroundImage = bmp
                    .BackgroundImageLayout = ImageLayout.None
                    .Location = New Point(120, 17)
                    .BackColor = Color.Transparent
                    .Size = New Size(81, 54)
                End With
        End Select
    End Sub

    Private Sub exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Exit_button1.Click
        ' A form shown with ShowDialog is only hidden by Close, not disposed, so the same instance and its values can be shown again.
        Me.Close()
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' DrawRectangle covers width plus one pixel, so subtracting one keeps the right and bottom
        ' edges visible; on a 200 by 100 form the outline spans x 0 to 199 and y 0 to 99.
        Dim rtangle As Rectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        e.Graphics.DrawRectangle(Pens.Black, rtangle)
    End Sub

    Public title As New System.Windows.Forms.Label
    Dim combo As New System.Windows.Forms.ComboBox
    Dim opamp As New System.Windows.Forms.PictureBox
    Dim bmp As New Bitmap(Me.Width, Me.Height)

    ''' <summary>
    ''' Assigning this field directly skips the relayout; only the Flipped setter calls editState.
    ''' </summary>
    Public flip As Boolean
    Public comboItems() As String = New String() {}

    Public Function get_Val() As String
        ' Nothing while no item is selected.
        Return combo.SelectedItem
    End Function
    Public Function index() As Integer
        Return combo.SelectedIndex
    End Function

    Public Sub set_dropVals(ByRef str() As String)
        ' Entries are replaced, not appended; an empty array leaves the list empty.
        combo.Items.Clear()
        Dim i As Integer
        For i = 0 To str.Length - 1
            Me.combo.Items.Add(str(i))
        Next
    End Sub

    Public Sub set_drop(ByRef val As Integer)
        ' Accepts -1 up to Items.Count - 1, other values throw ArgumentOutOfRangeException; a
        ' changed index raises dropdownEdited through dropdownChange.
        combo.SelectedIndex = val
    End Sub

    Public Sub set_label(ByRef str As String)
        title.Text = str
    End Sub


    'dropdown has been edited
    Public Event dropdownEdited()
    Private Sub dropdownChange(ByVal sender As Object, ByVal e As System.EventArgs)
        ' No data is passed, so handlers read get_Val or index for the new choice.
        RaiseEvent dropdownEdited()
    End Sub

    <System.ComponentModel.Browsable(True)> _
Public Property Flipped() As Boolean
        Get
            Return flip
        End Get
        Set(ByVal Value As Boolean)
            flip = Value
            'change the location of the label
            editState()
            Me.Invalidate()
        End Set
    End Property
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORing the bit in keeps every extended style the base form already set.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class

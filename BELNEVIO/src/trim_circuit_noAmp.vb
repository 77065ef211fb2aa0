Public Class trim_circuit_noAmp

    'Box control objects
    Dim circuit As New PictureBox
    ''' <summary>
    ''' Both arrays stay empty until InitializeControls. After that every public index runs from 0
    ''' to 3.
    ''' </summary>
    Dim labels() As Label = {}
    Dim combos() As ComboBox = {}

    'Selected index variable
    Public s As Integer

    'Box control array retrieval
    Private labelTexts(-1) As String
    Private comboItems(-1) As String

    'Constructor for trim_circuit_noAmp
    Public Sub New()

        'Initializes all components
        InitializeComponent()
        InitializeControls()

    End Sub

    'Initializes all controls to the proper size, location, and attributes 
    Private Sub InitializeControls()

        ' ReDim to an upper bound of 3 gives four elements.
        ReDim labels(3)
        ReDim combos(3)

        For i = 0 To labels.Length - 1
            labels(i) = New Label()
            With labels(i)
                .Font = New Font("Microsoft Tai Le", 8.25)
                .ForeColor = SystemColors.HotTrack
                .Text = "label" & i
                .AutoSize = True
            End With
        Next

        ' Label i sits to the left of dropdown i at about the same height.
        labels(0).Location = New Point(0, 0)
        labels(1).Location = New Point(18, 30)
        labels(2).Location = New Point(147, 77)
        labels(3).Location = New Point(181, 33)

        For i = 0 To combos.Length - 1
            combos(i) = New ComboBox()
            With combos(i)
                .Size = New Size(60, 20)
            End With
        Next

        combos(0).Location = New Point(62, 0)
        combos(1).Location = New Point(62, 27)
        combos(2).Location = New Point(225, 74)
        combos(3).Location = New Point(251, 30)

        For i = 0 To 3
            AddHandler combos(i).SelectedIndexChanged, AddressOf val_changed
        Next

        circuit = New PictureBox()
        With circuit
            .BackgroundImage = My.Resources.trim_special
            .BackgroundImageLayout = ImageLayout.None
            .Size = New Size(410, 87)
            .Location = New Point(96, 8)
            .BackColor = Color.Transparent
        End With

        With Me.Controls
            For i = 0 To 3 Step 1
                .Add(labels(i))
                .Add(combos(i))
            Next
            ' Added last so it sits behind the labels and dropdowns that overlap it.
            .Add(circuit)
        End With
        CType(circuit, System.ComponentModel.ISupportInitialize).BeginInit()

        Me.AutoSize = True
        Me.BackColor = Color.Transparent
        Me.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DoubleBuffered = True
    End Sub

    'Sets the label at the int index to string
    Public Sub set_label(ByRef index As Integer, ByRef str As String)
        labels(index).Text = str
    End Sub

    'Sets the dropdown at int index to consist of all values in array str
    Public Sub set_items(ByRef index As Integer, ByRef str() As String)
        For i = 0 To str.Length - 1
            ' FindStringExact ignores case and returns -1 when nothing matches. Existing items are
            ' kept, and duplicates are skipped.
            If combos(index).FindStringExact(str(i)) <= -1 Then
                combos(index).Items.Add(str(i))
            End If
        Next
    End Sub

    'Sets the dropdown at int index to consist of all values within int startVal and int endVal
    Public Sub set_range(ByRef index As Integer, ByRef startVal As Integer, ByRef endVal As Integer)
        ' Unlike set_items, this replaces the list. Str puts a leading space before non-negative
        ' numbers, so a range of 0 to 2 gives " 0", " 1" and " 2". If startVal is greater than
        ' endVal, the list ends up empty.
        combos(index).Items.Clear()
        For i = startVal To endVal
            combos(index).Items.Add(Str(i))
        Next
        If combos(index).FindStringExact(" ") > -1 Then
            combos(index).Items.Remove(" ")
        End If
    End Sub

    'Sets the value of the control at int index to int val
    Public Sub set_value(ByRef index As Integer, ByRef val As Integer)
        ' val is an item position, not the displayed text. -1 clears the selection.
        combos(index).SelectedIndex = val
    End Sub

    'Gets the value of the control at int i
    Public Function get_value(ByRef i As Integer) As String
        ' Returns the position as text, for example "2", or "-1" when nothing is selected.
        Return combos(i).SelectedIndex
    End Function

    Public Event trimEdited(ByVal sender As Object, ByVal e As EventArgs)

    'Records the changed dropdown and raises the trimEdited event
    Private Sub val_changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' s tells trimEdited handlers which dropdown changed. A change made through set_value also
        ' raises the event.
        For i = 0 To 3 Step 1
            If sender Is combos(i) Then
                Me.s = i
            End If
        Next
        RaiseEvent trimEdited(sender, e)
    End Sub

    'Control the set texts of labels similar to the .Text property
    <System.ComponentModel.Browsable(True)> _
    Public Property setTexts() As String()
        Get
            Return labelTexts
        End Get
        Set(ByVal value() As String)
            labelTexts = value
            If Not labelTexts Is Nothing Then
                ' Uses up to four entries. Any extra entries are ignored.
                For j = 0 To Math.Min(labels.Length, labelTexts.Length) - 1
                    set_label(j, labelTexts(j))
                Next
            End If
            Invalidate()
        End Set
    End Property

    'Control the set dropdowns similar to the .Items property
    <System.ComponentModel.Browsable(True)> _
    Public Property setDropdowns() As String()
        Get
            Return comboItems
        End Get
        Set(ByVal value() As String)
            comboItems = value
            If Not comboItems Is Nothing Then
                For j = 0 To Math.Min(combos.Length, comboItems.Length) - 1
                    ' Each entry is a comma-separated list, so "1,2,4" adds three items to that
                    ' dropdown.
                    Dim dropString As String() = Split(comboItems(j), ",")
                    set_items(j, dropString)
                Next
            End If
            Invalidate()
        End Set
    End Property

    'Implements ability to draw on glass
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class

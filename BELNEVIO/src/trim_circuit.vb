Imports System.ComponentModel

''' <summary>
''' Draws a trim circuit image with NumberOfTrims label and dropdown pairs, and raises trimEdited
''' with s set to the index of the edited dropdown.
''' </summary>
Public Class trim_circuit
    Dim circuit As New PictureBox
    ''' <summary>
    ''' Resized to three entries in InitializeControls whatever trimNum is; only the first trimNum
    ''' are added to Controls.
    ''' </summary>
    Dim labels(-1) As Label 'holds off sets and trims
    Dim combos(-1) As ComboBox 'holds values used for offset calculations
    ''' <summary>
    ''' Written before trimEdited is raised, so handlers can read it to learn which dropdown
    ''' changed.
    ''' </summary>
    Public s As Integer 'holds which combobox has been edited
    Dim trimNum As Integer = 1
    Dim labelTexts(-1) As String
    Dim comboItems(-1) As String

    'constructor
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitializeControls()
        UpdateControls()

    End Sub

    'method to create default controls and size
    Private Sub InitializeControls()
        Me.AutoSize = True

        Me.BackColor = Color.Transparent
        ' The control sizes itself to its children, so its size follows the chosen layout.
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DoubleBuffered = True

        'initialize full arrays for later use
        ReDim labels(2)
        ReDim combos(2)

        'use look to initialize the labels to hold proper info
        For i As Integer = 0 To 2
            labels(i) = New Label
            combos(i) = New ComboBox

            With labels(i)
                .Font = New Font("Microsoft Tai Le", 8.25)
                .ForeColor = SystemColors.HotTrack
                .AutoSize = True

            End With

        Next

        'setting up trim circuit
        With circuit
            .BackColor = Color.Transparent
            .BackgroundImageLayout = ImageLayout.None
        End With

    End Sub

    'Method to style controls according to the NumberOfTrims Property
    Private Sub UpdateControls()
        'code controlling what combo boxes will look like based on
        If trimNum = 1 Then

            With labels(0)
                .Location = New Point(180, 50)

                .Text = "Trim Value = "

            End With

            'settings the properties of labels and combo
            With combos(0)
                .Size = New Size(40, 22)
                .Location = New Point(265, 45)
            End With

            ' Removing before adding keeps a single subscription when NumberOfTrims is set
            ' repeatedly; otherwise trimEdited would fire once per extra subscription.
            RemoveHandler combos(0).SelectedIndexChanged, AddressOf val_changed
            AddHandler combos(0).SelectedIndexChanged, AddressOf val_changed

            'setting the properites of the picturebox
            With circuit
                ' Location is not set for one trim, so the picture keeps the position left by an
                ' earlier layout.
                .BackgroundImage = My.Resources.trimcircuit
                .Size = New Size(253, 68)

            End With

        ElseIf trimNum = 2 Then
            With labels(0)
                .Location = New Point(187, 5)

                .Text = "Trim 1"
            End With

            With labels(1)
                .Location = New Point(2, 82)

                .Text = "Trim 2"
            End With

            'settings the properties of labels and combo
            With combos(0)
                .Size = New Size(110, 22)
                .Location = New Point(189, 20)
            End With

            With combos(1)
                .Size = New Size(55, 22)
                .Location = New Point(87, 77)

            End With

            ' All three dropdowns are wired even though only two are shown.
            For i As Integer = 0 To combos.Length - 1
                RemoveHandler combos(i).SelectedIndexChanged, AddressOf val_changed
                AddHandler combos(i).SelectedIndexChanged, AddressOf val_changed

            Next

            'setting the properites of the picturebox
            With circuit
                .BackgroundImage = My.Resources._2trimcircuit
                .Size = New Size(251, 80)
                .Location = New Point(4, 22)
            End With

        ElseIf trimNum = 3 Then
            'setting the properites of label
            With labels(0)


                .Location = New Point(79, 4)
                .Text = "Offset Trim"

            End With

            'setting the properites of label
            With labels(1)


                .Location = New Point(55, 81)
                .Text = "Digital Offset Trim"

            End With

            'setting the properites of label
            With labels(2)


                .Location = New Point(180, 4)
                .Text = "Gain Trim"

            End With
            'setting the properites of combo
            With combos(0)
                .Size = New Size(59, 22)
                .Location = New Point(82, 20)

            End With

            'setting the properites of combo
            With combos(1)
                .Size = New Size(59, 22)
                .Location = New Point(83, 95)

            End With
            'setting the properites of combo
            With combos(2)
                .Size = New Size(59, 22)
                .Location = New Point(185, 20)

            End With

            For i As Integer = 0 To combos.Length - 1
                RemoveHandler combos(i).SelectedIndexChanged, AddressOf val_changed
                AddHandler combos(i).SelectedIndexChanged, AddressOf val_changed

            Next

            'setting the properites of the picturebox
            With circuit
                .BackgroundImage = My.Resources._3trimcircuit
                .Size = New Size(253, 68)
                .Location = New Point(4, 26)

            End With
        End If
        ' Labels and dropdowns go in first, so the circuit, added last, sits behind them in
        ' z-order.
        With Me.Controls

            'add each control to the form
            For i As Integer = 0 To Me.trimNum - 1
                .Add(labels(i))
                .Add(combos(i))

            Next

            .Add(circuit)

        End With

        'initializing background image for circuit aafter adding to form
        CType(circuit, System.ComponentModel.ISupportInitialize).BeginInit()
    End Sub


    'method that sets the range of values for the specified combobox
    Public Sub set_range(ByRef index As Integer, ByRef startVal As Integer, ByRef endVal As Integer)
        'clear combo box
        combos(index).Items.Clear()

        'set all values inside combobox
        For i As Integer = startVal To endVal
            ' Items are every integer from startVal to endVal inclusive; set_range(0, 5, 8) gives
            ' "5" to "8", so position 2 means 7. If startVal is greater than endVal, the list is
            ' empty.
            combos(index).Items.Add(i.ToString)

        Next

        If combos(index).FindStringExact(" ") > -1 Then
            combos(index).Items.Remove(" ")

        End If
    End Sub

    'the index of the selected value in the specified combobox- note that is will this have to be converted to a value via the range method
    Public Property value(ByVal index As Integer) As Integer
        Get
            ' Returns -1 when nothing is selected; with a range, the value is startVal plus this
            ' index.
            Return combos(index).SelectedIndex
        End Get
        Set(ByVal val As Integer)
            ' val is a position in Items, not the displayed number; -1 clears the selection.
            combos(index).SelectedIndex = val
        End Set
    End Property

    'Method that allows the programmer to input specific values and have them put in the list
    Public Sub set_items(ByRef index As Integer, ByRef str() As String)
        For i As Integer = 0 To str.Length - 1
            ' Existing entries are skipped; FindStringExact ignores case, so entries differing
            ' only in case are skipped too.
            If combos(index).FindStringExact(str(i)) <= -1 Then
                combos(index).Items.Add(str(i))
            End If
        Next

    End Sub

    'method sets the labels for off sets and trims
    Public Sub set_label(ByRef index As Integer, ByRef str As String)
        labels(index).Text = str

    End Sub

    'setting the event for when the input is changed
    Public Event trimEdited(ByVal sender As Object, ByVal e As System.EventArgs)

    'modeled after val_changed to make sure the index is specified correctly
    Private Sub val_changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only shown dropdowns are checked; if none matches, s keeps its previous value.
        For i As Integer = 0 To Me.trimNum - 1
            'find out if the selected index for which index group was edited
            If sender Is combos(i) Then
                s = i
            End If
        Next

        'reraise the event to be handled by offset_and_gain form
        RaiseEvent trimEdited(sender, e)

    End Sub

    'property to store number of trims
    <Browsable(True)> _
    Public Property NumberOfTrims() As Integer
        Get
            Return trimNum
        End Get
        Set(ByVal value As Integer)

            'setting the value
            trimNum = value

            'clear all controls
            Me.Controls.Clear()

            'update controls to meet new standards
            UpdateControls()

            'redraw controls based on updates
            Me.Invalidate()
        End Set
    End Property

    'property for testing array passing to component
    <Browsable(True)> _
    Public Property setTexts() As String()
        Get
            Return labelTexts
        End Get
        Set(ByVal value As String())

            'setting the value
            labelTexts = value

            'set values if not equal to null
            If labelTexts IsNot Nothing Then

                'update controls
                For i As Integer = 0 To labelTexts.Length - 1
                    ' Texts map to labels by index; more than three entries throws.
                    set_label(i, labelTexts(i))

                Next

            End If

            'redraw controls based on updates
            Me.Invalidate()
        End Set
    End Property

    'property for testing array passing to component
    <Browsable(True)> _
    Public Property setDropdowns() As String()
        Get
            ' Each entry is a comma-separated item list for the dropdown at the same index, added
            ' without clearing. For example, {"1,2", "x"} gives dropdown 0 "1" and "2" and
            ' dropdown 1 "x". Spaces are not trimmed.
            Return comboItems
        End Get
        Set(ByVal value As String())

            'setting the value
            comboItems = value

            'update controls if not null
            If comboItems IsNot Nothing Then

                'for each value in the comboItems array
                For i As Integer = 0 To comboItems.Length - 1

                    'use split to eliminate comma
                    Dim str As String() = Split(comboItems(i), ",")

                    'set items
                    set_items(i, str)
                Next

            End If

            'redraw controls based on updates
            Me.Invalidate()
        End Set
    End Property

    'effective way to implement double buffering
    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is WS_EX_COMPOSITED, which double-buffers the control together with its
            ' children.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class

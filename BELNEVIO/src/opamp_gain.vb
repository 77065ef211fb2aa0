Imports System.ComponentModel

''' <summary>
''' Gain picker drawn over the op amp image. gainEdited fires on every selection change, including
''' changes made from code.
''' </summary>
Public Class opamp_gain
    Dim gain As New coloredComboBox
    Dim title As New Label
    Dim gainValues() As String 'the array of dropdown gain options of the op amp
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        'sets the background to transparent
        Me.BackColor = Color.Transparent
        Me.AutoSize = True
        Me.DoubleBuffered = True

        'automatically creates the Gain Label - position, font, color, etc.
        'set title
        title.AutoSize = True
        title.Text = "Gain = "
        title.Font = New Font("Microsoft Tai Le", 8.25!)
        title.ForeColor = System.Drawing.SystemColors.HotTrack
        title.Location = New Point(30, 55)
        Me.Controls.Add(title)

        'Automatically creates the Gain ComboBox - position, and an event handler
        'set gain combobox
        gain.Size = New Size(45, 22)
        gain.Location = New Point(75, 50)
        gain.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        gain.DropDownStyle = ComboBoxStyle.DropDownList
        gain.BackColor = Color.White
        gain.FlatStyle = FlatStyle.Flat
        gain.DropDownHeight = 100
        Me.Controls.Add(gain)

        'handles the combobox when it changes (triggers another getter function to return defined val)
        AddHandler gain.SelectedIndexChanged, AddressOf Me.gain_change

        'set background image
        Me.BackgroundImage = My.Resources.opamp_gain
        Me.BackgroundImageLayout = ImageLayout.None
        Me.BackColor = Color.Transparent

        ' AutoSize is on, so the control can still grow past 52x62 to fit the box, whose right
        ' edge is at 75+45=120.
        Me.Size = New Size(52, 62)

    End Sub

    'Setter and Getter Methods

    'This method assigns a list of all resistive trim options for the current op amp
    Public Sub set_gainVals(ByRef str() As String)
        ' Items are only appended and never cleared, so each call adds to the list.
        ' FindStringExact ignores case, so "X" and "x" count as one entry.
        For i = 0 To str.Length - 1
            'if the current value already exists in the dropdown, don't add it again
            If gain.FindStringExact(str(i)) > -1 Then : Continue For : End If
            gain.Items.Add(str(i))
        Next
    End Sub

    'this method returns the currently selected gain value (string)
    Public Function get_trim() As String
        ' Returns Nothing while no item is selected, that is, while the index is -1.
        Return gain.SelectedItem
    End Function

    'sets the initial array selection based on an index passed into the parameter
    Public Sub set_initGain(ByRef val As Integer)
        ' val must be from -1 to Items.Count-1 or the ComboBox throws. A changed index also raises
        ' gainEdited.
        gain.SelectedIndex = val
    End Sub

    'this method returns the currently selected index of the dropdown combobox
    Public Function index() As Integer
        Return gain.SelectedIndex
    End Function

    'Create a new event that triggers when the user modifies the current gain through the dropdown menu
    Public Event gainEdited(ByVal sender As Object, ByVal e As System.EventArgs)

    'When the selected index changes in the gain dropdown (basicly detects user input and checks if there was a change in value)...
    Private Sub gain_change(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent gainEdited(Me, e) 'RaiseEvent triggers actions from outside this object
    End Sub

    'We want to provide a method to edit the Gain at design-time.
    <Browsable(True)> Public Property setGainValues() As String()
        Get
            Return gainValues
        End Get
        Set(ByVal value() As String)
            ' value must not be Nothing, because set_gainVals reads its Length.
            gainValues = value
            set_gainVals(gainValues)
            Me.Invalidate()
        End Set
    End Property

    'Add Graphic Improvements using this
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim parameters As CreateParams = MyBase.CreateParams
            ' WS_EX_COMPOSITED paints the control and its children in one double-buffered pass,
            ' which cuts flicker where transparent children overlap the background image.
            parameters.ExStyle = parameters.ExStyle Or &H2000000 ' Turn on WS_EX_COMPOSITED 
            Return parameters
        End Get
    End Property

End Class

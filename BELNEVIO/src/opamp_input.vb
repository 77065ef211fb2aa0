Imports System.ComponentModel

''' <summary>
''' Op amp input shown as a caption and value dropdown beside an op amp image, or as a fixed value
''' in place of the dropdown, with the image optionally mirrored. ocpEdited fires on every dropdown
''' index change.
''' </summary>
Public Class opamp_input
    Dim title As Label
    Dim opamp As New PictureBox
    Dim dropdown As ComboBox
    Dim flipped As Boolean = False
    Dim bmp As Bitmap 'bitmap for flip/mirror
    Dim comboItems() As String 'combobox items list
    Dim constantVal As String = "" 'constant input value
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.DoubleBuffered = True

        editInputs()

    End Sub

    Public Sub set_currVals(ByRef str() As String)
        'Resets everything in the dropdown (Ex. item 1, item2, item1, etc...)
        dropdown.Items.Clear()
        For i = 0 To str.Length - 1
            'if the current value already exists in the dropdown, don't add it again
            If dropdown.FindStringExact(str(i)) > -1 Then : Continue For : End If
            dropdown.Items.Add(str(i))
        Next
    End Sub

    'this method sets the initial array selection based on an index passed into the parameter
    Public Sub set_initCurr(ByRef val As Integer)
        ' val must be from -1 to Items.Count-1, as for any ComboBox. A changed index raises
        ' ocpEdited.
        dropdown.SelectedIndex = val
    End Sub

    'this method returns the currently selected index of the dropdown combobox
    Public Function index() As Integer
        Return dropdown.SelectedIndex
    End Function

    'creates the text, combobox, and images for the inputs and outputs
    Private Sub editInputs()
        ' Each call builds a new label and dropdown, so text, items and a constant set earlier are
        ' lost. Set isFlipped before setText, setDropdowns and setConstant.
        If flipped = False Then
            Me.BackColor = Color.Transparent
            Me.AutoSize = True
            '''Initialize the title/label
            title = New Label
            With title
                .AutoSize = True
                .Text = "title"
                .Font = New Font("Microsoft Tai Le", 8.25!)
                .ForeColor = System.Drawing.SystemColors.HotTrack
                .Location = New Point(0, 7)
            End With
            '''Initialize the dropdown menu
            dropdown = New ComboBox
            With dropdown
                .Size = New Size(125, 22)
                .Location = New Point(0, 22)
            End With
            AddHandler dropdown.SelectedIndexChanged, AddressOf Me.curr_change
            '''Load the op amp image
            bmp = My.Resources.opampinput
            With opamp
                .BackgroundImage = bmp
                .BackgroundImageLayout = ImageLayout.None
                ' The dropdown spans x 0 to 125, so the image overlaps its right 20 pixels.
                ' Controls added earlier sit in front, which keeps the dropdown above the image.
                .Location = New Point(105, 15)
                .BackColor = Color.Transparent
                .Size = New Size(81, 54)
            End With
            With Me.Controls
                .Add(title)
                .Add(dropdown)
                .Add(opamp)
            End With
            CType(Me.opamp, System.ComponentModel.ISupportInitialize).BeginInit()
        ElseIf flipped = True Then
            Me.BackColor = Color.Transparent
            Me.AutoSize = True
            '''Initialize the title/label
            title = New Label
            With title
                .AutoSize = True
                .Text = "title"
                .Font = New Font("Microsoft Tai Le", 8.25!)
                .ForeColor = System.Drawing.SystemColors.HotTrack
                .Location = New Point(0, 7)
            End With
            '''Initialize the dropdown menu
            dropdown = New ComboBox
            With dropdown
                .Size = New Size(125, 22)
                .Location = New Point(0, 22)
            End With
            AddHandler dropdown.SelectedIndexChanged, AddressOf Me.curr_change
            '''Mirror the image
            bmp = My.Resources.opampinput
            ' Rotate180FlipX is the same as flipping top to bottom only. Left and right stay as
            ' they were.
            bmp.RotateFlip(RotateFlipType.Rotate180FlipX) 'Flip it vertically
            With opamp
                .BackgroundImage = bmp
                .BackgroundImageLayout = ImageLayout.None
                ' Five pixels left of the unflipped position.
                .Location = New Point(100, 15)
                .BackColor = Color.Transparent
                .Size = New Size(81, 54)
            End With
            With Me.Controls
                .Add(title)
                .Add(dropdown)
                .Add(opamp)
            End With
            CType(Me.opamp, System.ComponentModel.ISupportInitialize).BeginInit()
        End If


    End Sub

    'For when we change the image, the controls must be re-established
    Public Sub removeControls()
        Me.Controls.Remove(title)
        title.Dispose()
        Me.Controls.Remove(opamp)
        opamp.BackgroundImage = Nothing
        bmp.Dispose()
        Me.Controls.Remove(dropdown)
        dropdown.Dispose()
    End Sub

    'method to set the label for the current op amp
    Public Sub set_label(ByRef str As String)
        title.Text = str
    End Sub

    'Create a new event that triggers when the user modifies the current input(s) through the dropdown menu
    Public Event ocpEdited()

    ''' <summary>
    ''' VB relaxed delegate conversion lets this parameterless sub handle SelectedIndexChanged.
    ''' </summary>
    Private Sub curr_change()
        RaiseEvent ocpEdited() 'RaiseEvent triggers actions from outside this object
    End Sub

    'We want to provide a method to edit the Comboboxes items at design-time.
    <Browsable(True)> Public Property setDropdowns() As String()
        Get
            Return comboItems
        End Get
        Set(ByVal value() As String)
            comboItems = value
            If Not (comboItems Is Nothing) Then : set_currVals(comboItems) : End If
            Me.Invalidate()
        End Set
    End Property

    'We may want to add a constant value option for the combobox...
    Public Property setConstant() As String
        Get
            Return constantVal
        End Get
        Set(ByVal value As String)
            ' value must not be Nothing, since Equals is called on it. An empty string keeps the
            ' dropdown. A later empty string does not bring back a dropdown already removed.
            constantVal = value
            'Don't switch unless there IS a constant input
            If Not (value.Equals("")) Then
                'Change the combobox to a label
                Me.Controls.Remove(dropdown)
                ' The caption label is reused to show the constant, so a later setText replaces
                ' the constant text.
                With title
                    .AutoSize = True
                    .Text = value
                    .Font = New Font("Microsoft Tai Le", 8.25!)
                    .ForeColor = System.Drawing.SystemColors.HotTrack
                    .Location = New Point(58, 28)
                End With
            End If
            Me.Invalidate()
        End Set
    End Property

    'We want to provide a method to edit the title text at design-time.
    <Browsable(True)> Public Property setText() As String
        Get
            Return title.Text
        End Get
        Set(ByVal value As String)
            title.Text = value
            If Not (title.Text Is Nothing) Then : set_label(value) : End If
            Me.Invalidate()
        End Set
    End Property

    'We want to provide a method to edit the image, depending on the flipped value given.
    <Browsable(True)> Public Property isFlipped() As Boolean
        Get
            Return flipped
        End Get
        Set(ByVal value As Boolean)
            ' removeControls must run first, so the current label, dropdown and image are gone
            ' before editInputs adds new ones.
            flipped = value
            removeControls()
            editInputs()
            Me.Invalidate()
        End Set
    End Property

    'Add Graphic Improvements using this
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim parameters As CreateParams = MyBase.CreateParams
            parameters.ExStyle = parameters.ExStyle Or &H2000000 ' Turn on WS_EX_COMPOSITED 
            Return parameters
        End Get
    End Property

End Class

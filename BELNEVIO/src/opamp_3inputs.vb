' A user control that draws an op-amp picture with three captioned dropdowns around it, one at the
' upper right and two stacked on the left. Options arrive either through set_currVals or through
' the designer-visible setDropdowns, which splits one comma-separated string per dropdown. Any
' selection change runs curr_change, which stores the changed dropdown's position in s before
' raising valEdited, so handlers read s and then get_curr or index to learn what changed.
Imports Microsoft.VisualBasic
Public Class opamp_3inputs
    'opamp size: 100, 109

    Private opamp As New PictureBox
    Private dropdown(2) As ComboBox
    Private title(2) As Label

    Public s As Integer

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.BackColor = Color.Transparent
        ' AutoSize lets the control grow to enclose its children, for example the picture reaching
        ' to x 231 and y 145.
        Me.AutoSize = True
        Me.DoubleBuffered = True

        title(0) = New Label
        With title(0)
            .AutoSize = True
            .Text = "title0"
            .Font = New Font("Microsoft Tai Le", 8.25)
            .ForeColor = System.Drawing.SystemColors.HotTrack
            .Location = New Point(210, 15)
        End With
        title(1) = New Label
        With title(1)
            .AutoSize = True
            .Text = "title1"
            .Font = New Font("Microsoft Tai Le", 8.25)
            .ForeColor = System.Drawing.SystemColors.HotTrack
            .Location = New Point(15, 40)
        End With
        title(2) = New Label
        With title(2)
            .AutoSize = True
            .Text = "title2"
            .Font = New Font("Microsoft Tai Le", 8.25)
            .ForeColor = System.Drawing.SystemColors.HotTrack
            .Location = New Point(15, 110)
        End With

        dropdown(0) = New ComboBox
        With dropdown(0)
            .Size = New Size(55, 22)
            .Location = New Point(210, 30)
        End With
        dropdown(1) = New ComboBox
        With dropdown(1)
            .Size = New Size(120, 22)
            .Location = New Point(15, 55)
        End With
        dropdown(2) = New ComboBox
        With dropdown(2)
            .Size = New Size(120, 22)
            .Location = New Point(15, 125)
        End With

        For i As Integer = 0 To 2
            ' All three combos share one handler, which tells them apart by the sender.
            AddHandler dropdown(i).SelectedIndexChanged, AddressOf curr_change
        Next

        With opamp
            .BackgroundImage = My.Resources.opamp3
            .BackgroundImageLayout = ImageLayout.None
            .Location = New Point(131, 36)
            .BackColor = Color.Transparent
            .Size = New Size(100, 109)
        End With

        With Me.Controls
            For i As Integer = 0 To 2
                .Add(title(i))
                .Add(dropdown(i))
            Next
            .Add(opamp)
        End With
        CType(Me.opamp, System.ComponentModel.ISupportInitialize).BeginInit()
    End Sub

    ''' <summary>
    ''' The list is replaced, not extended. FindStringExact returns -1 when no item matches and
    ''' ignores case, so {"1mA", "2mA", "1mA"} yields two items, and "1MA" after "1mA" would be
    ''' dropped too.
    ''' </summary>
    Public Sub set_currVals(ByRef index As Integer, ByRef str() As String)
        dropdown(index).Items.Clear()
        For i As Integer = 0 To str.Length - 1
            'checks for duplicate options
            If dropdown(index).FindStringExact(str(i)) <= -1 Then
                'if the option is not a duplicate, add it
                dropdown(index).Items.Add(str(i))
            End If
        Next
    End Sub

    Public Function get_curr(ByRef index As Integer) As String
        Return dropdown(index).SelectedItem
    End Function

    Public Sub set_initCurr(ByRef index As Integer, ByRef val As Integer)
        ' Setting SelectedIndex raises SelectedIndexChanged when the value differs, so this also
        ' fires valEdited.
        dropdown(index).SelectedIndex = val
    End Sub

    Public Sub set_label(ByRef index As Integer, ByRef str As String)
        title(index).Text = str
    End Sub

    Function index(ByRef i As Integer) As Integer
        Return dropdown(i).SelectedIndex
    End Function

    Public Event valEdited(ByVal sender As Object, ByVal e As EventArgs)
    Private Sub curr_change(ByVal sender As Object, ByVal e As EventArgs)
        ' After the loop s holds the sender's position, 0 to 2; a sender that matches none leaves
        ' s at its previous value.
        For i As Integer = 0 To 2
            If sender Is dropdown(i) Then
                s = i
            End If
        Next
        RaiseEvent valEdited(sender, e)
    End Sub

    <System.ComponentModel.Browsable(True)> _
    Public Property setDropdowns() As String()
        Get
            Return comboItems
        End Get
        Set(ByVal value() As String)
            comboItems = value
            If comboItems IsNot Nothing Then
                For i As Integer = 0 To dropdown.Length - 1
                    ' Element i feeds dropdown i, so the array needs at least three entries; Split
                    ' keeps surrounding spaces, so "a, b" gives "a" and " b". For {"1,2", "x,y",
                    ' "z"}, dropdown 0 gets 1 and 2.
                    Dim str() As String = Split(comboItems(i), ",")
                    set_currVals(i, str)
                Next
            End If
            Invalidate()
        End Set
    End Property
    <System.ComponentModel.Browsable(True)> _
    Public Property setTexts() As String()
        Get
            Return labelTexts
        End Get
        Set(ByVal value() As String)
            labelTexts = value
            If labelTexts IsNot Nothing Then
                For i As Integer = 0 To title.Length - 1
                    ' Entry i becomes caption i, so at least three entries are needed; Nothing
                    ' leaves the captions unchanged.
                    set_label(i, labelTexts(i))
                Next
            End If
            Invalidate()
        End Set
    End Property
    Private comboItems() As String
    Private labelTexts() As String
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000    'removes the blink from the buttons
            Return cp
        End Get
    End Property
End Class

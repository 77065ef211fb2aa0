''' <summary>
''' Builds a vertical stack of label-plus-ComboBox rows whose count, label texts and dropdown items
''' can all be set from the designer or from code. setAmount throws away every row and rebuilds the
''' rows from scratch, while setTexts and setDropdowns only edit the rows that already exist, so
''' they must be set after the amount. Whenever a selection changes, state_change records the row
''' index in the public field s and then raises comboChanged, so a handler can read s to learn which
''' row fired.
''' </summary>
Public Class MultipleComboboxes

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ReDim combos(number - 1)
        ReDim titles(number - 1)
        setCombos()

        Me.AutoSize = True

        Me.BackColor = Color.Transparent

        Me.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink

        Me.DoubleBuffered = True
    End Sub

    ''' <summary>
    ''' Row count; a value of 0 gives empty arrays and no rows.
    ''' </summary>
    Private number As Integer = 1
    Private combos(-1) As ComboBox
    Private titles(-1) As Label

    ''' <summary>
    ''' Each label got its own Font in setCombos, so that font is disposed with the label, while the
    ''' combos keep the inherited font and only the control itself is disposed.
    ''' </summary>
    Private Sub removeControls()

        For i As Integer = 0 To combos.Length - 1
            Me.Controls.Remove(combos(i))
            combos(i).Dispose()
        Next

        For i As Integer = 0 To titles.Length - 1
            Dim oldFont As Font = titles(i).Font
            Me.Controls.Remove(titles(i))
            titles(i).Dispose()
            oldFont.Dispose()
        Next
    End Sub

    Private Sub setCombos()
        ReDim combos(number - 1)
        ReDim titles(number - 1)

        For i As Integer = 0 To number - 1
            'init title element
            titles(i) = New Label
            With titles(i)
                ' Each row is 50 pixels tall, with the label at the top and the combo 20 pixels
                ' below it; for example, row 2 puts its label at y=105 and its combo at y=125.
                .Location = New Point(2, 5 + i * 50)
                .AutoSize = True
                .Text = "Text" & i
                .Font = New Font("Microsoft Tai Le", 8.25)
                .ForeColor = SystemColors.HotTrack
                .BackColor = Color.Transparent
            End With
            'add label to control pool
            Me.Controls.Add(titles(i))

            'init combobox element
            combos(i) = New ComboBox
            With combos(i)
                .Location = New Point(2, 25 + i * 50)
                ' The width follows whatever the control's preferred width is at creation time;
                ' comboSize recomputes it after a label changes.
                .Size = New System.Drawing.Size(Me.PreferredSize.Width - 5, 22)
            End With
            'add combobox to controls
            Me.Controls.Add(combos(i))

            AddHandler combos(i).SelectedIndexChanged, AddressOf state_change
        Next
    End Sub

    ''' <summary>
    ''' Index of the combo that last changed; it is set before comboChanged is raised and keeps its
    ''' old value until another combo fires.
    ''' </summary>
    Public s As Integer
    Private Sub state_change(ByVal sender As Object, ByVal e As System.EventArgs)
        For i As Integer = 0 To combos.Length - 1
            If (sender Is combos(i)) Then
                s = i
            End If
        Next
        RaiseEvent comboChanged(sender, e)
    End Sub
    Public Event comboChanged(ByVal sender As Object, ByVal e As System.EventArgs)

#Region "comboboxes"

    Public Sub set_label(ByRef index As Integer, ByRef str As String)
        titles(index).Text = str
        ' A longer label can widen the AutoSize control, so every combo is resized to the new
        ' preferred width.
        comboSize()
    End Sub

    Private Sub comboSize()
        For i As Integer = 0 To combos.Length - 1
            combos(i).Size = New System.Drawing.Size(Me.PreferredSize.Width - 5, 22)
        Next
    End Sub

    Public Sub set_dropVals(ByRef index As Integer, ByRef str() As String)
        For i As Integer = 0 To str.Length - 1
            ' FindStringExact returns -1 for a missing item, so only new strings are appended and
            ' existing items are never removed; for example, items {a} plus input {a,b,a} gives
            ' {a,b}.
            If Not combos(index).FindStringExact(str(i)) > -1 Then
                combos(index).Items.Add(str(i))
            End If
        Next
    End Sub

    Public Sub set_drop(ByRef i As Integer, ByRef val As Integer)
        ' A value of -1 clears the selection; any other value outside the item range makes the
        ' ComboBox throw.
        combos(i).SelectedIndex = val
    End Sub

    Public Function index(ByRef i As Integer) As Integer
        Return combos(i).SelectedIndex
    End Function

#End Region

#Region "Properties"

    Private labelTexts() As String

    'sets title texts for all Labels
    <System.ComponentModel.Browsable(True)> _
    Public Property setTexts() As String()
        Get
            Return labelTexts
        End Get
        Set(ByVal Value As String())
            labelTexts = Value

            If Not labelTexts Is Nothing Then
                ' The loop runs over the number of labels, so the array needs at least that many
                ' entries, and any extra entries are ignored.
                For i As Integer = 0 To titles.Length - 1

                    set_label(i, labelTexts(i))
                Next
            End If
            Invalidate()
        End Set
    End Property

    Private comboItems() As String
    'sets items of dropdown menu
    <System.ComponentModel.Browsable(True)> _
    Public Property setDropdowns() As String()
        'syntax: one entry per combo, separate multiple values in the same dropdown by ","
        Get
            Return comboItems
        End Get
        Set(ByVal Value As String())
            comboItems = Value

            If Not comboItems Is Nothing Then
                For i As Integer = 0 To combos.Length - 1
                    ' Each entry holds one row's items as comma-separated text, so "low,mid,high"
                    ' becomes three items; the pieces are not trimmed.
                    Dim str() As String = Split(comboItems(i), ",")
                    set_dropVals(i, str)
                Next
            End If
            Invalidate()
        End Set
    End Property

    'sets amount of combo elements
    <System.ComponentModel.Browsable(True)> _
    Public Property setAmount() As Integer
        Get
            Return number
        End Get
        Set(ByVal value As Integer)
            ' number must be updated before setCombos reads it; stored texts and items are not
            ' applied again, so the new rows show the defaults "Text0", "Text1" and so on.
            number = value
            removeControls()
            setCombos()
            Invalidate()
        End Set
    End Property

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim Params As CreateParams = MyBase.CreateParams
            'Change the ExStyle to include WS_EX_TRANSPARENT 
            Params.ExStyle = Params.ExStyle Or &H2000000

            Return Params
        End Get
    End Property

#End Region

End Class

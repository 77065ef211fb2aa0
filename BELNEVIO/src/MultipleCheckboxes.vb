''' <summary>
''' A vertical stack of checkboxes whose count is set by setNumber. The control resizes to fit its
''' boxes.
''' </summary>
Public Class multipleCheckboxes

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'initiate array of Checkboxes
        ReDim checks(number - 1)

        ' Add any initialization after the InitializeComponent() call.

        setChecks()

        Me.BackColor = Color.Transparent

        Me.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.AutoSize = True

        Me.DoubleBuffered = True
    End Sub

    Private number As Integer = 1
    ''' <summary>
    ''' An empty array, so removeControls has nothing to loop over before the first build.
    ''' </summary>
    Private checks(-1) As CheckBox

    Private Sub removeControls()
        For i As Integer = 0 To checks.Length - 1
            Me.Controls.Remove(checks(i))
            Dim oldFont As Font = checks(i).Font
            checks(i).Dispose()
            oldFont.Dispose()
        Next
    End Sub

    'creates checkboxes, according to "number" variable
    Private Sub setChecks()
        ' ReDim without Preserve drops the old references. removeControls must run first, or the
        ' old boxes stay in Controls with nothing pointing to them.
        ReDim checks(number - 1)

        For i As Integer = 0 To number - 1
            checks(i) = New CheckBox

            With checks(i)
                .Text = "box" & i
                ' The boxes are 20 px apart. For example, box 3 sits at y = 60.
                .Location = New Point(2, i * 20)
                .Font = New Font("Microsoft Tai Le", 8.25)
                .ForeColor = SystemColors.HotTrack
                .AutoSize = True
            End With

            'add element to control pool
            Me.Controls.Add(checks(i))
            Me.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink

            AddHandler checks(i).CheckStateChanged, AddressOf state_change
        Next
    End Sub

    'sets text of a single checkbox
    Public Sub set_label(ByRef index As Integer, ByRef str As String)
        ' The index is zero-based and must be below setNumber.
        checks(index).Text = str
    End Sub

    'returns state of checkbox
    Public Function getState(ByRef index As Integer) As Integer
        ' Checked returns 1 and Unchecked returns 0. Any other state falls through to the Integer
        ' default of 0.
        If checks(index).CheckState = Windows.Forms.CheckState.Checked Then
            Return 1
        ElseIf checks(index).CheckState = Windows.Forms.CheckState.Unchecked Then
            Return 0
        End If
    End Function

    'sets state of checkbox
    Public Sub setState(ByRef index As Integer, ByRef state As Integer)
        ' Values other than 0 and 1 leave the box unchanged.
        If state = 0 Then
            checks(index).CheckState = Windows.Forms.CheckState.Unchecked
        ElseIf state = 1 Then
            checks(index).CheckState = Windows.Forms.CheckState.Checked
        End If
    End Sub

    'indicates index of last changed checkbox
    Public s As Integer
    'throws an event every time a checkbox changes its state, index of last changed state: "s"
    Private Sub state_change(ByVal sender As Object, ByVal e As System.EventArgs)
        ' s is set before the event is raised, so handlers can read the changed index from s.
        For i As Integer = 0 To checks.Length - 1
            If (sender Is checks(i)) Then
                s = i
            End If
        Next
        RaiseEvent checkStateChanged(sender, e)
    End Sub
    'Custom event when state was changed
    Public Event checkStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)


#Region "properties"

    Private checkboxTexts() As String

    'returns or sets number of checkboxes
    <System.ComponentModel.Browsable(True)> _
    Public Property setNumber() As Integer
        Get
            Return number
        End Get
        Set(ByVal value As Integer)
            ' Rebuilding resets every box to the text "boxN" and unchecked. Texts already given
            ' through setTexts are not reapplied. A value of 0 leaves no boxes.
            number = value
            removeControls()
            setChecks()
            Invalidate()
        End Set
    End Property

    'returns or sets the texts of all checkboxes
    <System.ComponentModel.Browsable(True)> _
    Public Property setTexts() As String()
        Get
            Return checkboxTexts
        End Get
        Set(ByVal value As String())
            ' The array needs at least one entry per checkbox, or indexing it fails.
            checkboxTexts = value
            If Not checkboxTexts Is Nothing Then
                For i As Integer = 0 To checks.Length - 1
                    set_label(i, checkboxTexts(i))
                Next
            End If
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

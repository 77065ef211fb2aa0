''' <summary>
''' Horizontal strip of WinNaviButtons. A click on any button is raised again as
''' WinNaviButtonClicked, and the scroll timer slides the whole row one pixel per tick.
''' </summary>
Public Class WinNaviButtonContainer
    Public Enum ScrollType
        NONE
        LEFT
        RIGHT
    End Enum
    ''' <summary>
    ''' Pixel gap kept before the first button and after the last. Scrolling also stops at this gap.
    ''' </summary>
    Private ReadOnly LeftRightMargin = 5
    Private ReadOnly InterButtonMargin = 5

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        MyBase.DoubleBuffered = True
    End Sub
    Private _WinNaviButtonNames As New List(Of String)
    Private _WinNaviButtonArray As New List(Of WinNaviButton)
    Private _ScrollType As ScrollType = ScrollType.NONE
    Public Property WinNaviButtonNames As String()
        Get
            Return _WinNaviButtonNames.ToArray
        End Get
        Set(ByVal value As String())
            _WinNaviButtonNames = value.ToList
            UpdateButtonContainer()
        End Set
    End Property
    ''' <summary>
    ''' Returns the internal list itself, not a copy.
    ''' </summary>
    Public ReadOnly Property WinNaviButtonArray As List(Of WinNaviButton)
        Get
            Return _WinNaviButtonArray
        End Get
    End Property
    Public Property ScrollEnable As Boolean
        Get
            Return ScrollTimer.Enabled
        End Get
        Set(ByVal value As Boolean)
            ScrollTimer.Enabled = value
        End Set
    End Property
    Public Property ScrollDirection As ScrollType
        Get
            Return _ScrollType
        End Get
        Set(ByVal value As ScrollType)
            _ScrollType = value
        End Set
    End Property

    'Catchup handler if adding buttons to the container on-the-fly is necessary.
    Private Sub UpdateButtonContainer()
        Dim tempLocX As Integer

        'Release the buttons of any earlier name list before building the new row
        For Each OldButton In _WinNaviButtonArray
            RemoveHandler OldButton.Click, AddressOf WinNaviButton_Handler
            Me.Controls.Remove(OldButton)
            OldButton.Dispose()
        Next
        _WinNaviButtonArray.Clear()
  
        For IntIdx = 0 To _WinNaviButtonNames.Count - 1
            'Add button elements to the array
            _WinNaviButtonArray.Add(New WinNaviButton)

            'Add button handler
            AddHandler _WinNaviButtonArray(IntIdx).Click, AddressOf WinNaviButton_Handler

            'Set button text from NaviButtonName
            _WinNaviButtonArray(IntIdx).Text = _WinNaviButtonNames(IntIdx)

            'Set button coordinates

            tempLocX = LeftRightMargin + (IntIdx * _WinNaviButtonArray(IntIdx).Width) + (InterButtonMargin * IntIdx)
            ' Slot i sits at 5 + i * (width + 5), so with 100-pixel buttons the third one (i = 2)
            ' lands at X = 215. Y centres the button: 30 high less a 25-high button gives 2.5,
            ' which the Integer conversion rounds to 2.
            _WinNaviButtonArray(IntIdx).Location = New Point(tempLocX, (Me.Height / 2) - (_WinNaviButtonArray(IntIdx).Height / 2))

            'Add them to the actual control
            Me.Controls.Add(_WinNaviButtonArray(IntIdx))
        Next
    End Sub

    ''' <summary>
    ''' Assumes names and buttons share the same indices and count. Positions are rebuilt from the
    ''' margin, so any scroll offset is lost.
    ''' </summary>
    Private Sub UpdateLocations()
        For IntIdx = 0 To _WinNaviButtonNames.Count - 1

            'Move each button so that they are in the correct location after a button has been removed
            Dim tempLocX = LeftRightMargin + (IntIdx * _WinNaviButtonArray(IntIdx).Width) + (InterButtonMargin * IntIdx)
            _WinNaviButtonArray(IntIdx).Location = New Point(tempLocX, (Me.Height / 2) - (_WinNaviButtonArray(IntIdx).Height / 2))

        Next
    End Sub

    Public Sub AddButton(ByVal ButtonName As String)
        _WinNaviButtonNames.Add(ButtonName)
        ' The new button always takes the last slot, even when its name is repeated.
        Dim NewIDX = _WinNaviButtonNames.Count - 1

        'Add button elements to the array
        _WinNaviButtonArray.Add(New WinNaviButton)
        'Set button text from NaviButtonName
        _WinNaviButtonArray.Last.Text = ButtonName
        'Add button handler
        AddHandler _WinNaviButtonArray.Last.Click, AddressOf WinNaviButton_Handler


        'Set button coordinates
        Dim tempLocX = LeftRightMargin + (NewIDX * _WinNaviButtonArray.Last.Width) + (InterButtonMargin * NewIDX)
        _WinNaviButtonArray.Last.Location = New Point(tempLocX, (Me.Height / 2) - (_WinNaviButtonArray.Last.Height / 2))

        'Add them to the actual control
        Me.Controls.Add(_WinNaviButtonArray.Last)
    End Sub
    Public Sub RemoveButton(ByVal ButtonName As String)
        Dim RemoveIdx = _WinNaviButtonNames.IndexOf(ButtonName)

        If RemoveIdx >= 0 Then
            'Remove the NaviButtonName from the list
            _WinNaviButtonNames.RemoveAt(RemoveIdx)

            'Remove the NaviButton from the list
            RemoveHandler _WinNaviButtonArray(RemoveIdx).Click, AddressOf WinNaviButton_Handler
            Me.Controls.Remove(_WinNaviButtonArray(RemoveIdx))
            _WinNaviButtonArray(RemoveIdx).Dispose()
            _WinNaviButtonArray.RemoveAt(RemoveIdx)
        End If

        ' This runs even when the name was not found, and it resets any scrolling.
        UpdateLocations() 'Move the buttons to the correct locations again
    End Sub
    Public Event WinNaviButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
    Private Sub WinNaviButton_Handler(ByVal sender As Object, ByVal e As System.EventArgs)
        ' sender is the clicked WinNaviButton, not this container.
        RaiseEvent WinNaviButtonClicked(sender, e)
    End Sub
    ''' <summary>
    ''' Each 10 ms tick moves every button by one pixel. With ScrollType.NONE nothing moves.
    ''' </summary>
    Private Sub ScrollTimer_Handler(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScrollTimer.Tick

        'Only do something if we actually have buttons
        If _WinNaviButtonArray.Count <= 0 Then Exit Sub

        ' RIGHT stops once the first button is back at X = 5. LEFT stops once the last button's
        ' right edge is within Width - 5, which is 795 on an 800-wide strip.
        If _WinNaviButtonArray(0).Location.X < LeftRightMargin And _ScrollType = WinNaviButtonContainer.ScrollType.RIGHT Then
            'Scroll right if we're at the left edge of the visible container
            For IntIdx = 0 To _WinNaviButtonArray.Count - 1
                _WinNaviButtonArray(IntIdx).Location = New Point(_WinNaviButtonArray(IntIdx).Location.X + 1, (Me.Height / 2) - (_WinNaviButtonArray(IntIdx).Height / 2))
            Next
        ElseIf (_WinNaviButtonArray.Last.Location.X + _WinNaviButtonArray.Last.Width > Me.Width - LeftRightMargin) And _ScrollType = WinNaviButtonContainer.ScrollType.LEFT Then
            'Scroll left if we're at the right edge of the visible container
            For IntIdx = 0 To _WinNaviButtonArray.Count - 1
                _WinNaviButtonArray(IntIdx).Location = New Point(_WinNaviButtonArray(IntIdx).Location.X - 1, (Me.Height / 2) - (_WinNaviButtonArray(IntIdx).Height / 2))
            Next
        End If

    End Sub

    ''' <summary>
    ''' WS_EX_COMPOSITED paints this control and its child buttons in one double-buffered pass, so
    ''' moving buttons do not flicker.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Turn on WS_EX_COMPOSITED
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class

Imports System.ComponentModel

''' <summary>
''' OR gate with 8 or 13 switch inputs. Every switch raises the same OrGateClicked with no index, so
''' listeners cannot tell which switch was clicked.
''' </summary>
Public Class OrGate_Switches
    Dim gate As Or_Gate
    Dim arr_sw(13) As switch
    Dim inputs As Object = 8
    ''' <summary>
    ''' An inclusive range of first and last index, not a list: {0, 4} means inputs 0 to 4. It takes
    ''' effect only once closedInputs is set.
    ''' </summary>
    Dim closed() As Integer = {0, 4}
    ''' <summary>
    ''' Y position of each gate input. Each switch sits 8 pixels higher, so input 2 of 8, at y 50,
    ''' gets a switch at y 42.
    ''' </summary>
    Dim n8Location() As Integer = {2, 25, 50, 72, 96, 120, 145, 168}
    Dim n13Location() As Integer = {1, 25, 51, 76, 102, 129, 153, 177, 201, 225, 249, 273, 297}
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        adjustInputs()

    End Sub
    Public Sub SetSwitchState(ByVal switchIndex As Integer, ByVal state As Integer)
        ' switchIndex must be from 0 to inputs-1, because the slot at inputs is Nothing.
        arr_sw(switchIndex).Set_state(state)
    End Sub
    Public Function Get_SW() As switch()
        Return arr_sw
    End Function

    Private Sub adjustInputs()
        ' ReDim gives inputs+1 slots. The loop fills 0 to inputs-1, so the last element returned
        ' by Get_SW is Nothing.
        ReDim arr_sw(inputs)
        gate = New Or_Gate

        'set the location of the gate image
        gate.numberOfInputs = inputs
        Me.BackColor = Color.Transparent
        If inputs = 8 Then
            gate.Location = New Point(1, 10)
            gate.Size = New Size(327, 183) 'sets the size of the control
            For i = 0 To inputs - 1
                arr_sw(i) = New switch
                arr_sw(i).Location = New Point(78, n8Location(i) - 8)
                gate.Controls.Add(arr_sw(i))
                AddHandler arr_sw(i).Click, Sub(sender, e) Me.Gate_Click()
            Next
        ElseIf inputs = 13 Then
            gate.Location = New Point(1, 10)
            gate.Size = New Size(330, 308)
            For i = 0 To inputs - 1
                arr_sw(i) = New switch
                arr_sw(i).Location = New Point(78, n13Location(i) - 8)
                gate.Controls.Add(arr_sw(i))
                AddHandler arr_sw(i).Click, Sub(sender, e) Me.Gate_Click()
            Next

            Using newBitmap As New Bitmap(Me.Width, Me.Height, Imaging.PixelFormat.Format32bppArgb)
                Using g As Graphics = Graphics.FromImage(newBitmap)
                    Dim newWire As Pen = Nothing
                    For i = 0 To inputs - 1
                        ' Wires are drawn only for closed inputs 0 to 4, and only when there are
                        ' 13 inputs.
                        If (i >= closed(0) And i <= closed(1)) Then
                            Select Case i
                                Case 0
                                    g.DrawLine(Pens.Black, New PointF(84, 16), New PointF(110, 16))
                                Case 1
                                    newWire = New Pen(Color.Black, 1.6F)
                                    g.DrawLine(newWire, New PointF(84, 40.5), New PointF(110, 40.5))
                                Case 2
                                    newWire = New Pen(Color.Black, 1.6F)
                                    g.DrawLine(newWire, New PointF(84, 66.5), New PointF(110, 66.5))
                                Case 3
                                    newWire = New Pen(Color.Black, 1.6F)
                                    g.DrawLine(newWire, New PointF(82, 91.5), New PointF(110, 91.5))
                                Case 4
                                    newWire = New Pen(Color.Black, 1.6F)
                                    g.DrawLine(newWire, New PointF(82, 116.5), New PointF(110, 116.5))
                            End Select
                            If newWire IsNot Nothing Then newWire.Dispose()
                        End If
                    Next
                    ' A copy is kept because the Using block disposes newBitmap.
                    Me.BackgroundImage = New Bitmap(newBitmap)
                End Using
            End Using
        End If
        Me.Controls.Add(gate)
    End Sub
    '''Will be removing all controls for an updated state
    Private Sub removeControls()
        Me.Controls.Remove(gate)
        For i = 0 To inputs - 1
            gate.Controls.Remove(arr_sw(i))
            arr_sw(i).Dispose()
        Next
        gate.Dispose()
    End Sub
    Private Sub closeSwitches()
        Dim start As Integer = closed(0)
        Dim finish As Integer = closed(1)
        ' closed(1) must be below inputs, or the location lookup throws.
        For i = start To finish
            gate.Controls.Remove(arr_sw(i))
            arr_sw(i).Dispose()
            arr_sw(i) = New switch
            'set the switch to 'closed' position
            arr_sw(i).isPermanentlyClosed = True
            If inputs = 8 Then
                arr_sw(i).Location = New Point(78, n8Location(i) - 8)
            ElseIf inputs = 13 Then
                arr_sw(i).Location = New Point(78, n13Location(i) - 8)
            End If
            gate.Controls.Add(arr_sw(i))
        Next
    End Sub

    'When the gate is clicked, trigger a click for the parent PFC
    Public Event OrGateClicked()
    Private Sub Gate_Click()
        RaiseEvent OrGateClicked()
    End Sub

    'Assigns a new value for number of inputs
    <Browsable(True)> Public Property amountOfInputs() As Integer
        Get
            Return CInt(inputs)
        End Get
        Set(ByVal value As Integer)
            ' removeControls runs before inputs changes because it loops over the old count.
            ' Closed switches are not reapplied, so set closedInputs after this.
            removeControls()
            inputs = value
            adjustInputs()
            Me.Invalidate()
        End Set
    End Property
    'Assigns an array of initial closed switches
    <Browsable(True)> Public Property closedInputs() As Integer()
        Get
            Return closed
        End Get
        Set(ByVal value() As Integer)
            closed = value
            ' A nonzero Length counts as True. A one-element array throws, as closed(1) is read
            ' below.
            If value.Length Then
                ' The wires follow the closed range when the inputs are laid out, so they are laid
                ' out again first.
                removeControls()
                adjustInputs()
                closeSwitches()
                Me.Invalidate()
            End If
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

' A user control that lets the user pick one of sixteen logic-block panels. The constructor
' collects the panels into an array and sends every panel's Click to one shared handler. That
' handler stores the clicked panel's index and raises BlockSelection, and the host then reads the
' index with getSelectedLogicBlock. The exit button raises CloseBlockSelection and leaves the
' stored index unchanged.
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class GPIOOutputLogicBlockSelect

    ''' <summary>
    ''' Sixteen slots, 0 to 15; the constructor replaces this array with the designer's panels in
    ''' index order.
    ''' </summary>
    Dim _gateArray(15) As BELNEVIO.rounded_panel_hover

    ''' <summary>
    ''' Starts at 0, so getSelectedLogicBlock returns 0 before any click.
    ''' </summary>
    Private _selectedGate As Integer = 0

    Sub New()
        InitializeComponent()
        DoubleBuffered = True
        ' Add any initialization after the InitializeComponent() call.
        _gateArray = New BELNEVIO.rounded_panel_hover() {gate0, gate1, gate2, gate3, gate4, gate5, gate6, gate7, gate8, gate9, gate10, gate11, gate12, gate13, gate14, gate15}
        ' Every panel shares one handler, which tells the panels apart by Name, so each panel
        ' needs a distinct name.
        For i As Integer = 0 To _gateArray.Length - 1
            AddHandler _gateArray(i).Click, AddressOf LogicBlockSelection_Handler
        Next
    End Sub

    Public Function getSelectedLogicBlock() As Integer
        Return Me._selectedGate
    End Function

    Public Event BlockSelection(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event CloseBlockSelection(ByVal sender As Object, ByVal e As System.EventArgs)

    Private Sub LogicBlockSelection_Handler(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Name is looked up late-bound on sender. Clicking gate7 sets the index to 7; if no name
        ' matches, the old index stays but the event still fires.
        Dim clickedControlName As Object = sender.Name

        If clickedControlName = gate0.Name Then
            _selectedGate = 0
        ElseIf clickedControlName = gate1.Name Then
            _selectedGate = 1
        ElseIf clickedControlName = gate2.Name Then
            _selectedGate = 2
        ElseIf clickedControlName = gate3.Name Then
            _selectedGate = 3
        ElseIf clickedControlName = gate4.Name Then
            _selectedGate = 4
        ElseIf clickedControlName = gate5.Name Then
            _selectedGate = 5
        ElseIf clickedControlName = gate6.Name Then
            _selectedGate = 6
        ElseIf clickedControlName = gate7.Name Then
            _selectedGate = 7
        ElseIf clickedControlName = gate8.Name Then
            _selectedGate = 8
        ElseIf clickedControlName = gate9.Name Then
            _selectedGate = 9
        ElseIf clickedControlName = gate10.Name Then
            _selectedGate = 10
        ElseIf clickedControlName = gate11.Name Then
            _selectedGate = 11
        ElseIf clickedControlName = gate12.Name Then
            _selectedGate = 12
        ElseIf clickedControlName = gate13.Name Then
            _selectedGate = 13
        ElseIf clickedControlName = gate14.Name Then
            _selectedGate = 14
        ElseIf clickedControlName = gate15.Name Then
            _selectedGate = 15
        End If

        ' Raised after the index is updated, so listeners that call getSelectedLogicBlock see the
        ' new value.
        RaiseEvent BlockSelection(sender, e)

    End Sub

    ' For Double Buffering
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim parameters As CreateParams = MyBase.CreateParams
            ' ORs in an extended style flag, which keeps any flags already set by the base class.
            parameters.ExStyle = parameters.ExStyle Or &H2000000
            Return parameters
        End Get
    End Property

    Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
        ' Only signals the host; this handler does not hide or dispose the control.
        RaiseEvent CloseBlockSelection(sender, e)
    End Sub
End Class

''' <summary>
''' Popup for editing the component values of one or two LC stages: the first stage's inductor,
''' capacitor and their ESRs, plus an optional second stage. The constructor gathers eight
''' component_label controls into a fixed index order and routes their valueChanged events, and the
''' second-stage check box's CheckedChanged, into updateValues, which re-raises them as valueEdited.
''' Callers that pass initialize set _initialize around the assignment so loaded values are not
''' reported as edits. The Enable and Resonant setters store their state and call adjustSecondStage
''' to show or hide controls before repainting.
''' </summary>
Public Class LC_stage_popup

    ''' <summary>
    ''' Fixed index order used by Value: 0 L1, 1 ESR_L1, 2 C1, 3 ESR_C1, 4 L2, 5 ESR_L2, 6 C2, 7
    ''' ESR_C2; an index outside 0 to 7 throws.
    ''' </summary>
    Dim values(7) As component_label
    Dim secondStage As Boolean = True
    ''' <summary>
    ''' True only while an initializing assignment runs; updateValues checks it so that programmatic
    ''' loads raise no valueEdited.
    ''' </summary>
    Private _initialize As Boolean = False

    Public Sub New()
        InitializeComponent()
        MyBase.StartPosition = FormStartPosition.CenterParent
        Me.DoubleBuffered = True

        'This statement adds all the component value changed events to the LC popout box
        values = New component_label() {L1, ESR_L1, C1, ESR_C1, L2, ESR_L2, C2, ESR_C2}
        For Each val As component_label In values
            AddHandler val.valueChanged, AddressOf updateValues
        Next
        AddHandler EnableSecondLCStage.CheckedChanged, AddressOf updateValues
    End Sub
    Public Property Value(ByVal index As Integer, Optional ByVal initialize As Boolean = False) As Object
        Get
            Return values(index).get_Value()
        End Get
        Set(ByVal value As Object)
            ' The flag wraps the set so any valueChanged raised during the call is not forwarded
            ' as an edit.
            If initialize Then
                _initialize = True
                values(index).set_Value(value)
                _initialize = False
            Else
                values(index).set_Value(value)
            End If
        End Set
    End Property
    Public Sub setEnableSecondStage(ByVal value As Boolean, Optional ByVal initialize As Boolean = False)
        If initialize Then
            _initialize = True
            ' WinForms raises CheckedChanged only when Checked actually changes, so setting the
            ' same value raises nothing.
            Me.EnableSecondLCStage.Checked = value
            _initialize = False
        Else
            Me.EnableSecondLCStage.Checked = value
        End If
    End Sub
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' One is subtracted because DrawRectangle includes the right and bottom edge pixels; full
        ' Width and Height would fall outside the form.
        Dim r As Rectangle = New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        e.Graphics.DrawRectangle(Pens.Black, r)
    End Sub

    Private Sub Exit_button1_Click(sender As Object, e As System.EventArgs) Handles Exit_button1.Click
        ' A form shown with ShowDialog is only hidden by Close, not disposed, so the same instance and its values can be shown again.
        Me.Close()
    End Sub

    'Subroutine to adjust the second LC stage (if options selected)
    Private Sub showSecondStage()
        Me.LC_stage2.Visible = True
        Me.L2.Visible = True
        Me.ESR_L2.Visible = True
        Me.C2.Visible = True
        Me.ESR_C2.Visible = True
    End Sub
    Private Sub hideSecondStage()
        Me.LC_stage2.Visible = False
        Me.L2.Visible = False
        Me.ESR_L2.Visible = False
        Me.C2.Visible = False
        Me.ESR_C2.Visible = False
    End Sub

    Private Sub adjustSecondStage()
        Select Case secondStage
            Case True
                showSecondStage()
                ' Changing the check state here can raise CheckedChanged, which updateValues
                ' forwards as valueEdited because _initialize is false at this point.
                EnableSecondLCStage.CheckState = CheckState.Checked
                Me.ESR_L2.BringToFront()
                Me.C2.BringToFront()
            Case False
                hideSecondStage()
                EnableSecondLCStage.CheckState = CheckState.Unchecked
        End Select

        ' A resonant first stage hides its inductor and inductor ESR inputs; this is rechecked on
        ' every Enable or Resonant change.
        If Me.LC_stage1.resonant = True Then
            Me.L1.Visible = False
            Me.ESR_L1.Visible = False
        Else
            Me.L1.Visible = True
            Me.ESR_L1.Visible = True
        End If
    End Sub
    Public Event valueEdited(ByVal sender As Object, ByVal e As System.EventArgs)
    Private Sub updateValues(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The check box and the labels share this handler and are told apart only by Name, using
        ' late binding on sender.
        If sender.Name <> EnableSecondLCStage.Name Then
            Dim temp As Integer = sender.get_Value.Length
        End If

        If Not _initialize Then
            If sender.Name <> EnableSecondLCStage.Name Then
                ' An emptied label raises no valueEdited; the check box always does unless
                ' initializing.
                If sender.get_Value.Length <> 0 Then
                    RaiseEvent valueEdited(sender, e)
                End If
            Else
                RaiseEvent valueEdited(sender, e)
            End If
        End If
    End Sub
    <System.ComponentModel.Browsable(True)> Public Property Enable() As Boolean
        Get
            Return secondStage
        End Get
        Set(ByVal value As Boolean)
            secondStage = value
            Me.adjustSecondStage()
            Me.Invalidate()
        End Set
    End Property
    Public Property Resonant() As Boolean
        Get
            Return Me.LC_stage1.resonant
        End Get
        Set(ByVal value As Boolean)
            ' The resonant flag lives on LC_stage1 itself, so the getter reads it back from there.
            Me.LC_stage1.resonant = value
            Me.adjustSecondStage()
            Me.Invalidate()
        End Set
    End Property
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' The base extended styles are kept and one more bit is ORed in before the window is
            ' created.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class

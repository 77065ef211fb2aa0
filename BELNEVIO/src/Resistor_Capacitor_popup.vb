''' <summary>
''' A dialog that edits six component values and a parallel/series switch, draws a black frame
''' around itself, and swaps its circuit picture when the switch changes. The six value labels and
''' the checkbox all feed one handler, updateValues. That handler turns user edits into a single
''' valueEdited event for the owner. The owner reads and writes values by index through Value, and
''' changes the mode through CapacitorsInParallel or setCapacitorsInParallel. Passing initialize as
''' True raises the shared _initialize flag for the duration of the write, so programmatic loading
''' does not echo back as valueEdited.
''' </summary>
Public Class resistor_capacitor_popup

    Private values(5) As component_label

    ''' <summary>
    ''' While True, updateValues ignores every change, so values written by the owner during loading
    ''' raise no valueEdited.
    ''' </summary>
    Private _initialize As Boolean = False
    ''' <summary>
    ''' Starts True, but the picture and label visibility are only applied once CapacitorsInParallel
    ''' is set.
    ''' </summary>
    Private parallel As Boolean = True
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.StartPosition = FormStartPosition.CenterParent

        Me.DoubleBuffered = True
        PictureBox1.BackgroundImageLayout = ImageLayout.None
        ' This order fixes the meaning of the index used by Value: index 0 is C5, 2 is R3 and 5 is
        ' C6.
        values = {C5, C3, R3, C4, R4, C6}
        For Each tb As component_label In values
            AddHandler tb.valueChanged, AddressOf updateValues
        Next
        ' The checkbox shares the handler, so toggling it both switches the mode and raises
        ' valueEdited.
        AddHandler EnableCapacitorsInParallel.CheckedChanged, AddressOf updateValues
    End Sub

    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' Width and Height minus one keep the right and bottom edges of the outline inside the
        ' drawable area.
        Dim rect As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        e.Graphics.DrawRectangle(Pens.Black, rect)
    End Sub

    <System.ComponentModel.Browsable(True)> _
    Public Property CapacitorsInParallel() As Boolean
        Get
            Return Me.parallel
        End Get
        Set(ByVal value As Boolean)
            Me.parallel = value
            ' updatePicture also sets the checkbox. When that changes its state, CheckedChanged
            ' re-enters updateValues, which raises valueEdited unless _initialize is set and
            ' assigns this property again with the same value. The checkbox then no longer
            ' changes, so the chain stops.
            updatePicture()
            Me.Invalidate()
        End Set
    End Property

    Private Sub updatePicture()
        Select Case parallel
            Case True
                PictureBox1.BackgroundImage = My.Resources.ResourceManager.GetObject("cap_and_res_parallel_new_pictbx")
                EnableCapacitorsInParallel.CheckState = Windows.Forms.CheckState.Checked
                ' In parallel mode all six labels show; in series mode all six are hidden, leaving
                ' only the series picture.
                For Each label In values
                    label.Visible = True
                Next
            Case False
                PictureBox1.BackgroundImage = My.Resources.ResourceManager.GetObject("series_resistor_new_pictbx")
                EnableCapacitorsInParallel.CheckState = Windows.Forms.CheckState.Unchecked
                For Each label In values
                    label.Visible = False
                Next
        End Select

    End Sub

    ''' <summary>
    ''' index selects from values, so it runs from 0 to 5 in the constructor's order; the getter
    ''' passes the label's value through Convert.ToSingle.
    ''' </summary>
    Public Property Value(index As Integer, Optional initialize As Boolean = False) As Single
        Get
            Return Convert.ToSingle(values(index).get_Value())
        End Get
        Set(value As Single)
            ' Any valueChanged the label raises during this write reaches updateValues while the
            ' flag is set and is dropped there. The flag is cleared right after, so later user
            ' edits still count.
            If initialize Then
                _initialize = True
                values(index).set_Value(value)
                _initialize = False
            Else
                values(index).set_Value(value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' With initialize True, the checkbox change caused by updatePicture is suppressed instead of
    ''' raising valueEdited.
    ''' </summary>
    Public Sub setCapacitorsInParallel(value As Boolean, Optional initialize As Boolean = False)
        If initialize Then
            _initialize = True
            CapacitorsInParallel = value
            _initialize = False
        Else
            CapacitorsInParallel = value
        End If
    End Sub

    Public Event valueEdited(ByVal sender As Object, ByVal e As EventArgs)

    Private Sub updateValues(ByVal sender As Object, ByVal e As EventArgs)
        If Not _initialize Then
            ' sender is a late-bound Object; comparing Name separates the checkbox from the six
            ' labels.
            If sender.Name = EnableCapacitorsInParallel.Name Then
                If EnableCapacitorsInParallel.CheckState = Windows.Forms.CheckState.Checked Then
                    Me.CapacitorsInParallel = True
                Else
                    Me.CapacitorsInParallel = False
                End If
                RaiseEvent valueEdited(sender, e)
            Else
                ' A label whose value has zero length raises no event, so clearing a field is not
                ' reported as an edit.
                If sender.get_Value().Length <> 0 Then
                    RaiseEvent valueEdited(sender, e)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A form shown with ShowDialog is only hidden by Close, not disposed, so the same instance and its values can be shown again.
    ''' </summary>
    Private Sub Exit_button1_Click(sender As System.Object, e As System.EventArgs) Handles Exit_button1.Click
        Me.Close()
    End Sub
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' ORs one extra extended window style bit into the base parameters, so it applies each
            ' time the window handle is created.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class

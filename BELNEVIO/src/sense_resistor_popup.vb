''' <summary>
''' Provides a modal dialog for editing a sense resistor's location type and resistance value,
''' reporting each user edit through the valueEdited event. Both input controls feed their change
''' events into updateValues. updateValues drops changes made while _initialize is set, and drops
''' empty resistance text. The set_ methods load values from code, and passing initialize as True
''' raises the flag only around the assignment, so the owner can seed the dialog without receiving
''' edit notifications.
''' </summary>
Public Class sense_resistor_popup

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.StartPosition = FormStartPosition.CenterParent
        Me.DoubleBuffered = True

        AddHandler SenseResistanceValue.valueChanged, AddressOf updateValues
        AddHandler SenseType.SelectedIndexChanged, AddressOf updateValues
    End Sub
    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' DrawRectangle covers one pixel beyond the given size, so subtracting 1 keeps the border
        ' inside the form; a 200-pixel-wide form gets a rectangle spanning pixels 0 to 199.
        Dim rectBorder As New Rectangle(0, 0, Width - 1, Height - 1)
        e.Graphics.DrawRectangle(Pens.Black, rectBorder)


    End Sub
#Region "Properties"
    Public Function get_LocationType()

        Return SenseType.SelectedIndex

    End Function
    Public Sub set_LocationType(ByRef index As Int32, Optional ByVal initialize As Boolean = False)
        If initialize = True Then
            ' The change event fires synchronously during the assignment, so updateValues sees the
            ' flag and stays silent.
            _initialize = True
            SenseType.SelectedIndex = index
            _initialize = False
        Else
            SenseType.SelectedIndex = index


        End If


    End Sub
    Private _initialize As Boolean = False
    Public Function get_SenseResistance()

        Return Convert.ToSingle(SenseResistanceValue.get_Value())

    End Function
    Public Sub set_SenseResistance(ByRef value As Single, Optional ByVal initialize As Boolean = False)
        If initialize = True Then
            _initialize = True
            SenseResistanceValue.set_Value(value)

            _initialize = False
        Else
            SenseResistanceValue.set_Value(value)


        End If


    End Sub
#End Region
#Region "Methods"
    Private Sub updateValues(ByVal sender As Object, ByVal e As EventArgs)

        If _initialize = False Then
            If sender.Name = SenseResistanceValue.Name Then
                ' Empty text raises no edit, so the owner never reaches get_SenseResistance with
                ' an empty value to convert.
                If SenseResistanceValue.get_Value().Length <> 0 Then
                    RaiseEvent valueEdited(sender, e)
                End If
            Else
                RaiseEvent valueEdited(sender, e)
            End If

        End If

    End Sub
    Public Event valueEdited(ByVal sender As Object, ByVal e As EventArgs)

    Private Sub Exit_button1_Click(sender As Object, e As EventArgs) Handles Exit_button1.Click
        ' A form shown with ShowDialog is only hidden by Close, not disposed, so the same instance and its values can be shown again.
        Me.Close()
    End Sub
#End Region
#Region "Don't Touch Me"
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or 33554432   ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
#End Region
End Class

''' <summary>
''' Editor of a topology_primary1055: the primary topology, the secondary rectifier and the input
''' voltage. Each user change raises topologyChanged with the changed control as sender; values set
''' with initialize raise nothing.
''' </summary>
Public Class topology_primary_popup1055
    Inherits Form

    Private WithEvents PrimaryTopology As New ComboBox With {.Name = "PrimaryTopology"}
    Private WithEvents SecondaryTopology As New ComboBox With {.Name = "SecondaryTopology"}
    Private WithEvents InputVoltage As New component_label With {.Name = "InputVoltage", .ComponentName = "Input Voltage", .Unit = "V"}
    Private WithEvents Exit_button1 As New exit_button With {.Name = "Exit_button1", .Text = "X", .FlatStyle = FlatStyle.Flat, .Size = New Size(24, 24)}
    ''' <summary>
    ''' Holds the two combo boxes in the order that setComboBoxValue and getComboBoxValue index
    ''' them: 0 is PrimaryTopology and 1 is SecondaryTopology.
    ''' </summary>
    Private combos() As ComboBox
    ''' <summary>
    ''' Set to True only while a value is being set from code with initialize True, so that edited
    ''' does not forward the change events that this set raises at once.
    ''' </summary>
    Private _initialize As Boolean = False

    Public Event topologyChanged(ByVal sender As Object, ByVal e As EventArgs)

    Public Sub New()
        FormBorderStyle = Windows.Forms.FormBorderStyle.None
        StartPosition = FormStartPosition.CenterParent
        BackColor = Color.White
        ClientSize = New Size(300, 185)
        DoubleBuffered = True
        combos = {PrimaryTopology, SecondaryTopology}
        ' The order of these items fixes what each SelectedIndex means to callers, so reordering
        ' them changes the values the host reads and writes.
        PrimaryTopology.Items.AddRange({"Full Bridge", "Half Bridge", "Two Switch Forward", "Active Clamp Forward"})
        SecondaryTopology.Items.AddRange({"Diodes", "Switches"})
        Dim titles() As String = {"Primary Topology", "Secondary"}
        ' The two rows are 45 px apart: the label and combo sit at y 28 and 46 for the first row,
        ' and at 73 and 91 for the second.
        For i As Integer = 0 To 1
            Controls.Add(New Label With {.Text = titles(i), .AutoSize = True, .Location = New Point(12, 28 + 45 * i)})
            ' DropDownList stops the user from typing text, so SelectedIndex is always -1 or the
            ' index of a listed item.
            combos(i).DropDownStyle = ComboBoxStyle.DropDownList
            combos(i).Bounds = New Rectangle(12, 46 + 45 * i, 276, 21)
            Controls.Add(combos(i))
            ' Both combos report through edited, which is also the InputVoltage handler, so
            ' topologyChanged passes on the control that changed.
            AddHandler combos(i).SelectedIndexChanged, AddressOf edited
        Next
        InputVoltage.Location = New Point(8, 135)
        Exit_button1.Location = New Point(276, 0)
        Controls.AddRange(New Control() {InputVoltage, Exit_button1})
    End Sub

    ' 0 = PrimaryTopology, 1 = SecondaryTopology, as the enums of topology_primary1055
    Public Sub setComboBoxValue(ByVal index As Integer, ByVal value As Integer, Optional ByVal initialize As Boolean = False)
        _initialize = initialize
        ' The value must be -1 or a valid item index, and -1 clears the selection.
        combos(index).SelectedIndex = value
        ' The flag is cleared again so that later user edits are reported, even after a set with
        ' initialize True.
        _initialize = False
    End Sub

    Public Function getComboBoxValue(ByVal index As Integer) As Integer
        ' Returns -1 when nothing is selected.
        Return combos(index).SelectedIndex
    End Function

    Public Sub SetInputVoltage(ByVal value As Single, Optional ByVal initialize As Boolean = False)
        _initialize = initialize
        InputVoltage.set_Value(value)
        _initialize = False
    End Sub

    Public Function GetInputVoltage() As Single
        ' An empty or non-numeric value reads as 0, while text such as "12.5" gives 12.5.
        Return If(IsNumeric(InputVoltage.Value), CSng(InputVoltage.Value), 0)
    End Function

    ' puts the topology back without telling the host
    Public Sub revertTopology(ByVal topology As topology_primary1055.topologyType)
        ' The enum's integer value becomes the SelectedIndex of combo 0.
        setComboBoxValue(0, topology, True)
    End Sub

    Private Sub edited(ByVal sender As Object, ByVal e As EventArgs) Handles InputVoltage.valueChanged
        ' Nothing is reported while a set from code is running, and an emptied input voltage is
        ' not reported either, so clearing the box before typing a new value raises no event.
        If Not _initialize AndAlso Not (sender Is InputVoltage AndAlso InputVoltage.Value = "") Then
            RaiseEvent topologyChanged(sender, e)
        End If
    End Sub

    Private Sub Exit_button1_Click(sender As Object, e As EventArgs) Handles Exit_button1.Click
        Me.Close()
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' The form has no border style, so a one-pixel frame is drawn here, and Width - 1 and
        ' Height - 1 keep the right and bottom lines inside the form.
        e.Graphics.DrawRectangle(Pens.Black, New Rectangle(0, 0, Width - 1, Height - 1))
    End Sub

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, so the form and its children paint together off-screen.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class

''' <summary>
''' Editor of a topology_primary: the primary topology, the secondary rectifier, the main PWM
''' output and the input voltage. Each user change raises topologyChanged with the changed control
''' as sender; values set from code raise nothing.
''' </summary>
Public Class topology_primary_popup
    Inherits Form

    ''' <summary>
    ''' Each control's Name is set so that a topologyChanged handler can tell which control changed
    ''' from the sender.
    ''' </summary>
    Private WithEvents PrimaryTopology As New ComboBox With {.Name = "PrimaryTopology"}
    Private WithEvents SecondaryType As New ComboBox With {.Name = "SecondaryType"}
    Private WithEvents MainPWM As New ComboBox With {.Name = "MainPWM"}
    Private WithEvents InputVoltage As New component_label With {.Name = "InputVoltage", .ComponentName = "Input Voltage", .Unit = "V"}
    Private WithEvents Exit_button1 As New exit_button With {.Name = "Exit_button1", .Text = "X", .FlatStyle = FlatStyle.Flat, .Size = New Size(24, 24)}
    Private combos() As ComboBox
    Private _initialize As Boolean = False

    Public Event topologyChanged(ByVal sender As Object, ByVal e As EventArgs)

    Public Sub New()
        FormBorderStyle = Windows.Forms.FormBorderStyle.None
        StartPosition = FormStartPosition.CenterParent
        BackColor = Color.White
        ClientSize = New Size(300, 230)
        DoubleBuffered = True
        combos = {PrimaryTopology, SecondaryType, MainPWM}
        ' The item order gives the numbers Value reads and writes, so inserting or reordering
        ' items changes what every index means to the host.
        PrimaryTopology.Items.AddRange({"Full Bridge", "Phase Shifted Full Bridge", "Half Bridge", "Two Switch Forward", _
                                        "Interleaved Two Switch Forward", "Active Clamp Forward", "Full Bridge Resonant", "Half Bridge Resonant"})
        SecondaryType.Items.AddRange({"Switches", "Diodes"})
        MainPWM.Items.AddRange({"OUTA", "OUTB", "OUTC", "OUTD", "SR1", "SR2", "OUTAUX"})
        Dim titles() As String = {"Primary Topology", "Secondary", "Main PWM"}
        ' Row i puts its title at y = 28 + 45·i and its list 18 px lower, so the lists sit at 46,
        ' 91 and 136, and the last one ends at 157, above the voltage box at 180.
        For i As Integer = 0 To 2
            Controls.Add(New Label With {.Text = titles(i), .AutoSize = True, .Location = New Point(12, 28 + 45 * i)})
            combos(i).DropDownStyle = ComboBoxStyle.DropDownList
            combos(i).Bounds = New Rectangle(12, 46 + 45 * i, 276, 21)
            Controls.Add(combos(i))
            ' The three lists are wired here, while the voltage box reaches the same edited
            ' handler through its Handles clause.
            AddHandler combos(i).SelectedIndexChanged, AddressOf edited
        Next
        InputVoltage.Location = New Point(8, 180)
        ' At x = 276 with a width of 24, the button's right edge meets the 300 px client edge.
        Exit_button1.Location = New Point(276, 0)
        Controls.AddRange(New Control() {InputVoltage, Exit_button1})
    End Sub

    ' 0 = PrimaryTopology, 1 = SecondaryType, 2 = MainPWM, as the enums of topology_primary
    Public Property Value(ByVal index As Integer) As Integer
        Get
            Return combos(index).SelectedIndex
        End Get
        Set(ByVal v As Integer)
            ' The flag is raised around the assignment, so the SelectedIndexChanged it causes is
            ' dropped in edited; an index outside the list's range throws from SelectedIndex.
            _initialize = True
            combos(index).SelectedIndex = v
            _initialize = False
        End Set
    End Property

    Public Property volt As Single
        Get
            ' Text that is not a number, such as "", "-" or ".", reads as 0 instead of failing the
            ' conversion.
            Return If(IsNumeric(InputVoltage.Value), CSng(InputVoltage.Value), 0)
        End Get
        Set(ByVal v As Single)
            _initialize = True
            InputVoltage.set_Value(v)
            _initialize = False
        End Set
    End Property

    ' puts the topology back without telling the host
    Public Sub revertTopology(ByVal newTopology As topology_primary.topologyType)
        ' This goes through the Value setter, so the change is applied under _initialize and
        ' raises no topologyChanged.
        Value(0) = newTopology
    End Sub

    Private Sub edited(ByVal sender As Object, ByVal e As EventArgs) Handles InputVoltage.valueChanged
        ' component_label still passes on an emptied box, so an empty voltage is filtered out
        ' here, while list changes and numeric voltages are forwarded with their control as
        ' sender.
        If Not _initialize AndAlso Not (sender Is InputVoltage AndAlso InputVoltage.Value = "") Then
            RaiseEvent topologyChanged(sender, e)
        End If
    End Sub

    Private Sub Exit_button1_Click(sender As Object, e As EventArgs) Handles Exit_button1.Click
        Me.Close()
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' The rectangle is one pixel smaller than the form, so on the 300 px wide borderless form
        ' its right edge is at x = 299 and stays visible.
        e.Graphics.DrawRectangle(Pens.Black, New Rectangle(0, 0, Width - 1, Height - 1))
    End Sub

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class

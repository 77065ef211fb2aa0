Imports BELNEVIO.topology_primary

''' <summary>
''' The Setup hub of one device: the board overview, bound to Board(0..40, id), and the buttons that
''' open the device's settings windows. Me.Name holds the device index.
''' </summary>
Public Class frm_Setup_Main

    Private Sub frm_Setup_Main_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Label_Refresh(Me.Text)
        Selected_ID = Me.Name
    End Sub

    ''' <summary>
    ''' Called once by Open_Window after Show. Load_Reg and Load_Board reopen the window, so new
    ''' board values are shown through here too.
    ''' </summary>
    Public Sub Form_Setup()
        Dim id As Integer = CInt(Me.Name)

        ' The board file names no topology: resonant mode comes from the chip (0x40) and the bridge
        ' code Board(23) = 5 means a full bridge, as the resonant filter model reads it.
        Get_Val("Res_Mode", id)
        If Res_Mode(id) Then
            brd_Topology.Topology = IIf(Board(23, id) = 5, topologyType.FULL_BRIDGE_RESONANT, topologyType.HALF_BRIDGE_RESONANT)
        Else
            brd_Topology.Topology = IIf(Board(23, id) = 5, topologyType.FULL_BRIDGE, topologyType.HALF_BRIDGE)
        End If
        brd_Topology.InputVoltage = Board(0, id)
        brd_Topology.MainPWM = Board(30, id)
        brd_Topology.PrimarySide = Board(1, id)
        brd_Topology.SecondarySide = Board(2, id)
        brd_Topology.Resistance = New Single() {Board(5, id), Board(6, id)}
        ' Stage 2 has no DCR among the board values, so its ESR stays as the control holds it.
        brd_Topology.ESR_Inductance = New Single() {Board(12, id), brd_Topology.ESR_Inductance(1)}
        brd_Topology.LC_Inductance = New Single() {Board(13, id), Board(17, id)}
        brd_Topology.LC_Capacitance = New Single() {Board(14, id), Board(18, id)}
        brd_Topology.ESR_Capacitance = New Single() {Board(15, id), Board(19, id)}
        brd_Topology.EnableSecondStage = (Board(26, id) = 1)
        brd_Topology.RLC_Inductance = New Single() {Board(36, id), Board(37, id)}
        ' board_topology passes the resonant C and R as whole numbers, and Cres is a fraction of a
        ' uF, so these go to the child controls as they are.
        Resonant_Part("RlC_resonant1").Capacitance = Board(35, id)
        Resonant_Part("RlC_resonant1").Resistance = Board(39, id)
        Resonant_Part("SecondaryResonantResistance").Resistance = Board(40, id)

        ' From here on an edit raises topologyUpdated.
        brd_Topology.setFirstLoad()
    End Sub

    Private Function Resonant_Part(ByVal part As String) As Object
        Return brd_Topology.Controls(part)
    End Function

    ''' <summary>
    ''' Any edit in the overview writes the whole board back and recalculates the nominal values and
    ''' limits that the windows and bars use.
    ''' </summary>
    Private Sub Board_Edited(sender As Object, e As EventArgs) Handles brd_Topology.topologyUpdated
        Dim id As Integer = CInt(Me.Name)

        Select Case brd_Topology.Topology
            Case topologyType.FULL_BRIDGE, topologyType.PHASE_SHIFTED_FULL_BRIDGE, topologyType.FULL_BRIDGE_RESONANT
                Board(23, id) = 5
            Case Else
                Board(23, id) = 0
        End Select
        Board(0, id) = brd_Topology.InputVoltage
        Board(30, id) = brd_Topology.MainPWM
        Board(1, id) = brd_Topology.PrimarySide
        Board(2, id) = brd_Topology.SecondarySide
        Board(5, id) = brd_Topology.Resistance(0)
        Board(6, id) = brd_Topology.Resistance(1)
        Board(12, id) = brd_Topology.ESR_Inductance(0)
        Board(13, id) = brd_Topology.LC_Inductance(0)
        Board(17, id) = brd_Topology.LC_Inductance(1)
        Board(14, id) = brd_Topology.LC_Capacitance(0)
        Board(18, id) = brd_Topology.LC_Capacitance(1)
        Board(15, id) = brd_Topology.ESR_Capacitance(0)
        Board(19, id) = brd_Topology.ESR_Capacitance(1)
        Board(26, id) = IIf(brd_Topology.EnableSecondStage, 1, 0)
        Board(36, id) = brd_Topology.RLC_Inductance(0)
        Board(37, id) = brd_Topology.RLC_Inductance(1)
        Board(35, id) = Resonant_Part("RlC_resonant1").Capacitance
        Board(39, id) = Resonant_Part("RlC_resonant1").Resistance
        Board(40, id) = Resonant_Part("SecondaryResonantResistance").Resistance

        Cal_Nom(id)
        Cal_Limits(id)
    End Sub

    Private Sub Settings_Click(sender As Object, e As EventArgs) Handles btn_VoltageSettings.Click, btn_FilterSettings.Click, btn_PWMSettings.Click, btn_CS1Settings.Click, btn_CS2Settings.Click, btn_OrFETSettings.Click, btn_ShareSettings.Click, btn_FlagSettings.Click, btn_GeneralSettings.Click, btn_AdaptiveSettings.Click
        Dim id As Integer = CInt(Me.Name)
        Select Case sender.Name
            Case btn_VoltageSettings.Name
                Open_Window("Voltage_Settings", id)
            Case btn_FilterSettings.Name
                Open_Window("Filter_Settings", id)
            Case btn_PWMSettings.Name
                ' The fixed-frequency and the resonant PWM windows are chosen by the chip's mode.
                Get_Val("Res_Mode", id)
                Open_Window(IIf(Res_Mode(id), "PWM SR Res", "PWM SR"), id)
            Case btn_CS1Settings.Name
                Open_Window("CS1", id)
            Case btn_CS2Settings.Name
                Open_Window("CS2", id)
            Case btn_OrFETSettings.Name
                Open_Window("OrFET", id)
            Case btn_ShareSettings.Name
                Open_Window("Share", id)
            Case btn_FlagSettings.Name
                Open_Window("Flags", id)
            Case btn_GeneralSettings.Name
                Open_Window("General", id)
            Case btn_AdaptiveSettings.Name
                Open_Window("Adaptive_Settings", id)
        End Select
    End Sub

    Private Sub Exit_button1_Click(sender As System.Object, e As System.EventArgs) Handles btn_frm_Setup_Main_exit.Click
        frm_Win_Navi.Del_Win(Me.Text)
        If frm_Main.ActiveMdiChild.Name <> Me.Name Then Me.Select()
        Me.Close()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' WS_EX_COMPOSITED paints the form and its children double-buffered.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property
End Class

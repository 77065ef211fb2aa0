''' <summary>
''' Example for the BELNEVIO controls that CALTENIX does not use: each sits on one scrollable
''' form, and every event it raises is written to the console with the values it carries.
''' </summary>
Public Class ExampleForm
    Inherits Form

    ''' <summary>
    ''' Cells are placed here by absolute Location in ArrangeCells rather than by a layout panel,
    ''' and AutoScroll adds scroll bars once they reach past the visible area.
    ''' </summary>
    Private ReadOnly area As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True}

    ''' <summary>
    ''' Visual styles must be enabled before the first window is created, so this call comes before
    ''' the form is built and run.
    ''' </summary>
    Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New ExampleForm)
    End Sub

    ''' <summary>
    ''' For each control the constructor creates it, attaches a handler that logs its event, and
    ''' then places it; the order of the Place calls is the order in which the cells are laid out.
    ''' </summary>
    Public Sub New()
        Text = "BELNEVIO example"
        Size = New Size(1250, 900)
        Controls.Add(area)

        Dim board As New board_topology
        ' Log reads each named property through CallByName when the event fires, so every name
        ' must be a readable public member of board_topology. A misspelt or removed name only
        ' fails at that moment, not at compile time.
        AddHandler board.topologyUpdated, Sub(s, e) Log("board_topology.topologyUpdated", s, board, "Topology", "SecondaryType", "MainPWM", "InputVoltage", "PrimarySide", "SecondarySide", "LC_Inductance", "LC_Capacitance", "ESR_Inductance", "ESR_Capacitance", "EnableSecondStage", "Resistance", "RLC_Inductance", "RLC_Capacitance", "RLC_Resistance", "Resonant_Resistance", "PhaseShift_Inductance")
        Place("board_topology", board)

        Dim board1055 As New board_topology1055
        AddHandler board1055.topologyUpdated, Sub(s, e) Log("board_topology1055.topologyUpdated", s, board1055, "Topology", "SecondaryType", "PWMInputs", "SRInputs", "InputVoltage", "PrimarySide", "SecondarySide", "LC_Inductance", "LC_Capacitance", "ESR_Inductance", "ESR_Capacitance", "EnableSecondStage")
        Place("board_topology1055", board1055)

        Dim rect As New halfwave_rectifier_clickable
        AddHandler rect.values_changed, Sub(s, e) Log("halfwave_rectifier_clickable.values_changed", s, rect, "PrimarySide", "SecondarySide", "Resistance")
        Place("halfwave_rectifier_clickable", rect)

        Dim rect1055 As New halfwave_rectifier_clickable1055
        AddHandler rect1055.values_changed, Sub(s, e) Log("halfwave_rectifier_clickable1055.values_changed", s, rect1055, "PrimarySide", "SecondarySide", "Resistance")
        Place("halfwave_rectifier_clickable1055", rect1055)

        Dim load As New load_current
        AddHandler load.load_current_changed, Sub(s, e) Log("load_current.load_current_changed", s, load, "LoadCurrent", "LoadResistance", "LightLoadResistance")
        Place("load_current", load)

        Dim sense As New sense_resistor
        AddHandler sense.sense_resistor_edited, Sub(s, e) Log("sense_resistor.sense_resistor_edited", s, sense, "SenseType", "SenseResistance", "ResistanceUnit")
        Place("sense_resistor", sense)

        Dim rc As New resistor_capacitor_circuit
        AddHandler rc.values_changed, Sub(s, e) Log("resistor_capacitor_circuit.values_changed", s, rc, "Capacitance", "Resistance", "CapacitorsInParallel")
        Place("resistor_capacitor_circuit", rc)

        ' Display only: the host hands it the measured current.
        Dim current As New currentMeasurement With {.currentValue = 1.5}
        AddHandler current.Click, Sub(s, e) Log("currentMeasurement.Click", s, current, "currentValue", "currentUnit")
        Place("currentMeasurement", current)

        Dim sw3 As New switch_3pin_1055
        AddHandler sw3.Click, Sub(s, e) Log("switch_3pin_1055.Click", s, sw3, "SwitchState")
        Place("switch_3pin_1055", sw3)

        Dim sw4 As New switch_4pin_1055
        AddHandler sw4.Click, Sub(s, e) Log("switch_4pin_1055.Click", s, sw4, "SwitchState")
        Place("switch_4pin_1055", sw4)

        Dim sw4u As New switch_4pin_updated
        AddHandler sw4u.Click, Sub(s, e) Log("switch_4pin_updated.Click", s, sw4u, "SwitchState")
        Place("switch_4pin_updated", sw4u)

        Dim sw5u As New switch_5pin_updated
        AddHandler sw5u.Click, Sub(s, e) Log("switch_5pin_updated.Click", s, sw5u, "SwitchState")
        Place("switch_5pin_updated", sw5u)

        Dim sw4old As New switch_4pin
        ' switch_4pin is logged through its get_args text instead of named properties.
        AddHandler sw4old.Click, Sub(s, e) Console.WriteLine("switch_4pin.Click: sender=" & SenderName(s) & ", get_args=" & sw4old.get_args())
        Place("switch_4pin", sw4old)

        Dim bits As New bit_arrays
        ' The handler takes no parameters, so there is no sender to report, and only the two
        ' conversions of the clicked bits are logged.
        AddHandler bits.bit_arraysClicked, Sub() Console.WriteLine("bit_arrays.bit_arraysClicked: ArrToString=" & bits.ArrToString() & ", BinToDec=" & bits.BinToDec())
        Place("bit_arrays", bits)

        ' The host marks the boards as loaded once the form is up, so edits reach topologyUpdated.
        AddHandler Shown, Sub()
                              ' Shown is raised once, on the first display, so this marking
                              ' happens a single time per form.
                              board.setFirstLoad()
                              board1055.setFirstLoad()
                          End Sub
    End Sub

    ''' <summary>Puts a control on the form under a caption naming it.</summary>
    Private Sub Place(caption As String, c As Control)
        Dim cell As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .WrapContents = False, .BorderStyle = BorderStyle.FixedSingle}
        cell.Controls.Add(New Label With {.Text = caption, .AutoSize = True})
        cell.Controls.Add(c)
        area.Controls.Add(cell)
    End Sub

    ''' <summary>
    ''' Sizes the cells and sets them in rows once their controls have their final sizes, so a
    ''' control that later hides or resizes moves no other.
    ''' </summary>
    Private Sub ArrangeCells() Handles Me.Shown
        ' All three start at zero: x and y give the position of the next cell, and rowHeight is
        ' the tallest cell in the current row.
        Dim x, y, rowHeight As Integer
        For Each cell As Control In area.Controls
            ' Each cell is an AutoSize FlowLayoutPanel, so PreferredSize is its caption and
            ' control stacked, plus the border.
            cell.Size = cell.PreferredSize
            ' A cell wraps only when the row already holds one (x > 0), so a cell wider than the
            ' area still gets a row of its own. For example, with a 1217 px usable width and 400
            ' px cells, x runs 0, 406, 812; 812 + 400 = 1212 still fits, and the fourth cell at
            ' 1218 wraps.
            If x > 0 AndAlso x + cell.Width > area.ClientSize.Width - SystemInformation.VerticalScrollBarWidth Then
                x = 0
                ' The next row starts below the tallest cell of this one, plus a 6 px gap.
                y += rowHeight + 6
                rowHeight = 0
            End If
            cell.Location = New Point(x, y)
            x += cell.Width + 6
            rowHeight = Math.Max(rowHeight, cell.Height)
        Next
    End Sub

    ''' <summary>Writes one event line: the sender's name and the named properties of the control.</summary>
    Private Sub Log(source As String, sender As Object, control As Object, ParamArray names() As String)
        Dim parts As New List(Of String) From {"sender=" & SenderName(sender)}
        For Each n In names
            ' CallByName with CallType.Get reads the property by its name at run time, which lets
            ' one Log serve every control type.
            parts.Add(n & "=" & ValueText(CallByName(control, n, CallType.Get)))
        Next
        Console.WriteLine(source & ": " & String.Join(", ", parts))
    End Sub

    Private Shared Function SenderName(o As Object) As String
        ' An unnamed control falls back to its type name, so the line reads, for example,
        ' "sender=board_topology".
        If TypeOf o Is Control AndAlso CType(o, Control).Name <> "" Then Return CType(o, Control).Name
        Return TypeName(o)
    End Function

    Private Shared Function ValueText(v As Object) As String
        ' Arrays are printed element by element, so an Integer array of 1, 0, 1 becomes "{1, 0,
        ' 1}" instead of the array's type name.
        If TypeOf v Is Array Then Return "{" & String.Join(", ", CType(v, Array).Cast(Of Object)) & "}"
        ' Formatting through "{0}" turns a Nothing value into an empty string instead of throwing.
        Return String.Format("{0}", v)
    End Function
End Class

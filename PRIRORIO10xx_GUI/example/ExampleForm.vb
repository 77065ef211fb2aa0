''' <summary>
''' Example for the PRIRORIO10xx_GUI controls that CALTENIX does not use: each sits on one
''' scrollable form, and every event it raises is written to the console with the values it
''' carries.
''' </summary>
Public Class ExampleForm
    Inherits Form

    ''' <summary>
    ''' The only container the cells go into. Being a plain Panel, it does no layout of its own, so
    ''' ArrangeCells places each cell by hand, and AutoScroll lets rows that pass the bottom edge be
    ''' scrolled into view.
    ''' </summary>
    Private ReadOnly area As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True}

    ''' <summary>
    ''' EnableVisualStyles is called before the form and its controls are created, which it must be
    ''' for the styles to apply to them.
    ''' </summary>
    Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New ExampleForm)
    End Sub

    Public Sub New()
        Text = "PRIRORIO10xx_GUI example"
        Size = New Size(1250, 900)
        Controls.Add(area)

        ' Waveforms: the host names each one; edges and period keep their defaults (us).
        Dim ws1055 As New WaveformSettings1055 With {.WaveformName = "OUTA"}
        ' Values are read from ws1055 itself, not from the sender argument, so each logged value
        ' is the control's state after the drag.
        AddHandler ws1055.waveformUpdatedFromDrag, Sub(s, e) Log("WaveformSettings1055.waveformUpdatedFromDrag", s, ws1055, "WaveformName", "WaveformEdgeTimes", "WaveformEdgePositions")
        AddHandler ws1055.WaveformEnabledChanged, Sub(s, e) Log("WaveformSettings1055.WaveformEnabledChanged", s, ws1055, "WaveformName", "WaveformEnabled")
        Place("WaveformSettings1055", ws1055)

        Dim ws1046 As New WaveformSettings1046 With {.WaveformName = "OUTB"}
        AddHandler ws1046.waveformUpdatedFromDrag, Sub(s, e) Log("WaveformSettings1046.waveformUpdatedFromDrag", s, ws1046, "WaveformName", "WaveformEdgeTimes", "WaveformEdgePositions")
        AddHandler ws1046.WaveformEnabledChanged, Sub(s, e) Log("WaveformSettings1046.WaveformEnabledChanged", s, ws1046, "WaveformName", "WaveformEnabled")
        Place("WaveformSettings1046", ws1046)

        Dim sync As New SyncWaveform1055
        AddHandler sync.SyncWaveformUpdatedFromDrag, Sub(s, e) Log("SyncWaveform1055.SyncWaveformUpdatedFromDrag", s, sync, "SyncDelayIndex", "WaveformRisingEdgeTime", "WaveformFallingEdgeTime")
        Place("SyncWaveform1055", sync)

        Dim snubber As New SnubberORWaveform1055
        AddHandler snubber.waveformUpdatedFromDrag, Sub(s, e) Log("SnubberORWaveform1055.waveformUpdatedFromDrag", s, snubber, "SnubberDelay", "SnubberOnTime", "WaveformFirstActivatedEdgeTime", "WaveformFirstDeactivatedEdgeTime", "WaveformSecondActivatedEdgeTime", "WaveformSecondDeactivatedEdgeTime")
        Place("SnubberORWaveform1055", snubber)

        ' Modulation blocks: the sender of SelectionCheckedChanged is the output's row.
        Dim row() As String = {"WaveformName", "RisingEdgeModulationEnabled", "RisingEdgeModulationPolarity", "FallingEdgeModulationEnabled", "FallingEdgeModulationPolarity"}
        Dim pwm As New WaveformPWMModulationSelectionBlock With {.AUXEnabled = True}
        ' Here the sender is passed as the control too, so the row properties are read from
        ' whichever output row raised the event. Every name in row must therefore exist on that
        ' row's type.
        AddHandler pwm.SelectionCheckedChanged, Sub(s, e) Log("WaveformPWMModulationSelectionBlock.SelectionCheckedChanged", s, s, row)
        Place("WaveformPWMModulationSelectionBlock", pwm)

        Dim vsb As New WaveformVSBModulationSelectionBlock
        AddHandler vsb.SelectionCheckedChanged, Sub(s, e) Log("WaveformVSBModulationSelectionBlock.SelectionCheckedChanged", s, s, row)
        AddHandler vsb.VSBSensingSelectedIndexChanged, Sub(s, e) Log("WaveformVSBModulationSelectionBlock.VSBSensingSelectedIndexChanged", s, vsb, "VSBSensingSelectedIndices")
        AddHandler vsb.VSBEnableCheckChanged, Sub(s, e) Log("WaveformVSBModulationSelectionBlock.VSBEnableCheckChanged", s, vsb, "EnableVSBModulation")
        AddHandler vsb.VSBSettingsSelectedIndexChanged, Sub(s, e) Log("WaveformVSBModulationSelectionBlock.VSBSettingsSelectedIndexChanged", s, vsb, "ComboBoxVSBModulationValueSelectedIndex", "ComboBoxVSBModulationValueSelectedItem", "ComboBoxVSBGainSelectedIndex")
        AddHandler vsb.VSBSettingsAutoSetupClicked, Sub(s, e) Log("WaveformVSBModulationSelectionBlock.VSBSettingsAutoSetupClicked", s, vsb)
        Place("WaveformVSBModulationSelectionBlock", vsb)

        ' GPIO: an input pin and an output pin; clicking the output's gate opens the picker, whose
        ' choice the host hands back to the block.
        Dim picker As New GPIOOutputLogicBlockSelect
        ' Builds two blocks, the input first and then the output. Each handler refers to the gpio
        ' made in its own pass, so an event reports the block that raised it.
        For Each isInput In {True, False}
            Dim gpio As New GPIOBlock With {.GPIOInput = isInput}
            AddHandler gpio.SwitchChange, Sub(s, e) Log("GPIOBlock.SwitchChange", s, gpio, "GPIOInput", "SwitchPolarity")
            AddHandler gpio.HoverClicked, Sub(s, e) Log("GPIOBlock.HoverClicked", s, gpio, "GPIOInput", "GPIOInputBlock", "GPIOOutputBlock")
            AddHandler gpio.SelectedBlockChange, Sub(s, e)
                                                     Log("GPIOBlock.SelectedBlockChange", s, gpio, "selectedOutputLogicBlock")
                                                     ' Tag records which block opened the picker, so
                                                     ' BlockSelection later hands the choice back to that
                                                     ' block.
                                                     picker.Tag = gpio
                                                     picker.Visible = True
                                                 End Sub
            Place("GPIOBlock (" & If(isInput, "input", "output") & ")", gpio)
            ' After the loop, Tag holds the output block, the last one made. A selection made
            ' before any SelectedBlockChange therefore goes to that block, and Tag is never
            ' Nothing when BlockSelection runs.
            picker.Tag = gpio
        Next
        AddHandler picker.BlockSelection, Sub(s, e)
                                              Log("GPIOOutputLogicBlockSelect.BlockSelection", s, picker, "getSelectedLogicBlock")
                                              ' Tag must hold a GPIOBlock here, or CType throws
                                              ' InvalidCastException.
                                              CType(picker.Tag, GPIOBlock).setSelectedLogicBlock(picker.getSelectedLogicBlock())
                                              picker.Visible = False
                                          End Sub
        AddHandler picker.CloseBlockSelection, Sub(s, e)
                                                   Log("GPIOOutputLogicBlockSelect.CloseBlockSelection", s, picker)
                                                   picker.Visible = False
                                               End Sub
        Place("GPIOOutputLogicBlockSelect", picker)

        PlaceClickable("GPIOPinLabel", New GPIOPinLabel With {.PinName = "GPIO1"}, "PinName")

        ' &H1234 is 4660 in decimal, so the label starts with a non-zero pattern to show.
        Dim bits As New BitLabel1055 With {.Value = &H1234}
        AddHandler bits.UpdatedBitLabel, Sub(s, e) Log("BitLabel1055.UpdatedBitLabel", s, bits, "Value")
        Place("BitLabel1055", bits)

        ' Black box: display only, the host hands it a reading and its limits.
        Dim bar As New BlackboxIndicatorBar With {.indicatorName = "VOUT", .indicatorUnit = "V", .indicatorMinValue = 0, .indicatorMaxValue = 15,
            .indicatorLowFaultValue = 9, .indicatorLowWarnValue = 10, .indicatorHighWarnValue = 13, .indicatorHighFaultValue = 14, .indicatorValue = 12}
        PlaceClickable("BlackboxIndicatorBar", bar, "indicatorName", "indicatorValue")
        Dim flags As New flagBlocks With {.flagsName = {"VIN_UV", "VIN_OV", "VOUT_UV", "VOUT_OV", "IOUT_OC", "OT"}}
        flags.setFlagFault(True, 1)
        PlaceClickable("flagBlocks", flags)

        ' Markers and the small buttons raise only Click.
        PlaceClickable("horizontalBarMarker", New horizontalBarMarker With {.markerName = "OV", .markerType = horizontalBarMarker.markerEnum.FAULT, .markerValue = 14}, "markerName", "markerType", "markerValue")
        PlaceClickable("horizontalADTBarMarkerLabel", New horizontalADTBarMarkerLabel With {.markerName = "ADT", .markerValue = 40, .maxMarkerValue = 100}, "markerName", "markerType", "markerValue")
        PlaceClickable("horizontalDTMarker", New horizontalDTMarker)
        PlaceClickable("verticalDTMarker", New verticalDTMarker)
        PlaceClickable("tonToffMax", New tonToffMax)
        PlaceClickable("AutoSetupArrow (DECREASE)", New AutoSetupArrow With {.ArrowDirection = AutoSetupArrow.ArrowType.DECREASE}, "ArrowDirection")
        PlaceClickable("AutoSetupArrow (INCREASE)", New AutoSetupArrow With {.ArrowDirection = AutoSetupArrow.ArrowType.INCREASE}, "ArrowDirection")
        PlaceClickable("AutoSetupCheckmark", New AutoSetupCheckmark)
        PlaceClickable("frmVOUTButton", New frmVOUTButton)
        PlaceClickable("addlSettingsBar", New addlSettingsBar, "drawText")
        PlaceClickable("PictureBox1055", New PictureBox1055 With {.BorderStyle = BorderStyle.FixedSingle})
        PlaceClickable("stage", New stage)
    End Sub

    ''' <summary>Puts a control on the form under a caption naming it.</summary>
    Private Sub Place(caption As String, c As Control)
        ' The top-down flow with WrapContents off keeps the caption directly above its control,
        ' and AutoSize with a border lets each cell show its extent.
        Dim cell As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .WrapContents = False, .BorderStyle = BorderStyle.FixedSingle}
        cell.Controls.Add(New Label With {.Text = caption, .AutoSize = True})
        cell.Controls.Add(c)
        area.Controls.Add(cell)
    End Sub

    ''' <summary>Places a control whose only event is Click, written with the named properties.</summary>
    Private Sub PlaceClickable(caption As String, c As Control, ParamArray names() As String)
        Place(caption, c)
        ' The handler uses the caption, control and names given to this call, so each clickable
        ' control logs under its own caption.
        AddHandler c.Click, Sub(s, e) Log(caption & ".Click", s, c, names)
    End Sub

    ''' <summary>
    ''' Sizes the cells and sets them in rows once their controls have their final sizes, so a
    ''' control that later hides or resizes moves no other.
    ''' </summary>
    Private Sub ArrangeCells() Handles Me.Shown
        ' Cells flow left to right with 6 px gaps and wrap to a new row when the next would pass
        ' the client width, less the scroll bar. For example, with 1000 px available and cells 400
        ' px wide, they go at x = 0 and 406. The third would end at 1212, so it starts a new row
        ' at y = row height + 6. The x > 0 test puts a cell wider than the area alone on its row.
        Dim x, y, rowHeight As Integer
        For Each cell As Control In area.Controls
            ' Sizes and positions are set once, at Shown, and are not recomputed when a control
            ' later changes.
            cell.Size = cell.PreferredSize
            If x > 0 AndAlso x + cell.Width > area.ClientSize.Width - SystemInformation.VerticalScrollBarWidth Then
                x = 0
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
            ' A name starting with "get" is called as a method, such as getSelectedLogicBlock; any
            ' other name is read as a property. CallByName binds late, so a misspelt name only
            ' fails, with an exception, when the event fires.
            parts.Add(n & "=" & ValueText(If(n.StartsWith("get"), CallByName(control, n, CallType.Method), CallByName(control, n, CallType.Get))))
        Next
        Console.WriteLine(source & ": " & String.Join(", ", parts))
    End Sub

    Private Shared Function SenderName(o As Object) As String
        ' A sender that is not a Control, or has an empty Name, is shown by its type name instead.
        If TypeOf o Is Control AndAlso CType(o, Control).Name <> "" Then Return CType(o, Control).Name
        Return TypeName(o)
    End Function

    Private Shared Function ValueText(v As Object) As String
        ' An array is written as its elements in braces, for example {a, b, c}. Any other value
        ' goes through String.Format, which turns Nothing into an empty string.
        If TypeOf v Is Array Then Return "{" & String.Join(", ", CType(v, Array).Cast(Of Object)) & "}"
        Return String.Format("{0}", v)
    End Function
End Class

Imports System.Reflection
Imports PRIRORIO10xx_GUI

Public Class WaveformTests

    ' Drag an edge, nudge it with a step button, see the modulation range follow, disable.
    <Theory>
    <InlineData(GetType(WaveformSettings1055))>
    <InlineData(GetType(WaveformSettings1046))>
    Public Sub WaveformSettings_drag_nudge_modulate_and_disable(settingsType As Type)
        Dim ws As Object = Activator.CreateInstance(settingsType)
        Dim f = Host(ws)
        Dim senders As New List(Of Object), enabledChanges As Integer = 0
        OnEvent(ws, "waveformUpdatedFromDrag", Sub(s) senders.Add(s))
        OnEvent(ws, "WaveformEnabledChanged", Sub(s) enabledChanges += 1)
        Dim wave = Child(Of waveform1055)(ws, "Waveform")

        ' 600 px over two 5 us periods: 59 px per us after the 5 px margin, so x 123 is 2 us.
        Drag(Child(Of Control)(wave, "risingEdgeClickAndDrag"), 123)
        Assert.Equal(2.0, ws.WaveformEdgeTimes(0), 6)
        Assert.Same(ws, senders.Last)
        Click(Child(Of Control)(ws, "btn_RisingEdgeIncrease"))
        Click(Child(Of Control)(ws, "btn_FallingEdgeDecrease"))
        Assert.Equal(New Double() {2.005, 3.745}, ws.WaveformEdgeTimes, New DoubleComparer)
        Assert.Equal(3, senders.Count)

        ws.PWMModulationLimit = 0.5
        ws.EnablePWMModulation = New Boolean() {True, False}
        Assert.Equal(0.5, ws.EffectiveRisingEdgePositiveModulation, 6)
        Assert.Equal(0.0, ws.EffectiveFallingEdgePositiveModulation, 6)

        Child(Of CheckBox)(ws, "chkbx_EnableWaveform").Checked = False
        Assert.False(ws.WaveformEnabled)
        Assert.Equal(1, enabledChanges)
        Assert.False(Child(Of Control)(ws, "btn_RisingEdgeIncrease").Enabled)
        Assert.False(Child(Of Control)(wave, "risingEdgeClickAndDrag").Visible)
        f.Close()
    End Sub

    Private Class DoubleComparer
        Implements IEqualityComparer(Of Double)
        Public Function Equals1(x As Double, y As Double) As Boolean Implements IEqualityComparer(Of Double).Equals
            Return Math.Abs(x - y) < 0.000001
        End Function
        Public Function GetHashCode1(obj As Double) As Integer Implements IEqualityComparer(Of Double).GetHashCode
            Return 0
        End Function
    End Class

    ' waveform1055: modulations add up by polarity per edge, and each sum stops at the edge's limit.
    <Fact>
    Public Sub Effective_modulation_sums_by_polarity_and_stops_at_the_limits()
        Dim w As New waveform1055
        w.PWMModulationLimit = 0.5
        w.VSBModulation = 0.2
        w.ADTModulation = New Double() {0.1, 0.3}
        w.EnableRisingEdgePWMModulation = True
        w.EnableRisingEdgeVSBModulation = True
        w.RisingEdgeVSBModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        w.EnableRisingEdgeADTModulation = True
        w.EnableFallingEdgeADTModulation = True
        w.FallingEdgeADTModulationPolarity = waveform1055.ModulationPolarity.NEGATIVE
        Assert.Equal(0.6, w.EffectiveRisingEdgePositiveModulation, 6)
        Assert.Equal(0.2, w.EffectiveRisingEdgeNegativeModulation, 6)
        Assert.Equal(0.0, w.EffectiveFallingEdgePositiveModulation, 6)
        Assert.Equal(0.3, w.EffectiveFallingEdgeNegativeModulation, 6)

        ' Rising 1.25 may move up to the falling edge (3.75) and down to 0.
        w.PWMModulationLimit = 3
        w.VSBModulation = 2
        Assert.Equal(2.5, w.EffectiveRisingEdgePositiveModulation, 6)
        Assert.Equal(1.25, w.EffectiveRisingEdgeNegativeModulation, 6)
        ' Falling 3.75 with 3 us negative may go back only to the rising edge.
        w.ADTModulation = New Double() {0, 3}
        Assert.Equal(2.5, w.EffectiveFallingEdgeNegativeModulation, 6)
    End Sub

    ' waveform1055: edges snap to 5 ns and stay in order inside one period, also on a drag.
    <Fact>
    Public Sub Edges_snap_and_stay_inside_the_period_in_order()
        Dim w As New waveform1055 With {.Size = New Size(600, 70)}
        Dim f = Host(w)
        Dim drags = 0
        AddHandler w.waveformUpdatedFromDrag, Sub(s, e) drags += 1
        w.WaveformRisingEdgeTime = 1.2512
        Assert.Equal(1.25, w.WaveformRisingEdgeTime, 9)
        w.WaveformRisingEdgeTime = 4
        Assert.Equal(3.75, w.WaveformRisingEdgeTime, 9)
        w.WaveformRisingEdgeTime = -1
        Assert.Equal(0, w.WaveformRisingEdgeTime, 9)
        w.WaveformFallingEdgeTime = 9
        Assert.Equal(5, w.WaveformFallingEdgeTime, 9)
        Drag(Child(Of Control)(w, "fallingEdgeClickAndDrag"), 590)
        Assert.Equal(5, w.WaveformFallingEdgeTime, 9)
        Assert.Equal(1, drags)
        w.WaveformPeriod = 2
        Assert.Equal(2, w.WaveformFallingEdgeTime, 9)
        Assert.Equal(w.TimeToPosition(2), w.WaveformFallingEdgePosition, 6)
        Assert.Equal(1.5, w.PositionToTime(w.TimeToPosition(1.5)), 9)
        f.Close()
    End Sub

    ' waveform1055: the picture follows one/two periods and inversion; the setting comes back.
    <Fact>
    Public Sub Waveform_picture_follows_periods_and_inversion()
        Dim w As New waveform1055 With {.Size = New Size(600, 70), .WaveformColor = Color.Blue}
        Dim f = Host(w)
        ' At 0.5 us the trace idles low (bottom line y = 65); inverted it idles high (y = 5).
        Dim x = CInt(w.TimeToPosition(0.5))
        Assert.True(ColumnHas(w.BackgroundImage, x, 64, 66, Color.Blue))
        w.InvertWaveform()
        Assert.True(ColumnHas(w.BackgroundImage, x, 4, 6, Color.Blue))
        Assert.False(ColumnHas(w.BackgroundImage, x, 64, 66, Color.Blue))
        ' One period: the rising edge at 1.25 of 5 lands at a quarter of the width.
        Dim one = w.GetWaveformImage(False)
        Assert.True(ColumnHas(one, 5 + 590 \ 4, 20, 50, Color.Blue))
        Assert.True(w.ShowTwoPeriods)
        ' Two periods are back: a gridline every half period, e.g. at 2.5 us.
        Assert.True(ColumnHas(w.GetGridlinesImage(), 152, 0, 69, Color.DarkGray))
        f.Close()
    End Sub

    ' Dragging the sync handle moves the rising edge in 1/16 period steps.
    <Fact>
    Public Sub SyncWaveform_drag_sets_the_delay_index()
        Dim s As New SyncWaveform1055
        s.Size = New Size(1010, 60)
        Dim f = Host(s)
        Dim raised = 0
        AddHandler s.SyncWaveformUpdatedFromDrag, Sub(o, e) raised += 1
        Dim h = Child(Of Control)(s, "risingEdgeClickAndDrag")
        ' 1000 px over two 5 us periods: x = 5 + 100 t. x 193 is 1.88 us, nearest 6/16 of 5 us.
        Cursor.Position = s.PointToScreen(New Point(193, 30))
        Raise(h, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Raise(h, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 0, 0, 0))
        Raise(h, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal(6, s.SyncDelayIndex)
        Assert.Equal(1.875 + 2.5, s.WaveformFallingEdgeTime, 6)
        Assert.Equal(1, raised)
        f.Close()
    End Sub

    ' SyncWaveform1055: an over-drag stops at 1 and 16 sixteenths (Mono ignores Cursor.Clip).
    <Fact>
    Public Sub SyncWaveform_over_drag_stops_at_the_limits()
        Dim s As New SyncWaveform1055 With {.Size = New Size(510, 60)}
        Dim f = Host(s)
        Dim h = Child(Of Control)(s, "risingEdgeClickAndDrag")
        ' 500 px over two 5 us periods: x = 5 + 50 t. x 355 is 7 us, x 2 is before 0.
        DragPointer(h, s, New Point(355, 30))
        Assert.Equal(16, s.SyncDelayIndex)
        DragPointer(h, s, New Point(2, 30))
        Assert.Equal(1, s.SyncDelayIndex)
        f.Close()
    End Sub

    ' SyncWaveform1055: a new period keeps the 1/16 delay index (was lost: 4 became 2 at 10 us).
    <Fact>
    Public Sub SyncWaveform_keeps_its_delay_index_when_the_period_changes()
        Dim s As New SyncWaveform1055
        s.SyncDelayIndex = 4
        s.WaveformPeriod = 10
        Assert.Equal(4, s.SyncDelayIndex)
        Assert.Equal(2.5, s.WaveformRisingEdgeTime, 9)
    End Sub

    ' Dragging the snubber markers sets delay (5 ns grid) and on-time (20 ns grid).
    <Fact>
    Public Sub SnubberWaveform_drag_sets_delay_and_on_time()
        Dim s As New SnubberORWaveform1055
        s.Size = New Size(1010, 60)
        Dim f = Host(s)
        Dim raised = 0
        AddHandler s.waveformUpdatedFromDrag, Sub(o, e) raised += 1
        ' 1000 px over two 5 us periods: x = 5 + 100 t; the activated edge is nominally at 0.5 us.
        Dim a = Child(Of Control)(s, "ActivatedEdgeClickAndDrag")
        Cursor.Position = s.PointToScreen(New Point(75, 15))
        Raise(a, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Raise(a, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 0, 0, 0))
        Raise(a, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal(0.2, s.SnubberDelay, 3)
        Dim d = Child(Of Control)(s, "DeactivatedEdgeClickAndDrag")
        Cursor.Position = s.PointToScreen(New Point(155, 45))
        Raise(d, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Raise(d, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 0, 0, 0))
        Raise(d, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal(0.8, s.SnubberOnTime, 3)
        Assert.Equal(1.5, s.WaveformFirstDeactivatedEdgeTime, 3)
        Assert.Equal(2, raised)
        f.Close()
    End Sub

    ' SnubberORWaveform1055: an over-drag of the on-time stops at its maximum and at the period end.
    <Fact>
    Public Sub SnubberWaveform_over_drag_stops_at_the_limits()
        Dim s As New SnubberORWaveform1055 With {.Size = New Size(510, 60), .SnubberDelay = 0.3}
        Dim f = Host(s)
        Dim d = Child(Of Control)(s, "DeactivatedEdgeClickAndDrag")
        ' x = 5 + 50 t: x 355 is 7 us. Maximum 1 us by default, then 4.5 us; 4.2 us are left after 0.8.
        DragPointer(d, s, New Point(355, 45))
        Assert.Equal(1.0, s.SnubberOnTime, 3)
        s.MaximumWaveformDeactivatedEdgeTime = 5
        DragPointer(d, s, New Point(355, 45))
        Assert.Equal(4.2, s.SnubberOnTime, 3)
        Assert.Equal(5.0, s.WaveformFirstDeactivatedEdgeTime, 3)
        f.Close()
    End Sub

    ' SnubberORWaveform1055: a shorter period pulls back the first deactivated edge (the second
    ' one was moved instead), and the second pulse's last negative outline lies before its edge.
    <Fact>
    Public Sub SnubberWaveform_period_and_negative_outline_rules()
        Dim s As New SnubberORWaveform1055
        Dim f = Host(s)
        ' Second pulse copy at 3 + 2 * 5 = 13 us; a 3.5 us negative range ends at 9.5 us, on screen.
        s.EffectiveActivatedEdgeNegativeModulation = 3.5
        Assert.True(ColumnHas(s.BackgroundImage, CInt(s.TimeToPosition(9.5)), 15, 45, Color.FromArgb(60, 60, 60)))
        s.WaveformPeriod = 0.6
        Assert.Equal(0.75 * 0.6 / 5, s.WaveformFirstDeactivatedEdgeTime, 3)
        f.Close()
    End Sub
End Class

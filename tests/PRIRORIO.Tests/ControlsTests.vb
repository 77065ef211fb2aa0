Imports PRIRORIO10xx_GUI

Public Class ControlsTests

    ' One button per window; a click reports that button; hovering an arrow scrolls.
    <Fact>
    Public Sub WinNavi_strip_adds_clicks_scrolls_and_removes()
        ' The strip is fixed at 250 px wide for the scroll checks below.
        Dim c As New WinNaviButtonContainer With {.Size = New Size(250, 30)}
        Dim f = Host(c)
        c.AddButton("Setup") : c.AddButton("Monitor") : c.AddButton("Trim")
        Dim clicked As Object = Nothing
        AddHandler c.WinNaviButtonClicked, Sub(s, e) clicked = s
        Click(c.WinNaviButtonArray(1))
        ' The event's sender is the clicked button, whose Text is the name passed to AddButton.
        Assert.Equal("Monitor", clicked.Text)

        Dim first = c.WinNaviButtonArray(0)
        c.ScrollDirection = WinNaviButtonContainer.ScrollType.LEFT
        c.ScrollEnable = True
        ' The message loop is pumped so scrolling can run. After 300 ms the first button has moved
        ' left of its resting x of 5.
        Pump(300)
        Assert.True(first.Left < 5)
        c.ScrollDirection = WinNaviButtonContainer.ScrollType.RIGHT
        Dim sw = Stopwatch.StartNew()
        ' This loop pumps until the first button is back at x 5 or more, giving up after 5 s.
        While first.Left < 5 And sw.ElapsedMilliseconds < 5000
            Pump(20)
        End While
        Pump(100)
        ' Scrolling right stops at x 5 and does not run past it, even after 100 ms more.
        Assert.Equal(5, first.Left)
        c.ScrollEnable = False

        c.RemoveButton("Setup")
        Assert.Equal({"Monitor", "Trim"}, c.WinNaviButtonNames)
        ' Removing the first button moves the next one to x 5 and takes the removed control off
        ' the strip.
        Assert.Equal(5, c.WinNaviButtonArray(0).Left)
        Assert.False(c.Controls.Contains(first))
        f.Close()
    End Sub

    ' Connected shows counts and both links blink; disconnected hides them.
    <Fact>
    Public Sub Link_indicator_connects_counts_blinks_and_disconnects()
        Dim li As New frm_Link_Indicator
        Dim f = Host(li)
        li.partConnected()
        li.setNumLabels(2, 3)
        Assert.Equal("2", Child(Of Label)(li, "lbl_numDongle").Text)
        Assert.Equal("3", Child(Of Label)(li, "lbl_numPart").Text)
        Assert.True(Child(Of Label)(li, "lbl_numPart").Visible)
        Dim link1 = Child(Of Control)(li, "connect1_icon"), seen As New HashSet(Of Boolean)
        li.start_Timer()
        Dim sw = Stopwatch.StartNew()
        ' The first link icon's visibility is sampled for a second. Seeing both True and False
        ' shows it blinked at least once.
        While sw.ElapsedMilliseconds < 1000
            Pump(20)
            seen.Add(link1.Visible)
        End While
        Assert.Equal(2, seen.Count)
        li.partDisconnected()
        ' Pumping 500 ms lets pending timer ticks run before the hidden state is checked.
        Pump(500)
        Assert.False(Child(Of Label)(li, "lbl_numDongle").Visible)
        Assert.False(Child(Of Control)(li, "connect2_icon").Visible)
        f.Close()
    End Sub

    ' The bar fills to the value, clamps it to the range, and keeps its size.
    <Fact>
    Public Sub Annotated_bar_shows_level_clamps_and_keeps_size()
        Dim b As New indicatedBarAnnotated With {.MinValue = 0, .MaxValue = 100, .HighLimitValue = 75, .LowLimitValue = 25}
        Dim f = Host(b)
        Dim bar = b.Controls(0)
        b.MeasurementValue = 50
        ' At 50 of 0..100, column 10 is dark blue at rows 110..150 but not at 20..40. At the
        ' clamped 100, rows 20..40 fill too, so the fill grows upward.
        Assert.True(ColumnHas(bar.BackgroundImage, 10, 110, 150, Color.DarkBlue))
        Assert.False(ColumnHas(bar.BackgroundImage, 10, 20, 40, Color.DarkBlue))
        b.MeasurementValue = 150
        Assert.Equal(100.0F, b.MeasurementValue)
        Assert.True(ColumnHas(bar.BackgroundImage, 10, 20, 40, Color.DarkBlue))
        Dim size = b.Size
        b.Size = New Size(300, 400)
        ' A new size assignment is ignored.
        Assert.Equal(size, b.Size)
        f.Close()
    End Sub

    ' Dashboard lamps light from flag bits; a block builds its named lamps.
    <Fact>
    Public Sub Indicator_lamps_light_and_blocks_build_their_lamps()
        Dim lamp As New indicator With {.IndicatorName = "OrFET", .Edge = 20}
        Dim blk As New indicatorBlock With {.AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink}
        blk.IndicatorsNames = {"Power Supply", "OrFET", "PGOOD1 Fault", "PGOOD2 Fault", "SR Off", "CS1 Fast OCP", "CS1 Accurate OCP", "CS2 Accurate OCP"}
        ' Here the count is set after the names; the next test sets it before.
        blk.NumIndicators = 8
        Dim f = Host(lamp, blk)
        blk.Left = 300
        Dim lit = Color.FromArgb(1, 126, 1)
        Assert.False(ColumnHas(lamp.BackgroundImage, 18, 3, 14, lit))
        lamp.State = indicator.indicatorState.on
        Assert.True(ColumnHas(lamp.BackgroundImage, 18, 3, 14, lit))

        Dim lamps = blk.Controls.OfType(Of indicator).ToList
        Assert.Equal(8, lamps.Count)
        Assert.Equal("SR Off", lamps(4).IndicatorName)
        ' GrowAndShrink sizes the block to its eight lamps, so the last lamp lies inside it.
        Assert.True(lamps(7).Bottom <= blk.Height)
        blk.setIndicatorState(3, indicator.indicatorState.green)
        blk.setIndicatorState(4, indicator.indicatorState.gray)
        Assert.True(ColumnHas(lamps(3).BackgroundImage, 18, 3, 14, lit))
        ' The green state lights a lamp like on does; gray does not.
        Assert.False(ColumnHas(lamps(4).BackgroundImage, 18, 3, 14, lit))
        f.Close()
    End Sub

    ' indicatorBlock: one first flag at a time; -1 (no first flag) clears it; the count may come
    ' before or after the names.
    <Fact>
    Public Sub First_flag_moves_and_minus_one_clears_it()
        Dim blk As New indicatorBlock With {.NumIndicators = 3}
        blk.IndicatorsNames = {"A", "B"}
        Dim lamps = blk.Controls.OfType(Of indicator).ToList
        ' With three lamps and two names, the third lamp gets an empty name.
        Assert.Equal({"A", "B", ""}, lamps.Select(Function(l) l.IndicatorName))
        blk.setIndicatorFirstFlag(0, True)
        blk.setIndicatorFirstFlag(2, True)
        ' Only one lamp holds the first flag, so setting index 2 clears index 0.
        Assert.Equal({False, False, True}, lamps.Select(Function(l) l.FirstFlag))
        blk.setIndicatorFirstFlag(-1, True)
        Assert.Equal({False, False, False}, lamps.Select(Function(l) l.FirstFlag))
        ' The lamps are indexed 0..2, so index 3 throws.
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() blk.setIndicatorState(3, indicator.indicatorState.green))
    End Sub

    ' Typing a current keeps only a number that Val reads whole.
    <Fact>
    Public Sub Numeric_box_takes_only_a_number()
        Dim tb As New ValidatingTextBox With {.MaxLength = 4}
        Dim f = Host(tb)
        ' Each character goes through OnKeyPress and is typed only if not handled, as the keyboard
        ' would do. The letters and the second '.' are refused, leaving "1.5".
        For Each ch In "1a.5.x"
            Dim e As New KeyPressEventArgs(ch)
            Raise(tb, "OnKeyPress", e)
            If Not e.Handled Then tb.SelectedText = ch
        Next
        Assert.Equal("1.5", tb.Text)
        Assert.Equal(1.5, Val(tb.Text))
        f.Close()
    End Sub

    ' ValidatingTextBox: pasted or assigned text that is no number gives way to the last number.
    <Fact>
    Public Sub Numeric_box_puts_back_the_last_number()
        Dim tb As New ValidatingTextBox
        tb.Text = "2.25"
        ' "2.2.5" is not a number, so the last accepted text returns.
        tb.Text = "2.2.5"
        Assert.Equal("2.25", tb.Text)
        tb.Text = "-3"
        tb.Text = "3" & vbLf
        ' "3" plus a line feed is refused too. The expected "2.25" also shows that "-3" was
        ' refused before it.
        Assert.Equal("2.25", tb.Text)
        tb.Text = ""
        ' Empty text is accepted.
        Assert.Equal("", tb.Text)
    End Sub
End Class

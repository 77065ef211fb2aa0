Imports System.Reflection
Imports BELNEVIO

''' <summary>The PWM page: edge editing on the waveforms, the modulation and VSB boxes, the copy panel.</summary>
Public Class PwmJobs
    ''' <summary>
    ''' Raises a mouse event on c through the protected OnMouseDown, OnMouseMove or OnMouseUp by
    ''' reflection, so the control's own handlers run as they would for a real pointer; y is fixed
    ''' at 30 and only x varies.
    ''' </summary>
    Private Shared Sub Mouse(ByVal c As Control, ByVal what As String, ByVal x As Integer)
        GetType(Control).GetMethod("OnMouse" & what, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, x, 30, 0)})
    End Sub

    <Fact> Sub WaveformBlockReportsTheEditedEdge()
        Dim w As New waveform_block
        Using UI.Host(w)
            w.Period = 4
            w.getWave(4).TR = 1 : w.getWave(4).TF = 3
            Dim got As String = ""
            ' The handler reads TF and XF back at the moment the event fires, so the assertion
            ' sees the values the block already holds when it reports.
            AddHandler w.waveformEdited, Sub(s, e) got &= e.index & " " & s.Name & " " & w.get_TF(4) & " " & w.get_XF(4) & ";"
            Part(Of NumericUpDown)(w.getWave(4), "TimeFall").Value = 2D
            ' as frm_PWM's Time_2_X: half the adjusted width is one period
            Assert.Equal("SR1 TimeFall 2 120;", got)
            ' Worked: half of 480 is 240 px for a period of 4, so TF 2 gives 2/4 × 240 = 120 and
            ' TR 1 gives 1/4 × 240 = 60.
            Assert.Equal(480.0F, w.getAdjustedWidth) : Assert.Equal(60.0F, w.get_XR(4))
        End Using
    End Sub

    <Fact> Sub WaveformRowTakesADraggedEdge()
        Dim w As New waveform_settings With {.Title = "AUX", .Period = 10, .TR = 2, .TF = 5}
        Using UI.Host(w)
            Dim got As String = ""
            AddHandler w.sendEditor, Sub(s, e) got &= s.Name & "=" & w.TR & ";"
            ' the rising edge of the second period, 48 px = 1 period / 5 to the right
            Dim x As Integer = 50 + CInt(w.XR + w.AdjustedWidth / 2)
            ' Press, move and release must come in this order for the drag to take; the single
            ' sendEditor entry shows one report, made for TimeRise.
            Mouse(w, "Down", x) : Mouse(w, "Move", x + 48) : Mouse(w, "Up", x + 48)
            ' Worked: 48 px is one fifth of a 240 px period, so 2 of a period of 10; TR goes from
            ' 2 to 4, and XR becomes 4/10 × 240 = 96.
            Assert.Equal("TimeRise=4;", got) : Assert.Equal(96.0F, w.XR)
        End Using
    End Sub

    <Fact> Sub VSBBlockReportsTheBoxOnceLoaded()
        Dim v As New VSB_Block
        Using UI.Host(v)
            Dim got As String = ""
            AddHandler v.VSBChanged, Sub(s, e) got &= e.index & " " & s.Name & ";"
            v.VSFneg(3) = True
            ' VSFneg(3) is set while the initial reading is still on; once it is switched off, the
            ' click is the only change reported, and the preset value survives it.
            v.set_initialReading(False)
            ClickOn(Part(Of CheckBox)(Part(Of Control)(v, "OUTD"), "VSR_pos"))
            Assert.Equal("OUTD VSR_pos;", got)
            ' The asserts read index 3 after clicking inside OUTD, so OUTD's boxes map to index 3
            ' of the arrays.
            Assert.True(v.VSRpos(3)) : Assert.True(v.VSFneg(3)) : Assert.False(v.VSFpos(3))
            v.Disable_VSBF(3)
            Assert.False(Part(Of CheckBox)(Part(Of Control)(v, "OUTD"), "VSF_pos").Enabled)
        End Using
    End Sub

    <Fact> Sub ModulationBlockReportsTheBoxOnceLoaded()
        Dim m As New Modulation_Block
        Using UI.Host(m)
            Dim got As String = ""
            AddHandler m.modChanged, Sub(s, e) got &= e.index & " " & s.Name & ";"
            m.TRpos(0) = True
            m.set_initialReading(False)
            ' TFneg(5) is read after the click on SR2's TF_neg box, so SR2 maps to index 5, and
            ' TRpos(0), set beforehand, is kept.
            ClickOn(Part(Of CheckBox)(Part(Of Control)(m, "SR2"), "TF_neg"))
            Assert.Equal("SR2 TF_neg;", got)
            Assert.True(m.TFneg(5)) : Assert.True(m.TRpos(0))
        End Using
    End Sub

    <Fact> Sub CopyPanelSlidesAndReportsTheCopy()
        Dim c As New waveform_copy With {.Location = New Point(600, 33)}
        Using UI.Host(c)
            ' Hidden at the start, so the first toggle slides it in at its set Top of 33 and the
            ' second hides it again.
            c.Visible = False
            Dim n As Integer
            AddHandler c.CopyClicked, Sub() n += 1
            c.toggle_SlideState()
            Assert.True(c.Visible) : Assert.Equal(33, c.Top)
            ' n counts CopyClicked raises, and one click on the button must raise it exactly once.
            ClickOn(Part(Of Button)(c, "CopyButton"))
            Assert.Equal(1, n)
            c.toggle_SlideState()
            Assert.False(c.Visible)
        End Using
    End Sub
End Class

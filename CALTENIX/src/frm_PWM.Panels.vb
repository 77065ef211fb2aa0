' Slides the PWM form's panels in and out and copies waveform settings into the checkbox panels.
' Each button toggles one panel's slide state. The modulation panel's position and visibility
' decide whether its settings panel is shown. When the waveform copy panel raises CopyClicked, two
' handlers read six waves from the waveform block and set the paired positive and negative rise
' and fall boxes on the modulation and VSB panels.
Partial Public Class frm_PWM
    Inherits System.Windows.Forms.Form

    Private Sub General_PWM_Click(sender As Object, e As EventArgs) Handles General_PWM.Click
        Pwm_general1.toggle_SlideState()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        VsB_Block1.toggle_SlideState()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Modulation_Block1.toggle_SlideState()
        ' The settings panel is moved to the top of the z-order so it draws over any overlapping
        ' sibling controls.
        Modulation_settings1.BringToFront()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Waveform_copy1.toggle_SlideState()
    End Sub

    ''' <summary>
    ''' Runs whenever the modulation panel moves or changes visibility, so the settings panel
    ''' follows it step by step. While the panel's Y is below 20, the settings stay hidden even if
    ''' the panel is visible. For example, Y 10 hides them, and Y 40 copies the panel's Visible
    ''' value.
    ''' </summary>
    Private Sub mod_settings_v() Handles Modulation_Block1.VisibleChanged, Modulation_Block1.LocationChanged
        If Modulation_Block1.Location.Y < 20 Then
            Modulation_settings1.Visible = False
            Exit Sub
        End If
        Modulation_settings1.Visible = Modulation_Block1.Visible
    End Sub

    ''' <summary>
    ''' Rise and fall modes map as 0 to neither box, 1 to positive only, -1 to negative only. Any
    ''' other value leaves that output's boxes unchanged. Indices 0 to 5 cover six outputs.
    ''' </summary>
    Private Sub copyModChecks() Handles Waveform_copy1.CopyClicked
        For i As Integer = 0 To 5 Step 1
            ' Each matched branch writes both boxes of the pair, so afterward at most one of them
            ' is checked.
            If Waveform_block1.getWave(i).ModulationRise = 0 Then
                Modulation_Block1.TRpos(i) = False
                Modulation_Block1.TRneg(i) = False
            ElseIf Waveform_block1.getWave(i).ModulationRise = 1 Then
                Modulation_Block1.TRpos(i) = True
                Modulation_Block1.TRneg(i) = False
            ElseIf Waveform_block1.getWave(i).ModulationRise = -1 Then
                Modulation_Block1.TRpos(i) = False
                Modulation_Block1.TRneg(i) = True
            End If
        Next

        For i As Integer = 0 To 5 Step 1
            If Waveform_block1.getWave(i).ModulationFall = 0 Then
                Modulation_Block1.TFpos(i) = False
                Modulation_Block1.TFneg(i) = False
            ElseIf Waveform_block1.getWave(i).ModulationFall = 1 Then
                Modulation_Block1.TFpos(i) = True
                Modulation_Block1.TFneg(i) = False
            ElseIf Waveform_block1.getWave(i).ModulationFall = -1 Then
                Modulation_Block1.TFpos(i) = False
                Modulation_Block1.TFneg(i) = True
            End If
        Next
    End Sub
    Private Sub mod_settings_v(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Uses the same mapping as copyModChecks, applied to VSBRise and VSBFall and the VSB panel's
    ''' four box arrays. A value other than 0, 1 or -1 leaves both boxes as they were.
    ''' </summary>
    Private Sub copyVSBChecks() Handles Waveform_copy1.CopyClicked
        For i As Integer = 0 To 5 Step 1
            If Waveform_block1.getWave(i).VSBRise = 0 Then
                VsB_Block1.VSRpos(i) = False
                VsB_Block1.VSRneg(i) = False
            ElseIf Waveform_block1.getWave(i).VSBRise = 1 Then
                VsB_Block1.VSRpos(i) = True
                VsB_Block1.VSRneg(i) = False
            ElseIf Waveform_block1.getWave(i).VSBRise = -1 Then
                VsB_Block1.VSRpos(i) = False
                VsB_Block1.VSRneg(i) = True
            End If
        Next

        For i As Integer = 0 To 5 Step 1
            If Waveform_block1.getWave(i).VSBFall = 0 Then
                VsB_Block1.VSFpos(i) = False
                VsB_Block1.VSFneg(i) = False
            ElseIf Waveform_block1.getWave(i).VSBFall = 1 Then
                VsB_Block1.VSFpos(i) = True
                VsB_Block1.VSFneg(i) = False
            ElseIf Waveform_block1.getWave(i).VSBFall = -1 Then
                VsB_Block1.VSFpos(i) = False
                VsB_Block1.VSFneg(i) = True
            End If
        Next
    End Sub

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds the WS_EX_COMPOSITED extended style, which makes Windows paint the form and its
            ' child controls bottom to top with double buffering. This cuts flicker while the
            ' panels slide.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property


End Class

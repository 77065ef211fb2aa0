''' <summary>
''' Wraps a child waveform control in a settings strip with an enable check box, four edge-time step
''' buttons and a painted background that shows the waveform name, per-edge modulation tags and the
''' rise/fall time readouts. Most public properties forward to the child Waveform and then call
''' drawAnnotations, so the background bitmap is rebuilt after each change. The three
''' modulation-enable pairs are also kept in local arrays, because the painting reads them from
''' there. Edge-time changes from the step buttons or from a drag in the child redraw the strip and
''' raise waveformUpdatedFromDrag. Toggling the check box enables or disables the child and the
''' buttons and raises WaveformEnabledChanged. Two-element arrays use index 0 for the rising edge
''' and index 1 for the falling edge.
''' </summary>
Public Class WaveformSettings1055

#Region "Control Properties"

    'Custom Font Styles:
    Private ReadOnly WaveformNameFont As Font = New System.Drawing.Font("Microsoft YaHei", 12, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    ''' <summary>
    ''' Small regular font for the MOD, VSB and ADT tags and the TR/TF readouts; the bold variant
    ''' below is used only for the RISE and FALL row labels.
    ''' </summary>
    Private ReadOnly WaveformInfoFont As Font = New System.Drawing.Font("Microsoft YaHei", 8, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Private ReadOnly WaveformInfoBoldFont As Font = New System.Drawing.Font("Microsoft YaHei", 8, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

    ''' <summary>
    ''' Stored only here, not on the child, and drawn by drawAnnotations as the large heading to the
    ''' left of the check box.
    ''' </summary>
    Private _WaveformName As String = "Name"
    ''' <summary>
    ''' An upper bound of 1 gives two elements, index 0 for the rising edge and 1 for the falling
    ''' edge, both False until a setter replaces the array; drawAnnotations reads these, not the
    ''' child, to colour the tags.
    ''' </summary>
    Private _EnablePWMModulation(1) As Boolean
    Private _EnableVSBModulation(1) As Boolean
    Private _EnableADTModulation(1) As Boolean

    ''' <summary>
    ''' Size is fixed at 900 by 70 before anything is drawn, because drawAnnotations sizes its
    ''' bitmap from Width and Height and places the TR/TF text at a fixed x of 774.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Size = New Size(900, 70)
        Me.DoubleBuffered = True
        ' The WaveformColor setter already runs a first drawAnnotations pass, so
        ' InitializeComponent must have completed before this line.
        WaveformColor = Color.FromArgb(0, 102, 204)

        'Set the Enable Waveform Check BOx to Checked = True
        chkbx_EnableWaveform.Checked = True

        ' Redraws once the check box state is settled, so the initial background matches the fully
        ' constructed control.
        drawAnnotations()

    End Sub

    ''' <summary>
    ''' Background colour is pushed to the child so the waveform area blends with the annotated
    ''' strip around it.
    ''' </summary>
    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            MyBase.BackColor = value
            Waveform.BackColor = value
        End Set
    End Property

    Public Property WaveformEnabled As Boolean
        Get
            Return Waveform.Enabled
        End Get
        Set(ByVal value As Boolean)
            ' Setting the check box to match keeps the two in step; when the value already
            ' matches, CheckedChanged does not fire again, which stops this setter and
            ' chkbx_EnableWaveform_Handler from calling each other endlessly.
            Waveform.Enabled = value
            chkbx_EnableWaveform.Checked = Waveform.Enabled
        End Set
    End Property

    ''' <summary>
    ''' The name is only stored locally, so it is the redraw in the setter that makes a new name
    ''' visible.
    ''' </summary>
    Public Property WaveformName As String
        Get
            Return _WaveformName
        End Get
        Set(ByVal value As String)
            _WaveformName = value
            drawAnnotations()
        End Set
    End Property

    Public Property WaveformColor As System.Drawing.Color
        Get
            Return Waveform.WaveformColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Waveform.WaveformColor = value
            drawAnnotations()
        End Set
    End Property

    ''' <summary>
    ''' The getter builds a fresh array on every read, so editing the returned array changes
    ''' nothing; new times take effect only when a whole array is assigned. The setter reads only
    ''' indexes 0 and 1, so a shorter array throws and extra elements are ignored.
    ''' </summary>
    Public Property WaveformEdgeTimes As Double()
        Get
            Return New Double() {Waveform.WaveformRisingEdgeTime, Waveform.WaveformFallingEdgeTime}
        End Get
        Set(value As Double())
            Waveform.WaveformRisingEdgeTime = value(0)
            Waveform.WaveformFallingEdgeTime = value(1)
            drawAnnotations()
        End Set
    End Property

    ''' <summary>
    ''' Read-only counterpart computed by the child; positions cannot be set here, only times.
    ''' </summary>
    Public ReadOnly Property WaveformEdgePositions As Double()
        Get
            Return New Double() {Waveform.WaveformRisingEdgePosition, Waveform.WaveformFallingEdgePosition}
        End Get
    End Property

    Public Property WaveformPeriod() As Double
        Get
            Return Waveform.WaveformPeriod
        End Get
        Set(ByVal value As Double)
            Waveform.WaveformPeriod = value
            drawAnnotations()
        End Set
    End Property

    Public Property ShowTwoPeriods() As Boolean
        Get
            Return Waveform.ShowTwoPeriods
        End Get
        Set(ByVal value As Boolean)
            Waveform.ShowTwoPeriods = value
            drawAnnotations()
        End Set
    End Property

    ''' <summary>
    ''' The setter keeps the caller's array itself, not a copy, so later edits to that array change
    ''' what drawAnnotations shows without updating the child's flags until the property is assigned
    ''' again. Index 0 drives the rising edge and 1 the falling edge; a null or one-element array
    ''' throws.
    ''' </summary>
    Public Property EnablePWMModulation As Boolean()
        Get
            Return _EnablePWMModulation
        End Get
        Set(value As Boolean())
            _EnablePWMModulation = value
            Waveform.EnableRisingEdgePWMModulation = _EnablePWMModulation(0)
            Waveform.EnableFallingEdgePWMModulation = _EnablePWMModulation(1)
            drawAnnotations()
        End Set
    End Property

    ''' <summary>
    ''' As with the edge times, each read returns a new pair, so polarities must be applied by
    ''' assigning a whole array.
    ''' </summary>
    Public Property PWMModulationPolarity As waveform1055.ModulationPolarity()
        Get
            Return New waveform1055.ModulationPolarity() {Waveform.RisingEdgePWMModulationPolarity, Waveform.FallingEdgePWMModulationPolarity}
        End Get
        Set(value As waveform1055.ModulationPolarity())
            Waveform.RisingEdgePWMModulationPolarity = value(0)
            Waveform.FallingEdgePWMModulationPolarity = value(1)
            drawAnnotations()
        End Set
    End Property

    Public Property PWMModulationLimit As Double
        Get
            Return Waveform.PWMModulationLimit
        End Get
        Set(value As Double)
            Waveform.PWMModulationLimit = value
            drawAnnotations()
        End Set
    End Property

    ''' <summary>
    ''' Follows the same storage rule as EnablePWMModulation: the array reference is kept and
    ''' mirrored into the child's two VSB flags.
    ''' </summary>
    Public Property EnableVSBModulation As Boolean()
        Get
            Return _EnableVSBModulation
        End Get
        Set(value As Boolean())
            _EnableVSBModulation = value
            Waveform.EnableRisingEdgeVSBModulation = _EnableVSBModulation(0)
            Waveform.EnableFallingEdgeVSBModulation = _EnableVSBModulation(1)
            drawAnnotations()
        End Set
    End Property

    Public Property VSBModulationPolarity As waveform1055.ModulationPolarity()
        Get
            Return New waveform1055.ModulationPolarity() {Waveform.RisingEdgeVSBModulationPolarity, Waveform.FallingEdgeVSBModulationPolarity}
        End Get
        Set(value As waveform1055.ModulationPolarity())
            Waveform.RisingEdgeVSBModulationPolarity = value(0)
            Waveform.FallingEdgeVSBModulationPolarity = value(1)
            drawAnnotations()
        End Set
    End Property

    Public Property VSBModulation As Double
        Get
            Return Waveform.VSBModulation
        End Get
        Set(value As Double)
            Waveform.VSBModulation = value
            drawAnnotations()
        End Set
    End Property

    ''' <summary>
    ''' Uses the same pattern for ADT; the stored pair also decides whether the ADT tags are drawn
    ''' in the waveform colour or in grey.
    ''' </summary>
    Public Property EnableADTModulation As Boolean()
        Get
            Return _EnableADTModulation
        End Get
        Set(value As Boolean())
            _EnableADTModulation = value
            Waveform.EnableRisingEdgeADTModulation = _EnableADTModulation(0)
            Waveform.EnableFallingEdgeADTModulation = _EnableADTModulation(1)
            drawAnnotations()
        End Set
    End Property

    Public Property ADTModulationPolarity As waveform1055.ModulationPolarity()
        Get
            Return New waveform1055.ModulationPolarity() {Waveform.RisingEdgeADTModulationPolarity, Waveform.FallingEdgeADTModulationPolarity}
        End Get
        Set(value As waveform1055.ModulationPolarity())
            Waveform.RisingEdgeADTModulationPolarity = value(0)
            Waveform.FallingEdgeADTModulationPolarity = value(1)
            drawAnnotations()
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other modulation amounts, this one is an array, and it is passed straight to and
    ''' from the child with no copy or length check here.
    ''' </summary>
    Public Property ADTModulation As Double()
        Get
            Return Waveform.ADTModulation
        End Get
        Set(value As Double())
            Waveform.ADTModulation = value
            drawAnnotations()
        End Set
    End Property

    ''' <summary>
    ''' These read-only values come straight from the child; drawAnnotations combines the effective
    ''' positive and negative modulations with the nominal times to build the TR and TF ranges.
    ''' </summary>
    Public ReadOnly Property EffectiveRisingEdgePositiveModulation As Double
        Get
            Return Waveform.EffectiveRisingEdgePositiveModulation
        End Get
    End Property

    Public ReadOnly Property MaximumRisingEdgeTime As Double
        Get
            Return Waveform.MaximumRisingEdgeTime
        End Get
    End Property

    Public ReadOnly Property EffectiveRisingEdgeNegativeModulation As Double
        Get
            Return Waveform.EffectiveRisingEdgeNegativeModulation
        End Get
    End Property

    Public ReadOnly Property MinimumRisingEdgeTime As Double
        Get
            Return Waveform.MinimumRisingEdgeTime
        End Get
    End Property

    Public ReadOnly Property EffectiveFallingEdgePositiveModulation As Double
        Get
            Return Waveform.EffectiveFallingEdgePositiveModulation
        End Get
    End Property

    Public ReadOnly Property MaximumFallingEdgeTime As Double
        Get
            Return Waveform.MaximumFallingEdgeTime
        End Get
    End Property

    Public ReadOnly Property EffectiveFallingEdgeNegativeModulation As Double
        Get
            Return Waveform.EffectiveFallingEdgeNegativeModulation
        End Get
    End Property

    Public ReadOnly Property MinimumFallingEdgeTime As Double
        Get
            Return Waveform.MinimumFallingEdgeTime
        End Get
    End Property

#End Region

#Region "Control Child Event Handlers"

    ''' <summary>
    ''' Raised after a drag in the child and also after any step-button click, so listeners hear of
    ''' every edge-time change through this one event.
    ''' </summary>
    Public Event waveformUpdatedFromDrag(ByVal sender As Object, ByVal e As System.EventArgs)
    Private Sub WaveformUpdatedFromDrag_Handler(ByVal sender As Object, ByVal e As System.EventArgs) Handles Waveform.waveformUpdatedFromDrag
        ' Redraws first so that the TR/TF text already matches the new edge times when subscribers
        ' handle the event.
        drawAnnotations()
        RaiseEvent waveformUpdatedFromDrag(Me, e)
    End Sub

#End Region

#Region " Class-level Methods"

    ''' <summary>
    ''' Builds the whole background in an off-screen bitmap the size of the control and then swaps
    ''' it in, so the name, tags and time readouts are always rebuilt together. A zero Width or
    ''' Height makes New Bitmap throw.
    ''' </summary>
    Private Sub drawAnnotations()
        Dim annotatedImage As Bitmap
        Using bm = New Bitmap(Me.Width, Me.Height)
            Using g = Graphics.FromImage(bm)
                ' The name and the enabled tags take the child's current waveform colour; disabled
                ' tags use dark grey.
                Using annotationBrush = New SolidBrush(Waveform.WaveformColor)
                    Using BlackBrush = New SolidBrush(Color.Black)
                        Using disabledBrush = New SolidBrush(Color.DarkGray)
                            Using stringFormat = New StringFormat
                                ' Draw computed text strings
                                g.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                                g.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed
                                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit

                                'draw WaveformName to the left of the chkbx_EnableWaveform
                                stringFormat.Alignment = StringAlignment.Near
                                stringFormat.LineAlignment = StringAlignment.Center
                                ' Width reserved for the name, plus 10 pixels of spacing and the
                                ' check box, so the group is centred in the space left of the
                                ' waveform. Example: with the waveform at x 200, text 40 wide and
                                ' a check box 15 wide, the size is 65 and the name starts near 100
                                ' - 32.5 = 67.5, converted to an integer Point.
                                Dim WaveformNameSize As Double = g.MeasureString(_WaveformName, WaveformNameFont).Width + 10 + chkbx_EnableWaveform.Width
                                ' Vertically the text is centred on the check box midpoint, which
                                ' is why LineAlignment is Center for this string only.
                                Dim NameLocation As PointF = New Point((Waveform.Location.X / 2) - (WaveformNameSize / 2), chkbx_EnableWaveform.Location.Y + (chkbx_EnableWaveform.Height / 2))
                                g.DrawString(_WaveformName, WaveformNameFont, annotationBrush, NameLocation, stringFormat)

                                'draw "RISE" label and its modulation indicators
                                Dim BaseLine As Integer = 1
                                stringFormat.Alignment = StringAlignment.Near
                                stringFormat.LineAlignment = StringAlignment.Near
                                ' Rows sit at fixed pixel positions, RISE at y 34.5 and FALL at y
                                ' 50.5, with columns at x 3, 36, 72 and 100; moving one label
                                ' means adjusting the matching column in both rows.
                                g.DrawString("RISE", WaveformInfoBoldFont, BlackBrush, New PointF(3, 34.5), stringFormat)
                                ' Each tag is always drawn and only its brush changes: it takes
                                ' the waveform colour when the index-0 flag is set and grey
                                ' otherwise.
                                If _EnablePWMModulation(0) Then
                                    g.DrawString("MOD", WaveformInfoFont, annotationBrush, New PointF(36, 34.5), stringFormat)
                                Else
                                    g.DrawString("MOD", WaveformInfoFont, disabledBrush, New PointF(36, 34.5), stringFormat)
                                End If
                                If _EnableVSBModulation(0) Then
                                    g.DrawString("VSB", WaveformInfoFont, annotationBrush, New PointF(72, 34.5), stringFormat)
                                Else
                                    g.DrawString("VSB", WaveformInfoFont, disabledBrush, New PointF(72, 34.5), stringFormat)
                                End If
                                If _EnableADTModulation(0) Then
                                    g.DrawString("ADT", WaveformInfoFont, annotationBrush, New PointF(100, 34.5), stringFormat)
                                Else
                                    g.DrawString("ADT", WaveformInfoFont, disabledBrush, New PointF(100, 34.5), stringFormat)
                                End If

                                'draw "FALL" label and its modulation indicators
                                g.DrawString("FALL", WaveformInfoBoldFont, BlackBrush, New PointF(3, 50.5), stringFormat)
                                ' Index 1 of each array governs the falling-edge row.
                                If _EnablePWMModulation(1) Then
                                    g.DrawString("MOD", WaveformInfoFont, annotationBrush, New PointF(36, 50.5), stringFormat)
                                Else
                                    g.DrawString("MOD", WaveformInfoFont, disabledBrush, New PointF(36, 50.5), stringFormat)
                                End If

                                If _EnableVSBModulation(1) Then
                                    g.DrawString("VSB", WaveformInfoFont, annotationBrush, New PointF(72, 50.5), stringFormat)
                                Else
                                    g.DrawString("VSB", WaveformInfoFont, disabledBrush, New PointF(72, 50.5), stringFormat)
                                End If

                                If _EnableADTModulation(1) Then
                                    g.DrawString("ADT", WaveformInfoFont, annotationBrush, New PointF(100, 50.5), stringFormat)
                                Else
                                    g.DrawString("ADT", WaveformInfoFont, disabledBrush, New PointF(100, 50.5), stringFormat)
                                End If

                                'draw Rise/Fall times to the far right of waveform
                                Dim RisingEdgeTime As String = generateAnnotationString(Waveform.WaveformRisingEdgeTime, New Double() {Waveform.EffectiveRisingEdgePositiveModulation, Waveform.EffectiveRisingEdgeNegativeModulation}, 3)
                                Dim FallingEdgeTime As String = generateAnnotationString(Waveform.WaveformFallingEdgeTime, New Double() {Waveform.EffectiveFallingEdgePositiveModulation, Waveform.EffectiveFallingEdgeNegativeModulation}, 3)

                                ' Uses the stock black brush and default alignment, so these
                                ' coordinates are the top-left corner of each readout.
                                g.DrawString("TR = " & RisingEdgeTime, WaveformInfoFont, Brushes.Black, New PointF(774, 13))
                                g.DrawString("TF = " & FallingEdgeTime, WaveformInfoFont, Brushes.Black, New PointF(774, 43))

                                ' Copies the drawing before the Using blocks dispose bm, so the
                                ' image kept as background outlives the graphics objects.
                                annotatedImage = New Bitmap(bm)
                            End Using
                        End Using
                    End Using
                End Using
            End Using
        End Using
        ' The old background is disposed only after the new one is assigned, so the control never
        ' holds a disposed image.
        Dim previousImage As Image = BackgroundImage
        BackgroundImage = annotatedImage
        If previousImage IsNot Nothing Then previousImage.Dispose()
    End Sub

    ''' <summary>
    ''' Fires on every change of the check box, including changes made through WaveformEnabled, so
    ''' the buttons always follow the child's enabled state.
    ''' </summary>
    Private Sub chkbx_EnableWaveform_Handler(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbx_EnableWaveform.CheckedChanged
        'handles behavior when the chkbx_EnableWaveform is clicked
        'checked = TRUE --> enable the buttons (and the graph and waveform)
        'checked = FALSE --> disable the buttons (and the graph and waveform)
        WaveformEnabled = chkbx_EnableWaveform.Checked
        btn_RisingEdgeDecrease.Enabled = chkbx_EnableWaveform.Checked
        btn_RisingEdgeIncrease.Enabled = chkbx_EnableWaveform.Checked
        btn_FallingEdgeDecrease.Enabled = chkbx_EnableWaveform.Checked
        btn_FallingEdgeIncrease.Enabled = chkbx_EnableWaveform.Checked

        RaiseEvent WaveformEnabledChanged(Me, e)
    End Sub
    Public Event WaveformEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Returns either a single time or a "low : high" range. The positive modulation is added to
    ''' the nominal time and the negative one subtracted. For example, nominal 0.5 with modulations
    ''' {0.02, 0.01} gives 0.490us : 0.520us, while zero modulation gives just 0.500us. Equality is
    ''' tested before rounding, so values that differ below the third decimal still show as a range.
    ''' </summary>
    Private Function generateAnnotationString(ByVal nominalTime As Double, ByVal modulations As Double(), ByVal Rounding As Integer) As String
        Dim positiveTime As Double = nominalTime + modulations(0)
        Dim negativeTime As Double = nominalTime - modulations(1)

        If positiveTime = negativeTime Then
            Return (FormatNumber(System.Math.Round(positiveTime, Rounding), 3)) & "us"
        Else
            Return (FormatNumber(System.Math.Round(negativeTime, Rounding), 3)) & "us" & " : " & (FormatNumber(System.Math.Round(positiveTime, Rounding), 3)) & "us"
        End If
    End Function

#End Region

#Region " Wrapper Functions to Waveform Functions "

    ''' <summary>
    ''' Thin pass-throughs let callers convert and render without holding a reference to the inner
    ''' Waveform control.
    ''' </summary>
    Public Function TimeToPosition(ByVal Time As Double) As Double
        Return Waveform.TimeToPosition(Time)
    End Function

    Public Function PositionToTime(ByVal Position As Double) As Double
        Return Waveform.PositionToTime(Position)
    End Function

    Public Sub InvertWaveform()
        Waveform.InvertWaveform()
    End Sub

    ''' <summary>
    ''' The parameter shadows the ShowTwoPeriods property, so the child receives the argument, not
    ''' the current property value.
    ''' </summary>
    Public Function GetWaveformImage(ByVal ShowTwoPeriods As Boolean) As Image
        Return Waveform.GetWaveformImage(ShowTwoPeriods)
    End Function

    Public Function GetGridlinesImage() As Image
        Return Waveform.GetGridlinesImage()
    End Function

#End Region

#Region "Event Handlers"

    ''' <remarks>nominally, this increase/decrease is in TIME for RISING AND FALLING edges</remarks>
    Private Sub btn_Handler(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_RisingEdgeDecrease.Click, btn_RisingEdgeIncrease.Click, btn_FallingEdgeDecrease.Click, btn_FallingEdgeIncrease.Click
        ' Matches on the sender's Name through late binding. Each click moves one edge by 0.005 in
        ' the displayed microsecond units, so a rising time of 0.500 becomes 0.495 after one
        ' decrease. A sender that matches no case leaves the times unchanged but still redraws and
        ' raises the event.
        Select Case sender.name
            'Update the Waveform, Graph, and Text Fields in response to a button click
            Case btn_RisingEdgeDecrease.Name
                Waveform.WaveformRisingEdgeTime -= 0.005
            Case btn_RisingEdgeIncrease.Name
                Waveform.WaveformRisingEdgeTime += 0.005
            Case btn_FallingEdgeDecrease.Name
                Waveform.WaveformFallingEdgeTime -= 0.005
            Case btn_FallingEdgeIncrease.Name
                Waveform.WaveformFallingEdgeTime += 0.005
        End Select
        drawAnnotations()
        RaiseEvent waveformUpdatedFromDrag(Me, e)
    End Sub

#End Region

#Region " Threading Support "

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Adds WS_EX_COMPOSITED, which makes Windows paint the control and its children
            ' bottom-to-top with double buffering, reducing flicker when the background image is
            ' swapped.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

#End Region

End Class

' Provides a settings strip that wraps an inner Waveform display control with an enable checkbox,
' four edge-adjust buttons and a painted annotation layer. Nearly every public property forwards
' its value to Waveform and then calls drawAnnotations. drawAnnotations renders the name, the
' RISE/FALL modulation flags and the TR/TF edge-time text into a bitmap that becomes the control's
' BackgroundImage. Edge changes made by dragging the waveform or by the buttons both redraw the
' annotations and are re-raised as waveformUpdatedFromDrag with this control as sender. The enable
' checkbox and WaveformEnabled keep each other in step, and ReferenceWaveform hides the editing
' controls and the edge text.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Public Class WaveformSettings1046
    Inherits UserControl

    ''' <summary>
    ''' Fonts reused on every redraw by drawAnnotations: the larger one for the name, the two small
    ''' ones for the modulation flags and edge times, with bold for the RISE and FALL labels.
    ''' </summary>
    Private ReadOnly WaveformNameFont As New Font("Microsoft YaHei", 12, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Private ReadOnly WaveformInfoFont As New Font("Microsoft YaHei", 8, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Private ReadOnly WaveformInfoBoldFont As New Font("Microsoft YaHei", 8, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))

    Private _ReferenceWaveform As Boolean = False
    Private _WaveformName As String = "Name"

    ''' <summary>
    ''' Two-element flag arrays with index 0 for the rising edge and 1 for the falling edge. Field
    ''' initialisers allocate them before the constructor body runs, so the first drawAnnotations
    ''' call can index them. drawAnnotations reads these copies, not Waveform, to choose coloured or
    ''' grey text.
    ''' </summary>
    Private _EnablePWMModulation(1) As Boolean
    Private _EnableVSBModulation(1) As Boolean
    Private _EnableADTModulation(1) As Boolean

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Size = New Size(900, 70)
        ' Size must be set before the WaveformColor setter runs, because that setter calls
        ' drawAnnotations, which builds a Bitmap of Me.Width by Me.Height, and the Bitmap
        ' constructor throws on a zero dimension.
        Me.DoubleBuffered = True
        WaveformColor = System.Drawing.Color.FromArgb(0, 102, 204)

        ' If the checkbox starts unchecked, this change fires chkbx_EnableWaveform_Handler, which
        ' enables the waveform and the four buttons and raises WaveformEnabledChanged while still
        ' inside the constructor.
        chkbx_EnableWaveform.Checked = True
        drawAnnotations()

    End Sub
    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            ' Copied to the inner control so the waveform area matches the strip's background.
            MyBase.BackColor = value
            Waveform.BackColor = value
        End Set
    End Property
    Public Property WaveformEnabled As Boolean
        Get
            Return Waveform.Enabled
        End Get
        Set(ByVal value As Boolean)
            ' Waveform.Enabled is read back rather than using value, so the checkbox mirrors the
            ' state the inner control reports. Setting Checked fires CheckedChanged only when it
            ' actually changes, and the handler writes the same value back, so the two calls stop
            ' after one round.
            Waveform.Enabled = value
            chkbx_EnableWaveform.Checked = Waveform.Enabled
        End Set
    End Property
    Public Property ReferenceWaveform As Boolean
        Get
            Return _ReferenceWaveform
        End Get
        Set(ByVal value As Boolean)
            _ReferenceWaveform = value

            ' Reference mode removes every editing control; drawAnnotations also skips the
            ' RISE/FALL flags and TR/TF text, so the redraw below is needed to drop or restore
            ' them.
            If _ReferenceWaveform = True Then
                chkbx_EnableWaveform.Visible = False
                btn_RisingEdgeIncrease.Visible = False
                btn_RisingEdgeDecrease.Visible = False
                btn_FallingEdgeIncrease.Visible = False
                btn_FallingEdgeDecrease.Visible = False
            Else
                chkbx_EnableWaveform.Visible = True
                btn_RisingEdgeIncrease.Visible = True
                btn_RisingEdgeDecrease.Visible = True
                btn_FallingEdgeIncrease.Visible = True
                btn_FallingEdgeDecrease.Visible = True
            End If

            drawAnnotations()
        End Set
    End Property
    Public Property WaveformName As String
        Get
            Return _WaveformName
        End Get
        Set(ByVal value As String)
            _WaveformName = value
            drawAnnotations()
        End Set
    End Property
    Public Property WaveformColor As Color
        Get
            Return Waveform.WaveformColor
        End Get
        Set(ByVal value As Color)
            Waveform.WaveformColor = value
            drawAnnotations()
        End Set
    End Property
    Public Property WaveformEdgeTimes As Double()
        Get
            ' A new array is built on each read, so editing the returned elements changes nothing.
            ' The setter reads value(0) as the rising edge and value(1) as the falling edge, so it
            ' needs at least two elements.
            Return New Double() {Waveform.WaveformRisingEdgeTime, Waveform.WaveformFallingEdgeTime}
        End Get
        Set(ByVal value As Double())
            Waveform.WaveformRisingEdgeTime = value(0)
            Waveform.WaveformFallingEdgeTime = value(1)
            drawAnnotations()
        End Set
    End Property
    Public ReadOnly Property WaveformEdgePositions As Double()
        Get
            ' Positions are computed by Waveform from the edge times; TimeToPosition and
            ' PositionToTime convert between the two scales.
            Return New Double() {Waveform.WaveformRisingEdgePosition, Waveform.WaveformFallingEdgePosition}
        End Get
    End Property
    Public Property WaveformPeriod As Double
        Get
            Return Waveform.WaveformPeriod
        End Get
        Set(ByVal value As Double)
            Waveform.WaveformPeriod = value
            drawAnnotations()
        End Set
    End Property
    Public Property ShowTwoPeriods As Boolean
        Get
            Return Waveform.ShowTwoPeriods
        End Get
        Set(ByVal value As Boolean)
            Waveform.ShowTwoPeriods = value
            drawAnnotations()
        End Set
    End Property

    'PWM INPUT MODULATION
    Public Property EnablePWMModulation() As Boolean()
        Get
            Return _EnablePWMModulation
        End Get
        Set(ByVal value As Boolean())
            ' The caller's array is stored as is and its first two elements are pushed to
            ' Waveform. The same array is later read by drawAnnotations to colour the MOD flags.
            _EnablePWMModulation = value
            Waveform.EnableRisingEdgePWMModulation = _EnablePWMModulation(0)
            Waveform.EnableFallingEdgePWMModulation = _EnablePWMModulation(1)
            drawAnnotations()
        End Set
    End Property
    Public Property PWMModulationPolarity As waveform1055.ModulationPolarity()
        Get
            ' Polarities are kept only in Waveform; the getter rebuilds a rising, falling pair on
            ' each read.
            Return New waveform1055.ModulationPolarity() {Waveform.RisingEdgePWMModulationPolarity, Waveform.FallingEdgePWMModulationPolarity}
        End Get
        Set(ByVal value As waveform1055.ModulationPolarity())
            Waveform.RisingEdgePWMModulationPolarity = value(0)
            Waveform.FallingEdgePWMModulationPolarity = value(1)
            drawAnnotations()
        End Set
    End Property
    Public Property PWMModulationLimit As Double
        Get
            Return Waveform.PWMModulationLimit
        End Get
        Set(ByVal value As Double)
            Waveform.PWMModulationLimit = value
            drawAnnotations()
        End Set
    End Property


    'VSB
    Public Property EnableVSBModulation() As Boolean()
        Get
            Return _EnableVSBModulation
        End Get
        Set(ByVal value As Boolean())
            ' Same pattern as the PWM flags: index 0 for rising and 1 for falling, stored here for
            ' the VSB annotation colour.
            _EnableVSBModulation = value
            Waveform.EnableRisingEdgeVSBModulation = _EnableVSBModulation(0)
            Waveform.EnableFallingEdgeVSBModulation = _EnableVSBModulation(1)
            drawAnnotations()
        End Set
    End Property
    Public Property VSBModulationPolarity() As waveform1055.ModulationPolarity()
        Get
            Return New waveform1055.ModulationPolarity() {Waveform.RisingEdgeVSBModulationPolarity, Waveform.FallingEdgeVSBModulationPolarity}
        End Get
        Set(ByVal value As waveform1055.ModulationPolarity())
            Waveform.RisingEdgeVSBModulationPolarity = value(0)
            Waveform.FallingEdgeVSBModulationPolarity = value(1)
            drawAnnotations()
        End Set
    End Property
    Public Property VSBModulation As Double
        Get
            Return Waveform.VSBModulation
        End Get
        Set(ByVal value As Double)
            Waveform.VSBModulation = value
            drawAnnotations()
        End Set
    End Property

    'ADT
    Public Property EnableADTModulation() As Boolean()
        Get
            Return _EnableADTModulation
        End Get
        Set(ByVal value As Boolean())
            ' Same pattern again; these flags colour the ADT annotations.
            _EnableADTModulation = value
            Waveform.EnableRisingEdgeADTModulation = _EnableADTModulation(0)
            Waveform.EnableFallingEdgeADTModulation = _EnableADTModulation(1)
            drawAnnotations()
        End Set
    End Property
    Public Property ADTModulationPolarity() As waveform1055.ModulationPolarity()
        Get
            Return New waveform1055.ModulationPolarity() {Waveform.RisingEdgeADTModulationPolarity, Waveform.FallingEdgeADTModulationPolarity}
        End Get
        Set(ByVal value As waveform1055.ModulationPolarity())
            Waveform.RisingEdgeADTModulationPolarity = value(0)
            Waveform.FallingEdgeADTModulationPolarity = value(1)
            drawAnnotations()
        End Set
    End Property
    Public Property ADTModulation As Double()
        Get
            Return Waveform.ADTModulation
        End Get
        Set(ByVal value As Double())
            ' Passed through unchanged; unlike the other array setters, no element is indexed
            ' here, so no element count is required at this level.
            Waveform.ADTModulation = value
            drawAnnotations()
        End Set
    End Property

    ''' <summary>
    ''' These effective modulation values feed drawAnnotations. The positive value is added to the
    ''' nominal time to get the upper end of the TR/TF range, and the negative value is subtracted
    ''' to get the lower end.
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

    ''' <summary>
    ''' Raised when an edge time of the waveform has been changed by dragging or by the edge buttons
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Event waveformUpdatedFromDrag(ByVal sender As Object, e As System.EventArgs)
    Private Sub WaveformUpdatedFromDrag_Handler(ByVal sender As Object, e As System.EventArgs) Handles Waveform.waveformUpdatedFromDrag
        ' A drag changes the edge times shown in TR/TF, so the text is redrawn before the event is
        ' passed on with Me as sender, letting subscribers see this control rather than the inner
        ' one.
        drawAnnotations()
        ' Raises waveform updated event
        RaiseEvent waveformUpdatedFromDrag(Me, e)
    End Sub
    ''' <summary>
    ''' Used to redraw annotations on screen once the waveform call has painted
    ''' itself. This ensures the annotations are always on 'top' of the waveform
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub drawAnnotations()
        Dim bm As Bitmap
        ' The bitmap covers the whole control, and each call redraws everything from scratch, so
        ' no earlier annotation text survives.
        Using bmp As New Bitmap(Me.Width, Me.Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                ' The waveform colour marks the name and enabled flags; dark grey marks disabled
                ' flags.
                Using SolidOutputColor As New SolidBrush(Waveform.WaveformColor)
                    Using SolidBlack As New SolidBrush(Color.Black)
                        Using SolidGrayColor As New SolidBrush(Color.DarkGray)
                            Using stringFormat As New StringFormat()

                                ' High-speed modes are used because this runs on every property
                                ' change and every button click.
                                g.SmoothingMode = SmoothingMode.HighSpeed
                                g.CompositingQuality = CompositingQuality.HighSpeed
                                g.TextRenderingHint = TextRenderingHint.AntiAliasGridFit

                                stringFormat.Alignment = StringAlignment.Near
                                stringFormat.LineAlignment = StringAlignment.Center

                                ' calculate size of text and position it based on the size of the text
                                Dim NameStringSize As Double = (g.MeasureString(_WaveformName, WaveformNameFont).Width) + 10 + chkbx_EnableWaveform.Width
                                Dim NametextLocation As Point = New Point(CInt(Waveform.Location.X / 2 - (NameStringSize) / 2), _
                                                                          CInt(chkbx_EnableWaveform.Location.Y + (chkbx_EnableWaveform.Height / 2)))
                                g.DrawString(_WaveformName, WaveformNameFont, SolidOutputColor, NametextLocation, stringFormat)

                                stringFormat.Alignment = StringAlignment.Near
                                stringFormat.LineAlignment = StringAlignment.Center


                                ' In reference mode only the name is drawn.
                                If _ReferenceWaveform = False Then

                                    ' Fixed pixel positions suit the 900 by 70 size set in the
                                    ' constructor. The rising row is at y 29.5 and the falling row
                                    ' at y 45.5, with MOD, VSB and ADT columns at x 36, 72 and
                                    ' 100.
                                    g.DrawString("RISE", WaveformInfoBoldFont, SolidBlack, New PointF(3, 29.5F), stringFormat)

                                    If _EnablePWMModulation(0) = True Then
                                        g.DrawString("MOD", WaveformInfoFont, SolidOutputColor, New PointF(36, 29.5F), stringFormat)
                                    Else
                                        g.DrawString("MOD", WaveformInfoFont, SolidGrayColor, New PointF(36, 29.5F), stringFormat)
                                    End If

                                    If _EnableVSBModulation(0) = True Then
                                        g.DrawString("VSB", WaveformInfoFont, SolidOutputColor, New PointF(72, 29.5F), stringFormat)
                                    Else
                                        g.DrawString("VSB", WaveformInfoFont, SolidGrayColor, New PointF(72, 29.5F), stringFormat)
                                    End If

                                    If _EnableADTModulation(0) = True Then
                                        g.DrawString("ADT", WaveformInfoFont, SolidOutputColor, New PointF(100, 29.5F), stringFormat)
                                    Else
                                        g.DrawString("ADT", WaveformInfoFont, SolidGrayColor, New PointF(100, 29.5F), stringFormat)
                                    End If

                                    g.DrawString("FALL", WaveformInfoBoldFont, SolidBlack, New PointF(3, 45.5F), stringFormat)

                                    If _EnablePWMModulation(1) = True Then
                                        g.DrawString("MOD", WaveformInfoFont, SolidOutputColor, New PointF(36, 45.5F), stringFormat)
                                    Else
                                        g.DrawString("MOD", WaveformInfoFont, SolidGrayColor, New PointF(36, 45.5F), stringFormat)
                                    End If

                                    If _EnableVSBModulation(1) = True Then
                                        g.DrawString("VSB", WaveformInfoFont, SolidOutputColor, New PointF(72, 45.5F), stringFormat)
                                    Else
                                        g.DrawString("VSB", WaveformInfoFont, SolidGrayColor, New PointF(72, 45.5F), stringFormat)
                                    End If

                                    If _EnableADTModulation(1) = True Then
                                        g.DrawString("ADT", WaveformInfoFont, SolidOutputColor, New PointF(100, 45.5F), stringFormat)
                                    Else
                                        g.DrawString("ADT", WaveformInfoFont, SolidGrayColor, New PointF(100, 45.5F), stringFormat)
                                    End If

                                    ' Create waveform edge time strings. If modulation is zero no range is required, if modulation is non-zero then
                                    ' a range of rising/falling times is required...
                                    Dim strRisingEdgeTime As String = generateAnnotationString(Waveform.WaveformRisingEdgeTime, New Double() {Waveform.EffectiveRisingEdgePositiveModulation, Waveform.EffectiveRisingEdgeNegativeModulation}, 3)
                                    Dim strFallingEdgeTime As String = generateAnnotationString(Waveform.WaveformFallingEdgeTime, New Double() {Waveform.EffectiveFallingEdgePositiveModulation, Waveform.EffectiveFallingEdgeNegativeModulation}, 3)

                                    ' The edge-time text sits at x 774, with TR at y 15 and TF at
                                    ' y 40.
                                    g.DrawString("TR = " & strRisingEdgeTime, WaveformInfoFont, Brushes.Black, New PointF(774, 15), stringFormat)
                                    g.DrawString("TF = " & strFallingEdgeTime, WaveformInfoFont, Brushes.Black, New PointF(774, 40), stringFormat)

                                End If

                                ' Clone bitmap for return
                                bm = New Bitmap(bmp)

                            End Using
                        End Using
                    End Using
                End Using
            End Using
        End Using

        ' bmp is disposed by its Using block, so the copy made in bm is what gets shown. The old
        ' image is disposed only after the new one is assigned, so the control never holds a
        ' disposed image.
        Dim oldImage As Image = Me.BackgroundImage
        Me.BackgroundImage = bm
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub
    ''' <summary>
    ''' Handles the checked event for the checkbox
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkbx_EnableWaveform_Handler(ByVal sender As Object, e As System.EventArgs) Handles chkbx_EnableWaveform.CheckedChanged
        ' This setter writes Checked back with the same value, so it does not re-enter this
        ' handler. The four edge buttons follow the checkbox state.
        Me.WaveformEnabled = chkbx_EnableWaveform.Checked
        btn_RisingEdgeDecrease.Enabled = chkbx_EnableWaveform.Checked
        btn_RisingEdgeIncrease.Enabled = chkbx_EnableWaveform.Checked
        btn_FallingEdgeDecrease.Enabled = chkbx_EnableWaveform.Checked
        btn_FallingEdgeIncrease.Enabled = chkbx_EnableWaveform.Checked
        ' Raised on every checkbox change, including ones caused by the WaveformEnabled setter or
        ' the constructor.
        RaiseEvent WaveformEnabledChanged(Me, e)
    End Sub
    ''' <summary>
    ''' Raised when waveformGUI changes from enabled to disabled
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Event WaveformEnabledChanged(ByVal sender As Object, e As System.EventArgs)
    ''' <summary>
    ''' Builds the edge time text, either a single time or a min : max range
    ''' </summary>
    ''' <param name="nominalTime"></param>
    ''' <param name="modulations"></param>
    ''' <param name="Rounding"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function generateAnnotationString(ByVal nominalTime As Double, ByVal modulations As Double(), ByVal Rounding As Integer) As String

        ' For example, nominalTime 0.5 with modulations {0.02, 0.01} gives maxTime 0.52 and
        ' minTime 0.49, returned as "0.490us : 0.520us".
        Dim maxTime As Double = nominalTime + modulations(0)
        Dim minTime As Double = nominalTime - modulations(1)

        ' An exact double comparison. A single value is shown only when modulations(0) equals
        ' -modulations(1), for example both zero, giving "0.500us" for 0.5. FormatNumber uses the
        ' current culture's separators.
        If maxTime = minTime Then
            Return FormatNumber(Math.Round(maxTime, Rounding), 3) & "us"
        Else
            Return FormatNumber(Math.Round(minTime, Rounding), 3) & "us : " & FormatNumber(Math.Round(maxTime, Rounding), 3) & "us"
        End If

    End Function
    Public Function TimeToPosition(ByVal Time As Double) As Double
        ' Conversions are delegated to Waveform and form an inverse pair with PositionToTime.
        Return Waveform.TimeToPosition(Time)
    End Function
    Public Function PositionToTime(ByVal Position As Double) As Double
        Return Waveform.PositionToTime(Position)
    End Function
    Public Sub InvertWaveform()
        Call Waveform.InvertWaveform()
    End Sub
    Public Function GetWaveformImage(ByVal ShowTwoPeriods As Boolean) As Image
        ' The argument, not this control's ShowTwoPeriods property, chooses the period count for
        ' the image.
        Return Waveform.GetWaveformImage(ShowTwoPeriods)
    End Function
    Public Function GetGridlinesImage() As Image
        Return Waveform.GetGridlinesImage()
    End Function


    ' Respond to button clicks
    Private Sub btn_Handler(ByVal sender As Object, e As System.EventArgs) Handles btn_RisingEdgeDecrease.Click, btn_RisingEdgeIncrease.Click, btn_FallingEdgeDecrease.Click, btn_FallingEdgeIncrease.Click

        ' The sender is matched by its Name against the four buttons, so each button must keep a
        ' distinct name.
        Select Case sender.name
            Case btn_RisingEdgeDecrease.Name
                ' Each click moves an edge by 0.005 in the units the annotations label as us. No
                ' limit is applied here, so any range checks are left to Waveform.
                Waveform.WaveformRisingEdgeTime = Waveform.WaveformRisingEdgeTime - 0.005
            Case btn_RisingEdgeIncrease.Name
                Waveform.WaveformRisingEdgeTime = Waveform.WaveformRisingEdgeTime + 0.005
            Case btn_FallingEdgeDecrease.Name
                Waveform.WaveformFallingEdgeTime = Waveform.WaveformFallingEdgeTime - 0.005
            Case btn_FallingEdgeIncrease.Name
                Waveform.WaveformFallingEdgeTime = Waveform.WaveformFallingEdgeTime + 0.005
        End Select

        ' Button edits redraw the TR/TF text and raise the same event as drags, so listeners
        ' handle both paths alike.
        drawAnnotations()
        RaiseEvent waveformUpdatedFromDrag(Me, e)

    End Sub
    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' WS_EX_COMPOSITED (0x02000000) makes Windows paint this control and its children
            ' bottom to top with double buffering, which reduces flicker when the background image
            ' is swapped.
            cp.ExStyle = cp.ExStyle Or 33554432 ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
End Class

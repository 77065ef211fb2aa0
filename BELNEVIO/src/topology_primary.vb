Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Public Class topology_primary
    Inherits System.Windows.Forms.UserControl

    'Member values
    Private type As topologyType
    Private typePicture As New Bitmap(Me.Width, Me.Height)
    Private secondType As secondaryTop
    Private mainWave As pwm
    Private voltage As Single = 0
    Public WithEvents popup As New topology_primary_popup
    Private hover As New hover

    'Member value properties
    Private _labelColor As Color = SystemColors.HotTrack

    'topologyType enums
    Public Enum topologyType
        FULL_BRIDGE = 0
        PHASE_SHIFTED_FULL_BRIDGE = 1
        HALF_BRIDGE = 2
        TWO_SWITCH_FORWARD = 3
        INTERLEAVED_TWO_SWITCH_FORWARD = 4
        ACTIVE_CLAMP_FORWARD = 5
        FULL_BRIDGE_RESONANT = 6
        HALF_BRIDGE_RESONANT = 7
    End Enum

    Public Enum secondaryTop
        SWITCHES = 0
        DIODES = 1
    End Enum

    Public Enum pwm
        OUTA = 0
        OUTB = 1
        OUTC = 2
        OUTD = 3
        SR1 = 4
        SR2 = 5
        OUTAUX = 6
    End Enum

    Private Sub PreventFlicker()
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.UpdateStyles()
    End Sub

    '/* Activation and revert methods */
    Public Sub New()
        ' This call is required by the component designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ' Set BackColor to Transparent to make control see through
        'BackColor = Color.FromArgb(0, 55, 44, 33) This color was tried and does not work as transparent
        'In the properties panel the default color setting (in the palette) for transparent is grey and the word "Transparent"
        ' Select the grey section in the palette and not the word "Transparent" 
        ' The grey section of the palette is actually represents the Argb value of 0, 0, 0, 0 which is Transparent
        BackColor = Color.Transparent

        ' Set the default top level diagram to the full bridge picture
        typePicture = My.Resources.ResourceManager.GetObject("full_bridge")

        'Activate the label on the primary topology
        drawLabel()

        'Size and add the hover tab that will act as the popup initiator and overlay the UC
        hoverSize()

        Me.Controls.Add(hover)

        'Add handler to the event in the UC to show the popup when the hover tab is clicked
        AddHandler hover.Click, AddressOf Me.hoverClick

        ' Prevent the control from flickering when it gets repainted
        PreventFlicker()
    End Sub

    Private Sub hoverClick(sender As Object, e As EventArgs)
        openPopup()
    End Sub

    Private Sub hoverSize()
        ' The interleaved diagram gets a taller overlay, 300 instead of 190 px. Both cover only
        ' the left 125 px of the 195 px wide control.
        If type = topologyType.INTERLEAVED_TWO_SWITCH_FORWARD Then
            hover.Size = New Size(125, 300)
        Else
            hover.Size = New Size(125, 190)
        End If
    End Sub

    ''' <summary>
    ''' Fills the popup with this control's values when the control loads, before any click opens
    ''' it.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        popup.Value(0) = Topology
        popup.Value(1) = SecondaryType
        popup.Value(2) = MainPWM
        popup.volt = InputVoltage
        MyBase.OnLoad(e)
    End Sub


    ''' <summary>
    ''' Reloads the popup from this control before each modal show, so it opens with the current
    ''' values.
    ''' </summary>
    Private Sub openPopup()
        popup.Value(0) = Topology
        popup.Value(1) = SecondaryType
        popup.Value(2) = MainPWM
        popup.volt = InputVoltage
        popup.ShowDialog()
    End Sub

    ''' <summary>
    ''' Setting Topology here does not raise topologyPrimaryChanged, so the host is not notified of
    ''' a revert. The popup is updated to match.
    ''' </summary>
    Public Sub revertTopology(newTopology As topologyType)
        Topology = newTopology
        popup.revertTopology(newTopology)
    End Sub

    ''' <summary>
    ''' sender.Name says which popup field changed. Any other name changes nothing here, and every
    ''' call is still forwarded to the host with the popup's sender and args.
    ''' </summary>
    Private Sub updateTopology(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles popup.topologyChanged
        'This subroutine assigns values that were changed in the popup form 
        Select Case sender.Name
            Case "PrimaryTopology"
                Me.Topology = popup.Value(0)
            Case "SecondaryType"
                Me.SecondaryType = popup.Value(1)
            Case "MainPWM"
                Me.MainPWM = popup.Value(2)
            Case "InputVoltage"
                Me.InputVoltage = popup.volt
        End Select
        RaiseEvent topologyPrimaryChanged(sender, e)
    End Sub
    Public Event topologyPrimaryChanged(ByVal sender As Object, ByVal e As System.EventArgs)


    Private Sub drawLabel()
        ' The label is drawn onto typePicture itself, which also becomes BackgroundImage, so
        ' callers that skip setPictures draw the text again on the same bitmap.
        Dim pic As Bitmap = typePicture
        Dim g As Graphics = Graphics.FromImage(pic)
        Dim label_font As New Font("Microsoft Tai Le", 8, FontStyle.Regular)
        Dim label_brush As Brush = New SolidBrush(_labelColor)
        ' At the designer size of 195 by 190 this is (29, 10), since 29.25 and 9.5 are rounded to
        ' Integer.
        Dim label_location As New Point(Me.Width * 0.15, Me.Height * 0.05)
        g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit

        g.DrawString(voltage & " V", label_font, label_brush, label_location)
        Dim oldPic As Image = Me.BackgroundImage
        Me.BackgroundImage = pic
        If oldPic IsNot Nothing AndAlso oldPic IsNot pic Then oldPic.Dispose()
        Me.BackgroundImageLayout = ImageLayout.None

        label_font.Dispose()
        label_brush.Dispose()
        g.Dispose()
    End Sub


    Private Sub setPictures()

        ' FULL_BRIDGE, PHASE_SHIFTED_FULL_BRIDGE and FULL_BRIDGE_RESONANT all use the full_bridge
        ' picture.
        Select Case type
            Case topologyType.ACTIVE_CLAMP_FORWARD
                typePicture = My.Resources.ResourceManager.GetObject("active_clamp")
            Case topologyType.FULL_BRIDGE
                typePicture = My.Resources.ResourceManager.GetObject("full_bridge")
            Case topologyType.FULL_BRIDGE_RESONANT
                typePicture = My.Resources.ResourceManager.GetObject("full_bridge")
            Case topologyType.HALF_BRIDGE
                typePicture = My.Resources.ResourceManager.GetObject("half_bridge")
            Case topologyType.HALF_BRIDGE_RESONANT
                typePicture = My.Resources.ResourceManager.GetObject("half_bridge_res")
            Case topologyType.INTERLEAVED_TWO_SWITCH_FORWARD
                typePicture = My.Resources.ResourceManager.GetObject("Interleaved_1046")
            Case topologyType.PHASE_SHIFTED_FULL_BRIDGE
                typePicture = My.Resources.ResourceManager.GetObject("full_bridge")
            Case topologyType.TWO_SWITCH_FORWARD
                typePicture = My.Resources.ResourceManager.GetObject("two_switch")
        End Select

        ' The overlay size depends on the topology, so it is recomputed whenever the picture
        ' changes.
        hoverSize()

    End Sub

#Region "Member Properties"
    <System.ComponentModel.Browsable(True)>
    Public Property Topology() As topologyType
        Get
            Return type
        End Get
        Set(ByVal value As topologyType)
            type = value
            setPictures()
            drawLabel()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    Public Property SecondaryType() As secondaryTop
        Get
            Return secondType
        End Get
        Set(ByVal value As secondaryTop)
            secondType = value
            drawLabel()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    Public Property MainPWM() As pwm
        Get
            Return mainWave
        End Get
        Set(ByVal value As pwm)
            mainWave = value
            drawLabel()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    Public Property InputVoltage() As Single
        Get
            Return voltage
        End Get
        Set(ByVal val As Single)
            voltage = val
            ' Reloads the current topology's picture before the new voltage text is drawn.
            setPictures()
            drawLabel()
            Invalidate()

        End Set
    End Property
    <System.ComponentModel.Browsable(True)>
    Public Property HoverEnabled() As Boolean
        Get
            Return hover.Enabled
        End Get
        Set(ByVal val As Boolean)
            ' Also disables the whole control, not just the popup trigger.
            hover.Enabled = val
            Me.Enabled = val
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    Public Property LabelColor() As Color
        Get
            Return _labelColor
        End Get
        Set(ByVal val As Color)
            _labelColor = val
            drawLabel()
            Invalidate()
        End Set
    End Property


#End Region
    ' This code prevents the control from flickering when it gets repainted
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class

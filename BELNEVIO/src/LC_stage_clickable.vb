' A user control that shows one or two LC stage sub-controls under a hover overlay and opens a
' modal editor popup when any part of it is clicked. Clicks from the overlay and both stages are
' routed into this control's own Click event, which copies the current values into the popup and
' shows it. Edits made in the popup return through valueEdited, are written back into the
' two-element array properties and re-raised as LCValueEdited. In every array property, index 0
' belongs to LC_stage1 and index 1 to LC_stage2.
Imports System.ComponentModel
Public Class LC_stage_clickable

    ''' <summary>
    ''' The overlay width, the second stage's visibility and the background image change only when
    ''' EnableSecondStage is assigned, because adjustSecondStage runs only from that setter.
    ''' </summary>
    Private secondStage As Boolean = True
    Public WithEvents popup As New LC_stage_popup()

    Private hover As New hover()
    Private doubleStageBackgroundImage As Bitmap = My.Resources.lc_stage_double
    Private singleStageBackgroundImage As Bitmap = My.Resources.lc_stage_single

    Private _labelFont As Font = New Font("Microsoft Tai Le", 8, FontStyle.Regular)
    Private _labelColor As Color = SystemColors.HotTrack

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        Me.DoubleBuffered = True
        ' Add any initialization after the InitializeComponent() call.

        hover.Size = Me.Size
        Me.Controls.Add(hover)


        LC_stage1.Component = True
        LC_stage2.Component = True

        ' All three Click sources go through raiseclick to OnClick, so openPopup runs whichever
        ' part was clicked.
        AddHandler hover.Click, AddressOf raiseclick
        AddHandler hover.MouseEnter, AddressOf enableLC_stageHover
        AddHandler hover.MouseLeave, AddressOf disableLC_stageHover
        AddHandler LC_stage1.MouseEnter, AddressOf LCHover
        AddHandler LC_stage1.MouseLeave, AddressOf LCHoverLeave
        AddHandler LC_stage1.Click, AddressOf raiseclick
        AddHandler LC_stage2.MouseEnter, AddressOf LCHover
        AddHandler LC_stage2.MouseLeave, AddressOf LCHoverLeave
        AddHandler LC_stage2.Click, AddressOf raiseclick
    End Sub

    Private Sub updatePopupValues()
        ' Popup slots 0 to 3 hold stage 1 values and slots 4 to 7 hold stage 2 values, in the same
        ' order that updateValues reads them back.
        popup.Value(0, True) = Inductance(0)
        popup.Value(1, True) = ESR_Inductance(0)
        popup.Value(2, True) = Capacitance(0)
        popup.Value(3, True) = ESR_Capacitance(0)
        popup.Value(4, True) = Inductance(1)
        popup.Value(5, True) = ESR_Inductance(1)
        popup.Value(6, True) = Capacitance(1)
        popup.Value(7, True) = ESR_Capacitance(1)
        popup.setEnableSecondStage(EnableSecondStage, True)
        popup.Resonant = resonant
    End Sub


    Protected Overrides Sub OnLoad(e As System.EventArgs)
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' Entering either stage lights up both stages and turns on the overlay, so the pair highlights
    ''' as one unit.
    ''' </summary>
    Private Sub LCHover(sender As Object, e As EventArgs)
        hover.enable()
        LC_stage2.EnableBlueHover()
        LC_stage1.EnableBlueHover()
    End Sub
    ''' <summary>
    ''' Only the other stage's highlight is cleared here, chosen by the sender's Name; names other
    ''' than the two stages clear neither.
    ''' </summary>
    Private Sub LCHoverLeave(sender As Object, e As EventArgs)
        hover.disable()
        Select Case sender.Name
            Case "LC_stage1"
                LC_stage2.DisableBlueHover()
            Case "LC_stage2"
                LC_stage1.DisableBlueHover()
        End Select
    End Sub
    Private Sub enableLC_stageHover(sender As Object, e As EventArgs)
        LC_stage1.EnableBlueHover()
        LC_stage2.EnableBlueHover()
    End Sub
    Private Sub disableLC_stageHover(sender As Object, e As EventArgs)
        LC_stage1.DisableBlueHover()
        LC_stage2.DisableBlueHover()
    End Sub
    Private Sub raiseclick(sender As Object, e As EventArgs)
        Me.OnClick(e)
    End Sub

    ''' <summary>
    ''' The values are refreshed before ShowDialog so the modal popup starts from the control's
    ''' current state. The call blocks until the popup closes.
    ''' </summary>
    Private Sub openPopup(sender As Object, e As EventArgs) Handles Me.Click
        updatePopupValues()

        popup.ShowDialog()

    End Sub
    Private Sub adjustSecondStage()
        Select Case secondStage
            Case True

                LC_stage2.Visible = True
                ' The overlay is 110 px wide with two stages and 55 px with one, and it always
                ' matches the control's height.
                hover.Size = New Size(110, Size.Height)
                BackgroundImage = doubleStageBackgroundImage
            Case Else
                LC_stage2.Visible = False
                hover.Size = New Size(55, Size.Height)
                BackgroundImage = singleStageBackgroundImage
        End Select
    End Sub
    ''' <summary>
    ''' The popup field that changed is identified by the sender's Name. Each case rebuilds the
    ''' whole two-element array and keeps the other stage's entry, because every array setter reads
    ''' both indexes. For example, with Capacitance {1, 2}, editing "C2" to 4.7 assigns {1, 4.7}.
    ''' Unmatched names change nothing, but LCValueEdited is still raised.
    ''' </summary>
    Private Sub updateValues(sender As Object, e As EventArgs) Handles popup.valueEdited
        Select Case sender.Name
            Case "L1"
                Inductance = {CSng(popup.Value(0)), Inductance(1)}
            Case "ESR_L1"
                ESR_Inductance = {CSng(popup.Value(1)), ESR_Inductance(1)}
            Case "C1"
                Capacitance = {CSng(popup.Value(2)), Capacitance(1)}
            Case "ESR_C1"
                ESR_Capacitance = {CSng(popup.Value(3)), ESR_Capacitance(1)}
            Case "L2"
                Inductance = {Inductance(0), CSng(popup.Value(4))}
            Case "ESR_L2"
                ESR_Inductance = {ESR_Inductance(0), CSng(popup.Value(5))}
            Case "C2"
                Capacitance = {Capacitance(0), CSng(popup.Value(6))}
            Case "ESR_C2"
                ESR_Capacitance = {ESR_Capacitance(0), CSng(popup.Value(7))}
            Case "EnableSecondLCStage"
                ' This goes through the property, so the layout and background switch at once.
                Me.EnableSecondStage = popup.EnableSecondLCStage.Checked
        End Select
        RaiseEvent LCValueEdited(sender, e)

    End Sub
    Public Event LCValueEdited(sender As Object, e As System.EventArgs)
    <Browsable(True)>
    Public Property EnableSecondStage() As Boolean
        Get
            Return secondStage
        End Get
        Set(value As Boolean)
            ' The field is stored first because adjustSecondStage reads it.
            secondStage = value
            adjustSecondStage()
            Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property interleved As Boolean
        Get
            ' Only LC_stage1 holds this flag; LC_stage2 is never set.
            Return LC_stage1.interleved
        End Get
        Set(value As Boolean)
            LC_stage1.interleved = value
            Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property resonant As Boolean
        Get
            Return LC_stage1.resonant
        End Get
        Set(value As Boolean)
            LC_stage1.resonant = value
            ' The popup is also updated here, so it stays in step even when the popup is already
            ' open.
            popup.Resonant = value
            Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property Inductance() As Single()
        Get
            ' Each read builds a new array, so changing its elements has no effect; assign a whole
            ' array instead. The setter needs at least two elements.
            Return {LC_stage1.Inductance, LC_stage2.Inductance}
        End Get
        Set(value As Single())
            LC_stage1.Inductance = value(0)
            LC_stage2.Inductance = value(1)
            Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property Capacitance() As Single()
        Get
            Return {LC_stage1.Capacitance, LC_stage2.Capacitance}
        End Get
        Set(value As Single())
            LC_stage1.Capacitance = value(0)
            LC_stage2.Capacitance = value(1)
            Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property ESR_Inductance() As Single()
        Get
            Return {LC_stage1.ESR_Inductance, LC_stage2.ESR_Inductance}
        End Get
        Set(value As Single())
            LC_stage1.ESR_Inductance = value(0)
            LC_stage2.ESR_Inductance = value(1)
            Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property ESR_Capacitance() As Single()
        Get
            Return {LC_stage1.ESR_Capacitance, LC_stage2.ESR_Capacitance}
        End Get
        Set(value As Single())
            LC_stage1.ESR_Capacitance = value(0)
            LC_stage2.ESR_Capacitance = value(1)
            Invalidate()
        End Set
    End Property

    <Browsable(True)>
    Public Property LabelFont() As Font
        Get
            Return _labelFont
        End Get
        Set(value As Font)
            ' Both stages receive the same Font instance.
            _labelFont = value
            LC_stage1.LabelFont = _labelFont
            LC_stage2.LabelFont = _labelFont
            Invalidate()
        End Set
    End Property
    <Browsable(True)>
    Public Property LabelColor() As Color
        Get
            Return _labelColor
        End Get
        Set(value As Color)
            _labelColor = value
            LC_stage1.LabelColor = _labelColor
            LC_stage2.LabelColor = _labelColor

            Invalidate()
        End Set
    End Property

    <Browsable(True)>
    Public Property HoverEnabled() As Boolean
        Get
            Return hover.Enabled
        End Get
        Set(value As Boolean)
            ' Setting the control's own Enabled as well also blocks its clicks, so a disabled
            ' control never opens the popup.
            hover.Enabled = value
            Enabled = value

        End Set
    End Property


    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' The base parameters are kept, and one extra extended-style bit is ORed into them.
            Dim cp As CreateParams = MyBase.CreateParams

            cp.ExStyle = cp.ExStyle Or 33554432
            Return cp
        End Get
    End Property



End Class

Imports System.Drawing.Drawing2D
Imports System.ComponentModel

''' <summary>
''' Draws the load current and the two load resistances onto its circuit picture. A click on the
''' hover area opens the edit popup, and each accepted edit raises load_current_changed.
''' </summary>
Public Class load_current
    Dim current As Single = 0.0
    Dim loadR As Single = 0.0
    Dim lightR As Single = 0.0

    Public WithEvents popup As New load_current_popup
    Dim hover As New hover

    Dim _labelFont As New Font("Microsoft Tai Le", 8, FontStyle.Regular)
    Dim _labelColor As Color = SystemColors.HotTrack
    Dim _currentLabelColor As Color = SystemColors.HotTrack

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DoubleBuffered = True    'This line causes no flicker and no tearing

        ' This runs before the hover area is added, so the labels are placed from the designer
        ' size of 200 x 200.
        drawLabel()     'Draw current

        With hover
            .Size = New Size(100, 114)
            ' The hover area's position is set only here, so resizing the control later does not
            ' move it. At 200 wide it starts at x = 100.
            .Location = New Point(0.5 * Me.Width, 17)
        End With
        Me.Controls.Add(hover)
        AddHandler hover.Click, AddressOf hoverClick
    End Sub

    Private Sub hoverClick(ByVal sender As Object, ByVal e As EventArgs)
        openPopup(sender, e)
    End Sub

    Public Property HoverEnabled() As Boolean
        Get
            Return hover.Enabled
        End Get
        Set(ByVal value As Boolean)
            hover.Enabled = value
            ' This disables the whole control as well, which also blocks clicks on the hover area.
            Me.Enabled = value
        End Set
    End Property

    <Browsable(True)> _
    Public Property LoadCurrent() As Single
        Get
            Return current
        End Get
        Set(ByVal value As Single)
            current = value         'Modify the variable first. Needed by `drawLabel`.
            drawLabel()
            Invalidate()            'Repaint the control
        End Set
    End Property

    <Browsable(True)> _
    Public Property LoadResistance() As Single
        Get
            Return loadR
        End Get
        Set(ByVal value As Single)
            loadR = value           'Modify the variable first. Needed by `drawLabel`.
            drawLabel()
            Invalidate()            'Repaint the control
        End Set
    End Property

    <Browsable(True)> _
    Public Property LightLoadResistance() As Single
        Get
            Return lightR
        End Get
        Set(ByVal value As Single)
            lightR = value          'Modify the variable first. Needed by `drawLabel`.
            drawLabel()
            Invalidate()            'Repaint the control
        End Set
    End Property

    <Browsable(True)> _
    Public Property LabelFont() As Font
        Get
            Return _labelFont
        End Get
        Set(ByVal value As Font)
            _labelFont = value
            drawLabel()
            Invalidate()            'Repaint the control
        End Set
    End Property

    <Browsable(True)> _
    Public Property LabelColor() As Color
        Get
            Return _labelColor
        End Get
        Set(ByVal value As Color)
            _labelColor = value
            drawLabel()
            Invalidate()            'Repaint the control
        End Set
    End Property

    <Browsable(True)> _
    Public Property CurrentLabelColor() As Color
        Get
            Return _currentLabelColor
        End Get
        Set(ByVal value As Color)
            _currentLabelColor = value
            drawLabel()
            Invalidate()            'Repaint the control
        End Set
    End Property

    Private Sub drawLabel()
        'The bitmap of background
        Dim bm As System.Drawing.Bitmap
        ' Drawing restarts from the resource picture on every change, and that image then becomes
        ' the background.
        bm = My.Resources.ResourceManager.GetObject("load_current")

        'Draw the new values
        Dim g As Graphics = Graphics.FromImage(bm)      'This sets the graphics context to the designated bitmap bm 
        Dim brush As Brush = New SolidBrush(_labelColor)      'This chooses the color for drawing the text
        Dim brushC As Brush = New SolidBrush(_currentLabelColor)      'This chooses the color for drawing the text

        ' Positions scale with the control size. At 200 x 200 the current goes at (130, 25), the
        ' load at (170, 60) and the light load at (170, 80).
        Dim current_point As Point = New Point(Me.Width * 0.65, Me.Height * 0.125)          'These are absolutely positioned
        Dim loadR_point As Point = New Point(Me.Width * 0.85, Me.Height * 0.3)          'These are absolutely positioned
        Dim lightR_point As Point = New Point(Me.Width * 0.85, Me.Height * 0.4)          'These are absolutely positioned

        g.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
        ' Values are joined as plain text, so 1.5 shows as "1.5 A".
        g.DrawString(current & " A", _labelFont, brushC, current_point)   'Draw the current value
        g.DrawString(loadR & " Ω", _labelFont, brush, loadR_point)   'Draw the loadR value
        g.DrawString(lightR & " Ω", _labelFont, brush, lightR_point)   'Draw the lightR value

        Dim oldBm As Image = Me.BackgroundImage
        Me.BackgroundImage = bm        'Set the background as the composite image instead of plain jpg
        If oldBm IsNot Nothing Then oldBm.Dispose()
        brush.Dispose()
        brushC.Dispose()
        g.Dispose()
    End Sub

    Private Sub initializePopupValues()
        ' Passing True stops the popup from raising valueEdited while it is being filled.
        ' Otherwise opening it would write values back and raise load_current_changed.
        popup.set_Value(0, LoadCurrent, True)
        popup.set_Value(1, LoadResistance, True)
        popup.set_Value(2, LightLoadResistance, True)
    End Sub

    Private Sub openPopup(ByVal sender As Object, ByVal e As EventArgs)
        initializePopupValues()
        ' The same popup is reused each time and blocks until its exit button hides it.
        popup.ShowDialog()
    End Sub

    Public Event load_current_changed(ByVal sender As Object, ByVal e As EventArgs)
    Private Sub updateValues(ByVal sender As Object, ByVal e As EventArgs) Handles popup.valueEdited
        ' Sender is matched by the label names set in the popup designer. An unknown name changes
        ' nothing but still raises the event.
        Dim name As Object = sender.Name
        If name = "LoadCurrent" Then
            LoadCurrent = popup.get_Value(0)
        ElseIf name = "NormalLoadResistance" Then
            LoadResistance = popup.get_Value(1)
        ElseIf name = "LightLoadResistance" Then
            LightLoadResistance = popup.get_Value(2)
        End If
        RaiseEvent load_current_changed(sender, e)
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

End Class

' Renders a current-sense resistor as a control whose background is a low-side or high-side
' picture with the resistance value drawn onto it, and lets the user edit it in a modal popup.
' Every property setter funnels into setPictures, which picks the base picture, and drawLabel,
' which stamps the text onto a copy and swaps it in as the background. A click on the control, or
' on the overlay child forwarded through hoverClick, opens the popup seeded with the current
' values. The popup's valueEdited event comes back through updateValues, which writes the edited
' property and re-raises the change as sense_resistor_edited.
Imports System.ComponentModel

Public Class sense_resistor

    ''' <summary>
    ''' One popup instance lives as long as the control, so openPopup reseeds it on every opening;
    ''' WithEvents lets updateValues handle its valueEdited event.
    ''' </summary>
    Public WithEvents Popup As New sense_resistor_popup
    Public Sub New()


        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.DoubleBuffered = True
        ' setPictures must run before drawLabel, because drawLabel copies _SenseTypePicture;
        ' _SenseType still holds its default LOW_SIDE_SENSING here, so the low-side picture is
        ' used.
        setPictures()
        drawLabel()

        ' The overlay spans the full width but only the top half of the control.
        _Hover.Size = New System.Drawing.Size(Me.Size.Width, Me.Size.Height * 0.5)
        Me.Controls.Add(_Hover)
        AddHandler _Hover.Click, AddressOf hoverClick

    End Sub
    Private Sub hoverClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Re-raises the overlay's click as this control's own Click, so openPopup also runs for
        ' clicks on the overlay.
        OnClick(e)
    End Sub
    Public Property HoverEnabled() As Boolean
        Get
            Return Me._Hover.Enabled
        End Get
        Set(value As Boolean)
            Me._Hover.Enabled = value
            ' The control is disabled together with the overlay, so neither part raises Click.
            Me.Enabled = value
        End Set
    End Property
#Region "Properties"
    ''' <summary>
    ''' Defines the enumeration of the possible locations where sensing can be done.
    ''' </summary>
    Enum senseTypes
        ''' <summary>
        ''' updateValues assigns the popup's selected index directly, so index 0 maps to
        ''' LOW_SIDE_SENSING and 1 to HIGH_SIDE_SENSING.
        ''' </summary>
        LOW_SIDE_SENSING = 0
        HIGH_SIDE_SENSING
    End Enum



    Private _SenseType As senseTypes
    Private _SenseTypePicture As Bitmap
    Private _SenseResistance As Single = 0
    Private _Unit As String = "m" + ChrW(937)
    <Browsable(True)> _
    Public Property SenseType() As senseTypes
        Get
            Return _SenseType
        End Get
        Set(ByVal value As senseTypes)

            _SenseType = value

            ' Both the base picture and the label position depend on the sense type, so the
            ' picture is re-picked before redrawing.
            setPictures()
            drawLabel()
        End Set
    End Property
    <Browsable(True)> _
    Public Property SenseResistance() As Single
        Get
            Return _SenseResistance
        End Get
        Set(ByVal value As Single)

            _SenseResistance = value
            setPictures()
            drawLabel()
            Invalidate()

        End Set
    End Property
    <Browsable(True)> _
    Public Property ResistanceUnit() As String
        Get
            Return _Unit
        End Get
        Set(ByVal value As String)


            _Unit = value
            setPictures()
            drawLabel()
            Invalidate()

        End Set
    End Property
    Private _LabelFont As New Font("Microsoft Tai Le", 8, FontStyle.Regular)
    Private _LabelColor As Color = SystemColors.HotTrack
    ''' <summary>
    ''' When True, drawLabel shows _TrimmedResistance in _TrimmedColor instead of _SenseResistance
    ''' in _LabelColor.
    ''' </summary>
    Private _Trimmed As Boolean = False
    Private _TrimmedResistance As Single = 0
    Private _TrimmedColor As Color = Color.Maroon
    Private _Hover As New hover
    <Browsable(True)> _
    Public Property LabelFont() As Font
        Get
            Return _LabelFont
        End Get
        Set(ByVal value As Font)

            _LabelFont = value
            drawLabel()
            Invalidate()

        End Set
    End Property
    <Browsable(True)> _
    Public Property LabelColor() As Color
        Get
            Return _LabelColor
        End Get
        Set(ByVal value As Color)
            _LabelColor = value
            drawLabel()
            Invalidate()


        End Set
    End Property
    <Browsable(True)> _
    Public Property Trimmed() As Boolean
        Get
            Return _Trimmed
        End Get
        Set(ByVal value As Boolean)


            _Trimmed = value
            drawLabel()
            Invalidate()

        End Set
    End Property
    <Browsable(True)> _
    Public Property TrimmedResistance() As Single
        Get
            Return _TrimmedResistance
        End Get
        Set(ByVal value As Single)


            _TrimmedResistance = value
            drawLabel()
            Invalidate()

        End Set
    End Property
    <Browsable(True)> _
    Public Property TrimmedColor() As Color
        Get
            Return _TrimmedColor
        End Get
        Set(ByVal value As Color)



            _TrimmedColor = value
            drawLabel()
            Invalidate()

        End Set
    End Property


#End Region
#Region "Methods"
    Private Sub setPictures()
        ' A value outside the two enumeration members matches no case and leaves the previous
        ' picture in place.
        Select Case _SenseType
            Case senseTypes.LOW_SIDE_SENSING
                _SenseTypePicture = My.Resources.low_side_new
            Case senseTypes.HIGH_SIDE_SENSING
                _SenseTypePicture = My.Resources.high_side_new
        End Select

    End Sub


    Private Sub drawLabel()

        ' Drawing happens on a copy, so _SenseTypePicture stays free of text and can be relabelled
        ' on the next call.
        Using B As New Bitmap(_SenseTypePicture)


            Using G As Graphics = Graphics.FromImage(B)
                G.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
                Dim Str As String
                Dim sf As New StringFormat
                sf.Alignment = StringAlignment.Center
                sf.LineAlignment = StringAlignment.Near
                Dim pt As PointF
                ' With centre and Near alignment, pt is the top-centre of the text: centred on x =
                ' 35, starting at y = 47.447 for low-side or 12.617 for high-side.
                If _SenseType = senseTypes.LOW_SIDE_SENSING Then

                    pt = New PointF(35.0F, 47.447F)

                Else

                    pt = New PointF(35.0F, 12.617F)

                End If
                If Not _Trimmed Then
                    Using br As Brush = New SolidBrush(_LabelColor)
                        ' CStr formats with the current culture, so the decimal separator follows
                        ' it; 2.5 gives 2.5 followed directly by the unit string.
                        Str = CStr(_SenseResistance) + ResistanceUnit
                        G.DrawString(Str, _LabelFont, br, pt, sf)
                    End Using
                Else
                    Using br As Brush = New SolidBrush(_TrimmedColor)
                        Str = CStr(_TrimmedResistance) + ResistanceUnit
                        G.DrawString(Str, _LabelFont, br, pt, sf)
                    End Using


                End If

                ' B is disposed when its Using block ends, so a further copy becomes the
                ' background; the previous background is disposed only after being replaced, so
                ' the control never holds a disposed image.
                Dim oldImage As Image = Me.BackgroundImage
                Me.BackgroundImage = New Bitmap(B)
                If oldImage IsNot Nothing Then oldImage.Dispose()
            End Using
        End Using

    End Sub


    Private Sub openPopup() Handles Me.Click


        ' True makes the popup suppress valueEdited while its controls are loaded, so opening it
        ' does not echo the current values back through updateValues.
        Popup.set_SenseResistance(Me.SenseResistance, True)
        Popup.set_LocationType(Me.SenseType, True)

        Popup.ShowDialog()


    End Sub

    Private Sub updateValues(ByVal sender As Object, ByVal e As EventArgs) Handles Popup.valueEdited

        ' sender is the popup control that changed, and its Name is read late-bound; any other
        ' name updates nothing but is still re-raised.
        Select Case sender.Name
            Case "SenseType"

                Me.SenseType = Popup.get_LocationType()
            Case "SenseResistanceValue"

                Me.SenseResistance = Popup.get_SenseResistance()

        End Select

        ' Raised after the property is updated, so handlers read the new value.
        RaiseEvent sense_resistor_edited(sender, e)

    End Sub


    Public Event sense_resistor_edited(ByVal sender As Object, ByVal e As EventArgs)
#End Region
#Region "Dont touch me"
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Composited painting draws the control and its overlay child together off-screen,
            ' reducing flicker when the background changes.
            cp.ExStyle = cp.ExStyle Or 33554432   ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
#End Region
End Class

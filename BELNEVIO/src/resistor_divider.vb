' Combines two resistor child controls, TopResistance and BottomResistance, into one
' double-buffered control whose public properties fan out to both children. Each array-valued
' property pairs them by position: index 0 is always TopResistance and index 1 is always
' BottomResistance, on get and on set. Label settings are kept in private fields and copied to
' both children. Every setter calls Invalidate so the control repaints, and a click on either
' child is re-raised as a click on this control.
Imports System.ComponentModel

Public Class resistor_divider

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        DoubleBuffered = True
    End Sub

    ''' <summary>
    ''' Forwarding to OnClick lets handlers attached to this control's Click event also run for
    ''' clicks on either child.
    ''' </summary>
    Private Sub resistor_click(sender As Object, e As EventArgs) Handles BottomResistance.Click, TopResistance.Click
        Me.OnClick(e)
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is the WS_EX_COMPOSITED extended style, which paints this control and its
            ' children together in one double-buffered pass, reducing flicker when both resistors
            ' redraw.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property

    'gets or sets resistor unit values
    <Browsable(True)>
    Public Property Resistance() As Single()
        Get
            ' A new array is built on each get, so writing into it, as in Resistance(0) = x,
            ' leaves the resistors unchanged; assign a whole array instead.
            Return {TopResistance.Resistance, BottomResistance.Resistance}
        End Get
        Set(ByVal values As Single())
            ' The array needs at least two items. With one item, the top value is set before
            ' values(1) throws, and any extra items are ignored.
            TopResistance.Resistance = values(0)
            BottomResistance.Resistance = values(1)
            Invalidate()
        End Set
    End Property


    'gets or sets resistor unit label
    <Browsable(True)>
    Public Property Unit() As String()
        Get
            Return {TopResistance.Unit, BottomResistance.Unit}
        End Get
        Set(ByVal values As String())
            TopResistance.Unit = values(0)
            BottomResistance.Unit = values(1)
            Invalidate()
        End Set
    End Property

    Private _NoLabel As Boolean = False    'indicates that there is no label displayed on controls
    <Browsable(True)>
    Public Property ImageOnly() As Boolean
        Get
            Return _NoLabel
        End Get
        Set(ByVal value As Boolean)
            _NoLabel = value
            TopResistance.ImageOnly = _NoLabel
            BottomResistance.ImageOnly = _NoLabel
            Invalidate()
        End Set
    End Property

    Private _LabelFont As New Font("Microsoft Tai Le", 8, FontStyle.Regular) 'gets or sets resistor unit font
    <Browsable(True)>
    Public Property LabelFont() As Font
        Get
            Return _LabelFont
        End Get
        Set(ByVal value As Font)
            _LabelFont = value
            TopResistance.LabelFont = _LabelFont
            BottomResistance.LabelFont = _LabelFont
            Invalidate()
        End Set
    End Property

    Private _LabelColor As Color = SystemColors.HotTrack 'gets or sets resistor unit color
    <Browsable(True)>
    Public Property LabelColor() As Color
        Get
            Return _LabelColor
        End Get
        Set(ByVal value As Color)
            _LabelColor = value
            TopResistance.LabelColor = _LabelColor
            BottomResistance.LabelColor = _LabelColor
            Invalidate()
        End Set
    End Property

    'properties to display trimmed state of component
    <Browsable(True)>
    Public Property TrimmedResistance() As Single()
        Get
            Return {TopResistance.TrimmedResistance, BottomResistance.TrimmedResistance}
        End Get
        Set(ByVal values As Single())
            ' The two-item rule described for Resistance applies here and in every array setter
            ' below.
            TopResistance.TrimmedResistance = values(0)
            BottomResistance.TrimmedResistance = values(1)
            Invalidate()
        End Set
    End Property

    <Browsable(True)>
    Public Property TrimmedEnabledResistors() As Boolean()
        Get
            Return {TopResistance.Trimmed, BottomResistance.Trimmed}
        End Get
        Set(ByVal values As Boolean())
            TopResistance.Trimmed = values(0)
            BottomResistance.Trimmed = values(1)
            Invalidate()
        End Set
    End Property

    <Browsable(True)>
    Public Property TrimmedResistorColor() As Color()
        Get
            Return {TopResistance.TrimmedColor, BottomResistance.TrimmedColor}
        End Get
        Set(ByVal values As Color())
            TopResistance.TrimmedColor = values(0)
            BottomResistance.TrimmedColor = values(1)
            Invalidate()
        End Set
    End Property

End Class

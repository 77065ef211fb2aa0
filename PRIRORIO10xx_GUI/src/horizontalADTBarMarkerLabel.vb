' Draws an arrow-shaped marker label and writes "name = value unit" text onto it, in a colour
' chosen by the marker type. Rendering has two stages: drawMarkerLabel paints the blank frame into
' the cached _emptyMarkerLabelBackground, and writeMarkerLabel copies that frame, draws the text
' and shows the copy as BackgroundImage. writeMarkerLabel copies the cached frame, so
' drawMarkerLabel must have run first. Setters that change geometry (borderWidth, resize) rerun
' both stages in that order, while text-only setters rerun only writeMarkerLabel and reuse the
' cached frame. Shared helpers hand out a brush or pen in the type colour.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Public Class horizontalADTBarMarkerLabel

    Private _emptyMarkerLabelBackground As Image

    Private _markerHeight As Integer = 30
    Private _markerFont As Font = New Font("Microsoft YaHei", 8.5)
    ''' <summary>
    ''' Distance from the right edge to where the arrow's straight body ends and its tip begins; the
    ''' value text is right-aligned at this x as well.
    ''' </summary>
    Private _widthOffset As Integer = 20

    Private _borderWidth As Integer = 1
    Private _border = False
    ''' <summary>
    ''' When True, both text strings are drawn SeaGreen instead of the type colour.
    ''' </summary>
    Private _selected = False

    Private _markerName As String = Me.Name
    Private _markerType As ADTMarkerEnum = ADTMarkerEnum.OUT
    Private _markerValue As Double = 0.0
    Private _maxMarkerValue As Double = 100.0
    Private _intervals As Integer = 0
    Private _markerUnit As String = "ns"

    Public Enum ADTMarkerEnum
        OUT
        SR
    End Enum

#Region "Properties"

    ''' <summary>
    ''' Only stores the value; nothing is redrawn.
    ''' </summary>
    Public Property intervals As Integer
        Get
            Return _intervals
        End Get
        Set(ByVal value As Integer)
            _intervals = value
        End Set
    End Property

    Public Property borderWidth As Integer
        Get
            Return _borderWidth
        End Get
        Set(ByVal value As Integer)
            ' Border width changes the frame path, so the frame is rebuilt before the text is
            ' written onto a copy of it.
            _borderWidth = value
            Call drawMarkerLabel()
            Call writeMarkerLabel()
        End Set
    End Property

    Public Property markerName As String
        Get
            Return _markerName
        End Get
        Set(ByVal value As String)
            _markerName = value
            ' Only the text depends on the name, so the cached frame is reused.
            Call writeMarkerLabel()
        End Set
    End Property

    Public Property markerType As ADTMarkerEnum
        Get
            Return _markerType
        End Get
        Set(ByVal value As ADTMarkerEnum)
            _markerType = value
            Call writeMarkerLabel()
        End Set
    End Property

    Public Property markerValue As Double
        Get
            Return _markerValue
        End Get
        Set(ByVal value As Double)
            _markerValue = value
            Call writeMarkerLabel()
        End Set
    End Property

    Public Property maxMarkerValue As Double
        Get
            Return _maxMarkerValue
        End Get
        Set(ByVal value As Double)
            _maxMarkerValue = value
            Call writeMarkerLabel()
        End Set
    End Property

    Public Property markerUnit As String
        Get
            Return _markerUnit
        End Get
        Set(ByVal value As String)
            _markerUnit = value
            Call writeMarkerLabel()
        End Set
    End Property

    Public Property SelectMarker As Boolean
        Get
            Return _selected
        End Get
        Set(ByVal value As Boolean)
            _selected = value
            Call writeMarkerLabel()
        End Set
    End Property

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.BackColor = Color.Transparent
        Me.Padding = New Padding(0)
        Me.Margin = New Padding(0)
        Me.DoubleBuffered = True
        Me.BackgroundImageLayout = ImageLayout.None

        ' Initial size; both bitmaps are built at the control's size when they are drawn.
        Me.Size = New Size(200, 30)

        Call drawMarkerLabel()
        Call writeMarkerLabel()
    End Sub

    ''' <summary>
    ''' The bitmaps are fixed to the size at draw time, so every resize regenerates both stages.
    ''' </summary>
    Private Sub resizeMarkerLabel(sender As Object, e As EventArgs) Handles MyBase.Resize
        Me.Size = New Drawing.Size(sender.Width, sender.Height)
        Call drawMarkerLabel()
        Call writeMarkerLabel()
    End Sub
#End Region

#Region "Draw subs and functions"

    Private Sub drawMarkerLabel()

        Dim emptyMarkerLabelBackground As Bitmap = New Bitmap(Me.Width, Me.Height)

        Dim emptyMarkerLabel As Graphics = Graphics.FromImage(emptyMarkerLabelBackground)
        emptyMarkerLabel.SmoothingMode = SmoothingMode.AntiAlias

        Dim frame As GraphicsPath = New GraphicsPath()
        ' Insets the path by half the pen width so the stroke stays inside the bitmap; the result
        ' is rounded to an Integer, so a width of 1 gives 0 and a width of 3 gives 2.
        Dim border As Integer = _borderWidth / 2

        ' For a 200x30 control with border 0 the outline runs (0,0), (180,0), (200,15), (180,29),
        ' (0,29) and back to (0,0); Height - 1 keeps the bottom edge on the bitmap.
        Dim point As PointF() = {New PointF(border, border), New PointF(Me.Width - _widthOffset, border), New PointF(Me.Width - border, Me.Height / 2 - border), New PointF(Me.Width - _widthOffset, Me.Height - 1 - border), New PointF(border, Me.Height - 1 - border), New PointF(border, border)}

        frame.StartFigure()
        frame.AddLines(point)
        frame.CloseFigure()

        Using fillBrush As New SolidBrush(Drawing.Color.FromArgb(255, 245, 245, 245))
            emptyMarkerLabel.FillPath(fillBrush, frame)
        End Using
        ' A width of zero or less skips the outline and leaves only the fill.
        If _borderWidth > 0 Then
            Using borderPen As New Pen(Brushes.DarkGray, _borderWidth)
                emptyMarkerLabel.DrawPath(borderPen, frame)
            End Using
        End If

        ' The old BackgroundImage is usually the text copy from writeMarkerLabel, so it is
        ' disposed only if it is not the old frame, which is disposed separately; this keeps the
        ' old frame from being disposed twice.
        Dim previousBackground As Image = Me.BackgroundImage
        Dim previousEmptyBackground As Image = _emptyMarkerLabelBackground
        _emptyMarkerLabelBackground = emptyMarkerLabelBackground
        Me.BackgroundImage = _emptyMarkerLabelBackground
        If previousBackground IsNot Nothing AndAlso previousBackground IsNot previousEmptyBackground Then previousBackground.Dispose()
        If previousEmptyBackground IsNot Nothing Then previousEmptyBackground.Dispose()

        frame.Dispose()
        emptyMarkerLabel.Dispose()
    End Sub

    Private Sub writeMarkerLabel()

        ' Text goes onto a fresh copy so the cached frame stays blank for the next write.
        Dim markerLabelWithText As Bitmap = New Bitmap(_emptyMarkerLabelBackground)
        Dim markerLabel As Graphics = Graphics.FromImage(markerLabelWithText)

        markerLabel.SmoothingMode = SmoothingMode.AntiAlias
        markerLabel.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit

        Dim myStringFormat As StringFormat = New StringFormat()
        ' Far and Center place each string's right edge at the given point, centred vertically.
        myStringFormat.Alignment = StringAlignment.Far
        myStringFormat.LineAlignment = StringAlignment.Center

        ' Two decimals plus the unit, for example 12.5 gives "12.50 ns".
        Dim valueDoubleNumberString As String = FormatNumber(_markerValue.ToString, 2) & " " & _markerUnit
        Dim valueStringLength As Size = Size.Round(markerLabel.MeasureString(valueDoubleNumberString, _markerFont))
        Dim nameLabelString As String = _markerName & " ="
        Dim nameStringLength As Size = Size.Round(markerLabel.MeasureString(nameLabelString, _markerFont))

        If Not _selected Then
            ' returnMarkerBrush creates a new brush, so Using disposes it here.
            Using markerBrush As Brush = returnMarkerBrush(_markerType)
                markerLabel.DrawString(valueDoubleNumberString, _markerFont, markerBrush,
                                       New Point(Me.Width - _widthOffset, Me.Height / 2), myStringFormat)
                ' The name ends where the value text begins, for example value anchored at 180 and
                ' 50 pixels wide puts the name's right edge at 130.
                markerLabel.DrawString(nameLabelString, _markerFont, markerBrush,
                                       New Point(Me.Width - _widthOffset - valueStringLength.Width, Me.Height / 2), myStringFormat)
            End Using
        Else
            markerLabel.DrawString(valueDoubleNumberString, _markerFont, Brushes.SeaGreen,
                                   New Point(Me.Width - _widthOffset, Me.Height / 2), myStringFormat)
            markerLabel.DrawString(nameLabelString, _markerFont, Brushes.SeaGreen,
                                   New Point(Me.Width - _widthOffset - valueStringLength.Width, Me.Height / 2), myStringFormat)
        End If

        Dim previousBackground As Image = Me.BackgroundImage
        Me.BackgroundImage = markerLabelWithText
        ' The previous text bitmap is disposed, but the cached frame is kept because later writes
        ' copy it.
        If previousBackground IsNot Nothing AndAlso previousBackground IsNot _emptyMarkerLabelBackground Then previousBackground.Dispose()

        myStringFormat.Dispose()
        markerLabel.Dispose()
    End Sub

    ''' <summary>
    ''' Returns a new SolidBrush that the caller must dispose, or Nothing for a value outside the
    ''' two enum cases.
    ''' </summary>
    Public Shared Function returnMarkerBrush(ByVal markerType As ADTMarkerEnum)
        Dim markerBrush

        Select Case markerType
            Case ADTMarkerEnum.OUT
                markerBrush = New SolidBrush(Color.FromArgb(0, 102, 204))
            Case ADTMarkerEnum.SR
                markerBrush = New SolidBrush(Color.FromArgb(153, 0, 51))
        End Select

        Return markerBrush
    End Function

    ''' <summary>
    ''' Same colours as returnMarkerBrush, as a new 1.5-wide Pen that the caller must dispose.
    ''' </summary>
    Public Shared Function returnMarkerPen(ByVal markerType As ADTMarkerEnum)
        Dim markerPen

        Select Case markerType
            Case ADTMarkerEnum.OUT
                markerPen = New Pen(Color.FromArgb(0, 102, 204), 1.5)
            Case ADTMarkerEnum.SR
                markerPen = New Pen(Color.FromArgb(153, 0, 51), 1.5)
        End Select

        Return markerPen
    End Function
#End Region

End Class

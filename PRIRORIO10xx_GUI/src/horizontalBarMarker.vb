' Draws one horizontal marker line whose color comes from its marker type and whose opacity shows
' whether it is selected. The line is rendered once into a transparent bitmap and set as the
' background image. It is redrawn whenever the type or interactable setting leaves it visible, and
' whenever selectMarker or deselectMarker change the alpha. The visibility rule hides MAX_RANGE
' markers in every case and hides NOMINAL markers that are not interactable. The shared pen and
' brush factories expose the same type-to-color table to other code.
Imports System.ComponentModel

Partial Public Class horizontalBarMarker
#Region "PROPERTIES"
    ''' <summary>
    ''' Each value picks a color in returnMarkerPen and returnMarkerBrush; MAX_RANGE also controls
    ''' visibility and is never drawn.
    ''' </summary>
    Enum markerEnum
        FAULT
        NOMINAL
        MAX_RANGE
        WARNING
        PGOOD
        OTHER
    End Enum


    Private _markerName As String = "markerName"
    Public Property markerName() As String
        Get
            Return _markerName
        End Get
        Set(value As String)
            _markerName = value
        End Set
    End Property

    Private _markerType As markerEnum = markerEnum.NOMINAL
    Public Property markerType() As markerEnum
        Get
            Return _markerType
        End Get
        Set(value As markerEnum)
            ' MAX_RANGE is always hidden, and NOMINAL is hidden when not interactable. Every other
            ' case shows the marker again.
            _markerType = value
            If _markerType = markerEnum.MAX_RANGE Then
                Visible = False
            ElseIf _markerType = markerEnum.NOMINAL And _interactable = False Then
                Visible = False
            Else
                Visible = True
                drawMarker()
            End If

        End Set
    End Property

    Private _markerValue As Single = 0
    Public Property markerValue() As Single
        Get
            Return _markerValue
        End Get
        Set(value As Single)
            _markerValue = value
        End Set
    End Property

    Private _markerID As Integer = 0
    Public Property markerID() As Integer
        Get
            Return _markerID
        End Get
        Set(value As Integer)
            _markerID = value
        End Set
    End Property

    ''' <summary>
    ''' RefreshProperties.All makes the designer's property grid re-read every property after this
    ''' one changes.
    ''' </summary>
    Private _possibleValues As String = ""
    <RefreshProperties(RefreshProperties.All)> Public Property possibleValues() As String
        Get
            Return _possibleValues
        End Get
        Set(value As String)
            _possibleValues = value
        End Set
    End Property

    ''' <summary>
    ''' The setter repeats the markerType visibility rule, because either value changing can show or
    ''' hide a NOMINAL marker.
    ''' </summary>
    Private _interactable As Boolean = True
    Public Property interactable() As Boolean
        Get
            Return _interactable
        End Get
        Set(value As Boolean)
            _interactable = value
            If _markerType = markerEnum.MAX_RANGE Then
                Visible = False
            ElseIf _markerType = markerEnum.NOMINAL And _interactable = False Then
                Visible = False
            Else
                Visible = True
                drawMarker()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Holds 255 when selected and 100 when deselected; drawMarker applies it to every color it
    ''' uses.
    ''' </summary>
    Private _alpha As Integer = 255
    Public ReadOnly Property alpha() As Integer
        Get
            Return _alpha
        End Get
    End Property

    ''' <summary>
    ''' Marker bitmap size in pixels; the line runs along the vertical middle of this 135x4 area.
    ''' </summary>
    Private _markerWidth As Integer = 135
    Private _markerHeight As Integer = 4
    ''' <summary>
    ''' Horizontal pixel where the line starts; the line always ends at the right edge.
    ''' </summary>
    Private _offset As Integer = 0
#End Region

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AutoSize = False
        ' With a transparent back color, only the drawn line pixels cover whatever lies behind the
        ' marker.
        BackColor = Color.Transparent

        Size = New Size(_markerWidth, _markerHeight)

        DoubleBuffered = True

        ' Draws with the defaults, a NOMINAL marker at full alpha, so a new marker shows
        ' immediately.
        drawMarker()
    End Sub

    ''' <summary>
    ''' Rebuilds the background bitmap from the current type, alpha and size, replacing the previous
    ''' image.
    ''' </summary>
    Private Sub drawMarker()
        If _markerType <> markerEnum.MAX_RANGE Then

            ' The 32-bit ARGB format keeps undrawn pixels fully transparent.
            Dim bibmap As New Bitmap(_markerWidth, _markerHeight, Imaging.PixelFormat.Format32bppArgb)
            Dim bibg = Graphics.FromImage(bibmap)

            ' The bar height is passed as the pen width, so the stroke is 4 px thick, filling the
            ' bitmap's full height.
            Dim bibpen As Pen = returnMarkerPen(_markerType, _markerHeight, _alpha)

            bibg.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

            If _markerType <> markerEnum.NOMINAL Then
                ' The y value is 4 / 2 = 2, the vertical middle, so the 4 px stroke spans rows 0
                ' to 4.
                bibg.DrawLine(bibpen, _offset, CSng(_markerHeight / 2), _markerWidth, CSng(_markerHeight / 2))
            Else
                ' NOMINAL is drawn as a thin white line instead of its gray pen color, one quarter
                ' of the pen width: 4 / 4 = 1 px.
                Using greyPen As New Pen(Color.FromArgb(_alpha, 255, 255, 255), bibpen.Width / 4)
                    bibg.DrawLine(greyPen, _offset, CSng(_markerHeight / 2), _markerWidth, CSng(_markerHeight / 2))
                End Using
            End If

            ' The new image is assigned before the old one is disposed, so the control never
            ' paints from a disposed bitmap.
            Dim oldImage As Image = BackgroundImage
            BackgroundImage = bibmap
            If oldImage IsNot Nothing Then oldImage.Dispose()
            bibg.Dispose()
            bibpen.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Both alpha branches in each case build the same color, so the result depends only on the
    ''' type and the given alpha. The caller owns the returned pen and must dispose it.
    ''' </summary>
    Public Shared Function returnMarkerPen(markerType As markerEnum, markerWidth As Single, alpha As Integer)
        Select Case markerType
            Case markerEnum.FAULT
                If alpha < 255 Then
                    Return New Pen(Color.FromArgb(alpha, 164, 13, 36), markerWidth)
                Else
                    Return New Pen(Color.FromArgb(alpha, 164, 13, 36), markerWidth)
                End If

            Case markerEnum.MAX_RANGE
                If alpha < 255 Then
                    Return New Pen(Color.FromArgb(alpha, 100, 100, 100), markerWidth)
                Else
                    Return New Pen(Color.FromArgb(alpha, 100, 100, 100), markerWidth)
                End If

            Case markerEnum.WARNING
                If alpha < 255 Then
                    Return New Pen(Color.FromArgb(alpha, 215, 102, 1), markerWidth)
                Else
                    Return New Pen(Color.FromArgb(alpha, 215, 102, 1), markerWidth)
                End If

            Case markerEnum.NOMINAL
                If alpha < 255 Then
                    Return New Pen(Color.FromArgb(alpha, 100, 100, 100), markerWidth)
                Else
                    Return New Pen(Color.FromArgb(alpha, 100, 100, 100), markerWidth)
                End If

            Case markerEnum.OTHER
                If alpha < 255 Then
                    Return New Pen(Color.FromArgb(alpha, 17, 106, 157), markerWidth)
                Else
                    Return New Pen(Color.FromArgb(alpha, 17, 106, 157), markerWidth)
                End If
            Case markerEnum.PGOOD
                If alpha < 255 Then
                    Return New Pen(Color.FromArgb(alpha, 15, 109, 81), markerWidth)
                Else
                    Return New Pen(Color.FromArgb(alpha, 15, 109, 81), markerWidth)
                End If
            Case Else
                If alpha < 255 Then
                    Return New Pen(Color.FromArgb(alpha, 15, 109, 81), markerWidth)
                Else
                    Return New Pen(Color.FromArgb(alpha, 15, 109, 81), markerWidth)
                End If
        End Select
    End Function

    ''' <summary>
    ''' Fill counterpart of returnMarkerPen, using the same color table for each type; the caller
    ''' disposes the brush.
    ''' </summary>
    Public Shared Function returnMarkerBrush(markerType As markerEnum, alpha As Integer)
        Select Case markerType
            Case markerEnum.FAULT
                If alpha < 255 Then
                    Return New SolidBrush(Color.FromArgb(alpha, 164, 13, 36))
                Else
                    Return New SolidBrush(Color.FromArgb(alpha, 164, 13, 36))
                End If

            Case markerEnum.MAX_RANGE
                If alpha < 255 Then
                    Return New SolidBrush(Color.FromArgb(alpha, 100, 100, 100))
                Else
                    Return New SolidBrush(Color.FromArgb(alpha, 100, 100, 100))
                End If

            Case markerEnum.WARNING
                If alpha < 255 Then
                    Return New SolidBrush(Color.FromArgb(alpha, 215, 102, 1))
                Else
                    Return New SolidBrush(Color.FromArgb(alpha, 215, 102, 1))
                End If

            Case markerEnum.NOMINAL
                If alpha < 255 Then
                    Return New SolidBrush(Color.FromArgb(alpha, 100, 100, 100))
                Else
                    Return New SolidBrush(Color.FromArgb(alpha, 100, 100, 100))
                End If

            Case markerEnum.OTHER
                If alpha < 255 Then
                    Return New SolidBrush(Color.FromArgb(alpha, 17, 106, 157))
                Else
                    Return New SolidBrush(Color.FromArgb(alpha, 17, 106, 157))
                End If
            Case markerEnum.PGOOD
                If alpha < 255 Then
                    Return New SolidBrush(Color.FromArgb(alpha, 15, 109, 81))
                Else
                    Return New SolidBrush(Color.FromArgb(alpha, 15, 109, 81))
                End If
            Case Else
                If alpha < 255 Then
                    Return New SolidBrush(Color.FromArgb(alpha, 15, 109, 81))
                Else
                    Return New SolidBrush(Color.FromArgb(alpha, 15, 109, 81))
                End If
        End Select
    End Function

    ''' <summary>
    ''' Only markers that are interactable and not MAX_RANGE get the hand cursor.
    ''' </summary>
    Private Sub onMouseHover() Handles MyBase.MouseHover
        If _interactable = True And _markerType <> markerEnum.MAX_RANGE Then
            Cursor = Cursors.Hand
        End If
    End Sub

    Public Sub deselectMarker()
        ' Alpha 100 of 255 dims the line to roughly 40% opacity.
        _alpha = 100
        drawMarker()
    End Sub

    Public Sub selectMarker()
        _alpha = 255
        drawMarker()
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Composited double-buffered painting keeps the transparent marker from flickering
            ' when its image is replaced.
            cp.ExStyle = cp.ExStyle Or &H2000000   'Turn on WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

End Class

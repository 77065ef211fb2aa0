''' <summary>
''' A transparent, double-buffered control that shows a transformer bitmap from the resources,
''' either center-tapped or not, with the integers N1 and N2 drawn over it. typeOfTransformer
''' chooses which resource is loaded into transformerPicture. PrimarySide, SecondarySide, imageOnly,
''' LabelFont and LabelColor change what is drawn, and each setter ends in drawLabel, which builds a
''' new background from transformerPicture. labelBitmap holds the composed image so that it can be
''' disposed once a replacement is assigned.
''' </summary>
Public Class transformer
    Private N1 As Integer = 0
    Private N2 As Integer = 0
    Enum transformerType
        CENTER_TAP = 0
        NO_CENTER_TAP = 1
    End Enum

    Private type As transformerType
    ''' <summary>
    ''' The base picture; drawLabel draws on a copy of it, so it can be relabelled repeatedly
    ''' without older numbers showing through.
    ''' </summary>
    Private transformerPicture As New Bitmap(Me.Width, Me.Height)
    Private noLabel As Boolean = False
    Private _LabelFont As Font = New Font("Microsoft Tai Le", 8, FontStyle.Regular)
    Private _LabelColor As Color = System.Drawing.SystemColors.HotTrack
    ''' <summary>
    ''' Holds the composed image that is currently the BackgroundImage, or Nothing when imageOnly is
    ''' on.
    ''' </summary>
    Private labelBitmap As Bitmap = Nothing

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.BackColor = Color.Transparent
        Me.DoubleBuffered = True
        ' This matches the default type, since CENTER_TAP is 0 and type starts at 0.
        transformerPicture = CType(My.Resources.ResourceManager.GetObject("centertappedtransformer_new"), Bitmap)
        drawLabel()

    End Sub

    Private Sub drawLabel()
        If Not noLabel Then
            Dim N1N2Bitmap As New Bitmap(CType(transformerPicture, Bitmap))
            Dim graph As Graphics = Graphics.FromImage(N1N2Bitmap)
            Dim brush = New SolidBrush(_LabelColor)
            ' Width / 2 is floating-point division that is converted back to Integer; with a Width
            ' of 100, the labels are centred at (35, 5) and (65, 5), 30 pixels apart.
            Dim loc1 As Point = New Point((Me.Width / 2) - 15, 5)
            Dim loc2 As Point = New Point((Me.Width / 2) + 15, 5)
            graph.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
            Dim format = New StringFormat()
            ' Centre alignment on both axes makes each point the middle of its text, so numbers of
            ' any width stay symmetric about those points.
            format.Alignment = StringAlignment.Center
            format.LineAlignment = StringAlignment.Center
            graph.DrawString(N1, _LabelFont, brush, loc1, format)
            graph.DrawString(N2, _LabelFont, brush, loc2, format)
            ' The new image is assigned before the old labelBitmap is disposed, so the image being
            ' disposed is no longer the background.
            Me.BackgroundImage = CType(N1N2Bitmap, Bitmap)
            If labelBitmap IsNot Nothing Then labelBitmap.Dispose()
            labelBitmap = N1N2Bitmap
            brush.Dispose()
            graph.Dispose()
        Else
            Me.BackgroundImage = CType(transformerPicture, Bitmap)
            If labelBitmap IsNot Nothing Then labelBitmap.Dispose()
            labelBitmap = Nothing
        End If
    End Sub

    <System.ComponentModel.Browsable(True)> _
   Public Property PrimarySide() As Integer
        Get
            Return N1
        End Get
        Set(ByVal value As Integer)
            N1 = value
            ' The old base image is disposed and a fresh one is loaded for the current type before
            ' drawLabel copies it.
            If transformerPicture IsNot Nothing Then transformerPicture.Dispose()
            Select Case type
                Case transformerType.CENTER_TAP
                    transformerPicture = CType(My.Resources.ResourceManager.GetObject("centertappedtransformer_new"), Bitmap)

                Case transformerType.NO_CENTER_TAP
                    transformerPicture = CType(My.Resources.ResourceManager.GetObject("transformer_new"), Bitmap)

            End Select
            drawLabel()
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
   Public Property SecondarySide() As Integer
        Get
            Return N2
        End Get
        Set(ByVal value As Integer)
            N2 = value
            If transformerPicture IsNot Nothing Then transformerPicture.Dispose()
            Select Case type
                Case transformerType.CENTER_TAP
                    transformerPicture = CType(My.Resources.ResourceManager.GetObject("centertappedtransformer_new"), Bitmap)

                Case transformerType.NO_CENTER_TAP
                    transformerPicture = CType(My.Resources.ResourceManager.GetObject("transformer_new"), Bitmap)

            End Select
            drawLabel()
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
   Public Property typeOfTransformer() As transformerType
        Get
            Return type
        End Get
        Set(ByVal value As transformerType)
            type = value
            Select Case type
                Case transformerType.CENTER_TAP
                    transformerPicture = CType(My.Resources.ResourceManager.GetObject("centertappedtransformer_new"), Bitmap)

                Case transformerType.NO_CENTER_TAP
                    transformerPicture = CType(My.Resources.ResourceManager.GetObject("transformer_new"), Bitmap)

            End Select
            drawLabel()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
    Public Property imageOnly() As Boolean
        Get
            Return noLabel
        End Get
        Set(ByVal value As Boolean)
            ' With noLabel True, drawLabel shows the bare picture and releases labelBitmap.
            noLabel = value
            drawLabel()
            Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> _
  Public Property LabelFont() As System.Drawing.Font
        Get
            Return _LabelFont
        End Get
        Set(ByVal value As System.Drawing.Font)
            _LabelFont = value
            drawLabel()
            Invalidate()
        End Set
    End Property


    <System.ComponentModel.Browsable(True)> _
Public Property LabelColor() As System.Drawing.Color
        Get
            Return _LabelColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            _LabelColor = value
            drawLabel()
            Invalidate()
        End Set
    End Property

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim ret As CreateParams = MyBase.CreateParams
            ' This is the same WS_EX_COMPOSITED style as in topology_secondary1055, used for
            ' flicker-free painting of the transparent control.
            ret.ExStyle = ret.ExStyle Or &H2000000
            Return ret
        End Get
    End Property

End Class

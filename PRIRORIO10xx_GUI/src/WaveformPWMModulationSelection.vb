''' <summary>
''' One output row of the PWM modulation selector: the output name, and for the rising and the
''' falling edge a check box that applies PWM modulation plus its polarity.
''' </summary>
Public Class WaveformPWMModulationSelection

    Private _WaveformColor As Color = Color.FromArgb(0, 102, 204)
    Private _WaveformName As String = "Name"

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cmbx_RisingEdgePolarity.SelectedIndex = 0
        cmbx_FallingEdgePolarity.SelectedIndex = 0
        drawAnnotations()
    End Sub

    Public Property RisingEdgeModulationEnabled As Boolean
        Get
            Return chkbx_RisingEdge.Checked
        End Get
        Set(value As Boolean)
            chkbx_RisingEdge.Checked = value
        End Set
    End Property

    Public Property FallingEdgeModulationEnabled As Boolean
        Get
            Return chkbx_FallingEdge.Checked
        End Get
        Set(value As Boolean)
            chkbx_FallingEdge.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' The combo lists Positive and Negative in the enum's order, so its index is the value.
    ''' </summary>
    Public Property RisingEdgeModulationPolarity As waveform1055.ModulationPolarity
        Get
            Return CType(cmbx_RisingEdgePolarity.SelectedIndex, waveform1055.ModulationPolarity)
        End Get
        Set(value As waveform1055.ModulationPolarity)
            cmbx_RisingEdgePolarity.SelectedIndex = value
        End Set
    End Property

    Public Property FallingEdgeModulationPolarity As waveform1055.ModulationPolarity
        Get
            Return CType(cmbx_FallingEdgePolarity.SelectedIndex, waveform1055.ModulationPolarity)
        End Get
        Set(value As waveform1055.ModulationPolarity)
            cmbx_FallingEdgePolarity.SelectedIndex = value
        End Set
    End Property

    Public Property WaveformColor As Color
        Get
            Return _WaveformColor
        End Get
        Set(value As Color)
            _WaveformColor = value
            drawAnnotations()
        End Set
    End Property

    Public Property WaveformName As String
        Get
            Return _WaveformName
        End Get
        Set(value As String)
            _WaveformName = value
            drawAnnotations()
        End Set
    End Property

    Public Event SelectionCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Raised with Me as sender, so the block's host can tell the outputs apart. A property set
    ''' from code that changes the value raises it too.
    ''' </summary>
    Private Sub Selection_Handler(ByVal sender As Object, ByVal e As EventArgs) Handles chkbx_RisingEdge.CheckedChanged, chkbx_FallingEdge.CheckedChanged, cmbx_RisingEdgePolarity.SelectedIndexChanged, cmbx_FallingEdgePolarity.SelectedIndexChanged
        RaiseEvent SelectionCheckedChanged(Me, e)
    End Sub

    Private Sub Redraw_Handler(ByVal sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged, Me.FontChanged, Me.Resize
        drawAnnotations()
    End Sub

    ''' <summary>
    ''' Draws the output name, centred in the column left of the check boxes, in the waveform
    ''' colour, or dark gray while the row is disabled.
    ''' </summary>
    Private Sub drawAnnotations()
        If Width <= 0 Or Height <= 0 Then Exit Sub
        Using bm As New Bitmap(Width, Height)
            Using g As Graphics = Graphics.FromImage(bm)
                Using nameBrush As New SolidBrush(CType(IIf(Me.Enabled, _WaveformColor, Color.DarkGray), Color)), stringFormat As New StringFormat
                    g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
                    stringFormat.Alignment = StringAlignment.Center
                    stringFormat.LineAlignment = StringAlignment.Center
                    g.DrawString(_WaveformName, Font, nameBrush, New RectangleF(0, 0, chkbx_RisingEdge.Left, Height), stringFormat)
                End Using
            End Using
            BackgroundImage = New Bitmap(bm)
        End Using
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H2000000 'WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
End Class

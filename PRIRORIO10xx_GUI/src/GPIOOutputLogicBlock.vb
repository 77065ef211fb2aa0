Imports BELNEVIO
''' <summary>
''' A small component to show the associated image for the requested block number of the CALTENIX GPIO logic.
''' </summary>
Public Class GPIOOutputLogicBlock
    ' --------------------------------------------------------------------------------------------------------------------------------------
    ' Declarations
    ' --------------------------------------------------------------------------------------------------------------------------------------
    Private _blockNumber As Integer = 0
    Private _Hover As New hover
    ' --------------------------------------------------------------------------------------------------------------------------------------
    ' Properties
    ' --------------------------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Gets or sets the block number displayed.
    ''' </summary>
    Public Property BlockNumber As Integer
        Get
            Return _blockNumber
        End Get
        Set(ByVal Value As Integer)
            ' Out-of-range values are clamped rather than rejected, so the resource name always
            ' matches one of the sixteen images; -3 becomes 0 and 20 becomes 15.
            If Value < 0 Then
                _blockNumber = 0
            ElseIf Value > 15 Then
                _blockNumber = 15
            Else
                _blockNumber = Value
            End If
            updateBlockImage()
        End Set
    End Property

    ''' <summary>
    ''' Used to allow external classes to tell this object to enable persistent highlight
    ''' </summary>
    Public Sub enableHighlight(ByVal enable As Boolean)
        _Hover.setPersistentHover(enable)
    End Sub

    ' --------------------------------------------------------------------------------------------------------------------------------------
    ' Methods
    ' --------------------------------------------------------------------------------------------------------------------------------------

    Private Sub updateBlockImage()
        ' The resource name is built from the block number, so block 7 loads
        ' "frm_GPIO_logicgate7".
        Me.BackgroundImage = My.Resources.ResourceManager.GetObject("frm_GPIO_logicgate" & _blockNumber.ToString)
    End Sub
    ' --------------------------------------------------------------------------------------------------------------------------------------
    ' Initialise
    ' --------------------------------------------------------------------------------------------------------------------------------------
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DoubleBuffered = True 'Set the double buffer property! Works wonders.

        ' This must follow InitializeComponent, which sets the 111x40 size the overlay copies.
        _Hover.Size = New System.Drawing.Size(Me.Width, Me.Height)
        ' Ensure mouse hover travels down
        AddHandler _Hover.Click, AddressOf hoverclick
        Me.Controls.Add(_Hover)

        ' Replaces the designer image with block 0, the starting value.
        updateBlockImage()

    End Sub

    Private Sub hoverclick(ByVal sender As Object, ByVal e As EventArgs)
        ' The overlay covers this control and takes its clicks, so they are raised again here for
        ' the host's Click handlers.
        Me.OnClick(e) 'Allows mouse clicks to propegate in the correct manner whilst covered with the hover control
    End Sub

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Paints this control and its overlay together, double buffered, to reduce flicker.
            cp.ExStyle = cp.ExStyle Or &H2000000 ' WS_EX_COMPOSITED
            Return cp
        End Get
    End Property

End Class

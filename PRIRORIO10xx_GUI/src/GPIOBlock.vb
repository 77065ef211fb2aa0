''' <summary>
''' A user control that shows a GPIO pin as either an input picture or an output picture, with
''' background images taken from project resources for the chosen input and output block kinds.
''' Setting GPIOInputBlock or GPIOOutputBlock reruns setBackgroundImages, which also resizes the
''' Hover area and shows the embedded logic block only for PGOOD1_AND_PGOOD2. GPIOInput picks which
''' of the two pictures is visible. Clicks on the switches, the logic block and the Hover area are
''' re-raised as this control's own events with itself as sender, so a host only handles GPIOBlock
''' events. One polarity value is shared by both switches.
''' </summary>
Public Class GPIOBlock
               

    ''' <summary>
    ''' True shows the input picture and hides the output picture; the constructor applies this
    ''' default through updatePictureboxVisibility.
    ''' </summary>
    Dim _GPIOinput As Boolean = True

    Enum InputBlock
        GPIO
        TEMP_SENSE
    End Enum
    Enum OutputBlock
        PGOOD1_AND_PGOOD2
        OUTC_ONLY
        SR1_ONLY
        OUTD_ONLY
        SR2_ONLY
        OUTC_AND_OUTD
        SR1_AND_SR2
    End Enum


    Private _InputBlock As InputBlock = InputBlock.GPIO
    Private _OutputBlock As OutputBlock = OutputBlock.PGOOD1_AND_PGOOD2
    Enum SwitchPolarityTypes
        NONE
        INVERT
    End Enum
    ''' <summary>
    ''' A single value serves both switches, so after any set they hold the same state.
    ''' </summary>
    Private _SwitchPolarity As SwitchPolarityTypes = SwitchPolarityTypes.NONE

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.DoubleBuffered = True

        ' Both helpers touch designer-created children, so they must run after
        ' InitializeComponent; with the defaults this shows the GPIO input picture and prepares
        ' the PGOOD1_AND_PGOOD2 output image with a 60 by 80 Hover area.
        updatePictureboxVisibility()
        setBackgroundImages()

    End Sub

    'Property 
    Public Property GPIOInputBlock() As InputBlock
        Get
            Return _InputBlock
        End Get
        Set(ByVal value As InputBlock)
            _InputBlock = value
            ' Both pictures get their images even while one is hidden, so a later GPIOInput toggle
            ' needs no redraw.
            setBackgroundImages()
        End Set
    End Property

    Public Property GPIOOutputBlock() As OutputBlock
        Get
            Return _OutputBlock
        End Get
        Set(ByVal value As OutputBlock)
            _OutputBlock = value
            setBackgroundImages()
        End Set
    End Property


    Public Property SwitchPolarity() As SwitchPolarityTypes
        Get
            Return _SwitchPolarity
        End Get
        Set(ByVal value As SwitchPolarityTypes)
            ' Writing here pushes the value to both switches, so a click on one switch also sets
            ' the other.
            _SwitchPolarity = value
            'Apply state to switch appropriate switch
            Me.sw_GPIO_input.SwitchState = _SwitchPolarity
            Me.sw_GPIO_output.SwitchState = _SwitchPolarity
        End Set
    End Property

    Public Property HoverEnable() As Boolean
        Get
            Return Me.Hover.Enabled
        End Get
        Set(ByVal value As Boolean)
            Me.Hover.Enabled = value
        End Set
    End Property

    Public Property selectedOutputLogicBlock() As Integer
        Get
            ' Reads and writes go straight to the child logic block; setSelectedLogicBlock writes
            ' the same value.
            Return Me.GpioOutputLogicBlock1.BlockNumber
        End Get
        Set(ByVal value As Integer)
            Me.GpioOutputLogicBlock1.BlockNumber = value
        End Set
    End Property

    Public Property GPIOInput() As Boolean
        Get
            Return _GPIOinput
        End Get
        Set(ByVal value As Boolean)
            _GPIOinput = value
            ' Only visibility changes here; the images stay as last set.
            updatePictureboxVisibility()
        End Set
    End Property

    Private Sub setBackgroundImages()

        'Set input background image as appropriate
        Select Case _InputBlock
            Case InputBlock.GPIO
                Me.pictbx_GPIO_input.BackgroundImage = My.Resources.ResourceManager.GetObject("frm_GPIO_pin_input_GPIO")
            Case InputBlock.TEMP_SENSE
                Me.pictbx_GPIO_input.BackgroundImage = My.Resources.ResourceManager.GetObject("frm_GPIO_pin_input_TEMP_SENSE")
        End Select

        'Set output background image as appropriate
        Select Case _OutputBlock
            Case OutputBlock.PGOOD1_AND_PGOOD2
                Me.pictbx_GPIO_output.BackgroundImage = My.Resources.ResourceManager.GetObject("frm_GPIO_pin_output_PGOOD1_AND_PGOOD2")
                Me.GpioOutputLogicBlock1.Visible = True
                Me.Hover.Location = New Point(0, 0)
                Me.Hover.Size = New Size(60, 80)
            Case OutputBlock.OUTC_ONLY
                Me.pictbx_GPIO_output.BackgroundImage = My.Resources.ResourceManager.GetObject("frm_GPIO_pin_output_OUTC_ONLY")
                Me.GpioOutputLogicBlock1.Visible = False
                Me.Hover.Location = New Point(0, 20)
                Me.Hover.Size = New Size(60, 40)
            Case OutputBlock.SR1_ONLY
                Me.pictbx_GPIO_output.BackgroundImage = My.Resources.ResourceManager.GetObject("frm_GPIO_pin_output_SR1_ONLY")
                Me.GpioOutputLogicBlock1.Visible = False
                Me.Hover.Location = New Point(0, 20)
                Me.Hover.Size = New Size(60, 40)
            Case OutputBlock.OUTD_ONLY
                Me.pictbx_GPIO_output.BackgroundImage = My.Resources.ResourceManager.GetObject("frm_GPIO_pin_output_OUTD_ONLY")
                Me.GpioOutputLogicBlock1.Visible = False
                Me.Hover.Location = New Point(0, 20)
                Me.Hover.Size = New Size(60, 40)
            Case OutputBlock.SR2_ONLY
                Me.pictbx_GPIO_output.BackgroundImage = My.Resources.ResourceManager.GetObject("frm_GPIO_pin_output_SR2_ONLY")
                Me.GpioOutputLogicBlock1.Visible = False
                Me.Hover.Location = New Point(0, 20)
                Me.Hover.Size = New Size(60, 40)
            Case OutputBlock.OUTC_AND_OUTD
                Me.pictbx_GPIO_output.BackgroundImage = My.Resources.ResourceManager.GetObject("frm_GPIO_pin_output_OUTC_AND_OUTD")
                Me.GpioOutputLogicBlock1.Visible = False
                Me.Hover.Location = New Point(0, 0)
                Me.Hover.Size = New Size(60, 80)
            Case OutputBlock.SR1_AND_SR2
                Me.pictbx_GPIO_output.BackgroundImage = My.Resources.ResourceManager.GetObject("frm_GPIO_pin_output_SR1_AND_SR2")
                Me.GpioOutputLogicBlock1.Visible = False
                Me.Hover.Location = New Point(0, 0)
                Me.Hover.Size = New Size(60, 80)
        End Select
    End Sub

    Private Sub updatePictureboxVisibility()
        ' Exactly one of the two pictures is visible at any time.
        If (_GPIOinput = True) Then
            Me.pictbx_GPIO_input.Visible = True
            Me.pictbx_GPIO_output.Visible = False
        Else
            Me.pictbx_GPIO_input.Visible = False
            Me.pictbx_GPIO_output.Visible = True
        End If
    End Sub

    'handle switches
    'this control will also act on behalf of its child controls
    Event SelectedBlockChange(ByVal sender As Object, ByVal e As EventArgs)
    Event SwitchChange(ByVal sender As Object, ByVal e As EventArgs)
    Event HoverClicked(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Dispatch is by the sender's Name, resolved late-bound; the clicked switch's SwitchState is
    ''' copied into SwitchPolarity, which syncs the other switch, and the event is re-raised with Me
    ''' as sender. A sender whose name matches no case raises nothing.
    ''' </summary>
    Private Sub handleSwitches(ByVal sender As Object, ByVal e As System.EventArgs) Handles sw_GPIO_output.Click, sw_GPIO_input.Click, GpioOutputLogicBlock1.Click
        Select Case sender.Name
            Case sw_GPIO_input.Name
                Me.SwitchPolarity = sw_GPIO_input.SwitchState
                RaiseEvent SwitchChange(Me, e)
            Case sw_GPIO_output.Name
                Me.SwitchPolarity = sw_GPIO_output.SwitchState
                RaiseEvent SwitchChange(Me, e)
            Case GpioOutputLogicBlock1.Name
                RaiseEvent SelectedBlockChange(Me, e)
        End Select

    End Sub

    Private Sub Hover_Clicked_Handler(ByVal sender As Object, ByVal e As System.EventArgs) Handles Hover.Click
        ' Re-raised with this control as sender so a host can tell which pin block was clicked.
        RaiseEvent HoverClicked(Me, e)
    End Sub

    Public Sub setSelectedLogicBlock(ByVal blockNumber As Integer)
        GpioOutputLogicBlock1.BlockNumber = blockNumber
    End Sub

    Public Sub enableHighlight(ByVal enable As Boolean)
        GpioOutputLogicBlock1.enableHighlight(enable)
    End Sub

    Private Function DrawBackgroundImage(ByVal OriginalImage As Image) As Image
        Dim DrawAskBackground As Image
        ' Draws the image 5 pixels right of the origin onto a bitmap the size of the control, then
        ' copies it inside the Using blocks so the returned image outlives the disposed bitmap and
        ' graphics; with a 60-wide control and a 60-wide image, the rightmost 5 columns are cut
        ' off.
        Using BackgroundPicture As New Bitmap(Me.Width, Me.Height)

            Using bg As Graphics = Graphics.FromImage(BackgroundPicture)
                bg.DrawImage(OriginalImage, New PointF(5, 0))
                DrawAskBackground = New Bitmap(BackgroundPicture)
            End Using
        End Using

        Return DrawAskBackground
    End Function

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H2000000 is the WS_EX_COMPOSITED extended window style, which has Windows paint
            ' this control and all its children together, double-buffered, from bottom to top.
            cp.ExStyle = cp.ExStyle Or &H2000000
            Return cp
        End Get
    End Property


End Class

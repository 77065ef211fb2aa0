' A user control that groups seven modulation selectors (OUTA, OUTB, OUTC, OUTD, SR1, SR2, AUX)
' and exposes each one's rising-edge and falling-edge enable and polarity as flat properties.
' Every one of these properties forwards straight to its child control and keeps no copy of its
' own, so reads always show the child's current state. The AUXEnabled switch adds or removes the
' AUX selector and places it from SR2's position, so SR2 must already be laid out when it is set.
' Selection changes from all seven children come back out through one event, with the child as
' sender.
Imports PRIRORIO10xx_GUI.Waveform1055

Public Class WaveformPWMModulationSelectionBlock

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Double buffering paints the block off-screen before showing it, which reduces flicker
        ' when AUXEnabled adds or removes a child and the block resizes.
        Me.DoubleBuffered = True
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' MyBase.Font is never read or written here, so setting this property changes only the seven
    ''' children and not the block's own inherited font.
    ''' </summary>
    Public Overrides Property Font As Font
        Get
            ' The getter reads OUTA alone, so it stays accurate only while the setter is the only
            ' place the children's fonts are changed.
            Return OUTA_PWMModulation.Font
        End Get
        Set(value As Font)
            OUTA_PWMModulation.Font = value
            OUTB_PWMModulation.Font = value
            OUTC_PWMModulation.Font = value
            OUTD_PWMModulation.Font = value
            ' SR1 and SR2 get the same font as the OUT selectors, so all rows keep matching text
            ' metrics.
            SR1_PWMModulation.Font = value
            SR2_PWMModulation.Font = value
            ' AUX receives the font even while hidden, so it already matches the other rows when
            ' AUXEnabled later shows it.
            AUX_PWMModulation.Font = value
        End Set
    End Property


    ''' <summary>
    ''' Holds the last value given to AUXEnabled and starts as False. The getter returns this field
    ''' and does not check whether AUX is actually in Controls.
    ''' </summary>
    Dim _AuxEnabled = False
    ''' <summary>
    ''' The setter runs its branch on every assignment, even when the value has not changed, so
    ''' assigning False twice removes and hides AUX twice.
    ''' </summary>
    Public Property AUXEnabled As Boolean
        Get
            Return _AuxEnabled
        End Get
        Set(value As Boolean)
            _AuxEnabled = value
            If _AuxEnabled Then
                ' AUX is added to Controls before its Location is set, so the new position is
                ' applied to a control the block already lays out.
                Me.Controls.Add(AUX_PWMModulation)
                AUX_PWMModulation.Visible = True
                ' Placed directly below SR2 from SR2's current position. With the
                ' designer layout SR2 is at 275 and 55 high, so AUX goes to 275 + 55 = 330.
                ' With AutoSize set to GrowAndShrink, the block then grows to take in AUX.
                AUX_PWMModulation.Location = New Point(0, SR2_PWMModulation.Location.Y + SR2_PWMModulation.Height)
            Else
                ' Removing AUX from Controls takes it out of the block's layout, so AutoSize can
                ' shrink the block. AUX itself is not disposed, so its settings are still there
                ' when it is added again.
                Me.Controls.Remove(AUX_PWMModulation)
                AUX_PWMModulation.Visible = False
                ' AUX is parked at SR2's top edge while hidden. The enable branch always
                ' recomputes the position from SR2, so this value is overwritten the next time AUX
                ' is shown.
                AUX_PWMModulation.Location = New Point(0, SR2_PWMModulation.Location.Y)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Each output has four properties built the same way: the enable and polarity for the rising
    ''' edge and for the falling edge. All 28 read and write the matching child directly, so a
    ''' change the user makes in the child shows up here at once.
    ''' </summary>
    Public Property OUTARisingEdgeModulationEnabled As Boolean
        Get
            Return OUTA_PWMModulation.RisingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTA_PWMModulation.RisingEdgeModulationEnabled = value
        End Set
    End Property

    ''' <summary>
    ''' Polarity is passed through as the ModulationPolarity enum with no range check. The child
    ''' decides what to do with a value it does not expect.
    ''' </summary>
    Public Property OUTARisingEdgePolarity As ModulationPolarity
        Get
            Return OUTA_PWMModulation.RisingEdgeModulationPolarity
        End Get
        Set(value As ModulationPolarity)
            OUTA_PWMModulation.RisingEdgeModulationPolarity = value
        End Set
    End Property

    Public Property OUTAFallingEdgeModulationEnabled As Boolean
        Get
            Return OUTA_PWMModulation.FallingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTA_PWMModulation.FallingEdgeModulationEnabled = value
        End Set
    End Property

    Public Property OUTAFallingEdgePolarity As ModulationPolarity
        Get
            Return OUTA_PWMModulation.FallingEdgeModulationPolarity
        End Get
        Set(value As ModulationPolarity)
            OUTA_PWMModulation.FallingEdgeModulationPolarity = value
        End Set
    End Property

    ''' <summary>
    ''' OUTB's four properties follow the same forwarding pattern as OUTA's and go only to
    ''' OUTB_PWMModulation.
    ''' </summary>
    Public Property OUTBRisingEdgeModulationEnabled As Boolean
        Get
            Return OUTB_PWMModulation.RisingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTB_PWMModulation.RisingEdgeModulationEnabled = value
        End Set
    End Property

    Public Property OUTBRisingEdgePolarity As ModulationPolarity
        Get
            Return OUTB_PWMModulation.RisingEdgeModulationPolarity
        End Get
        Set(value As ModulationPolarity)
            OUTB_PWMModulation.RisingEdgeModulationPolarity = value
        End Set
    End Property

    Public Property OUTBFallingEdgeModulationEnabled As Boolean
        Get
            Return OUTB_PWMModulation.FallingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTB_PWMModulation.FallingEdgeModulationEnabled = value
        End Set
    End Property

    Public Property OUTBFallingEdgePolarity As ModulationPolarity
        Get
            Return OUTB_PWMModulation.FallingEdgeModulationPolarity
        End Get
        Set(value As ModulationPolarity)
            OUTB_PWMModulation.FallingEdgeModulationPolarity = value
        End Set
    End Property

    Public Property OUTCRisingEdgeModulationEnabled As Boolean
        Get
            Return OUTC_PWMModulation.RisingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTC_PWMModulation.RisingEdgeModulationEnabled = value
        End Set
    End Property

    Public Property OUTCRisingEdgePolarity As ModulationPolarity
        Get
            Return OUTC_PWMModulation.RisingEdgeModulationPolarity
        End Get
        Set(value As ModulationPolarity)
            OUTC_PWMModulation.RisingEdgeModulationPolarity = value
        End Set
    End Property

    Public Property OUTCFallingEdgeModulationEnabled As Boolean
        Get
            Return OUTC_PWMModulation.FallingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTC_PWMModulation.FallingEdgeModulationEnabled = value
        End Set
    End Property

    Public Property OUTCFallingEdgePolarity As ModulationPolarity
        Get
            Return OUTC_PWMModulation.FallingEdgeModulationPolarity
        End Get
        Set(value As ModulationPolarity)
            OUTC_PWMModulation.FallingEdgeModulationPolarity = value
        End Set
    End Property

    Public Property OUTDRisingEdgeModulationEnabled As Boolean
        Get
            Return OUTD_PWMModulation.RisingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTD_PWMModulation.RisingEdgeModulationEnabled = value
        End Set
    End Property

    Public Property OUTDRisingEdgePolarity As ModulationPolarity
        Get
            Return OUTD_PWMModulation.RisingEdgeModulationPolarity
        End Get
        Set(value As ModulationPolarity)
            OUTD_PWMModulation.RisingEdgeModulationPolarity = value
        End Set
    End Property

    Public Property OUTDFallingEdgeModulationEnabled As Boolean
        Get
            Return OUTD_PWMModulation.FallingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTD_PWMModulation.FallingEdgeModulationEnabled = value
        End Set
    End Property

    Public Property OUTDFallingEdgePolarity As ModulationPolarity
        Get
            Return OUTD_PWMModulation.FallingEdgeModulationPolarity
        End Get
        Set(value As ModulationPolarity)
            OUTD_PWMModulation.FallingEdgeModulationPolarity = value
        End Set
    End Property

    ''' <summary>
    ''' SR1 and SR2 are forwarded exactly like the OUT outputs. No property here links the edge
    ''' settings of one output to another's.
    ''' </summary>
    Public Property SR1RisingEdgeModulationEnabled As Boolean
        Get
            Return SR1_PWMModulation.RisingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            SR1_PWMModulation.RisingEdgeModulationEnabled = value
        End Set
    End Property

    Public Property SR1RisingEdgePolarity As ModulationPolarity
        Get
            Return SR1_PWMModulation.RisingEdgeModulationPolarity
        End Get
        Set(value As ModulationPolarity)
            SR1_PWMModulation.RisingEdgeModulationPolarity = value
        End Set
    End Property

    Public Property SR1FallingEdgeModulationEnabled As Boolean
        Get
            Return SR1_PWMModulation.FallingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            SR1_PWMModulation.FallingEdgeModulationEnabled = value
        End Set
    End Property

    Public Property SR1FallingEdgePolarity As ModulationPolarity
        Get
            Return SR1_PWMModulation.FallingEdgeModulationPolarity
        End Get
        Set(value As ModulationPolarity)
            SR1_PWMModulation.FallingEdgeModulationPolarity = value
        End Set
    End Property

    Public Property SR2RisingEdgeModulationEnabled As Boolean
        Get
            Return SR2_PWMModulation.RisingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            SR2_PWMModulation.RisingEdgeModulationEnabled = value
        End Set
    End Property

    Public Property SR2RisingEdgePolarity As ModulationPolarity
        Get
            Return SR2_PWMModulation.RisingEdgeModulationPolarity
        End Get
        Set(value As ModulationPolarity)
            SR2_PWMModulation.RisingEdgeModulationPolarity = value
        End Set
    End Property

    Public Property SR2FallingEdgeModulationEnabled As Boolean
        Get
            Return SR2_PWMModulation.FallingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            SR2_PWMModulation.FallingEdgeModulationEnabled = value
        End Set
    End Property

    Public Property SR2FallingEdgePolarity As ModulationPolarity
        Get
            Return SR2_PWMModulation.FallingEdgeModulationPolarity
        End Get
        Set(value As ModulationPolarity)
            SR2_PWMModulation.FallingEdgeModulationPolarity = value
        End Set
    End Property

    ''' <summary>
    ''' AUX properties work whatever AUXEnabled is set to, because the AUX child always exists.
    ''' Values written while it is hidden are kept and shown once it is enabled.
    ''' </summary>
    Public Property AUXRisingEdgeModulationEnabled As Boolean
        Get
            Return AUX_PWMModulation.RisingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            AUX_PWMModulation.RisingEdgeModulationEnabled = value
        End Set
    End Property

    Public Property AUXRisingEdgePolarity As ModulationPolarity
        Get
            Return AUX_PWMModulation.RisingEdgeModulationPolarity
        End Get
        Set(value As ModulationPolarity)
            AUX_PWMModulation.RisingEdgeModulationPolarity = value
        End Set
    End Property

    Public Property AUXFallingEdgeModulationEnabled As Boolean
        Get
            Return AUX_PWMModulation.FallingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            AUX_PWMModulation.FallingEdgeModulationEnabled = value
        End Set
    End Property

    ''' <summary>
    ''' Last of the forwarding properties. A new output would need its own child, its own four
    ''' properties, a line in the Font setter and an entry in the Handles list below.
    ''' </summary>
    Public Property AUXFallingEdgePolarity As ModulationPolarity
        Get
            Return AUX_PWMModulation.FallingEdgeModulationPolarity
        End Get
        Set(value As ModulationPolarity)
            AUX_PWMModulation.FallingEdgeModulationPolarity = value
        End Set
    End Property


    ''' <summary>
    ''' Raised once for each change in any child selector. The sender is the child, not this block,
    ''' so a listener can compare it with a child to tell which output changed.
    ''' </summary>
    Public Event SelectionCheckedChanged(sender As Object, e As EventArgs)

    ''' <summary>
    ''' One handler covers all seven children through the Handles clause and passes sender and e on
    ''' unchanged. AUX is included, so its changes are forwarded whenever it raises the event.
    ''' </summary>
    Private Sub PWMModulationSelectionCheckChanged_Handler(sender As Object, e As EventArgs) Handles OUTA_PWMModulation.SelectionCheckedChanged, OUTB_PWMModulation.SelectionCheckedChanged, OUTC_PWMModulation.SelectionCheckedChanged, OUTD_PWMModulation.SelectionCheckedChanged, SR1_PWMModulation.SelectionCheckedChanged, SR2_PWMModulation.SelectionCheckedChanged, AUX_PWMModulation.SelectionCheckedChanged
        RaiseEvent SelectionCheckedChanged(sender, e)
    End Sub
End Class

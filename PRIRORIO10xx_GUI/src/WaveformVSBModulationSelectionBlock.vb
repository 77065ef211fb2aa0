''' <summary>
''' A composite control that groups VSB modulation settings for outputs OUTA to OUTD and channels
''' SR1 and SR2. Each has its own child modulation selector, and OUTA to OUTD also have a sensing
''' combo box. The control adds a global enable checkbox, a volt-second modulation value combo, a
''' gain combo and an auto-setup button. Its properties pass straight through to those child
''' controls and keep no state of their own. Child events are re-raised as a few control-level
''' events, so a host form subscribes in one place. The global checkbox sets the Enabled state of
''' every other input through UpdateFromGlobalEnable.
''' </summary>
Public Class WaveformVSBModulationSelectionBlock

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Double buffering paints into an off-screen buffer before copying to the screen; it is
        ' set after InitializeComponent so the designer-created children already exist.
        Me.DoubleBuffered = True  ' Prevents flickering
    End Sub
#Region "Properties"
    ''' <summary>
    ''' The next 24 properties (four per channel, six channels) read and write the child selector
    ''' directly, so the child control holds the only copy of each value.
    ''' </summary>
    Public Property OUTARisingEdgeModulationEnabled As Boolean
        Get
            Return OUTA_VSBModulation.RisingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTA_VSBModulation.RisingEdgeModulationEnabled = value
        End Set
    End Property
    ''' <summary>
    ''' Polarity is stored as the waveform1055.ModulationPolarity enum on the child and is passed
    ''' through unchanged in both directions.
    ''' </summary>
    Public Property OUTARisingEdgePolarity As waveform1055.ModulationPolarity
        Get
            Return OUTA_VSBModulation.RisingEdgeModulationPolarity
        End Get
        Set(value As waveform1055.ModulationPolarity)
            OUTA_VSBModulation.RisingEdgeModulationPolarity = value
        End Set
    End Property
    Public Property OUTAFallingEdgeModulationEnabled As Boolean
        Get
            Return OUTA_VSBModulation.FallingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTA_VSBModulation.FallingEdgeModulationEnabled = value
        End Set
    End Property
    Public Property OUTAFallingEdgePolarity As waveform1055.ModulationPolarity
        Get
            Return OUTA_VSBModulation.FallingEdgeModulationPolarity
        End Get
        Set(value As waveform1055.ModulationPolarity)
            OUTA_VSBModulation.FallingEdgeModulationPolarity = value
        End Set
    End Property

    ''' <summary>
    ''' OUTB repeats the OUTA pattern against its own child selector.
    ''' </summary>
    Public Property OUTBRisingEdgeModulationEnabled As Boolean
        Get
            Return OUTB_VSBModulation.RisingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTB_VSBModulation.RisingEdgeModulationEnabled = value
        End Set
    End Property
    Public Property OUTBRisingEdgePolarity As waveform1055.ModulationPolarity
        Get
            Return OUTB_VSBModulation.RisingEdgeModulationPolarity
        End Get
        Set(value As waveform1055.ModulationPolarity)
            OUTB_VSBModulation.RisingEdgeModulationPolarity = value
        End Set
    End Property
    Public Property OUTBFallingEdgeModulationEnabled As Boolean
        Get
            Return OUTB_VSBModulation.FallingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTB_VSBModulation.FallingEdgeModulationEnabled = value
        End Set
    End Property
    Public Property OUTBFallingEdgePolarity As waveform1055.ModulationPolarity
        Get
            Return OUTB_VSBModulation.FallingEdgeModulationPolarity
        End Get
        Set(value As waveform1055.ModulationPolarity)
            OUTB_VSBModulation.FallingEdgeModulationPolarity = value
        End Set
    End Property

    ''' <summary>
    ''' OUTC repeats the same pass-through pattern.
    ''' </summary>
    Public Property OUTCRisingEdgeModulationEnabled As Boolean
        Get
            Return OUTC_VSBModulation.RisingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTC_VSBModulation.RisingEdgeModulationEnabled = value
        End Set
    End Property
    Public Property OUTCRisingEdgePolarity As waveform1055.ModulationPolarity
        Get
            Return OUTC_VSBModulation.RisingEdgeModulationPolarity
        End Get
        Set(value As waveform1055.ModulationPolarity)
            OUTC_VSBModulation.RisingEdgeModulationPolarity = value
        End Set
    End Property
    Public Property OUTCFallingEdgeModulationEnabled As Boolean
        Get
            Return OUTC_VSBModulation.FallingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTC_VSBModulation.FallingEdgeModulationEnabled = value
        End Set
    End Property
    Public Property OUTCFallingEdgePolarity As waveform1055.ModulationPolarity
        Get
            Return OUTC_VSBModulation.FallingEdgeModulationPolarity
        End Get
        Set(value As waveform1055.ModulationPolarity)
            OUTC_VSBModulation.FallingEdgeModulationPolarity = value
        End Set
    End Property

    ''' <summary>
    ''' OUTD is the last output that also has a sensing combo box in VSBSensingSelectedIndices.
    ''' </summary>
    Public Property OUTDRisingEdgeModulationEnabled As Boolean
        Get
            Return OUTD_VSBModulation.RisingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTD_VSBModulation.RisingEdgeModulationEnabled = value
        End Set
    End Property
    Public Property OUTDRisingEdgePolarity As waveform1055.ModulationPolarity
        Get
            Return OUTD_VSBModulation.RisingEdgeModulationPolarity
        End Get
        Set(value As waveform1055.ModulationPolarity)
            OUTD_VSBModulation.RisingEdgeModulationPolarity = value
        End Set
    End Property
    Public Property OUTDFallingEdgeModulationEnabled As Boolean
        Get
            Return OUTD_VSBModulation.FallingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            OUTD_VSBModulation.FallingEdgeModulationEnabled = value
        End Set
    End Property
    Public Property OUTDFallingEdgePolarity As waveform1055.ModulationPolarity
        Get
            Return OUTD_VSBModulation.FallingEdgeModulationPolarity
        End Get
        Set(value As waveform1055.ModulationPolarity)
            OUTD_VSBModulation.FallingEdgeModulationPolarity = value
        End Set
    End Property

    ''' <summary>
    ''' SR1 and SR2 follow the same four-property pattern, but unlike the outputs they have no
    ''' sensing combo box, so they are absent from VSBSensingSelectedIndices.
    ''' </summary>
    Public Property SR1RisingEdgeModulationEnabled As Boolean
        Get
            Return SR1_VSBModulation.RisingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            SR1_VSBModulation.RisingEdgeModulationEnabled = value
        End Set
    End Property
    Public Property SR1RisingEdgePolarity As waveform1055.ModulationPolarity
        Get
            Return SR1_VSBModulation.RisingEdgeModulationPolarity
        End Get
        Set(value As waveform1055.ModulationPolarity)
            SR1_VSBModulation.RisingEdgeModulationPolarity = value
        End Set
    End Property
    Public Property SR1FallingEdgeModulationEnabled As Boolean
        Get
            Return SR1_VSBModulation.FallingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            SR1_VSBModulation.FallingEdgeModulationEnabled = value
        End Set
    End Property
    Public Property SR1FallingEdgePolarity As waveform1055.ModulationPolarity
        Get
            Return SR1_VSBModulation.FallingEdgeModulationPolarity
        End Get
        Set(value As waveform1055.ModulationPolarity)
            SR1_VSBModulation.FallingEdgeModulationPolarity = value
        End Set
    End Property

    Public Property SR2RisingEdgeModulationEnabled As Boolean
        Get
            Return SR2_VSBModulation.RisingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            SR2_VSBModulation.RisingEdgeModulationEnabled = value
        End Set
    End Property
    Public Property SR2RisingEdgePolarity As waveform1055.ModulationPolarity
        Get
            Return SR2_VSBModulation.RisingEdgeModulationPolarity
        End Get
        Set(value As waveform1055.ModulationPolarity)
            SR2_VSBModulation.RisingEdgeModulationPolarity = value
        End Set
    End Property
    Public Property SR2FallingEdgeModulationEnabled As Boolean
        Get
            Return SR2_VSBModulation.FallingEdgeModulationEnabled
        End Get
        Set(value As Boolean)
            SR2_VSBModulation.FallingEdgeModulationEnabled = value
        End Set
    End Property
    Public Property SR2FallingEdgePolarity As waveform1055.ModulationPolarity
        Get
            Return SR2_VSBModulation.FallingEdgeModulationPolarity
        End Get
        Set(value As waveform1055.ModulationPolarity)
            SR2_VSBModulation.FallingEdgeModulationPolarity = value
        End Set
    End Property

    ''' <summary>
    ''' Packs the four sensing selections into an array in the fixed order OUTA, OUTB, OUTC, OUTD;
    ''' for example {0, 2, 1, 0} means OUTB uses index 2 and OUTC uses index 1.
    ''' </summary>
    Public Property VSBSensingSelectedIndices() As Int32()
        Get
            ' A new array is built on each read, so changing the returned array does not touch the
            ' combo boxes.
            Return New Int32() {OUTA_VSBModulationSensing.SelectedIndex, _
                                OUTB_VSBModulationSensing.SelectedIndex, _
                                OUTC_VSBModulationSensing.SelectedIndex, _
                                OUTD_VSBModulationSensing.SelectedIndex}
        End Get
        Set(value() As Int32)
            ' The setter needs at least four elements; extra ones are ignored. With a shorter
            ' array the first missing element throws, and the assignments before it stay applied.
            ' Each changed index can raise VSBSensingSelectedIndexChanged, up to four times per
            ' set.
            OUTA_VSBModulationSensing.SelectedIndex = value(0)
            OUTB_VSBModulationSensing.SelectedIndex = value(1)
            OUTC_VSBModulationSensing.SelectedIndex = value(2)
            OUTD_VSBModulationSensing.SelectedIndex = value(3)
        End Set

    End Property

    Public Property EnableVSBModulation As Boolean
        Get
            Return chkbx_VSBModulationEnable.Checked
        End Get
        Set(value As Boolean)
            ' CheckedChanged fires only when the value actually changes, so VSBEnableCheckChanged
            ' is raised only then.
            chkbx_VSBModulationEnable.Checked = value
            ' The explicit call still syncs the dependent controls when the value is unchanged,
            ' for example when the checkbox already holds the value being set.
            UpdateFromGlobalEnable()
        End Set
    End Property
    Public Property ComboBoxVSBModulationValueSelectedIndex As Int32
        Get
            Return cmbx_VoltSecondModulationValue.SelectedIndex
        End Get
        Set(value As Int32)
            cmbx_VoltSecondModulationValue.SelectedIndex = value
        End Set
    End Property
    Public Property ComboBoxVSBModulationValueSelectedItem As String
        Get
            ' SelectedItem is an Object on the combo box and is converted to String on return.
            Return cmbx_VoltSecondModulationValue.SelectedItem
        End Get
        Set(value As String)
            cmbx_VoltSecondModulationValue.SelectedItem = value
        End Set
    End Property

    Public Property ComboBoxVSBGainSelectedIndex As Int32
        Get
            Return cmbx_Gain.SelectedIndex
        End Get
        Set(value As Int32)
            cmbx_Gain.SelectedIndex = value
        End Set
    End Property

#End Region
#Region "SelectionCheckedChanged Handling"
    ''' <summary>
    ''' Subscribers receive the child selector as sender, which tells them which output or SR
    ''' channel changed.
    ''' </summary>
    Public Event SelectionCheckedChanged(sender As Object, e As System.EventArgs)
    ''' <summary>
    ''' A single handler covers all six child selectors, so each change produces exactly one
    ''' forwarded event.
    ''' </summary>
    Private Sub VSBModulationSelectionCheckChanged_Handler(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles OUTA_VSBModulation.SelectionCheckedChanged, _
                OUTB_VSBModulation.SelectionCheckedChanged, _
                OUTC_VSBModulation.SelectionCheckedChanged, _
                OUTD_VSBModulation.SelectionCheckedChanged, _
                SR1_VSBModulation.SelectionCheckedChanged, _
                SR2_VSBModulation.SelectionCheckedChanged

        RaiseEvent SelectionCheckedChanged(sender, e)

    End Sub
#End Region
#Region "VSB Sensing Handling"
    Public Event VSBSensingSelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' The same forwarding applies to the four sensing combo boxes; sender is the combo box whose
    ''' index changed.
    ''' </summary>
    Private Sub VSBSensingSelectedIndexChanged_Handler(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles OUTA_VSBModulationSensing.SelectedIndexChanged, _
                OUTB_VSBModulationSensing.SelectedIndexChanged, _
                OUTC_VSBModulationSensing.SelectedIndexChanged, _
                OUTD_VSBModulationSensing.SelectedIndexChanged
        RaiseEvent VSBSensingSelectedIndexChanged(sender, e)
    End Sub

#End Region
#Region "VSB Modulation Enable Handling"
    Public Event VSBEnableCheckChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Enabled states are updated before the event is raised, so subscribers already see controls
    ''' that match the checkbox.
    ''' </summary>
    Private Sub VSBEnableCheckChanged_Handler(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbx_VSBModulationEnable.CheckedChanged
        UpdateFromGlobalEnable()
        RaiseEvent VSBEnableCheckChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Every dependent input takes its Enabled state from the checkbox. The checkbox itself and
    ''' btn_AutoSetup are not touched, so auto setup stays clickable while modulation is off.
    ''' Disabling changes no stored values, and the properties above still return them.
    ''' </summary>
    Private Sub UpdateFromGlobalEnable()
        ' The four sensing combo boxes follow the checkbox.
        OUTA_VSBModulationSensing.Enabled = chkbx_VSBModulationEnable.Checked
        OUTB_VSBModulationSensing.Enabled = chkbx_VSBModulationEnable.Checked
        OUTC_VSBModulationSensing.Enabled = chkbx_VSBModulationEnable.Checked
        OUTD_VSBModulationSensing.Enabled = chkbx_VSBModulationEnable.Checked

        ' All six channel selectors follow the checkbox as well.
        OUTA_VSBModulation.Enabled = chkbx_VSBModulationEnable.Checked
        OUTB_VSBModulation.Enabled = chkbx_VSBModulationEnable.Checked
        OUTC_VSBModulation.Enabled = chkbx_VSBModulationEnable.Checked
        OUTD_VSBModulation.Enabled = chkbx_VSBModulationEnable.Checked
        SR1_VSBModulation.Enabled = chkbx_VSBModulationEnable.Checked
        SR2_VSBModulation.Enabled = chkbx_VSBModulationEnable.Checked

        ' The value and gain combos are disabled too, so no setting can be changed while the
        ' global enable is off.
        cmbx_VoltSecondModulationValue.Enabled = chkbx_VSBModulationEnable.Checked
        cmbx_Gain.Enabled = chkbx_VSBModulationEnable.Checked
    End Sub
#End Region
#Region "VSB Settings Selected Index Changed"
    Public Event VSBSettingsSelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' The gain and modulation value combos share one event; subscribers tell them apart by sender.
    ''' </summary>
    Private Sub VSBSettingsSelectedIndexChanged_Handler(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmbx_Gain.SelectedIndexChanged, _
                cmbx_VoltSecondModulationValue.SelectedIndexChanged

        ' The event also fires when SelectedIndex is changed through ComboBoxVSBGainSelectedIndex
        ' or ComboBoxVSBModulationValueSelectedIndex, not only from user input.
        RaiseEvent VSBSettingsSelectedIndexChanged(sender, e)

    End Sub
#End Region
#Region "VSB Settings Auto Setup"
    Public Event VSBSettingsAutoSetupClicked(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' The button only forwards its click; any setup work is done by whoever subscribes to
    ''' VSBSettingsAutoSetupClicked.
    ''' </summary>
    Private Sub VSBSettingsAutoSetupClicked_Handler(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles btn_AutoSetup.Click

        RaiseEvent VSBSettingsAutoSetupClicked(sender, e)

    End Sub
#End Region
End Class

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("BELNEVIO.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property _2trimcircuit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_2trimcircuit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property _3trimcircuit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_3trimcircuit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property active_clamp() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("active_clamp", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property arrows() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("arrows", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property board_driver() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("board_driver", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property board_topology_background() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("board_topology_background", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property board_topology_background_center_tap31() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("board_topology_background_center_tap31", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property board_topology_background_center_tap32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("board_topology_background_center_tap32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property board_topology_background_center_tap33() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("board_topology_background_center_tap33", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property board_topology_background_center_tap34() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("board_topology_background_center_tap34", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property board_topology_background_center_tap35() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("board_topology_background_center_tap35", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property board_topology_background_center_tap36() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("board_topology_background_center_tap36", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property board_topology_background_center_tap37() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("board_topology_background_center_tap37", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property cap_and_res_parallel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cap_and_res_parallel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property cap_and_res_parallel_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cap_and_res_parallel_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property cap_and_res_parallel_new_pictbx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cap_and_res_parallel_new_pictbx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property capacitor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("capacitor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property centertappedtransformer_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("centertappedtransformer_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property centertappedtransformer_old() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("centertappedtransformer_old", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property closed_switch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("closed_switch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property closeswitch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("closeswitch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property copyimage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("copyimage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property current_indicator_0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("current_indicator_0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property current_indicator_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("current_indicator_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property current_indicator_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("current_indicator_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property current_indicator_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("current_indicator_3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property diodes_center_tap_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diodes_center_tap_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property diodes_center_tap_old() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diodes_center_tap_old", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property diodes_no_center_tap() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diodes_no_center_tap", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property diodes_no_center_tap_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diodes_no_center_tap_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property downSwitch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("downSwitch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property frm_setup_main_warning() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_setup_main_warning", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property frmVoltageSettingsBackground() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frmVoltageSettingsBackground", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property frmVoltageSettingsPanelBackground() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frmVoltageSettingsPanelBackground", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property full_bridge() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("full_bridge", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property half_bridge() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("half_bridge", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property half_bridge_res() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("half_bridge_res", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property halfwaverectifier() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("halfwaverectifier", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property halfwaverectifier_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("halfwaverectifier_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property high_side() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("high_side", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property high_side_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("high_side_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property inductor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("inductor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Interleaved_1046() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Interleaved_1046", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property interleaved_diodes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("interleaved_diodes", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property interleaved_switches() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("interleaved_switches", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property InterleavedDiodes_1046() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("InterleavedDiodes_1046", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property InterleavedSwitches_1046() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("InterleavedSwitches_1046", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property lc_stage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lc_stage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property lc_stage_double() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lc_stage_double", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property lc_stage_interleaved() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lc_stage_interleaved", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property lc_stage_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lc_stage_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property lc_stage_popup_background() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lc_stage_popup_background", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property lc_stage_single() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lc_stage_single", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property load_current() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("load_current", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property low_side() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("low_side", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property low_side_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("low_side_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property opamp_gain() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("opamp_gain", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property opamp3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("opamp3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property opampinput() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("opampinput", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property opened_switch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("opened_switch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property openswitch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("openswitch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property or13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("or13", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property orgate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("orgate", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property orgate8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("orgate8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property PermanentlyClosedSwitch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PermanentlyClosedSwitch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property PermanentlyClosedSwitch2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PermanentlyClosedSwitch2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property PermanentlyClosedSwitch3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PermanentlyClosedSwitch3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property resistor_divider_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("resistor_divider_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property resistor_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("resistor_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property resistor_old() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("resistor_old", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ResonantAndInterleavedLCStage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ResonantAndInterleavedLCStage", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rlc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rlc", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property rlc_popup() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rlc_popup", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property series_resistance() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("series_resistance", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property series_resistance_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("series_resistance_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property series_resistor_new_pictbx() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("series_resistor_new_pictbx", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property setup_main_background() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("setup_main_background", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switch_3pin_1055_state0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switch_3pin_1055_state0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switch_3pin_1055_state1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switch_3pin_1055_state1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switch_3pin_state0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switch_3pin_state0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switch_3pin_state1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switch_3pin_state1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switch_4pin_1055_state0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switch_4pin_1055_state0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switch_4pin_1055_state1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switch_4pin_1055_state1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switch_4pin_1055_state2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switch_4pin_1055_state2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switch_4pin_state0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switch_4pin_state0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switch_4pin_state1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switch_4pin_state1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switch_4pin_state2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switch_4pin_state2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switch_5pin_state0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switch_5pin_state0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switch_5pin_state1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switch_5pin_state1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switch_5pin_state2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switch_5pin_state2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switch_5pin_state3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switch_5pin_state3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switches_center_tap() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switches_center_tap", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switches_center_tap_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switches_center_tap_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switches_no_center_tap() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switches_no_center_tap", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property switches_no_center_tap_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("switches_no_center_tap_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property transformer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("transformer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property transformer_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("transformer_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property trim_special() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trim_special", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property trimcircuit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trimcircuit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property two_switch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("two_switch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property upSwitch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("upSwitch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property white_closed_switch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("white_closed_switch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property white_opened_switch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("white_opened_switch", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property wire() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wire", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

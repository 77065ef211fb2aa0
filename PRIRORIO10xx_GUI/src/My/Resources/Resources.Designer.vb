Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("PRIRORIO10xx_GUI.Resources", GetType(Resources).Assembly)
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
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property computer_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("computer_icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property connection1_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("connection1_icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dongle_connected_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dongle_connected_icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property dongle_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dongle_icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property EmptySettingsBar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EmptySettingsBar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_AutoSetup_Check() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_AutoSetup_Check", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_AutoSetup_DecreaseArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_AutoSetup_DecreaseArrow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_AutoSetup_HighlightedCheck() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_AutoSetup_HighlightedCheck", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_AutoSetup_HighlightedDecreaseArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_AutoSetup_HighlightedDecreaseArrow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_AutoSetup_HighlightedIncreaseArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_AutoSetup_HighlightedIncreaseArrow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_AutoSetup_IncreaseArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_AutoSetup_IncreaseArrow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_D_Select_config0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_D_Select_config0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_D_Select_config1_outcd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_D_Select_config1_outcd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_D_Select_config1_sr12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_D_Select_config1_sr12", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_D_Select_config2_outcd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_D_Select_config2_outcd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_D_Select_config2_sr12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_D_Select_config2_sr12", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_D_Select_config3_outcd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_D_Select_config3_outcd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_D_Select_config3_sr12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_D_Select_config3_sr12", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_OR_D_OUTC_GPIO3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_OR_D_OUTC_GPIO3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_OR_D_OUTC_OUTD_GPIO3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_OR_D_OUTC_OUTD_GPIO3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_OR_D_OUTC_OUTD_GPIO4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_OR_D_OUTC_OUTD_GPIO4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_OR_D_OUTD_GPIO4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_OR_D_OUTD_GPIO4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_OR_D_PGOOD1_PGOOD2_GPIO3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_OR_D_PGOOD1_PGOOD2_GPIO3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_OR_D_PGOOD1_PGOOD2_GPIO4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_OR_D_PGOOD1_PGOOD2_GPIO4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_OR_D_SR1_GPIO3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_OR_D_SR1_GPIO3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_OR_D_SR1_SR2_GPIO3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_OR_D_SR1_SR2_GPIO3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_OR_D_SR1_SR2_GPIO4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_OR_D_SR1_SR2_GPIO4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_C_OR_D_SR2_GPIO4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_C_OR_D_SR2_GPIO4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_input_pin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_input_pin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate11", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate12", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate13", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate14", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate15", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate7", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_logicgate9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_logicgate9", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_output_pin_PGOOD1_AND_PGOOD2_bgnd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_output_pin_PGOOD1_AND_PGOOD2_bgnd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_pin_input_GPIO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_pin_input_GPIO", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_pin_input_TEMP_SENSE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_pin_input_TEMP_SENSE", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_pin_output_OUTC_AND_OUTD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_pin_output_OUTC_AND_OUTD", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_pin_output_OUTC_ONLY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_pin_output_OUTC_ONLY", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_pin_output_OUTD_ONLY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_pin_output_OUTD_ONLY", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_pin_output_PGOOD1_AND_PGOOD2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_pin_output_PGOOD1_AND_PGOOD2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_pin_output_SR1_AND_SR2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_pin_output_SR1_AND_SR2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_pin_output_SR1_ONLY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_pin_output_SR1_ONLY", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_GPIO_pin_output_SR2_ONLY() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_GPIO_pin_output_SR2_ONLY", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_VOUT_addl_mouse_enter_button() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_VOUT_addl_mouse_enter_button", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_VOUT_addl_mouse_leave_button() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_VOUT_addl_mouse_leave_button", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_WinNavi_HighlightedLeftArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_WinNavi_HighlightedLeftArrow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_WinNavi_HighlightedRightArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_WinNavi_HighlightedRightArrow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_WinNavi_LeftArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_WinNavi_LeftArrow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property frm_WinNavi_RightArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frm_WinNavi_RightArrow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property indicator_flags_bar1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("indicator_flags_bar1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property part_connected_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("part_connected_icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property part_icon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("part_icon", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property waveform1055_decrease_hover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("waveform1055_decrease_hover", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property waveform1055_decrease_original() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("waveform1055_decrease_original", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property waveform1055_increase_hover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("waveform1055_increase_hover", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property waveform1055_increase_original() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("waveform1055_increase_original", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

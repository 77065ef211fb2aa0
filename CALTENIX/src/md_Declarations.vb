''' <summary>
''' Holds the program's shared state as public module-level fields and constants, so any form or
''' module reads and writes one single copy without passing arguments. Most arrays end in a
''' dimension with upper bound 63, giving 64 slots indexed 0 to 63; a few use upper bound 7 for
''' eight slots. Variables start at their type defaults (0, False or Nothing) unless given a value
''' here. Nothing in the module orders or locks access, so the order of writes and reads is left to
''' the code that uses these fields.
''' </summary>
Module md_Declarations

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''             GUI Declarations                '''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Public No_of_Aardvark As Long
    ''' <summary>
    ''' Upper bound 7 gives eight entries, indexed 0 to 7, the same count as the first dimension of
    ''' Ardvk_Handle_Ary and Device_Address_Temp, so an index valid in one is valid in the others.
    ''' </summary>
    Public Aardvark_Ary(7) As UInt16

    Public Scan As Boolean
    Public Num_Dev As Integer
    Public Num_Dev_SUP As Integer
    Public Aardvk_Setup_Flag As Boolean
    Public Simulation_Mode As Boolean

    ''' <summary>
    ''' Eight rows of two Integer columns; every entry is 0 until assigned.
    ''' </summary>
    Public Ardvk_Handle_Ary(7, 1) As Integer
    ''' <summary>
    ''' The declared bounds give 64 rows (0 to 63) of four columns; the many arrays below whose last
    ''' upper bound is 63 share this 0 to 63 range, so one index can address a row here and a slot
    ''' there.
    ''' </summary>
    Public Device_Address(63, 3) As Integer
    Public Device_Address_Temp(7, 10) As Integer
    ''' <summary>
    ''' Declared with no As clause, so each of the 256 by 5 elements is Object and starts as
    ''' Nothing; numbers stored here are boxed and must be converted when read back into typed
    ''' variables.
    ''' </summary>
    Public Reg(255, 4)
    ''' <summary>
    ''' Upper bound 16 gives 17 entries, indexed 0 to 16.
    ''' </summary>
    Public bit_var(16) As Integer
    Public Global_ID As Integer
    Public Selected_ID As Integer
    Public Temp_id As Integer
    Public Temp_reg_pointer As Integer
    Public Temp_rw As String
    Public Temp_high_bit As Integer
    Public Temp_low_bit As Integer
    Public Temp_data As Integer

    ''' <summary>
    ''' 256 by 64 Integers, 16,384 in all; the first upper bound equals Max_Reg_Val, so loops up to
    ''' that constant stay in range. Reg_Value_CRC and Reg_PWM have the same shape.
    ''' </summary>
    Public Reg_Value(255, 63) As Integer
    Public Reg_Value_CRC(255, 63) As Integer
    Public Reg_PWM(255, 63) As Integer

    Public Attempts As Integer

    '''Reg value pointers
    Public Const Max_Reg_Val As Integer = 255
    ''' <summary>
    ''' Used as the first upper bound of Board and Board_Name, so changing it resizes both together
    ''' to Max_Board_Val + 1 rows, 41 with the value 40.
    ''' </summary>
    Public Const Max_Board_Val As Integer = 40
    Public Const Dev_Reg As Integer = 62
    Public Const Dev_Reg_Val As Integer = 70

    '''Board_DR Board_Nom
    Public Board(Max_Board_Val, 63) As Single
    ''' <summary>
    ''' 41 by 2 Strings, each Nothing until assigned.
    ''' </summary>
    Public Board_Name(Max_Board_Val, 1) As String

    '''Varaibles for EEPROM file to communicate
    Public Unlock(63) As Boolean
    ''' <summary>
    ''' Flags1 to Flags4 and LFlags1 to LFlags4 all share the 8 by 64 shape, so one pair of indices
    ''' addresses matching entries in each.
    ''' </summary>
    Public Flags1(7, 63) As Integer
    Public Flags2(7, 63) As Integer
    Public Flags3(7, 63) As Integer
    Public Flags4(7, 63) As Integer

    Public LFlags1(7, 63) As Integer
    Public LFlags2(7, 63) As Integer
    Public LFlags3(7, 63) As Integer
    Public LFlags4(7, 63) As Integer

    Public Const ADC_V_Range As Double = 1.6
    Public Const CS1ADC_V_Range As Double = 1.4
    ''' <summary>
    ''' Unlike the range constants around it, this is a variable with no initializer, so it holds 0
    ''' until some code assigns it; a Single division by it before then gives Infinity or NaN rather
    ''' than an exception.
    ''' </summary>
    Public CS1_V_Range As Single '2.4
    ''' <summary>
    ''' ADC_C_Range and CS2_C_Range differ by one, so the same reading scaled by each gives slightly
    ''' different results; for example 2048 / 4095 is about 0.50012 while 2048 / 4096 is exactly
    ''' 0.5.
    ''' </summary>
    Public Const ADC_C_Range As Integer = 4095
    Public Const CS2_C_Range As Integer = 4096

    ''' <summary>
    ''' Its value 30 equals the first upper bound of DR_Val, whose indices therefore run 0 to 30.
    ''' </summary>
    Public Const AVG As Integer = 30

    Public LFG As Single
    Public HFG As Single

    Public Spy_Pause As Boolean
    Public DB As Boolean
    Public DBR As Boolean
    Public Other_Window As Boolean

    ''Temp Warning
    Public IPV_Nom(2, 63) As Single
    Public IPI_Nom(2, 63) As Single
    Public IPP_Nom(2, 63) As Single
    Public OPV_Nom(2, 63) As Single
    Public OPI_Nom(2, 63) As Single
    Public OPP_Nom(2, 63) As Single
    Public VS1_Nom(2, 63) As Single
    Public VS2_Nom(2, 63) As Single
    Public Temp_Nom(2, 63) As Single
    Public SB_Nom(2, 63) As Single
    Public Mod_Nom(2, 63) As Single

    Public IPV_Val(63) As Single
    Public IPI_Val(63) As Single
    Public IPP_Val(63) As Single
    Public OPV_Val(63) As Single
    Public OPI_Val(63) As Single
    Public CS2_Reg(63) As Integer
    Public OPP_Val(63) As Single
    Public VS1_Val(63) As Single
    Public VS2_Val(63) As Single
    Public Temp_Val(63) As Single
    Public Temp_Val_V(63) As Single
    Public SB_Val(63) As Single
    Public Mod_Val(63) As Single
    ''' <summary>
    ''' 31 by 64 Singles; a loop from 0 to AVG touches all 31 rows, while one from 1 to AVG skips
    ''' row 0.
    ''' </summary>
    Public DR_Val(30, 63) As Single
    Public DR_Avg_Val(63) As Single
    Public SwitchFreq_Val(63) As Single
    Public SwitchFreq_Reg(63) As Integer
    Public AuxFreq_Val(63) As Single
    Public AuxFreq_Reg(63) As Integer
    Public T4DC(2, 63) As Single


    Public VS2Trim(63) As Integer
    Public VS1Trim(63) As Integer
    Public VS3Trim(63) As Integer
    Public HFADCTrim(63) As Integer
    Public HFADCVal(63) As Integer
    Public Testmodestatus(63) As Integer

    Public OVS(63) As Integer
    Public VS3_Regul(63) As Integer

    Public VS3OVPLimit(63) As Integer
    Public VS3OVP_F(2, 63) As Integer
    Public VS1OVPLimit(63) As Integer
    Public VS1UVPLimit(63) As Integer
    Public VS1FOVPLimit(63) As Integer
    Public Reverse_Voltage_F(2, 63) As Integer

    Public VS3OVPDebounce(63) As Integer
    Public VS1OVPDebounce(63) As Integer
    Public VS1FOVPDebounce(63) As Integer
    Public VS1OVP_F(2, 63) As Integer
    Public VS1UVP_F(2, 63) As Integer
    Public VSR(63) As Integer
    Public CS1FOCP_F(2, 63) As Integer
    Public CS1AOCP_F(2, 63) As Integer
    Public CS2AOCP_F(2, 63) As Integer

    Public Share_F(2, 63) As Integer
    Public Flagin_F(2, 63) As Integer
    Public OTP_F(2, 63) As Integer
    Public Voltage_Sense_F(2, 63) As Integer
    Public ACSNS_F(2, 63) As Integer
    Public VDDVCORE_F(2, 63) As Integer


    Public PSRE(63) As Integer
    Public Disable_F(7, 63) As Boolean

    Public Flag_SD(63) As Boolean

    ''' <summary>
    ''' 4 by 64; FF_XY holds Singles and FF_idx holds Integers in the same shape, so entries pair by
    ''' index.
    ''' </summary>
    Public FF_XY(3, 63) As Single
    Public FF_idx(3, 63) As Integer

    Public ZeroFreq(2, 63) As Single
    Public PoleFreq(2, 63) As Single
    Public HFGain(2, 63) As Single
    Public LFGain(2, 63) As Single
    Public SwitchFreq_F(63) As Single

    Public Bu_ZeroFreq(2, 63) As Single
    Public Au_PoleFreq(2, 63) As Single
    Public Cu_HFGain(2, 63) As Single
    Public Du_LFGain(2, 63) As Single
    Public Filter_Freq(63) As Single
    Public Full_Bridge(63) As Boolean

    ''' <summary>
    ''' The _T and _X sets for each output share the 2 by 64 shape, as do the _TY Integer arrays
    ''' further down, so one pair of indices lines up across all three.
    ''' </summary>
    Public OUTA_T(1, 63) As Single              'Rising edge 
    Public OUTB_T(1, 63) As Single
    Public OUTC_T(1, 63) As Single
    Public OUTD_T(1, 63) As Single
    Public SR1_T(1, 63) As Single
    Public SR2_T(1, 63) As Single
    Public OUTAUX_T(1, 63) As Single

    Public OUTA_X(1, 63) As Single              'Falling edge 
    Public OUTB_X(1, 63) As Single
    Public OUTC_X(1, 63) As Single
    Public OUTD_X(1, 63) As Single
    Public SR1_X(1, 63) As Single
    Public SR2_X(1, 63) As Single
    Public OUTAUX_X(1, 63) As Single

    Public ModH(2, 63) As Single
    Public ModL(2, 63) As Single

    ''' <summary>
    ''' 14 by 64 Booleans starting False; ModE and ModS share this shape.
    ''' </summary>
    Public ModE(13, 63) As Boolean
    Public ModS(13, 63) As Boolean

    ''' <summary>
    ''' Three-dimensional, 14 by 2 by 64; ADT below has the same shape.
    ''' </summary>
    Public DT(13, 1, 63) As Integer

    Public PWMD(6, 63) As Boolean
    Public DTThresh(63) As Integer
    Public DTUpdate(63) As Integer
    Public AvgT(63) As Integer

    Public PulseSkip(63) As Boolean
    Public RegAux(63) As Boolean
    Public MH(63) As Single
    Public ML(63) As Single
    Public MHT(63) As Single
    Public MLT(63) As Single
    Public MHX(63) As Single
    Public MLX(63) As Single
    Public MHXT(63) As Single
    Public MLXT(63) As Single

    Public VSBT(1, 63) As Single
    ''' <summary>
    ''' The _M and _M1 Single arrays all share the 4 by 64 shape.
    ''' </summary>
    Public OUTA_M(3, 63) As Single
    Public OUTB_M(3, 63) As Single
    Public OUTC_M(3, 63) As Single
    Public OUTD_M(3, 63) As Single
    Public SR1_M(3, 63) As Single
    Public SR2_M(3, 63) As Single
    Public OUTAUX_M(3, 63) As Single
    Public SR_Delay(63) As Integer
    Public PulseSkipZ(63) As Boolean
    Public OUTA_M1(3, 63) As Single
    Public OUTB_M1(3, 63) As Single
    Public OUTC_M1(3, 63) As Single
    Public OUTD_M1(3, 63) As Single
    Public SR1_M1(3, 63) As Single
    Public SR2_M1(3, 63) As Single
    Public OUTAUX_M1(3, 63) As Single
    Public OUTA_TY(1, 63) As Integer
    Public OUTB_TY(1, 63) As Integer
    Public OUTC_TY(1, 63) As Integer
    Public OUTD_TY(1, 63) As Integer
    Public SR1_TY(1, 63) As Integer
    Public SR2_TY(1, 63) As Integer
    Public OUTAUX_TY(1, 63) As Integer

    Public VSBM(1, 63) As Integer
    Public VSBE(11, 63) As Boolean
    Public VSBS(11, 63) As Boolean
    Public ADT(13, 1, 63) As Integer
    Public ADS(63) As Integer

    ''' <summary>
    ''' These are the only variables here given explicit starting values: first_dev_scan starts True
    ''' and dev_scan False, and code reading them before any assignment sees those values.
    ''' </summary>
    Public first_dev_scan As Boolean = True
    Public dev_scan As Boolean = False

    'Variable for Resonant mode on/off
    Public Res_Mode(63) As Boolean
    'Resonant mode variables
    Public Res_PWM_T(1, 5, 63) As Single
    Public Res_PWM_D(1, 5, 63) As Single
    Public Res_PWM_X(1, 5, 63) As Single

    ''Edit and verify
    Public MXFreq_Val(63) As Single
    Public MXFreq_Reg(63) As Integer
    Public MNFreq_Val(63) As Single
    Public MNFreq_Reg(63) As Integer
    ''' <summary>
    ''' 3 by 64 Integers, the same shape as the other arrays here declared with bounds (2, 63).
    ''' </summary>
    Public Burst_Mode(2, 63) As Integer

    '*****Spurious operation Fault Section variables
    Public CS1_F_Bypass(63) As Boolean
    Public CS1_F_Blanking(63) As Integer
    Public CS1_F_Debounce(63) As Integer
    Public CS1_F_Timeout(63) As Integer
    Public CS1Trim(63) As Integer
    Public CS1_A_OCP(63) As Integer
    Public VSB_Enable(63) As Boolean
    Public VSB_Blanking(63) As Integer
    Public VSB_Gain(63) As Integer
    Public VSB_Edge(63) As Integer
    Public VSB2_Enable(63) As Boolean
    Public Flagin_Pol(63) As Integer
    Public ACSNSTrim(63) As Integer
    Public FF_Gain(63) As Integer
    Public FF_Enable(63) As Integer
    Public Load_Line_Val(63) As Integer
    Public Load_Line_SR(63) As Integer
    Public Load_Line_E(63) As Integer
    ''' <summary>
    ''' 2 by 64 Integers.
    ''' </summary>
    Public CS2_Nom(1, 63) As Integer
    Public CS2_O_Trim(63) As Integer
    Public CS2_DO_Trim(63) As Integer
    Public CS2_G_Trim(63) As Integer
    Public CS2_A_OCP(63) As Integer
    Public CS2_A_Debounce(63) As Integer
    Public LLM(63) As Integer
    Public LLMS(63) As Integer
    Public LLMH(63) As Integer
    Public LLD(63) As Integer
    ''' <summary>
    ''' 5 by 64 Integers.
    ''' </summary>
    Public LLMD(4, 63) As Integer
    Public Constant_Current_E(63) As Integer
    Public ORFET_A_Thresh(63) As Integer
    Public ORFET_F_Deb(63) As Integer
    Public ORFET_F_E(63) As Integer
    Public ORFET_F_Thresh(63) As Integer
    Public ORFET_E_Thresh(63) As Integer
    Public Gate_Pol(63) As Integer
    Public ORFET_G_E(63) As Integer
    Public ORFET_E_Deb(63) As Integer
    Public Share_Sense(63) As Integer
    Public Share_Type(63) As Integer
    Public Share_Gain(63) As Integer
    Public Share_MSD(63) As Integer
    Public Share_PS(63) As Integer

    Public PSON_Pol(63) As Integer
    Public PSON_SWS(63) As Integer
    Public PSON_Type(63) As Integer
    Public PSON_Delay(63) As Integer
    Public RTD_Trim(63) As Integer
    Public RTDO_Trim(63) As Integer
    Public RTDI_Trim(63) As Integer
    Public RTDI(63) As Integer
    Public OTP_Thresh(63) As Integer
    Public SSRR(63) As Integer
    Public SSTRR(63) As Integer
    Public SSFS(63) As Integer
    Public SRSSE(63) As Integer
    Public SRSSA(63) As Integer
    Public PGD(63) As Integer
    Public PGN(63) As Integer
    Public LLPFG(63) As Integer
    Public CCMSS(63) As Integer
    Public AUTOLPF(63) As Integer
    ''' <summary>
    ''' 2 by 64 Integers.
    ''' </summary>
    Public AUTOLPFCMB(1, 63) As Integer
    Public TS(63) As Integer
    Public HFADC(63) As Integer
    Public FSSF(63) As Integer
    ''' <summary>
    ''' PGOOD1_IP and PGOOD2_IP are 8 by 64, the same shape as the Flags arrays.
    ''' </summary>
    Public PGOOD1_IP(7, 63) As Integer
    Public PGOOD2_IP(7, 63) As Integer
    Public PGOOD1_Deb(63) As Integer
    Public PGOOD2_Deb(63) As Integer
    Public VSB(63) As Integer
    Public FFSS(63) As Integer
    Public SRXR(63) As Integer

    '**************************** Communication protocol for EEPROM****************************
    Public channelsMeasurement(4, 63) As Integer
    ''' <summary>
    ''' Stored as String while channelsMeasurement and channelsScale beside it are Integer, all 5 by
    ''' 64; values taken from here need converting before arithmetic.
    ''' </summary>
    Public channelsOffset(4, 63) As String
    Public channelsScale(4, 63) As Integer
    ''' <summary>
    ''' 512 by 14 by 64 Integers, 458,752 elements or about 1.8 MB, allocated when the module is
    ''' initialized and kept for the program's life; EEPROM_GUI_Pri has the same shape in Booleans.
    ''' </summary>
    Public EEPROM_GUI_Val(511, 13, 63) As Integer
    Public EEPROM_GUI_Pri(511, 13, 63) As Boolean

End Module

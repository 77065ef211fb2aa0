Partial Module md_Conversion

    ''' <summary>
    ''' Fills slot 0 of each array with the nominal value for board id. Cal_Limits scales its limits
    ''' from these, so this must run first for the same id.
    ''' </summary>
    Public Sub Cal_Nom(id As Integer)
        'identify the value in "real" values (real (as measured) * 4096/1.6)
        'OPV Nominal
        OPV_Nom(0, id) = (Board(5, id) + Board(6, id)) / Board(6, id)
        'VS1 Nominal
        VS1_Nom(0, id) = OPV_Nom(0, id) 'VS1 and VS2 Nominal are scaled versions of OPV.
        'VS2 Nominal
        VS2_Nom(0, id) = OPV_Nom(0, id)

        'OPI Nominal
        OPI_Nom(0, id) = Board(4, id)

        'IPV Nominal
        IPV_Nom(0, id) = ((Board(33, id) + Board(34, id)) / Board(34, id)) * Board(1, id) / Board(2, id)

        'IPI Nominal
        IPI_Nom(0, id) = Board(10, id) / (Board(9, id) * Board(11, id))

        'OPP Nominal
        OPP_Nom(0, id) = OPV_Nom(0, id) * OPI_Nom(0, id)

        'IPP Nominal
        IPP_Nom(0, id) = IPV_Nom(0, id) * IPI_Nom(0, id)

        'Temperature Sense Nominal
        '1111 1111
        Temp_Nom(0, id) = 255

        'State Bits Nominal - Vloop steady state.
        '0001 0000 0000
        SB_Nom(0, id) = 256

        'Modulation Nominal
        '0110 0100
        Mod_Nom(0, id) = 100


    End Sub

    ''' <summary>
    ''' Writes slot 1 (high limit) and slot 2 (low limit). Get_Val must run before each read so the
    ''' register arrays are current.
    ''' </summary>
    Public Sub Cal_Limits(id As Integer)
        'VOUT High
        'Value written to register.
        Get_Val("VS3 OVP Limit", id)
        'converted back to "real".
        OPV_Nom(1, id) = (89 + VS3OVPLimit(id)) / 128 * 1.6 * OPV_Nom(0, id)
        'VS1 High Limit
        Get_Val("VS1 OVP Limit", id)
        ' The OVP register is offset by 89. For example, a register value of 39 gives 128/128 *
        ' 1.6 = 1.6 times nominal.
        VS1_Nom(1, id) = (89 + VS1OVPLimit(id)) / 128 * 1.6 * VS1_Nom(0, id)
        'VS1 Low Limit
        Get_Val("VS1 UVP Limit", id)
        ' UVP has no 89 offset. For example, a register value of 64 gives 0.8 times nominal.
        VS1_Nom(2, id) = VS1UVPLimit(id) / 128 * 1.6 * OPV_Nom(0, id)

        'OCP High Limit 
        'Need previous value. Not needed for OVP.
        Get_Val("CS2 Nom", id)

        'Register value for OCP.
        Get_Val("CS2 OCP Limit", id)

        'convoluted value.
        'Rshunt * Shunt G * Rsense = * 1000(mA) *PGA(CS)/4096(LSBs).
        'convert to "real" value.
        Dim CS_PGA As Integer
        ' Only settings 0 to 3 are mapped. Settings 2 and 3 both give unity gain.
        Select Case CS2_Nom(1, id)
            Case 0 : CS_PGA = 4
            Case 1 : CS_PGA = 2
            Case 2 : CS_PGA = 1
            Case 3 : CS_PGA = 1
        End Select
        ' For example, a register value of 127 gives 128/256 * 0.25 * 1000 = 125, which is then
        ' divided by the gain and Board(3).
        OPI_Nom(1, id) = ((1 + CS2_A_OCP(id)) / 256) * 0.25 * 1000 / (CS_PGA * Board(3, id))

        'IPK High Limit
        'Can alternatively use OVC2 limit, instead of OVC1 limit.

        'IPK High Limit
        Get_Val("CS1 OCP Limit", id)

        'convoluted value.
        IPI_Nom(1, id) = ((CS1_A_OCP(id)) / 32) * 1.6 * IPI_Nom(0, id)

        'Temperature Limit
        '0x1030 (13R) OCP Setpoint.
        'Stating a Temp Limit of 80 degC.
        'Temp Limit currently doesn't like to work.
        '353K is lowest possible value, so 10A and 270K are the defaults.
        Get_Val("OTP Thresh", id)


        'Conversion of a degC value is not working properly (should be somewhere around 0x30).
        'Must use other chips to convert values.
        Temp_Nom(1, id) = Temp_Conversion(CInt((OTP_Thresh(id) * 0.003 * 4095) / 1.6))

        'State Bits Nominal
        'One SB to worry about, monitor the control loop as a normal continuous running loop.
        SB_Nom(0, id) = 256

        'Modulation High Limit
        Get_Val("ModH", id)
        'Value written to the register
        Mod_Nom(1, id) = 50 + ModH(1, id)

        'Modulation Low Limit
        Get_Val("ModL", id)
        'Value written to the register
        Mod_Nom(2, id) = 50 - ModL(1, id)

    End Sub

End Module

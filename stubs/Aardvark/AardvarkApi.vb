' SKELETON: declarations only; the md_Aardvark_ADI issue writes the stand-in's behaviour.
Namespace TotalPhase
    Public Enum AardvarkI2cFlags
        AA_I2C_NO_FLAGS = &H0
        AA_I2C_10_BIT_ADDR = &H1
        AA_I2C_COMBINED_FMT = &H2
        AA_I2C_NO_STOP = &H4
        AA_I2C_SIZED_READ = &H10
        AA_I2C_SIZED_READ_EXTRA1 = &H20
    End Enum

    Public Class AardvarkApi
        Public Shared Function aa_i2c_write(ByVal aardvark As Integer, ByVal slave_addr As UShort, ByVal flags As AardvarkI2cFlags, ByVal num_bytes As UShort, ByVal data_out As Byte()) As Integer
            Return 0
        End Function
    End Class
End Namespace

Imports CALTENIX

Public Class ConversionTests
    ' A board value travels to EEPROM page 141 as mantissa and exponent bytes and must come back.
    <Fact>
    Public Sub Mant_Exp_round_trips_a_board_value()
        Dim mantL, mantH, exp As Integer
        md_Conversion.Mant_Exp("ME", 48.0, mantL, mantH, exp)
        Dim back As Double
        md_Conversion.Mant_Exp("V", back, mantL, mantH, exp)
        Assert.Equal(48.0, back)
    End Sub
End Class

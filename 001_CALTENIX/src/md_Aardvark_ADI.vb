' SKELETON: declarations only; the md_Aardvark_ADI issue writes the behaviour.
Module md_Aardvark_ADI
    Public Function I2C(ByVal id As Integer, ByVal regadd As Integer, ByVal rw As String, ByVal high_bit As Integer, ByVal low_bit As Integer, ByRef data As Integer) As Boolean
        Return False
    End Function
    Public Sub EEPROM(ByVal id As Integer, ByVal page As Integer, ByVal mode As String, ByVal last_byte As Integer, ByVal first_byte As Integer)
    End Sub
    Public Sub Delay(ByVal ms As Integer)
    End Sub
End Module

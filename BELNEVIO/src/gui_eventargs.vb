''' <summary>
''' Event data carrying one string index, empty unless a handler sets it.
''' </summary>
Public Class gui_eventargs
    Inherits EventArgs

    Public index As String = ""

    Public Function get_index() As String
        Return index
    End Function

    Public Sub set_index(ByRef str As String)
        index = str
    End Sub

End Class

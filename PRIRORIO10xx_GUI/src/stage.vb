''' <summary>
''' Declares an empty class that has no fields, members or behavior.
''' </summary>
Public Class stage

End Class

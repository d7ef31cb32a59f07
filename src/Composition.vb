''' <summary>
''' Holds an artist, a composition name and a count, defaulting to empty strings and zero.
''' </summary>
Public Class Composition
    Property Artist As String = ""
    Property CompName As String = ""
    Property count As Integer = 0
End Class

''' <summary>
''' Declares an empty class with no members.
''' </summary>
Public Class clsX

End Class

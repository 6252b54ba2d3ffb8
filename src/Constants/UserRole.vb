' Defines three user role names as string constants, compared as exact text.
Namespace Constants
Public Class UserRole
    Public Const REGULAR As String = "Regular"
    Public Const VETERINARIAN As String = "Veterinarian"
    Public Const ADMINISTRATOR As String = "Administrator"
End Class
End Namespace

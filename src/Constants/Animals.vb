' Defines text values for animal type, where Domestic is the only one, and four animal gender
' choices.
Namespace Constants
Public Class AnimalType
    Public Const AT_DOMESTIC As String = "Domestic"
End Class

Public Class AnimalGender
    Public Const AG_MALE As String = "Male"
    Public Const AG_FEMALE As String = "Female"
    Public Const AG_BOTH As String = "Both"
    Public Const AG_UNKNOWN As String = "Unknown"
End Class
End Namespace

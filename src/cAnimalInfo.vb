''' <summary>
''' Extends cAnimals with intake details: the intake date, how the animal was acquired, any other
''' rescue and its ID number, where it was found, the problem and notes.
''' </summary>
Public Class cAnimalInfo
    Inherits cAnimals

    Public dateOfIntake As Date = "1900-01-01"
    Public howAcquired As String = String.Empty
    Public otherRescue As String = String.Empty
    Public otherRescueIDNo As String = String.Empty
    Public whereFound As String = String.Empty
    Public problem As String = String.Empty
    Public notes As String = String.Empty

End Class

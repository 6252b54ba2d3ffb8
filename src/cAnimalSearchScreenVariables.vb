''' <summary>
''' Remembers the search screen's filter texts and active flag in Shared fields, so a single
''' process-wide copy persists between searches until it is reassigned.
''' </summary>
Public Class cAnimalSearchScreenVariables

    Public Shared active As Boolean = False
    Public Shared idText As String = String.Empty
    Public Shared otherIDNoText As String = String.Empty
    Public Shared animalNameText As String = String.Empty
    Public Shared animalText As String = String.Empty
    Public Shared breedText As String = String.Empty
    Public Shared genderText As String = String.Empty
    Public Shared descriptionText As String = String.Empty

End Class

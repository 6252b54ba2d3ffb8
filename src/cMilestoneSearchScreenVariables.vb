''' <summary>
''' Shared milestone search values kept process-wide. animalNameText and otherRescueIDNoText have no
''' initializer, so they stay Nothing until set, while the other strings start empty.
''' </summary>
Public Class cMilestoneSearchScreenVariables

    Public Shared animalNameText As String
    Public Shared otherRescueIDNoText As String

    Public Shared active As Boolean = False

    Public Shared milestoneType As String = String.Empty
    Public Shared milestoneDate As String = String.Empty
    Public Shared animalText As String = String.Empty
    Public Shared howAcquiredText As String = String.Empty
    Public Shared otherRescueText As String = String.Empty
    Public Shared notesText As String = String.Empty
End Class

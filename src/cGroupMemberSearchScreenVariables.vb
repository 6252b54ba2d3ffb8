''' <summary>
''' Shared fields holding the group member search screen's text inputs, one copy for all callers.
''' </summary>
Public Class cGroupMemberSearchScreenVariables
    Public Shared active As Boolean = False
    Public Shared lastNameText As String = String.Empty
    Public Shared firstNameText As String = String.Empty
    Public Shared groupText As String = String.Empty
    Public Shared positionText As String = String.Empty
    Public Shared notesText As String = String.Empty

End Class

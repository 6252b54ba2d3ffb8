' Four string constants for person, animal, event and rescue; FilesUploadContainer paths use the
' same words in lowercase.
Namespace Constants
Public Class ArtifactType
    Public Const AT_PERSON As String = "Person"
    Public Const AT_ANIMAL As String = "Animal"
    Public Const AT_EVENT As String = "Event"
    Public Const AT_RESCUE As String = "Rescue"
End Class
End Namespace

' Holds the three error texts for an artifact entry that lacks its type, title or notes.
Namespace Constants
Public Class ArtifactControlValidationMessage
    Public Const ACVM_ERROR_YOU_MUST_INDICATE_A_TYPE As String = "You must indicate a type"
    Public Const ACVM_ERROR_YOU_MUST_ENTER_A_TITLE As String = "You must enter a title"
    Public Const ACVM_ERROR_YOU_MUST_ENTER_NOTES As String = "You must enter notes"
End Class
End Namespace

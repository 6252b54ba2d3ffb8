' Holds fixed user-facing error messages for validating person records: a blank last name, an
' invalid state, and choosing no PCO or more than one.
Namespace Constants
Public Class PeoplesValidationMessage
    Public Const PVM_ERROR_LAST_NAME_CANNOT_BE_BLANK As String = "Last name cannot be blank"
    Public Const PVM_ERROR_INVALID_STATE As String = "Invalid state"
    Public Const PVM_ERROR_PLEASE_SELECT_A_PCO As String = "Please select a PCO"
    Public Const PVM_ERROR_PLEASE_SELECT_ONLY_ONE_PCO As String = "Please select only one PCO"
End Class
End Namespace

''' <summary>
''' Holds a constant validation message requiring a group name.
''' </summary>
Public Class GroupValidationMessage
    Public Const GVM_ERROR_YOU_MUST_ENTER_THE_GROUP_NAME As String = "You must enter the group name"
End Class

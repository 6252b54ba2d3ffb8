' Fixed error texts for behavior input; being Const, each text is compiled into the code that uses
' it.
Namespace Constants
Public Class BehaviorValidationMessage
    Public Const BVM_ERROR_YOU_MUST_INDICATE_AN_ANIMAL As String = "You must indicate an animal"
    Public Const BVM_ERROR_YOU_MUST_ENTER_A_BEHAVIOR As String = "You must enter a behavior"
    ''' <summary>
    ''' The limit appears in both the constant name and the text, so changing it means renaming the
    ''' constant as well as editing the text; the same holds for the 20 below.
    ''' </summary>
    Public Const BVM_ERROR_YOU_ARE_LIMITED_TO_24_CHARACTERS As String = "You are limited to 24 characters"
    Public Const BVM_ERROR_PLEASE_SELECT_A_BEHAVIOR As String = "Please select a behavior"
    Public Const BVM_ERROR_YOU_MUST_INDICATE_YES_OR_NO_OR_PUT_IN_COMMENTS As String =
        "You must indicate yes or no or put in comments"
    Public Const BVM_ERROR_COMMENTS_CANNOT_EXCEED_20_CHARACTERS As String =
        "Comments cannot exceed 20 characters"
End Class
End Namespace

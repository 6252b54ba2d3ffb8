' Holds the fixed success and error texts for saving, modifying and validating a user record. They
' cover required name, date, clinic, user ID and password fields, password confirmation, date
' ordering and length limits. All members are Public Const String, and the class performs no
' checks itself.
Namespace Constants
Public Class UsersValidationMessage

    Public Const UV_SUCCESS_MESSAGE_USER_MODIFIED As String = "User modified"
    Public Const UV_SUCCESS_MESSAGE_USER_SAVED As String = "User saved"
    Public Const UV_ERROR_MESSAGE_USER_IS_NOT_MODIFIED As String = "User is not modified. Error occurred."
    Public Const UV_ERROR_MESSAGE_USER_IS_NOT_SAVED As String = "User is not saved. Error occurred."
    Public Const UV_ERROR_MESSAGE_YOU_MUST_ENTER_A_NAME As String = "You must enter a name"
    Public Const UV_ERROR_MESSAGE_YOU_MUST_ENTER_A_DATE As String = "You must enter a date"
    Public Const UV_ERROR_MESSAGE_INVALID_DATE As String = "Invalid Date"
    ''' <summary>
    ''' The text rules out a date earlier than Date Active; the comparison itself takes place
    ''' wherever this message is raised.
    ''' </summary>
    Public Const UV_ERROR_MESSAGE_INACTIVE_DATE_PRIOR_TO_ACTIVE_DATE As String = "Date cannot be before Date Active"
    Public Const UV_ERROR_MESSAGE_DATE_CANNOT_BE_IN_THE_FUTURE As String = "Date cannot be in the future"
    Public Const UV_ERROR_MESSAGE_YOU_MUST_ENTER_A_CLINIC_NAME As String = "You must enter a clinic name"
    Public Const UV_ERROR_MESSAGE_YOU_MUST_ENTER_A_USERID As String = "You must enter a userID"
    Public Const UV_ERROR_MESSAGE_USERID_IS_ALREADY_TAKEN As String = "UserID is already taken"
    ''' <summary>
    ''' The 10- and 15-character limits appear only inside the message text and nothing here
    ''' enforces them, so the wording must change together with the check that shows it.
    ''' </summary>
    Public Const UV_ERROR_MESSAGE_YOUR_USERID_IS_LIMITED_TO_10_CHARACTERS As String = "Your userID is limited to 10 characters"
    Public Const UV_ERROR_MESSAGE_YOUR_PASSWORD_IS_LIMITED_TO_15_CHARACTERS As String = "Your password is limited to 15 characters"
    Public Const UV_ERROR_MESSAGE_YOU_MUST_ENTER_A_PASSWORD As String = "You must enter a password"
    Public Const UV_ERROR_MESSAGE_YOU_MUST_CONFIRM_YOUR_PASSWORD As String = "You must confirm your password"
    Public Const UV_ERROR_MESSAGE_PASSWORD_AND_CONFIRMATION_ARE_DIFFERENT As String = "Password and Confirmation are different"


End Class
End Namespace

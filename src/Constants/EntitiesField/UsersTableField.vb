' Column name strings for user records, all camelCase except ID; the grid header texts for the
' same data are in UsersField.
Namespace Constants.EntitiesField
Public Class UsersTableField
    Public Const ID As String = "ID"
    Public Const RESCUE_ID As String = "rescueID"
    Public Const RESCUE_ACRONYM As String = "rescueAcronym"
    Public Const DATE_ENTERED As String = "dateEntered"
    Public Const ENTERED_BY As String = "enteredBy"
    Public Const USER_NAME As String = "userName"
    Public Const PHONE As String = "phone"
    Public Const EMAIL As String = "email"
    ''' <summary>
    ''' USER_ID is "userID", a different column from ID above; swapping the two reads the wrong
    ''' field.
    ''' </summary>
    Public Const USER_ID As String = "userID"
    Public Const USER_PASSWORD As String = "userPassword"
    Public Const ROLE As String = "role"
    Public Const CLINIC_NAME As String = "clinicName"
    Public Const ACTIVE As String = "active"
    Public Const DATE_ACTIVE As String = "dateActive"
    Public Const DATE_INACTIVE As String = "dateInactive"
    ''' <summary>
    ''' The constant name is shorter than its value; any lookup through it uses
    ''' "authorizedToMakeBackups".
    ''' </summary>
    Public Const AUTHORIZED_TO_BACKUPS As String = "authorizedToMakeBackups"
    Public Const FORM_BACKGROUND_COLOR As String = "formBackgroundColor"
    Public Const PANEL_BACKGROUND_COLOR As String = "panelBackgroundColor"
    Public Const NOTES As String = "notes"
End Class
End Namespace

' Header texts for user grid columns; DATE_ACTIVE and DATE_INACTIVE contain spaces, unlike their
' UsersTableField counterparts.
Namespace Constants.DataGridViewsField
Public Class UsersField
    Public Const NAME As String = "Name"
    Public Const USERID As String = "UserID"
    Public Const ROLE As String = "Role"
    Public Const DATE_ACTIVE As String = "Date Active"
    Public Const DATE_INACTIVE As String = "Date Inactive"
End Class
End Namespace

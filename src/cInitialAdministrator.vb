''' <summary>
''' A cUser that declares rescue fields and starts with role Administrator and flag "1".
''' </summary>
Public Class cInitialAdministrator
    Inherits cUser
    Public rescueID As Integer = 0
    Public rescueAcronym As String = String.Empty
    Public role As String = "Administrator"
    Public authorizedToMakeBackups As String = "1"

End Class

''' <summary>
''' Holds one user account: name, ID, password, contact details, a role that defaults to "Regular",
''' a clinic name, notes and a backup permission that defaults to False. The three color fields hold
''' color names as strings. They start as "ControlLightLight", "Control" and "Red". The two activity
''' dates start from the same fixed placeholder date string converted to Date. rescueID returns
''' g_rescueID as an Integer, and rescueAcronym and enteredBy return globals. dateEntered gives a
''' new Date.Now on each read.
''' </summary>
Public Class cUser
    Public userName As String = String.Empty
    Public userID As String = String.Empty
    Public userPassword As String = String.Empty
    Public phone As String = String.Empty
    Public email As String = String.Empty
    Public role As String = "Regular"
    Public clinicName As String = String.Empty     '14 Aug 2020
    Public active As Boolean = True
    Public dateActive As Date = "1900-01-01"
    Public dateInactive As Date = "1900-01-01"
    Public mainPagesColor As String = "ControlLightLight" '25 Aug 2021
    Public subPagesColor As String = "Control"            '25 Aug 2021
    Public flaggedItemsColor As String = "Red"            '25 Aug 2021
    Public notes As String = String.Empty
    Public authorizedToMakeBackups As Boolean = False
    Public ReadOnly Property rescueID As Integer
        Get
            Return g_rescueID
        End Get
    End Property
    Public ReadOnly Property rescueAcronym As String
        Get
            Return g_rescueAcronym
        End Get
    End Property
    Public ReadOnly Property dateEntered As Date
        Get
            Return Date.Now
        End Get
    End Property
    Public ReadOnly Property enteredBy As String
        Get
            Return g_userID    '12 Feb 2021
        End Get
    End Property
End Class

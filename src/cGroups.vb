Public Class cGroups
    '-- rescueID, rescueAcronym, dateEntered, enteredBy: these four fields are auto-entered
    '-- doing them as read-only properties prevents inadvertent tampering with their values

    Public Shared ReadOnly Property rescueID() As Long
        Get
            Return g_rescueID
        End Get
    End Property

    ReadOnly Property rescueAcronym As String
        Get
            Return g_rescueAcronym
        End Get
    End Property

    ''' <summary>
    ''' Today.Date gives midnight of the current day, unlike the classes that stamp Date.Now.
    ''' </summary>
    ReadOnly Property dateEntered() As Date
        Get
            Return Today.Date
        End Get
    End Property
    ReadOnly Property enteredBy() As String
        Get
            Return g_userID
        End Get
    End Property

    Public dateActive As Date = CDate("1900-01-01")
    Public dateInactive As Date = CDate("1900-01-01")
    Public groupName As String = String.Empty
    ''' <summary>
    ''' A new group starts inactive, while a new cGroupMember starts active.
    ''' </summary>
    Public active As Boolean = False
    Public notes As String = String.Empty

End Class

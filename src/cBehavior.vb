''' <summary>
''' No access modifier, so the class is Friend and can be seen only inside this assembly.
''' </summary>
Class cBehavior
    '-- rescueID, rescueAcronym, dateEntered, enteredBy: these four fields are auto-entered
    '-- doing them as read-only properties prevents inadvertent tampering with their values

    Public animal As String = String.Empty
    Public behavior As String = String.Empty

    ReadOnly Property rescueID() As Long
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
    ''' Reads Date.Now at every access, so it includes the time of day.
    ''' </summary>
    ReadOnly Property dateEntered() As Date
        Get
            Return Date.Now
        End Get
    End Property
    ReadOnly Property enteredBy() As String
        Get
            Return g_userID
        End Get
    End Property

End Class

Public Class cAutoComplete
    '-- rescueID, rescueAcronym, dateEntered, enteredBy: these four fields are auto-entered
    '-- doing them as read-only properties prevents inadvertent tampering with their values

    Shared ReadOnly Property rescueID() As Long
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
    ''' Reads Date.Now at every access, so the value includes the time of day.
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

    Public lastModifiedDate As Date = CDate("1900-01-01")
    Public lastModifiedBy As String = String.Empty
    Public cityAbbrev As String = String.Empty
    Public city As String = String.Empty
    Public state As String = String.Empty
    Public zip As String = String.Empty

End Class

Public Class cDiary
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

    ''' <summary>
    ''' Takes Date.Now once, when the object is created, while dateEntered reads the clock again at
    ''' every access.
    ''' </summary>
    Public diaryRecordDate As Date = Date.Now
    Public animalID As Long = 0
    Public notes As String = String.Empty

End Class

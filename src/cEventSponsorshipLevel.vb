Public Class cEventSponsorshipLevel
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

    Public eventID As Long = 0
    ''' <summary>
    ''' level is an Integer, and name and criteria are free text. Nothing in this class keeps levels
    ''' unique within one eventID.
    ''' </summary>
    Public level As Integer = 0
    Public name As String = String.Empty
    Public criteria As String = String.Empty

End Class

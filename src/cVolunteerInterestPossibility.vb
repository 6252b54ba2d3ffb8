''' <summary>
''' Holds one interest a volunteer can choose, as text. The instance read-only properties return
''' g_rescueID, g_rescueAcronym and g_userID. dateEntered returns Date.Now at every access.
''' </summary>
Public Class cVolunteerInterestPossibility
    Public interest As String = String.Empty
    ReadOnly Property rescueID As Long
        Get
            Return g_rescueID
        End Get
    End Property
    ReadOnly Property rescueAcronym As String
        Get
            Return g_rescueAcronym
        End Get
    End Property
    ReadOnly Property dateEntered As Date
        Get
            Return Date.Now
        End Get
    End Property
    ReadOnly Property enteredBy As String
        Get
            Return g_userID
        End Get
    End Property

End Class

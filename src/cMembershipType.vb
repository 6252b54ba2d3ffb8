Public Class cMembershipType

    Public membershipType As String = String.Empty

    ''' <summary>Returns the ID of the current rescue.</summary>
    Public Shared ReadOnly Property rescueID() As Long
        Get
            rescueID = globals.g_rescueID
        End Get
    End Property

    ''' <summary>Returns the acronym of the current rescue.</summary>
    Public ReadOnly Property rescueAcronym() As String
        Get
            rescueAcronym = globals.g_rescueAcronym
        End Get
    End Property

    ''' <summary>Returns the date the record was entered.</summary>
    Public ReadOnly Property dateEntered() As Date
        Get
            ' Includes the time of day, unlike cMemberShip, which stores the date only.
            dateEntered = Date.Now
        End Get
    End Property

    ''' <summary>Returns the user ID of the current user.</summary>
    Public ReadOnly Property enteredBy() As String
        Get
            enteredBy = globals.g_userID
        End Get
    End Property

End Class

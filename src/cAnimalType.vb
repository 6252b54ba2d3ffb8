''' <summary>
''' Holds one animal type name. Its stamps come from the global rescue ID, acronym and user ID, and
''' dateEntered returns the current time on every access.
''' </summary>
Public Class cAnimalType

    ReadOnly Property rescueID() As Long
        Get
            Return g_rescueID
        End Get
    End Property

    ReadOnly Property rescueAcronym() As String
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

    Public animalType As String = String.Empty

End Class
